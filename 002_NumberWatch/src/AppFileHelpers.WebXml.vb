Imports FarPoint.Win.Spread
Imports System.Net
Imports System.Web
Imports System.IO
Imports System.Math
Imports System.Text
Imports System.Security.Cryptography
Imports System.Xml
Imports FarPoint.Win.Spread.CellType

Partial Module AppFileHelpers

    '例外表示メッセージ
    Public Const z0PgeErr As String = "ページが見つかりません！"

#Region "WebFTP"
    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイル複写処理
    '　引数：(I/ )qSvr1      - サーバー１
    '　　　：(I/ )qSvr2      - サーバー２
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )nEnc       - エンコード（1:シフトJIS 2:UTF-8）
    '　　　：(I/ )qFolTmp    - 作業フォルダー
    '　　　：(I/O)qFilHed    - 対象ファイル（先頭一致）
    '　　　：(I/O)nRetCpyS   - 複写件数
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpCpy(ByVal qSvr1 As String,
                                ByVal qSvr2 As String,
                                ByVal qLgi As String,
                                ByVal qPwd As String,
                                ByVal nEnc As Integer,
                                ByVal qFolTmp As String,
                                ByRef qFilHed As String,
                                ByRef nRetCpyS As Integer,
                                Optional ByRef nRetErr As Integer = 0,
                                Optional ByRef qRetErr As String = "") As Boolean

        ' Copies files from qSvr1 to qSvr2 in three passes. First it lists qSvr1 and keeps names
        ' starting with qFilHed, then it downloads them all into qFolTmp, then it uploads them all
        ' from there under the same names. A failure at any step returns False at once, with
        ' nRetErr and qRetErr from that step. Matches are counted onto the incoming nRetCpyS and
        ' used as array indexes, so callers pass 0.
        Dim nRow As Integer
        Dim i As Integer
        Dim qRetClp As String
        Dim nFilLen As Integer
        Dim qFilCpy() As String
        Dim qFilClp() As String

        'パラメーター初期化
        b_WebFtpCpy = False
        i = 0
        nRow = 0
        qRetClp = ""
        ' Prefix length for the filter. Each name is cut to this many characters before comparing,
        ' so an empty qFilHed gives 0, compares "" with "" and matches every listed name.
        nFilLen = qFilHed.Length
        ReDim qFilCpy(0)
        ReDim qFilClp(0)

        'ファイル一覧取得
        If b_WebFtpClp(qSvr1, qLgi, qPwd, False, nEnc, qRetClp, nRetErr, qRetErr) = False Then
            ' A listing failure returns with the listing's error before anything is created
            ' locally.
            Exit Function
        End If
        ' The names-only listing becomes a 1-based row array; a trailing line break adds no empty
        ' row.
        Call a_ClpAryRow(qRetClp, nRow, qFilClp)

        '対象ファイル取り出し
        ReDim qFilCpy(nRow + 1)
        ' qFilCpy was sized to the full row count so that every row could match. Matches are
        ' packed from index 1 in listing order; with 5 names listed and 2 matching, entries 1 and
        ' 2 are filled.
        For i = 1 To nRow
            Try
                If q_StrLft(qFilClp(i), nFilLen, 0) = qFilHed Then
                    nRetCpyS = nRetCpyS + 1         '複写件数加算
                    qFilCpy(nRetCpyS) = qFilClp(i)  '複写対象ファイル
                End If
            Catch ex As Exception
                '例外は無視
            End Try
        Next i
        ' Trims the array to the match count plus one, keeping the collected names.
        ReDim Preserve qFilCpy(nRetCpyS + 1)

        'フォルダー生成（未作成の場合）
        If CreateFolder(qFolTmp, nRetErr, qRetErr) = False Then
            ' The work folder is made only after the listing succeeded; a failure here returns
            ' CreateFolder's error.
            Exit Function
        End If

        'サーバー１からダウンロード
        For i = 1 To nRetCpyS
            ' All downloads finish before any upload starts, so a download failure leaves qSvr2
            ' untouched.
            If b_WebFtpDwl(qSvr1, qLgi, qPwd, qFolTmp, qFilCpy(i), nRetErr, qRetErr) = False Then
                Exit Function
            End If
        Next i

        'サーバー２へアップロード
        For i = 1 To nRetCpyS
            ' Each upload reads from qFolTmp the file downloaded under the same name.
            If b_WebFtpUpl(qSvr2, qLgi, qPwd, qFolTmp, qFilCpy(i), nRetErr, qRetErr) = False Then
                Exit Function
            End If
        Next i

        'フォルダー削除（作成した作業フォルダー）
        b0Dmy = b_FolDel(qFolTmp)

        ' Reached only after every upload succeeded; the folder delete result above does not
        ' affect the return value.
        b_WebFtpCpy = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイル日時取得処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qFil       - ファイル
    '　　　：(I/O)qRetDte    - 日付格納変数（yyyy/MM/dd、例：2001/05/01）
    '　　　：(I/O)qRetTme    - 時間格納変数（HH:mm:ss   、例：18:46:22  ）
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpDT(ByVal qSvr As String,
                               ByVal qLgi As String,
                               ByVal qPwd As String,
                               ByVal qFil As String,
                               ByRef qRetDte As String,
                               ByRef qRetTme As String,
                               Optional ByRef nRetErr As Integer = 0,
                               Optional ByRef qRetErr As String = "") As Boolean

        Dim qUrl As String

        'パラメーター初期化
        b_WebFtpDT = False

        'サーバーURL作成
        qUrl = ""
        ' qSvr and qFil are joined with one slash, added only when qSvr does not already end in
        ' one.
        Try
            If q_StrRit(qSvr, 1, 0) = "/" Then
                qUrl = qSvr & qFil
            Else
                qUrl = qSvr & "/" & qFil   '末尾スラッシュ
            End If

            ' Building the request from a Uri means malformed server text throws
            ' UriFormatException, which is reported like any other failure.
            With CType(WebRequest.Create(New Uri(qUrl)), System.Net.FtpWebRequest)
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                ' MDTM asks the server for the file's modification time, which FtpWebResponse
                ' exposes as LastModified.
                .Method = "MDTM"
                With CType(.GetResponse(), System.Net.FtpWebResponse) '取得
                    ' CStr formats LastModified with the current culture. Taking the first 10 and
                    ' last 8 characters yields date and time only when the culture's date and time
                    ' text has the yyyy/MM/dd and HH:mm:ss widths.
                    qRetDte = q_StrLft(CStr(.LastModified), 10, 0)
                    qRetTme = q_StrRit(CStr(.LastModified), 8, 0)
                    ' Closing the response releases the FTP connection.
                    .Close()
                End With
            End With
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            ' On failure qRetDte and qRetTme keep whatever the caller passed in.
            Exit Function
        End Try

        b_WebFtpDT = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイルダウンロード処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qPthLcl    - ローカルパス
    '　　　：(I/ )qFil       - ファイル
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpDwl(ByVal qSvr As String,
                                ByVal qLgi As String,
                                ByVal qPwd As String,
                                ByVal qPthLcl As String,
                                ByVal qFil As String,
                                Optional ByRef nRetErr As Integer = 0,
                                Optional ByRef qRetErr As String = "") As Boolean

        Dim qUrlSvr As String
        Dim qPthSvr As String

        'パラメーター初期化
        b_WebFtpDwl = False
        qUrlSvr = ""
        qPthSvr = ""

        Try
            'サーバーURL作成
            If q_StrRit(qSvr, 1, 0) <> "/" Then
                qSvr &= "/"   '末尾スラッシュ追加
            End If
            qUrlSvr = qSvr & qFil
            ' The local target is the folder with a separator plus qFil. b_PthInFol rejects a name
            ' such as ..\x.txt that resolves outside that folder, throwing before any download
            ' with the offending path as the error text.
            qPthSvr = q_AddYen(qPthLcl) & qFil
            If b_PthInFol(q_AddYen(qPthLcl), qPthSvr) = False Then
                Throw New IOException(qPthSvr)
            End If

            'ダウンロード
            With New WebClient
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                ' DownloadFile writes the whole remote file to the local path, replacing an
                ' existing file there.
                .DownloadFile(qUrlSvr, qPthSvr)
                .Dispose()
            End With

        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpDwl = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイルダウンロード処理（複数ファイル）
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qPthLcl    - ローカルパス
    '　　　：(I/ )nFilS      - 件数
    '　　　：(I/ )qFilA      - ファイル配列
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpDwlMlt(ByVal qSvr As String,
                                     ByVal qLgi As String,
                                     ByVal qPwd As String,
                                     ByVal qPthLcl As String,
                                     ByVal nFilS As Integer,
                                     ByVal qFilA() As String,
                                     Optional ByRef nRetErr As Integer = 0,
                                     Optional ByRef qRetErr As String = "") As Boolean

        Dim i As Integer
        Dim qUrlSvr As String
        Dim qPthSvr As String
        Dim qPth As String

        'パラメーター初期化
        b_WebFtpDwlMlt = False
        i = 0
        qUrlSvr = ""
        qPthSvr = ""
        ' q_AddYen adds a separator only when one is missing, so a folder given with or without a
        ' trailing backslash yields the same base.
        qPth = q_AddYen(qPthLcl)    '末尾に"\"を付加

        Try
            'サーバーURL作成
            If q_StrRit(qSvr, 1, 0) <> "/" Then
                qSvr &= "/"   '末尾スラッシュ追加
            End If
            ' One WebClient is reused for every file from qFilA(1) to qFilA(nFilS), and each path
            ' is checked with b_PthInFol before its download. The first failure stops the loop, so
            ' files fetched before it stay on disk and the rest are not attempted.
            With New WebClient
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                For i = 1 To nFilS
                    qUrlSvr = qSvr & qFilA(i)
                    qPthSvr = qPth & qFilA(i)
                    If b_PthInFol(qPth, qPthSvr) = False Then
                        Throw New IOException(qPthSvr)
                    End If
                    .DownloadFile(qUrlSvr, qPthSvr)    'ダウンロード
                Next i
                .Dispose()
            End With

        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpDwlMlt = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：ローカルパスがフォルダー内かの判定
    '-------------------------------------------------------------------------------
    Private Function b_PthInFol(ByVal qFol As String, ByVal qPth As String) As Boolean
        ' An empty folder means the current directory. GetFullPath resolves "." and ".." segments,
        ' so both paths are compared in absolute form.
        Dim qBas As String = Path.GetFullPath(If(String.IsNullOrEmpty(qFol), ".", qFol))
        ' The trailing separator stops a sibling folder that shares the prefix from passing. A
        ' base ending in work\ does not match a path under work2\, which a base ending in work
        ' would.
        If Not qBas.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            qBas &= Path.DirectorySeparatorChar
        End If
        ' Case is ignored because Windows file names are case-insensitive. Example: a path of
        ' tmp\..\a.txt under folder tmp resolves to a.txt beside tmp and fails the test.
        Return Path.GetFullPath(qPth).StartsWith(qBas, StringComparison.OrdinalIgnoreCase)
    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイル存在チェック処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )nEnc       - エンコード（1:シフトJIS 2:UTF-8）
    '　　　：(I/ )qFilNme    - サーバーファイル名
    '　　　：(I/O)bRetExi    - 存在フラグ（Exist or Not）
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpExi(ByVal qSvr As String,
                                ByVal qLgi As String,
                                ByVal qPwd As String,
                                ByVal nEnc As Integer,
                                ByVal qFilNme As String,
                                ByRef bRetExi As Boolean,
                                Optional ByRef nRetErr As Integer = 0,
                                Optional ByRef qRetErr As String = "") As Boolean

        Dim qRetClp As String

        'パラメーター初期化
        b_WebFtpExi = False
        qRetClp = ""

        ' Uses the names-only listing; a listing failure returns False and leaves bRetExi as the
        ' caller passed it.
        If b_WebFtpClp(qSvr, qLgi, qPwd, False, nEnc, qRetClp, nRetErr, qRetErr) = False Then
            Exit Function   'エラー
        End If

        Try
            ' CRs are removed and the listing is wrapped in LFs so that LF+name+LF matches only a
            ' whole line, including the first and last. A name "a.txt" therefore does not match a
            ' line "data.txt".
            If InStr(vbLf & qRetClp.Replace(vbCr, "") & vbLf, vbLf & qFilNme & vbLf) > 0 Then  '一覧の1行全体で一致
                bRetExi = True      '存在するとき
            Else
                bRetExi = False     '存在しないとき
            End If
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        ' True means the check ran; the answer itself is in bRetExi.
        b_WebFtpExi = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイル削除処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qFil       - ファイル（パス含）
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpFilDel(ByVal qSvr As String,
                                   ByVal qLgi As String,
                                   ByVal qPwd As String,
                                   ByVal qFil As String,
                                   Optional ByRef nRetErr As Integer = 0,
                                   Optional ByRef qRetErr As String = "") As Boolean

        Dim qUrl As String

        'パラメーター初期化
        b_WebFtpFilDel = False
        qUrl = ""

        'サーバーURL作成
        Try
            ' Same one-slash join as b_WebFtpDT; qFil may carry a server-side path below qSvr.
            If q_StrRit(qSvr, 1, 0) = "/" Then
                qUrl = qSvr & qFil
            Else
                qUrl = qSvr & "/" & qFil   '末尾スラッシュ
            End If

            ' DELE removes the named file. An error reply from the server surfaces from
            ' GetResponse as an exception and is returned through nRetErr and qRetErr.
            With CType(WebRequest.Create(New Uri(qUrl)), System.Net.FtpWebRequest)
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                .Method = "DELE"
                CType(.GetResponse(), System.Net.FtpWebResponse).Close()
            End With
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpFilDel = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPフォルダー削除処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qFol       - フォルダー（パス含）
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '注意点：１）サーバー構成によっては、空フォルダーでも削除不可の場合がある（配置上の制約）
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpFolDel(ByVal qSvr As String,
                                   ByVal qLgi As String,
                                   ByVal qPwd As String,
                                   ByVal qFol As String,
                                   Optional ByRef nRetErr As Integer = 0,
                                   Optional ByRef qRetErr As String = "") As Boolean

        Dim qUrl As String

        'パラメーター初期化
        b_WebFtpFolDel = False
        qUrl = ""

        'サーバーURL作成
        Try
            ' Same one-slash join; qFol may carry a server-side path.
            If q_StrRit(qSvr, 1, 0) = "/" Then
                qUrl = qSvr & qFol
            Else
                qUrl = qSvr & "/" & qFol   '末尾スラッシュ
            End If

            With CType(WebRequest.Create(New Uri(qUrl)), System.Net.FtpWebRequest)
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                ' RMD asks the server to remove the folder; a refusal arrives from GetResponse as
                ' an exception and returns False.
                .Method = "RMD"
                CType(.GetResponse(), System.Net.FtpWebResponse).Close()
            End With
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpFolDel = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPフォルダー作成処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qFol       - フォルダー（パス含）
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpFolMak(ByVal qSvr As String,
                                   ByVal qLgi As String,
                                   ByVal qPwd As String,
                                   ByVal qFol As String,
                                   Optional ByRef nRetErr As Integer = 0,
                                   Optional ByRef qRetErr As String = "") As Boolean

        Dim qUrl As String

        'パラメーター初期化
        b_WebFtpFolMak = False
        qUrl = ""

        'サーバーURL作成
        Try
            If q_StrRit(qSvr, 1, 0) = "/" Then
                qUrl = qSvr & qFol
            Else
                qUrl = qSvr & "/" & qFol   '末尾スラッシュ
            End If

            With CType(WebRequest.Create(New Uri(qUrl)), System.Net.FtpWebRequest)
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                ' MKD creates the named folder. The response is closed immediately, since only
                ' success or failure matters.
                .Method = "MKD"
                CType(.GetResponse(), System.Net.FtpWebResponse).Close()
            End With
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpFolMak = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイルサイズ取得処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qFil       - ファイル（パス含）
    '　　　：(I/O)mRetSiz    - ファイルサイズ（単位　Byte）
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpSiz(ByVal qSvr As String,
                                   ByVal qLgi As String,
                                   ByVal qPwd As String,
                                   ByVal qFil As String,
                                   ByRef mRetSiz As Long,
                                   Optional ByRef nRetErr As Integer = 0,
                                   Optional ByRef qRetErr As String = "") As Boolean

        Dim qUrl As String

        'パラメーター初期化
        b_WebFtpSiz = False
        qUrl = ""

        'サーバーURL作成
        Try
            ' Same one-slash join as the other single-file FTP calls.
            If q_StrRit(qSvr, 1, 0) = "/" Then
                qUrl = qSvr & qFil
            Else
                qUrl = qSvr & "/" & qFil   '末尾スラッシュ
            End If

            With CType(WebRequest.Create(New Uri(qUrl)), System.Net.FtpWebRequest)
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                ' SIZE asks for the file's byte count, which FtpWebResponse exposes as
                ' ContentLength.
                .Method = "SIZE"
                With CType(.GetResponse(), System.Net.FtpWebResponse)
                    ' mRetSiz is written only on success; on failure it keeps the caller's value.
                    mRetSiz = .ContentLength
                    .Close()
                End With
            End With
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpSiz = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイルアップロード処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qPthLcl    - ローカルパス
    '　　　：(I/ )qFil       - ファイル
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpUpl(ByVal qSvr As String,
                                ByVal qLgi As String,
                                ByVal qPwd As String,
                                ByVal qPthLcl As String,
                                ByVal qFil As String,
                                Optional ByRef nRetErr As Integer = 0,
                                Optional ByRef qRetErr As String = "") As Boolean

        Dim qUrlSvr As String
        Dim qPthSvr As String

        'パラメーター初期化
        b_WebFtpUpl = False
        qUrlSvr = ""
        qPthSvr = ""

        Try
            'サーバーURL作成
            If q_StrRit(qSvr, 1, 0) <> "/" Then
                qSvr &= "/"   '末尾スラッシュ追加
            End If
            qUrlSvr = qSvr & qFil
            ' The local file is the folder plus qFil, and the server file takes the same name. A
            ' folder named out with qFil a.txt uploads out\a.txt to qSvr/a.txt.
            qPthSvr = q_AddYen(qPthLcl) & qFil

            'アップロード
            With New WebClient
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                ' UploadFile reads the local file and sends it to the URL; a missing local file
                ' throws and is reported through nRetErr and qRetErr.
                .UploadFile(qUrlSvr, qPthSvr)
                .Dispose()
            End With

        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpUpl = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイル名変更指定ファイルアップロード処理
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qPthLcl    - ローカルパス
    '　　　：(I/ )qFilLcl    - ローカルファイル
    '　　　：(I/ )qFilSvr    - サーバーファイル
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpUplRen(ByVal qSvr As String,
                                   ByVal qLgi As String,
                                   ByVal qPwd As String,
                                   ByVal qPthLcl As String,
                                   ByVal qFilLcl As String,
                                   ByVal qFilSvr As String,
                                   Optional ByRef nRetErr As Integer = 0,
                                   Optional ByRef qRetErr As String = "") As Boolean

        Dim qUrlSvr As String
        Dim qPthSvr As String

        'パラメーター初期化
        b_WebFtpUplRen = False
        qUrlSvr = ""
        qPthSvr = ""

        Try
            'サーバーURL作成
            If q_StrRit(qSvr, 1, 0) <> "/" Then
                qSvr &= "/"   '末尾スラッシュ追加
            End If
            ' Unlike b_WebFtpUpl, the server name qFilSvr and the local name qFilLcl are separate,
            ' so a file can be stored under another name without renaming it locally.
            qUrlSvr = qSvr & qFilSvr
            qPthSvr = q_AddYen(qPthLcl) & qFilLcl

            'アップロード
            With New WebClient
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                .UploadFile(qUrlSvr, qPthSvr)
                .Dispose()
            End With

        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpUplRen = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイルアップロード処理（複数ファイル）
    '　引数：(I/ )qSvr       - サーバー情報
    '　　　：(I/ )qLgi       - ログインID
    '　　　：(I/ )qPwd       - パスワード
    '　　　：(I/ )qPthLcl    - ローカルパス
    '　　　：(I/ )nFilS      - 件数
    '　　　：(I/ )qFilA      - ファイル配列
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpUplMlt(ByVal qSvr As String,
                                   ByVal qLgi As String,
                                   ByVal qPwd As String,
                                   ByVal qPthLcl As String,
                                   ByVal nFilS As Integer,
                                   ByVal qFilA() As String,
                                   Optional ByRef nRetErr As Integer = 0,
                                   Optional ByRef qRetErr As String = "") As Boolean

        Dim i As Integer
        Dim qUrlSvr As String
        Dim qPthSvr As String
        Dim qPth As String

        'パラメーター初期化
        b_WebFtpUplMlt = False
        i = 0
        qUrlSvr = ""
        qPthSvr = ""
        ' As in b_WebFtpDwlMlt, the separator is added only when missing.
        qPth = q_AddYen(qPthLcl)    '末尾に"\"を付加

        Try
            'サーバーURL作成
            If q_StrRit(qSvr, 1, 0) <> "/" Then
                qSvr &= "/"   '末尾スラッシュ追加
            End If
            ' One WebClient sends qFilA(1) to qFilA(nFilS) under their own names. The first
            ' failure stops the loop, and uploads made before it remain on the server.
            With New WebClient
                .Credentials = New System.Net.NetworkCredential(qLgi, qPwd)
                For i = 1 To nFilS
                    qUrlSvr = qSvr & qFilA(i)
                    qPthSvr = qPth & qFilA(i)
                    .UploadFile(qUrlSvr, qPthSvr)    'アップロード
                Next i
                .Dispose()
            End With

        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebFtpUplMlt = True

    End Function

