' Shared helpers for the application: a single-instance guard built on a named mutex, conversion
' of checkbox-style strings to Boolean, and a fixed 99-row text table (ClipRows) that is loaded
' from and saved to a Shift-JIS file through ReadFileText and WriteFileText. Also offers open,
' save and font dialogs, file existence checks and wildcard listing, drive details, weekday names,
' and copy, move, delete and .bak backup of files. Nearly every routine returns True or False and,
' on an exception, hands back Err's number and description through the optional ByRef nRetErr and
' qRetErr. Module-level state shared between calls is ClipRows, OsVersionText and the q0Msg and
' q0Ttl pair.
Imports System.Text
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices

Partial Module AppFileHelpers

    ''' <summary>
    ''' The first value IsTrueString accepts as true; the match is on the exact string.
    ''' </summary>
    Public Const z0FlgTrue As String = "True"                                           '真
    ''' <summary>
    ''' Also the fixed line count SaveClipRows writes.
    ''' </summary>
    Public Const MaxClipRows As Integer = 99                                            '最大クラス数
    ''' <summary>
    ''' Never allocated in this module, so a caller must size it before LoadClipRows or SaveClipRows
    ''' runs. Rows are used from index 1 up to MaxClipRows and index 0 is never read or written, so
    ''' SaveClipRows needs an upper bound of at least 99.
    ''' </summary>
    Public ClipRows() As String                                                         'クラス格納用

    Public Const DefaultFontName As String = "ＭＳ Ｐゴシック"                          '体系フォント名
    Public Const DefaultFontSize As Single = 10.0F                                      '体系フォントサイズ
    ''' <summary>
    ''' Line terminator SaveClipRows puts after every row, including the last one.
    ''' </summary>
    Public Const CrLf As String = vbCrLf                                                '改行\r\n
    ''' <summary>
    ''' Starting size and growth step of the result array in b_Dir3.
    ''' </summary>
    Public Const z0Len01k As Integer = 1000                                             'ストリングバッファ値１k
    Public Const z0XusColNon As Integer = 12                                            '使用無し

#Region "String"

    ''' <summary>
    ''' ReadConfigValue overwrites this with each line it reads except the third, so after a read it
    ''' holds the last such line.
    ''' </summary>
    Public OsVersionText As String      '捨て
    ''' <summary>
    ''' b_AppOne fills this and q0Ttl just before its duplicate-start message box, so both keep the
    ''' text of the last message shown.
    ''' </summary>
    Public q0Msg As String              'メッセージ
    Public q0Ttl As String              'タイトル

#End Region

#Region "ばっち系"

    'ＭＶＣ系で使うプログラムをばっちするー

    Public Function b_AppOne(ByVal qFlw As String _
                                , ByVal qAppId As String _
                                , ByVal qAppNme As String _
                                , Optional bMsg As Boolean = True _
                                ) As Boolean
        '--------------------------------------------------------------------------------
        'アプリ多重起動防止
        '
        '   引数　：  qFlw      ＝   "stt"=開始     "trm"=終了
        '             qAppId    ＝   アプリケーションＩＤ（名前を入れてね）
        '             qAppNme   ＝   アプリケーション名
        '　　　　　　bMsg      ＝   メッセージ出力するかどうか True=する False=しない
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------

        Dim bSts As Boolean = False

        ' Any exception from creating or waiting on the mutex ends up with a False return, but an
        ' abandoned mutex, which the wait has taken over.
        Try

            ' A Static local is created only on the first call, so the mutex name comes from the
            ' first qAppId passed, and later calls reuse that mutex whatever qAppId they give. A
            ' named mutex can be seen by other processes, so a second process started with the
            ' same ID finds it already owned.
            Static _instanceMutex As New Mutex(False, qAppId)

            Select Case qFlw
                ' WaitOne(0) does not block: it takes ownership right away or returns False when
                ' another owner holds it. A mutex can be entered again by the thread that owns it,
                ' so a second "stt" from that same thread also returns True.
                Case "stt"  '起動開始時

                    'すでに起動していると戻り値がfalseになります。
                    If _instanceMutex.WaitOne(0, False) = False Then
                        bSts = False
                        If bMsg = True Then
                            q0Msg = qAppNme & " はすでに起動しています。"
                            q0Ttl = "■ " & qAppNme & " 多重起動 ■"
                            Call MessageBox.Show(q0Msg, q0Ttl, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Else
                        bSts = True
                    End If

                ' Any value other than "stt" releases the mutex, not only "trm".
                Case Else   '終了～

                    ' bSts is set before the release, so if ReleaseMutex throws (for example when
                    ' this thread does not own the mutex), the empty general Catch still lets True
                    ' be returned.
                    bSts = True     'ダイレクトにtrueとしておく。
                    Call _instanceMutex.ReleaseMutex()

            End Select

        Catch ex As AbandonedMutexException
            ' The owner before ended without releasing; the wait has taken ownership all the same.
            bSts = True
        Catch ex As Exception

        End Try
        Return bSts

    End Function

    ''' <summary>
    ''' Only an exact match with one of the listed spellings gives True. Every other value,
    ''' including Nothing and an empty string, gives False. For example "1" and "-1" are True, while
    ''' "0" and "False" are False.
    ''' </summary>
    Public Function IsTrueString(ByVal qBol As String) As Boolean
        '--------------------------------------------------------------------------------
        'チェックボックス真偽判定
        '
        '   引数　：  qBol    ＝    チェックボックス値
        '                             "True","√" → True
        '  戻り値：  True:チェック    False:チェックじゃない
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False

        Try

            Select Case qBol        '文字列、数値、トゥルーいろいろある
                Case z0FlgTrue, "true", "1", "-1", "Checked", "checked"
                    bSts = True
            End Select

        Catch ex As Exception
        End Try

        Return bSts

    End Function

    ''' <summary>
    ''' Checks that the file exists, reads all of it as one Shift-JIS string, splits it with
    ''' a_ClpAryRow into a row array and a row count, then copies rows 1 to count into ClipRows. A
    ''' missing file is not an error: it returns True with bRetExi False and ClipRows left
    ''' unchanged. Rows past the count read also keep their old values.
    ''' </summary>
    Public Function LoadClipRows(ByVal qPthFil As String _
                                , ByRef bRetExi As Boolean _
                                , Optional ByRef nRetErr As Integer = 0 _
                                , Optional ByRef qRetErr As String = "" _
                                ) As Boolean
        '--------------------------------------------------------------------------------
        '環境ファイルの取り込み
        '   （環境ファイルをクラスに格納）
        '
        '   引数　：  pthFil     ＝   対象パスファイル
        '             bRetExi    ＝   対象ファイルの有無（True＝有り　False＝無し）
        '             nRetErr    ＝   IOエラー時：エラーナンバー
        '             qRetErr    ＝   IOエラー時：エラー内容
        '     戻り値：   True:正常     False:異常
        '    注意事項：   ClipRows(nLinNum)となる要素参照は存在チェックしなけりゃだめよ。（初期化は無い）
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False
        Dim nLinNum As Integer = 0
        Dim nMaxLin As Integer = 0
        Dim qEnvBuf As String = ""
        Dim qClmAry(0) As String

        ''ファイルの有無を確認
        If b_Dir1(qPthFil, bRetExi, nRetErr, qRetErr) = False Then
            Return bSts
        Else
            If bRetExi = False Then
                bSts = True
                Return bSts
            End If
        End If

        ''ファイル内容を全部まとめて読み込む
        If ReadFileText(qPthFil, qEnvBuf, nRetErr, qRetErr) = False Then
            Return bSts
        End If

        ''環境クラス格納
        Call a_ClpAryRow(qEnvBuf, nMaxLin, qClmAry)

        If nMaxLin > MaxClipRows Then
            nMaxLin = MaxClipRows
        End If
        For nLinNum = 1 To nMaxLin
            ' There is no Try here, so this throws out of the function if ClipRows is Nothing or
            ' its upper bound is below nMaxLin.
            ClipRows(nLinNum) = qClmAry(nLinNum)
        Next nLinNum

        bSts = True
        Return bSts
    End Function

    ''' <summary>
    ''' Always writes exactly MaxClipRows lines, from ClipRows(1) to ClipRows(99), each followed by
    ''' CrLf, and this matches the 1-based rows LoadClipRows fills. An element that is Nothing adds
    ''' an empty line. There is no Try, so a ClipRows that is Nothing or too short throws to the
    ''' caller instead of returning False.
    ''' </summary>
    Public Function SaveClipRows(ByVal qPthFil As String _
                                , Optional ByRef nRetErr As Integer = 0 _
                                , Optional ByRef qRetErr As String = "" _
                                ) As Boolean
        '--------------------------------------------------------------------------------
        '環境ファイルの書き込み
        '   （環境クラス配列を，qPthFilに吐き出す）
        '
        '   引数　：  qPthFil    ＝   対象パスファイル
        '             nRetErr    ＝   IOエラー時：エラーナンバー
        '             qRetErr    ＝   IOエラー時：エラー内容
        '     戻り値：   True:正常     False:異常
        '    注意事項：   ClipRows各要素は初期化されているのか確認する用。
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False
        Dim nLinNum As Integer = 0
        Dim qEnvBuf As String = ""

        ''環境クラスからバッファ格納
        nLinNum = 1
        Do
            ' With all 99 rows empty, the buffer ends up as 99 CrLf pairs, 198 characters in
            ' total.
            qEnvBuf = qEnvBuf & ClipRows(nLinNum) & CrLf
            nLinNum = nLinNum + 1
        Loop Until nLinNum > MaxClipRows

        ''ファイル出力する
        If WriteFileText(qPthFil, qEnvBuf, nRetErr, qRetErr) = False Then
            Return bSts
        End If

        bSts = True
        Return bSts
    End Function


