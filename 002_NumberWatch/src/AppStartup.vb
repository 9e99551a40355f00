''' <summary>
''' Runs the program's startup and shutdown, and holds the constants and shared state that the rest
''' of the program reads. Main runs the single-instance and drive checks, then detects a first run,
''' sets defaults in aZza_Ini1, overwrites them from the registry in aZza_RegGet and loads the
''' settings files. It then configures the cloud and mail client, starts OCR, applies the
''' free-edition daily limit, sets the frame count, handles paid-licence steps and the update check,
''' verifies the OS, and finally shows the main form. Every path after the startup checks ends at
''' AppExit, which uploads the log, saves the registry through aZza_RegSet, stops OCR, releases the
''' single-instance lock and deletes the temp folder. Call order matters: aZza_Ini1 must run before
''' aZza_RegGet, because RegGet only replaces a default when a registry value exists. aZza_Ini2 must
''' run before aZza_LicPay, because LicPay adds to the frame count Ini2 sets.
''' </summary>
Module AppStartup
    '
    ' メイン
    '
    ' 本来、１画面１ファイルですが、１＋Ｎ仕様を採っていますので、機能は重複使用で此処へ記載
    '
    Public Const z1AppId As String = "smb1"                   ' コード
    ''' <summary>
    ''' Display name used as the message owner in the single-instance, drive, update and OS checks,
    ''' and sent to the cloud client as the application name.
    ''' </summary>
    Public Const z1AppNme As String = "『数値見張り番』"        ' アプリ名称
    Public Const z1AppTtl As String = "数値を見張り、数値を判断するユーティリティソフト"
    ''' <summary>
    ''' Sent whole to CloudClient.aSky_SetApp; the update check instead receives q_StrLft(z1AppVer,
    ''' 8, 0) as its version argument.
    ''' </summary>
    Public Const z1AppVer As String = "1.0.0.02.a"            ' バージョン番号
    Public Const z1AppCpy As String = "Copyright(C) 2023-2024 Example Soft Works."     ' 著作権情報
    ' 
    ' ファイル高補正値
    Public Const Window0AdjustHeight As Integer = -7
    ' ファイル左位置補正値
    Public Const Window0AdjustLeft As Integer = 7
    ' ファイル幅補正値
    Public Const Window0AdjustWidth As Integer = -14
    ' ファイル初期最大高
    Public Const Window0FirstHeight As Integer = 40
    ' ファイル初期最大幅
    Public Const Window0FirstWidth As Integer = 80
    ' ファイル最小高
    Public Const z1Af0MinH As Integer = 30
    ' ファイル最小幅
    Public Const z1Af0MinW As Integer = 50
    ' 数値最大桁数
    Public Const MaxNumberDigits As Integer = 24
    ' 
    ' 実行ファイル名
    Public Const z1ExeNum As String = "smb1num.exe"
    ' 内部設定
    Public Const LocalFileExtension As String = ".lcl"
    ' データファイル接頭語
    Public Const FileHeader As String = "smb1x"
    ' クリップボードファイル接頭語
    Public Const ReadFileHeader As String = "smb1xf"
    ' 数値ファイル接頭語
    Public Const ClickFileHeader As String = "smb1xm"
    ' メモファイル接頭語
    Public Const ConditionFileHeader As String = "smb1xx"
    ' ヘルプファイル
    Public Const HelpFileName As String = "smb1.chm"
    ' ライセンスファイル
    Public Const InfoFileName As String = "smb1inf.dat"
    ' メンテナンスファイル
    Public Const MaintenanceFileName As String = "smb1mnt.dat"
    ' 最新版ファイル
    Public Const z1FilNew As String = "smb1new.dat"
    ' 内部設定ファイル
    Public Const z1FilSet As String = "smb1xset.lcl"
    ' 文字コード取得ファイル
    Public Const TextDataFileName As String = "stx.dat"
    ''' <summary>
    ''' Joined to the application path in aZza_Ini1 to give q1FilStxPng; the next constant becomes
    ''' q1FilStzPng the same way.
    ''' </summary>
    Public Const z1FilStxPng As String = "stx.png"                  ' 文字コード取得 数値 png
    Public Const z1FilStzPng As String = "stz.png"                  ' 文字コード取得 背景色 png
    ' データ素材格納フォルダ
    Public Const DataFolderName As String = "dat/"
    ''' <summary>
    ''' Appended to the application path in aZza_Ini1 to form o0App.qFolTmp, which Main recreates at
    ''' startup and deletes at AppExit.
    ''' </summary>
    Public Const z1FolTmp As String = "tmp/"
    ' 無料版1日使用回数
    Public Const z1FreUseS As Integer = 3
    ' 無料版使用時間（秒）
    Public Const FreeTimeoutSeconds As Integer = 300
    ' パスワード
    Public Const AppPassword As String = "smb1pwd"
    ' ユーザ設定、ダイア作成フラグ枠数（起動時及び更新時）
    Public Const MaxFrameCount As Integer = 8
    ' 
    ' ＵＲＬ
    ' 弊社トップページ
    Public Const z1UrlTop As String = "https://www.softworks.example/"
    ' 公式ブログ
    Public Const z1UrlBfr As String = "https://www.softworks.example/qfrm/SslBfr.html"
    ' 問い合わせページ
    Public Const QuestionPageUrl As String = "https://www.softworks.example/qfrm/SslUsr.html"
    Public Const z1UrlSec As String = "https://www.softworks.example/bas/BasSec.html"
    Public Const z1UrlReg As String = "https://www.softworks.example/qfrm/SslReg.html"
    Public Const RequestPageUrl As String = "https://www.softworks.example/qfrm/SslSmb.html"
    ' 新版案内ページ
    Public Const z1UrlSmb As String = "https://www.softworks.example/smb1/"
    Public Const z1UrlBuy As String = "https://www.softworks.example/smb1/SmbBuy.html"
    Public Const z1UrlUpd As String = "https://www.softworks.example/smb1/SmbUpd.html"
    ' 修正版、プログラムダウンロードページ
    Public Const UpxUrl As String = "https://www.softworks.example/upx/smb1/"
    ''' <summary>
    ''' Passed with UpxUrl to AppFileHelpers.b_Upx3 in Main; a True result there ends the run
    ''' through AppExit.
    ''' </summary>
    Public Const UpxFileName As String = "smb1.upx"

    ' アップロード・ダウンロードＵＲＬ
    Public Const z1UrlSmb1Rot As String = "https://files.softworks.example/smb1/"
    ''' <summary>
    ''' Main passes this folder twice to CloudClient.aSky_SetBas, once among the FTP-side arguments'
    ''' URL counterparts and again in the URL group.
    ''' </summary>
    Public Const z1UrlSmb1Aco As String = "https://files.softworks.example/smb1/aco/"
    Public Const z1FtpSmb101 As String = "ftp://ftp.softworks.example/public_html/smb1/"
    Public Const z1FtpSmb1Aco As String = "ftp://ftp.softworks.example/public_html/smb1/aco/"
    ''' <summary>
    ''' The log folder also appears twice in the aSky_SetBas call, in the fourth and fifth
    ''' positions.
    ''' </summary>
    Public Const z1FtpSmb1Log As String = "ftp://ftp.softworks.example/public_html/smb1/log/"
    Public Const z1FtpSmb1Lgi As String = "ftp-user"
    Public Const z1FtpSmb1Pwd As String = "<FTP_PASSWORD>"

    ' バックアップＦＴＰフォルダ
    Public Const z1FtpSmb1Bak01 As String = "ftp://ftp.softworks.example/public_html/smb1/bak/"
    Public Const z1FtpSmb1Lgi01 As String = "ftp-user"
    Public Const z1FtpSmb1Pwd01 As String = "<FTP_PASSWORD>"

    ' 双方向メール送受信用
    ' メール送受信元アドレス
    Public Const z1AdrFrom As String = "send@softworks.example"
    ' メール表示名
    Public Const z1NmeFrom As String = "Example Soft Works"
    ' メールサーバー
    Public Const SmtpServer As String = "smtp.softworks.example"
    ' ポート
    Public Const SmtpPort As String = "587"
    ' メール作成用ＩＤパスワード
    Public Const CreateUser As String = "send@softworks.example"
    Public Const CreatePasswordPart1 As String = "<SMTP_PASSWORD_PART1>"
    Public Const CreatePasswordPart2 As String = "<SMTP_PASSWORD_PART2>"
    ''' <summary>
    ''' Passed to CloudClient.aSky_SetApp as the mail-creation credential, together with SmtpServer
    ''' and SmtpPort; o0App's own mail fields stay blank.
    ''' </summary>
    Public Const CreatePassword As String = "<SMTP_PASSWORD>"
    ' 
    ' クリップボードシート
    Public ReadClipboards() As String
    ''' <summary>
    ''' Like ReadClipboards above, this array and the next one are resized to 0..9 in aZza_Ini1.
    ''' Only slots 1 to MaxFrameCount (8) receive a default, so slot 0 and slot 9 stay Nothing.
    ''' </summary>
    Public ClickClipboards() As String
    Public ConditionClipboards() As String
    ' ファイルシート
    Public ReadFileNames() As String
    ''' <summary>
    ''' These two arrays and ReadFileNames hold one .lcl path per frame, filled in aZza_Ini1 for
    ''' frames 1 to 8. Slots 0 and 9 stay Nothing.
    ''' </summary>
    Public ClickFileNames() As String
    Public ConditionFileNames() As String
    ' Ａａｆセル行番号
    ' 表示チェック
    Public z1AafRowDsp As Integer = 1
    ' 非表示チェック
    Public z1AafRowHid As Integer = 2
    ' 状態リセット
    Public z1AafRowRst As Integer = 3
    ' 左位置
    Public z1AafRowLft As Integer = 4
    ' 上位置
    Public z1AafRowTop As Integer = 5
    ' 幅
    Public z1AafRowWid As Integer = 6
    ' 高さ
    Public z1AafRowHei As Integer = 7
    ' アップバック
    Public z1AafRowUpb As Integer = 8
    ' アップキャンバス
    Public z1AafRowUpk As Integer = 9
    ' 追加アクション
    Public z1AafRowSpe As Integer = 10
    ' 背景色
    Public z1AafRowRed As Integer = 11
    ' Ｚ面
    Public z1AafRowExi As Integer = 12
    ' Ａａｍセル行番号
    ' 表示チェック
    Public z1AamRowDsp As Integer = 1
    ' 非表示チェック
    Public z1AamRowHid As Integer = 2
    ' 状態リセット
    Public z1AamRowRst As Integer = 3
    ' 左位置
    Public z1AamRowLft As Integer = 4
    ' 上位置
    Public z1AamRowTop As Integer = 5
    ' クリック毎アクション
    Public z1AamRowClk As Integer = 6
    ' エンターアクション
    Public z1AamRowRtn As Integer = 7
    ' テストチェック
    Public z1AamRowTst As Integer = 8
    ' 終了アクション
    Public z1AamRowExi As Integer = 9
    ' Ａａｘセル行番号
    ' 条件１数値ラベル
    Public z1AaxRowCnd1Num As Integer = 1
    ' 条件１コンボ
    Public z1AaxRowCnd1Cbo As Integer = 2
    ' 条件※１／２コンボ
    Public z1AaxRowCndCbo As Integer = 3
    ' 条件２数値ラベル
    Public z1AaxRowCnd2Num As Integer = 4
    ' 条件２コンボ
    Public z1AaxRowCnd2Cbo As Integer = 5
    ' 使用コンボ
    Public z1AaxRowCtn As Integer = 6
    ' システム内判定数値
    Public z1AaxRowCls As Integer = 7
    ' 枠数数値
    Public z1AaxRowNum As Integer = 8
    ' カウント数値
    Public z1AaxRowCnt As Integer = 9
    ' 状態コンボ
    Public z1AaxRowSta As Integer = 10
    ' 実行コンボ
    Public z1AaxRowExe As Integer = 11
    ' 
    ' 補正枠背景色（ＵＩタブから）
    Public BackgroundColor As Color = Color.FromArgb(192, 176, 176)
    ' ファイル変更フラグ
    Public Window0Changed As Boolean = True
    ' ユーザー設定リセットフラグ
    Public Window0Reset As Boolean = False
    ' 文字コード取得フラグ
    Public b1DevStx As Boolean = False
    ' 枠数
    Public FrameCount As Integer = 0
    ' ＯＳビルド
    Public n1WinBldH As Integer = 0
    ''' <summary>
    ''' Upper and lower build bounds for the OS check. aZza_Ini2 sets them to 10240 and 26101, and
    ''' Main passes them to SystemTools.bSrt_WinVer.
    ''' </summary>
    Public n1WinBldL As Integer = 0
    ' ＯＳバージョン
    Public j1WinVerH As Decimal = 0
    ''' <summary>
    ''' aZza_Ini2 assigns the strings "10.0" and "11.0" to these Decimal bounds, so they are
    ''' converted on assignment to 10.0 and 11.0.
    ''' </summary>
    Public j1WinVerL As Decimal = 0
    ' 補正ファイル
    Public Window0FileName As String = ""
    ' 文字コード取得ファイル及びパス
    Public TextDataFilePath As String = ""
    ''' <summary>
    ''' Full paths of the two png files, built in aZza_Ini1 from the application path; empty until
    ''' then.
    ''' </summary>
    Public q1FilStxPng As String = ""
    Public q1FilStzPng As String = ""
    ' 処理終了フラグ
    Public FlowState As String = ""
    ' ＯＳ・ビルド
    Public q1WinOsx As String = ""
    ''' <summary>
    ''' Startup sequence. If the single-instance and drive checks fail, it returns at once and skips
    ''' AppExit, so nothing is written or released. Otherwise every later exit, normal or early,
    ''' goes through AppExit before Application.Exit and End.
    ''' </summary>
    Public Sub Main()
        ' 
        ' ステイトメント
        Dim bOfl As Boolean                                                            ' オフライン
        '
        ' 画面のスタイルを設定します
        System.Windows.Forms.Application.EnableVisualStyles()
        ' 一時ファイル廃棄
        Call AppFileHelpers.a_DelTmp("C:/ProgramWaTmp/")
        ' 二重起動、ドライブチェック
        If (AppFileHelpers.b_Dev() OrElse AppFileHelpers.b_AppOne("stt", z1AppId, z1AppNme, True)) AndAlso
           AppFileHelpers.CheckDriveType(z1AppNme) Then
            ' Switches the working directory to the application path before any settings or files
            ' are read.
            System.Environment.CurrentDirectory = AppFileHelpers.q_AppPth(True)
            ' bOfl is passed as aZza_Pre's first-run flag. On a first launch it becomes True, and
            ' because nothing here sets it back to False, that launch skips the update check
            ' further down.
            aZza_Pre(bOfl)
            ' 初期状態設定系
            aZza_Ini1()
            ' フォルダ作成（データフォルダ）
            AppFileHelpers.b0Dmy = AppFileHelpers.CreateFolder(AppFileHelpers.o0App.qFolDatE, 0, "")
            ' フォルダ作成（テンポラリフォルダ）
            Call AppFileHelpers.a_FolDelMak(AppFileHelpers.o0App.qFolTmp)
            ' レジストリー読み込み
            aZza_RegGet()
            ' ユーザープロファイル読み込み
            AppFileHelpers.b0Dmy = SettingsFile.LoadSettings("aaf")
            ' Settings files load in the fixed order aaf, aam, aax, set. Each Boolean result goes
            ' into the throwaway b0Dmy, so a failed load does not stop startup.
            AppFileHelpers.b0Dmy = SettingsFile.LoadSettings("aam")
            AppFileHelpers.b0Dmy = SettingsFile.LoadSettings("aax")
            ' These loads run after aZza_RegGet, so the data folder they use can already be the
            ' one restored from the registry.
            AppFileHelpers.b0Dmy = SettingsFile.LoadSettings("set")
            ' ファイル転送サーバー設定
            Call CloudClient.aSky_SetBas(z1FtpSmb101, z1FtpSmb1Aco, z1FtpSmb1Log, z1FtpSmb1Aco, z1FtpSmb1Log, "ftp-user", "<FTP_PASSWORD>",
                 z1UrlSmb1Rot, z1UrlSmb1Aco, z1UrlSmb1Aco, FileHeader, "", False)
            ' アプリデータ取得設定・送信設定
            Call CloudClient.aSky_SetApp(True, FileHeader, 0, 1, z1AppNme, z1AppVer, AppPassword,
                 System.Environment.MachineName, AppFileHelpers.q_MacAdr(), "send@softworks.example",
                 z1NmeFrom, SmtpServer, SmtpPort, "send@softworks.example",
                 CreatePassword, AppFileHelpers.o0App.mUseS)
            ' ファイル転送サーバー個数設定
            ReDim CloudClient.o0SksA(AppFileHelpers.o0App.nSvrS + 1)
            ' バックアップサーバー設定
            Call CloudClient.aSky_SetEch(1, "", z1FtpSmb1Bak01, "",
                              "ftp-user", "<FTP_PASSWORD>")
            ' 文字コード取得フォルダ作成、その後対象ファイル削除
            '（エラーは容認）
            AppFileHelpers.b0Dmy = AppFileHelpers.CreateHiddenFolder("C:/TempWO/")
            ' Empties the OCR working folder of earlier .dat and .png files before OCR starts. The
            ' results are ignored, so a failed delete is tolerated.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_FilDelWil("C:/TempWO/", "*.dat", 0, "")
            ' The same cleanup for .png files; the two wildcard deletes run again after the main
            ' form returns.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_FilDelWil("C:/TempWO/", "*.png", 0, "")
            ' 【暫定】日本語変換付き英数字取得処理（ＯＣＲ、命令送信版）
            Call OcrHelper.aOcr_Exe(AppFileHelpers.q_AppPth(True))
            ' 無料版の場合、１日使用回数の判定
            Select Case AppFileHelpers.o0App.nKndPaid
                ' Free edition: first runs form "fre1", then enforces the daily limit. With
                ' z1FreUseS = 3, a day count of 3 passes and 4 shows the limit message and exits.
                Case 0
                    ' The launched form reports its outcome through the shared FlowState string;
                    ' "end" means quit without going further.
                    FormLauncher.RunCommand("fre1", 0, False)
                    If (FlowState = "end") Then GoTo AppExit
                    ' nUseDteS is the day count filled by AppFileHelpers.a_UseDte inside
                    ' aZza_RegGet.
                    If (AppFileHelpers.o0App.nUseDteS > z1FreUseS) Then
                        AppFileHelpers.q0Msg = "無料版1日使用回数（" & z1FreUseS & "回）を超えましたので、終了します。" & vbCrLf &
                                "（有料版は、無制限となります）" & vbCrLf & vbCrLf &
                                "翌日になりますと リセットされ、無料版ご使用が可能となります。"
                        AppFileHelpers.q0Ttl = "■ 無料版 使用回数制限 ■"
                        ' The message box's return value is discarded; the run ends whatever the
                        ' user does.
                        AppFileHelpers.n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(3, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True)
                        ' Jumps to AppExit, so the log upload, registry save and cleanup still run
                        ' for a blocked free launch.
                        GoTo AppExit
                    End If
            End Select
            ' ２）初期表示
            aZza_Ini2()
            ' 初回コメント
            Select Case AppFileHelpers.o0App.nKndPaid
                ' Paid edition: shows the first-run screen, appends licence text, saves the
                ' registry, then shows the renewal screen unless the form set FlowState to "ofl".
                ' aZza_RegSet also runs again at AppExit, so on this path the registry is written
                ' twice.
                Case 1                                ' 有料版の場合、ライセンスコード関連設定作成
                    ' 初回画面「zzz」表示・復帰
                    FormLauncher.RunCommand("fst1", 0, False)
                    ' A first-run screen that sets FlowState to "end" stops the launch before any
                    ' licence text is appended.
                    If FlowState = "end" Then GoTo AppExit
                    ' カスタマイズ契約者用（開発停止）
                    If AppFileHelpers.o0App.qCst <> "" Then Call aZza_LicCst()
                    ' 有料機能契約者用（開発中）
                    If AppFileHelpers.o0App.qPay <> "" Then Call aZza_LicPay()
                    ' 契約状況をレジストリに書き込み
                    aZza_RegSet()
                    ' "ofl" sets the local offline flag, which skips both the renewal screen and
                    ' the update download.
                    Select Case FlowState
                        Case "ofl"                        ' オフライン有料の場合は処理を抜ける
                            ' Sets only the local flag; AppExit checks o0App.bOfflin instead, so
                            ' the log upload decision does not use this value.
                            bOfl = True
                        Case Else
                            ' 更新可能時期到来のコメント表示
                            FormLauncher.RunCommand("fst2", 0, False)
                            ' An "end" from the renewal screen also leaves through AppExit.
                            If FlowState = "end" Then GoTo AppExit
                    End Select
            End Select
            ' 修正版があればダウンロード
            If Not (bOfl) Then       ' オフラインでない場合、実行
                ' Extra text that b_Upx3 receives through the shared q0Msg field.
                AppFileHelpers.q0Msg = vbCrLf & vbCrLf &
                        "なお、「設定」ウインドウのサイト表示枠に［修正版／最新版情報］がありますので、更新内容を確認することができます。"
                ' A True result from b_Upx3 ends the launch immediately, before the OS check and
                ' the main form.
                If AppFileHelpers.b_Upx3(UpxUrl, UpxFileName, AppFileHelpers.q_StrLft(z1AppVer, 8, 0), "smb1.exe", z1AppNme, AppFileHelpers.q0Msg, True) Then GoTo AppExit
            End If
            ' ＯＳバージョン、ＯＳビルドの確認
            If SystemTools.bSrt_WinVer(j1WinVerL, j1WinVerH, n1WinBldL, n1WinBldH,
                               z1AppNme, q1WinOsx, True, QuestionPageUrl) Then
                ' 
                ' ウインドウロゴ画像取得（補正ファイル）
                ' ファイルＮａｍｅ
                Window0FileName = "C:/TempWO/" & AppFileHelpers.n_Dte("now").ToString & AppFileHelpers.n_Tme("now").ToString & ".png"
                ' Opens the main form; the wildcard deletes below run only after RunCommand
                ' returns.
                FormLauncher.RunCommand("aaa1", 0, False)
                ' テンポラリフォルダ削除
                AppFileHelpers.b0Dmy = AppFileHelpers.b_FilDelWil("C:/TempWO/", "*.dat", 0, "")
                AppFileHelpers.b0Dmy = AppFileHelpers.b_FilDelWil("C:/TempWO/", "*.png", 0, "")
            End If
        Else
            ' 二重起動・ドライブエラー：何も読み込んでいないので、書き込み・解放をせずに終了
            Exit Sub
        End If
' Reached by falling through or by GoTo from the free-limit, first-run, renewal and update
' branches.
AppExit:
        ' ログ送信
        If Not (AppFileHelpers.o0App.bOfflin) Then                                 ' オフラインでない場合、実行
            ' Uploads the usage log under z1AppId; failure is ignored through b0Dmy.
            AppFileHelpers.b0Dmy = CloudClient.bSky_AcsUpl2(z1AppId, 0, "")
        End If
        ' レジストリー書き込み
        aZza_RegSet()
        ' OCRコントロール終了
        Call OcrHelper.aOcr_CtlEnd()
        ' 二重起動：終了
        If Not (AppFileHelpers.b_Dev()) Then AppFileHelpers.b0Dmy = AppFileHelpers.b_AppOne("end", z1AppId, z1AppNme, True)
        ' フォルダ削除（テンポラリフォルダ）
        AppFileHelpers.b0Dmy = AppFileHelpers.b_FolDel(AppFileHelpers.o0App.qFolTmp, 0, "")
        '
        System.Windows.Forms.Application.Exit()
        End

    End Sub
    ' 最終版時のみ継続、それまでは登録解除しない
    Public Function bZza_RegLix(ByRef nRetErr As Integer _
                                , ByRef qRetErr As String) As Boolean

        ' Deletes the "smb1\app" registry key through b_RegDel and returns its Boolean; error
        ' details come back through the two ByRef arguments.
        bZza_RegLix = AppFileHelpers.b_RegDel("smb1\app", nRetErr, qRetErr)

    End Function
    '                  
    ' レジストリ設定
    Public Sub aZza_RegSet()

        '
        With AppFileHelpers.o0App
            ' パッケージ
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "pad", AppFileHelpers.q_PwdEnc(2, (.nKndPaid).ToString, False), 0, "")
            ' 製品バージョン
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "prd", AppFileHelpers.q_PwdEnc(2, (.nKndPrd).ToString, False), 0, "")
            ' ナビックス
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "nbx", AppFileHelpers.q_PwdEnc(2, .qNbx, False), 0, "")
            ' 制限時間
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "lmt", AppFileHelpers.q_PwdEnc(2, (.nLmt).ToString, False), 0, "")
            ' エディション
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "edi", AppFileHelpers.q_PwdEnc(2, .qEdi, False), 0, "")
            ' 契約ライセンス数
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "ist", AppFileHelpers.q_PwdEnc(2, (.nIstS).ToString, False), 0, "")
            ' ユーザー名
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "nme", AppFileHelpers.q_PwdEnc(2, .qUsrNme, False), 0, "")
            ' ユーザメールアドレス
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "mal", AppFileHelpers.q_PwdEnc(2, .qUsrMal, False), 0, "")
            ' パスワード
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "pwd", AppFileHelpers.q_PwdEnc(2, AppFileHelpers.q_PwdEnc(1, .qPwd, False), False), 0, "")
            ' ログインサーバ
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "svr", AppFileHelpers.q_PwdEnc(2, (.nSvrNbr).ToString, False), 0, "")
            ' カスタマイズ作成者コード
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "cst", AppFileHelpers.q_PwdEnc(2, .qCst, False), 0, "")
            ' 有料サービス契約者コード
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "pay", AppFileHelpers.q_PwdEnc(2, .qPay, False), 0, "")
            ' アプリケーション
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "app", AppFileHelpers.q_PwdEnc(2, .qAppNme, False), 0, "")
            ' ライセンス情報
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "lif", AppFileHelpers.q_PwdEnc(2, .qLicInf, False), 0, "")
            ' ユーザー登録
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "reg", AppFileHelpers.q_PwdEnc(2, .qUsrReg, False), 0, "")
            ' メッセージ
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "mes", AppFileHelpers.q_PwdEnc(2, .qMesDtx, False), 0, "")
            ' バックアップ雛形
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "bak", AppFileHelpers.q_PwdEnc(2, .qCldBak, False), 0, "")
            ' バックアップ雛形追加分
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "bax", AppFileHelpers.q_PwdEnc(2, .qCldBax, False), 0, "")
            ' バックアップ使用中雛形
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "baq", AppFileHelpers.q_PwdEnc(2, .qCldBaq, False), 0, "")
            ' パスワードマスター
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "pwm", AppFileHelpers.q_PwdEnc(2, .qPwdMry, False), 0, "")
            ' グループ
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "grp", (.nGrpNow).ToString, 0, "")
            ' カテゴリー
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "ctg", (.nCtg).ToString, 0, "")
            ' 累計使用回数
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "uss", AppFileHelpers.q_PwdEnc(2, (.mUseS).ToString, False), 0, "")
            ' 更新年月日
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "udt", AppFileHelpers.q_PwdEnc(2, .qUseDte, False), 0, "")
            ' 当日使用回数
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "uds", AppFileHelpers.q_PwdEnc(2, (.nUseDteS).ToString, False), 0, "")
            ' 新版情報
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "new", AppFileHelpers.q_PwdEnc(2, .qInfNew, False), 0, "")
            ' データフォルダ位置
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "fol", AppFileHelpers.q_PwdEnc(2, .qFolDatE, False), 0, "")
            ' ウインドウサイズ・位置
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "mdi", (.nMdiWin).ToString, 0, "")
            ' Every field in aZza_RegSet goes through q_PwdEnc(2, …), except grp, ctg, mdi and
            ' these four position values, which are stored as plain numbers. Password alone is
            ' wrapped twice, first with mode 1 then mode 2, and aZza_RegGet undoes the two steps
            ' in reverse order.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "lft", (.nMdiLft).ToString, 0, "")
            ' aZza_RegGet clamps these positions against the screen's working area, so a stale
            ' position from a larger display is not restored as is.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "top", (.nMdiTop).ToString, 0, "")
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "wid", (.nMdiWid).ToString, 0, "")
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "app", "hei", (.nMdiHei).ToString, 0, "")

        End With

    End Sub
    '
    ' 初期状態設定系
    Private Sub aZza_Ini1()

        ' 
        ' ステイトメント
        Dim nIdx As Integer

        '
        ' ダイアログシート設定
        ReDim ReadClipboards(9)
        ' Sized 0..9 so frames can be indexed directly by their number 1 to 8; index 0 is never
        ' filled.
        ReDim ClickClipboards(9)
        ReDim ConditionClipboards(9)
        ReDim ReadFileNames(9)
        ReDim ClickFileNames(9)
        ReDim ConditionFileNames(9)
        '
        ' 文字コード取得ファイル及びパス
        TextDataFilePath = AppFileHelpers.q_AppPth(True) & TextDataFileName
        ' Built from the application path, not from the data folder, so these files do not move
        ' when the data folder changes.
        q1FilStxPng = AppFileHelpers.q_AppPth(True) & z1FilStxPng
        q1FilStzPng = AppFileHelpers.q_AppPth(True) & z1FilStzPng
        '
        With AppFileHelpers.o0App
            ' 顧客情報
            .bSimple = True        ' 有料版も一旦
            ' データファイル
            .qFilDat = FileHeader
            ' グループ数
            .nGrpS = 1
            ' 送信ファイルサーバー数
            .nSvrS = 1
            ' アプリケーション基本情報
            .qApp = z1AppNme
            ' Name and version are copied into o0App, while the version given to the cloud client
            ' and the update check comes straight from z1AppVer.
            .qVer = z1AppVer
            ' 以下、このシステムは MDB（パスワードマスターソース１を使用） 効率的に
            .qPwdMdb = ""
            ' インベントリー情報
            .qMyPc = ""
            ' Left blank here; Main sends the machine name and AppFileHelpers.q_MacAdr() straight
            ' to aSky_SetApp instead.
            .qMacAdr = ""
            ' 双方向メール送受信用
            .qAdrFrom = ""
            ' These mail fields stay empty in o0App; the actual sender, server, port and
            ' credentials are passed directly to CloudClient.aSky_SetApp.
            .qNmeFrom = ""
            .qSvrSmtp = ""
            .qSvrPrt = ""
            .qCreUsr = ""
            .qCrePwd = ""
            ' 契約プラン
            ' パッケージ
            .nKndPaid = 0
            ' aZza_RegGet always resets nKndPrd to 0 before reading it, so this 3 lasts only until
            ' RegGet runs; afterwards the value is 0, 1 or 2.
            .nKndPrd = 3
            ' Because aZza_RegGet never restores this flag, it stays False unless other code sets
            ' it, and AppExit then uploads the log.
            .bOfflin = False
            .qNbx = ""
            .nLmt = 0
            .qEdi = ""
            ' Licence count defaults to 1, and RegGet resets it to 1 again before reading.
            .nIstS = 1
            .qUsrNme = ""
            .qUsrMal = ""
            .qPwd = ""
            ' RegGet resets this, nLmt, qEdi, qNbx, qUsrNme, qUsrMal, qPwd, qCst and qPay before
            ' reading. Fields read later without a reset keep the defaults set here when no
            ' registry value exists.
            .nSvrNbr = 0
            .qCst = ""
            .qPay = ""
            ' クリップボードXpm
            .qClpXpm = ""
            ' 位置補正用ビュー行　 1:MDI内位置、 2:修正 3:完了
            .nAdmRow = 1
            ' アプリケーション情報他
            .qAppNme = ""
            ' ライセンス情報
            .qLicInf = ""
            ' ユーザー登録
            .qUsrReg = ""
            ' 最新のお知らせ情報
            .qMesDtx = ""
            ' バックアップ雛形
            .qCldBak = ""
            ' The three backup template strings are restored by RegGet only when a stored value
            ' exists.
            .qCldBax = ""
            .qCldBaq = ""
            ' 日本語変換付き英数字暗号用マスター
            .qPwdMry = ""
            ' 現在選択グループ（番号、ファイルの構成）
            .nGrpNow = 1
            ' 現在選択カテゴリー（番号、ファイルの構成）
            .nCtg = 0
            ' 累積使用回数
            .mUseS = 0
            ' Filled by AppFileHelpers.a_UseDte from the udt and uds registry values during
            ' RegGet, and written back by aZza_RegSet.
            .qUseDte = ""
            .nUseDteS = 0
            ' 新版情報取得フラグ
            .qInfNew = ""
            ' フォルダ
            .qFolDatE = AppFileHelpers.q_AppPth(True) & DataFolderName
            ' These three folders are just the application path, since an empty string is
            ' appended.
            .qFolDatF = AppFileHelpers.q_AppPth(True) & ""
            .qFolDatS = AppFileHelpers.q_AppPth(True) & ""
            .qFolTpl = AppFileHelpers.q_AppPth(True) & ""
            ' Temp folder that Main recreates with a_FolDelMak right after Ini1 and deletes at
            ' AppExit.
            .qFolTmp = AppFileHelpers.q_AppPth(True) & z1FolTmp
            ' ユーザー設定（以下内部のみ）
            ' ウインドウ標準表示最大化フラグ
            .nMdiWin = 0
            ' 左位置（倍率１００％の場合、１００）
            .nMdiLft = 0
            ' 上位置（倍率１００％の場合、２５）
            .nMdiTop = 0
            ' 幅
            .nMdiWid = 0
            ' 高さ
            .nMdiHei = 0
            '
            For nIdx = 1 To MaxFrameCount
                ' ダイアログシート設定
                ReadClipboards(nIdx) = InputHelper.DefaultReadClipboard()
                ClickClipboards(nIdx) = InputHelper.DefaultClickClipboard()
                ConditionClipboards(nIdx) = InputHelper.DefaultConditionClipboard()
                ' nIdx + 100 gives a three-digit string, for example "101" for frame 1, and
                ' q_StrRit takes a two-character part of it as the frame suffix.
                Dim qFrm As String = AppFileHelpers.q_StrRit((nIdx + 100).ToString, 2, 0)
                ' File name pattern is data folder + sheet prefix + frame suffix + ".lcl". The
                ' loop runs before aZza_RegGet, so these paths use the default data folder even if
                ' RegGet later restores a different one.
                ReadFileNames(nIdx) = .qFolDatE & ReadFileHeader & qFrm & LocalFileExtension
                ClickFileNames(nIdx) = .qFolDatE & ClickFileHeader & qFrm & LocalFileExtension
                ConditionFileNames(nIdx) = .qFolDatE & ConditionFileHeader & qFrm & LocalFileExtension
            Next
            ' 設定（自動初期化無しで２０２４年２月１０日に確定、つまり、一括置き換えした）
            With SettingsFile.o1Set
                ' 標準数値開き方
                .nCboAf0Opa = 5
                ' 標準数値背景色
                .nCboAf0Clr = 6
                ' 標準背景色開き方
                .nCboAm0Opa = 5
                ' 標準背景色
                .nCboAm0Clr = 4
                ' ダブりクリック上限時間（のみ、初期値数値１０設定）　１（0.1秒）～
                .nCboDblWait = 10
                ' 音声再生の有無
                .SoundEnabled = False
                ' 音声再生のファイルアドレス
                .SoundFilePath = "C:\Windows\Media\Alarm05.wav"
            End With
        End With

    End Sub
    '
    ' 初期表示設定
    Private Sub aZza_Ini2()

        ' 
        ' ステイトメント
        InputHelper.[Function].bAd1 = False
        ' Windows version range checked by SystemTools.bSrt_WinVer; the string literals become
        ' Decimal on assignment.
        j1WinVerL = "10.0"
        j1WinVerH = "11.0"
        ' Lowest accepted build number.
        n1WinBldL = 10240 ' OS バージョン 10、サービスパック 1 ～
        ' Highest accepted build number, paired with the range text that is passed alongside for
        ' display.
        n1WinBldH = 26101 ' 大型プレビューアプデ　一旦２６１００前
        q1WinOsx = "日本語 Windows 11(大型アップデート考慮制限) / Windows 10"
        '
        Select Case AppFileHelpers.o0App.nKndPaid
            ' Paid edition starts with 2 frames and free with 1. aZza_LicPay can add one more, so
            ' the largest count set here is 3, below MaxFrameCount (8).
            Case 1
                FrameCount = 2
            Case Else
                FrameCount = 1
        End Select

    End Sub
    '
    ' カスタマイズライセンス文字列
    Private Sub aZza_LicCst()

        ' 
        ' ステイトメント
        '
        With AppFileHelpers.o0App
            ' Chooses extra licence text by the customisation code that aZza_RegGet decoded; Main
            ' calls this only when qCst is non-empty.
            Select Case .qCst
                Case "x01"
                    ' Appended to qLicInf, which aZza_RegSet then stores in the registry.
                    .qLicInf &= vbCrLf & vbCrLf &
                                "▼エグザンプル工房 カスタマイズ開発" & vbCrLf &
                                "※今のところなし！"
                ' Both codes get the same appended text.
                Case "x61", "x11"
                    .qLicInf &= vbCrLf & vbCrLf &
                                "▼【将来お客】様 カスタマイズ開発" & vbCrLf &
                                "◇①" & vbCrLf &
                                "◇②" & vbCrLf &
                                "◇③"
                ' Any other code appends nothing.
                Case Else                        ' なし
            End Select
        End With

    End Sub
    '
    ' 有料サービス文字列
    Private Sub aZza_LicPay()

        ' 
        ' ステイトメント
        With AppFileHelpers.o0App
            ' Main calls this only when qPay is non-empty, so the heading is appended even if no
            ' recognised service code follows.
            .qLicInf &= vbCrLf & vbCrLf &
                        "▼有料サービス"
            ' 枠数
            If (InStr(.qPay, "Ad1", CompareMethod.Binary) > 0) Then
                ' aZza_Ini2 reset this flag to False earlier, so it is True only when the pay code
                ' contains "Ad1", matched case-sensitively.
                InputHelper.[Function].bAd1 = True
                ' 枠数
                FrameCount += 1
                ' Raises a paid FrameCount from 2 to 3, matching the text appended here.
                .qLicInf &= vbCrLf & "枠追加（1枠増えて3枠に）"
            End If
        End With

    End Sub
    '
    Private Sub aZza_Pre(ByRef bRetFst As Boolean)

        ' Starts empty, so a missing registry value leaves it empty and counts as a first launch.
        Dim qRetRegDat As String = ""

        '
        ' 事前設定（初回起動確認）
        AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "zzz", "app", qRetRegDat, 0, "")
        ' Only ever sets the flag True, never False, so the caller's initial False remains on
        ' later launches. The write that follows stores the program folder under the same value,
        ' so the next launch sees it as non-empty.
        If qRetRegDat = "" Then bRetFst = True

        ' 起動フォルダ記録
        AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(2, z1AppId, "zzz", "app", My.Application.Info.DirectoryPath, 0, "")

    End Sub
    '
    ' レジストリ取得
    Private Sub aZza_RegGet()

        ' 
        ' ステイトメント
        Dim qRet As String = ""
        ' Working area of the primary screen, used below to reject saved window positions that
        ' would place the window off screen.
        Dim oWrkAra As Rectangle = Screen.PrimaryScreen.WorkingArea

        '
        ' レジストリから取得
        With AppFileHelpers.o0App
            ' パッケージ
            .nKndPaid = 0
            ' Only a decoded "1" makes the edition paid; a missing or any other value leaves the 0
            ' set just above.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "pad", qRet, 0, "")
            Select Case AppFileHelpers.q_PwdDec(2, qRet, False)
                Case "1"
                    .nKndPaid = 1
            End Select
            ' 製品バージョン
            .nKndPrd = 0
            ' Accepts "1" or "2"; anything else, including no value, leaves 0.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "prd", qRet, 0, "")
            Select Case AppFileHelpers.q_PwdDec(2, qRet, False)
                Case "1"
                    .nKndPrd = 1
                Case "2"
                    .nKndPrd = 2
            End Select
            ' ナビックス
            .qNbx = ""
            ' Each non-empty value is decoded with q_PwdDec mode 2, the reverse of what
            ' aZza_RegSet writes.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "nbx", qRet, 0, "")
            If qRet <> "" Then .qNbx = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' 制限時間
            .nLmt = 0
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "lmt", qRet, 0, "")
            ' Numeric fields go through n_Cchg after decoding.
            If qRet <> "" Then .nLmt = AppFileHelpers.n_Cchg(AppFileHelpers.q_PwdDec(2, qRet, False))
            ' エディション
            .qEdi = ""
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "edi", qRet, 0, "")
            If qRet <> "" Then .qEdi = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' 契約ライセンス数
            .nIstS = 1
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "ist", qRet, 0, "")
            ' An empty value leaves the licence count at 1.
            If qRet <> "" Then .nIstS = AppFileHelpers.n_Cchg(AppFileHelpers.q_PwdDec(2, qRet, False))
            '
            ' ユーザー名
            .qUsrNme = ""
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "nme", qRet, 0, "")
            If qRet <> "" Then .qUsrNme = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' ユーザメールアドレス
            .qUsrMal = ""
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "mal", qRet, 0, "")
            If qRet <> "" Then .qUsrMal = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' パスワード
            .qPwd = ""
            ' Password is decoded twice, mode 2 then mode 1, reversing aZza_RegSet's q_PwdEnc mode
            ' 1 then mode 2.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "pwd", qRet, 0, "")
            ' ２重化（保存して取り出し→保存して取り出し）
            If qRet <> "" Then qRet = AppFileHelpers.q_PwdDec(2, qRet, False) : .qPwd = AppFileHelpers.q_PwdDec(1, qRet, False)
            ' ログインサーバ
            .nSvrNbr = 0
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "svr", qRet, 0, "")
            If qRet <> "" Then .nSvrNbr = AppFileHelpers.n_Cchg(AppFileHelpers.q_PwdDec(2, qRet, False))
            ' カスタマイズ作成者コード
            .qCst = ""
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "cst", qRet, 0, "")
            If qRet <> "" Then .qCst = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' 有料サービス契約者コード
            .qPay = ""
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "pay", qRet, 0, "")
            If qRet <> "" Then .qPay = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' アプリケーション
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "app", qRet, 0, "")
            ' From here on, fields are not reset first, so an empty registry value keeps the
            ' aZza_Ini1 default.
            If qRet <> "" Then .qAppNme = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' ライセンス情報
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "lif", qRet, 0, "")
            If qRet <> "" Then .qLicInf = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' ユーザー登録
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "reg", qRet, 0, "")
            If qRet <> "" Then .qUsrReg = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' メッセージ
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "mes", qRet, 0, "")
            If qRet <> "" Then .qMesDtx = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' バックアップ雛形
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "bak", qRet, 0, "")
            If qRet <> "" Then .qCldBak = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' バックアップ雛形追加分
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "bax", qRet, 0, "")
            If qRet <> "" Then .qCldBax = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' バックアップ使用中雛形
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "baq", qRet, 0, "")
            If qRet <> "" Then .qCldBaq = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' パスワードマスター
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "pwm", qRet, 0, "")
            If qRet <> "" Then .qPwdMry = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' グループ
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "grp", qRet, 0, "")
            ' Group is stored unencoded, so it goes straight to n_Cchg.
            If qRet <> "" Then .nGrpNow = AppFileHelpers.n_Cchg(qRet)
            ' A stored or converted 0 becomes group 1, so the current group is never 0 after this.
            If .nGrpNow = 0 Then .nGrpNow = 1
            ' カテゴリー
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "ctg", qRet, 0, "")
            ' Category is also stored unencoded; 0 remains allowed.
            If qRet <> "" Then .nCtg = AppFileHelpers.n_Cchg(qRet)
            ' 累計使用回数
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "uss", qRet, 0, "")
            ' Cumulative count uses m_Cchg, and the following line adds one for this launch, so
            ' the value aZza_RegSet writes includes the current run.
            If qRet <> "" Then .mUseS = AppFileHelpers.m_Cchg(AppFileHelpers.q_PwdDec(2, qRet, False))
            ' 使用回数加算
            .mUseS += 1
            ' 使用回数(Long)と日・使用回数(Int32)処理　nUseDteSは自動加算設定、それ以外は１版前で使用できるかで分けた
            Call AppFileHelpers.a_UseDte(z1AppId, "app", "udt", "uds", .qUseDte, .nUseDteS)
            ' 新版情報
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "new", qRet, 0, "")
            ' Latest-version info restored for display and rewritten by aZza_RegSet.
            If qRet <> "" Then .qInfNew = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' データフォルダ位置
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "fol", qRet, 0, "")
            ' A stored data folder replaces the default, but Main has already created the default
            ' folder and aZza_Ini1 has already built the per-frame file names from it.
            If qRet <> "" Then .qFolDatE = AppFileHelpers.q_PwdDec(2, qRet, False)
            ' ウインドウサイズ・位置
            .nMdiWin = 2  ' Max
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "mdi", qRet, 0, "")
            ' A stored value other than 1 or 2 also falls back to 2.
            If qRet <> "" Then
                .nMdiWin = AppFileHelpers.n_Cchg(qRet)
                Select Case .nMdiWin
                    ' Normal, Max以外の値が来た場合、既定値入替
                    Case 1, 2
                    Case Else
                        .nMdiWin = 2
                End Select
            End If
            ' A stored left position is kept only between 1 and working width minus z1Af0MinH. For
            ' example, a 1920 working width accepts up to 1890, and 1900 becomes 0.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "lft", qRet, 0, "")
            If qRet <> "" Then
                .nMdiLft = AppFileHelpers.n_Cchg(qRet)
                ' 0は、may be nothing等で使用（念のため）
                If .nMdiLft < 1 OrElse .nMdiLft > oWrkAra.Width - z1Af0MinH Then .nMdiLft = 0
            End If
            ' Same rule for top: a 1040 working height accepts 1 to 1010, and anything outside
            ' becomes 0.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "top", qRet, 0, "")
            If qRet <> "" Then
                .nMdiTop = AppFileHelpers.n_Cchg(qRet)
                ' 0は、may be nothing等で使用（念のため）
                If .nMdiTop < 1 OrElse .nMdiTop > oWrkAra.Height - z1Af0MinH Then .nMdiTop = 0
            End If
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "wid", qRet, 0, "")
            ' Width and height replace the Ini1 default of 0 only when the converted value is
            ' above 0; n_Cchg runs twice, once for the test and once for the assignment.
            If qRet <> "" AndAlso AppFileHelpers.n_Cchg(qRet) > 0 Then .nMdiWid = AppFileHelpers.n_Cchg(qRet)
            AppFileHelpers.b0Dmy = AppFileHelpers.b_Reg(1, z1AppId, "app", "hei", qRet, 0, "")
            If qRet <> "" AndAlso AppFileHelpers.n_Cchg(qRet) > 0 Then .nMdiHei = AppFileHelpers.n_Cchg(qRet)

        End With

    End Sub

End Module
