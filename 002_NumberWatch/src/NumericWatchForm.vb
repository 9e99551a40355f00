''' <summary>
''' Watches numbers on screen for up to AppStartup.FrameCount frames, one sheet column per frame.
''' The run button starts a loop that reads each checked frame by OCR and tests the value against
''' that frame's condition rules. On a match it records a status line, performs the frame's click
''' and plays the notification sound; the frame is then either retired for the run or unchecked and
''' re-armed by its own one-shot resume timer. The loop, the stop button and the trial countdown
''' share b2End, which the loop polls at each frame, and the DoEvents calls inside the loop are what
''' let those timers and buttons run during a read. Per-column match counts and status history are
''' indexed from 1 and persist between runs until cleared.
''' </summary>
Public Class NumericWatchForm

    ''' <summary>
    ''' Set by aAax_Stp, by the trial countdown at zero and by the loop itself when every frame is
    ''' finished; the loop checks it before each frame.
    ''' </summary>
    Private b2End As Boolean = False        '読取終了フラグ（読取待フラグ）
    ''' <summary>
    ''' The first Deactivate is ignored; only later ones save clipboard data.
    ''' </summary>
    Private b2FstDea As Boolean = True      'イベント（Deactivate）初回フラグ
    ''' <summary>
    ''' Decremented once per TrialTimer tick and never reset, so the remaining count carries over
    ''' between runs of the same form.
    ''' </summary>
    Private n2FreTme As Integer = 300       '時間カウンタ（実行回数カウンタ）

    ''' <summary>
    ''' Passed ByRef to the play and stop helpers so this field always holds the latest player; a
    ''' new play stops the old one first.
    ''' </summary>
    Private o2Player As System.Media.SoundPlayer   '通知音再生オブジェクト

    ''' <summary>
    ''' Arrays are sized FrameCount + 2 in Load and indexed by 1-based column number; element 0 is
    ''' unused.
    ''' </summary>
    Private n2CntA() As Integer             '適合回数カウント配列
    ''' <summary>
    ''' Together with q2MrySta2A this holds the two previous status entries, so the status cell
    ''' shows the last three matches.
    ''' </summary>
    Private q2MrySta1A() As String          'ステータス（履歴表示）１文字列配列
    Private q2MrySta2A() As String          'ステータス（履歴表示）２文字列配列

    Private Sub NumericWatchForm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If b2FstDea = True Then
            b2FstDea = False
        Else
            'フォーカス外れたら
            InputHelper.SaveClipboardData(3)
        End If
    End Sub

    Private Sub NumericWatchForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Sized here rather than at declaration because FrameCount is only known at run time.
        ReDim n2CntA(AppStartup.FrameCount + 1)
        ReDim q2MrySta1A(AppStartup.FrameCount + 1)
        ReDim q2MrySta2A(AppStartup.FrameCount + 1)
        Call aAax_Prp()

        If AppFileHelpers.b_Dev = True Then
            ' Spread rows are 0-based while the z1 row constants are 1-based, hence the minus 1;
            ' in development mode the run-check row is shown so its state can be watched.
            With ReadingSheet.ActiveSheet.Rows(AppStartup.z1AaxRowExe - 1)
                .Height = 20
                .Visible = True
            End With
        End If
    End Sub

    Private Sub NumericWatchForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub BtnExe1_Click(sender As Object, e As EventArgs) Handles BtnExe1.Click
        Call aAax_Exe()
    End Sub

    Private Sub BtnStp1_Click(sender As Object, e As EventArgs) Handles BtnStp1.Click
        Call aAax_Stp()
    End Sub

    ''' <summary>
    ''' Each resume timer is one-shot: it disables itself and re-checks the run row of its own
    ''' frame, so the loop reads that frame again on its next pass.
    ''' </summary>
    Private Sub ResumeTimer1_Tick(sender As Object, e As EventArgs) Handles ResumeTimer1.Tick
        ResumeTimer1.Enabled = False
        Call SpreadHelper.aXss_SetChk(ReadingSheet, 1, AppStartup.z1AaxRowExe, True)
    End Sub

    Private Sub ResumeTimer2_Tick(sender As Object, e As EventArgs) Handles ResumeTimer2.Tick
        ResumeTimer2.Enabled = False
        Call SpreadHelper.aXss_SetChk(ReadingSheet, 2, AppStartup.z1AaxRowExe, True)
    End Sub

    Private Sub ResumeTimer3_Tick(sender As Object, e As EventArgs) Handles ResumeTimer3.Tick
        ResumeTimer3.Enabled = False
        Call SpreadHelper.aXss_SetChk(ReadingSheet, 3, AppStartup.z1AaxRowExe, True)
    End Sub

    Private Sub ResumeTimer4_Tick(sender As Object, e As EventArgs) Handles ResumeTimer4.Tick
        ResumeTimer4.Enabled = False
        Call SpreadHelper.aXss_SetChk(ReadingSheet, 4, AppStartup.z1AaxRowExe, True)
    End Sub

    Private Sub ResumeTimer5_Tick(sender As Object, e As EventArgs) Handles ResumeTimer5.Tick
        ResumeTimer5.Enabled = False
        Call SpreadHelper.aXss_SetChk(ReadingSheet, 5, AppStartup.z1AaxRowExe, True)
    End Sub

    Private Sub ResumeTimer6_Tick(sender As Object, e As EventArgs) Handles ResumeTimer6.Tick
        ResumeTimer6.Enabled = False
        Call SpreadHelper.aXss_SetChk(ReadingSheet, 6, AppStartup.z1AaxRowExe, True)
    End Sub

    Private Sub ResumeTimer7_Tick(sender As Object, e As EventArgs) Handles ResumeTimer7.Tick
        ResumeTimer7.Enabled = False
        Call SpreadHelper.aXss_SetChk(ReadingSheet, 7, AppStartup.z1AaxRowExe, True)
    End Sub

    Private Sub ResumeTimer8_Tick(sender As Object, e As EventArgs) Handles ResumeTimer8.Tick
        ResumeTimer8.Enabled = False
        Call SpreadHelper.aXss_SetChk(ReadingSheet, 8, AppStartup.z1AaxRowExe, True)
    End Sub

    Private Sub TrialTimer_Tick(sender As Object, e As EventArgs) Handles TrialTimer.Tick
        Call aAaa_FreTme()
    End Sub

    Private Sub StopSoundTimer_Tick(sender As Object, e As EventArgs) Handles StopSoundTimer.Tick
        StopSoundTimer.Enabled = False
        ' Runs 5 seconds after the loop ends (interval set in aAax_Prp) and stops the notification
        ' sound once.
        Call aAax_ExeSouStp(o2Player)
    End Sub

    '処理（数値読取）

    Private Sub ReadingSheet_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles ReadingSheet.ButtonClicked
        With e
            ' Spread reports 0-based column and row; adding 1 matches the 1-based row constants
            ' and column-indexed arrays.
            Call aAax_Btn(.Column + 1, .Row + 1)
        End With
    End Sub

    Private Sub ReadingSheet_EditModeOff(sender As Object, e As EventArgs) Handles ReadingSheet.EditModeOff
        ' Removing here pairs with the AddHandler on EditModeOn, so each editing session has
        ' exactly one KeyDown handler attached.
        RemoveHandler ReadingSheet.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
    Private Sub ReadingSheet_EditModeOn(sender As Object, e As EventArgs) Handles ReadingSheet.EditModeOn
        AddHandler ReadingSheet.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub

    Private Sub aAax_Btn(ByVal nCol As Integer, ByVal nRow As Integer)
        ' Only a button in the clear row does anything; buttons in other rows are ignored.
        If nRow = AppStartup.z1AaxRowCls Then
            Call aAax_Cls(nCol)
        End If
    End Sub

    Private Sub aAax_Clk(ByVal nCol As Integer)
        ' Click regions are reloaded before every click, not only at the start of the run.
        Call InputHelper.LoadClickRegions()
        Call InputHelper.PerformClick(nCol)
    End Sub

    Private Sub aAax_Cls(ByVal nCol As Integer)
        Dim qHedNme As String = SpreadHelper.qXss_GetHedNme(ReadingSheet, 1, nCol)
        AppFileHelpers.q0Msg = qHedNme + "の適合条件合致数やステータス等をクリアしてよろしいですか？"
        AppFileHelpers.q0Ttl = "■ クリア ■"
        ' Only a return of 1 from the confirmation dialog clears; any other answer leaves counts
        ' and history intact.
        If MessageBoxForm.n_MsgBox(2, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True) = 1 Then
            n2CntA(nCol) = 0

            q2MrySta1A(nCol) = ""
            q2MrySta2A(nCol) = ""

            ' Clears every row from the number row down to the status row in this one column.
            Call SpreadHelper.aXss_Cls(ReadingSheet, nCol, AppStartup.z1AaxRowNum, nCol, AppStartup.z1AaxRowSta, True)
        End If
    End Sub

#Region "数値読取処理"

    Private Sub aAax_Exe()
        '実行回数カウンタセット
        If AppFileHelpers.o0App.nKndPaid = 0 Then    '無料版
            ' Only the free edition starts the countdown that can end the run and close the main
            ' window.
            TrialTimer.Enabled = True
        End If

        ' Reset so that a stop from a previous run does not end this one at its first frame.
        b2End = False

        '■処理変数初期化
        Dim nF0 As Integer
        ' Per-frame finish flags: 0 means still watched, 2 means finished; the run ends once every
        ' frame 1..FrameCount holds 2.
        Dim nFraEndA(AppStartup.FrameCount + 1) As Integer  'フラグ（読取チェック）

        For nF0 = 1 To AppStartup.FrameCount
            ' Frames enabled in the number-frame window's sheet start checked; the rest are
            ' unchecked and counted as finished from the start.
            If SpreadHelper.bXss_GetChk(FormLauncher.NumberFrameWindow.XssAaf1, nF0, AppStartup.z1AafRowExi) Then
                '標準設定から
                SpreadHelper.aXss_SetChk(ReadingSheet, nF0, AppStartup.z1AaxRowExe, True)
            Else
                SpreadHelper.aXss_SetChk(ReadingSheet, nF0, AppStartup.z1AaxRowExe, False)    '読取済みチェック外す
                nFraEndA(nF0) = 2                                   '待機中を終了扱い

            End If
        Next nF0

        'ボタンとラベル
        Call aAax_ExeBtn(True)
        Call aAax_LblBtm(2)

        ' These loads happen once per run; qAax_ExeOcr and the condition test use what is loaded
        ' here.
        Call InputHelper.LoadReadRegions()

        Call InputHelper.LoadClickRegions()
        Call InputHelper.LoadConditionRules()

' The GoTo forms an endless outer loop around the frame pass; only b2End or all frames finishing
' leave it via Loop1E.
Loop1:  ''処理終了（メイン）まで繰返し
        For nF0 = 1 To AppStartup.FrameCount
            '処理終了の場合、繰返し終了
            If b2End Then GoTo Loop1E

            '終了条件を満たす場合、繰返し終了
            If bAax_ExeEnd(nFraEndA) Then
                '終了フラグを立てる
                b2End = True
                ' Finishing is checked before every frame, so the last retired frame ends the run
                ' at the start of the next frame.
                GoTo Loop1E
            End If

            '■数値読取 （見張り実行ならば）
            If SpreadHelper.bXss_GetChk(ReadingSheet, nF0, AppStartup.z1AaxRowExe) Then
                '見張りの数値を読み取る（ＯＣＲ）
                Dim qRedNum As String = qAax_ExeOcr(nF0)    '読取後の数値部分
                ' The read text is shown even when it will be skipped as zero below.
                SpreadHelper.aXss_SetTxt(ReadingSheet, nF0, AppStartup.z1AaxRowNum, qRedNum)

                '数値が0なら判定せず次の枠へ
                If 0 = AppFileHelpers.j_Cchg(qRedNum) Then
                    'ステータスは更新しない
                Else
                    '適合条件判定
                    If bAax_ExeCnd(nF0, qRedNum) Then
                        Dim nCtn As Integer
                        Dim qCtn As String
                        ' Continue codes 2 to 13 give a delay in seconds before the frame is read
                        ' again; e.g. code 7 gives 120, shown as 2 minutes. Any other code,
                        ' including 1, gives 0 and retires the frame.
                        Select Case InputHelper.ConditionRules(nF0).ContinueCode
                            Case 2
                                nCtn = 10
                                qCtn = "10秒後に再開します"
                            Case 3
                                nCtn = 20
                                qCtn = "20秒後に再開します"
                            Case 4
                                nCtn = 30
                                qCtn = "30秒後に再開します"
                            Case 5
                                nCtn = 60
                                qCtn = "60秒後に再開します"

                            Case 6
                                nCtn = 90
                                qCtn = "90秒後に再開します"
                            Case 7
                                nCtn = 120
                                qCtn = "2分後に再開します"
                            Case 8
                                nCtn = 180
                                qCtn = "3分後に再開します"
                            Case 9
                                nCtn = 300
                                qCtn = "5分後に再開します"
                            Case 10
                                nCtn = 600
                                qCtn = "10分後に再開します"

                            Case 11
                                nCtn = 1200
                                qCtn = "20分後に再開します"
                            Case 12
                                nCtn = 1800
                                qCtn = "30分後に再開します"
                            Case 13
                                nCtn = 3600
                                qCtn = "60分後に再開します"

                            Case Else
                                nCtn = 0
                                qCtn = "数値読取終了"
                        End Select

                        Call aAax_ExeSta(nF0, True, qCtn)
                        ' Unchecking stops the loop reading this frame until a resume timer checks
                        ' it again, so one match is not counted on every pass.
                        SpreadHelper.aXss_SetChk(ReadingSheet, nF0, AppStartup.z1AaxRowExe, False)    '読取済みチェック外す
                        Call aAax_Clk(nF0)
                        Call aAax_ExeSou()

                        '見張り終了なら、繰返し終了リストへ
                        If nCtn = 0 Then
                            ' Retired frames stay unchecked and count toward the end of the run.
                            nFraEndA(nF0) = 2
                        Else
                            '継続実行なら、タイマー起動
                            Call aAax_ExeCtn(nF0, nCtn)
                        End If
                    Else
                        '適合条件未到達
                        Call aAax_ExeSta(nF0, False, "")
                    End If
                End If
            End If

            'フリーズ対策（0.3秒）
            Dim nLop As Integer
            ' Three 0.1-second sleeps with DoEvents between them keep the form responsive and give
            ' timers and the stop button a chance to run.
            For nLop = 1 To 3
                Call AppFileHelpers.a_Sleep(0.1)
                Call AppFileHelpers.a_DoEvents()
            Next
        Next

        GoTo Loop1

        'タイマーストップ
        '■処理終了
Loop1E: ''処理終了（メイン終了）
        ' The sound played on the last match is cut 5 seconds after the loop ends.
        StopSoundTimer.Enabled = True

        'ボタンとラベル
        Call aAax_ExeBtn(False)
        ' Run button is re-enabled by aAax_ExeBtn(False) here, after aAax_Stp had disabled it.
        Call aAax_LblBtm(3)
    End Sub

    Private Sub aAax_ExeBtn(ByVal bExe As Boolean)
        With Me
            Select Case bExe
                ' The main window's view, number, settings and help buttons and the whole sheet are
                ' locked while reading.
                ' The rules loaded at the start of the run then stay in step with the sheet.
                Case True
                    BtnExe1.Enabled = False
                    BtnStp1.Enabled = True

                    'ボタン（起動中は無効）
                    With FormLauncher.MainWindow
                        .NumberFrameButton.Enabled = False
                        .MouseModeButton.Enabled = False
                        .BtnNum1.Enabled = False
                        .BtnSet1.Enabled = False
                        .BtnHlp1.Enabled = False
                    End With

                    'スプレッド（見張り情報入力はロック）
                    .ReadingSheet.Enabled = False
                Case Else
                    BtnStp1.Enabled = False
                    BtnExe1.Enabled = True

                    'ボタン
                    With FormLauncher.MainWindow
                        .NumberFrameButton.Enabled = True
                        .MouseModeButton.Enabled = True
                        .BtnNum1.Enabled = True
                        .BtnSet1.Enabled = True
                        .BtnHlp1.Enabled = True
                    End With

                    'スプレッド
                    .ReadingSheet.Enabled = True
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Columns 2 to 8 each have their own timer; column 1 and any other column share ResumeTimer1.
    ''' </summary>
    Private Sub aAax_ExeCtn(ByVal nCol As Integer, ByVal nCtn As Integer)
        Dim TmrCtn As Timer
        Select Case nCol
            Case 2
                TmrCtn = ResumeTimer2
            Case 3
                TmrCtn = ResumeTimer3
            Case 4
                TmrCtn = ResumeTimer4
            Case 5
                TmrCtn = ResumeTimer5
            Case 6
                TmrCtn = ResumeTimer6
            Case 7
                TmrCtn = ResumeTimer7
            Case 8
                TmrCtn = ResumeTimer8
            Case Else
                TmrCtn = ResumeTimer1
        End Select

        ' Seconds to milliseconds, e.g. a delay of 90 gives an interval of 90000.
        TmrCtn.Interval = nCtn * 1000
        TmrCtn.Enabled = True
    End Sub

    Private Sub aAax_ExeSou()
        With SettingsFile.o1Set
            ' A sound plays only when enabled in settings and a file path is set.
            If .SoundEnabled Then
                If Not .SoundFilePath = "" Then
                    Call aAax_ExeSouPly(o2Player, .SoundFilePath)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Any exception while creating, loading or playing is caught and ignored, so the reading loop
    ''' continues without sound.
    ''' </summary>
    Private Sub aAax_ExeSouPly(ByRef oPly As System.Media.SoundPlayer, ByVal qFilSou As String)
        If Not oPly Is Nothing Then
            oPly.Stop()
        End If

        Try
            oPly = New System.Media.SoundPlayer(qFilSou)
            ' Load reads the file before Play starts it.
            oPly.Load()
            oPly.Play()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub aAax_ExeSouStp(ByRef oPly As System.Media.SoundPlayer)
        If Not oPly Is Nothing Then
            oPly.Stop()
        End If
    End Sub

    ''' <summary>
    ''' On a match, raises the column's count, writes it and appends a time-stamped entry to the
    ''' status cell; otherwise only greys the status background, keeping its text.
    ''' </summary>
    Private Sub aAax_ExeSta(ByVal nCol As Integer, ByVal bCnd As Boolean, ByVal qCtn As String)
        Dim qSta As String
        Dim BckCol(3) As Color
        BckCol(1) = Color.LightGreen
        BckCol(2) = Color.LightSkyBlue

        Select Case bCnd
            Case True
                n2CntA(nCol) += 1
                SpreadHelper.aXss_SetTxt(ReadingSheet, nCol, AppStartup.z1AaxRowCnt, n2CntA(nCol).ToString)
                qSta = AppFileHelpers.q_Tme(-1) + " 適合(" + n2CntA(nCol).ToString + ")" + vbCrLf + qCtn + vbCrLf

                'ステータス背景色
                Static n2CurClr As Integer
                Select Case n2CurClr
                    Case 1  '緑→水色
                        n2CurClr = 2
                    Case Else   '水色→緑
                        n2CurClr = 1
                End Select

                ' Shows the two older entries plus the new one, so the oldest shown is dropped at
                ' the next match.
                SpreadHelper.aXss_SetTxt(ReadingSheet, nCol, AppStartup.z1AaxRowSta, q2MrySta1A(nCol) + q2MrySta2A(nCol) + qSta)
                SpreadHelper.aXss_Clr(ReadingSheet, nCol, AppStartup.z1AaxRowSta, Color.Black, BckCol(n2CurClr))

                ' Shifts history: the middle entry becomes the oldest and the new entry becomes
                ' the middle.
                q2MrySta1A(nCol) = q2MrySta2A(nCol)
                q2MrySta2A(nCol) = qSta + vbCrLf
            Case Else
                SpreadHelper.aXss_Clr(ReadingSheet, nCol, AppStartup.z1AaxRowSta, Color.Black, Color.Gray)
        End Select
    End Sub

    ''' <summary>
    ''' Each TrialTimer tick lowers the remaining count and shows it on the main window; at 15 or
    ''' less the label turns indigo.
    ''' </summary>
    Private Sub aAaa_FreTme()
        With FormLauncher.MainWindow
            n2FreTme -= 1
            .TimeLabel.Text = "使用時間：あと " + n2FreTme.ToString + " 秒"

            Select Case n2FreTme
                Case 1 To 15
                    .TimeLabel.BackColor = Color.Indigo
                ' At zero or below the countdown stops, the read loop is told to end and the main
                ' window closes after the message.
                Case Is <= 0
                    TrialTimer.Enabled = False '繰り返し停止
                    b2End = True            '読取終了

                    .TimeLabel.BackColor = Color.Red
                    AppFileHelpers.q0Msg = "無料版の使用時間が終了しました。"
                    AppFileHelpers.q0Ttl = "■ 無料版 終了 ■"
                    AppFileHelpers.n0Dmy = MessageBoxForm.n_MsgBox(1, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True)
                    .Close()
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Kind 2 marks reading, 3 stopped, and any other value the idle waiting state.
    ''' </summary>
    Private Sub aAax_LblBtm(ByVal nKnd As Integer)
        With BottomLabel
            Select Case nKnd
                Case 2
                    .Text = "数値読取中・・・"
                    .BackColor = Color.DarkGoldenrod
                Case 3
                    .Text = "数値読取停止"
                    .BackColor = Color.Indigo
                Case Else
                    .Text = "［数値読取実行］待機中"
                    .BackColor = Color.Sienna
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Sets up the sheet: one column per frame, 4-decimal number cells for both condition values,
    ''' combo lists for the comparison and continue rows, and label cells for the rows from number
    ''' down to status.
    ''' </summary>
    Private Sub aAax_Prp()
        'スプレッド設定
        SpreadHelper.aXss_Ini(ReadingSheet, 1, True, True, True, False, True, False, False, True, True)
        InputHelper.ApplySpreadColors(ReadingSheet, 1, 1)

        'スプレッド設定
        With ReadingSheet
            .Dock = DockStyle.Fill
            .ActiveSheet.ColumnCount = AppStartup.FrameCount

            '小数点以下４桁で統一
            SpreadHelper.aXss_FmtNum(ReadingSheet, -1, AppStartup.z1AaxRowCnd1Num, True, True, True, True, 4, False, 0, 0, True)
            SpreadHelper.aXss_FmtCbo(ReadingSheet, -1, AppStartup.z1AaxRowCnd1Cbo, True)    'より大きい～以下のリスト
            SpreadHelper.aXss_FmtCbo(ReadingSheet, -1, AppStartup.z1AaxRowCndCbo, True)

            SpreadHelper.aXss_FmtNum(ReadingSheet, -1, AppStartup.z1AaxRowCnd2Num, True, True, True, True, 4, False, 0, 0, True)
            SpreadHelper.aXss_FmtCbo(ReadingSheet, -1, AppStartup.z1AaxRowCnd2Cbo, True)    'より大きい～以下のリスト

            SpreadHelper.aXss_FmtCbo(ReadingSheet, -1, AppStartup.z1AaxRowCtn, True)

            Dim nRow As Integer
            For nRow = AppStartup.z1AaxRowNum To AppStartup.z1AaxRowSta
                SpreadHelper.aXss_FmtLbl(ReadingSheet, -1, nRow, True, False, Nothing)
            Next

            ' Interval of 5000 ms that sets how long the sound plays after the loop ends.
            StopSoundTimer.Interval = 5000
            Call aAax_LblBtm(1)
        End With
    End Sub

    ''' <summary>
    ''' Buttons are restored at once, but for the start button: the loop sees b2End at the start of
    ''' its next frame, then enables it and sets the stopped label.
    ''' </summary>
    Private Sub aAax_Stp()
        b2End = True    '実行停止

        'ボタンとラベル
        Call aAax_ExeBtn(False)
        BtnExe1.Enabled = False     '読取ループを抜けるまで再実行しない
    End Sub

    ''' <summary>
    ''' Code 1 means a condition is not set. Mode 1 requires both, 2 either set one, 3 only
    ''' condition 1 and 4 only condition 2; any other mode never matches.
    ''' </summary>
    Private Function bAax_ExeCnd(ByVal nFra As Integer, ByVal qRedNum As String) As Boolean
        bAax_ExeCnd = False

        Dim bCndOK As Boolean
        Dim b1UprOK As Boolean
        Dim b2LwrOK As Boolean

        'さらに適合条件を満たしているか？
        '条件が満たされていない場合、繰返し側へ
        Dim jRedNum As Decimal = AppFileHelpers.j_Cchg(qRedNum)
        With InputHelper.ConditionRules(nFra)
            Select Case True
                ' With nothing usable to test, the result is False and the frame is never counted.
                Case .Condition1Code = 1 And .Condition2Code = 1
                    Exit Function   '完全未指定
                Case .ConditionMode = 3 And .Condition1Code = 1
                    Exit Function   '条件１のみで未指定
                Case .ConditionMode = 4 And .Condition2Code = 1
                    Exit Function   '条件２のみで未指定
            End Select

            Select Case .ConditionMode
                Case 3
                    ' An unset condition compares as True in bAax_ExeCndCpr, so in AND mode it is
                    ' treated as met. E.g. mode 1, condition 1 "at least 100", condition 2 unset:
                    ' a reading of 120 matches.
                    b1UprOK = bAax_ExeCndCpr(jRedNum, .jCnd1Num, .Condition1Code)
                Case 4
                    b2LwrOK = bAax_ExeCndCpr(jRedNum, .jCnd2Num, .Condition2Code)
                Case Else
                    b1UprOK = bAax_ExeCndCpr(jRedNum, .jCnd1Num, .Condition1Code)
                    b2LwrOK = bAax_ExeCndCpr(jRedNum, .jCnd2Num, .Condition2Code)
            End Select

            Select Case .ConditionMode
                Case 1  'AND
                    If b1UprOK Then
                        If b2LwrOK Then bCndOK = True
                    End If
                Case 2 'OR
                    ' An unset condition ("－") does not satisfy OR on its own.
                    If b1UprOK And .Condition1Code <> 1 Then
                        bCndOK = True
                    ElseIf b2LwrOK And .Condition2Code <> 1 Then
                        bCndOK = True
                    End If
                Case 3 '条件１のみ
                    bCndOK = b1UprOK
                Case 4 '条件２のみ
                    bCndOK = b2LwrOK
            End Select

            If bCndOK Then
                '目標達成フラグを立てる
                bAax_ExeCnd = True
            End If
        End With
    End Function

    ''' <summary>
    ''' Returns False only when the reading breaks the chosen comparison; codes outside 2 to 7,
    ''' including 1, always return True. E.g. code 2 with value 50: a reading of 50 gives False.
    ''' </summary>
    Private Function bAax_ExeCndCpr(ByVal jRedNum As Decimal, ByVal jCndNum As Decimal, ByVal nCboCnd As Integer) As Boolean
        Select Case nCboCnd
            Case 2 '未満
                If jRedNum >= jCndNum Then Return False  '条件を満たしていない
            Case 3 '以下
                If jRedNum > jCndNum Then Return False   '条件を満たしていない
            Case 4 '以上
                If jRedNum < jCndNum Then Return False   '条件を満たしていない
            Case 5 'より大きい
                If jRedNum <= jCndNum Then Return False  '条件を満たしていない
            Case 6 '同値
                If jRedNum <> jCndNum Then Return False  '条件を満たしていない
            Case 7 '以外
                If jRedNum = jCndNum Then Return False   '条件を満たしていない
        End Select
        Return True    '条件満たしている
    End Function

    ''' <summary>
    ''' True only when every frame from 1 to FrameCount is marked 2; the first frame still marked
    ''' otherwise makes it False.
    ''' </summary>
    Private Function bAax_ExeEnd(ByVal nEndA() As Integer) As Boolean
        Dim nF1 As Integer
        bAax_ExeEnd = True  '読取終了状態

        For nF1 = 1 To AppStartup.FrameCount
            If nEndA(nF1) <> 2 Then
                bAax_ExeEnd = False    '１つでも数値読取中あれば繰返し継続
                Exit For
            End If
        Next nF1
    End Function

    ''' <summary>
    ''' The image step for the frame runs first; the OCR then reads the file named by
    ''' AppStartup.Window0FileName and returns its numeric text.
    ''' </summary>
    Private Function qAax_ExeOcr(ByVal nFra As Integer) As String
        '■数値読取
        Call InputHelper.aZzc_RedImg(nFra, Nothing)

        '読取ファイルのパスをセットし、ＯＣＲ実行
        Call OcrHelper.aOcr_CtlInn(AppStartup.Window0FileName)
        qAax_ExeOcr = OcrHelper.qOcr_CtlNum()

    End Function

#End Region

End Class