#End Region

#Region "共通系"

    ''' <summary>
    ''' Returns True only when SHGetFileInfo gives a non-zero result and Icon.FromHandle succeeds.
    ''' Both the zero-result branch and the Catch jump to ExitRtn, which skips the bSts = True line.
    ''' </summary>
    Public Function b_AppIco(ByVal qPthFil As String _
                        , ByVal bLarge As Boolean _
                        , ByRef oRetIco As Icon _
                        ) As Boolean
        '----------------------------------------------------------------------------------------------------
        '関連付けアイコン取得　①取得
        ' Const_SHGFI_Icon = 0x100
        ' Const_SHGFI_LargeIcon = 0x0
        ' Const_SHGFI_SmallIcon = 0x1
        '
        '   引数　：  qPthFil        対象のフォルダ、ファイルのパス
        '             bLarge         大アイコンフラグ 大の場合true  小の場合 False
        '             oRetIco        取得アイコンオブジェクト
        '
        '  戻り値：  True:正常     False:異常
        '----------------------------------------------------------------------------------------------------
        Dim bSts As Boolean = False
        Dim nIconType As Integer = 0
        Const SHGFI_Icon As Integer = &H100
        Const SHGFI_LargeIcon As Integer = &H0
        Const SHGFI_SmallIcon As Integer = &H1

        ' bLarge True gives a flag word of &H100; False gives &H101.
        Select Case bLarge
            Case True
                nIconType = SHGFI_LargeIcon
            Case Else
                nIconType = SHGFI_SmallIcon
        End Select


        'アイコン１件分取得
        Try

            Dim shfi As New SHFILEINFO()
            ' SHGFI_Icon (&H100) asks for an icon handle, and OR-ing &H0 or &H1 picks large or
            ' small. On a zero return oRetIco keeps whatever the caller passed in, and False is
            ' returned.
            If Not SHGetFileInfo(qPthFil, 0, shfi, Marshal.SizeOf(shfi), SHGFI_Icon Or nIconType).Equals(IntPtr.Zero) Then
                oRetIco = Icon.FromHandle(shfi.hIcon)
            Else
                GoTo ExitRtn
            End If

        Catch ex As Exception
            'エラー事
            GoTo ExitRtn
        End Try

        bSts = True
