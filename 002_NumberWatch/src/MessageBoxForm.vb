''' <summary>
''' Displays a modal message dialog and wraps it in helpers for error notices, retry and unload
''' confirmations, and launching the mail program or browser. Each helper builds text and a title,
''' then calls n_MsgBox, which copies its arguments into the shared o0MsbT, opens a new
''' MessageBoxForm modally and returns o0MsbT.nRet once the form closes. The new form's Shown
''' handler lays out size, icon, buttons and an auto-close timer from o0MsbT. Each button stores its
''' code in o0MsbT.nRet and closes the form. The timer closes the form without storing anything, so
''' a timed-out dialog returns 0.
''' </summary>
Public Class MessageBoxForm

    '/ ===================================================================
    '/　モジュール名 ： エラー確認ダイアログ表示
    '/ -------------------------------------------------------------------
    '/　機能 ： エラー確認ダイアログを表示する
    '/ -------------------------------------------------------------------
    '/　引数 ： nErr　　 ： 　エラー番号
    '/ 　　　   qDsp　　 ： 　ダイアログタイトル
    '/ 　　　   qErr　　 ： 　エラー内容
    '/ ===================================================================
    Public Sub a_ErrDsp(nErr As Integer, qDsp As String, qErr As String)

        ' The message is built in the shared q0Msg and the title in q0Ttl, and both are passed
        ' straight on to n_MsgBox.
        q0Msg = vbTab & qDsp & "です。" & vbCrLf & vbCrLf &
                "　＜ご不便をおかけして" &
                "申し訳ございません＞" & vbCrLf & vbCrLf &
                "エラー内容(" & nErr.ToString & ")： " & qErr & vbCrLf & vbCrLf &
                "　お手数ですが、エラー原因の除去をお願いいたします。"

        ' With qDsp "保存エラー" the title becomes "■ 保存エラー ■".
        q0Ttl = "■ " & qDsp & " ■"

        ' nKnd 4 shows the error icon and the OK button only.
        n0Dmy = n_MsgBox(4, q0Msg, q0Ttl)

    End Sub
    '/ ===================================================================
    '/　モジュール名 ： メーラー起動
    '/ -------------------------------------------------------------------
    '/　機能 ： メーラーを起動して本文を設定する
    '/ -------------------------------------------------------------------
    '/　引数 ： qAdrTo　　 ： 　宛先
    '/ 　　　　 qAdrCc　　 ： 　CC
    '/ 　　　　 qAdrBcc　　 ： 　BCC
    '/ 　　　　 qSubject　　 ： 　件名
    '/ 　　　　 qBody　　   ： 　本文
    '/ 　　　　 qMsg　　   ： 　確認ダイアログメッセージ
    '/                         "" -> なし
    '/ ===================================================================
    Public Sub a_MailExe(qAdrTo As String, qAdrCc As String, qAdrBcc As String, qSubject As String, qBody As String, qMsg As String)

        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
        ' Subject and body are encoded as Shift_JIS bytes, a space as %20 (a mailto link shows a
        ' plus sign as it is). The addresses below are inserted as given, and the cc and bcc keys
        ' are added even when empty.
        qSubject = System.Web.HttpUtility.UrlEncode(qSubject, enc).Replace("+", "%20")
        qBody = System.Web.HttpUtility.UrlEncode(qBody, enc).Replace("+", "%20")

        ' An empty qMsg starts the mail program at once, with no confirmation dialog.
        If qMsg <> "" Then

            q0Msg = qMsg
            q0Ttl = "■ メーラー起動 ■"
            ' Any answer other than Yes skips the launch, including a timeout (0).
            If n_MsgBox(2, q0Msg, q0Ttl) <> 1 Then

                GoTo Exit_Sub

            End If

        End If

        Try
            ' Process.Start gives the mailto link to the shell, which opens it in the registered
            ' mail handler, and the call returns without waiting for that program.
            System.Diagnostics.Process.Start(
                String.Format("mailto:{0}?subject={1}&body={2}&cc={3}&bcc={4}",
                               qAdrTo, qSubject, qBody, qAdrCc, qAdrBcc)
            )
        Catch ex As Exception
            ' No mail program opens the link: the error is shown, as a_ErrDsp shows others.
            a_ErrDsp(Err.Number, "メーラー起動エラー", Err.Description)
        End Try

' A declined confirmation jumps here, so no process is started and no error is shown.
Exit_Sub:

    End Sub
    '/ ===================================================================
    '/　モジュール名 ： エラー再試行ダイアログ表示
    '/ -------------------------------------------------------------------
    '/　機能 ： エラー再試行ダイアログを表示する
    '/ -------------------------------------------------------------------
    '/　引数 ： nErr　　 ： 　エラー番号
    '/ 　　　   qDsp　　 ： 　ダイアログタイトル
    '/ 　　　   qErr　　 ： 　エラー内容
    '/ -------------------------------------------------------------------
    '/　戻値 ： True 　　  ： 　再試行する
    '/ 　　　   False 　　 ： 　再試行しない
    '/ ===================================================================
    Public Function b_ErrRetry(nErr As Integer, qDsp As String, qErr As String) As Boolean

        ' The default stays False when the answer is No, when the window is closed, and on the
        ' 30-second timeout (0), so only an explicit Yes asks for a retry.
        b_ErrRetry = False

        q0Msg = vbTab & qDsp & "です。" & vbCrLf & vbCrLf &
                "　＜ご不便をおかけして" &
                "申し訳ございません＞" & vbCrLf & vbCrLf &
                "エラー内容(" & nErr.ToString & ")： " & qErr & vbCrLf & vbCrLf &
                "再試行しますか？"

        q0Ttl = "■ " & qDsp & " ■"

        ' nKnd 2 shows the question icon with Yes and No buttons, and Yes returns 1.
        If n_MsgBox(2, q0Msg, q0Ttl) = 1 Then ' はい

            b_ErrRetry = True

        End If

    End Function
    '/ ===================================================================
    '/　モジュール名 ： アンロード確認
    '/ -------------------------------------------------------------------
    '/　機能 ： アンロード確認をする
    '/ -------------------------------------------------------------------
    '/　引数 ： bChg　　 ： 　データの変更管理フラグ
    '/ 　　　   qDsp　　 ： 　操作
    '/ 　　　　　　　　　　 ： 　"終了してよろしいですか？"
    '/ -------------------------------------------------------------------
    '/　戻値 ： True     ： 　終了してよい
    '/ 　　　   False    ： 　終了しては行けない
    '/ ===================================================================
    Public Function b_UnloadCnf(bChg As Boolean, Optional ByRef qDsp As String = "終了してよろしいですか？") As Boolean

        ' The default lets an unchanged form (bChg False) close without any dialog.
        b_UnloadCnf = True      ' 終了してよい

        Dim qMsg As String
        Dim qTtl As String

        qMsg = "データが変更されています。" & vbCrLf & vbCrLf & qDsp
        qTtl = "■ 確認 ■"

        If bChg = True Then

            q0Msg = qMsg
            q0Ttl = qTtl
            Dim nDlg As Integer
            ' Only Yes (1) allows closing; No (2), closing the window and the timeout (0) all fall
            ' to the Else branch.
            nDlg = n_MsgBox(2, q0Msg, q0Ttl)

            If nDlg = 1 Then    ' [はい]

                b_UnloadCnf = True      ' 終了してよい

            Else    ' [いいえ]

                b_UnloadCnf = False     ' 終了してはいけない

            End If

        End If

    End Function
    '/ ===================================================================
    '/　モジュール名 ： URL起動
    '/ -------------------------------------------------------------------
    '/　機能 ： ブラウザを起動してURLを開く
    '/ -------------------------------------------------------------------
    '/　引数 ： パラメータ ： 　戻り先
    '/                        ： 　引き渡し
    '/ 　　　　 qUrl　　 ： 　URL
    '/ 　　　　 qMsg　　 ： 　確認ダイアログメッセージ
    '/ 　　　　　　　　　　： "" -> なし
    '/                      ： 　戻り情報
    '/ 　　　　 nRetErr　　 ： 　エラー番号
    '/ 　　　　 qRetErr　　 ： 　エラー内容
    '/ -------------------------------------------------------------------
    '/　戻値 ： True      ： 　実行
    '/ 　　　   False     ： 　エラー
    '/ ===================================================================
    Public Function b_UrlExe(qUrl As String, qMsg As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean

        ' The result starts True, and a declined or timed-out confirmation also leaves it True, so
        ' False is returned only when Process.Start throws.
        b_UrlExe = True

        If qMsg <> "" Then

            q0Msg = qMsg
            q0Ttl = "■ ブラウザー起動 ■"
            If n_MsgBox(2, q0Msg, q0Ttl) <> 1 Then

                ' The jump skips the Try block, so the browser is not started and nRetErr and
                ' qRetErr keep the values the caller passed in.
                GoTo Exit_Function

            End If

        End If


        Try
            ' 既定のブラウザを開く
            System.Diagnostics.Process.Start(qUrl)

        Catch ex As Exception

            ' Err is filled from the caught exception, and its number and text reach the caller
            ' through the ByRef arguments.
            nRetErr = Err.Number
            qRetErr = Err.Description
            b_UrlExe = False

        End Try

Exit_Function:

    End Function
    '/ ===================================================================
    '/　モジュール名 ： メッセージボックス
    '/ -------------------------------------------------------------------
    '/　機能 ： メッセージボックスを表示する
    '/ -------------------------------------------------------------------
    '/　引数 ：  nKnd　　 ： 　ボタンの種類
    '/ 　　　　 　　-2 　　 ： 　はい・キャンセル
    '/                     ： 　はい・いいえ
    '/ 　　　　 qMsg　　　　 ： 　表示メッセージ
    '/ 　　　　 qTtl　　　　 ： 　タイトル
    '/ 　　　　 nTme　　　　 ： 　秒数（0:ボタン押下;n:自動）
    '/ 　　　　 bFocYes　　　　 ： 　Yesへのフォーカス（1:Yes;0:No
    '/ -------------------------------------------------------------------
    '/　戻値 ： 0 　　  ： 　チェックエラー
    '/                 ： 　メッセージ登録あり
    '/ 　　　   1 　　  ： 　OK・はい
    '/ 　　　   2 　　  ： 　いいえ
    '/ 　　　   3 　　  ： 　キャンセル
    '/ ===================================================================
    Public Function n_MsgBox(nKnd As Integer, qMsg As String, qTtl As String, Optional nTme As Integer = 30, Optional bFocYes As Boolean = True) As Integer

        ' Arguments reach the dialog only through the shared o0MsbT, which the new form reads in
        ' its own events, so only one dialog can be open at a time: a nested call would overwrite
        ' these values and nRet.
        With o0MsbT

            .nKnd = nKnd
            .qMsg = qMsg
            .qTtl = qTtl
            .nTme = nTme
            .bFocYes = bFocYes
            .nRet = 0

        End With

        ' Each call builds a fresh form, so no layout or visibility change made by aMsb_SetCon
        ' carries over to the next dialog.
        Dim zMsb As New MessageBoxForm  ' 参後にDispose必須

        ' The wait cursor stays until zMsb_Shown has finished the layout and sets it back to
        ' Default.
        zMsb.Cursor = Cursors.WaitCursor

        ' ShowDialog blocks until a button handler or CloseTimer closes the form; a modal form is
        ' only hidden on Close, so the Dispose below releases it.
        zMsb.ShowDialog()

        zMsb.Dispose()

        ' The result is read from o0MsbT after disposal, because the button handlers store it
        ' there and not in the form.
        n_MsgBox = o0MsbT.nRet

    End Function
    '/ ===================================================================
    '/　モジュール名 ： アンロード時確認
    '/ -------------------------------------------------------------------
    '/　機能 ： プロシージャ"Form_QueryUnload"内
    '/　　　　　に記述しフォームのアンロードを制御する
    '/ -------------------------------------------------------------------
    '/　引数 ： bChg　　 ： 　データの変更管理フラグ
    '/ 　　　   qDsp　　 ： 　操作
    '/ 　　　　　　　　　　 ： 　"保存"・"アップロード"
    '/ -------------------------------------------------------------------
    '/　戻値 ： -1      ： 　アンロードしない
    '/ 　　　   -2      ： 　破棄（0 ： 　キャンセル）
    '/ ===================================================================
    Public Function n_UnloadCnf(bChg As Boolean, Optional ByRef qDsp As String = "保存") As Integer

        ' With bChg False the discard value, -2, is returned without showing a dialog.
        n_UnloadCnf = -2

        Dim qMsg As String
        Dim qTtl As String

        qMsg = "データが変更されています。" & vbCrLf & vbCrLf & qDsp & "しますか？" &
            vbCrLf & vbCrLf & "（現在の処理に戻る場合は ［キャンセル］をクリックしてください）"
        qTtl = "■ " & qDsp & "確認 ■"

        If bChg = True Then

            q0Msg = qMsg
            q0Ttl = qTtl
            Dim nDlg As Integer
            ' nKnd -2 shows Yes, No and Cancel, with the question icon and a wider form.
            nDlg = n_MsgBox(-2, q0Msg, q0Ttl)

            If nDlg = 1 Then    ' [はい]

                ' Yes means save, and -1 tells the caller not to unload yet.
                n_UnloadCnf = -1    ' [保存] 二進数1

            ElseIf nDlg = 2 Then    ' [いいえ]

                n_UnloadCnf = -2    ' [破棄] 二進数10=2

            Else  ' [キャンセル]

                ' Cancel, closing the window and the timeout all return 0, which keeps the current
                ' form open.
                n_UnloadCnf = 0     ' [現在の処理に戻る] 二進数00=0

            End If

        End If

    End Function
    '/ ===================================================================
    '/　モジュール名 ： フォームロード
    '/ ===================================================================
    Private Sub zMsb_Load(sender As Object, e As EventArgs) Handles Me.Load

        '/ -------------------------------------------------------------------
        '/　初期設定値
        '/ -------------------------------------------------------------------
        o0MsbT.nRet = 0

        '/ -------------------------------------------------------------------
        '/　ウィンドウ非表示
        '/ -------------------------------------------------------------------
        a_FrmHid(Me, True)

    End Sub
    '/ ===================================================================
    '/　モジュール名 ： フォームロード完了後
    '/ ===================================================================
    Private Sub zMsb_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        '/ -------------------------------------------------------------------
        '/　コントロールセット
        '/ -------------------------------------------------------------------
        aMsb_SetCon()

        '/ -------------------------------------------------------------------
        '/　ウィンドウセンター表示
        '/ -------------------------------------------------------------------
        a_FrmCtr(Me, False)

        ' The cursor set in n_MsgBox is reset only after aMsb_SetCon has placed the controls and
        ' the form has been centred.
        Me.Cursor = Cursors.Default

    End Sub
    '/ ===================================================================
    '/　モジュール名 ： メッセージボックスボタン操作
    '/ -------------------------------------------------------------------
    '/　機能 ： メッセージボックスを表示する
    '/ -------------------------------------------------------------------
    '/　引数 ： [キャンセル]　　 ： 　3
    '/ 　　　　 [いいえ]　　　　 ： 　2
    '/ 　　　　 [OK] [はい]　　　　 ： 　1
    '/ ===================================================================
    Private Sub BtnCan1_Click(sender As Object, e As EventArgs) Handles BtnCan1.Click

        ' Cancel is visible only for nKnd -2, so 3 comes back only from three-button dialogs.
        o0MsbT.nRet = 3
        Me.Close()

    End Sub

    Private Sub BtnNon1_Click(sender As Object, e As EventArgs) Handles BtnNon1.Click

        ' No is shown for nKnd 2 and -2.
        o0MsbT.nRet = 2
        Me.Close()

    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click

        ' OkButton is the only button for every nKnd other than 2 and -2, and it returns 1, the
        ' same code as Yes.
        o0MsbT.nRet = 1
        Me.Close()

    End Sub

    Private Sub BtnYes1_Click(sender As Object, e As EventArgs) Handles BtnYes1.Click

        ' Yes returns 1 like OK, so callers cannot tell the two apart and rely on nKnd instead.
        o0MsbT.nRet = 1
        Me.Close()

    End Sub
    '/ ===================================================================
    '/　モジュール名 ： タイマー処理
    '/ ===================================================================
    Private Sub CloseTimer_Tick(sender As Object, e As EventArgs) Handles CloseTimer.Tick

        ' The tick closes the form without touching o0MsbT.nRet, so n_MsgBox returns the 0 set
        ' before the dialog opened, which every caller treats as not Yes.
        Me.Close()

    End Sub
    '/ ===================================================================
    '/　モジュール名 ： フォームサイズセット
    '/ -------------------------------------------------------------------
    '/　機能 ： フォームサイズをセットする
    '/ -------------------------------------------------------------------
    '/　引数 ： 　なし
    '/ ===================================================================
    Private Sub aMsb_FrmSiz(
            ByRef nRetWid As Integer, ByRef nRetHei As Integer
            )

        '/ -------------------------------------------------------------------
        '/　変数定義
        '/ -------------------------------------------------------------------
        Dim bWid As Boolean = False
        '
        Dim nRow As Integer = 0
        Dim nLen As Integer = 0
        Dim nFil As Integer = 0
        Dim nFor As Integer = 0
        '
        Dim qRowA(0) As String

        '¶ ボタン文字数チェック（はい•キャンセル）
        If o0MsbT.nKnd = -2 Then bWid = True
        '
        '¶ 改行数チェック
        a_ClpAryRow(o0MsbT.qMsg, nRow, qRowA)
        ' The fill count starts at the line count that a_ClpAryRow returns, and each long line
        ' then adds extra rows for its wrapped parts.
        nFil = nRow
        For nFor = 1 To nRow
            '
            nLen = n_LenB(qRowA(nFor))
            ' A line over 50 (by n_LenB) widens the form, and nLen \ 90 adds one extra row per
            ' full 90. For example, a line of 120 adds 1, while a line of 80 widens the form but
            ' adds no rows.
            If nLen > 50 Then
                bWid = True
                nFil = nFil + (nLen \ 90)
            End If
            '
        Next
        '
        '¶ 幅指定
        If bWid Then
            nRetWid = 650
        Else
            nRetWid = 450
        End If
        '
        '¶ 高さ指定
        Select Case nFil
            ' For example, a 7-line message with one 120-length line gives nFil 8, so the height
            ' is 300 and the width is 650.
            Case 5 To 6
                nRetHei = 250
            Case 7 To 9
                nRetHei = 300
            Case 10 To 12
                nRetHei = 350
            Case 13 To 15
                nRetHei = 400
            Case 16 To 18
                nRetHei = 450
            Case 19 To 21
                nRetHei = 600
            ' A value of 21 is already taken by the previous case, so 650 applies only from 22
            ' upward.
            Case Is >= 21
                nRetHei = 650
            Case Else
                ' Fewer than 5 rows, including an empty message, gives the minimum height of 200.
                nRetHei = 200
        End Select
        '
    End Sub
    ''' <summary>
    ''' Lays out the dialog from o0MsbT; it runs from zMsb_Shown, so the Focus calls below act on
    ''' controls that are already shown.
    ''' </summary>
    Private Sub aMsb_SetCon()

        '/ ===================================================================
        '/　モジュール名 ： フォームコントロールセット
        '/ -------------------------------------------------------------------
        '/　機能 ： フォームコントロールセットする
        '/ -------------------------------------------------------------------
        '/　引数 ： 　なし
        '/ ===================================================================
        '/ -------------------------------------------------------------------
        '/　変数定義
        '/ -------------------------------------------------------------------
        Dim nFrmHei As Integer = 0      ' 高さ
        Dim nFrmWid As Integer = 0      ' 幅
        '
        '¶ フォームサイズセット
        aMsb_FrmSiz(nFrmWid, nFrmHei)

        ' nKnd picks the background colour, the icon and the system sound: 2 and -2 give the
        ' question style, 3 the alert, 4 the error, and any other value the information style.
        Select Case o0MsbT.nKnd

            Case -2, 2

                BackColor = Color.Honeydew

                With QuestionPicture
                    .Dock = DockStyle.Fill
                    .Visible = True
                End With

                Media.SystemSounds.Question.Play()
            Case 3

                BackColor = Color.OldLace

                With AlertPicture
                    .Dock = DockStyle.Fill
                    .Visible = True
                End With

                Media.SystemSounds.Exclamation.Play()
            Case 4

                BackColor = Color.MistyRose

                With PicErr1
                    .Dock = DockStyle.Fill
                    .Visible = True
                End With

                Media.SystemSounds.Hand.Play()
            Case Else

                BackColor = Color.AliceBlue

                With InfoPicture
                    .Dock = DockStyle.Fill
                    .Visible = True
                End With

                Media.SystemSounds.Asterisk.Play()

        End Select
        '

        With MessageLabel
            .Dock = DockStyle.Fill
            ' The label fills its area, and the message text is shown as given, including the
            ' vbCrLf breaks that aMsb_FrmSiz counted.
            .Text = o0MsbT.qMsg
        End With

        ' The button set follows nKnd. 2 shows Yes and No on the OK row, -2 adds Cancel, and every
        ' other value shows OK alone.
        Select Case o0MsbT.nKnd
            Case 2

                With BtnYes1
                    .Top = OkButton.Top
                    .Visible = True
                    ' bFocYes decides which button gets the focus, and so which one Enter presses;
                    ' the default True selects Yes.
                    If o0MsbT.bFocYes = True Then .Focus()
                End With

                With BtnNon1
                    .Top = OkButton.Top
                    .Visible = True
                    If o0MsbT.bFocYes = False Then .Focus()
                End With


            Case -2

                With BtnYes1
                    .Top = OkButton.Top
                    ' Yes takes the left position that Cancel had in the designer.
                    .Left = BtnCan1.Left
                    .Visible = True
                    If o0MsbT.bFocYes = True Then .Focus()
                End With

                With BtnNon1
                    .Top = OkButton.Top
                    ' No is placed 6 pixels right of Yes using BtnCan1.Left before Cancel is moved
                    ' below, so moving Cancel first would shift this button.
                    .Left = BtnCan1.Left + BtnYes1.Width + 6
                    .Visible = True
                    If o0MsbT.bFocYes = False Then .Focus()
                End With

                With BtnCan1
                    ' Cancel then moves to 21 pixels left of the hidden OK button, to the right of
                    ' Yes and No.
                    .Left = OkButton.Left - 21
                    .Visible = True
                End With
            Case Else

                With OkButton
                    .Visible = True
                    .Focus()
                End With

        End Select
        '
        '¶ 確認のための一定時間表示
        If o0MsbT.nTme > 0 Then

            ' nTme 0 or less shows no countdown and starts no timer, so the dialog waits for a
            ' button. The default of 30 applies to every helper here.
            With TimeLabel
                .Text = "ボタンをクリックしない場合、" & vbCrLf &
                        o0MsbT.nTme.ToString & "秒後に自動的に閉じます。"
                .Visible = True
            End With

            With CloseTimer
                If o0MsbT.nTme > 0 Then
                    ' One tick closes the form, so nTme 30 gives an Interval of 30000 ms, a single
                    ' 30-second wait.
                    .Interval = 1000 * o0MsbT.nTme ' ミリ秒
                End If
                .Enabled = True
            End With

        End If
        '
        '¶ サイズ指定
        Width = nFrmWid
        ' Width and height come from aMsb_FrmSiz and are applied after the controls have been
        ' docked, together with the title from o0MsbT.
        Height = nFrmHei
        Text = o0MsbT.qTtl

        '¶ TopMost
        Me.TopMost = True
        '
        Exit Sub
        '
    End Sub

End Class
