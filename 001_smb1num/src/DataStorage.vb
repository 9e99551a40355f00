' Loads and saves two text buffers, q1ClpStr and q1ClpNum, each in its own file under DataFolder
' below the path from q_AppPth. LoadData and SaveData pick a worker by the kind "str" or "num" and
' run it again while it fails and MessageBoxForm.b_ErrRetry returns True. Each worker builds the
' file path and passes the text through q_PwdDec or q_PwdEnc with mode 2. Failure is reported
' through nRetErr and qRetErr. Program.Main fills both buffers with defaults before loading, so a
' load that skips the read leaves those defaults in place.
Option Strict On
Option Explicit On

Module DataStorage
'=============================================================================
'       2023.04.08  Save 2026.03.11
'=============================================================================

'-----------------------------------------------------------------------
'   初期ロード
'   Ret     LoadData Successful=True, Failure=False エラーの時はUNDO無し
'           nRetErr  = 0    正常
'           qRetErr         停止理由
'-----------------------------------------------------------------------
    Public Function LoadData(qKnd As String) As Boolean
        Dim bOK     As Boolean
        Dim nRetErr As Integer, qRetErr As String

        bOK = False
        nRetErr = 0 : qRetErr = ""
        ' A kind other than "str" or "num" runs no worker, so bOK stays False and the loop ends
        ' only when b_ErrRetry returns False, with nRetErr still 0.
        Do
            Select Case qKnd
                Case "str"
                    bOK = bZzf_LodStr(nRetErr, qRetErr)
                Case "num"
                    bOK = bZzf_LodNum(nRetErr, qRetErr)
            End Select
        Loop Until bOK OrElse Not MessageBoxForm.b_ErrRetry(nRetErr, "ファイルエラー", qRetErr)

        LoadData = bOK
    End Function

'-----------------------------------------------------------------------
'   システム設定情報セーブ
'-----------------------------------------------------------------------
    Public Function SaveData(qKnd As String) As Boolean
        Dim bOK     As Boolean
        Dim nRetErr As Integer, qRetErr As String

        bOK = False
        nRetErr = 0 : qRetErr = ""
        ' Same retry loop as LoadData, so a False result means b_ErrRetry returned False or the
        ' kind was not recognised.
        Do
            Select Case qKnd
                Case "str"
                    bOK = bZzf_SveStr(nRetErr, qRetErr)
                Case "num"
                    bOK = bZzf_SveNum(nRetErr, qRetErr)
            End Select
        Loop Until bOK OrElse Not MessageBoxForm.b_ErrRetry(nRetErr, "ファイルエラー", qRetErr)

        SaveData = bOK
    End Function

'-----------------------------------------------------------------------
'   初期ロード　コピーバッファ　Str
'-----------------------------------------------------------------------
    Private Function bZzf_LodStr(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bDir As Boolean, bFil As Boolean, bPwd As Boolean
        Dim qPath As String, qBuf As String

        qPath = q_AppPth(True) & DataFolder & z1FilStr
        qBuf = ""
        ' The file is read only when b_Dir1 returns True and also sets bDir to True; on any other
        ' outcome q1ClpStr keeps its current value.
        bFil = b_Dir1(qPath, bDir, nRetErr, qRetErr)
        If bFil Then
            If bDir Then
                bFil = ReadFileText(qPath, qBuf, nRetErr, qRetErr)
                If bFil Then
                    ' The file text is decoded with mode 2, matching the mode bZzf_SveStr encodes
                    ' with. If q_PwdDec sets bPwd, the function returns False at once and the
                    ' buffer is not changed.
                    qBuf = q_PwdDec(2, qBuf, bPwd)
                    If bPwd Then Exit Function
                    q1ClpStr = qBuf
                End If
            End If
        End If

        ' Success is judged only by nRetErr, so a path that skips the read without setting an
        ' error code still returns True.
        If nRetErr = 0 Then bZzf_LodStr = True
    End Function

'-----------------------------------------------------------------------
'   初期ロード　コピーバッファ　Num
'-----------------------------------------------------------------------
    Private Function bZzf_LodNum(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bDir As Boolean, bFil As Boolean, bPwd As Boolean
        Dim qPath As String, qBuf As String

        qPath = q_AppPth(True) & DataFolder & z1FilNum
        qBuf = ""
        ' Same steps as bZzf_LodStr, but with the number file z1FilNum and the buffer q1ClpNum.
        bFil = b_Dir1(qPath, bDir, nRetErr, qRetErr)
        If bFil Then
            If bDir Then
                bFil = ReadFileText(qPath, qBuf, nRetErr, qRetErr)
                If bFil Then
                    qBuf = q_PwdDec(2, qBuf, bPwd)
                    If bPwd Then Exit Function
                    q1ClpNum = qBuf
                End If
            End If
        End If

        If nRetErr = 0 Then bZzf_LodNum = True
    End Function

'-----------------------------------------------------------------------
'   セーブ　コピーバッファ　Str
'-----------------------------------------------------------------------
    Private Function bZzf_SveStr(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bPwd As Boolean, qBuf As String, qPath As String

        qPath = q_AppPth(True) & DataFolder & z1FilStr
        ' If q_PwdEnc sets bPwd, nothing is written and the function returns False.
        qBuf = q_PwdEnc(2, q1ClpStr, bPwd)
        If Not bPwd Then
            ' The Boolean from WriteFileText is parked in b0Dmy; success is taken from nRetErr
            ' instead.
            b0Dmy = WriteFileText(qPath, qBuf, nRetErr, qRetErr)
            If nRetErr = 0 Then bZzf_SveStr = True
        End If
    End Function

'-----------------------------------------------------------------------
'   セーブ　コピーバッファ　Num
'-----------------------------------------------------------------------
    Private Function bZzf_SveNum(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bPwd As Boolean, qBuf As String, qPath As String

        qPath = q_AppPth(True) & DataFolder & z1FilNum
        ' Mirrors bZzf_SveStr for q1ClpNum and the number file, with the same mode 2 encoding.
        qBuf = q_PwdEnc(2, q1ClpNum, bPwd)
        If Not bPwd Then
            b0Dmy = WriteFileText(qPath, qBuf, nRetErr, qRetErr)
            If nRetErr = 0 Then bZzf_SveNum = True
        End If
    End Function
End Module