ExitRtn:
        Return bSts

    End Function

#End Region

#Region "早い話"


    ''' <summary>
    ''' The file path is q_AppPth(True) followed by qFilCst. A missing file returns True with
    ''' qRetCst left empty, so the caller has to tell "no file" from "empty value" by checking
    ''' qRetCst. Only an existence-check failure or an exception while reading returns False.
    ''' </summary>
    Public Function ReadConfigValue(ByVal qFilCst As String _
                        , ByRef qRetCst As String _
                        , Optional ByRef nRetErr As Integer = 0 _
                        , Optional ByRef qRetErr As String = "" _
                         ) As Boolean
        '--------------------------------------------------------------------------------
        '初期出力
        '
        '   引数　：  qFilCst               現在のカレントコスト
        '             qRetCst               コスト戻り先パス
        '             nRetErr               IOエラー時：エラーナンバー
        '             qRetErr               IOエラー時：エラー内容
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = True
        Dim nLinNum As Integer = 0
        Dim qPthFil As String = ""
        ' The file number is taken before the Try, so the Catch can close the same number when
        ' reading fails part way through.
        Dim nFilNum As Integer = FreeFile()
        Dim bExi As Boolean = False

        ' Cleared first so that a missing file, or a file with fewer than three lines, gives back
        ' an empty string instead of the caller's old value.
        qRetCst = ""        'とりまー

        Try

            qPthFil = q_AppPth(True) & qFilCst

            If b_Dir1(qPthFil, bExi, nRetErr, qRetErr) = False Then
                bSts = False
                Return bSts
            End If
            If bExi = False Then        'ファイル無し
                Return bSts
            End If
            FileOpen(nFilNum, qPthFil, OpenMode.Input)

            Do While EOF(nFilNum) = False
                nLinNum = nLinNum + 1
                If nLinNum = 3 Then
                    qRetCst = LineInput(nFilNum)
                    qRetCst = Mid(qRetCst, 2, Len(qRetCst) - 2)
                Else
                    OsVersionText = LineInput(nFilNum)
                End If
            Loop
            FileClose(nFilNum)

        Catch ex As Exception
            'IOエラー
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            FileClose(nFilNum)
            bSts = False

        End Try

        Return bSts

    End Function
    ''' <summary>
    ''' True when the path from q_AppPth(False) ends in "\bin\Debug" (10 characters, which matches
    ''' the length 10 passed in) or "\bin\Release" (12 characters). Any other ending gives False.
    ''' </summary>
    Public Function b_Dev() As Boolean
        '--------------------------------------------------------------------------------
        'デバッグフォルダから起動かどうか。
        '
        '   引数　：  なし
        '  戻り値：  True or False
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False
        Dim qPthApp As String = ""

        qPthApp = q_AppPth(False)

        If q_StrRit(qPthApp, 10, 0) = "\bin\" & "Debug" Then
            bSts = True
        ElseIf q_StrRit(qPthApp, 12, 0) = "\bin\" & "Release" Then
            bSts = True
        End If

        Return bSts

    End Function


#End Region

#Region "ダイヤログ"


    ''' <summary>
    ''' Maps nKnd to a filter string: 0 uses the caller's qFltOrg, the listed codes use built-in
    ''' filters, and any other code falls back to text, CSV and TSV. The dialog is then shown and
    ''' the chosen path or paths are returned. Cancel returns False and leaves qRetPthFil unchanged.
    ''' FilterIndex 1 always selects the first pair, the specific type before "all files".
    ''' </summary>
    Public Function ShowOpenFileDialog(ByVal nKnd As Integer _
                                , ByVal qPth As String _
                                , ByVal qFil As String _
                                , ByRef qRetPthFil As String _
                                , Optional ByVal bMulti As Boolean = False _
                                , Optional ByVal qFltOrg As String = "" _
                                ) As Boolean
        '--------------------------------------------------------------------------------
        'ファイルのオープン
        '
        '   引数　：  nKnd        種類コード(z0FilXXXで指定）
        '             qPth        デフォルトパス
        '             qFil        デフォルトファイル
        '             qRetPthFil  戻りファイル（フルパス）
        '             bMulti      複数選択するかどうか
        '             qFltOrg   ＝フィルタ指定かんたん版
        '　戻り値　：   True＝成功　False＝失敗
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False
        Dim qTtl As String = ""
        Dim qFlt As String = ""
        Dim ofd As OpenFileDialog


        ''タイトル
        qTtl = "ファイルを選択してください"

        ''フィルタ
        Select Case nKnd
            Case Is = 0         'オリジナル
                qFlt = qFltOrg
            Case Is = 12
                qFlt = "ファイル(*.log)|*.log|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 21
                qFlt = "画像ファイル(*.png,*.bmp,*.jpg,*.tif,*.gif)|*.png;*.bmp;*.jpg;*.tif;*.gif|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 31
                qFlt = "PDFファイル(*.pdf)|*.pdf|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 41
                qFlt = "ＸＭＬファイル(*.xml)|*.xml|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 51
                qFlt = "エクセルファイル(*.xlsx,*.xlsm,*.xls)|*.xlsx;*.xlsm;*.xls|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 52
                qFlt = "アクセスファイル(*.mdb,*.accdb)|*.mdb;*.accdb|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 61
                qFlt = "実行ファイル(*.exe,*.bat)|*.exe;*.bat|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 71
                qFlt = "音楽ファイル(*.wav,*.mp3)|*.wav;*.mp3|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Else
                qFlt = "ファイル(*.txt,*.csv,*.tsv)|*.txt;*.csv;*.tsv|" _
                        & "すべてのファイル(*.*)|*.*"
        End Select


        ofd = New OpenFileDialog()

        '--- デフォルトの設定
        With ofd
            .InitialDirectory = qPth            ''初期表示パス
            .FileName = qFil                    ''初期表示ファイル
            .Filter = qFlt                      ''フィルタ
            .FilterIndex = 1                    ''最初に表示するフィルタの位置
            .Multiselect = bMulti               ''複数選択できるか

            'ダイアログのタイトル
            .Title = qTtl
            'ダイアログボックスを閉じる前に現在のディレクトリを復元
            .RestoreDirectory = True
            '存在しないパスが指定されたとき警告を表示する
            .CheckPathExists = True
            '存在しないファイルの名前が指定されたとき警告を表示する
            .CheckFileExists = True

            ' In multi-select mode names are joined with tab characters, starting from whatever
            ' qRetPthFil already held. An empty string starts a new list, but a non-empty value
            ' passed in stays at the front. For example, "" plus picks A and B gives "A<tab>B".
            ' The ByVal qFil parameter is reused as the loop variable.
            If .ShowDialog() = DialogResult.OK Then
                Select Case bMulti
                    Case True
                        '複数選択された場合
                        For Each qFil In .FileNames
                            Select Case qRetPthFil
                                Case ""
                                    qRetPthFil = qFil
                                Case Else
                                    qRetPthFil = qRetPthFil & vbTab & qFil
                            End Select
                        Next qFil
                    Case Else
                        qRetPthFil = .FileName
                End Select

                bSts = True
            End If

        End With

        ' Disposed only after the results have been copied out of the dialog.
        ofd.Dispose()

        Return bSts


    End Function

    ''' <summary>
    ''' Same filter mapping as ShowOpenFileDialog for 0, 12, 21, 31 and 41. Code 51 uses the single
    ''' pattern *.xls*, and codes 52, 61 and 71 are not listed here, so they fall through to the
    ''' text filter. Cancel returns False and leaves qRetPthFil unchanged.
    ''' </summary>
    Public Function ShowSaveFileDialog(ByVal nKnd As Integer _
                                , ByVal qPth As String _
                                , ByVal qFil As String _
                                , ByRef qRetPthFil As String _
                                , Optional ByVal qFltOrg As String = "" _
                                ) As Boolean
        '--------------------------------------------------------------------------------
        'ファイルの保存ダイアログ
        '
        '   引数　：  nKnd        種類コード(z0FilXXXで指定）
        '             qPth        デフォルトパス
        '             qFil        デフォルトファイル
        '             qRetPthFil  戻りファイル（フルパス）
        '             qFltOrg   ＝フィルタ指定かんたん版
        '　戻り値　：   True＝成功　False＝失敗
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False
        Dim qTtl As String = ""
        Dim qFlt As String = ""

        ''タイトル
        qTtl = "保存ファイルを指定してください。"

        ''フィルタ
        Select Case nKnd
            Case Is = 0         '別途指定
                qFlt = qFltOrg
            Case Is = 12
                qFlt = "ファイル(*.log)|*.log|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 21
                qFlt = "画像ファイル(*.png,*.bmp,*.jpg,*.tif,*.gif)|*.png;*.bmp;*.jpg;*.tif;*.gif|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 31
                qFlt = "PDFファイル(*.pdf)|*.pdf|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 41
                qFlt = "XMLファイル(*.xml)|*.xml|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Is = 51
                qFlt = "エクセルファイル(*.xls*)|*.xls*|" _
                        & "すべてのファイル(*.*)|*.*"
            Case Else
                qFlt = "ファイル(*.txt,*.csv,*.tsv)|*.txt;*.csv;*.tsv|" _
                        & "すべてのファイル(*.*)|*.*"
        End Select


        ' OverwritePrompt makes the dialog itself ask before an existing file is chosen, so this
        ' method does no existence check of its own.
        Dim sfd As New SaveFileDialog()

        With sfd
            .InitialDirectory = qPth    '初期表示パス
            .FileName = qFil            '初期表示ファイル
            .Filter = qFlt              'フィルタ
            .FilterIndex = 1            '最初に表示するフィルタの位置

            'ダイアログのタイトル
            .Title = qTtl
            'ダイアログボックスを閉じる前に現在のディレクトリを復元
            .RestoreDirectory = True
            '既に存在するファイル名を指定したとき警告を表示する
            .OverwritePrompt = True
            '存在しないパスが指定されたとき警告を表示する
            .CheckPathExists = True

            If .ShowDialog() = DialogResult.OK Then
                '選択された場合
                qRetPthFil = .FileName
                bSts = True
            End If
        End With

        sfd.Dispose()

        Return bSts


    End Function
    ''' <summary>
    ''' A name made only of trailing spaces, such as "   ", counts as blank and is replaced by
    ''' DefaultFontName, and a size of 0 or below becomes DefaultFontSize. There is no Try, so a
    ''' qFntNme of Nothing throws from TrimEnd. The ByRef outputs are written only when the user
    ''' confirms with OK.
    ''' </summary>
    Public Function ShowFontDialog(ByVal qFntNme As String _
                            , ByVal sFntSiz As Single _
                            , ByRef qRetFntNme As String _
                            , ByRef sRetFntSiz As Single _
                            ) As Boolean
        '--------------------------------------------------------------------------------
        '配置用 設定ダイアログ
        '　フォント登録
        '   引数　：  qFntNme      ＝   現在のフォント名
        '             sFntSiz      ＝   現在のフォントサイズ
        '             qRetFntNme   ＝   指定されたフォント名
        '             sRetFntSiz   ＝   指定されたフォントサイズ
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False

        If qFntNme.TrimEnd = "" Then
            qFntNme = DefaultFontName
        End If

        If sFntSiz <= 0 Then
            sFntSiz = DefaultFontSize
        End If

        Dim fntDlg As New FontDialog
        ' The starting font is built from the adjusted name and size and is disposed after the
        ' dialog closes, once Name and Size have been read from the dialog's own Font.
        Dim fnt As New System.Drawing.Font(qFntNme, sFntSiz)
        With fntDlg
            .Font = fnt
            ' The selectable font size range is 3 to 99.
            .MaxSize = 99
            .MinSize = 3
            .FontMustExist = True
            .ShowEffects = False
            If .ShowDialog() = DialogResult.OK Then
                With .Font
                    qRetFntNme = .Name
                    sRetFntSiz = .Size
                End With
                bSts = True
            End If
        End With

        'ダイアログを閉じる
        fntDlg.Dispose()
        fnt.Dispose()

        Return bSts
    End Function

