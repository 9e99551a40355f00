''' <summary>
''' A test form that makes numbers change on screen, for trying out number reading, with two
''' stepping numbers and two click counters. Load sets up two grids: XssStr1 holds display settings,
''' with colours in rows 1–2, font in row 3, size in row 4 and bold in row 5. XssNum1 holds, per
''' number, a start value, a step and an interval in seconds (rows 1–3 and 4–6). Shown pastes the
''' saved text from Program.q1ClpStr and Program.q1ClpNum into both grids and paints the colour
''' swatches. Execute copies the settings onto LblNum1 and LblNum2 and starts NumberTimerOne and
''' NumberTimerTwo; Stop halts them, and closing reads the grids back into the Program fields for
''' saving.
''' </summary>
Public Class NumberWatchForm

#Region "　定数定義"
    Const z2FrmTtl As String = "数値変化ツール"
    Const z2FrmMsg As String = "　『数値見張り番』の読取テストにご活用ください。"
    ''' <summary>
    ''' Upper limit shared by both click counters. Both click handlers write the "999+" label text
    ''' as a literal, so changing this value means changing that text as well.
    ''' </summary>
    Const z2CntMax As Integer = 999                         '数値１，２　カウンター最大値
#End Region

#Region "　スタティク変数定義"
    ''' <summary>
    ''' Click counts shown in LblCnt1 and LblCnt2. Only the Pls and Rst buttons change them; the
    ''' timers and the grids never touch them, and they start at 0 on each form instance.
    ''' </summary>
    Dim n2Cnt1 As Integer = 0                               '数値１　カウンター
    Dim n2Cnt2 As Integer = 0                               '数値２　カウンター
#End Region