#End Region

#Region "WebHTTP"
    '-------------------------------------------------------------------------------
    '　機能：WebHTTPファイルダウンロード処理
    '　引数：(I/ )qUrlFil    - URL
    '　　　：(I/ )qPthFil    - パス（含ファイル名）
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebHttpDwl(ByVal qUrlFil As String,
                                 ByVal qPthFil As String,
                                 Optional ByRef nRetErr As Integer = 0,
                                 Optional ByRef qRetErr As String = "") As Boolean

        Dim s As Stream
        Dim w As FileStream
        Dim i As Integer

        b_WebHttpDwl = False

        'ファイル取得＆保存
        i = 0
        Try
            ' The request is created from the URL text and its response stream is read to the end.
            ' FileMode.Create creates the local file, or truncates an existing one, before the
            ' first byte is copied.
            s = CType(CType(WebRequest.Create(qUrlFil), HttpWebRequest).GetResponse(), HttpWebResponse).GetResponseStream()
            w = New FileStream(qPthFil, FileMode.Create, FileAccess.Write)
            ' Copies one byte at a time until ReadByte returns -1 at end of stream.
            Do
                i = s.ReadByte
                If i = -1 Then
                    Exit Do
                Else
                    w.WriteByte(Convert.ToByte(i))
                End If
            Loop
            w.Close()
            s.Close()
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebHttpDwl = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebHTTPデータ取得処理
    '　引数：(I/ )nKndEnc    - エンコード
    '　　　：(I/ )qUrlFil    - URL
    '　　　：(I/O)qRetGet    - データ
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebHttpGet(ByVal nKndEnc As Integer,
                                 ByVal qUrlFil As String,
                                 ByRef qRetGet As String,
                                 Optional ByRef nRetErr As Integer = 0,
                                 Optional ByRef qRetErr As String = "") As Boolean

        Dim qEnc As String

        b_WebHttpGet = False
        qEnc = ""

        'エンコード判定
        Select Case nKndEnc
            ' nKndEnc 2 decodes as EUC-JP, and every other value falls back to Shift_JIS.
            Case 2      'EUC-JP(Web)
                qEnc = "euc-jp"
            Case Else   'シフトJIS(Web)
                qEnc = "SHIFT-JIS"
        End Select

        'データ取得
        Try
            Dim wc As WebClient = New WebClient
            Dim st As Stream = wc.OpenRead(qUrlFil)
            ' The whole page is decoded with the chosen encoding; a page sent in another encoding
            ' comes back as garbled text rather than as an error.
            Dim sr As StreamReader = New StreamReader(st, System.Text.Encoding.GetEncoding(qEnc))
            qRetGet = sr.ReadToEnd
            ' A page whose text contains z0PgeErr counts as missing. The result is emptied but the
            ' function still returns True, so callers see an empty string rather than an error.
            If InStr(qRetGet, z0PgeErr) > 0 Then
                qRetGet = ""      'ページが見つかりませんの時
            End If
            sr.Close()
            st.Close()
            sr.Dispose()
            st.Dispose()
            wc.Dispose()
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebHttpGet = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebHTTP画像取得・保存処理
    '　引数：(I/ )qWebPic    - WEB画像URL
    '　　　：(I/ )qSvePic    - 保存画像パス
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebHttpPicSve(ByVal qWebPic As String,
                                    ByVal qSvePic As String,
                                    Optional ByRef nRetErr As Integer = 0,
                                    Optional ByRef qRetErr As String = "") As Boolean

        b_WebHttpPicSve = False

        Try
            Dim myWebClient As WebClient = New WebClient
            Dim myBytes As Byte()
            ' DownloadData holds the whole image in memory. ImageConverter builds an Image from
            ' those bytes, and Save writes it to qSvePic.
            myBytes = myWebClient.DownloadData(qWebPic)
            Dim myImageConverter As ImageConverter = New ImageConverter
            Dim myImg As Image = CType(myImageConverter.ConvertFrom(myBytes), Image)
            myImg.Save(qSvePic)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_WebHttpPicSve = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：最新Zipファイル情報取り出し処理
    '　引数：(I/ )qWebUpx    - 管理ファイルURL
    '　　　：(I/ )qAppVer    - 現在の製造パッケージVer（比較対象）
    '　　　：(I/O)nRetFilS   - 差分ファイル数
    '　　　：(I/O)qRetFilA   - 差分ファイル配列
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Public Function b_WebUpx(ByVal qWebUpx As String,
                             ByVal qAppVer As String,
                             ByRef nRetFilS As Integer,
                             ByRef qRetFilA() As String) As Boolean

        Dim nLinS As Integer
        Dim i As Integer
        Dim qRetBuf As String
        Dim qChkVer As String
        Dim qChkVerA() As String

        b_WebUpx = False
        nLinS = 0
        i = 0
        qRetBuf = ""
        qChkVer = ""
        ReDim qChkVerA(0)

        Try
            '１．自アプリのUpxファイル取得
            If b_WebHttpGet(1, qWebUpx, qRetBuf) = False Then
                Exit Function
            End If

            '２．最新ファイル情報取り出し
            Call a_ClpAryRow(qRetBuf, nLinS, qChkVerA)
            ' An empty management file gives 0 rows and returns False.
            If nLinS <= 0 Then
                Exit Function
            End If
            ' Sized for every row, with file names stored from slot 1.
            ReDim qRetFilA(nLinS + 1)

            '３．最新ファイル以降の差分ファイル取り出し
            For i = 1 To nLinS
                ' Blank rows are skipped, so empty lines between names add nothing.
                If qChkVerA(i) <> "" Then
                    If i = 1 Then   '### 製造パッケージバージョン取得
                        ' Trailing spaces are trimmed so that padding does not change the width
                        ' test.
                        qChkVer = qChkVerA(i).TrimEnd
                        ' Widths must match in Shift_JIS bytes before a text comparison can order
                        ' versions. With equal widths "1.09" < "1.10" compares like numbers,
                        ' whereas "1.9" against "1.10" would rank 1.9 higher. A different width
                        ' returns False, meaning no update.
                        If n_LenB(qChkVer) <> n_LenB(qAppVer) Then       'BYTE数で比較
                            Exit Function   '桁数が異なる時
                        End If
                        ' An equal or older version returns False; only a strictly greater version
                        ' lets the file rows be collected.
                        If qChkVer <= qAppVer Then
                            Exit Function   '取得版がアプリ版以下の時
                        End If
                    Else            'Ver最新ファイル差分(data)
                        nRetFilS = nRetFilS + 1
                        qRetFilA(nRetFilS) = qChkVerA(i)
                    End If
                End If
            Next i
        Catch ex As Exception
            '例外時は異常終了
            Exit Function
        End Try

        b_WebUpx = True

    End Function

