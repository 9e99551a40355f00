' Loads and saves the program's stored data: three groups of per-slot text files, whose contents
' are decoded into or encoded from the AppStartup clipboard arrays, and one Shift_JIS settings
' file held in the shared o1Set structure. LoadSettings and SaveSettings choose a worker by the
' kind key "aaf", "aam", "aax" or "set", and repeat it while it fails and
' MessageBoxForm.b_ErrRetry returns True. Each worker reports an error code and text through ByRef
' parameters, which the retry prompt then shows. The line order that bZzf_SveSet writes must match
' the order bZzf_LodSet reads.
Option Explicit On

Module SettingsFile

#Region "Publics"
    ' ----- ■Module Local Settings● ---------

    ' 設定項目 構造体
    Public Structure SetStr
        ''' <summary>
        ''' Fields are stored one per line in this declaration order, so a new field needs a line at
        ''' the same position in both bZzf_LodSet and bZzf_SveSet.
        ''' </summary>
        Public nCboAf0Opa As Integer
        Public nCboAf0Clr As Integer
        Public nCboAm0Opa As Integer
        Public nCboAm0Clr As Integer
        Public nCboDblWait As Integer
        Public SoundEnabled As Boolean
        Public SoundFilePath As String
    End Structure

    ' 設定項目
    Public o1Set As SetStr

#End Region

