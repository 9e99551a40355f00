' Gathers module-level helpers for files, folders, text files, images, mail and network drives
' that the rest of the program calls directly. Most of them wrap one library or runtime call in
' Try/Catch and report failure through a Boolean result plus optional ByRef error number and
' message taken from the Err object, leaving the caller to decide what to show. The array-based
' text routines share a 1-based layout in which element 0 is unused, so lines read by b_FilTxtIA
' can be written back by b_FilTxtOA with the same count. CheckDriveType and b_NetDrvOff are the
' only ones that show dialogs, and they write the shared message fields q0Msg and q0Ttl before
' doing so.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Management
Imports System.Net
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Partial Module AppFileHelpers

    ''' <summary>
    ''' Serves as both the starting capacity and the growth step of the line array in b_FilTxtIA, so
    ''' that array grows in blocks of this many lines.
    ''' </summary>
    Public Const z0Len10k As Integer = 10000    'サイズ： 10,000

    ''' <summary>
    ''' Read only by b_MailSend, through CBool, and only when a login user is given; an unset value
    ''' (Nothing) converts to False, so SSL stays off until other code assigns a true value.
    ''' </summary>
    Public b0EnableSsl As Object

    ''' <summary>
    ''' ファイル移動(ワイルド対応)
    ''' </summary>
    ''' <param name="qPth1">元ファイルのパス</param>
    ''' <param name="qFil1">元ファイル名（ワイルドカード可）</param>
    ''' <param name="qPth2">移動後のパス</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>取得情報（ True:正常, False:異常 ）</returns>
    ''' <remarks></remarks>
    Public Function MoveFilesWildcard(ByVal qPth1 As String, ByVal qFil1 As String, ByVal qPth2 As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        ' Each file that Directory.GetFiles matches in qPth1 is moved into qPth2 under its own
        ' name; the loop stops at the first failure, so files moved before it stay moved and the
        ' rest stay where they were. The result starts True and only the Catch turns it False.
        Dim bRet As Boolean = True                                 'Fun用
        Dim qFilNme As String = ""                          '操作するファイル名

        ' The destination is passed through q_AddYen once, before the loop, because its result is
        ' joined to each bare file name by plain string concatenation rather than Path.Combine.
        qPth2 = q_AddYen(qPth2)                     '移動後フォルダ

        Try
            ' The pattern follows Directory.GetFiles rules, e.g. '*.csv' picks up every .csv file
            ' directly in qPth1 but none in subfolders; a missing source folder throws and ends up
            ' in the Catch.
            For Each qFilSpc As String In Directory.GetFiles(qPth1, qFil1)
                qFilNme = Path.GetFileName(qFilSpc)                         'ファイル名取得
                ' File.Move does not overwrite, so a file of the same name already in the
                ' destination raises an exception and stops the remaining moves.
                System.IO.File.Move(qFilSpc, qPth2 & qFilNme)               '移動
            Next
        Catch ex As Exception
            ' Inside a Catch block the VB Err object mirrors the caught exception, so its Number
            ' and Description give the caller a classic error code and text; the other
            ' error-reporting functions in this module fill their ByRef outputs the same way.
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bRet = False
        End Try

        Return bRet

    End Function

    ''' <summary>
    ''' ファイル名の有効チェック
    ''' </summary>
    ''' <param name="qPthFil">ファイルパス</param>
    ''' <returns>判定値（True, False）</returns>
    ''' <remarks></remarks>
    Public Function IsValidPath(ByVal qPthFil As String) As Boolean
        ' Starts False, so only a non-blank path that gets through the whole character scan
        ' reaches the assignment to True.
        Dim bRet As Boolean = False

        ' Passing Nothing throws at Trim. Empty or blank-only input returns False.
        If qPthFil.Trim() <> "" Then
            Dim cInvalid As Char() = Path.GetInvalidPathChars()

            For Each cInv As Char In cInvalid
                ' InStr is 1-based and returns 0 when the character is absent, so any value above
                ' 0 means an invalid character was found; a path containing a tab, for instance,
                ' jumps to ENDRET and returns False.
                If InStr(qPthFil, cInv) > 0 Then
                    GoTo ENDRET
                End If
            Next
            bRet = True
        End If
ENDRET:
        Return bRet
    End Function

    ''' <summary>
    ''' ファイル名の有効チェック
    ''' </summary>
    ''' <param name="qFilNme">ファイル名</param>
    ''' <returns>判定値（True, False）</returns>
    ''' <remarks></remarks>
    Public Function HasValidFileName(ByVal qFilNme As String) As Boolean
        Dim bRet As Boolean = False

        ' Unlike IsValidPath this uses the stricter file-name set, which also rejects separators
        ' such as '\' and ':'; a full path therefore fails here even when IsValidPath accepts it.
        Dim cInvalid As Char() = Path.GetInvalidFileNameChars()

        ' IndexOfAny returns -1 when no listed character occurs, so an empty string counts as
        ' valid, while Nothing throws because no Try surrounds the call.
        If qFilNme.IndexOfAny(cInvalid) < 0 Then
            bRet = True
        End If

        Return bRet
    End Function

    ''' <summary>
    ''' ファイル名（ディレクトリ付与なし）の有効チェック
    ''' </summary>
    ''' <param name="qFilNme">ファイル名（ディレクトリなし）</param>
    ''' <returns>判定値（True, False）</returns>
    ''' <remarks>
    ''' 大文字・小文字の半角英数 ・ - ・ _ ・ . 以外は半角英数以外</remarks>
    Public Function IsAlphanumericFileName(ByVal qFilNme As String) As Boolean
        ' Starts False; only a name whose every character passes the Select Case reaches the
        ' assignment to True below the loop.
        Dim bRet As Boolean = False
        Dim nCnt As Integer = 0
        Dim nMax As Integer = qFilNme.Length

        ' Positions run from 1 because q_StrMid is called with 1-based positions here; for an
        ' empty name the loop body never runs and the function returns True.
        For nCnt = 1 To nMax
            ' The Case lines compare character codes: 48 to 57 digits, 65 to 90 and 97 to 122
            ' letters, 45, 46 and 95 the three allowed symbols. For 'ab_1.txt' every code matches;
            ' for 'a b' the space (32) falls to Case Else and the function returns False.
            Select Case Asc(q_StrMid(qFilNme, nCnt, 1, 0))
                Case 48 To 57 '半角数字
                Case 65 To 90 '半角英字（大文字）
                Case 97 To 122 '半角英字（小文字）
                Case 45, 46, 95 ' "-", ".", "_"
                Case Else
                    GoTo ENDRET
            End Select
        Next nCnt

        bRet = True

