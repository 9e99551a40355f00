''' <summary>
''' Main menu form for the application: it starts hidden, runs the initial settings and then shows
''' itself centred. A one-shot startup timer runs the quick usage-permission check, and then hands
''' over to a repeating maintenance-check timer. Its buttons run cloud backup and restore, licence
''' removal, password change, environment reset and product start, or open help, folders and other
''' screens. The form shares the global message buffers q0Msg/q0Ttl and the o0App settings object
''' with the rest of the program. Every path that closes the form leaves FlowState at "end", set on
''' load, except product start, which sets "nxt" first.
''' </summary>
Public Class MainMenuForm
    ' ■ ■ ■ ============================================================
    ' ■ ■ ■                        起動/終了
    ' ■ ■ ■ ============================================================

    Private Const z2FrmTtl As String = "初期メニュー"                             ' タイトル
    Private Const z2FrmMsg As String = "　処理を選択してください。"               ' 操作指示メッセージ

    ' ============================================================ ロード
    Private Sub MainMenuForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Every close that does not come from aFst_Stt keeps this value; aFst_Stt is the only
        ' place that replaces it with "nxt" before closing.
        FlowState = "end"
        Call a_FrmHid(Me, True)                                                  ' ウインドウを隠す

        ' aFst_Prp runs while the window is still hidden, so the title, status message, tooltip
        ' and labels are already set when Shown makes it visible.
        Call aFst_Prp()                                                          ' 初期設定

    End Sub

    ' ============================================================ 表示された
    Private Sub MainMenuForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Controls are filled and the window centred only once the form is shown, after the hidden
        ' setup in Load.
        Call aFst_SetCon()                                                       ' コントロールセット
        Call a_FrmCtr(Me, False)                                                 ' ウインドウを中央に表示

        BtnStt1.Focus()

        Me.Cursor = Cursors.Default
        ' The permission check is deferred to the timer so it runs after the menu has been painted
        ' and focused, not inside Shown itself.
        StartupTimer.Enabled = True                                              ' タイマー使用可能
    End Sub

    ' ============================================================ 表示された直後、タイマー
    Private Sub StartupTimer_Tick(sender As Object, e As EventArgs) Handles StartupTimer.Tick
        ' Disabled first so this handler acts as a one-shot: the check below runs at most once per
        ' form load, even if it shows dialogs that let further ticks queue up.
        StartupTimer.Enabled = False

        Call aFst_XpmEasy()         ' 簡易的に使用許可（サーバーが正しい状態で稼働している場合）

        ' The maintenance timer is only switched on after the permission check returns, so
        ' maintenance polling never overlaps the startup dialogs.
        MaintenanceTimer.Enabled = True      ' メンテ確認タイマー
    End Sub

    ' ============================================================ メンテタイマー
    Private Sub MaintenanceTimer_Tick(sender As Object, e As EventArgs) Handles MaintenanceTimer.Tick
        ' CheckMaintenance receives both the label and the timer itself, so it can update the
        ' label text and control further ticks.
        Call CheckMaintenance(MaintenanceLabel, MaintenanceTimer)
    End Sub

    ' ============================================================ メニューボタン
    Private Sub BtnBak1_Click(sender As Object, e As EventArgs) Handles BtnBak1.Click
        Call aFst_CldBak()
    End Sub

    Private Sub BtnEnd1_Click(sender As Object, e As EventArgs) Handles BtnEnd1.Click
        Me.Close()
    End Sub

    Private Sub BtnFol1_Click(sender As Object, e As EventArgs) Handles BtnFol1.Click
        Call OpenInstallFolder(Me, 1)                                            ' ソフトフォルダーを開く
    End Sub

    Private Sub BtnHlp1_Click(sender As Object, e As EventArgs) Handles BtnHlp1.Click
        Call ShowHelpFor(Me, "fst2")                                             ' Helpを開く
    End Sub

    Private Sub BtnInf1_Click(sender As Object, e As EventArgs) Handles BtnInf1.Click

        ' The text shown is taken as-is from o0App.qLicInf and goes through the shared q0Msg/q0Ttl
        ' buffers like every other dialog here.
        q0Msg = o0App.qLicInf
        q0Ttl = "■ ライセンス情報 ■"
        n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 0, True)    ' PCのライセンス情報を表示
    End Sub

    Private Sub BtnLix1_Click(sender As Object, e As EventArgs) Handles BtnLix1.Click
        Call aFst_Lix()
    End Sub

    Private Sub BtnNum1_Click(sender As Object, e As EventArgs)
        ' Unlike the other buttons, this handler has no Handles clause in this file.
        Call RunCommand("ExeNum", 0, False)
    End Sub

    Private Sub ChangePasswordButton_Click(sender As Object, e As EventArgs) Handles ChangePasswordButton.Click
        Call aFst_Pwd()
    End Sub

    Private Sub BtnRes1_Click(sender As Object, e As EventArgs) Handles BtnRes1.Click
        Call aFst_CldRes()
    End Sub

    Private Sub BtnRst1_Click(sender As Object, e As EventArgs) Handles BtnRst1.Click
        Call aFst_Rst()
    End Sub

    Private Sub BtnSet1_Click(sender As Object, e As EventArgs) Handles BtnSet1.Click
        Call RunCommand("set1", 0, False)                                        ' 設定画面を開く
    End Sub

    Private Sub BtnSpd1_Click(sender As Object, e As EventArgs) Handles BtnSpd1.Click
        Call aSky_Spd(z1AppId)                                                       ' 通信速度確認
    End Sub

    Private Sub BtnStt1_Click(sender As Object, e As EventArgs) Handles BtnStt1.Click
        Call aFst_Stt()
    End Sub

    Private Sub BtnStx1_Click(sender As Object, e As EventArgs) Handles BtnStx1.Click
        Call ImportSystemTestFiles()                                              ' システムテスト
    End Sub

    Private Sub BtnUpd1_Click(sender As Object, e As EventArgs) Handles BtnUpd1.Click
        Call ForceUpdate(Me)                                                     ' 強制更新
    End Sub

    Private Sub BtnVer1_Click(sender As Object, e As EventArgs) Handles BtnVer1.Click
        Call RunCommand("ver1", 0, False)                                        ' バージョン画面を開く
    End Sub

    Private Sub PermitButton_Click(sender As Object, e As EventArgs) Handles PermitButton.Click
        ' Opens the permission setting that aFst_Stt and aFst_XpmEasy direct the user to when the
        ' PC is not permitted.
        Call aSky_Xpm()                                                          ' 使用権許可PC
    End Sub

    ' ============================================================ メニュー

    ' ============================================================ バックアップ
    Private Sub aFst_CldBak()
        Dim n1LopCnt As Integer
        Dim q1FilNam(0) As String
        Dim q1FtpDir As String
        Dim q1ZipNam As String

        Dim qMemo As String

        Dim n1Err As Integer : Dim q1Err As String

        ' The current status text is saved here and restored at LblEnd, so the temporary "in
        ' progress" text never stays visible after the operation.
        qMemo = StatusLabel.Text

        ' 確認
        q0Msg = "データ紛失回避に備え、このPCの『数値見張り番』データを、弊社クラウドサーバーへバックアップします。" & vbCrLf
        q0Msg = q0Msg & "（安全性を最優先し、このPCのデータは このPCでしかリストア（復元）できません）" & vbCrLf
        q0Msg = q0Msg & vbCrLf
        q0Msg = q0Msg & "バックアップしてよろしいですか？"
        q0Ttl = "■ バックアップ ■"
        ' Nothing is done unless n_MsgBox returns 1. When it returns anything else, control still
        ' falls through to LblEnd, so the temp-folder call and the status and cursor restore run
        ' on that path too.
        If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then

            Me.Cursor = Cursors.WaitCursor
            StatusLabel.Text = "　弊社クラウドサーバーへのバックアップを実行中です・・・"
            ' StaStr1 is repainted right away because the work below blocks the UI thread, and the
            ' new status text would otherwise not appear until it finished.
            StaStr1.Refresh()

            ' The temp folder is prepared before any copy, so files left over from an earlier run
            ' cannot end up in this backup.
            Call a_FolDelMak(o0App.qFolTmp)   ' データ格納用一時フォルダーを作る

            ' テーブル以外のファイルを全て移動
            Do
                If Not CopyFilesByPattern(True, o0App.qFolDatE, FileHeader & "*.*", o0App.qFolTmp, n1Err, q1Err) Then
                    If MessageBoxForm.b_ErrRetry(n1Err, "ファイルエラー", q1Err) Then Continue Do
                    GoTo LblEnd
                End If
                Exit Do
            Loop

            ' Zip 化するファイルのリストを作る
            Do
                ' b_Dir3 fills n1LopCnt and q1FilNam with the FileHeader*.* files of the data
                ' folder. The zip step then takes both as its file count and list.
                If Not b_Dir3(o0App.qFolDatE & FileHeader & "*.*", n1LopCnt, q1FilNam, n1Err, q1Err) Then
                    If MessageBoxForm.b_ErrRetry(n1Err, "ファイルエラー", q1Err) Then Continue Do
                    GoTo LblEnd
                End If
                Exit Do
            Loop

            ' Zip 化する
            Do
                ' o0App.qMacAdr goes into the packing call and also builds q1ZipNam below, so the
                ' restore side can find the archive under that name.
                If Not bXc1_ZipFilPak(n1LopCnt, q1FilNam, o0App.qFolTmp, "YOUR_ZIP_PASSWORD", o0App.qMacAdr, "", n1Err, q1Err) Then
                    If MessageBoxForm.b_ErrRetry(n1Err, "ファイルエラー", q1Err) Then Continue Do
                    GoTo LblEnd
                End If
                Exit Do
            Loop

            With o0App
                ' クラウドサーバーにアップロード
                q1FtpDir = o0SksA(.nSvrNbr).qFtpEvrBak & .qNbx & "/"
                q1ZipNam = .qMacAdr & ".zip"
                ' The upload is not retried: a failure only shows the error through a_ErrDsp, and
                ' the flow then moves on to cleanup.
                If bSky_UplFilEch(.nSvrNbr, q1FtpDir, .qFolTmp, q1ZipNam, n1Err, q1Err) Then

                    ' The backup date is recorded only after a successful upload, so o0App.qCldBak
                    ' never marks a backup that did not reach the server.
                    o0App.qCldBak = q_Dte(-1, False, 11)    ' リストアできるよう、書き込む

                    q0Msg = "弊社クラウドサーバーへ バックアップを完了いたしました。"
                    q0Ttl = "■ バックアップ ■"
                    n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 30, True)
                Else
                    Call MessageBoxForm.a_ErrDsp(n1Err, "クラウドエラー", q1Err)
                End If
            End With

        End If

LblEnd:
        ' 後処理
        ' ---------------------------------------------- 後処理
        Call a_FolDelMak(o0App.qFolTmp)   ' データ格納用一時フォルダーを作る

        StatusLabel.Text = qMemo
        Me.Cursor = Cursors.Default
    End Sub

    ' ============================================================ リストア
    Private Sub aFst_CldRes()
        Dim q1FtpDir As String
        Dim q1ZipNam As String
        Dim n1Err As Integer : Dim q1Err As String
        ' Only index 1 is used below, which matches the file count of 1 passed to bXc1_ZipFilExp.
        Dim q1FilNam(0 To 2) As String
        Dim qMemo As String
        qMemo = StatusLabel.Text

        ' ----------------------------------- 確認
        q0Msg = "弊社クラウドサーバーから、バックアップデータをリストア（復元）します。" & vbCrLf
        ' The text warns that existing data will be overwritten: the copy step below writes over
        ' matching files in the data folder.
        q0Msg = q0Msg & "（リストアは、既存データがあれば 上書きします）" & vbCrLf
        q0Msg = q0Msg & vbCrLf
        q0Msg = q0Msg & "※バックアップデータは そのPC固有のデータで、他のPCではリストアできません。" & vbCrLf
        q0Msg = q0Msg & vbCrLf
        q0Msg = q0Msg & "リストア（復元）してよろしいですか？"
        q0Ttl = "■ リストア ■"
        If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then

            Me.Cursor = Cursors.WaitCursor
            StatusLabel.Text = "　弊社クラウドサーバーからのリストアを実行中です・・・"
            StaStr1.Refresh()

            Call a_FolDelMak(o0App.qFolTmp)   ' データ格納用一時フォルダーを作る

            Do
                With o0App
                    ' The path and name are built exactly as in aFst_CldBak, so this finds only an
                    ' archive uploaded with the same qNbx, qMacAdr and server number.
                    q1FtpDir = o0SksA(.nSvrNbr).qFtpEvrBak & .qNbx & "/"
                    q1ZipNam = .qMacAdr & ".zip"

                    If b_WebFtpDwl(q1FtpDir, o0SksA(.nSvrNbr).qFtpLgi, o0SksA(.nSvrNbr).qFtpPwd, .qFolTmp, q1ZipNam, n1Err, q1Err) Then
                        ' A successful download leaves the loop by jumping to LblExp to unpack;
                        ' the loop condition is never evaluated in that case.
                        GoTo LblExp
                    Else
                        ' Error code 5 is treated as "no backup for this PC": the user is told,
                        ' with no retry offer, and the restore ends. Any other error reaches the
                        ' Loop While condition, where b_ErrRetry decides whether to download
                        ' again.
                        If n1Err = 5 Then
                            q0Msg = "このPC固有のバックアップデータが見つかりませんでした。" & vbCrLf
                            q0Msg = q0Msg & "（バックアップデータは そのPC固有のデータで、他のPCではリストアできません）" & vbCrLf
                            q0Msg = q0Msg & vbCrLf
                            q0Msg = q0Msg & "もしおかしいと感じる場合は、弊社までお問い合わせください。"
                            q0Ttl = "■ リストア ■"
                            n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 120, True)
                            GoTo LblEnd
                        End If
                    End If
                End With
            Loop While MessageBoxForm.b_ErrRetry(n1Err, "クラウドエラー", q1Err)
            ' This line is reached only when the user declines a retry after a failed download; it
            ' skips the unpacking and copying.
            GoTo LblEnd

LblExp:
            ' バックアップデータを解凍
            Do
                q1FilNam(1) = o0App.qFolTmp & q1ZipNam
                ' The archive is unpacked into the same temp folder it was downloaded to, so the
                ' copy step below takes its FileHeader*.* files from there.
                If Not bXc1_ZipFilExp(1, q1FilNam, o0App.qFolTmp, "YOUR_ZIP_PASSWORD", n1Err, q1Err) Then
                    If MessageBoxForm.b_ErrRetry(n1Err, "ファイルエラー", q1Err) Then Continue Do
                    GoTo LblEnd
                End If
                Exit Do
            Loop

            ' 解凍したファイルを、データフォルダーに上書きコピー
            Do
                ' This is the reverse of the first backup step: files go from the temp folder back
                ' into qFolDatE and overwrite any of the same name.
                If Not CopyFilesByPattern(True, o0App.qFolTmp, FileHeader & "*.*", o0App.qFolDatE, n1Err, q1Err) Then
                    If MessageBoxForm.b_ErrRetry(n1Err, "ファイルエラー", q1Err) Then Continue Do
                    GoTo LblEnd
                End If
                Exit Do
            Loop

            q0Msg = "弊社クラウドサーバーからの リストア（復元）を完了いたしました。" & vbCrLf
            q0Msg = q0Msg & vbCrLf
            q0Msg = q0Msg & "整合性保持のため、『数値見張り番』を終了します。"
            q0Ttl = "■ リストア ■"
            n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 30, True)

            ' The form closes after a restore with FlowState still "end". The message above tells
            ' the user the application exits to keep data consistent.
            Me.Close()
        End If

LblEnd:
        ' 後処理
        ' ---------------------------------------------- 後処理
        Call a_FolDelMak(o0App.qFolTmp)   ' データ格納用一時フォルダーを作る

        StatusLabel.Text = qMemo
        Me.Cursor = Cursors.Default
    End Sub

    ' ============================================================ ライセンス削除
    Private Sub aFst_Lix()
        Dim n1Err As Integer
        Dim s1Err As String

        n1Err = 0 : s1Err = ""

        ' 削除してよろしいかを確認
        q0Msg = "現在 登録しているライセンスを 削除します。" & vbCrLf
        q0Msg = q0Msg & vbCrLf
        q0Msg = q0Msg & "一度ライセンスを削除しますと、再度ライセンス登録が必要となります。" & vbCrLf
        q0Msg = q0Msg & vbCrLf
        q0Msg = q0Msg & "ライセンスを削除しますか？"
        q0Ttl = "■ ライセンス削除 ■"
        If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, False) = 1 Then

            ' On success the user is told and the form closes at the end of the If, because the
            ' application cannot run without a licence.
            If bZza_RegLix(n1Err, s1Err) Then

                q0Msg = "ライセンスを 削除しました。" & vbCrLf
                q0Msg = q0Msg & vbCrLf
                q0Msg = q0Msg & "ライセンスがないので、『数値見張り番』を終了します。"
                q0Ttl = "■ ライセンス削除 ■"
                n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 30, True)
            Else
                q0Msg = "ライセンス削除処理でエラーがありました。" & vbCrLf
                q0Msg = q0Msg & vbCrLf
                q0Msg = q0Msg & "エラー内容(" & n1Err.ToString & ")： " & s1Err
                q0Ttl = "■ ライセンス削除 ■"
                n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)

                ' On failure the sub returns early, so the form stays open and the user can keep
                ' using the menu.
                Exit Sub
            End If

            Me.Close()
        End If

    End Sub

    ' ============================================================ 初期設定
    Private Sub aFst_Prp()

        ' StyleForm takes the two constants declared at the top of the class as the window title
        ' and the status-bar prompt.
        Call StyleForm(Me, StatusLabel, z2FrmTtl, z2FrmMsg)                      ' 共通初期設定

        Call a_TolTip(BtnHlp1, "表示しているウインドウのヘルプを表示します", 500, 5000)

        LblTtl1.Text = "数値を見張り、数値を判断するユーティリティソフト"
        VersionInfoLabel.Text = "詳細バージョン番号：" & q_StrLen("1.0.0.02.a", 8)

    End Sub

    ' ============================================================ パスワード確認
    Private Sub aFst_Pwd()

        q0Msg = "現在のパスワードを入力してください。"
        q0Ttl = "■ パスワード入力 ■"
        Dim q1Pwd As String
        ' An empty return is treated as a cancel, and nothing further happens.
        q1Pwd = PasswordForm.ShowPasswordDialog(q0Msg, q0Ttl, "", False)         ' パスワード

        If q1Pwd <> "" Then
            ' The typed text is compared as a plain string with the stored o0App.qPwd; it must
            ' match exactly.
            If q1Pwd <> o0App.qPwd Then

                q0Msg = "パスワードが異なります。"
                q0Ttl = "■ パスワード不合致 ■"
                n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
                ' After a mismatch the method pauses through a_Sleep(3) before returning to the
                ' menu.
                Call a_Sleep(3)

            Else
                ' aSky_Xpw is reached only after the current password has been confirmed.
                Call aSky_Xpw()
            End If
        End If

    End Sub

    ' ============================================================ コントロールセット
    Private Sub aFst_SetCon()

        PcNameTextBox.Text = o0App.qMyPc

    End Sub

    ' ============================================================ ユーザー登録
    Private Sub aFst_UsrReg()
        q0Msg = "最初の起動ですので、「製品ユーザー登録」ページを表示するため ブラウザーを起動します。" & vbCrLf
        q0Msg = q0Msg & vbCrLf
        q0Msg = q0Msg & "（すでに 『数値見張り番』製品のユーザー登録済みの場合は、登録をスキップしてください）" & vbCrLf
        q0Msg = q0Msg & vbCrLf
        q0Msg = q0Msg & "ブラウザーを起動してよろしいですか？"
        q0Ttl = "■ ブラウザー起動 ■"
        If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then

            ' The return value goes into b0Dmy and is ignored, so a failure to open the browser
            ' does not stop the registration date from being saved.
            b0Dmy = OpenWebsite(False, "https://www.vendor.example/qfrm/SslReg.html", False)
            Call a_Sleep(3)
        End If

        ' The date and time are stored whether or not the user agreed to open the browser. Because
        ' aFst_Stt calls this only while qUsrReg is empty, the prompt appears on the first start
        ' only.
        o0App.qUsrReg = q_Dte(-1, False, 11) & " " & q_Tme(-1)    ' 登録日時
        ' aZza_RegSet is called right away so the new qUsrReg value is kept.
        Call aZza_RegSet()
    End Sub

    ' ============================================================ 環境リセット
    Private Sub aFst_Rst()
        q0Msg = "環境リセットは、ウインドウ位置や座標、各種設定値等を全リセットします。" & vbCrLf
        q0Msg = q0Msg & vbCrLf
        q0Msg = q0Msg & "リセットしてよろしいですか？"
        q0Ttl = "■ 環境リセット ■"
        If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then
            ' The data folder passed here is the same qFolDatE that backup reads and restore
            ' writes.
            Call a_FolDelMak(o0App.qFolDatE)

            ' The saved window position is reset to 0,0, and aZza_RegSet stores that reset.
            o0App.nMdiLft = 0 : o0App.nMdiTop = 0
            Call aZza_RegSet()

            q0Msg = "環境リセットしました。" & vbCrLf
            q0Msg = q0Msg & vbCrLf
            q0Msg = q0Msg & "整合性保持のため、『数値見張り番』を終了します。"
            q0Ttl = "■ 環境リセット ■"
            n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)

            Me.Close()
        End If
    End Sub

    ' ============================================================ 製品稼働
    Private Sub aFst_Stt()

        ' 起動しているパソコンは、使用許可PCか
        If Not bSky_Adm(o0App.qClpXpm, o0App.nAdmRow) Then

            q0Msg = "現在ご使用のPCは、使用許可PCでありません。" & vbCrLf
            q0Msg = q0Msg & vbCrLf & "ウインドウの使用許可枠で、使用許可PCに設定してください。"
            q0Ttl = "■ 使用未許可PC ■"
            n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
            PermitButton.Focus()

            Exit Sub
        End If

        ' 初回起動の場合、ユーザー登録依頼
        If o0App.qUsrReg = "" Then Call aFst_UsrReg()

        ' The result goes into b0Dmy and is ignored, so a failed usage notice does not stop the
        ' product from starting.
        b0Dmy = bSky_UseSttEnd2(2, o0App.qNbx, 0, 0, o0App.qClpXpm, 0, "")        ' サーバーに使用アリを通知

        ' This is the only place in the form that sets "nxt", and it does so before Close so that
        ' the code handling the closed form can tell a product start from an ordinary exit.
        FlowState = "nxt"
        Me.Close()                                          ' 次の起動の場合、「製品稼働」ボタン

    End Sub

    ' ============================================================ 簡易的な使用許可
    Private Sub aFst_XpmEasy()
        Dim z_MalOk As Boolean

        Dim n1Err As Integer : Dim n1Lop As Integer : Dim n1Row As Integer
        Dim s1Err As String
        Dim sMemo As String
        Dim z_Msg As Boolean

        ' z_Msg becomes True only after a successful quick permission, and it alone decides
        ' whether the form closes at the end.
        z_Msg = False

        ' 起動しているパソコンは、使用許可PCかを確認
        If Not bSky_Adm(o0App.qClpXpm, o0App.nAdmRow) Then

            ' 使用未許可の場合、使用アリのPCがあるかを確認
            If Not bSky_XpmOk(o0App.qClpXpm, n1Row) Then

                q0Msg = "現在ご使用のPCは、使用許可PCでありません。" & vbCrLf
                q0Msg = q0Msg & vbCrLf
                q0Msg = q0Msg & "ウインドウの使用許可枠で、使用許可PCに設定してください。"
                q0Ttl = "■ 使用未許可PC ■"
                n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
                PermitButton.Focus()

            Else

                ' 使用許可PC内に、使用アリの PC があった場合
                q0Msg = "現在ご使用のPCは、『数値見張り番』の使用許可PCでありません。" & vbCrLf
                q0Msg = q0Msg & vbCrLf
                q0Msg = q0Msg & "ここでは、簡易的に使用許可することができます。" & vbCrLf
                q0Msg = q0Msg & vbCrLf
                q0Msg = q0Msg & "簡易的に使用許可を実行しますか？" & vbCrLf
                q0Msg = q0Msg & "（［はい］を推奨）" & vbCrLf
                q0Msg = q0Msg & vbCrLf
                q0Msg = q0Msg & "※同処理には 数十秒程度の処理時間を要します。"
                q0Ttl = "■ 使用許可PC ■"
                If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 180, True) = 1 Then
                    Me.Cursor = Cursors.WaitCursor
                    sMemo = StatusLabel.Text
                    StatusLabel.Text = "　使用許可処理中です・・・"
                    StaStr1.Refresh()

                    ' This loop adds a fixed wait of nine one-second a_Sleep calls before the
                    ' permission request; the prompt warns of a delay of tens of seconds.
                    For n1Lop = 1 To 9
                        Call a_Sleep(1)
                    Next

                    ' 使用許可
                    If bSky_XpmAdd(o0App.nIstS, o0App.qClpXpm, n1Row, z_MalOk, n1Err, s1Err) Then
                        ' Storing the row makes later bSky_Adm checks use this PC's new row.
                        o0App.nAdmRow = n1Row                           ' 自分の番号

                        q0Msg = o0App.qApp & "製品の使用許可内容が、ユーザー様のPC ≪" & o0App.qMyPc & "≫ により変更されました。" & vbCrLf
                        q0Msg = q0Msg & vbCrLf & "※もし おかしいと感じた場合は、" & o0App.qApp & "製品の「使用許可」でご確認ください。"
                        ' A notice about the permission change is sent, and its result decides
                        ' whether the final message mentions the e-mail and the restart.
                        z_MalOk = bSky_MalSnd(q0Msg, 0, "")      ' メール送信
                        ' 変更通知メール送信

                        For n1Lop = 1 To 9
                            Call a_Sleep(1)
                        Next

                        q0Msg = "『数値見張り番』の使用許可処理できました。"
                        If z_MalOk Then
                            q0Msg = q0Msg & vbCrLf
                            q0Msg = q0Msg & vbCrLf & "使用許可変更確認用に、ご登録のメールアドレスにメール送信いたしました。"
                            q0Msg = q0Msg & vbCrLf
                            q0Msg = q0Msg & vbCrLf
                            q0Msg = q0Msg & vbCrLf & "整合性保持のため、『数値見張り番』を一度終了します。"
                        End If
                        q0Ttl = "■ 使用許可 ■"
                        n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 0, True)

                        ' The form closes after any successful permission, even when the e-mail
                        ' failed and the message above does not mention closing.
                        z_Msg = True
                    Else
                        q0Msg = "エラーのため、簡易的な使用許可ができませんでした。" & vbCrLf
                        q0Msg = q0Msg & vbCrLf
                        q0Msg = q0Msg & "お手数ですが、ウインドウの使用許可枠で、使用許可PCに設定してください。" & vbCrLf
                        q0Msg = q0Msg & vbCrLf
                        q0Msg = q0Msg & vbCrLf
                        q0Msg = q0Msg & "エラー内容(" & n1Err.ToString & ")： " & s1Err
                        q0Ttl = "■ 使用許可失敗 ■"
                        n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
                    End If

                    ' The saved status text and the cursor are restored on both the success and
                    ' the failure branch; if the user declines the prompt, neither was changed.
                    StatusLabel.Text = sMemo
                    Me.Cursor = Cursors.Default

                End If

            End If

        End If

        ' Closing here leaves FlowState at "end", the same as the other exits that do not start
        ' the product.
        If z_Msg Then Me.Close()

    End Sub

End Class
