' Wraps the C1Zip library to extract password-protected archives and to build archives from a list
' of files or from a folder. Every function reports failure the same way: the VB Err number and
' description are copied into the optional ByRef nRetErr and qRetErr, and False is returned. The
' packing functions build the archive path from qFolOut, qFilNme and ".zip" before trying, so
' qRetFil is set even when packing fails. File lists are read from index 1.
Imports System.IO

Module ZipTools
    'ralteNix z ZIPファイル（複数個）　解凍
    '　指定されたパスのZIPファイルの内容を指定のフォルダに解凍する
    'Windows7以降のWindows用に移植
    Public Function bXc1_ZipFilExp( _
                                    ByVal nFilS As Integer, _
                                    ByVal qFilA As String(), _
                                    ByVal qFolOut As String, _
                                    ByVal qPwd As String, _
                                Optional ByRef nRetErr As Integer = 0, _
                                Optional ByRef qRetErr As String = "" _
                                    ) As Boolean
        Dim bSts As Boolean = False
        Dim nCnt As Integer = 0

        Try
            ' ZIPファイルを開く 
            Dim zip As New C1.C1Zip.C1ZipFile()
            ' One password set on the shared object serves every archive opened in the loop.
            zip.Password = qPwd
            '
            With zip
                ' qFilA is read from 1 through nFilS, so index 0 is ignored and the array needs at
                ' least nFilS+1 elements; nFilS 0 skips the loop and returns True.
                For nCnt = 1 To nFilS
                    ' Each Open reuses the same object, and every archive extracts into the same
                    ' qFolOut.
                    .Open(qFilA(nCnt))
                    'すべてのエントリを解凍する（展開先フォルダは必要に応じて変更してください）
                    .Entries.ExtractFolder(q_AddYen(qFolOut))
                Next
            End With
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            ' The return value is never assigned on this path, so the function returns False.
            Exit Function
        End Try
        bSts = True
        Return bSts
    End Function

    'ralteNix z Zip圧縮
    '  複数個のファイルをZIP圧縮する
    'Windows7以降のWindows用に移植
    Public Function bXc1_ZipFilPak( _
                                    ByVal nFilS As Integer,
                                    ByVal qFilA As String(),
                                    ByVal qFolOut As String,
                                    ByVal qPwd As String,
                                    ByVal qFilNme As String,
                                    ByRef qRetFil As String,
                                Optional ByRef nRetErr As Integer = 0,
                                Optional ByRef qRetErr As String = ""
                                        ) As Boolean
        Dim bSts As Boolean = False
        Dim nCnt As Integer = 0

        ' qRetFil is set before the Try so the caller gets the intended path even on failure.
        qRetFil = q_AddYen(qFolOut) & qFilNme & ".zip"
        Try
            '
            Dim zip As New C1.C1Zip.C1ZipFile
            ' ZIPファイルを作成する
            zip.Create(qRetFil)
            ' The password is in place before any entry is added, so it applies to every added
            ' file.
            zip.Password = qPwd
            '
            With zip.Entries
                ' Same 1-based indexing rule as bXc1_ZipFilExp; qFilA(0) is not added.
                For nCnt = 1 To nFilS
                    ' 圧縮するファイルを追加 
                    .Add(qFilA(nCnt))
                Next
            End With
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            ' Returns False with the error copied into nRetErr and qRetErr.
            Exit Function
        End Try
        bSts = True
        Return bSts
    End Function

    'ralteNix z ZIPフォルダ　解凍
    '　指定されたパスのZIPファイルの内容を指定のフォルダに解凍する
    'Windows7以降のWindows用に移植
    Public Function bXc1_ZipFolExp( _
                                    ByVal qPthFil As String, _
                                    ByVal qFolOut As String, _
                                    ByVal qPwd As String, _
                                Optional ByRef nRetErr As Integer = 0, _
                                Optional ByRef qRetErr As String = "" _
                                    ) As Boolean
        Dim bSts As Boolean = False

        Try
            ' ZIPファイルを開く 
            Dim zip As New C1.C1Zip.C1ZipFile(qPthFil)
            zip.Password = qPwd
            'すべてのエントリを解凍する（展開先フォルダは必要に応じて変更してください）
            zip.Entries.ExtractFolder(q_AddYen(qFolOut))
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            Exit Function
        End Try
        bSts = True
        Return bSts
    End Function

    'ralteNix z Zip圧縮
    '　指定されたパスのZip圧縮する
    'Windows7以降のWindows用に移植
    Public Function ZipFolder( _
                                    ByVal qFolZip As String, _
                                    ByVal qFolOut As String, _
                                    ByVal qPwd As String, _
                                    ByVal qFilNme As String, _
                                    ByVal bFolSub As Boolean, _
                                    ByRef qRetFil As String, _
                                Optional ByRef nRetErr As Integer = 0, _
                                Optional ByRef qRetErr As String = "" _
                                    ) As Boolean
        Dim bSts As Boolean = False

        ' The output path comes from qFolOut passed through q_AddYen, followed by qFilNme and
        ' ".zip".
        qRetFil = q_AddYen(qFolOut) & qFilNme & ".zip"
        Try
            '
            Dim zip As New C1.C1Zip.C1ZipFile(qRetFil)
            ' The password is set before AddFolder so the added entries receive it.
            zip.Password = qPwd
            '
            zip.Entries.AddFolder(qFolZip, "*.*", bFolSub)
        Catch ex As Exception
            With Err()
                nRetErr = .Number
                qRetErr = .Description
            End With
            ' Returns False, leaving qRetFil pointing at the intended archive path.
            Exit Function
        End Try
        bSts = True
        Return bSts
    End Function

End Module