ENDRET:
        Return bRet
    End Function

    ''' <summary>
    ''' ファイル操作
    ''' </summary>
    ''' <param name="nKnd">１：コピー、２：移動、４：削除</param>
    ''' <param name="qPthFil1">元ファイル（パス込み）</param>
    ''' <param name="qPthFil2">操作後ファイル（パス込み）</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>取得情報（ True:正常, False:異常 ）</returns>
    ''' <remarks>無視する処理は含めない</remarks>
    Public Function ProcessFile(ByVal nKnd As Integer, ByVal qPthFil1 As String, ByVal qPthFil2 As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        ' Copy and move both overwrite an existing destination. An nKnd outside 1, 2 and 4 (3
        ' included) matches no case, does nothing and still returns True.
        Dim bOverWrite As Boolean = True
        Dim bRet As Boolean = True

        Try
            Select Case nKnd
                Case 1 'コピー
                    System.IO.File.Copy(qPthFil1, qPthFil2, bOverWrite)
                Case 2 '移動
                    ' A move is done as copy then delete, which lets it overwrite; the equality
                    ' check, a plain string comparison, keeps a same-path move from deleting the
                    ' only copy. If the delete fails after a successful copy, both files exist and
                    ' False is returned.
                    If qPthFil1 <> qPthFil2 Then
                        System.IO.File.Copy(qPthFil1, qPthFil2, bOverWrite)
                        System.IO.File.Delete(qPthFil1)
                    End If
                Case 4 '削除
                    System.IO.File.Delete(qPthFil1)
            End Select
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' ファイルを読み取り専用属性にする（属性に追加する）
    ''' </summary>
    ''' <param name="qPthFil">ファイルパス</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>判定値（True, False）</returns>
    ''' <remarks></remarks>
    Public Function b_FilRed(ByVal qPthFil As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = False

        Try
            ' Reads the current attributes first and ORs ReadOnly in, so flags such as Hidden or
            ' Archive already on the file are kept.
            Dim eAtr As FileAttributes = File.GetAttributes(qPthFil)

            eAtr = eAtr Or FileAttributes.ReadOnly
            System.IO.File.SetAttributes(qPthFil, eAtr)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            ' Jumping past the assignment leaves the result False; the success path falls through
            ' to set True.
            GoTo ENDRET
        End Try

        bRet = True
ENDRET:

        Return bRet

    End Function

    ''' <summary>
    ''' 1行ずつテキストファイル読み込み
    ''' </summary>
    ''' <param name="qPthFil">テキストファイルのパス</param>
    ''' <param name="nRetRowS">行数</param>
    ''' <param name="qRetTxt">内容　【戻り値】</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>取得情報（ True:正常, False:異常 ）</returns>
    ''' <remarks></remarks>
    Public Function b_FilTxtI(ByVal qPthFil As String, ByRef nRetRowS As Integer, ByRef qRetTxt As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True
        Dim nRowCnt As Integer = 0 '1 start
        Dim qTxt As String = ""

        ' A free file number is reserved before the Try so that the Catch can close the same
        ' number whether or not FileOpen succeeded.
        Dim nFN As Integer = FreeFile()

        Try
            'テキスト読込
            FileOpen(nFN, qPthFil, OpenMode.Input)
            ' Each line is counted and re-joined with CrLf, so the returned text ends with a line
            ' break after the last line even when the file does not; an empty file gives 0 rows
            ' and an empty string.
            Do While Not EOF(nFN)
                nRowCnt += 1
                qTxt = qTxt & LineInput(nFN) & CrLf
            Loop
            ' The outputs are assigned only after the file is closed, so on failure nRetRowS and
            ' qRetTxt keep whatever the caller passed in.
            FileClose(nFN)

            '行数（戻り値）
            nRetRowS = nRowCnt
            '内容（戻り値）
            qRetTxt = qTxt
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            FileClose(nFN)
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' テキストファイル情報取得（結果が１行目から配列へ）
    ''' </summary>
    ''' <param name="qPthFil">テキストファイルのパス</param>
    ''' <param name="nRetLinS">行数　【戻り値】</param>
    ''' <param name="qRetLinA">各行　【戻り値】</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>取得情報（True：成功、False：失敗）</returns>
    ''' <remarks>
    ''' 配列[0]は使わない。
    ''' </remarks>
    Public Function b_FilTxtIA(ByVal qPthFil As String, ByRef nRetLinS As Integer, ByRef qRetLinA() As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True
        Dim nCnt As Integer = 0
        Dim nFN As Integer = FreeFile()

        'テキスト読み込み
        nRetLinS = 0
        ' The count is reset and the array replaced before the Try, so even when the file cannot
        ' be opened the caller gets nRetLinS = 0 and a fresh array with upper bound 10,001.
        nCnt = z0Len10k
        ReDim qRetLinA(nCnt + 1)    '10,000行分を想定

        Try
            FileOpen(nFN, qPthFil, OpenMode.Input)
            Do While Not EOF(nFN)
                nRetLinS += 1
                ' Growth happens once the line number reaches the current block size, before the
                ' line is stored: the 10,000th line raises the capacity to 20,000 (upper bound
                ' 20,001), so the store never runs past the end.
                If nRetLinS >= nCnt Then
                    nCnt += z0Len10k
                    ReDim Preserve qRetLinA(nCnt + 1)    '10,000行分を追加
                End If
                qRetLinA(nRetLinS) = LineInput(nFN)             'テキスト読込
            Loop
            ' Trims the array to one slot past the last line, e.g. 3 lines leave upper bound 4
            ' with data in 1 to 3; an empty file leaves upper bound 1. Loops over the result go by
            ' nRetLinS, not by the array length.
            ReDim Preserve qRetLinA(nRetLinS + 1)               '読込行数末尾
            FileClose(nFN)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            FileClose(nFN)
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' 1行ずつのテキストファイル書き込み
    ''' </summary>
    ''' <param name="qPthFil">テキストファイルのパス</param>
    ''' <param name="bUpd">True:上書き、False:追記</param>
    ''' <param name="qTxt">追加する内容</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>取得情報（ True:正常, False:異常 ）</returns>
    ''' <remarks></remarks>
    Public Function b_FilTxtO(ByVal qPthFil As String, ByVal bUpd As Boolean, ByVal qTxt As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True
        Dim nFN As Integer = FreeFile()

        Try
            'テキスト書込み
            If bUpd = True Then
                ' Output mode creates or truncates the file and Append adds to its end, creating
                ' it if missing, so bUpd = True replaces the whole content with this single line.
                FileOpen(nFN, qPthFil, OpenMode.Output)
            Else
                FileOpen(nFN, qPthFil, OpenMode.Append)
            End If
            ' Line breaks inside qTxt are written unchanged, so one call can write several lines
            ' with a single terminator after the last.
            PrintLine(nFN, qTxt)
            'PrintLineだと末尾に vbCrLf が追加される
            FileClose(nFN)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' テキストファイルへ書き込み（配列の１行目から）
    ''' </summary>
    ''' <param name="qPthFil">テキストファイルのパス</param>
    ''' <param name="bUpd">上書き指定</param>
    ''' <param name="nLinS">行数</param>
    ''' <param name="qLinA">内容</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>True:OK, False:NG</returns>
    ''' <remarks></remarks>
    Public Function b_FilTxtOA(ByVal qPthFil As String, ByVal bUpd As Boolean, ByVal nLinS As Integer, ByRef qLinA() As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True
        Dim nCnt As Integer = 0
        Dim nFN As Integer = FreeFile()

        'テキスト書き込み
        Try
            If bUpd = True Then
                FileOpen(nFN, qPthFil, OpenMode.Output)
            Else
                FileOpen(nFN, qPthFil, OpenMode.Append)
            End If
            ' Writes elements 1 to nLinS, the layout b_FilTxtIA produces, so its array and count
            ' can be passed straight back; element 0 is never written, and nLinS = 0 with bUpd =
            ' True leaves an empty file. A count larger than the array's upper bound throws after
            ' the earlier lines are written.
            For nCnt = 1 To nLinS
                PrintLine(nFN, qLinA(nCnt))
            Next nCnt
            FileClose(nFN)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' フォルダコピー
    ''' </summary>
    ''' <param name="bOverWrite">上書き許可　※コピーフォルダ内の存在するファイルはクリアされない</param>
    ''' <param name="qFolOrg">コピー元フォルダ</param>
    ''' <param name="qFolCpy">コピー先フォルダ</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>取得情報（ True:正常, False:異常 ）</returns>
    ''' <remarks>
    ''' （フォルダが存在しない場合は、自動的に作成する）
    ''' </remarks>
    Public Function CopyFolder(ByVal bOverWrite As Boolean, ByVal qFolOrg As String, ByVal qFolCpy As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True

        Try
            ' CopyDirectory copies subfolders too and creates the destination if needed. With
            ' bOverWrite True, files of the same name in the destination are replaced; without it,
            ' the first clash raises an IOException, which the Catch turns into False.
            If bOverWrite = True Then
                My.Computer.FileSystem.CopyDirectory(qFolOrg, qFolCpy, True)
            Else
                My.Computer.FileSystem.CopyDirectory(qFolOrg, qFolCpy)
            End If
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' フォルダ削除
    ''' </summary>
    ''' <param name="qFol">フォルダ</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>取得情報（ True:正常, False:異常 ）</returns>
    ''' <remarks>
    ''' フォルダの属性を初期化してフォルダ削除
    ''' 属性が読み取り専用や隠しファイルの場合に実施
    ''' </remarks>
    Public Function b_FolDel(ByVal qFol As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True

        Try
            Dim di As New DirectoryInfo(qFol)               'フォルダの情報を取得
            a_FilAtrNor(di)                                 'フォルダの属性を標準にする（上位・下位フォルダ対応）
            ' Delete(True) removes the folder with all its contents and fails on read-only
            ' entries, so a_FilAtrNor runs on the same DirectoryInfo first; anything left
            ' read-only makes this throw and return False, as does a missing folder.
            di.Delete(True)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' フォルダ作成
    ''' </summary>
    ''' <param name="qFol">新しいフォルダパス</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>取得情報（ True:正常, False:異常 ）</returns>
    ''' <remarks>
    ''' （すでにフォルダが存在する場合は、なにもしない）
    ''' </remarks>
    Public Function CreateFolder(ByVal qFol As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True

        Try
            ' CreateDirectory also creates missing parent folders and does not fail when the
            ' folder exists, so True means the folder is present afterwards.
            My.Computer.FileSystem.CreateDirectory(qFol)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' 隠しフォルダを作成
    ''' </summary>
    ''' <param name="qFol">新しいフォルダパス</param>
    ''' <returns>取得情報（ True:正常, False:異常 ）</returns>
    ''' <remarks>
    ''' （すでにフォルダが存在する場合は、なにもしない）
    ''' </remarks>
    Public Function CreateHiddenFolder(ByVal qFol As String) As Boolean
        Dim bRet As Boolean = False

        'フォルダ作成
        Try
            ' Creation errors are swallowed, so the result depends only on the attribute step: an
            ' existing folder is simply hidden and True is returned, while a folder that could not
            ' be created makes the attribute access throw and return False.
            My.Computer.FileSystem.CreateDirectory(qFol)
        Catch ex As Exception

        End Try

        'フォルダを隠す
        Try
            Dim di As New DirectoryInfo(qFol)
            ' ORing Hidden keeps any other attributes the folder already has.
            di.Attributes = di.Attributes Or FileAttributes.Hidden
        Catch ex As Exception
            GoTo ENDRET
        End Try

        bRet = True
ENDRET:

        Return bRet

    End Function

    ''' <summary>
    ''' HDD・SSD確認
    ''' </summary>
    ''' <param name="qAppNme">アプリケーション名</param>
    ''' <returns>取得情報（True：正常、False：異常）</returns>
    ''' <remarks></remarks>
    Public Function CheckDriveType(ByVal qAppNme As String) As Boolean
        Dim bRet As Boolean = False

        Dim nErr As Integer = 0
        Dim qErr As String = ""
        Dim q_Media As String = ""
        ' The drive string comes from q_StrLft applied to q_AppPth(False) and goes to GetDriveInfo
        ' unchanged; only the media type is used afterwards, and the other outputs are collected
        ' and ignored.
        Dim q_AppDrv As String = q_StrLft(q_AppPth(False), 1, 0) '現在処理中のドライブ

        Dim bNet As Boolean = False
        Dim qFSys As String = ""
        Dim qVolNme As String = ""
        Dim nLenTtl As Long = 0
        Dim nLenAvl As Long = 0
        ' A failure of GetDriveInfo shows the system error dialog with its code and text and
        ' returns False without the media check.
        If Not GetDriveInfo(q_AppDrv, bNet, q_Media, qFSys, qVolNme, nLenTtl, nLenAvl, nErr, qErr) Then
            q0Msg = "システム確認中にエラーがありました。" & vbCrLf & vbCrLf _
                    & "エラー内容(" & nErr.ToString & ")： " & qErr & vbCrLf & vbCrLf _
                    & "お手数をおかけいたしますが、まずエラー対策をお願い申しあげます。"
            q0Ttl = "■ システムエラー ■"
            n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
            GoTo ENDRET
        End If

        ' Only the exact string "HDD" passes; any other media value, empty included, shows the
        ' start-up environment dialog naming qAppNme and returns False.
        If q_Media <> "HDD" Then
            q0Msg = "現在起動している" & qAppNme & "の起動環境は、正規の環境ではありません。" & vbCrLf & vbCrLf _
                    & "【正規の起動環境】・・・ハードディスク, SSD" & vbCrLf & vbCrLf _
                    & "インストールしている" & qAppNme & "の起動環境をご確認いただき、ご対応の程お願い申しあげます。"
            q0Ttl = "■ 起動環境エラー ■"
            n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
            GoTo ENDRET
        End If

        bRet = True
ENDRET:
        Return bRet
    End Function

    ''' <summary>
    ''' 画像形式変換
    ''' </summary>
    ''' <param name="nKndImg">画像種類（次のとおり）</param>
    ''' <param name="qImgOrg">変更前画像</param>
    ''' <param name="qImgChg">変更後画像</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>True:OK, False:NG</returns>
    ''' <remarks>
    ''' 処理Ｎｏ　画像形式
    '''       １　 bmp（ビットマップ）
    '''       ２　 emf
    '''       ３　 exif
    '''       ４　 gif
    '''       ５　 icon
    '''       ６　 jpeg
    '''       ７　 png
    '''       ８　 tiff
    '''       ９　 wmf
    ''' </remarks>
    Public Function b_ImgChgSiz(ByVal nKndImg As Integer, ByVal qImgOrg As String, ByVal qImgChg As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True
        Dim bmpImgOrg As Bitmap = Nothing

        Try
            ' The source is loaded into a Bitmap and re-encoded in the chosen format without
            ' changing its pixel size.
            bmpImgOrg = New Bitmap(qImgOrg)

            '形式を指定して保存
            Select Case nKndImg
                Case 2
                    bmpImgOrg.Save(qImgChg, ImageFormat.Emf)                                  '変換後のファイルの形式
                Case 3
                    bmpImgOrg.Save(qImgChg, ImageFormat.Exif)                                  '変換後のファイルの形式
                Case 4
                    bmpImgOrg.Save(qImgChg, ImageFormat.Gif)                                  '変換後のファイルの形式
                Case 5
                    bmpImgOrg.Save(qImgChg, ImageFormat.Icon)                                  '変換後のファイルの形式
                Case 6
                    bmpImgOrg.Save(qImgChg, ImageFormat.Jpeg)                                  '変換後のファイルの形式
                Case 7
                    bmpImgOrg.Save(qImgChg, ImageFormat.Png)                                  '変換後のファイルの形式
                Case 8
                    bmpImgOrg.Save(qImgChg, ImageFormat.Tiff)                                  '変換後のファイルの形式
                Case 9
                    bmpImgOrg.Save(qImgChg, ImageFormat.Wmf)                                  '変換後のファイルの形式
                ' Code 1 and every unlisted value, 0 or 10 for example, fall here and produce a
                ' BMP.
                Case Else
                    bmpImgOrg.Save(qImgChg, ImageFormat.Bmp)                                  '変換後のファイルの形式
            End Select

            bmpImgOrg.Dispose()
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            ' The Catch disposes only what was created, since a load failure leaves bmpImgOrg
            ' Nothing; the success path disposes it just above.
            If bmpImgOrg IsNot Nothing Then bmpImgOrg.Dispose()
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' 画像サイズ変更（縮小版）
    ''' </summary>
    ''' <param name="nKndImg">画像種類（下記のとおり）</param>
    ''' <param name="nKndSiz">サイズ指定種類（下記のとおり）</param>
    ''' <param name="sSizWid">幅</param>
    ''' <param name="sSizHei">高さ</param>
    ''' <param name="qImgOrg">変更前画像</param>
    ''' <param name="qImgChg">変更後画像</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>True:OK, False:NG</returns>
    ''' <remarks>
    ''' 処理Ｎｏ　画像形式
    '''       １　 bmp（ビットマップ）
    '''       ２　 emf
    '''       ３　 exif
    '''       ４　 gif
    '''       ５　 icon
    '''       ６　 jpeg
    '''       ７　 png
    '''       ８　 tiff
    '''       ９　 wmf
    ''' 処理Ｎｏ　サイズ指定種類
    '''       １　幅、高さの指定値
    '''       ２　幅、高さそれぞれの比率
    ''' </remarks>
    Public Function b_ImgChgThumbnail(ByVal nKndImg As Integer, ByVal nKndSiz As Integer, ByVal sSizWid As Single, ByVal sSizHei As Single, ByVal qImgOrg As String, ByVal qImgChg As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = True
        Dim nSizWid As Integer = 0
        Dim nSizHei As Integer = 0
        Dim bmpImgOrg As Bitmap = Nothing
        Dim oImgSiz As Image = Nothing

        Try
            bmpImgOrg = New Bitmap(qImgOrg)

            ' Mode 2 multiplies the source size by the two factors, e.g. 800×600 with 0.5 and 0.25
            ' gives 400×150; any other mode uses the two values as pixel sizes. CInt rounds half
            ' to even, so 801 × 0.5 = 400.5 becomes 400. Width and height are set independently,
            ' so the aspect ratio is kept only if the caller's values keep it.
            Select Case nKndSiz
                Case 2 '幅、高さそれぞれの比率
                    nSizWid = CInt(bmpImgOrg.Width * sSizWid)
                    nSizHei = CInt(bmpImgOrg.Height * sSizHei)
                Case Else '幅、高さの指定値
                    nSizWid = CInt(sSizWid)
                    nSizHei = CInt(sSizHei)
            End Select

            ' GetThumbnailImage takes an abort callback and its data; Nothing and IntPtr.Zero are
            ' passed because no callback is used.
            oImgSiz = bmpImgOrg.GetThumbnailImage(nSizWid, nSizHei, Nothing, IntPtr.Zero)

            'サイズ変更で保存
            Select Case nKndImg
                Case 2
                    oImgSiz.Save(qImgChg, ImageFormat.Emf)                                  '変換後のファイルの形式
                Case 3
                    oImgSiz.Save(qImgChg, ImageFormat.Exif)                                  '変換後のファイルの形式
                Case 4
                    oImgSiz.Save(qImgChg, ImageFormat.Gif)                                  '変換後のファイルの形式
                Case 5
                    oImgSiz.Save(qImgChg, ImageFormat.Icon)                                  '変換後のファイルの形式
                Case 6
                    oImgSiz.Save(qImgChg, ImageFormat.Jpeg)                                  '変換後のファイルの形式
                Case 7
                    oImgSiz.Save(qImgChg, ImageFormat.Png)                                  '変換後のファイルの形式
                Case 8
                    oImgSiz.Save(qImgChg, ImageFormat.Tiff)                                  '変換後のファイルの形式
                Case 9
                    oImgSiz.Save(qImgChg, ImageFormat.Wmf)                                  '変換後のファイルの形式
                Case Else
                    ' Format codes map as in b_ImgChgSiz, with 1 and unlisted values saving BMP.
                    oImgSiz.Save(qImgChg, ImageFormat.Bmp)                                  '変換後のファイルの形式
            End Select

            ' Both the source and the resized image are disposed here, and in the Catch only those
            ' that were created.
            bmpImgOrg.Dispose()
            oImgSiz.Dispose()
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            If bmpImgOrg IsNot Nothing Then bmpImgOrg.Dispose()
            If oImgSiz IsNot Nothing Then oImgSiz.Dispose()
            bRet = False
        End Try

        Return bRet
    End Function

    ''' <summary>
    ''' メールフォーマットチェック
    ''' </summary>
    ''' <param name="qAdr">メールアドレス</param>
    ''' <returns>True/False   True:正しい</returns>
    ''' <remarks>　メールフォーマットチェック   True 正しい </remarks>
    Public Function b_MailChk(ByVal qAdr As String) As Boolean
        Dim bRet As Boolean = False
        ' The pattern requires one or more letters, digits or . _ % + - before a single @, then
        ' letters, digits, dots or hyphens, a final dot and a 2 to 4 letter ending; IgnoreCase
        ' lets lower case match the A-Z classes. A '.jp' ending passes, a six-letter ending fails,
        ' and Nothing throws in Regex.IsMatch.
        Dim qPat As String = ""

        ' 半角の英大文字小文字・数字、ドット、ハイフン、プラス、アンダーバー
        ' @、ドメインは半角英のみの、メールアドレスの書式とします。
        qPat = "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$"

        ' 比較
        If System.Text.RegularExpressions.Regex.IsMatch(qAdr, qPat, System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            bRet = True
        End If

        Return bRet
    End Function

    ''' <summary>
    ''' メール送信
    ''' </summary>
    ''' <param name="qAdrToS">送信先メールアドレス（複数の場合は"qAdrTo,qAdrTo"形式）</param>
    ''' <param name="qNmeTo">送信先氏名</param>
    ''' <param name="qAdrCcS">CCメールアドレス（複数の場合は"qAdrCc,qAdrCc"形式）</param>
    ''' <param name="qAdrBccS">BCCメールアドレス（複数の場合は"qAdrBcc,qAdrBcc"形式）</param>
    ''' <param name="qAdrFrom">送信者メールアドレス</param>
    ''' <param name="qNmeFrom">送信者氏名</param>
    ''' <param name="qSubject">件名</param>
    ''' <param name="qBody">本文</param>
    ''' <param name="qSvrSmtp">送信側サーバー（SMTP）</param>
    ''' <param name="qSvrPrt">送信側サーバーポート番号</param>
    ''' <param name="qCreUsr">ログインユーザー ID</param>
    ''' <param name="qCrePwd">ログインパスワード</param>
    ''' <param name="nFilAddS">追加書類件数</param>
    ''' <param name="qFilAddA">追加書類</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>True:OK, False:NG</returns>
    ''' <remarks></remarks>
    Public Function b_MailSend(ByVal qAdrToS As String,
                               ByVal qNmeTo As String,
                               ByVal qAdrCcS As String,
                               ByVal qAdrBccS As String,
                               ByVal qAdrFrom As String,
                               ByVal qNmeFrom As String,
                               ByVal qSubject As String,
                               ByVal qBody As String,
                               ByVal qSvrSmtp As String,
                               ByVal qSvrPrt As String,
                               ByVal qCreUsr As String,
                               ByVal qCrePwd As String,
                               ByVal nFilAddS As Integer,
                               ByVal qFilAddA() As String,
                               Optional ByRef nRetErr As Integer = 0,
                               Optional ByRef qRetErr As String = "") As Boolean
        ' One MailMessage is built from the arguments and then sent through a new SmtpClient; any
        ' exception from address parsing, attachment loading or sending leaves the result False.
        Dim bRet As Boolean = True

        Dim nCnt As Integer = 0
        Dim qMailTo() As String
        Dim qMailCc() As String
        Dim qMailBcc() As String

        ' SMTPメール作成、メールセット
        '-----------------------------------------------------------------------------------
        Dim mail As New System.Net.Mail.MailMessage()                       'データ格納用
        Try
            With mail
                ' The body is encoded as iso-2022-jp and sent as plain text.
                .BodyEncoding = System.Text.Encoding.GetEncoding("iso-2022-jp")
                '
                ' System.Text.Encoding.GetEncoding("Shift JIS")    : 日本（JIS X 0201)
                ' System.Text.Encoding.GetEncoding("iso-2022-jp")  : 日本（JIS 第一水準文字)（3 バイト）
                ' System.Text.Encoding.GetEncoding("ISO-8859-1")   : 西ヨーロッパ
                ' System.Text.Encoding.GetEncoding("ks_c_5601-1987") : 韓国のハングル
                '
                .IsBodyHtml = False         'HTMLパス：False

                '送信先
                If qNmeTo = "" Then                 '送信先の名称無
                    ' Without a display name, qAdrToS is split on commas and each part becomes one
                    ' recipient, so two comma-separated addresses give two; parts are not trimmed,
                    ' so text around the commas reaches MailAddress as is.
                    If qAdrToS <> "" Then
                        qMailTo = qAdrToS.Split(CChar(","))
                        For nCnt = 0 To n_Ubound1(qMailTo, 0, "")
                            .To.Add(New System.Net.Mail.MailAddress(qMailTo(nCnt)))
                        Next nCnt
                    End If
                Else                                'Fun：送信先の名称有
                    ' With a display name the whole qAdrToS string becomes a single address, so a
                    ' comma list is not split in this branch.
                    .To.Add(New System.Net.Mail.MailAddress(qAdrToS, qNmeTo))
                End If

                '送信者
                .From = New System.Net.Mail.MailAddress(qAdrFrom, qNmeFrom)

                '送信先　CC
                If qAdrCcS <> "" Then
                    ' CC and BCC use the same comma split with no display names; empty strings add
                    ' no recipients.
                    qMailCc = qAdrCcS.Split(CChar(","))
                    For nCnt = 0 To n_Ubound1(qMailCc, 0, "")
                        .CC.Add(New System.Net.Mail.MailAddress(qMailCc(nCnt)))
                    Next nCnt
                End If

                '送信先　BCC
                If qAdrBccS <> "" Then
                    qMailBcc = qAdrBccS.Split(CChar(","))
                    For nCnt = 0 To n_Ubound1(qMailBcc, 0, "")
                        .Bcc.Add(New System.Net.Mail.MailAddress(qMailBcc(nCnt)))
                    Next nCnt
                End If

                '件名
                .Subject = qSubject

                '本文
                .Body = qBody

                'Fun:ファイル添付
                For nCnt = 1 To nFilAddS
                    ' Attachments are read from qFilAddA(1) to qFilAddA(nFilAddS), element 0
                    ' unused as with the module's other arrays; a missing file throws here, before
                    ' any connection is made.
                    .Attachments.Add(New System.Net.Mail.Attachment(qFilAddA(nCnt)))
                Next nCnt
            End With

            ' SMTPセットメールサーバに接続してから送る
            '-----------------------------------------------------------------------------------
            Dim sender As New System.Net.Mail.SmtpClient()

            sender.Host = qSvrSmtp
            ' An empty or "0" port selects 25; anything else goes through CInt, so a non-numeric
            ' port throws and returns False.
            Select Case qSvrPrt
                Case "", "0"
                    sender.Port = 25
                Case Else
                    sender.Port = CInt(qSvrPrt)
            End Select

            'Fun:タイムアウト時間(ミリ秒) 100秒
            sender.Timeout = 100000

            '認証情報、SSL通信
            If qCreUsr.TrimEnd() <> "" Then
                ' Credentials and SSL are set only for a non-blank user name; without one, the
                ' client sends unauthenticated with SSL at its default of off.
                sender.Credentials = New System.Net.NetworkCredential(qCreUsr, qCrePwd)
                sender.EnableSsl = CBool(b0EnableSsl)
            End If

            sender.Send(mail)                'サーバーへ送信

        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bRet = False
        End Try
        ' Disposing the message after the Try runs on both paths and also releases the attachment
        ' files opened above.
        mail.Dispose()

        Return bRet
    End Function

    ''' <summary>
    ''' General ユーザー確認
    ''' </summary>
    ''' <param name="qPthFil">インストールフォルダパス</param>
    ''' <param name="nRetErr">エラーコード　【戻り値】</param>
    ''' <param name="qRetErr">エラーメッセージ　【戻り値】</param>
    ''' <returns>True:OK, False:NG</returns>
    ''' <remarks></remarks>
    Public Function b_Microsft(ByRef qPthFil As String, Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = False
        Dim bMicrosft As Boolean = False

        ' The result is the flag b_Dir1 sets, used only when b_Dir1 itself returns True; otherwise
        ' False, with b_Dir1's error number and text passed through.
        If b_Dir1(qPthFil, bMicrosft, nRetErr, qRetErr) = True Then
            bRet = bMicrosft
        End If

        Return bRet
    End Function

    ''' <summary>
    ''' ネットワーク接続確認（True:接続中、False:未接続）
    ''' </summary>
    ''' <returns>対象判定（True：接続中、False：未接続）</returns>
    ''' <remarks></remarks>
    Public Function b_NetCom() As Boolean
        Dim bRet As Boolean = False
        Try
            ' GetIsNetworkAvailable reports whether any network interface is up, not whether a
            ' particular host is reachable; False or an exception skips the assignment to True.
            If NetworkInterface.GetIsNetworkAvailable = False Then
                GoTo ENDRET
            End If
        Catch ex As Exception
            GoTo ENDRET
        End Try

        bRet = True
ENDRET:
        Return bRet
    End Function

    ''' <summary>
    ''' ネットワークドライブの切断
    ''' </summary>
    ''' <param name="qLcl">ローカルのドライブ（指定時は末尾：）</param>
    ''' <param name="bMsg">メッセージ有無（True:有、False:無）</param>
    ''' <returns>結果（True:成功、False:失敗）</returns>
    ''' <remarks></remarks>
    Public Function b_NetDrvOff(ByVal qLcl As String, ByVal bMsg As Boolean) As Boolean
        Dim bRet As Boolean = False
        Dim bForce As Boolean = False
        Dim nWinApi As Integer = 0

        Try
            Do
                ' Each pass tries to cancel the connection for qLcl, first without force; the loop
                ' repeats only after the open-files case has set bForce to True.
                nWinApi = WNetCancelConnection(qLcl, bForce)             '非常に遅い！

                Select Case nWinApi
                    Case 0                                                  'ERROR_SUCCESS
                        Exit Do
                    ' With open files on the drive, the retry is forced silently when bMsg is
                    ' False, otherwise only if the user answers Yes; No returns False without
                    ' disconnecting.
                    Case 2401                                               'ERROR_OPEN_FILES
                        If bMsg = False Then                                'メッセージなし
                            bForce = True
                        Else                                                'メッセージあり
                            q0Msg = "ネットワークドライブ先で、開いているファイルがありますので、切断できません。" & vbCrLf & vbCrLf _
                                & "強制切断しますか？" & vbCrLf & vbCrLf _
                                & "（できれば、開いているファイルを先に閉じた後、強制切断してください）"
                            q0Ttl = "■ ネットワークドライブの切断 ■"
                            Dim nMsgRet As DialogResult
                            nMsgRet = MessageBox.Show(q0Msg, q0Ttl, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            Select Case nMsgRet
                                Case DialogResult.Yes                               '【Yes】
                                    bForce = True
                                Case Else
                                    GoTo ALLEND
                            End Select
                        End If
                    ' Any other code ends with False, showing the code first when bMsg is True; an
                    ' exception also returns False, and only code 0 reaches the assignment to
                    ' True.
                    Case Else
                        If bMsg = True Then
                            q0Msg = "ネットワークドライブの切断時にエラー（" & nWinApi.ToString() & "）が発生しました。"
                            q0Ttl = "■ ネットワークドライブの切断 ■"
                            MessageBox.Show(q0Msg, q0Ttl, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        GoTo ALLEND
                End Select
            Loop
        Catch ex As Exception
            GoTo ALLEND
        End Try

        bRet = True
ALLEND:
        Return bRet
    End Function

End Module
