' A start-up form for the free edition that stays hidden until shown, then fetches info and news
' text shortly after it appears and re-polls it on a maintenance timer. Buttons open web pages,
' help, the install folder, reset, update or the paid-edition switch. Leaving through BtnStt1
' clears FlowState before closing, while every other close keeps the "end" value set at load, so
' the caller can tell a normal start from an exit. The paid switch needs two remote lookups
' followed by a password match; the password check counts failures across attempts in n2InpS.
Option Strict Off
Option Explicit On

''' <summary>
''' Class FreeEditionForm
''' </summary>
Public Class FreeEditionForm

    Private Const z2FrmTtl As String = "無料版初期"
    ''' <summary>
    ''' Counts password mismatches for this form instance only, so a new FreeEditionForm starts
    ''' again at zero.
    ''' </summary>
    Private n2InpS As Integer = 0

#Region " □－－－Load"
    ''' <summary>
    ''' Sub FreeEditionForm_Load
    ''' </summary>
    Private Sub FreeEditionForm_Load(
             sender As Object, e As EventArgs) Handles Me.Load
        ' Set first so that any close other than aFre_Stt reports "end"; only the start button
        ' later clears it.
        FlowState = "end"               'フォーム遷移
        a_FrmHid(Me, True)              'フォーム非表示指定
        aFre_Prp()
    End Sub
    ''' <summary>
    ''' Sub FreeEditionForm_Shown
    ''' </summary>
    Private Sub FreeEditionForm_Shown(
             sender As Object, e As EventArgs) Handles Me.Shown
        a_FrmCtr(Me, False)
        BtnStt1.Focus()
        Cursor = Cursors.Default
        ' The first fetch is deferred to a timer tick, so the form is painted and focused before
        ' the network call blocks the UI thread.
        FirstTickTimer.Enabled = True
    End Sub

    Private Sub FirstTickTimer_Tick(
             sender As Object, e As EventArgs) Handles FirstTickTimer.Tick
        ' Disabled before doing work, so this handler runs once; later refreshes come from
        ' MaintenanceTimer.
        FirstTickTimer.Enabled = False
        StatusLabel.Text = ""
        aFre_Inf(True)
        CheckMaintenance(MaintenanceLabel, MaintenanceTimer)
    End Sub

    Private Sub MaintenanceTimer_Tick(
             sender As Object, e As EventArgs) Handles MaintenanceTimer.Tick
        ' Passes False, so a failed periodic fetch leaves the text already shown instead of
        ' replacing it with the error note.
        aFre_Inf(False)
        CheckMaintenance(MaintenanceLabel, MaintenanceTimer)
    End Sub
#End Region

#Region " □－－－クリック"
    Private Sub BtnBuy1_Click(
             sender As Object, e As EventArgs) Handles BtnBuy1.Click
        b0Dmy = OpenWebsite(False, "https://www.vendor-site.example/smb1/SmbBuy.html", True)
    End Sub
    Private Sub BtnEnd1_Click(
             sender As Object, e As EventArgs) Handles BtnEnd1.Click
        Me.Close()
    End Sub
    Private Sub BtnFol1_Click(
             sender As Object, e As EventArgs) Handles BtnFol1.Click
        OpenInstallFolder(Me, 1)
    End Sub

    Private Sub BtnHlp1_Click(
             sender As Object, e As EventArgs) Handles BtnHlp1.Click
        ShowHelpFor(Me, "fre1")
    End Sub

    Private Sub BtnPay1_Click(
             sender As Object, e As EventArgs) Handles BtnPay1.Click
        aFre_Pay()
    End Sub
    Private Sub BtnRst1_Click(
             sender As Object, e As EventArgs) Handles BtnRst1.Click
        aFre_Rst()
    End Sub

    Private Sub BtnSitQ_Click(
             sender As Object, e As EventArgs) Handles BtnSitQ.Click
        b0Dmy = OpenWebsite(True, "https://www.vendor-site.example/qfrm/SslBfr.html", False)
    End Sub

    Private Sub BtnSitS_Click(
             sender As Object, e As EventArgs) Handles BtnSitS.Click
        b0Dmy = OpenWebsite(True, "https://www.vendor-site.example/smb1/", False)
    End Sub

    Private Sub BtnSitW_Click(
             sender As Object, e As EventArgs) Handles BtnSitW.Click
        b0Dmy = OpenWebsite(True, "https://www.vendor-site.example/", False)
    End Sub

    Private Sub BtnSitZ_Click(
             sender As Object, e As EventArgs) Handles BtnSitZ.Click
        b0Dmy = OpenWebsite(True, "https://www.vendor-site.example/bas/BasSec.html", False)
    End Sub

    Private Sub BtnStt1_Click(
             sender As Object, e As EventArgs) Handles BtnStt1.Click
        aFre_Stt()
    End Sub

    Private Sub BtnStx1_Click(
             sender As Object, e As EventArgs) Handles BtnStx1.Click
        ImportSystemTestFiles()
    End Sub

    Private Sub BtnUpd1_Click(
             sender As Object, e As EventArgs) Handles BtnUpd1.Click
        ForceUpdate(Me)
    End Sub
#End Region

#Region " □－－－無料版"
    ''' <summary>
    ''' Sub aFre_Inf 無料版最新情報取得
    ''' </summary>
    Private Sub aFre_Inf(
                bFst As Boolean)
        Dim q_Val As String = ""
        Dim q_New As String = ""

        ' On success the fetched text replaces the box; on failure the error note is written only
        ' on the first call (bFst True), and otherwise nothing changes.
        With TxtInf1                    '### 設定し HTML情報取得
            If bZzc_GetInf(q_Val) Then
                .ForeColor = Color.Black
                .Text = q_Val
            ElseIf bFst Then
                .ForeColor = Color.Sienna
                .Text = vbCrLf & "※取得できませんでした。"
            End If
        End With
        '---------------------------
        If o0App.qInfNew = "" Then                  '初期起動など
            ' With no stored baseline, one is seeded and no "new" label is shown, so the first run
            ' never flags news.
            o0App.qInfNew = q_Dte(-1, False, 11)
        ElseIf bZzc_GetNew(q_New) Then              '新着情報
            ' Plain string comparison, so it orders by characters rather than by value; q_New only
            ' counts as newer when it sorts after the stored value, which then becomes the new
            ' baseline.
            If q_New > o0App.qInfNew Then           ' 新しい場合
                o0App.qInfNew = q_New
                LblNew1.Visible = True
            End If
        End If

        StatusLabel.Text = ""   '処理中非表示
    End Sub
    ''' <summary>
    ''' Sub aFre_Pay
    ''' </summary>
    Private Sub aFre_Pay()
        Dim n_Rty As Integer = 0
        Dim qLicSdt As String = ""
        Dim qLicEdt As String = ""
        '----- .sku 設定----------------------------------------
        Dim o_Url As String = ""
        Dim q_Nbx As String = ""
        Dim q_Fil As String

        o_Url = o0Sky.qUrlEvrAco                    '＠URL
        q_Nbx = CustomerNumberTextBox.Text.Trim     '＠お客様番号
        ' Example: a customer number typed as " 123 " is trimmed, giving the file name o_Url &
        ' "123.sku"; the .skv lookup below uses the same stem.
        q_Fil = o_Url & q_Nbx & ".sku"              '＠.sku
        '----- スカイパス：.sku ---------------------------------
        If Not bSky_GetXus3(q_Fil, qLicSdt, n_Rty, qLicEdt) Then
            q0Msg = (
                "有料版変更で、エラー（" & n_Rty.ToString & "）がありました" & vbCrLf & vbCrLf &
                "お客様番号を確認し、もし問題なければ 弊社にご連絡ください。")
            q0Ttl = "■ 有料版変更 ■"
            n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 120, True)
            Exit Sub
        End If
        '----- スカイパス：.skv ---------------------------------
        q_Fil = o_Url & q_Nbx & ".skv"              '＠.skv
        ' qLicEdt is passed again here, so this call can overwrite the value the .sku lookup
        ' returned.
        If Not bSky_GetSkv(q_Fil, n_Rty, qLicEdt) Then
            q0Msg = (
                "有料版変更で、エラー（" & n_Rty.ToString & "）がありました" & vbCrLf & vbCrLf &
                "お客様番号を確認し、もし問題なければ 弊社にご連絡ください。")
            q0Ttl = "■ 有料版変更 ■"
            n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 120, True)
            Exit Sub
        End If
        '--------------------------------------------------------
        If bFre_Pwd() Then                                  ' OK の場合
            ' Reached only after both lookups and a matching password; the paid kind, customer
            ' number and licence text are set in memory and then persisted by aZza_RegSet.
            With o0App
                .nKndPaid = 1                               '#分類ID
                .qNbx = q_Nbx                               '#値入力
                .bOfflin = False
                .qAppNme = qZzc_AppNme(True, .nIstS)
                .qLicInf = "◆製品名：" & .qAppNme & vbCrLf & "◇有効期限：" & q_Dte(.nLmt, False, 11)
            End With
            aZza_RegSet()
            q0Msg = (
                "『数値見張り番』を有料版に変更いたしました。" & vbCrLf & vbCrLf &
                "環境等整合性のため、『数値見張り番』を一度終了します。" & vbCrLf & vbCrLf &
                "お手数ですが、終了後『数値見張り番』を起動していただけますでしょうか。")
            q0Ttl = "■ 有料版変更 ■"
            ' The form closes afterwards so the program restarts with the paid settings loaded.
            n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 30, True)
            '-------------------------------------------
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Sub aFre_Prp
    ''' </summary>
    Private Sub aFre_Prp()
        StyleForm(Me, StatusLabel, z2FrmTtl, "　最新情報取得中です・・・")
        a_TolTip(BtnHlp1, "表示しているウインドウのヘルプを表示します", 500, 5000)
        LblTtl1.Text = "数値を見張り、数値を判断するユーティリティソフト"
        VersionLabel.Text = "詳細バージョン番号：" & q_StrLen("1.0.0.02.a", 8)
    End Sub
    ''' <summary>
    ''' Sub aFre_Rst環境リセット
    ''' </summary>
    Private Sub aFre_Rst()
        q0Msg = (
            "環境リセットは、ウインドウ位置や座標、各種設定値等を全リセットします。" & vbCrLf & vbCrLf &
            "リセットしてよろしいですか？")
        q0Ttl = "■ 環境リセット ■"
        ' Result 1 is the confirming choice; any other result leaves all settings untouched.
        If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then ' OK の場合
            ' The data folder is handled first, then the window position is zeroed, and only then
            ' is the registry rewritten, so the saved state matches the reset folder.
            a_FolDelMak(o0App.qFolDatE)
            o0App.nMdiLft = 0
            o0App.nMdiTop = 0
            ' Decremented rather than zeroed, so the stored value moves back by one on each reset.
            o0App.nUseDteS -= 1             '#整数
            aZza_RegSet()
            q0Msg = (
                "環境リセットしました。" & vbCrLf & vbCrLf &
                "整合性保持のため、『数値見張り番』を終了します。")
            q0Ttl = "■ 環境リセット ■"
            n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
            '-------------------------------------------
            Me.Close()
        End If
    End Sub
    Private Sub aFre_Stt()
        ' Clearing FlowState is what marks this close as a request to continue into the program
        ' rather than to quit.
        FlowState = ""      'フォーム遷移
        Me.Close()
    End Sub
    ''' <summary>
    ''' Function 無料版パスワード入力
    ''' </summary>
    Private Function bFre_Pwd(
                ) As Boolean
        bFre_Pwd = False

        q0Msg = "パスワードを入力してください。"
        q0Ttl = "■ パスワード入力 ■"
        Dim q_Pwd As String = PasswordForm.ShowPasswordDialog(q0Msg, q0Ttl, "", False)
        ' An empty result is treated as cancel: False is returned and the failure count is not
        ' raised.
        If q_Pwd = "" Then       ' キャンセルの場合
            Exit Function       '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
        End If
        '--------------------------------------------------------
        If q_Pwd <> o0App.qPwd Then    '#値  不一致
            ' Example: mismatches one to three each show a retry notice and return False; the
            ' fourth falls to Case Else and closes the form.
            n2InpS += 1
            Select Case n2InpS
                Case 1 To 3
                    q0Msg = "パスワードが異なります。"
                    q0Ttl = "■ パスワード不合致 ■"
                    n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
                Case Else
                    q0Msg = (
                        "パスワード不合致が3回をこえましたので、『数値見張り番』を一度終了します。" & vbCrLf & vbCrLf &
                        "問題ない場合は、『数値見張り番』を再起動して 再試行してください。")
                    q0Ttl = "■ パスワード不合致 ■"
                    n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
                    '-------------------------------------------
                    Cursor = Cursors.WaitCursor
                    StatusLabel.Text = "　強制終了中です・・・"
                    StaStr1.Refresh()
                    a_Sleep(5)      '5秒
                    Cursor = Cursors.Default
                    ' Closing here still returns False to aFre_Pay, so no paid settings are
                    ' applied.
                    Me.Close()
            End Select
        Else
            ' Match against the stored o0App.qPwd; the mismatch counter is left as it is.
            bFre_Pwd = True
        End If
    End Function

    ''' <summary>
    ''' Returns True only when each of the two paths, checked in order, either fails the b_Dir1 call
    ''' or is reported as existing; otherwise the default False stands.
    ''' </summary>
    Private Function bFre_Stx() As Boolean
        Dim q_Fld As String = TextDataFilePath
        Dim bExi As Boolean
        Dim nErr As Integer = 0
        Dim qErr As String = ""

        If Not b_Dir1(q_Fld, bExi, nErr, qErr) OrElse bExi Then
            Dim q_Png As String = q1FilStxPng
            ' Error outputs are cleared so the second check does not report a result left over
            ' from the first.
            nErr = 0
            qErr = ""
            If Not b_Dir1(q_Png, bExi, nErr, qErr) OrElse bExi Then
                bFre_Stx = True             '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
            End If
        End If
    End Function
#End Region

End Class