#End Region

#Region "だいれくとりー系"

    ''' <summary>
    ''' The return value only reports whether the check ran: a missing file still returns True with
    ''' bRetExi False. False comes only from an exception, and then bRetExi stays False because it
    ''' was reset first.
    ''' </summary>
    Public Function b_Dir1(ByVal qPthFil As String _
                                    , ByRef bRetExi As Boolean _
                                    , Optional ByRef nRetErr As Integer = 0 _
                                    , Optional ByRef qRetErr As String = "" _
                                    ) As Boolean
        '--------------------------------------------------------------------------------
        'ファイルの存在を確認する
        'qPthFil = ファイル名付きパス    ByRef bRetExi= 結果 nRetErr= エラー時エラー番号 qRetErr= エラー時エラー内容
        '戻り値：True=確認＆OK False=確認＆NG
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = True

        bRetExi = False
        Try
            If My.Computer.FileSystem.FileExists(qPthFil) = True Then
                bRetExi = True
            End If

        Catch ex As Exception
            'ここにエラー時の処理を記述
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try
        Return bSts
    End Function

    ''' <summary>
    ''' Splits the argument into folder and file pattern, then counts the matches in that folder
    ''' only, not in subfolders. For example "C:\logs\*.log" counts the .log files directly under
    ''' C:\logs. A pattern-free name counts as 1 or 0.
    ''' </summary>
    Public Function b_Dir2(ByVal qPthFil As String _
                                    , ByRef nRetExiS As Integer _
                                    , Optional ByRef nRetErr As Integer = 0 _
                                    , Optional ByRef qRetErr As String = "" _
                                   ) As Boolean
        '--------------------------------------------------------------------------------
        'ディレクトリの存在数を確認する
        'qPthFil = ディレクトリ付きパス    ByRef nRetExiS= 結果ファイル数 nRetErr= エラー時エラー番号 qRetErr= エラー時エラー内容
        '戻り値：True=確認＆OK False=確認＆NG
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = True
        Dim qPth As String = ""
        Dim qFil As String = ""

        nRetExiS = 0                '件数を初期化
        Try
            ' On failure this returns False early, with nRetExiS still 0 and b_FilDiv's error fields set.
            If b_FilDiv(qPthFil, qPth, qFil, "", "", nRetErr, qRetErr) = False Then
                Return False
            End If
            qPth = q_AddYen(qPth)
            For Each qFilSpc As String In Directory.GetFiles(qPth, qFil)
                nRetExiS = nRetExiS + 1
            Next
        Catch ex As Exception
            'ここにエラー時の処理を記述
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try
        Return bSts
    End Function

    ''' <summary>
    ''' Fills qRetFilA with full paths from index 1, in the order Directory.GetFiles returns them,
    ''' and nRetExiS holds the count. The array is always reallocated, even when the call fails, so
    ''' the caller's old contents are lost.
    ''' </summary>
    Public Function b_Dir3(ByVal qPthFil As String _
                                    , ByRef nRetExiS As Integer _
                                    , ByRef qRetFilA() As String _
                                    , Optional ByRef nRetErr As Integer = 0 _
                                    , Optional ByRef qRetErr As String = "" _
                                   ) As Boolean
        '--------------------------------------------------------------------------------
        'ディレクトリの存在数と内容を確認する
        'qPthFil = ディレクトリ付きパス   ByRef nRetExiS= 結果ファイル数 　ByRef qRetFilA() = 結果ファイル配列　
        ' nRetErr= エラー時エラー番号 qRetErr= エラー時エラー内容
        '戻り値：True=確認＆OK False=確認＆NG
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = True
        Dim qPth As String = ""
        Dim qFil As String = ""
        Dim nMax As Integer = 0

        nMax = z0Len01k
        ReDim qRetFilA(nMax)

        nRetExiS = 0                '件数を初期化
        Try
            If b_FilDiv(qPthFil, qPth, qFil, "", "", nRetErr, qRetErr) = False Then
                Return False
            End If
            qPth = q_AddYen(qPth)
            For Each qFilSpc As String In Directory.GetFiles(qPth, qFil)
                nRetExiS = nRetExiS + 1
                ' Growth happens before the store. For example, at the 1000th file nRetExiS
                ' reaches 1000, nMax becomes 2000, and only then is index 1000 written.
                If nRetExiS >= nMax Then      'バッファが足りない場合
                    nMax = nMax + z0Len01k       '拡張
                    ReDim Preserve qRetFilA(nMax)
                End If
                qRetFilA(nRetExiS) = qFilSpc
            Next
            ' Trims the array to count + 1. For example, 3 files give an upper bound of 4, with
            ' indexes 1 to 3 filled and indexes 0 and 4 left Nothing. No matches give an upper
            ' bound of 1.
            ReDim Preserve qRetFilA(nRetExiS + 1)       '余り所はrとして取り出す。
        Catch ex As Exception
            'ここにエラー時の処理を記述
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try
        Return bSts
    End Function

    ''' <summary>
    ''' Only the first character of qDrv is used, so "D:\data" and "D" name the same drive. Volume
    ''' label and sizes are written only when the drive is ready, so for a drive that is not ready
    ''' those ByRef values keep what the caller passed. bRetOk, qRetTyp and qRetNme are always set
    ''' when no exception occurs.
    ''' </summary>
    Public Function GetDriveInfo(ByVal qDrv As String _
                                , ByRef bRetOk As Boolean _
                                , ByRef qRetTyp As String _
                                , ByRef qRetNme As String _
                                , ByRef qRetVol As String _
                                , ByRef mRetSpc As Long _
                                , ByRef mRetAll As Long _
                                , Optional ByRef nRetErr As Integer = 0 _
                                , Optional ByRef qRetErr As String = "" _
                                 ) As Boolean
        '--------------------------------------------------------------------------------
        'ディレクトリ情報取得
        '
        '   引数　：  qDrv       ＝   ドライブ名
        '             bRetOk     ＝   状態 True=使用可 False=使用不可
        '             qRetTyp    ＝   タイプ名
        '             qRetNme    ＝   ドライブ名
        '             qRetVol    ＝   ボリュームラベル　空白の場合もある
        '             mRetSpc    ＝   使用可能要領（バイト）
        '             mRetAll    ＝   総容量　（バイト）
        '             nRetErr    ＝   IOエラー時：エラーナンバー
        '             qRetErr    ＝   IOエラー時：エラー内容
        '  戻り値：  True:正常     False:異常
        '注意事項：ネットワーク接続の場合はタイムアウトまで時間がかかるので注意。
        '--------------------------------------------------------------------------------

        Dim bSts As Boolean = True

        Try


            Dim DInfo As New IO.DriveInfo(Left(qDrv, 1))

            '使用可否(True=使用可 False=使用不可)
            bRetOk = DInfo.IsReady
            qRetTyp = ""

            'ドライブタイプ(文字を収集)
            Select Case DInfo.DriveType
                Case IO.DriveType.Fixed
                    qRetTyp = "HDD"
                Case IO.DriveType.CDRom
                    qRetTyp = "DVD"
                Case IO.DriveType.Ram
                    qRetTyp = "RAM"
                Case IO.DriveType.Removable
                    qRetTyp = "REM"
                Case IO.DriveType.Network
                    qRetTyp = "NET"
                Case IO.DriveType.NoRootDirectory
                    qRetTyp = "NON"
                Case IO.DriveType.Unknown
                    qRetTyp = "UNK"
            End Select

            'ドライブ名
            qRetNme = DInfo.Name

            If bRetOk = True Then
                'ボリューム(空白の場合もあり)
                qRetVol = DInfo.VolumeLabel

                '使用可能サイズ
                mRetSpc = DInfo.AvailableFreeSpace

                '全体のサイズ
                mRetAll = DInfo.TotalSize
            End If

        Catch ex As Exception
            'ここにエラー時の処理を記述
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try
        Return bSts
    End Function


    ''' <summary>
    ''' Works only after IsDate accepts the text. Year, month and day are then cut by fixed
    ''' positions (characters 1 to 4, 6 to 7 and the last 2), which fit a zero-padded yyyy/mm/dd
    ''' string. If IsDate rejects the text, False is returned and every ByRef output stays
    ''' unchanged.
    ''' </summary>
    Public Function GetDayOfWeekName(ByVal qDte As String _
                                , ByVal nKnd As Integer _
                                , ByRef nRetYear As Integer _
                                , ByRef nRetMonth As Integer _
                                , ByRef nRetDay As Integer _
                                , ByRef qRetYou As String _
                                ) As Boolean
        '--------------------------------------------------------------------------------
        '日付取得,曜日
        '   引数　：  qDte      ＝   日付文字列　yyyy/mm/dd
        '             nKnd      ＝   1-3:取得日付の曜日　１文字　2文字　3文字（日本語）
        '             nRetYear  ＝   日付（西暦）int
        '             nRetMonth ＝   日付（月）int
        '             nRetDay   ＝   日付（日）int
        '             qRetYou   ＝   曜日　1 or 2 or 3文字  1=月　2=月曜 3=月曜日, Mon,Tue,Wed,Thu,Fri,Sat,Sun
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------

        Dim bSts As Boolean = False
        Dim qWrkYou As String = ""
        Dim dteRslt As Date

        If IsDate(qDte) = True Then
            nRetYear = n_Cchg(q_StrLft(qDte, 4, 0))
            nRetMonth = n_Cchg(q_StrMid(qDte, 6, 2, 0))
            nRetDay = n_Cchg(q_StrRit(qDte, 2, 0))
            dteRslt = New DateTime(nRetYear, nRetMonth, nRetDay)
            ' The full weekday name comes from the current culture. For example, under an English
            ' culture "Monday" gives "M" for nKnd 1, "Mo" for 2, and the whole word for any other
            ' value.
            qWrkYou = dteRslt.ToString("dddd")
            Select Case nKnd
                Case 1
                    qRetYou = q_StrLft(qWrkYou, 1, 0)
                Case 2
                    qRetYou = q_StrLft(qWrkYou, 2, 0)
                Case Else
                    qRetYou = qWrkYou
            End Select
            bSts = True
        End If

        Return bSts

    End Function

    ''' <summary>
    ''' Replaces the extension with .bak. For example "C:\w\data.csv" is renamed to "C:\w\data.bak",
    ''' so "data.csv" and "data.txt" would share one backup name. An existing .bak is deleted first
    ''' because File.Move will not overwrite, and that deletion happens even when the source file is
    ''' missing, which still returns True.
    ''' </summary>
    Public Function BackupFile(ByVal qPthFil As String _
                            , Optional ByRef nRetErr As Integer = 0 _
                            , Optional ByRef qRetErr As String = "" _
                            ) As Boolean
        '--------------------------------------------------------------------------------
        'ファイルを同名の「.bak」にする。すでに同名の.bakファイルがあったら削除する
        '
        '   引数　：  qPthFil    ＝   対象ファイル(フルパス)
        '             nRetErr    ＝   IOエラー時：エラーナンバー
        '             qRetErr    ＝   IOエラー時：エラー内容
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------
        Dim qExt As String = "" : Dim qNme As String = "" : Dim qPth As String = ""
        Dim qPthFilAft As String = "" : Dim qPthFilBef As String = ""
        Dim bSts As Boolean = True

        Try
            If b_FilDiv(qPthFil, qPth, "", qNme, qExt, nRetErr, qRetErr) = False Then
                Return False
            End If
            qPth = q_AddYen(qPth)
            qPthFilBef = qPth & qNme & qExt         'コンバートするのファイル名
            qPthFilAft = qPth & qNme & ".bak"     '保存するファイル(拡張子で変換する)

            ''既にバックアップファイルがある場合
            If File.Exists(qPthFilAft) = True Then
                File.Delete(qPthFilAft)
            End If
            ''元ファイルがある場合
            If File.Exists(qPthFilBef) = True Then
                File.Move(qPthFilBef, qPthFilAft)
            End If

        Catch ex As Exception
            'IOエラー
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try

        Return bSts
    End Function

    ''' <summary>
    ''' A missing source is skipped and True is returned. When bOverWrite is False and the
    ''' destination exists, File.Copy throws and the method returns False with the error details.
    ''' </summary>
    Public Function CopyFile(ByVal bOverWrite As Boolean _
                                        , ByVal qPthFil1 As String _
                                        , ByVal qPthFil2 As String _
                                       , Optional ByRef nRetErr As Integer = 0 _
                                       , Optional ByRef qRetErr As String = "" _
                                        ) As Boolean
        '--------------------------------------------------------------------------------
        'file単位で複写
        '   同じファイルがあったら上書き
        '
        '   引数　：  bOverWrite     上書きフラグ
        '             qPthFil1       ｺﾋﾟｰ元ファイル名（フルパスで）
        '             qPthFil2       ｺﾋﾟｰ先ファイル名（フルパスで）
        '             nRetErr        IOエラー時：エラーナンバー
        '             qRetErr        IOエラー時：エラー内容
        '  戻り値：  True:正常     False:異常

        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = True

        Try
            If File.Exists(qPthFil1) = True Then
                Select Case bOverWrite
                    Case True
                        File.Copy(qPthFil1, qPthFil2, True)
                    Case Else
                        File.Copy(qPthFil1, qPthFil2)
                End Select
            End If
        Catch ex As Exception
            'IOエラー
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try
        Return bSts

    End Function

    ''' <summary>
    ''' Copies each file that matches qFil1 directly in qPth1 to qPth2 under the same file name.
    ''' Only qPth2 goes through q_AddYen before the name is appended. The first failure stops the
    ''' loop, and files already copied stay in place.
    ''' </summary>
    Public Function CopyFilesByPattern(ByVal bOverWrite As Boolean _
                                        , ByVal qPth1 As String _
                                        , ByVal qFil1 As String _
                                        , ByVal qPth2 As String _
                                        , Optional ByRef nRetErr As Integer = 0 _
                                        , Optional ByRef qRetErr As String = "" _
                                        ) As Boolean
        '--------------------------------------------------------------------------------
        'ワイルドカード指定によるfile単位で複写
        '   同じファイルがあったら上書き
        '
        '   引数　：  bOverWrite     上書きフラグ
        '             qPth1          ｺﾋﾟｰ元ファイル　パス
        '             qFil1          　　　　　　　　ファイル（ワイルドカード指定）
        '             qPth2          　　　　先　　　パス
        '             nRetErr        IOエラー時：エラーナンバー
        '             qRetErr        IOエラー時：エラー内容
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = True
        Dim qFil2 As String = ""

        qPth2 = q_AddYen(qPth2)
        Try
            For Each qFilSpc As String In Directory.GetFiles(qPth1, qFil1) 'ワイルドカード検索を行い、存在するパスのみ取得する
                qFil2 = Path.GetFileName(qFilSpc)
                Select Case bOverWrite
                    Case True
                        File.Copy(qFilSpc, qPth2 & qFil2, True)
                    Case Else
                        File.Copy(qFilSpc, qPth2 & qFil2)
                End Select
            Next
        Catch ex As Exception
            'IOエラー
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try
        Return bSts

    End Function

    ''' <summary>
    ''' Deleting a file that is not there counts as success. MoveFile relies on this to clear its
    ''' destination.
    ''' </summary>
    Public Function b_FilDel(ByVal qPthFil As String _
                        , Optional ByRef nRetErr As Integer = 0 _
                        , Optional ByRef qRetErr As String = "" _
                        ) As Boolean
        '----------------------------------------------------------------------------------------------------
        '単独ファイル削除
        '
        '   引数　：  qPthFil    ＝   対象ファイル名
        '             nRetErr    ＝   エラー時エラー番号
        '             qRetErr    ＝   エラー時エラー内容
        '  戻り値：  True:正常     False:異常
        '----------------------------------------------------------------------------------------------------
        Dim bSts As Boolean = True
        Try
            If File.Exists(qPthFil) = True Then
                File.Delete(qPthFil)
            End If

        Catch ex As Exception
            ''削除失敗
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try

        Return bSts

    End Function

    ''' <summary>
    ''' Deletes every match of the pattern directly under qPth. The first failed delete stops the
    ''' loop and returns False, and files already removed stay removed.
    ''' </summary>
    Public Function b_FilDelWil(ByVal qPth As String _
                        , ByVal qFil As String _
                        , Optional ByRef nRetErr As Integer = 0 _
                        , Optional ByRef qRetErr As String = "" _
                        ) As Boolean
        '----------------------------------------------------------------------------------------------------
        'ワイルドカード指定によるファイルの削除
        '
        '   引数　：  qPth       ＝   対象検索パス指定
        '             qFil       ＝   検索するファイル
        '                           　ワイルドカードは?が任意の1文字、*が任意の0文字以上。
        '             nRetErr    ＝   I/Oエラー時：エラーナンバー
        '             qRetErr    ＝   I/Oエラー時：エラー内容
        '  戻り値：  True:正常     False:異常
        '----------------------------------------------------------------------------------------------------
        Dim bSts As Boolean = True
        Try
            For Each qFilSpc As String In Directory.GetFiles(qPth, qFil)
                File.Delete(qFilSpc)
            Next

        Catch ex As Exception
            'ここにエラー時の処理を記述
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try
        Return bSts

    End Function

    ''' <summary>
    ''' Reads the whole file into one string using Shift-JIS, keeping its line breaks as they are.
    ''' On failure qRetClp is left as the caller had it and False is returned with the error
    ''' details.
    ''' </summary>
    Public Function ReadFileText(ByVal qPthFil As String _
                                , ByRef qRetClp As String _
                                , Optional ByRef nRetErr As Integer = 0 _
                                , Optional ByRef qRetErr As String = "" _
                                ) As Boolean
        '--------------------------------------------------------------------------------
        'ファイル内容を読み込む（Ｓｈiｆｔ－ＪＩＳ）
        '
        '   引数　：  qPthFil    ＝   対象パスファイル
        '             qRetClp    ＝   クリップれた結果(\r\n区切りで格納される）
        '             nRetErr    ＝   エラー時エラー番号
        '             qRetErr    ＝   エラー時エラー内容
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False
        Try
            Using stReader As New StreamReader(qPthFil, Encoding.GetEncoding("shift_jis"))
                qRetClp = stReader.ReadToEnd()
            End Using

        Catch ex As Exception
            'エラー事
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Return bSts

        End Try

        bSts = True
        Return bSts
    End Function

    ''' <summary>
    ''' Opening with append False creates the file or truncates an existing one, then writes qClp in
    ''' Shift-JIS. The Using block closes the file even when Write throws.
    ''' </summary>
    Public Function WriteFileText(ByVal qPthFil As String, ByVal qClp As String _
                                , Optional ByRef nRetErr As Integer = 0 _
                                , Optional ByRef qRetErr As String = "" _
                                ) As Boolean
        '--------------------------------------------------------------------------------
        'ファイル出力（Ｓｈiｆｔ－ＪＩＳ）
        ' （既存のファイルを入れ替え）
        '     引数　：  qPthFil    ＝   対象パスファイル
        '               qClp       ＝   クリップれ元
        '               nRetErr    ＝   エラー時エラー番号
        '               qRetErr    ＝   エラー時エラー内容
        '    戻り値：   True＝成功　False＝失敗
        '------------------------------------------------------------------------------
        Dim bSts As Boolean = False
        Try
            Using stWriter As New StreamWriter(qPthFil, False, Encoding.GetEncoding("shift_jis"))
                stWriter.Write(qClp)
            End Using

        Catch ex As Exception
            'エラー事
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Return bSts
        End Try

        bSts = True
        Return bSts
    End Function

    ''' <summary>
    ''' Splits a path using System.IO.Path. For example "C:\w\data.csv" gives "C:\w", "data.csv",
    ''' "data" and ".csv". A name without a dot gives an empty extension. Only an exception from
    ''' these calls returns False.
    ''' </summary>
    Public Function b_FilDiv(ByVal qPthFil As String _
                            , ByRef qRetPth As String _
                            , ByRef qRetFil As String _
                            , ByRef qRetNme As String _
                            , ByRef qRetExt As String _
                            , Optional ByRef nRetErr As Integer = 0 _
                            , Optional ByRef qRetErr As String = "" _
                            ) As Boolean
        '--------------------------------------------------------------------------------
        'ファイル分解的なことの系
        '
        '   引数　：  qPthFil    　＝   対象ファイル(フルパス)
        '             qRetPth    　＝   パスのみ（ドライブ名とディレクトリ）
        '             qRetFil    　＝   ファイルのみ（チルダから始まる場合のようにドットから始まる場合も応答）
        '             qRetNme    　＝   名称部分
        '             qRetExt    　＝   拡張子(ドット付き)
        '             nRetErr    　＝　IOエラー時：エラーナンバー
        '             qRetErr    　＝   IOエラー時：エラー内容
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = True

        Try
            ''パス分解
            qRetPth = Path.GetDirectoryName(qPthFil)
            qRetFil = Path.GetFileName(qPthFil)
            qRetNme = Path.GetFileNameWithoutExtension(qPthFil)
            qRetExt = Path.GetExtension(qPthFil)
        Catch ex As Exception
            'IOエラー
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            bSts = False
        End Try
        Return bSts

    End Function

    ''' <summary>
    ''' The destination is deleted through b_FilDel before File.Move, because File.Move will not
    ''' overwrite. If that delete fails, its error details are passed back and the source stays in
    ''' place. A missing source does nothing and returns True.
    ''' </summary>
    Public Function MoveFile(ByVal qPthFil1 As String _
                                    , ByVal qPthFil2 As String _
                                    , Optional ByRef nRetErr As Integer = 0 _
                                    , Optional ByRef qRetErr As String = "" _
                                   ) As Boolean
        '--------------------------------------------------------------------------------
        'file単位で移動
        '   同じファイルがあったら上書き（事前にコピー先をチェック）
        '
        '   引数　：  qPthFil1        移動元ファイル（フルパスで）
        '             qPthFil2        移動先ファイル（フルパスで）
        '             nRetErr         IOエラー時：エラーナンバー
        '             qRetErr         IOエラー時：エラー内容
        '  戻り値：  True:正常     False:異常
        '--------------------------------------------------------------------------------
        Dim bSts As Boolean = False

        Try
            If File.Exists(qPthFil1) = True Then
                ''コピー先ファイルがある場合、削除する
                If b_FilDel(qPthFil2, nRetErr, qRetErr) = False Then
                    Return bSts
                End If
                ''移動する
                File.Move(qPthFil1, qPthFil2)

            End If
        Catch ex As Exception
            'エラー
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Return bSts
        End Try

        bSts = True
        Return bSts

    End Function


#End Region

End Module
