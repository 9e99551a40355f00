' Holds the application identity, the data file names and the two shared buffers, and starts the
' program. Main does its work only when a command-line argument equals z1AppId. It sets the
' current folder, fills q1ClpStr and q1ClpNum with defaults from qZza_ClpStr and qZza_ClpNum, and
' lets DataStorage.LoadData replace them from the data files. It then shows NumberWatchForm
' modally and ends the process.
Option Strict On
Option Explicit On

Module Program
'==============================================================================
'   Application Class Module
'       2023.04.08  Save 2026.03.11
'==============================================================================

'Version ID ------------------------------------------------------------
    Public Const z1AppId    As String = "smb1"
    Public Const z1AppNme   As String = "『数値見張り番』"
    Public Const z1AppVer   As String = "1.0.0.02.a"

'System Folder, File Name ----------------------------------------------
    Public Const DataFolder   As String = "dat/"
    Public Const LclExtension As String = ".lcl"
    ''' <summary>
    ''' Both file names end in LclExtension and are joined after DataFolder by the DataStorage load
    ''' and save workers.
    ''' </summary>
    Public Const z1FilNum   As String = "smb1xn" & LclExtension
    Public Const z1FilStr   As String = "smb1xs" & LclExtension

'Initial Value ---------------------------------------------------------
    Public q1ClpStr         As String, q1ClpNum As String

'-----------------------------------------------------------------------
'   Main
'   起動処理
'-----------------------------------------------------------------------
    Public Sub Main()
        Dim bAppId  As Boolean
        Dim qPrm()  As String
        Dim oFrm    As NumberWatchForm

        bAppId = False
        qPrm = Environment.GetCommandLineArgs()
        ' Each argument, the program path at index 0 included, is compared whole and
        ' case-sensitively. Without a match, Main skips all setup and goes straight to exit.
        For ii = 0 To qPrm.Length - 1
            If qPrm(ii) = z1AppId Then bAppId = True
        Next ii

        If bAppId Then
            Application.EnableVisualStyles()
            a_DelTmp("C:/ProgramWaTmp/")

    '全ての処理の基準となるカレントフォルダ 移動・検出避け
            Environment.CurrentDirectory = q_AppPth(True)

    '既定値
            q1ClpStr = qZza_ClpStr()
            q1ClpNum = qZza_ClpNum()
    '初期設定ファイル読込(出来なかったら初期値)
            b0Dmy = LoadData("str")
            ' The load results are discarded; on failure the values set just above stay in place.
            b0Dmy = LoadData("num")

            oFrm = New NumberWatchForm
            oFrm.Cursor = Cursors.WaitCursor
            oFrm.ShowDialog()
            oFrm.Dispose()
        End If

        ' Application.Exit closes any message loops, and the End statement after it terminates the
        ' process.
        Application.Exit()
        End
    End Sub

'-----------------------------------------------------------------------
'   コピーバッファ初期設定データ　Str
'-----------------------------------------------------------------------
    Public Function qZza_ClpStr() As String
        Dim nCol()  As Integer
        Dim qRgbF   As String, qRgbB As String

        ' Only indexes 1 to 3 of nCol are filled by a_DivRGB and used.
        ReDim nCol(4)
        Call a_DivRGB(Color.Black, nCol(1), nCol(2), nCol(3))
        ' Adding 1000 turns each component from 0 to 255 into four characters, and q_Mid takes
        ' three from position 2 to give a zero-padded triple. For example, Black (0,0,0) becomes
        ' "000000000".
        qRgbF = q_Mid(CStr(nCol(1) + 1000), 2, 3) &
                q_Mid(CStr(nCol(2) + 1000), 2, 3) &
                q_Mid(CStr(nCol(3) + 1000), 2, 3)

        Call a_DivRGB(Color.WhiteSmoke, nCol(1), nCol(2), nCol(3))
        ' Color.WhiteSmoke is 245,245,245, so each part is "1245" cut to "245" and qRgbB is
        ' "245245245".
        qRgbB = q_Mid(CStr(nCol(1) + 1000), 2, 3) &
                q_Mid(CStr(nCol(2) + 1000), 2, 3) &
                q_Mid(CStr(nCol(3) + 1000), 2, 3)

        ' The result has seven CRLF-separated lines: the tab-prefixed colour codes qRgbF and
        ' qRgbB, "ＭＳ ゴシック", "32" and three "False" values.
        qZza_ClpStr = "" _
            & vbTab & qRgbF & vbCrLf _
            & vbTab & qRgbB & vbCrLf _
            & "ＭＳ ゴシック" & vbCrLf _
            & "32" & vbCrLf _
            & "False" & vbCrLf _
            & "False" & vbCrLf _
            & "False"
    End Function

'-----------------------------------------------------------------------
'   コピーバッファ初期設定データ　Num
'-----------------------------------------------------------------------
    Public Function qZza_ClpNum() As String
        ' Six CRLF-separated lines, 123, 1, 5, 987, -1 and 5, kept when LoadData does not replace
        ' q1ClpNum.
        qZza_ClpNum = "" _
            & "123" & vbCrLf _
            & "1" & vbCrLf _
            & "5" & vbCrLf _
            & "987" & vbCrLf _
            & "-1" & vbCrLf _
            & "5"
    End Function

End Module
