Imports FarPoint.Win.Spread

''' <summary>
''' Form that fills XssXus1 from a cloud file when shown, checks two typed passwords, writes the new
''' password into the sheet and uploads it. It closes itself if the fetch fails or the change
''' succeeds.
''' </summary>
Public Class PasswordChangeForm
    '==================================================================
    ' Module    : PasswordChangeForm.vb
    ' Function  : パスワード変更 フォーム
    '==================================================================
#Region "***[ 定数 ]******************************************************************************************"
    '----------------------------
    '   定数
    '----------------------------
    Const z2FrmTtl = "パスワード変更"
#End Region

#Region "***[ Formｲﾍﾞﾝﾄ ]************************************************************************************"
    Private Sub PasswordChangeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call AppFileHelpers.a_FrmHid(Me, True)
        ' Caps both boxes at 32 characters, the same upper bound aSky_Ent enforces, and builds the
        ' hint label from the 8 and 32 limits.
        Call aXpw_Prp()
    End Sub
    Private Sub PasswordChangeForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        '--------------------------------------------------
        '   コントロールの指定
        '--------------------------------------------------
        If bXpw_SetCon() = False Then
            Call Me.Close()
        Else
            Call AppFileHelpers.a_FrmCtr(Me, False)
            Call TxtPwd1.Focus()
        End If
        '--------------------------------------------------
        '   カーソル モード解除
        '--------------------------------------------------
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "***[ Formｺﾝﾄﾛｰﾙ ]*********************************************************************************"
    Private Sub BtnEnt1_Click(sender As Object, e As EventArgs) Handles BtnEnt1.Click
        Call aSky_Ent()
    End Sub
    Private Sub BtnEsc1_Click(sender As Object, e As EventArgs) Handles BtnEsc1.Click
        Call Me.Close()
    End Sub
    Private Sub BtnEye1_Click(sender As Object, e As EventArgs) Handles BtnEye1.Click
        With TxtPwd1
            ' NullChar means the text is shown plainly, so each click switches between plain and
            ' '*' masking. Focus goes back to the box so typing can continue.
            If .PasswordChar = ControlChars.NullChar Then .PasswordChar = "*"c Else .PasswordChar = ControlChars.NullChar
            Call .Focus()
        End With
    End Sub
    Private Sub BtnEye2_Click(sender As Object, e As EventArgs) Handles BtnEye2.Click
        With TxtPwd2
            If .PasswordChar = ControlChars.NullChar Then .PasswordChar = "*"c Else .PasswordChar = ControlChars.NullChar
            Call .Focus()
        End With
    End Sub
    Private Sub TxtPwd1_GotFocus(sender As Object, e As EventArgs) Handles TxtPwd1.GotFocus
        Call AppFileHelpers.a_TxtRev(TxtPwd1)
    End Sub
    Private Sub TxtPwd1_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPwd1.KeyDown
        Call AppFileHelpers.a_TxtF02(TxtPwd1, e)
    End Sub
    Private Sub TxtPwd2_GotFocus(sender As Object, e As EventArgs) Handles TxtPwd2.GotFocus
        Call AppFileHelpers.a_TxtRev(TxtPwd2)
    End Sub
    Private Sub TxtPwd2_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPwd2.KeyDown
        Call AppFileHelpers.a_TxtF02(TxtPwd2, e)
    End Sub
#End Region

#Region "***[ Sub,Function,他 ]******************************************************************************"
    '--------------------------------------------------------------
    '   決定
    '--------------------------------------------------------------
    Private Sub aSky_Ent()
        ' nErr records which check failed: -1 for the first box's length, -2 for the second box's
        ' length, -3 for a mismatch. It later picks the box that gets focus again.
        Dim nErr As Integer = 0
        Dim qMsg As String = ""
        '--------------------------------------------------
        '   入力数値取得
        '--------------------------------------------------
        Dim qPwd1 As String = TxtPwd1.Text.Trim
        Dim qPwd2 As String = TxtPwd2.Text.Trim
        '--------------------------------------------------
        '   入力チェック
        '--------------------------------------------------
        '   長さ
        Do
            ' The Do block runs once, and each Exit Do stops at the first failed check, so only
            ' one message appears. For example, "abc" in the first box gives -1 even if the second
            ' box is also invalid.
            Dim nLen1 As Integer = qPwd1.Length
            ' Lengths are counted after Trim, so outer spaces do not count. "  pass1234  "
            ' measures 8 and passes.
            If nLen1 < 8 OrElse nLen1 > 32 Then
                nErr = -1
                qMsg = "パスワード文字数が不正です。"
                Exit Do
            End If
            Dim nLen2 As Integer = qPwd2.Length
            If nLen2 < 8 OrElse nLen2 > 32 Then
                nErr = -2
                qMsg = "パスワード文字数が不正です。"
                Exit Do
            End If
            '   一致
            If qPwd1 <> qPwd2 Then
                nErr = -3
                qMsg = "パスワード文字が 異なっています。"
                Exit Do
            End If
            Exit Do
        Loop
        If nErr <> 0 Then
            AppFileHelpers.q0Msg = qMsg
            AppFileHelpers.q0Ttl = "■ パスワード不正 ■"
            AppFileHelpers.n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(3, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 180, True)
            ' Only -2 sends focus to the second box; -1 and -3 both return to the first.
            If nErr = -2 Then
                Call TxtPwd2.Focus()
            Else
                Call TxtPwd1.Focus()
            End If
            Exit Sub
        End If
        ' If bSky_MalCnf returns False, nothing is written or uploaded.
        If CloudClient.bSky_MalCnf(z2FrmTtl) = False Then Exit Sub
        AppFileHelpers.q0Msg = "パスワードを変更します。" & vbCrLf &
                        "（以降、この入力値がパスワードとなります）" & vbCrLf & vbCrLf &
                        "変更してよろしいですか？"
        AppFileHelpers.q0Ttl = "■ パスワード変更 ■"
        ' Only a return value of 1 from the confirmation dialog goes on to the change; any other
        ' result leaves the password as it was.
        If My.Forms.MessageBoxForm.n_MsgBox(2, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True) <> 1 Then Exit Sub
        Call aSky_PwdChg(qPwd1)
    End Sub
    '----------------------------------------------------------
    '   パスワード項目設定
    '----------------------------------------------------------
    Private Sub aXpw_Prp()
        TxtPwd1.MaxLength = 32
        TxtPwd2.MaxLength = 32
        LblPwd0.Text = "英数字" & 8.ToString & "文字～" & 32.ToString & "文字で、" & vbCrLf & "複雑で長い設定を推奨。"
        Me.Text = "「パスワード変更」"
    End Sub
    '--------------------------------------------------------------
    '   パスワード変更
    '--------------------------------------------------------------
    Private Sub aSky_PwdChg(ByVal qPwd As String)
        Dim nErr As Integer = 0
        Dim qXpm As String = ""
        Dim qErr As String = ""
        '--------------------------------------------------
        '   Sheet1へセット
        '--------------------------------------------------
        Call SpreadHelper.aXss_SetTxt(XssXus1, 7, 1, qPwd)
        '--------------------------------------------------
        '   クラウドファイルを作成
        '--------------------------------------------------
        qXpm = SpreadHelper.qXss_GetClp(XssXus1, 1, 1, 14, 1, False)
        ' On failure the code and text from CloudClient are shown and the form stays open with the
        ' typed values, so the user can try again.
        If CloudClient.bSky_UplXusXpm(AppFileHelpers.o0App.qNbx, qXpm, "", nErr, qErr) = False Then
            AppFileHelpers.q0Msg = "エラーのため、パスワード変更できませんでした。" & vbCrLf & vbCrLf &
                        "エラー内容(" & nErr.ToString & ")： " & qErr & vbCrLf & vbCrLf &
                        "考えられる対策を施してから、再試行してください。"
            AppFileHelpers.q0Ttl = "■ パスワード変更エラー ■"
            AppFileHelpers.n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(4, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 180, True)
            Exit Sub
        End If
        '--------------------------------------------------
        '   パスワード変更確認メール作成
        '--------------------------------------------------
        AppFileHelpers.q0Msg = AppFileHelpers.o0App.qApp & "製品のパスワードが、ユーザー様のPC ≪" & AppFileHelpers.o0App.qMyPc & "≫ " &
                        "により変更されました。" & vbCrLf & vbCrLf &
                        "※もし おかしいと感じた場合は、" & AppFileHelpers.o0App.qApp & "製品をご確認ください。"
        ' The mail result only extends the success message. A failed send does not undo the
        ' change, which is already uploaded.
        Dim bMal As Boolean = CloudClient.bSky_MalSnd(AppFileHelpers.q0Msg, 0, "")
        AppFileHelpers.q0Msg = "パスワードを変更しました。"
        If bMal = True Then
            AppFileHelpers.q0Msg = AppFileHelpers.q0Msg & vbCrLf & vbCrLf & "パスワード変更確認用に、ご登録のメールアドレスにメール送信いたしました。"
        End If
        AppFileHelpers.q0Ttl = "■ パスワード変更 ■"
        ' After this dialog, o0App.qPwd takes the new value. That step is reached only after a
        ' successful upload, so the in-memory password never runs ahead of the cloud file.
        AppFileHelpers.n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(1, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True)
        '--------------------------------------------------
        '   オブジェクト用使用ファイル設定
        '--------------------------------------------------
        AppFileHelpers.o0App.qPwd = qPwd
        Call Me.Close()
    End Sub
    '--------------------------------------------------------------
    '   Sheet1にセット
    '--------------------------------------------------------------
    Private Function bXpw_SetCon() As Boolean
        ' bSet stays False unless the cloud read succeeds, and the Shown handler closes the form
        ' on False.
        Dim bErr As Boolean = False
        Dim bSet As Boolean = False
        Dim nErr As Integer = 0
        Dim qUse As String = ""
        Dim qErr As String = ""
        Dim qUrl As String = ""

        With XssXus1
            ' SuspendLayout and ResumeLayout bracket the fill, and ResumeLayout runs whether or
            ' not the fetch succeeded.
            .SuspendLayout()
            '--------------------------------------------------
            '   使用ファイル取得
            '--------------------------------------------------
            With CloudClient.o0Sky
                ' An nKndPrd of 2 selects qUrlSkyAco, and every other value, including 0, falls
                ' back to qUrlEvrAco.
                Select Case AppFileHelpers.o0App.nKndPrd
                    Case 2
                        qUrl = .qUrlSkyAco
                    Case Else
                        qUrl = .qUrlEvrAco
                End Select
            End With
            ' The file name is qNbx plus ".sku", appended to the chosen base. A qNbx of "A1" gives
            ' base & "A1.sku".
            qUrl = qUrl & AppFileHelpers.o0App.qNbx & ".sku"
            If CloudClient.bSky_GetXus3(qUrl, qUse, nErr, qErr) = True Then
                ' The fetched text is pasted into the 1,1,14,1 range of XssXus1, which aSky_PwdChg
                ' later modifies and copies back.
                Call SpreadHelper.aXss_SetClp(XssXus1, 1, 1, 14, 1, qUse, False, True)
            Else
                bErr = True
            End If
            .ResumeLayout()
        End With
        If bErr = True Then
            ' The message includes nErr and qErr as returned by bSky_GetXus3, so the cause
            ' reported by the cloud call is visible to the user.
            AppFileHelpers.q0Msg = "クラウド情報取得中に、エラーがありました。" & vbCrLf & vbCrLf &
                            "エラー内容(" & nErr.ToString & ")： " & qErr & vbCrLf & vbCrLf &
                            "考えられる対策を施してから、再試行してください。"
            AppFileHelpers.q0Ttl = "■ クラウドエラー ■"
            AppFileHelpers.n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(4, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True)
        Else
            bSet = True
        End If
        Return bSet
    End Function
#End Region


End Class