#Region "　フォームイベント"

    ''' <summary>
    ''' The sheet contents are read into Program.q1ClpStr and Program.q1ClpNum before the two
    ''' SaveData calls, so the save calls run after those fields hold this session's values. XssStr1
    ''' is read over columns 1–2 of every row, XssNum1 over column 1. SaveData's return value goes
    ''' to AppFileHelpers.b0Dmy and is not checked.
    ''' </summary>
    Private Sub NumberWatchForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        Program.q1ClpStr = SpreadHelper.qXss_GetClp(XssStr1, 1, 1, 2, XssStr1.ActiveSheet.RowCount, False) '文字シートクリップボード用文字列取得
        Program.q1ClpNum = SpreadHelper.qXss_GetClp(XssNum1, 1, 1, 1, XssNum1.ActiveSheet.RowCount, False) '数値シートクリップボード用文字列取得
        AppFileHelpers.b0Dmy = DataStorage.SaveData("str")                      '変数保存（例：文字列）(キー項目無し)
        AppFileHelpers.b0Dmy = DataStorage.SaveData("num")                      '変数保存（例：文字列）(キー項目無し)

    End Sub
    ''' <summary>
    ''' Runs before Shown. The form stays hidden while the grids get their formats and colours, so
    ''' the contents that Shown pastes in land in cells that are already formatted.
    ''' </summary>
    Private Sub NumberWatchForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        AppFileHelpers.a_FrmHid(Me, True)                           'ロード時フォーム非表示
        aNum_Prp()
    End Sub
    ''' <summary>
    ''' Fills the grids, paints the swatches, then centres the form. Since the form is hidden at
    ''' Load, this centring is where it is placed.
    ''' </summary>
    Private Sub NumberWatchForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '---------------------------------------------------------------------------------------------------------------------------------------------------------
        aNum_SetCon()
        ' Must follow aNum_SetCon, because it paints from the RGB text that call has just put into
        ' XssStr1.
        aNum_ClrPaint()
        BtnExe1.Focus()
        Call AppFileHelpers.a_FrmCtr(Me, False)                     'フォーム中央表示
        Me.Cursor = Cursors.Default                             'マウスカーソルを通常にする
    End Sub
    Private Sub BtnClo1_Click(sender As Object, e As EventArgs) Handles BtnClo1.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        '　閉じる
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        Me.Close()

    End Sub
    Private Sub BtnExe1_Click(sender As Object, e As EventArgs) Handles BtnExe1.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        Call aNum_Exe()

    End Sub
    Private Sub BtnMov1_Click(sender As Object, e As EventArgs) Handles BtnMov1.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        '　フォームを左上に移動
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        Me.Left = 0
        Me.Top = 0

    End Sub
    Private Sub BtnMov2_Click(sender As Object, e As EventArgs) Handles BtnMov2.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        '　フォームを中央に移動
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        Call AppFileHelpers.a_FrmCtr(Me, False)                     'フォーム中央表示

    End Sub
    Private Sub BtnStp1_Click(sender As Object, e As EventArgs) Handles BtnStp1.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        Call aNum_Stp()

    End Sub
    ''' <summary>
    ''' Counts up by one per click and is capped. At 999 the next click makes 1000, which is pulled
    ''' back to 999 and shown as "999+". Every later click repeats this, so the label stays "999+"
    ''' until BtnRst1 is used.
    ''' </summary>
    Private Sub BtnPls1_Click(sender As Object, e As EventArgs) Handles BtnPls1.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        '　数値１カウンター
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        n2Cnt1 += 1
        If n2Cnt1 > z2CntMax Then
            n2Cnt1 = z2CntMax
            LblCnt1.Text = "999+"
            Exit Sub
        Else
            LblCnt1.Text = n2Cnt1.ToString
        End If

    End Sub
    ''' <summary>
    ''' Same capping rule as BtnPls1_Click, applied to the second counter and LblCnt2.
    ''' </summary>
    Private Sub BtnPls2_Click(sender As Object, e As EventArgs) Handles BtnPls2.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        '　数値２カウンター
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        n2Cnt2 += 1
        If n2Cnt2 > z2CntMax Then
            n2Cnt2 = z2CntMax
            LblCnt2.Text = "999+"
            Exit Sub
        Else
            LblCnt2.Text = n2Cnt2.ToString
        End If

    End Sub
    ''' <summary>
    ''' Resets both grids to their starting contents, but only after the user confirms in aNum_Rst.
    ''' </summary>
    Private Sub BtnRst0_Click(sender As Object, e As EventArgs) Handles BtnRst0.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        Call aNum_Rst()

    End Sub
    ''' <summary>
    ''' Clears only click counter 1 and its label. The timed number in LblNum1 and the grids are
    ''' left as they are.
    ''' </summary>
    Private Sub BtnRst1_Click(sender As Object, e As EventArgs) Handles BtnRst1.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        '　数値１カウンター　リセット
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        n2Cnt1 = 0
        LblCnt1.Text = "0"

    End Sub
    Private Sub BtnRst2_Click(sender As Object, e As EventArgs) Handles BtnRst2.Click
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        '　数値２カウンター　リセット
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        n2Cnt2 = 0
        LblCnt2.Text = "0"

    End Sub
    ''' <summary>
    ''' One-shot timer, enabled by aNum_DrpDwn after a colour or font dialog. With the 100 ms
    ''' interval set in aNum_Prp, it closes any cell edit that the click left open on XssStr1.
    ''' </summary>
    Private Sub EditTimer_Tick(sender As Object, e As EventArgs) Handles EditTimer.Tick
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        EditTimer.Enabled = False
        XssStr1.EditMode = False
    End Sub
    ''' <summary>
    ''' Adds the step in XssNum1 row 2 to whatever LblNum1 shows, once per interval, where the
    ''' interval is the seconds in row 3 set by aNum_Exe. The grid is re-read on each tick, but it
    ''' is disabled while running, so the step cannot change mid-run.
    ''' </summary>
    Private Sub NumberTimerOne_Tick(sender As Object, e As EventArgs) Handles NumberTimerOne.Tick
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        Call aNum_Chg(LblNum1, SpreadHelper.jXss_GetNum(XssNum1, 1, 2))

    End Sub
    ''' <summary>
    ''' Second number's step comes from XssNum1 row 5, at the interval taken from row 6.
    ''' </summary>
    Private Sub NumberTimerTwo_Tick(sender As Object, e As EventArgs) Handles NumberTimerTwo.Tick
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        Call aNum_Chg(LblNum2, SpreadHelper.jXss_GetNum(XssNum1, 1, 5))

    End Sub
    ''' <summary>
    ''' Removal here and the AddHandler in XssNum1_EditModeOn must stay paired. Without it, repeated
    ''' edits could attach aXss_EdtKeyDwn more than once to the same editing control.
    ''' </summary>
    Private Sub XssNum1_EditModeOff(sender As Object, e As EventArgs) Handles XssNum1.EditModeOff
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        RemoveHandler XssNum1.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
    ''' <summary>
    ''' Attaches the shared key handler only while a cell is being edited; it is removed again in
    ''' XssNum1_EditModeOff.
    ''' </summary>
    Private Sub XssNum1_EditModeOn(sender As Object, e As EventArgs) Handles XssNum1.EditModeOn
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        AddHandler XssNum1.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
    ''' <summary>
    ''' Clicking a cell in rows 1–3 of XssStr1 opens the matching colour or font dialog through
    ''' aNum_DrpDwn.
    ''' </summary>
    Private Sub XssStr1_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles XssStr1.CellClick
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　文字指定の時
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        With e
            ' e.Row is zero-based and aNum_DrpDwn expects 1-based rows, so clicking the top row
            ' (index 0) selects row 1, the fore colour. The column is not checked, so any cell in
            ' the row triggers the dialog.
            Call aNum_DrpDwn(.Row + 1)
        End With
    End Sub
    Private Sub XssStr1_EditModeOff(sender As Object, e As EventArgs) Handles XssStr1.EditModeOff
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        RemoveHandler XssStr1.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
    Private Sub XssStr1_EditModeOn(sender As Object, e As EventArgs) Handles XssStr1.EditModeOn
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        AddHandler XssStr1.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
#End Region

#Region "　メソッド"
    ''' <summary>
    ''' The label text itself is the running total. It is turned back into a Decimal with j_Cchg,
    ''' the step is added, and the sum is written back. A label showing 10 with a step of 2.5
    ''' becomes 12.5.
    ''' </summary>
    Private Sub aNum_Chg(ByVal oLbl As Label, ByVal jChg As Decimal)
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　数値を加算してもう一度画面表示
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim j1 As Decimal = AppFileHelpers.j_Cchg(oLbl.Text)
        ' Decimal keeps fractional steps such as 0.1 exact across many ticks, where binary
        ' floating point would drift.
        j1 += jChg
        oLbl.Text = j1.ToString
    End Sub
    ''' <summary>
    ''' Rebuilds the colour swatches of rows 1 and 2 from their column-2 text, which aNum_DrpDwnClr
    ''' writes as nine digits, three each for red, green and blue. Fore and back colour are set
    ''' alike, so the cell shows a solid block and its text is not visible.
    ''' </summary>
    Private Sub aNum_ClrPaint()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim i1 As Integer
        Dim s As String
        Dim n() As Integer
        ReDim n(4)

        Dim k0 As Drawing.Color

        ' Any exception leaves the loop, so a bad string in row 1 also leaves row 2 unpainted, and
        ' no error is shown.
        Try
            ' Only rows 1 (fore colour) and 2 (back colour) carry colour text; row 3 is a font
            ' name.
            For i1 = 1 To 2
                s = SpreadHelper.qXss_GetTxt(XssStr1, 2, i1)
                ' An empty row is skipped, so its cell keeps whatever colours it already had.
                If s = "" Then Continue For
                'RGB値の抽出
                n(1) = AppFileHelpers.n_Cchg(AppFileHelpers.q_MidB(s, 1, 3))     'R部分文字列抽出
                n(2) = AppFileHelpers.n_Cchg(AppFileHelpers.q_MidB(s, 4, 3))     'G部分文字列抽出
                n(3) = AppFileHelpers.n_Cchg(AppFileHelpers.q_MidB(s, 7, 3))     'B部分文字列抽出
                ' RGB packs the three parts into an OLE colour value, which
                ' ColorTranslator.FromOle turns back into a Color.
                k0 = ColorTranslator.FromOle(RGB(n(1), n(2), n(3)))
                ' Cells takes zero-based indices, so grid row i1 is index i1 - 1, and the swatch
                ' sits in the first column.
                With XssStr1.ActiveSheet.Cells(i1 - 1, 0)
                    .ForeColor = k0
                    .BackColor = k0
                End With
            Next i1
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Maps a 1-based XssStr1 row to its dialog: rows 1 and 2 choose a colour, row 3 a font. Any
    ''' other row does nothing and leaves EditTimer off.
    ''' </summary>
    Private Sub aNum_DrpDwn(ByVal nRow As Integer)
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　文字列指定時ドロップダウンリスト
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim f2EdtOn As Boolean
        Select Case nRow
            Case 1                                  '文字色
                f2EdtOn = True
                Call aNum_DrpDwnClr(nRow)
            Case 2                                  '背景色
                f2EdtOn = True
                Call aNum_DrpDwnClr(nRow)
            Case 3                                  'フォント
                f2EdtOn = True
                Call aNum_DrpDwnFnt(nRow)
        End Select

        ' Starts the one-shot EditTimer only when a dialog was shown, so that a leftover cell edit
        ' is closed.
        If f2EdtOn = True Then
            EditTimer.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick a colour for row 1 or row 2. On OK it paints the swatch and stores the
    ''' colour as nine-digit text in column 2 of the same row. aNum_ClrPaint later parses that text,
    ''' while aNum_Exe reads the swatch's BackColor directly.
    ''' </summary>
    Private Sub aNum_DrpDwnClr(ByVal nRow As Integer)
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　色選択ドロップダウンリスト
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim s2Clr As String                             'sRGB 文字列
        Dim n2Clr(4) As Integer                         'nRGB カラー値
        Dim k As Color                                  'oRGB Color
        With ColorChooser
            ' The dialog opens on the swatch's current colour. Cancelling changes neither the
            ' swatch nor the text.
            .Color = XssStr1.ActiveSheet.Cells(nRow - 1, 0).BackColor
            .AllowFullOpen = True
            .FullOpen = True
            .AnyColor = True
            .SolidColorOnly = False
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                k = .Color
                With XssStr1.ActiveSheet.Cells(nRow - 1, 0)
                    .ForeColor = k
                    .BackColor = k
                End With
                Call AppFileHelpers.a_DivRGB(k, n2Clr(1), n2Clr(2), n2Clr(3))
                ' Adding 1000 and taking three characters from position 2 zero-pads each part. For
                ' example, 5 becomes "1005" and gives "005", and 255 becomes "1255" and gives
                ' "255". Blue 12, green 200 and red 5 thus give "005200012".
                s2Clr = AppFileHelpers.q_Mid((n2Clr(1) + 1000).ToString, 2, 3) & AppFileHelpers.q_Mid((n2Clr(2) + 1000).ToString, 2, 3) & AppFileHelpers.q_Mid((n2Clr(3) + 1000).ToString, 2, 3)
                Call SpreadHelper.aXss_SetTxt(XssStr1, 2, nRow, s2Clr)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Opens a font dialog preset to the font named in column 1 of the row, at the size from row 4.
    ''' Only the chosen font's name is written back; a size or style picked in the dialog is not
    ''' kept.
    ''' </summary>
    Private Sub aNum_DrpDwnFnt(ByVal nRow As Integer)
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　フォント選択ドロップダウンリスト
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim n As Integer
        Dim s As String

        With FontChooser
            .AllowVerticalFonts = False
            .FontMustExist = True
            .ShowEffects = False
            .ShowHelp = False

            s = SpreadHelper.qXss_GetTxt(XssStr1, 1, nRow)
            ' An empty font cell falls back to this font, so the Font constructor always gets a
            ' family name.
            If s = "" Then s = "ＭＳ Ｐゴシック"
            ' Size comes from row 4, the same cell aNum_Exe uses for the label size.
            n = SpreadHelper.nXss_GetNum(XssStr1, 1, 4)

            .Font = New Font(s, n)
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Call SpreadHelper.aXss_SetTxt(XssStr1, 1, nRow, .Font.Name)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Starts a run. It locks both grids and the Execute button, applies the XssStr1 settings to
    ''' both labels, and sets each label to its start value. Each timer with a positive interval is
    ''' then started. Nothing stops until aNum_Stp runs.
    ''' </summary>
    Private Sub aNum_Exe()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        '　カウンター動作
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        XssStr1.Enabled = False
        XssNum1.Enabled = False
        BtnExe1.Enabled = False                         '実行ボタン使用不可
        BtnStp1.Enabled = True                          '停止ボタン使用可能

        Dim j1 As Decimal
        Dim n1, n2 As Integer
        Dim s1 As String
        ' oFntSty stays Regular unless the bold check in row 5 is set.
        Dim l1 As Single
        Dim oFntSty As System.Drawing.FontStyle
        '　数値１指定セル取得
        s1 = SpreadHelper.qXss_GetTxt(XssStr1, 1, 3)
        ' Size is read as a Single here, while aNum_DrpDwnFnt reads the same cell as an Integer.
        l1 = SpreadHelper.sXss_GetNum(XssStr1, 1, 4)
        If SpreadHelper.bXss_GetChk(XssStr1, 1, 5) = True Then
            oFntSty = FontStyle.Bold
        End If

        '　数値１表示セル制御
        With LblNum1
            ' Label colours come from the painted swatch cells (fore from row 1, back from row 2),
            ' not from their RGB text.
            .ForeColor = XssStr1.ActiveSheet.Cells(0, 0).BackColor
            .BackColor = XssStr1.ActiveSheet.Cells(1, 0).BackColor
            .Font = New Font(s1, l1, oFntSty)
            ' Every run restarts number 1 from XssNum1 row 1, discarding the value a previous run
            ' left in the label.
            j1 = SpreadHelper.jXss_GetNum(XssNum1, 1, 1)
            .Text = j1.ToString
        End With
        '　数値２表示セル制御
        With LblNum2
            ' Number 2 always shares number 1's colours, font, size and style; only its values
            ' come from its own rows.
            .ForeColor = LblNum1.ForeColor
            .BackColor = LblNum1.BackColor
            .Font = New Font(s1, l1, oFntSty)
            j1 = SpreadHelper.jXss_GetNum(XssNum1, 1, 4)
            .Text = j1.ToString
        End With
        ' Rows 3 and 6 hold whole seconds between steps for numbers 1 and 2.
        n1 = SpreadHelper.nXss_GetNum(XssNum1, 1, 3)
        n2 = SpreadHelper.nXss_GetNum(XssNum1, 1, 6)

        With NumberTimerOne
            ' Zero or less leaves that timer off, so its number just shows its start value. A
            ' timer left enabled from an earlier run is not touched here.
            If n1 > 0 Then
                ' Seconds to milliseconds: 3 in row 3 gives an interval of 3000, one step every
                ' three seconds.
                .Interval = 1000 * n1
                .Enabled = True
            End If
        End With
        With NumberTimerTwo
            If n2 > 0 Then
                .Interval = 1000 * n2
                .Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Sets up both grids, their look and their per-row cell types, then the counter labels,
    ''' EditTimer, status text, background and title. It is called once from Load, before any
    ''' content is pasted in.
    ''' </summary>
    Private Sub aNum_Prp()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        'プロパティ設定
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        Dim i1 As Integer

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　XssStr1文字指定
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Call SpreadHelper.aXss_Ini(XssStr1, 1, True, True, True, False, True, False, False, True, True)

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　XssNum1数値指定
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Call SpreadHelper.aXss_Ini(XssNum1, 1, True, True, True, False, True, False, False, True, True)

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　XssStr1に罫線と色を設定
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Call aNum_XssClr(XssStr1)

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　XssNum1に罫線と色を設定
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Call aNum_XssClr(XssNum1)

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　文字列列書式指定
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        For i1 = 1 To 3
            ' Rows 1–3 of XssStr1 (fore colour, back colour, font) become combo cells; CellClick
            ' opens a dialog for them.
            Call SpreadHelper.aXss_FmtCbo(XssStr1, 1, i1, False)
        Next i1
        ' Row 4, the font size read by aNum_Exe and aNum_DrpDwnFnt, becomes numeric; row 5, the
        ' bold switch, becomes a check box.
        Call SpreadHelper.aXss_FmtNum(XssStr1, 1, 4, True, True, True, True, 0, True, 8, 64, True)
        Call SpreadHelper.aXss_FmtChk(XssStr1, 1, 5, True)

        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        'XssNum1書式指定
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        Call SpreadHelper.aXss_FmtNum(XssNum1, 1, 1, True, True, True, True, 4, False, 0, 0, True)
        Call SpreadHelper.aXss_FmtNum(XssNum1, 1, 2, True, True, True, True, 4, False, 0, 0, True)
        ' Rows 3 and 6, read as whole seconds by aNum_Exe, take a different argument set from the
        ' value rows 1, 2, 4 and 5.
        Call SpreadHelper.aXss_FmtNum(XssNum1, 1, 3, True, True, True, True, 0, True, 1, 999, True)
        Call SpreadHelper.aXss_FmtNum(XssNum1, 1, 4, True, True, True, True, 4, False, 0, 0, True)
        Call SpreadHelper.aXss_FmtNum(XssNum1, 1, 5, True, True, True, True, 4, False, 0, 0, True)
        Call SpreadHelper.aXss_FmtNum(XssNum1, 1, 6, True, True, True, True, 0, True, 1, 999, True)

        ' Shows the current counter values, which are 0 on a new form.
        LblCnt1.Text = n2Cnt1.ToString
        LblCnt2.Text = n2Cnt2.ToString

        ' EditTimer waits idle until aNum_DrpDwn turns it on after a dialog.
        With EditTimer
            .Interval = 100
            .Enabled = False
        End With
        StatusLabel.Text = z2FrmMsg
        Me.BackColor = Color.FromArgb(176, 176, 176)
        Me.Text = "『数値見張り番』－「" & z2FrmTtl & "」"
        '--------------------------------------------------------------------------------------------------------------------------------------------------------

    End Sub
    ''' <summary>
    ''' After confirmation, replaces both grids with the contents returned by Program.qZza_ClpStr
    ''' and Program.qZza_ClpNum, then repaints the swatches.
    ''' </summary>
    Private Sub aNum_Rst()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        'データリセット
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        AppFileHelpers.q0Msg = "文字データと数値データをリセットします。" & vbCrLf & "リセットしてよろしいですか？"
        AppFileHelpers.q0Ttl = "■ 文字＆数値データリセット ■"

        ' Only a return of 1 from the message box proceeds; any other answer leaves everything
        ' unchanged.
        If MessageBoxForm.n_MsgBox(2, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 120, True) = 1 Then
            ' The Program fields are overwritten too, so they match the grids until FormClosing
            ' reads the grids again.
            Program.q1ClpStr = Program.qZza_ClpStr()
            Program.q1ClpNum = Program.qZza_ClpNum()
            Call SpreadHelper.aXss_SetClp(XssStr1, 1, 1, 2, XssStr1.ActiveSheet.RowCount, Program.q1ClpStr, False, True)
            Call SpreadHelper.aXss_SetClp(XssNum1, 1, 1, 1, XssNum1.ActiveSheet.RowCount, Program.q1ClpNum, False, True)
            ' A row whose reset colour text is empty keeps its previous swatch colour, because
            ' aNum_ClrPaint skips empty text.
            Call aNum_ClrPaint()
        End If

    End Sub
    ''' <summary>
    ''' Pastes the stored strings into the grids. The ranges (XssStr1 columns 1–2, XssNum1 column 1,
    ''' all rows) match the ones FormClosing reads, so a value saved at close returns to the same
    ''' cell.
    ''' </summary>
    Private Sub aNum_SetCon()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        '内容設定
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        Call SpreadHelper.aXss_SetClp(XssStr1, 1, 1, 2, XssStr1.ActiveSheet.RowCount, Program.q1ClpStr, False, True)
        Call SpreadHelper.aXss_SetClp(XssNum1, 1, 1, 1, XssNum1.ActiveSheet.RowCount, Program.q1ClpNum, False, True)

    End Sub
    ''' <summary>
    ''' Ends a run by unlocking the grids, swapping the button states and stopping both timers. The
    ''' labels keep their last values until the next aNum_Exe resets them.
    ''' </summary>
    Private Sub aNum_Stp()
        '--------------------------------------------------------------------------------------------------------------------------------------------------------
        XssStr1.Enabled = True
        XssNum1.Enabled = True
        BtnExe1.Enabled = True                         '実行ボタン使用可能
        BtnStp1.Enabled = False                         '停止ボタン使用不可
        NumberTimerOne.Enabled = False
        NumberTimerTwo.Enabled = False
    End Sub
    ''' <summary>
    ''' Fills the palette array shared in SpreadHelper.o0XssClrA and hands it, with the header
    ''' counts, to aXss_ClrXss for the grid passed in. Each call rebuilds the shared array, so the
    ''' last call's palette is the one it holds afterwards.
    ''' </summary>
    Private Sub aNum_XssClr(ByRef oXss As FarPoint.Win.Spread.FpSpread _
                            , Optional ByVal nHedColS As Integer = 1 _
                            , Optional ByVal nHedRowS As Integer = 1)
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        '　スプレッドの外観等規定
        '-------------------------------------------------------------------------------------------------------------------------------------------------------------
        ReDim SpreadHelper.o0XssClrA(12)
        SpreadHelper.o0XssClrA(1) = Color.WhiteSmoke       '明   白色
        SpreadHelper.o0XssClrA(2) = Color.DimGray          '暗   灰色
        SpreadHelper.o0XssClrA(3) = SpreadHelper.o0XssClrA(2)     '" 枠 暗   灰色(罫線以外)
        SpreadHelper.o0XssClrA(4) = SpreadHelper.o0XssClrA(1)     '" 背 明   白色
        SpreadHelper.o0XssClrA(5) = SpreadHelper.o0XssClrA(2)     '" 罫 暗   灰色
        SpreadHelper.o0XssClrA(6) = SpreadHelper.o0XssClrA(1)     '" 無 明   白色
        ' Same grey as the form background set in aNum_Prp.
        SpreadHelper.o0XssClrA(10) = Color.FromArgb(176, 176, 176)     '　　ﾐﾆｽﾌﾟﾚｯﾄﾞｼｰﾄ背景
        SpreadHelper.o0XssClrA(11) = Color.DarkSlateGray   '　　　　　　罫線
        Call SpreadHelper.aXss_ClrXss(oXss, SpreadHelper.o0XssClrA, nHedColS, nHedRowS)
    End Sub
#End Region
End Class