#Region "ファイルI/O"
    ' ------------------------------------------------------------------------
    '   ■ i/oファイルをロードする処理
    ' ------------------------------------------------------------------------
    Public Function LoadSettings(qKnd As String) As Boolean
        Dim bRet As Boolean = False
        Dim nErr As Integer = 0
        Dim qErr As String = ""
        ' The Do loop runs the worker at least once; when it returns False, b_ErrRetry gets the
        ' last error code and text, and a True answer reruns the same worker from the start. A
        ' kind matching no case leaves bRet False, so only the prompt decides whether the loop
        ' repeats.
        Do
            Select Case qKnd
                Case "aaf"
                    bRet = bZzf_LodAaf(nErr, qErr)
                Case "aam"
                    bRet = bZzf_LodAam(nErr, qErr)
                Case "aax"
                    bRet = bZzf_LodAax(nErr, qErr)
                Case "set"
                    bRet = bZzf_LodSet(nErr, qErr)
            End Select
        Loop While Not bRet AndAlso My.Forms.MessageBoxForm.b_ErrRetry(nErr, "ファイルエラー", qErr)
        Return bRet
    End Function

    Public Function SaveSettings(qKnd As String) As Boolean
        Dim bRet As Boolean = False
        Dim nErr As Integer = 0
        Dim qErr As String = ""
        ' Same retry loop as LoadSettings, so a failed save can be repeated until it succeeds or
        ' the prompt is declined.
        Do
            Select Case qKnd
                Case "aaf"
                    bRet = bZzf_SveAaf(nErr, qErr)
                Case "aam"
                    bRet = bZzf_SveAam(nErr, qErr)
                Case "aax"
                    bRet = bZzf_SveAax(nErr, qErr)
                Case "set"
                    bRet = bZzf_SveSet(nErr, qErr)
            End Select
        Loop While Not bRet AndAlso My.Forms.MessageBoxForm.b_ErrRetry(nErr, "ファイルエラー", qErr)
        Return bRet
    End Function

    Private Function bZzf_LodAaf(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bErr As Boolean
        Dim bExist As Boolean
        Dim bRet As Boolean
        ' Slots run from 1 to MaxFrameCount; a slot whose file is absent, or whose existence check
        ' or read fails, keeps its previous ReadClipboards value and the loop moves on.
        For nIdx As Integer = 1 To MaxFrameCount
            Dim qDat As String = ""
            If AppFileHelpers.b_Dir1(AppStartup.ReadFileNames(nIdx), bExist, nRetErr, qRetErr) Then
                If bExist AndAlso AppFileHelpers.ReadFileText(AppStartup.ReadFileNames(nIdx), qDat, nRetErr, qRetErr) Then
                    ' Decoding uses mode 2, the same mode bZzf_SveAaf encodes with; a decode error
                    ' returns at once, leaving earlier slots already replaced and later ones
                    ' untouched.
                    qDat = AppFileHelpers.q_PwdDec(2, qDat, bErr)
                    If bErr Then
                        Return False
                    End If
                    AppStartup.ReadClipboards(nIdx) = qDat
                End If
            End If
        Next
        ' Success is judged only by nRetErr after the loop, so an error code left by the helpers
        ' on any slot makes the whole load report failure even though other slots were filled.
        If nRetErr = 0 Then
            bRet = True
        End If
        Return bRet
    End Function

    Private Function bZzf_LodAam(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bErr As Boolean
        Dim bExist As Boolean
        Dim bRet As Boolean
        ' Same flow as bZzf_LodAaf, using ClickFileNames and ClickClipboards.
        For nIdx As Integer = 1 To MaxFrameCount
            Dim qDat As String = ""
            If AppFileHelpers.b_Dir1(AppStartup.ClickFileNames(nIdx), bExist, nRetErr, qRetErr) Then
                If bExist AndAlso AppFileHelpers.ReadFileText(AppStartup.ClickFileNames(nIdx), qDat, nRetErr, qRetErr) Then
                    qDat = AppFileHelpers.q_PwdDec(2, qDat, bErr)
                    If bErr Then
                        Return False
                    End If
                    AppStartup.ClickClipboards(nIdx) = qDat
                End If
            End If
        Next
        If nRetErr = 0 Then
            bRet = True
        End If
        Return bRet
    End Function

    Private Function bZzf_LodAax(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bErr As Boolean
        Dim bExist As Boolean
        Dim bRet As Boolean
        ' Same flow as bZzf_LodAaf, using ConditionFileNames and ConditionClipboards.
        For nIdx As Integer = 1 To MaxFrameCount
            Dim qDat As String = ""
            If AppFileHelpers.b_Dir1(AppStartup.ConditionFileNames(nIdx), bExist, nRetErr, qRetErr) Then
                If bExist AndAlso AppFileHelpers.ReadFileText(AppStartup.ConditionFileNames(nIdx), qDat, nRetErr, qRetErr) Then
                    qDat = AppFileHelpers.q_PwdDec(2, qDat, bErr)
                    If bErr Then
                        Return False
                    End If
                    AppStartup.ConditionClipboards(nIdx) = qDat
                End If
            End If
        Next
        If nRetErr = 0 Then
            bRet = True
        End If
        Return bRet
    End Function

    Private Function bZzf_LodSet(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bExist As Boolean
        Dim bRet As Boolean
        Dim qPath As String = ""
        ' The settings file is the fixed name z1FilSet inside the data folder given by
        ' o0App.qFolDatE.
        qPath = AppFileHelpers.o0App.qFolDatE & z1FilSet
        If AppFileHelpers.b_Dir1(qPath, bExist, nRetErr, qRetErr) Then
            ' A missing settings file counts as success and leaves o1Set with whatever values it
            ' already holds.
            If Not bExist Then
                bRet = True
            Else
                Dim oSr As System.IO.StreamReader = Nothing
                Try
                    oSr = New System.IO.StreamReader(qPath, System.Text.Encoding.GetEncoding("shift_jis"))
                    ' Values come back in the order bZzf_SveSet wrote them; each field is assigned
                    ' as soon as its line converts, so a failure partway keeps the new values
                    ' before it and the old ones from that field on.
                    o1Set.nCboAf0Opa = CInt(oSr.ReadLine())
                    o1Set.nCboAf0Clr = CInt(oSr.ReadLine())
                    o1Set.nCboAm0Opa = CInt(oSr.ReadLine())
                    o1Set.nCboAm0Clr = CInt(oSr.ReadLine())
                    o1Set.nCboDblWait = CInt(oSr.ReadLine())
                    ' CBool accepts the "True" or "False" text that WriteLine produced for the
                    ' Boolean.
                    o1Set.SoundEnabled = CBool(oSr.ReadLine())
                    o1Set.SoundFilePath = oSr.ReadLine()
                    oSr.Close()
                    oSr.Dispose()
                    oSr = Nothing
                Catch ex As Exception
                    If oSr IsNot Nothing Then oSr.Close()
                    ' Err.Number 13 is the VB type-mismatch code raised when CInt or CBool meets
                    ' text it cannot convert; for example, a first line of "abc" returns True here
                    ' with every field unchanged.
                    If Err.Number = 13 Then
                        Return True
                    End If
                    AppFileHelpers.q0Msg = "ご使用PCで、軽微なファイルエラーがありました。" & vbCrLf & vbCrLf & "そのまま無視して続行しても、あまり問題ありません。" & vbCrLf & vbCrLf & "無視して、続行しますか？" & vbCrLf & "（無視しない場合、エラー内容の確認と再試行を選べます）"
                    AppFileHelpers.q0Ttl = "■ ファイルエラー ■"
                    ' Any other exception asks the user. Answer 2 copies the error into the ByRef
                    ' parameters and returns False so LoadSettings can offer a retry; any other
                    ' answer falls through and reports success.
                    Dim nAns As Integer = My.Forms.MessageBoxForm.n_MsgBox(2, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True)
                    If nAns = 2 Then
                        With Err()
                            nRetErr = .Number
                            qRetErr = .Description
                        End With
                        Return False
                    End If
                End Try
                bRet = True
            End If
        End If
        Return bRet
    End Function

    Private Function bZzf_SveAaf(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bErr As Boolean
        Dim bRet As Boolean
        Dim qDat As String
        ' Saving covers slots 1 to AppStartup.FrameCount, while loading covers 1 to MaxFrameCount,
        ' so only the files for the current frame count are rewritten.
        For nIdx As Integer = 1 To AppStartup.FrameCount
            qDat = AppFileHelpers.q_PwdEnc(2, AppStartup.ReadClipboards(nIdx), bErr)
            If bErr Then
                Return False
            End If
            ' WriteFileText's Boolean result is parked in b0Dmy and not checked; the outcome is
            ' taken from nRetErr after the loop.
            AppFileHelpers.b0Dmy = AppFileHelpers.WriteFileText(AppStartup.ReadFileNames(nIdx), qDat, nRetErr, qRetErr)
        Next
        If nRetErr = 0 Then
            bRet = True
        End If
        Return bRet
    End Function

    Private Function bZzf_SveAam(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bErr As Boolean
        Dim bRet As Boolean
        Dim qDat As String
        ' Same flow as bZzf_SveAaf, for ClickClipboards and ClickFileNames.
        For nIdx As Integer = 1 To AppStartup.FrameCount
            qDat = AppFileHelpers.q_PwdEnc(2, AppStartup.ClickClipboards(nIdx), bErr)
            If bErr Then
                Return False
            End If
            AppFileHelpers.b0Dmy = AppFileHelpers.WriteFileText(AppStartup.ClickFileNames(nIdx), qDat, nRetErr, qRetErr)
        Next
        If nRetErr = 0 Then
            bRet = True
        End If
        Return bRet
    End Function

    Private Function bZzf_SveAax(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bErr As Boolean
        Dim bRet As Boolean
        Dim qDat As String
        ' Same flow as bZzf_SveAaf, for ConditionClipboards and ConditionFileNames.
        For nIdx As Integer = 1 To AppStartup.FrameCount
            qDat = AppFileHelpers.q_PwdEnc(2, AppStartup.ConditionClipboards(nIdx), bErr)
            If bErr Then
                Return False
            End If
            AppFileHelpers.b0Dmy = AppFileHelpers.WriteFileText(AppStartup.ConditionFileNames(nIdx), qDat, nRetErr, qRetErr)
        Next
        If nRetErr = 0 Then
            bRet = True
        End If
        Return bRet
    End Function

    Private Function bZzf_SveSet(Optional ByRef nRetErr As Integer = 0, Optional ByRef qRetErr As String = "") As Boolean
        Dim bRet As Boolean = False
        Dim qPath As String = ""
        qPath = AppFileHelpers.o0App.qFolDatE & z1FilSet
        Try
            ' Append is False, so the file is overwritten on each save, and Shift_JIS matches the
            ' reader in bZzf_LodSet.
            Dim oSw As New System.IO.StreamWriter(qPath, False, System.Text.Encoding.GetEncoding("shift_jis"))
            oSw.WriteLine(o1Set.nCboAf0Opa)
            oSw.WriteLine(o1Set.nCboAf0Clr)
            oSw.WriteLine(o1Set.nCboAm0Opa)
            oSw.WriteLine(o1Set.nCboAm0Clr)
            oSw.WriteLine(o1Set.nCboDblWait)
            oSw.WriteLine(o1Set.SoundEnabled)
            oSw.WriteLine(o1Set.SoundFilePath)
            oSw.Close()
            oSw.Dispose()
        Catch ex As Exception
            ' Err reflects the caught exception, giving the retry prompt in SaveSettings a VB
            ' error number and message to show.
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Return False
        End Try
        bRet = True
        Return bRet
    End Function

#End Region

End Module
