' Runs the startup login window. It shows cached account details and lets the user start online,
' run offline or leave. It reports the outcome through AppStartup.FlowState, which Load sets to
' "end". Only the Start path ("nxt") and the confirmed offline path ("ofl") change that value
' before closing. On Shown a one-shot timer fetches information text and runs the maintenance
' check, after which MaintenanceTimer repeats both. Start fetches two cloud files named after the
' trimmed customer number, then asks for the password, records licence details and checks the
' expiry date before closing.
Option Strict Off
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.PluginInputMan
Imports NumberWatch.AppFileHelpers

Public Class InitialConnectionForm

    '*********************************************************************************
    '　処理概要：初期接続
    '　関数一覧：[Event]      _Load                           ：起動処理
    '            [Event]      _Shown                          ：起動最終処理
    '            Private Sub   aFst_Att()                     ：『スタート』ボタン押下時処理
    '            Private Sub   aFst_Inf()                     ：インフォメーション取得（数分おきにオート実行）
    '            Private Sub   aFst_Ofl()                     ：『オフライン稼働』ボタン押下時処理
    '            Private Sub   aFst_Prp()                     ：プロパティセット
    '            Private Function bFst_Pwd() As Boolean       ：パスワード確認
    '*********************************************************************************

    Private Const z2FrmTtl As String = "初期接続"

    'データー項目定数・変数
    Dim n2InpS As Integer = 0                                'パスワード入力回数
    ''' <summary>
    ''' FlowState gets its default here, so closing by the Exit button, the window's close box or
    ''' the forced close after repeated wrong passwords all leave "end" as the result.
    ''' </summary>
    Private Sub InitialConnectionForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        '
        'フォームの起動処理
        '
        AppStartup.FlowState = "end"

        a_FrmHid(Me, True)

        '画面表示
        aFst_Prp()

        ' The test button appears only when b_Dev() returns True.
        BtnStx1.Visible = b_Dev()

    End Sub
    Private Sub InitialConnectionForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        '
        'フォームの起動完了処理（コントロール表示完了後の処理）
        '
        '画面表示
        a_FrmCtr(Me, False)

        ' Focus starts on the customer number because aFst_Att builds the cloud file names from
        ' it.
        CustomerNumberTextBox.Focus()

        Me.Cursor = Cursors.Default

        'インフォメーション取得（数分おきにオート実行）
        StartupTimer.Enabled = True

    End Sub
    ''' <summary>
    ''' Turning the timer off first makes this handler run once and keeps a later tick from starting
    ''' a second fetch. Passing True lets a failed fetch write a notice into TxtInf1.
    ''' MaintenanceTimer is handed to CheckMaintenance, and later refreshes come from that timer's
    ''' handler.
    ''' </summary>
    Private Sub StartupTimer_Tick(sender As Object, e As EventArgs) Handles StartupTimer.Tick
        '
        'インフォメーション取得（１度だけ実行）
        '
        '①タイマーを切り、重複実行を避ける
        StartupTimer.Enabled = False

        '②ステータス表示オフ
        StatusLabel.Text = ""

        '③インフォメーション取得（数分おきにオート実行）
        aFst_Inf(True)

        '④メンテナンスチェック
        InputHelper.CheckMaintenance(MaintenanceNoticeLabel, MaintenanceTimer)

    End Sub
    ''' <summary>
    ''' Passing False means a failed refresh keeps whatever text TxtInf1 already shows instead of
    ''' replacing it with the failure notice.
    ''' </summary>
    Private Sub MaintenanceTimer_Tick(sender As Object, e As EventArgs) Handles MaintenanceTimer.Tick
        '
        'インフォメーション取得（数分おきにオート実行）
        '
        '①インフォメーション取得（数分おきにオート実行）
        aFst_Inf(False)

        '②メンテナンスチェック
        InputHelper.CheckMaintenance(MaintenanceNoticeLabel, MaintenanceTimer)

    End Sub
    Private Sub BtnAtt1_Click(sender As Object, e As EventArgs) Handles BtnAtt1.Click
        '
        '『スタート』ボタン押下時処理
        '○クラウドチェック
        '○クラウドOK（複数製品・複数オプション、有効期限チェック）
        '-NG→■エラー表示 
        '
        aFst_Att()

    End Sub
    Private Sub BtnEnd1_Click(sender As Object, e As EventArgs) Handles BtnEnd1.Click
        '
        'Exitボタン押下時処理
        '
        Me.Close()

    End Sub
    Private Sub BtnFol1_Click(sender As Object, e As EventArgs) Handles BtnFol1.Click
        '
        'フォルダーボタン押下時処理
        '
        InputHelper.OpenInstallFolder(Me, 1)

    End Sub
    Private Sub BtnHlp1_Click(sender As Object, e As EventArgs) Handles BtnHlp1.Click
        '
        'ヘルプボタン押下時処理
        '
        InputHelper.ShowHelpFor(Me, "fst1")

    End Sub
    Private Sub BtnOfl1_Click(sender As Object, e As EventArgs) Handles BtnOfl1.Click
        '
        'オフライン稼働ボタン押下時処理
        '
        aFst_Ofl()

    End Sub
    Private Sub BtnSitL_Click(sender As Object, e As EventArgs) Handles BtnSitL.Click
        '
        '有効期限延長＜サイト＞ボタン
        '
        b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/smb1/SmbBuy.html", False)
    End Sub

    Private Sub BtnSitQ_Click(sender As Object, e As EventArgs) Handles BtnSitQ.Click
        '
        'お問い合わせ＜サイト＞ボタン
        '
        b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/qfrm/SslUsr.html", False)

    End Sub

    Private Sub BtnSitS_Click(sender As Object, e As EventArgs) Handles BtnSitS.Click
        '
        '『数値見張り番』サイトボタン
        '
        b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/smb1/", False)
    End Sub

    Private Sub BtnSitW_Click(sender As Object, e As EventArgs) Handles BtnSitW.Click
        '
        'メーカーサイトボタン
        '
        b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/", False)
    End Sub
    Private Sub BtnSitZ_Click(sender As Object, e As EventArgs) Handles BtnSitZ.Click
        '
        'セキュリティボタン押下時処理
        '
        b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/bas/BasSec.html", False)
    End Sub
    Private Sub BtnStx1_Click(sender As Object, e As EventArgs) Handles BtnStx1.Click
        '
        'テストボタン押下時処理
        '
        FormLauncher.RunCommand("stx1", 2, False)

    End Sub
    Private Sub BtnUpd1_Click(sender As Object, e As EventArgs) Handles BtnUpd1.Click
        '
        '更新ボタン押下時処理
        '
        InputHelper.ForceUpdate(Me)

    End Sub
    Private Sub aFst_Att()
        '
        '『スタート』ボタン押下時処理
        '○クラウドチェック
        '○クラウドOK（複数製品・複数オプション、有効期限チェック）
        '-NG→■エラー表示 
        '　OK→クローズ
        '
        '①クラウドチェック
        Dim nCloud As Integer = 0         'クラウドエラー番号
        Dim qCloud As String = ""         'クラウドエラーステータス
        Dim qPth As String = ""           'パス
        Dim qFil As String = ""           'ファイル名

        Dim nKndPrd As Integer = o0App.nKndPrd
        ' An nKndPrd of 2 selects the qUrlSkyAco base path and any other value selects qUrlEvrAco.
        ' The same base is used for both the .sku and .skv requests below.
        If nKndPrd = 2 Then
            qPth = CloudClient.o0Sky.qUrlSkyAco
        Else
            qPth = CloudClient.o0Sky.qUrlEvrAco
        End If
        ' Trimming makes " 1234 " and "1234" produce the same name, for example base & "1234.sku"
        ' and base & "1234.skv".
        qFil = CustomerNumberTextBox.Text.Trim
        '③製品（アプリ本体）チェック
        Dim qUrl As String = qPth & qFil & ".sku"
        Dim qCnt As String = ""
        ' Each cloud failure shows the code returned in nCloud and exits with the form still open
        ' and FlowState still "end", so the user can correct the number and press Start again.
        If Not CloudClient.bSky_GetXus3(qUrl, qCnt, nCloud, qCloud) Then
            q0Msg = "クラウド接続で、エラー（" & nCloud.ToString & "）がありました" & vbCrLf & vbCrLf & "お客様番号を確認し、もし問題なければ 弊社にご連絡ください。"
            q0Ttl = "■ クラウドエラー ■"
            n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 120, True)
            Exit Sub
        End If

        '④製品（認証情報）チェック
        If Not CloudClient.bSky_GetSkv(qPth & qFil & ".skv", nCloud, qCloud) Then
            q0Msg = "クラウド接続で、エラー（" & nCloud.ToString & "）がありました" & vbCrLf & vbCrLf & "お客様番号を確認し、もし問題なければ 弊社にご連絡ください。"
            q0Ttl = "■ クラウドエラー ■"
            n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 120, True)

            Exit Sub
        End If

        'クラウドは正常
        '○ログインパスワードチェック
        If bFst_Pwd() Then
            With o0App
                ' The remembered password is stored or cleared before the expiry test, so this
                ' change takes effect even when the licence turns out to be expired.
                If RememberPasswordCheckBox.Checked = True Then
                    .qPwdMry = .qPwd                                    'パスワード記憶
                Else
                    .qPwdMry = ""                                       'パスワード記憶
                End If
                .qAppNme = InputHelper.qZzc_AppNme(True, .nIstS)        'アプリケーション名
                .qLicInf = "◆製品名：" & .qAppNme & vbCrLf &
                        "◇有効期限：" & q_Dte(.nLmt, False, 11)                  'ライセンス確認用情報
            End With
            '○見張り番レジストリー設定　開始
            AppStartup.aZza_RegSet()
            '有効期限見張り番処理
            a_LmtDsp(o0App.nLmt, 7)
            ' aZza_RegSet and a_LmtDsp above run before this test, so they also run for an expired
            ' licence. When bSky_Lmt rejects o0App.nLmt the form stays open with FlowState "end".
            If Not CloudClient.bSky_Lmt(o0App.nLmt) Then
                q0Msg = "有効期限が過ぎています。" & vbCrLf & vbCrLf & "有効期限：" & q_Dte(o0App.nLmt, False, 11) & vbCrLf & vbCrLf & "お手数をおかけいたしますが、弊社までご連絡いただけますでしょうか。"
                q0Ttl = "■ 有効期限 ■"
                n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 120, True)

                Exit Sub
            End If

            ' "nxt" is set immediately before closing so that whatever reads FlowState after the
            ' form closes sees the successful path.
            AppStartup.FlowState = "nxt"
            Me.Close()

        End If

    End Sub
    Private Sub aFst_Inf(bFst As Boolean)
        '
        'インフォメーション取得（数分おきにオート実行）
        '
        '①インフォメーション
        Dim qInf As String = ""         'インフォメーション
        Dim qNew As String = ""         'NEW
        With TxtInf1
            If InputHelper.bZzc_GetInf(qInf) Then
                .ForeColor = Color.Black
                .Text = qInf
            Else
                ' On later automatic calls a failed fetch leaves the previous information text
                ' unchanged.
                If bFst Then
                    .ForeColor = Color.Sienna
                    .Text = vbCrLf & "※取得できませんでした。"
                End If
            End If
        End With

        '②最新情報の日付
        If o0App.qInfNew = "" Then
            o0App.qInfNew = q_Dte(-1, False, 11)        '最新の日付
        Else
            If InputHelper.bZzc_GetNew(qNew) Then
                If qNew > o0App.qInfNew Then
                    o0App.qInfNew = qNew                '最新の日付
                    LblNew1.Visible = True
                End If
            End If
        End If

        'ステータス表示
        StatusLabel.Text = ""

    End Sub

    Private Sub aFst_Ofl()
        '
        'オフライン稼働ボタン押下時処理
        '
        '①■オフラインとは【確認】
        q0Msg = "★ 注意 ★" & vbCrLf &
                vbCrLf &
                "オフライン稼働は 暫定の稼働で、種々の制限（設定処理できない 補正変更処理できない 等）があります。" & vbCrLf &
                vbCrLf &
                "※この処理は、（今だけ）クラウド接続できない等、特殊な事情時のみご使用ください。" & vbCrLf &
                vbCrLf &
                "オフライン稼働しますか？"
        q0Ttl = "■ オフライン稼働 ■"
        ' Only result 1 ("yes") switches to offline mode. Any other answer leaves the form open
        ' with FlowState still "end".
        Select Case MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 120, False)
            Case 1    '‥‥1：「はい」
                o0App.bOfflin = True                                'オフライン
                AppStartup.FlowState = "ofl"
                Me.Close()

            Case Else

        End Select
    End Sub
    Private Sub aFst_Prp()
        '
        'プロパティセット
        '
        'タイトル
        InputHelper.StyleForm(Me, StatusLabel, z2FrmTtl, "　最新情報取得中です・・・")

        'ツールチップ
        a_TolTip(BtnHlp1, "表示しているウインドウのヘルプを表示します", 500, 5000)

        'フォーム
        LblTtl1.Text = "数値を見張り、数値を判断するユーティリティソフト"
        VersionLabel.Text = "詳細バージョン番号：" & q_StrLen("1.0.0.02.a", 8)

        'フォーム（ログイン情報）
        With o0App
            ' These fields are filled from o0App. The check box is ticked exactly when a
            ' remembered password exists, so it mirrors the choice saved at the last successful
            ' Start.
            CustomerNumberTextBox.Text = .qNbx

            'パスワード
            If .qPwdMry = "" Then
                RememberPasswordCheckBox.Checked = False
            Else
                RememberPasswordCheckBox.Checked = True

            End If

            LblApp1.Text = "◆製品名：" & .qAppNme & vbCrLf &
                           "◇有効期限：" & q_Dte(.nLmt, False, 11)
            CloudBackupLabel.Text = "前回クラウドバックアップ日付： " & .qCldBak

        End With

    End Sub

    Private Function bFst_Pwd() As Boolean
        '
        'パスワード確認
        '★パスワード入力が必要な場合に パスワード入力画面へ遷移する
        '
        Dim bRtn As Boolean = False    '戻り値
        Dim qPwd As String = ""        '入力パスワード

        '①パスワードを入力
        q0Msg = "パスワードを入力してください。"
        q0Ttl = "■ パスワード入力 ■"
        ' o0App.qPwdMry is passed to the dialog. It is empty whenever the check box was cleared at
        ' the last successful Start.
        qPwd = PasswordForm.ShowPasswordDialog(q0Msg, q0Ttl, o0App.qPwdMry, False)
        ' Empty input returns False without counting as an attempt.
        If qPwd = "" Then

        Else
            '②パスワード確認
            If qPwd = o0App.qPwd Then
                bRtn = True
            Else
                ' n2InpS is a form-level field, so the count carries over across Start clicks and
                ' a correct entry does not reset it. For example, three wrong entries show the
                ' mismatch message at counts 1, 2 and 3. A fourth wrong entry reaches 4 and falls
                ' into the forced close.
                n2InpS += 1             '入力回数
                Select Case True
                    Case n2InpS >= 1 And n2InpS <= 3
                        q0Msg = "パスワードが異なります。"
                        q0Ttl = "■ パスワード不合致 ■"
                        n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
                    Case Else

                        '強制終了
                        q0Msg = "パスワード不合致が3回をこえましたので、『数値見張り番』を一度終了します。" & vbCrLf & vbCrLf &
                            "問題ない場合は、『数値見張り番』を再起動して 再試行してください。"
                        q0Ttl = "■ パスワード不合致 ■"
                        n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)

                        Me.Cursor = Cursors.WaitCursor                          '処理中カーソル

                        StatusLabel.Text = "　強制終了中です・・・"                               'ステータス
                        ' Repainting the status strip before a_Sleep(5) makes the status text
                        ' visible during the wait.
                        StaStr1.Refresh()                                       'ステータス再描画

                        a_Sleep(5)

                        Me.Cursor = Cursors.Default
                        ' After closing, the function still returns False, so aFst_Att stops and
                        ' FlowState remains "end".
                        Me.Close()

                End Select
            End If
        End If

        Return bRtn

    End Function

End Class