#End Region

#Region "OS情報取得処理"
    '-------------------------------------------------------------------------------
    '　機能：OSバージョン取得
    '　引数：(I/ )jWinVerL   - バージョン（略部）（L:低い）　※Win10:10.0(10.0)   Win11：10.0(11.0)となる
    '　　　：(I/ )jWinVerH   - バージョン（略部）（H:大きい）
    '　　　：(I/ )qAppNme    - ｱﾌﾟﾘｹｰｼｮﾝ名（警告用）
    '　　　：(I/ )qWinOsx    - OS名（警告用）
    '　　　：(I/ )qUrlQst    - WEB表示URL
    '　戻値：稼働対象OS:true   対象外:false
    '-------------------------------------------------------------------------------
    Public Function b_WinVer(ByVal jWinVerL As Decimal,
                             ByVal jWinVerH As Decimal,
                             ByVal qAppNme As String,
                             ByVal qWinOsx As String,
                             ByVal qUrlQst As String) As Boolean

        Dim jBufVer As Decimal

        'パラメーター初期化
        b_WinVer = False        'OS違い
        jBufVer = 0D       '比較対象OSバージョン

        'OS情報取得
        OsVersionText = q_OsVer(jBufVer)

        'バージョン判定
        Select Case jBufVer
            ' The range is inclusive: with bounds 10.0 and 11.0, both 10.0 and 11.0 pass and any
            ' other value warns.
            Case jWinVerL To jWinVerH   '一致
                b_WinVer = True
            Case Else
                '警告メッセージ
                q0Msg = "現在のOS（Windows）は、" & qAppNme & "の稼動対象のそれではありません。" &
                        vbCr & vbLf &
                        "（稼動対象OS： " & qWinOsx & "）" &
                        vbCr & vbLf & vbCr & vbLf &
                        qAppNme & "のファイル関連を保護するため、強制終了します。" &
                        vbCr & vbLf & vbCr & vbLf &
                        "弊社サイトのお問い合わせページで、（稼働対象OSについて）問い合わせますか？"
                q0Ttl = "■ 稼働対象OS警告 ■"
                ' The result stays False whatever the user answers; the two Yes answers only
                ' decide whether the inquiry page is opened.
                If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 120, True) = 1 Then
                    '問い合わせページ表示
                    q0Msg = "弊社サイトを表示するため、ブラウザーを起動します。" &
                            vbCr & vbLf & vbCr & vbLf &
                            "ブラウザーを起動してよろしいですか？"
                    q0Ttl = "■ サイト表示 ■"
                    If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then
                        Try
                            ' Process.Start with a URL hands it to the shell's default handler. A
                            ' failure is shown with the error number and text and leaves the
                            ' result False.
                            Process.Start(qUrlQst)
                        Catch ex As Exception
                            With Err()
                                q0Msg = "ブラウザー起動中にエラーがありました。" &
                                    vbCr & vbLf & vbCr & vbLf &
                                    "エラー内容(" & .Number.ToString() & ")： " & .Description &
                                    vbCr & vbLf & vbCr & vbLf &
                                    "インターネット接続環境等をご確認ください。"
                                q0Ttl = "■ ブラウザー起動エラー ■"
                                n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
                            End With
                        End Try
                    End If
                End If
        End Select

        ' Lets pending paint and input messages run after the dialogs close, before control
        ' returns to the caller.
        Call a_DoEvents()

    End Function

