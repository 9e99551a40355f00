Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' Shared globals and the small helpers both programs call. Compiled by NumberWatch and smb1num, so
''' it uses nothing but the other AppFileHelpers pieces, MessageBoxForm and the framework.
''' </summary>
Partial Module AppFileHelpers

#Region "共通変数"

    ''' <summary>
    ''' Application state. Fields marked (reg) are saved and restored by AppStartup.aZza_RegSet/RegGet.
    ''' </summary>
    Public Structure AppStr
        Public bOfflin As Boolean, bSimple As Boolean                       'オフライン、簡易
        Public mUseS As Long                                                '累計使用回数(reg)
        Public nAdmRow As Integer, nCtg As Integer, nGrpNow As Integer, nGrpS As Integer
        Public nIstS As Integer, nKndPaid As Integer, nKndPrd As Integer    'ライセンス数、有料、製品(reg)
        Public nLmt As Integer                                              '有効期限 yyyymmdd(reg)
        Public nMdiWin As Integer, nMdiLft As Integer, nMdiTop As Integer, nMdiWid As Integer, nMdiHei As Integer
        Public nSvrNbr As Integer, nSvrS As Integer, nUseDteS As Integer
        Public qApp As String, qVer As String, qAppNme As String, qEdi As String, qNbx As String
        Public qCldBak As String, qCldBaq As String, qCldBax As String, qClpXpm As String
        Public qCst As String, qPay As String, qLicInf As String, qMesDtx As String, qInfNew As String
        Public qFilDat As String, qFolDatE As String, qFolDatF As String, qFolDatS As String, qFolTmp As String, qFolTpl As String
        Public qMyPc As String, qMacAdr As String                           'PC名、MACアドレス
        Public qUsrNme As String, qUsrMal As String, qUsrReg As String, qUseDte As String
        Public qPwd As String, qPwdMry As String, qPwdMdb As String
        Public qAdrFrom As String, qNmeFrom As String, qSvrSmtp As String, qSvrPrt As String, qCreUsr As String, qCrePwd As String
    End Structure

    ''' <summary>MessageBoxForm.n_MsgBox in/out: nRet 0 = timeout or closed, 1 = OK/Yes, 2 = No, 3 = Cancel.</summary>
    Public Structure MsbStr
        Public nKnd As Integer, qMsg As String, qTtl As String, nTme As Integer, bFocYes As Boolean, nRet As Integer
    End Structure

    ''' <summary>PasswordForm in/out: bEnt = True when the password was entered.</summary>
    Public Structure PwdStr
        Public qMsg As String, qTtl As String, qPwdMry As String, qRet As String, bEnt As Boolean
    End Structure

    ''' <summary>InputDialog in/out.</summary>
    Public Structure InpStr
        Public qTtl As String, qInpTtl As String, qInp As String, qMsg As String, qRet As String, bInpIme As Boolean, nTme As Integer
    End Structure

    ''' <summary>
    ''' Module-level instance of AppStr; as a field of a module it is one copy shared by all code in
    ''' the program, not a copy per form.
    ''' </summary>
    Public o0App As AppStr
    ''' <summary>
    ''' Module-level holders for the dialog in/out structures above, shared in the same way as
    ''' o0App.
    ''' </summary>
    Public o0MsbT As MsbStr
    Public o0PwdT As PwdStr
    Public o0InpT As InpStr
    Public b0Evt As Boolean             'イベント有効（変更検知）
    ''' <summary>
    ''' Sink for Boolean results that are deliberately ignored, as in a_DelTmp, a_FolDelMak and
    ''' a_UseDte.
    ''' </summary>
    Public b0Dmy As Boolean             'ダミー
    ''' <summary>
    ''' Sink for Integer results that are ignored, such as the button returned by the message boxes
    ''' in a_HidVer and a_LmtDsp.
    ''' </summary>
    Public n0Dmy As Integer             'ダミー
    Public b0CldBak As Boolean          'クラウドバックアップ済み

    'Win32（宣言のみ）
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure SHFILEINFO
        ''' <summary>
        ''' Sequential layout with fixed 260- and 80-character name buffers matches the native shell
        ''' structure, so the marshalled size passed as cbFileInfo lines up with what shell32
        ''' expects.
        ''' </summary>
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
    End Structure
    Private Declare Auto Function SHGetFileInfo Lib "shell32.dll" (ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr
    Private Declare Auto Function WNetCancelConnection Lib "mpr.dll" (ByVal lpName As String, ByVal fForce As Boolean) As Integer

#End Region

#Region "文字列・数値・日付"

    '安全な Left / Right / Mid（nKnd 0 = 文字単位）
    Public Function q_StrLft(ByVal q As String, ByVal nLen As Integer, ByVal nKnd As Integer) As String
        ' Math.Max turns a negative length into 0, because VB Left throws ArgumentException on a
        ' negative length; a length of 0 gives an empty string.
        Return Left(q, Math.Max(nLen, 0))
    End Function

    Public Function q_StrRit(ByVal q As String, ByVal nLen As Integer, ByVal nKnd As Integer) As String
        ' Same clamping as q_StrLft, applied to Right; a length above the string length returns
        ' the whole string.
        Return Right(q, Math.Max(nLen, 0))
    End Function

    Public Function q_StrMid(ByVal q As String, ByVal nStt As Integer, ByVal nLen As Integer, ByVal nKnd As Integer) As String
        ' Start is raised to at least 1 and length to at least 0 because Mid throws on a start
        ' below 1 or a negative length, and a Nothing result becomes "". Example:
        ' q_StrMid("abcdef", 0, 2) runs as Mid("abcdef", 1, 2) and gives "ab".
        Return If(Mid(q, Math.Max(nStt, 1), Math.Max(nLen, 0)), "")
    End Function

    Public Function q_Mid(ByVal q As String, ByVal nStt As Integer, ByVal nLen As Integer) As String
        Return q_StrMid(q, nStt, nLen, 0)
    End Function

    'MidB（Shift_JIS バイト単位）
    Public Function q_MidB(ByVal q As String, ByVal nStt As Integer, ByVal nLen As Integer) As String
        ' Positions here are 1-based Shift_JIS byte positions: full-width characters take 2 bytes,
        ' half-width 1. Example: "aあb" encodes to 4 bytes, and q_MidB(q, 2, 2) returns bytes 2 and
        ' 3, which decode to "あ".
        Dim oEnc As Encoding = Encoding.GetEncoding("shift_jis")
        Dim bBuf() As Byte = oEnc.GetBytes(If(q, ""))
        ' A start outside 1..byte count, or a length of zero or less, returns "" instead of
        ' throwing.
        If nStt < 1 OrElse nStt > bBuf.Length OrElse nLen <= 0 Then Return ""
        ' The length is cut to the bytes left from nStt, so asking for 4 bytes from start 3 of a
        ' 4-byte buffer reads only 2. A range that splits a double-byte character does not decode
        ' back to that character.
        Return oEnc.GetString(bBuf, nStt - 1, Math.Min(nLen, bBuf.Length - nStt + 1))
    End Function

    'LenB（Shift_JIS バイト数：全角2・半角1）
    Public Function n_LenB(ByVal q As String) As Integer
        ' Counts Shift_JIS bytes, so "aあ" gives 3; b_WebUpx uses this to compare the widths of
        ' version strings.
        Return Encoding.GetEncoding("shift_jis").GetByteCount(If(q, ""))
    End Function

    Public Function q_StrLen(ByVal q As String, ByVal nLen As Integer) As String
        Return q_StrLft(q, nLen, 0)
    End Function

    '文字→数値（数値でなければ0、例外なし）
    Public Function n_Cchg(ByVal q As String) As Integer
        Dim n As Integer = 0
        ' NumberStyles.Number with the invariant culture accepts a sign, surrounding spaces,
        ' thousands commas and a decimal point, so "1,234" gives 1234. A value with a non-zero
        ' fraction such as "12.5", text that is not a number, or a value out of Integer range
        ' makes TryParse fail and store 0.
        Integer.TryParse(q, NumberStyles.Number, CultureInfo.InvariantCulture, n)
        Return n
    End Function

    Public Function j_Cchg(ByVal q As String) As Decimal
        Dim j As Decimal = 0
        ' Same parsing rules as n_Cchg, but the fraction is kept, so "1,234.5" gives 1234.5.
        Decimal.TryParse(q, NumberStyles.Number, CultureInfo.InvariantCulture, j)
        Return j
    End Function

    Public Function m_Cchg(ByVal q As String) As Long
        Dim m As Long = 0
        ' Long version of n_Cchg, for values beyond Integer range.
        Long.TryParse(q, NumberStyles.Number, CultureInfo.InvariantCulture, m)
        Return m
    End Function

    '配列上限（Nothing・エラー時 -1）
    Public Function n_Ubound1(ByVal oAry As Array, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Integer
        Try
            ' An empty array has upper bound -1, the same value returned on error such as a
            ' Nothing argument. Only nRetErr and qRetErr, taken from Err inside the Catch, tell
            ' the two cases apart.
            Return oAry.GetUpperBound(0)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Return -1
        End Try
    End Function

    'クリップボード文字列を行配列へ（1..n、改行 CrLf/Lf/Cr、末尾改行は行を増やさない）
    Public Sub a_ClpAryRow(ByVal qClp As String, ByRef nRetRowS As Integer, ByRef qRetRowA() As String)
        ' CrLf is replaced first so that it does not count as two breaks. Lone CR and lone LF are
        ' then normalised too, so all three break styles split alike.
        Dim qBuf As String = Replace(Replace(If(qClp, ""), vbCrLf, vbLf), vbCr, vbLf)
        Dim qRow() As String = Split(qBuf, vbLf)
        nRetRowS = qRow.Length
        ' A trailing break would leave an empty last element, so it is not counted. Text
        ' "a"+CrLf+"b"+CrLf splits into "a", "b", "" and gives 2 rows. An empty input splits into
        ' one empty element and gives 0 rows.
        If qBuf = "" OrElse qBuf.EndsWith(vbLf) Then nRetRowS -= 1
        ' Rows are 1-based, and the array is sized two slots past the count. With 2 rows, indices
        ' 1 and 2 hold data while 0 and 3 stay Nothing.
        ReDim qRetRowA(nRetRowS + 1)
        For n As Integer = 1 To nRetRowS
            qRetRowA(n) = qRow(n - 1)
        Next
    End Sub

    Public Sub a_DivRGB(ByVal oClr As Color, ByRef nRetR As Integer, ByRef nRetG As Integer, ByRef nRetB As Integer)
        nRetR = oClr.R
        nRetG = oClr.G
        nRetB = oClr.B
    End Sub

    '日付文字列（nDte：-1=本日 / yyyymmdd、nFmt 11 = yyyy/MM/dd、不正・0 は ""）
    Public Function q_Dte(ByVal nDte As Integer, ByVal bDmy As Boolean, ByVal nFmt As Integer) As String
        Try
            ' The yyyymmdd value is split arithmetically: nDte \ 10000 is the year, (nDte \ 100)
            ' Mod 100 the month and nDte Mod 100 the day. A value that forms no valid date, such
            ' as 0 giving year 0, makes the Date constructor throw and the result is "". The value
            ' -1 means today.
            Dim dDte As Date = If(nDte = -1, Today, New Date(nDte \ 10000, (nDte \ 100) Mod 100, nDte Mod 100))
            ' The invariant culture keeps "/" as the separator whatever the user's regional date
            ' settings are.
            Return dDte.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    '現在時刻 HH:mm:ss（nTme は -1 のみ使用）
    Public Function q_Tme(ByVal nTme As Integer) As String
        Return Now.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    '日付数値 yyyymmdd（"now"=本日、日付でなければ 0）
    Public Function n_Dte(ByVal qDte As String) As Integer
        Dim dDte As Date = Now
        ' The literal "now" skips parsing. Any other text goes through Date.TryParse with the
        ' current culture, and text that is not a date returns 0.
        If qDte <> "now" AndAlso Not Date.TryParse(qDte, dDte) Then Return 0
        ' An 8-digit yyyyMMdd value fits in Integer.
        Return CInt(dDte.ToString("yyyyMMdd", CultureInfo.InvariantCulture))
    End Function

    '時刻数値 HHmmss（"now" のみ使用）
    Public Function n_Tme(ByVal qTme As String) As Integer
        ' As a number, leading zeros are lost, so 09:05:07 becomes 90507 and times before ten
        ' o'clock have at most 5 digits.
        Return CInt(Now.ToString("HHmmss", CultureInfo.InvariantCulture))
    End Function

#End Region

#Region "パス・フォルダ"

    '実行ファイルのフォルダ（bYen=True：末尾区切り付き）
    Public Function q_AppPth(ByVal bYen As Boolean) As String
        ' DirectoryPath is the folder of the running assembly without a trailing separator, so
        ' bYen adds one through q_AddYen.
        Dim qPth As String = My.Application.Info.DirectoryPath
        Return If(bYen, q_AddYen(qPth), qPth)
    End Function

    '末尾に区切り文字を付加（"" はそのまま）
    Public Function q_AddYen(ByVal qPth As String) As String
        ' A path that already ends in either slash style is returned unchanged, and Nothing
        ' becomes "".
        If String.IsNullOrEmpty(qPth) OrElse qPth.EndsWith("\") OrElse qPth.EndsWith("/") Then Return If(qPth, "")
        Return qPth & Path.DirectorySeparatorChar
    End Function

    '一時フォルダ削除（中身ごと、エラーは無視）
    Public Sub a_DelTmp(ByVal qFol As String)
        ' b_FolDel's result is discarded, so the caller is not told whether the folder was
        ' removed.
        b0Dmy = b_FolDel(qFol)
    End Sub

    'フォルダを削除して空で作り直す（エラーは無視）
    Public Sub a_FolDelMak(ByVal qFol As String)
        b0Dmy = b_FolDel(qFol)
        ' Delete then create leaves an empty folder; both results are discarded, so the caller
        ' gets no signal if either step fails.
        b0Dmy = CreateFolder(qFol)
    End Sub

    'フォルダと配下すべての属性を標準にする
    Public Sub a_FilAtrNor(ByVal oDir As DirectoryInfo)
        ' Setting Normal clears ReadOnly, Hidden and System, which can make later deletes or
        ' overwrites fail. The folder itself is reset first, then every file and subfolder found
        ' recursively.
        oDir.Attributes = FileAttributes.Normal
        For Each oFil As FileInfo In oDir.GetFiles("*", SearchOption.AllDirectories)
            oFil.Attributes = FileAttributes.Normal
        Next
        For Each oSub As DirectoryInfo In oDir.GetDirectories("*", SearchOption.AllDirectories)
            oSub.Attributes = FileAttributes.Normal
        Next
    End Sub

    'フォルダ参照（キャンセル時 ""）
    Public Function q_FolRef(ByVal qMsg As String, ByVal qFol As String, ByVal bNew As Boolean) As String
        ' Using disposes the dialog both on the OK return and on the fall-through; SelectedPath
        ' sets the folder the dialog opens at.
        Using oDlg As New FolderBrowserDialog
            oDlg.Description = qMsg
            oDlg.SelectedPath = qFol
            oDlg.ShowNewFolderButton = bNew
            If oDlg.ShowDialog() = DialogResult.OK Then Return oDlg.SelectedPath
        End Using
        ' Cancelling or closing the dialog returns an empty string.
        Return ""
    End Function

#End Region

#Region "フォーム"

    'ロード時に画面外へ（a_FrmCtr か位置設定で戻る）
    Public Sub a_FrmHid(ByVal oFrm As Form, ByVal bHid As Boolean)
        If Not bHid Then Exit Sub
        ' Manual start position is required; with the other settings the form ignores the Location
        ' set here when it is shown.
        oFrm.StartPosition = FormStartPosition.Manual
        ' The form is placed 100 pixels past the bottom-right corner of the combined screens, so
        ' it stays out of view on every monitor until a_FrmCtr or another position call moves it
        ' back.
        oFrm.Location = New Point(SystemInformation.VirtualScreen.Right + 100, SystemInformation.VirtualScreen.Bottom + 100)
    End Sub

    '画面（作業領域）中央へ
    Public Sub a_FrmCtr(ByVal oFrm As Form, ByVal bPrt As Boolean)
        Dim oScr As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Centres the form in the primary screen's working area, which excludes the taskbar;
        ' integer division rounds down. Example: a 1920×1040 area at 0,0 and an 800×600 form give
        ' 560,220.
        oFrm.Location = New Point(oScr.Left + (oScr.Width - oFrm.Width) \ 2, oScr.Top + (oScr.Height - oFrm.Height) \ 2)
    End Sub

    Public Sub a_TolTip(ByVal oCtl As Control, ByVal qTip As String, ByVal nDly As Integer, ByVal nPop As Integer)
        ' InitialDelay and AutoPopDelay are in milliseconds.
        Dim oTip As New ToolTip With {.InitialDelay = nDly, .AutoPopDelay = nPop}
        oTip.SetToolTip(oCtl, qTip)     'コントロールのイベントが参照を保持
    End Sub

    'フォーカス時に全選択（反転）
    Public Sub a_TxtRev(ByVal oTxt As TextBox)
        ' BeginInvoke queues SelectAll to run after the current focus or mouse message finishes.
        ' Called directly from that handler, the selection would be undone by the click placing
        ' the caret.
        oTxt.BeginInvoke(New MethodInvoker(AddressOf oTxt.SelectAll))
    End Sub

    '［F2］で選択解除・末尾へ
    Public Sub a_TxtF02(ByVal oTxt As TextBox, ByVal e As KeyEventArgs)
        If e.KeyCode <> Keys.F2 Then Exit Sub
        ' Moves the caret to the end with nothing selected; e.Handled keeps F2 from reaching the
        ' control's other key handling.
        oTxt.SelectionStart = oTxt.TextLength
        oTxt.SelectionLength = 0
        e.Handled = True
    End Sub

    '隠しバージョン表示
    Public Sub a_HidVer(ByVal qAppNme As String, ByVal qVer As String)
        q0Msg = qAppNme & vbCrLf & vbCrLf & "バージョン：" & qVer
        q0Ttl = "■ バージョン情報 ■"
        ' Display only; the button the user presses is discarded into n0Dmy.
        n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 30, True)
    End Sub

    '有効期限が nDay 日以内なら予告（期限切れ・0 は何もしない）
    Public Sub a_LmtDsp(ByVal nLmt As Integer, ByVal nDay As Integer)
        Dim nRst As Integer
        Try
            ' Days from today to the yyyymmdd limit. A limit of 0, or any value that is not a
            ' valid date, throws in the Date constructor and nothing is shown.
            nRst = (New Date(nLmt \ 10000, (nLmt \ 100) Mod 100, nLmt Mod 100) - Today).Days
        Catch ex As Exception
            Exit Sub
        End Try
        ' The notice shows only when 0 ≤ remaining ≤ nDay. With nDay = 7, a limit 5 days away
        ' shows "残り5日", while one 10 days away or already past shows nothing; 0 means the limit is
        ' today.
        If nRst < 0 OrElse nRst > nDay Then Exit Sub
        q0Msg = "有効期限が近づいています（残り" & nRst.ToString & "日）。" & vbCrLf & vbCrLf & "有効期限：" & q_Dte(nLmt, False, 11)
        q0Ttl = "■ 有効期限 ■"
        n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
    End Sub

    Public Sub a_DoEvents()
        ' Processes pending window messages so the UI can repaint during long work on the UI
        ' thread; event handlers may run re-entrantly inside this call.
        Application.DoEvents()
    End Sub

    Public Sub a_Sleep(ByVal sSec As Single)
        ' Seconds become milliseconds, so 0.5 sleeps 500 ms, and zero or less returns at once. The
        ' calling thread is blocked, including the UI when called from it.
        If sSec > 0 Then Threading.Thread.Sleep(CInt(sSec * 1000))
    End Sub

#End Region

#Region "暗号化（ファイル・レジストリ保存用）"

    ''' <summary>
    ''' Key text mixed into the XOR stream of a_PwdXor; changing it means values already saved by
    ''' q_PwdEnc no longer decode.
    ''' </summary>
    Private Const z0PwdKey As String = "smb1-NumberWatch-Key"

    '保存用の可逆変換：UTF-8 + 検査値4バイト → 鍵でXOR → Base64（nKnd 1/2 で鍵が変わる）
    '   bRetErr：True＝失敗（戻り値 ""）。"" は "" のまま。
    Public Function q_PwdEnc(ByVal nKnd As Integer, ByVal qSrc As String, Optional ByRef bRetErr As Boolean = False) As String
        ' Only modes 1 and 2 are accepted; any other mode sets bRetErr and returns "". An empty or
        ' Nothing source also returns "" but with bRetErr False, so an empty result alone does not
        ' mean failure.
        bRetErr = (nKnd <> 1 AndAlso nKnd <> 2)
        If bRetErr OrElse String.IsNullOrEmpty(qSrc) Then Return ""
        Try
            Dim bTxt() As Byte = Encoding.UTF8.GetBytes(qSrc)
            ' The buffer holds the UTF-8 text plus four trailing check bytes; an upper bound of
            ' Length+3 gives Length+4 elements. Example: "ab" gives 6 bytes, which Base64 renders
            ' as 8 characters.
            Dim bBuf(bTxt.Length + 3) As Byte
            bTxt.CopyTo(bBuf, 0)
            ' The check value is computed over the plain text bytes before the XOR, which is why
            ' q_PwdDec must undo the XOR before recomputing it.
            Dim mSum As Long = m_PwdSum(nKnd, bBuf, bTxt.Length)
            For n As Integer = 0 To 3
                ' The check value is stored low byte first: byte Length+n holds bits 8n to 8n+7 of
                ' the 32-bit value.
                bBuf(bTxt.Length + n) = CByte((mSum >> (8 * n)) And &HFF)
            Next
            ' The XOR also covers the check bytes, so they do not appear as plain values in the
            ' Base64 output.
            a_PwdXor(nKnd, bBuf)
            Return Convert.ToBase64String(bBuf)
        Catch ex As Exception
            bRetErr = True
            Return ""
        End Try
    End Function

    'q_PwdEnc の逆。作っていない文字列・別モードは bRetErr = True で ""。
    Public Function q_PwdDec(ByVal nKnd As Integer, ByVal qSrc As String, Optional ByRef bRetErr As Boolean = False) As String
        bRetErr = (nKnd <> 1 AndAlso nKnd <> 2)
        If bRetErr OrElse String.IsNullOrEmpty(qSrc) Then Return ""
        Try
            ' Text that is not valid Base64 throws here and ends in the Catch, giving "" with
            ' bRetErr True.
            Dim bBuf() As Byte = Convert.FromBase64String(qSrc)
            Dim nLen As Integer = bBuf.Length - 4
            ' At least one text byte is required besides the four check bytes; shorter input is
            ' rejected the same way.
            If nLen < 1 Then Throw New FormatException()
            ' XOR is its own inverse, so the same stream with the same mode restores the buffer
            ' that q_PwdEnc built.
            a_PwdXor(nKnd, bBuf)
            ' A different mode changes both the XOR stream and the check seed, so the recomputed
            ' value fails to match the stored bytes and the input is rejected.
            Dim mSum As Long = m_PwdSum(nKnd, bBuf, nLen)
            For n As Integer = 0 To 3
                If bBuf(nLen + n) <> CByte((mSum >> (8 * n)) And &HFF) Then Throw New FormatException()
            Next
            ' The strict UTF8Encoding throws on invalid byte sequences instead of substituting
            ' characters, which is one more way a damaged value ends as "".
            Return New UTF8Encoding(False, True).GetString(bBuf, 0, nLen)
        Catch ex As Exception
            bRetErr = True
            Return ""
        End Try
    End Function

    Private Sub a_PwdXor(ByVal nKnd As Integer, ByVal bBuf() As Byte)
        For n As Integer = 0 To bBuf.Length - 1
            ' Each byte is XORed with the key character at n modulo key length, plus 7n, plus 31
            ' per mode, keeping the low 8 bits. For mode 2 at n = 3 that is the key character code
            ' + 21 + 62, masked with &HFF.
            bBuf(n) = bBuf(n) Xor CByte((AscW(z0PwdKey(n Mod z0PwdKey.Length)) + n * 7 + nKnd * 31) And &HFF)
        Next
    End Sub

    '検査値（FNV-1a 32bit、モード込み）
    Private Function m_PwdSum(ByVal nKnd As Integer, ByVal bBuf() As Byte, ByVal nLen As Integer) As Long
        ' The seed is the 32-bit offset basis XORed with the mode, so modes 1 and 2 give different
        ' check values for the same text.
        Dim mSum As Long = 2166136261L Xor nKnd
        For n As Integer = 0 To nLen - 1
            ' Long arithmetic avoids overflow. The running value stays below 2^32 and the
            ' multiplier below 2^25, so the product stays below 2^57 before the mask cuts it back
            ' to 32 bits.
            mSum = ((mSum Xor bBuf(n)) * 16777619L) And &HFFFFFFFFL
        Next
        Return mSum
    End Function

#End Region

#Region "レジストリ"

    'VB の設定領域（HKCU\Software\VB and VBA Program Settings\qApp\qSec の qKey）
    '   nKnd 1＝読込（無い・エラー時は qVal = ""）、2＝書込
    Public Function b_Reg(ByVal nKnd As Integer, ByVal qApp As String, ByVal qSec As String, ByVal qKey As String, ByRef qVal As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Try
            Select Case nKnd
                Case 1
                    ' Cleared first, so a failing GetSetting leaves an empty value rather than the
                    ' caller's input.
                    qVal = ""
                    ' The default "" is returned when the key or section does not exist.
                    qVal = GetSetting(qApp, qSec, qKey, "")
                Case 2
                    ' SaveSetting creates the section and key when they are missing.
                    SaveSetting(qApp, qSec, qKey, qVal)
                Case Else
                    ' Any other nKnd returns False without setting nRetErr or qRetErr.
                    Return False
            End Select
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Return False
        End Try
        Return True
    End Function

    'セクション削除（qKey = "アプリ\セクション"、無い場合も True）
    Public Function b_RegDel(ByVal qKey As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        ' qKey is split at the first backslash: the text before it is the application name and the
        ' rest is the section, so "App\Sec" deletes section "Sec" of "App".
        Dim nPos As Integer = InStr(qKey, "\")
        Try
            ' DeleteSetting raises ArgumentException when the section does not exist; that case
            ' counts as success.
            DeleteSetting(Left(qKey, nPos - 1), Mid(qKey, nPos + 1))
        Catch ex As ArgumentException
            '既に無い
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Return False
        End Try
        Return True
    End Function

    '当日使用回数：保存日付が本日なら +1、違えば本日・1 から（すぐ書き戻す）
    Public Sub a_UseDte(ByVal qAppId As String, ByVal qSec As String, ByVal qKeyDte As String, ByVal qKeyCnt As String, ByRef qRetDte As String, ByRef nRetCnt As Integer)
        ' Reads the stored date and count, compares the date with today's yyyy/MM/dd text, and
        ' writes both back at once so the next call on the same day sees the new count. Both
        ' values are kept in q_PwdEnc mode 2. A missing, altered or differently encoded value
        ' decodes to "", which differs from today's text, so the count restarts at 1. Example: a
        ' stored date of today with count 4 gives 5, and yesterday's date gives 1.
        Dim qDte As String = "", qCnt As String = ""
        b0Dmy = b_Reg(1, qAppId, qSec, qKeyDte, qDte)
        b0Dmy = b_Reg(1, qAppId, qSec, qKeyCnt, qCnt)
        qRetDte = q_Dte(-1, False, 11)
        nRetCnt = If(q_PwdDec(2, qDte) = qRetDte, n_Cchg(q_PwdDec(2, qCnt)) + 1, 1)
        b0Dmy = b_Reg(2, qAppId, qSec, qKeyDte, q_PwdEnc(2, qRetDte))
        b0Dmy = b_Reg(2, qAppId, qSec, qKeyCnt, q_PwdEnc(2, nRetCnt.ToString))
    End Sub

#End Region

#Region "システム・ネットワーク"

    'MACアドレス（稼働中・ループバック以外の最初のもの、区切りなし）。無ければ ""。
    Public Function q_MacAdr() As String
        Try
            ' Interfaces are taken in the framework's enumeration order. The first one that is up,
            ' is not loopback and has a non-empty address wins; the address is returned as hex
            ' digits with no separators.
            For Each oNic As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                If oNic.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up AndAlso
                   oNic.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback AndAlso
                   oNic.GetPhysicalAddress().ToString() <> "" Then Return oNic.GetPhysicalAddress().ToString()
            Next
        Catch ex As Exception
        End Try
        ' Any exception during enumeration is swallowed and "" is returned, the same as when no
        ' interface qualifies.
        Return ""
    End Function

    '-------------------------------------------------------------------------------
    '　機能：WebFTPファイル一覧取得処理（改行区切り）
    '　引数：bDtl  - False:ファイル名のみ  True:詳細
    '　　　：nEnc  - エンコード（1:シフトJIS 2:UTF-8）
    '-------------------------------------------------------------------------------
    Public Function b_WebFtpClp(ByVal qSvr As String, ByVal qLgi As String, ByVal qPwd As String, ByVal bDtl As Boolean, ByVal nEnc As Integer, ByRef qRetClp As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        qRetClp = ""
        Try
            ' The trailing slash makes the URI name a directory, so the request lists its
            ' contents.
            If q_StrRit(qSvr, 1, 0) <> "/" Then qSvr &= "/"   '末尾スラッシュ追加
            Dim oReq As Net.FtpWebRequest = CType(Net.WebRequest.Create(New Uri(qSvr)), Net.FtpWebRequest)
            oReq.Credentials = New Net.NetworkCredential(qLgi, qPwd)
            ' ListDirectory returns bare names one per line, while ListDirectoryDetails returns
            ' the server's full listing lines, whose layout depends on the server.
            oReq.Method = If(bDtl, Net.WebRequestMethods.Ftp.ListDirectoryDetails, Net.WebRequestMethods.Ftp.ListDirectory)
            ' nEnc 2 decodes as UTF-8 and any other value as Shift_JIS; the response and the
            ' reader are both disposed when the block ends.
            Using oRes As Net.WebResponse = oReq.GetResponse(), oRdr As New StreamReader(oRes.GetResponseStream(), Encoding.GetEncoding(If(nEnc = 2, "utf-8", "shift_jis")))
                ' The whole listing comes back as one string with the server's line breaks, which
                ' a_ClpAryRow or b_WebFtpExi later split into rows.
                qRetClp = oRdr.ReadToEnd()
            End Using
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Return False
        End Try
        Return True
    End Function

    '-------------------------------------------------------------------------------
    '　機能：修正版更新（True＝更新を始めたので呼び出し元は終了する）
    '　引数：qUrl+qUpxFil - 管理ファイル（1行目＝版、2行目以降＝ファイル、1つ目を起動）
    '　　　：qAppVer      - 現在の版（同じ桁数で文字比較）
    '　　　：qAftFil      - 更新されるファイル名、qSftDph - ソフト名、qSftAka - 追記文
    '　　　：bZip         - True:更新前に確認する（False＝確認済み）
    '　新版なし・通信失敗は何も表示せず False。
    '-------------------------------------------------------------------------------
    Public Function b_Upx3(ByVal qUrl As String, ByVal qUpxFil As String, ByVal qAppVer As String, ByVal qAftFil As String, ByVal qSftDph As String, ByVal qSftAka As String, ByVal bZip As Boolean) As Boolean
        ' Fixed folder that receives the update files, each saved under the name listed in the
        ' management file.
        Const qFolTmp As String = "C:/ProgramWaTmp/"
        Dim nFilS As Integer = 0
        Dim qFilA(0) As String
        Dim nErr As Integer = 0, qErr As String = ""

        ' b_WebUpx succeeds only for a strictly newer version of the same byte width; with no
        ' files listed there is nothing to run, so no prompt appears.
        If Not b_WebUpx(qUrl & qUpxFil, qAppVer, nFilS, qFilA) OrElse nFilS = 0 Then Return False
        If bZip Then
            q0Msg = qSftDph & " の修正版があります（" & qAftFil & "）。" & vbCrLf & vbCrLf & "今すぐ更新しますか？" & qSftAka
            q0Ttl = "■ 修正版 ■"
            ' Only an explicit Yes (1) goes ahead; No, Cancel, closing the box or the timeout keep
            ' the current version.
            If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 60, True) <> 1 Then Return False
        End If
        Try
            If Not CreateFolder(qFolTmp, nErr, qErr) Then Throw New IOException(qErr)
            For n As Integer = 1 To nFilS
                ' qFilA is 1-based, and each file's URL is the base URL plus its listed name. The
                ' first failed download stops the loop and is reported by the Catch.
                If Not b_WebHttpDwl(qUrl & qFilA(n), qFolTmp & qFilA(n), nErr, qErr) Then Throw New IOException(qErr)
            Next
            ' Only the first listed file is launched, by its full path.
            Process.Start(Path.GetFullPath(qFolTmp & qFilA(1)))
        Catch ex As Exception
            ' Download or launch failures are shown to the user and return False, unlike the
            ' silent False when there is no update or the version check fails.
            q0Msg = "修正版の更新中にエラーがありました。" & vbCrLf & vbCrLf & "エラー内容： " & ex.Message
            q0Ttl = "■ 修正版 ■"
            n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
            Return False
        End Try
        Return True
    End Function

#End Region

End Module
