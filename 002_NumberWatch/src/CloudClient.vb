Imports System.IO

''' <summary>
''' The cloud side: the maker's account files (.sku user record, .skv permission list), logs, backup and mail,
''' on the addresses that AppStartup hands in. Every server call ends False with its error when the server
''' cannot be reached, and nothing is taken as granted without the server's data.
''' </summary>
Module CloudClient

#Region "設定"

    ''' <summary>Base addresses (aSky_SetBas) and the app identity (aSky_SetApp).</summary>
    Public Structure SkyStr
        ''' <summary>
        ''' The account and log folders come in two sets, Sky and Evr; q_FtpAco picks one set by
        ''' product kind, so every upload and log in this module goes to the folder of the running
        ''' product.
        ''' </summary>
        Public qFtpRot As String, qFtpSkyAco As String, qFtpSkyLog As String, qFtpEvrAco As String, qFtpEvrLog As String
        ''' <summary>
        ''' b_UplTxt signs in to the account and log folders with this pair. Backup servers carry
        ''' their own pair in SksStr.
        ''' </summary>
        Public qFtpLgi As String, qFtpPwd As String
        Public qUrlRot As String, qUrlSkyAco As String, qUrlEvrAco As String
        ''' <summary>
        ''' qApp and qVer are filled by aSky_SetApp and qFilHed by aSky_SetBas. qApp heads the
        ''' subject of bSky_MalSnd's mail, and qVer is the second field of each access log line.
        ''' </summary>
        Public qFilHed As String, qApp As String, qVer As String
    End Structure

    ''' <summary>Backup server n (aSky_SetEch).</summary>
    Public Structure SksStr
        ''' <summary>
        ''' bSky_UplFilEch signs in with this server's own qFtpLgi and qFtpPwd, not with o0Sky's,
        ''' and the cloud backup goes under qFtpEvrBak.
        ''' </summary>
        Public qFtpSkyBak As String, qFtpEvrBak As String, qFtpLgi As String, qFtpPwd As String
    End Structure

    ''' <summary>
    ''' Module-wide state filled by the setup calls and read by the server functions below. Until
    ''' aSky_SetBas runs, its string fields are Nothing.
    ''' </summary>
    Public o0Sky As SkyStr
    ''' <summary>
    ''' Indexed by server number. The caller must ReDim it so the index exists before aSky_SetEch or
    ''' bSky_UplFilEch uses it; an index past the bound throws IndexOutOfRangeException.
    ''' </summary>
    Public o0SksA() As SksStr
    ''' <summary>Speed test: the folder with testS.zip/testL.zip, and the writable folder.</summary>
    Public q0SkyFtpSpdRot As String = ""
    Public q0SkyFtpSpdTst As String = ""

    ''' <summary>
    ''' Each permission row is padded or cut to this many fields (0 to 7). This module uses field 0
    ''' for the PC name, 1 for the MAC address, 3 for the in-use flag and 6 for a timestamp.
    ''' </summary>
    Private Const z2XpmCol As Integer = 8                   '使用許可リストの列数

    'ファイル転送サーバー設定
    Public Sub aSky_SetBas(ByVal qFtpRot As String, ByVal qFtpSkyAco As String, ByVal qFtpSkyLog As String,
                           ByVal qFtpEvrAco As String, ByVal qFtpEvrLog As String, ByVal qFtpLgi As String, ByVal qFtpPwd As String,
                           ByVal qUrlRot As String, ByVal qUrlSkyAco As String, ByVal qUrlEvrAco As String,
                           ByVal qFilHed As String, ByVal qRsv As String, ByVal bRsv As Boolean)
        With o0Sky
            .qFtpRot = qFtpRot : .qFtpSkyAco = qFtpSkyAco : .qFtpSkyLog = qFtpSkyLog
            .qFtpEvrAco = qFtpEvrAco : .qFtpEvrLog = qFtpEvrLog : .qFtpLgi = qFtpLgi : .qFtpPwd = qFtpPwd
            .qUrlRot = qUrlRot : .qUrlSkyAco = qUrlSkyAco : .qUrlEvrAco = qUrlEvrAco : .qFilHed = qFilHed
        End With
        ' The suffixes are joined with no separator, so a root of "r/" gives "r/spd/" and
        ' "r/spd/tst/".
        q0SkyFtpSpdRot = qFtpRot & "spd/"
        q0SkyFtpSpdTst = q0SkyFtpSpdRot & "tst/"
    End Sub

    'アプリデータ取得設定・送信設定
    Public Sub aSky_SetApp(ByVal bRsv As Boolean, ByVal qFilHed As String, ByVal nRsv1 As Integer, ByVal nRsv2 As Integer,
                           ByVal qApp As String, ByVal qVer As String, ByVal qAppPwd As String, ByVal qMyPc As String, ByVal qMacAdr As String,
                           ByVal qAdrFrom As String, ByVal qNmeFrom As String, ByVal qSvrSmtp As String, ByVal qSvrPrt As String,
                           ByVal qCreUsr As String, ByVal qCrePwd As String, ByVal mUseS As Long)
        ' The app name and version go to o0Sky. The PC identity and the mail settings go to
        ' AppFileHelpers.o0App, where the logs and bSky_MalSnd read them.
        o0Sky.qApp = qApp
        o0Sky.qVer = qVer
        With AppFileHelpers.o0App
            .qMyPc = qMyPc : .qMacAdr = qMacAdr
            .qAdrFrom = qAdrFrom : .qNmeFrom = qNmeFrom : .qSvrSmtp = qSvrSmtp : .qSvrPrt = qSvrPrt
            .qCreUsr = qCreUsr : .qCrePwd = qCrePwd
        End With
    End Sub

    'バックアップサーバー設定（ReDim o0SksA の後）
    Public Sub aSky_SetEch(ByVal nSvr As Integer, ByVal qFtpSkyBak As String, ByVal qFtpEvrBak As String, ByVal qRsv As String,
                           ByVal qFtpLgi As String, ByVal qFtpPwd As String)
        ' With on an array element of a structure changes that element in place, so each call
        ' fills the slot for nSvr.
        With o0SksA(nSvr)
            .qFtpSkyBak = qFtpSkyBak : .qFtpEvrBak = qFtpEvrBak : .qFtpLgi = qFtpLgi : .qFtpPwd = qFtpPwd
        End With
    End Sub

    '製品種類ごとのアカウントフォルダ（2 = Sky）
    Private Function q_FtpAco(ByVal bLog As Boolean) As String
        ' Kind 2 takes the Sky folders and any other value the Evr ones. bLog picks the log folder
        ' over the account folder.
        If AppFileHelpers.o0App.nKndPrd = 2 Then Return If(bLog, o0Sky.qFtpSkyLog, o0Sky.qFtpSkyAco)
        Return If(bLog, o0Sky.qFtpEvrLog, o0Sky.qFtpEvrAco)
    End Function

#End Region

#Region "画面"

    '通信速度確認
    Public Sub aSky_Spd(ByVal qAppId As String)
        ' ShowDialog blocks until the form closes. A form shown modally is not disposed when it
        ' closes, so Dispose follows.
        Dim oFrm As New SpeedTestForm
        oFrm.ShowDialog()
        oFrm.Dispose()
    End Sub

    '使用許可PC
    Public Sub aSky_Xpm()
        Dim oFrm As New PermissionForm
        oFrm.ShowDialog()
        oFrm.Dispose()
    End Sub

    'パスワード変更
    Public Sub aSky_Xpw()
        Dim oFrm As New PasswordChangeForm
        oFrm.ShowDialog()
        oFrm.Dispose()
    End Sub

#End Region

#Region "ライセンス・使用許可（ローカル判定）"

    '有効期限内（nLmt = yyyymmdd、0 は期限なし扱いにしない）
    Public Function bSky_Lmt(ByVal nLmt As Integer) As Boolean
        ' Both sides are yyyymmdd integers, so a limit equal to today's n_Dte value still passes.
        ' A limit of 0 or below always fails.
        Return nLmt > 0 AndAlso nLmt >= AppFileHelpers.n_Dte("now")
    End Function

    '使用許可リストの行（1..n）と列（0..7）
    Private Function o_XpmRows(ByVal qClpXpm As String, ByVal nRowS As Integer) As String()()
        Dim nLinS As Integer, qLinA() As String = Nothing
        AppFileHelpers.a_ClpAryRow(qClpXpm, nLinS, qLinA)
        ' Row 0 stays Nothing so that row numbers match the 1-based lines from a_ClpAryRow. With 2
        ' lines and nRowS 5 the array has 6 slots, and rows 3 to 5 get empty rows.
        Dim oRowA(Math.Max(nLinS, nRowS))() As String
        For n As Integer = 1 To oRowA.Length - 1
            oRowA(n) = New String(z2XpmCol - 1) {}
            If n <= nLinS Then
                Dim qFldA() As String = qLinA(n).Split(ControlChars.Tab)
                ' A line with more than 8 tab fields is cut to 8. On one with fewer, the remaining
                ' fields stay Nothing.
                Array.Copy(qFldA, oRowA(n), Math.Min(qFldA.Length, z2XpmCol))
            End If
        Next
        Return oRowA
    End Function

    Private Function q_XpmClp(ByVal oRowA()() As String) As String
        Dim qLinA As New List(Of String)
        For n As Integer = 1 To oRowA.Length - 1
            ' Nothing fields are written as "", so a padded row becomes a line of seven tabs. Row
            ' 0 is skipped and the lines are joined with CRLF.
            qLinA.Add(String.Join(ControlChars.Tab, oRowA(n).Select(Function(q) If(q, ""))))
        Next
        Return String.Join(vbCrLf, qLinA)
    End Function

    'このPC（MACアドレス）が使用許可PCか。nAdmRow にその行
    Public Function bSky_Adm(ByVal qClpXpm As String, ByRef nAdmRow As Integer) As Boolean
        Dim qMac As String = AppFileHelpers.o0App.qMacAdr
        ' With no MAC address known, the list is not read and nAdmRow is left unchanged.
        If String.IsNullOrEmpty(qMac) Then Return False
        Dim oRowA()() As String = o_XpmRows(qClpXpm, 0)
        For n As Integer = 1 To oRowA.Length - 1
            ' The match is an exact, case-sensitive compare on the MAC field, and the first
            ' matching row wins.
            If oRowA(n)(1) = qMac Then
                nAdmRow = n
                Return True
            End If
        Next
        Return False
    End Function

    '許可数（nIstS）の中に空き行があるか。nRetRow にその行
    Public Function bSky_XpmOk(ByVal qClpXpm As String, ByRef nRetRow As Integer) As Boolean
        ' The list is padded to nIstS rows, so a list shorter than the permitted count still has
        ' free rows.
        Dim oRowA()() As String = o_XpmRows(qClpXpm, AppFileHelpers.o0App.nIstS)
        For n As Integer = 1 To Math.Min(AppFileHelpers.o0App.nIstS, oRowA.Length - 1)
            ' A row is free only when both the PC name and the MAC are empty. With nIstS 3 and one
            ' filled line, row 2 is returned; with nIstS 0 the loop never runs.
            If String.IsNullOrEmpty(oRowA(n)(0)) AndAlso String.IsNullOrEmpty(oRowA(n)(1)) Then
                nRetRow = n
                Return True
            End If
        Next
        Return False
    End Function

    'メール送信前確認（登録アドレスが正しいか）
    Public Function bSky_MalCnf(ByVal qFrmTtl As String) As Boolean
        If AppFileHelpers.b_MailChk(AppFileHelpers.o0App.qUsrMal) Then Return True
        AppFileHelpers.q0Msg = "ご登録のメールアドレスが正しくないため、処理できません。" & vbCrLf & vbCrLf &
                               "（" & AppFileHelpers.o0App.qUsrMal & "）"
        AppFileHelpers.q0Ttl = "■ " & qFrmTtl & " ■"
        ' The message shows the stored address so the user can see what was rejected.
        AppFileHelpers.n0Dmy = MessageBoxForm.n_MsgBox(3, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True)
        Return False
    End Function

#End Region

#Region "サーバー"

    'ユーザー情報（.sku：1行14列）を取得し o0App に設定
    Public Function bSky_GetXus3(ByVal qUrl As String, ByRef qRetTxt As String, ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean
        Dim qTxt As String = ""
        If Not AppFileHelpers.b_WebHttpGet(1, qUrl, qTxt, nRetErr, qRetErr) Then Return False
        Dim nLinS As Integer, qLinA() As String = Nothing
        AppFileHelpers.a_ClpAryRow(qTxt, nLinS, qLinA)
        ' Only the first line of the record is read. An empty body gives no fields and fails the
        ' check below.
        Dim qFldA() As String = If(nLinS > 0, qLinA(1).Split(ControlChars.Tab), New String() {})
        ' The record needs at least 10 fields, with field 0 and the password field 6 filled.
        ' Otherwise o0App is left untouched.
        If qFldA.Length < 10 OrElse qFldA(0) = "" OrElse qFldA(6) = "" Then
            nRetErr = 13 : qRetErr = "ユーザー情報が正しくありません。"
            Return False
        End If
        With AppFileHelpers.o0App
            ' The slashes are stripped from the date, so it becomes the yyyymmdd number that
            ' bSky_Lmt compares.
            .nLmt = AppFileHelpers.n_Cchg(qFldA(1).Replace("/", ""))
            .qEdi = qFldA(2)
            .nIstS = AppFileHelpers.n_Cchg(qFldA(3))
            .qUsrNme = qFldA(4)
            .qUsrMal = qFldA(5)
            .qPwd = qFldA(6)
            .nSvrNbr = AppFileHelpers.n_Cchg(qFldA(7))
            .qCst = qFldA(8)
            .qPay = qFldA(9)
        End With
        ' qRetTxt is set only on success, after o0App has been filled.
        qRetTxt = qTxt
        Return True
    End Function

    '使用許可リスト（.skv）を取得し o0App.qClpXpm に設定
    Public Function bSky_GetSkv(ByVal qUrl As String, ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean
        Dim qTxt As String = ""
        If Not AppFileHelpers.b_WebHttpGet(1, qUrl, qTxt, nRetErr, qRetErr) Then Return False
        ' An empty body counts as failure even though the fetch succeeded, so o0App.qClpXpm keeps
        ' its old value.
        If qTxt = "" Then
            nRetErr = 13 : qRetErr = "認証情報がありません。"
            Return False
        End If
        AppFileHelpers.o0App.qClpXpm = qTxt
        Return True
    End Function

    '一時フォルダのファイルを FTP フォルダへアップロード
    Private Function b_UplTxt(ByVal qFtpDir As String, ByVal qFil As String, ByVal qTxt As String, ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean
        Dim qFol As String = AppFileHelpers.o0App.qFolTmp
        ' The text is first written to a file of the same name in the temp folder. If that write
        ' fails, no FTP call is made.
        If Not AppFileHelpers.WriteFileText(qFol & qFil, qTxt, nRetErr, qRetErr) Then Return False
        Return AppFileHelpers.b_WebFtpUpl(qFtpDir, o0Sky.qFtpLgi, o0Sky.qFtpPwd, qFol, qFil, nRetErr, qRetErr)
    End Function

    'ユーザー情報（.sku）・使用許可リスト（.skv）のうち空でないものをアップロード
    Public Function bSky_UplXusXpm(ByVal qNbx As String, ByVal qXus As String, ByVal qXpm As String, ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean
        ' .sku goes up before .skv. A failed .sku upload stops the call before .skv is tried.
        If qXus <> "" AndAlso Not b_UplTxt(q_FtpAco(False), qNbx & ".sku", qXus, nRetErr, qRetErr) Then Return False
        If qXpm <> "" AndAlso Not b_UplTxt(q_FtpAco(False), qNbx & ".skv", qXpm, nRetErr, qRetErr) Then Return False
        ' When both texts are empty, nothing is uploaded and False comes back with nRetErr
        ' untouched.
        Return qXus <> "" OrElse qXpm <> ""
    End Function

    '使用開始（nKnd 2）・終了を、このPCの行の使用変数（1/0）で通知
    Public Function bSky_UseSttEnd2(ByVal nKnd As Integer, ByVal qNbx As String, ByVal nRsv1 As Integer, ByVal nRsv2 As Integer, ByVal qClpXpm As String,
                                    Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim nRow As Integer
        ' A PC with no row returns False without setting nRetErr or qRetErr.
        If Not bSky_Adm(qClpXpm, nRow) Then Return False
        Dim oRowA()() As String = o_XpmRows(qClpXpm, 0)
        oRowA(nRow)(3) = If(nKnd = 2, "1", "0")
        oRowA(nRow)(6) = Now.ToString
        ' The local list is replaced before the upload, so it holds the new flag even when the
        ' upload fails.
        AppFileHelpers.o0App.qClpXpm = q_XpmClp(oRowA)
        Return bSky_UplXusXpm(qNbx, "", AppFileHelpers.o0App.qClpXpm, nRetErr, qRetErr)
    End Function

    'このPCを使用許可リストの nRow 行に追加してアップロード
    Public Function bSky_XpmAdd(ByVal nIstS As Integer, ByRef qClpXpm As String, ByRef nRow As Integer, ByRef bRetMal As Boolean,
                                ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean
        bRetMal = False
        ' A row outside 1 to nIstS returns False without setting an error.
        If nRow < 1 OrElse nRow > nIstS Then Return False
        Dim oRowA()() As String = o_XpmRows(qClpXpm, nIstS)
        ' The whole row is replaced, so any fields the row had before are cleared.
        oRowA(nRow) = New String(z2XpmCol - 1) {}
        oRowA(nRow)(0) = AppFileHelpers.o0App.qMyPc
        oRowA(nRow)(1) = AppFileHelpers.o0App.qMacAdr
        oRowA(nRow)(6) = Now.ToString
        Dim qNew As String = q_XpmClp(oRowA)
        If Not bSky_UplXusXpm(AppFileHelpers.o0App.qNbx, "", qNew, nRetErr, qRetErr) Then Return False
        ' The caller's list changes only after the upload succeeds.
        qClpXpm = qNew
        Return True
    End Function

    '使用許可リスト変更ログ
    Public Function bSky_UplLog(ByVal qClpXpm As String, ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean
        ' The time is padded to six digits, so 93005 becomes "093005" and names sort by time. The
        ' file holds the MAC address on its first line, followed by the list.
        Dim qFil As String = AppFileHelpers.o0App.qNbx & "_" & AppFileHelpers.n_Dte("now") & AppFileHelpers.n_Tme("now").ToString("000000") & ".log"
        Return b_UplTxt(q_FtpAco(True), qFil, AppFileHelpers.o0App.qMacAdr & vbCrLf & qClpXpm, nRetErr, qRetErr)
    End Function

    'アクセスログ（終了時）
    Public Function bSky_AcsUpl2(ByVal qAppId As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim qNow As String = AppFileHelpers.n_Dte("now") & AppFileHelpers.n_Tme("now").ToString("000000")
        With AppFileHelpers.o0App
            ' The log line holds eight tab-separated fields, and the file is named by app id,
            ' timestamp and MAC, so each PC's exits stay apart.
            Dim qLog As String = String.Join(ControlChars.Tab, {qAppId, o0Sky.qVer, qNow, .qMyPc, .qMacAdr, .nKndPaid.ToString, .qNbx, .mUseS.ToString})
            Return b_UplTxt(q_FtpAco(True), qAppId & "_" & qNow & "_" & .qMacAdr & ".log", qLog, nRetErr, qRetErr)
        End With
    End Function

    'ご登録アドレスへ通知メール
    Public Function bSky_MalSnd(ByVal qBody As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        With AppFileHelpers.o0App
            ' An invalid address returns False with no error set and no mail sent.
            If Not AppFileHelpers.b_MailChk(.qUsrMal) Then Return False
            Return AppFileHelpers.b_MailSend(.qUsrMal, .qUsrNme, "", "", .qAdrFrom, .qNmeFrom, "【" & o0Sky.qApp & "】ご通知", qBody,
                                             .qSvrSmtp, .qSvrPrt, .qCreUsr, .qCrePwd, 0, Nothing, nRetErr, qRetErr)
        End With
    End Function

    'サーバー nSvr の qFtpDir（無ければ作る）へ1ファイルをアップロード
    Public Function bSky_UplFilEch(ByVal nSvr As Integer, ByVal qFtpDir As String, ByVal qPthLcl As String, ByVal qFil As String,
                                   ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean
        With o0SksA(nSvr)
            ' Given "a/b/c/", the trailing slash goes, the parent is "a/b/" and the folder to
            ' create is "c". A path with no slash gives an empty parent.
            Dim qDir As String = qFtpDir.TrimEnd("/"c)
            Dim nPos As Integer = qDir.LastIndexOf("/"c)
            ' The folder call's result is not checked, so the upload is attempted whatever it
            ' returns.
            AppFileHelpers.b0Dmy = AppFileHelpers.b_WebFtpFolMak(qDir.Substring(0, nPos + 1), .qFtpLgi, .qFtpPwd, qDir.Substring(nPos + 1))
            Return AppFileHelpers.b_WebFtpUpl(qFtpDir, .qFtpLgi, .qFtpPwd, qPthLcl, qFil, nRetErr, qRetErr)
        End With
    End Function

    'クラウドバックアップ（データフォルダの smb1x*.* をパスワード付き ZIP にしてアップロード）
    Public Function bSky_UplCldBak3(ByRef nRetErr As Integer, ByRef qRetErr As String) As Boolean
        Dim nFilS As Integer, qFilA() As String = Nothing
        With AppFileHelpers.o0App
            ' The temp folder is emptied first, so the archive holds only this run's files.
            AppFileHelpers.a_FolDelMak(.qFolTmp)
            If Not AppFileHelpers.b_Dir3(.qFolDatE & FileHeader & "*.*", nFilS, qFilA, nRetErr, qRetErr) Then Return False
            If Not ZipTools.bXc1_ZipFilPak(nFilS, qFilA, .qFolTmp, "YOUR_ZIP_PASSWORD", .qMacAdr, "", nRetErr, qRetErr) Then Return False
            ' The upload expects the archive in qFolTmp, named after the MAC address, on the
            ' server number taken from the user record.
            If Not bSky_UplFilEch(.nSvrNbr, o0SksA(.nSvrNbr).qFtpEvrBak & .qNbx & "/", .qFolTmp, .qMacAdr & ".zip", nRetErr, qRetErr) Then Return False
            ' The backup time is recorded only after every step has succeeded.
            .qCldBak = AppFileHelpers.q_Dte(-1, False, 11)
        End With
        Return True
    End Function

#End Region

End Module