#End Region

#Region "XMLファイル取扱"
    '-------------------------------------------------------------------------------
    '　機能：XMLファイルノード追加 - 更新処理（ロックテーブル）
    '　引数：(I/ )qPthFil    - パス+ファイル（".xml"付き）
    '　　　：(I/ )qAddTag    - 追加タグ名
    '　　　：(I/ )qAddDat    - 追加後データ
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Function b_XmlDocAdd(ByVal qPthFil As String,
                         ByVal qAddTag As String,
                         ByVal qAddDat As String,
                         Optional ByRef nRetErr As Integer = 0,
                         Optional ByRef qRetErr As String = "") As Boolean

        Dim objDoc As XmlDocument
        Dim rootNode As XmlElement
        Dim elmt As XmlElement
        Dim ndChild As XmlNodeList

        b_XmlDocAdd = False

        Try
            ' The whole document is loaded, changed in memory and saved back to the same path; a
            ' failure before Save leaves the file unchanged. A tag that is not a valid XML name
            ' makes CreateElement throw and return False.
            objDoc = New XmlDocument

            'ロード
            objDoc.Load(qPthFil)

            'rootNode
            rootNode = objDoc.DocumentElement

            'ノード作成
            elmt = objDoc.CreateElement(qAddTag)     'タグ

            'ノードをrootNodeへ追加
            rootNode.AppendChild(elmt)

            'rootNodeをxmlDocumentに追加
            objDoc.AppendChild(rootNode)

            'データ追加
            ndChild = rootNode.GetElementsByTagName(qAddTag)
            ' GetElementsByTagName searches every descendant of the root in document order.
            ' Item(0) is therefore the first element with this name anywhere below the root, and
            ' that element receives the text.
            If ndChild.Count > 0 Then
                ndChild.Item(0).InnerText = qAddDat    'データ追加
            End If

            'ファイル保存
            objDoc.Save(qPthFil)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_XmlDocAdd = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：XMLファイルノード削除処理
    '　引数：(I/ )qPthFil    - パス+ファイル（".xml"付き）
    '　　　：(I/ )qDelTag    - 削除タグ名
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Function b_XmlDocDel(ByVal qPthFil As String,
                         ByVal qDelTag As String,
                         Optional ByRef nRetErr As Integer = 0,
                         Optional ByRef qRetErr As String = "") As Boolean

        Dim objDoc As XmlDocument
        Dim rootNode As XmlElement
        Dim ndChild As XmlNodeList

        b_XmlDocDel = False

        Try
            ' Loads the file, removes the first element named qDelTag and saves back to the same
            ' path.
            objDoc = New XmlDocument

            'ロード
            objDoc.Load(qPthFil)

            'rootNode
            rootNode = objDoc.DocumentElement

            'ノードリストの作成
            ndChild = rootNode.GetElementsByTagName(qDelTag)

            ' RemoveChild accepts only a direct child of the root; a first match nested deeper
            ' throws ArgumentException and is returned as an error. With no match the file is
            ' saved unchanged and True is returned.
            If ndChild.Count > 0 Then
                rootNode.RemoveChild(ndChild.Item(0)) 'Item(0)は一つ目の要素に対してのインデックス
            End If

            'ファイル保存
            objDoc.Save(qPthFil)

        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_XmlDocDel = True

    End Function

    '-------------------------------------------------------------------------------
    '　機能：XMLファイルタグ存在チェック処理
    '　引数：(I/ )qPthFil    - パス+ファイル（".xml"付き）
    '　　　：(I/ )qExiTag    - 存在チェックタグ名
    '　　　：(I/O)bRetExi    - 存在フラグ（Exist or Not）
    '　　　：(I/O)nRetErr    - エラーコード
    '　　　：(I/O)qRetErr    - エラー説明
    '　戻値：正常:true   異常:false
    '-------------------------------------------------------------------------------
    Function b_XmlDocExi(ByVal qPthFil As String,
                         ByVal qExiTag As String,
                         ByRef bRetExi As Boolean,
                         Optional ByRef nRetErr As Integer = 0,
                         Optional ByRef qRetErr As String = "") As Boolean

        Dim objDoc As XmlDocument

        b_XmlDocExi = False

        Try
            ' Only reads the file. True means the file loaded, and bRetExi tells whether any
            ' element below the root has the name; a missing or malformed file returns False with
            ' bRetExi unchanged.
            objDoc = New XmlDocument

            'ロード
            objDoc.Load(qPthFil)

            'タグ存在チェック
            If objDoc.DocumentElement.GetElementsByTagName(qExiTag).Count > 0 Then
                bRetExi = True      '存在するとき
            Else
                bRetExi = False     '存在しないとき
            End If
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try

        b_XmlDocExi = True

    End Function
#End Region

End Module
