''' <summary>
''' Groups Windows system operations driven through WMI and COM: forcing a logoff, shutdown or
''' restart, setting the default printer from a print dialog or by name, and reading the OS version.
''' The two version readers query the first Win32_OperatingSystem object through late-bound
''' WbemScripting, and bSrt_WinVer depends on GetOsVersionParts to decide whether the application
''' may run on the current version and build. Failures are shown through MessageBoxForm.n_MsgBox
''' after q0Msg and q0Ttl are filled. The two dialog-based printer functions share the same dialog
''' setup and differ only in how the chosen name is applied.
''' </summary>
Module SystemTools

    'ralteNix m Shutdown/Restart
    '　ＰＣをシャットダウン、または、再起動する
    '　強制ログオフ       (nKnd=0)
    '　強制シャットダウン (nKnd=1)
    '　強制再起動         (nKnd=2)
    Public Sub aSrt_PcEnd(ByVal nKnd As Integer)
        Dim nOpt As Integer
        Dim qOpr As System.Management.ConnectionOptions
        Dim qScp As System.Management.ManagementScope
        Dim qQry As System.Management.ObjectQuery
        Dim qMos As System.Management.ManagementObjectSearcher

        ' Maps nKnd to Win32Shutdown flags, where 4 is the force bit added to logoff 0, shutdown 1
        ' or reboot 2, so nKnd=1 gives 4+1=5; any other nKnd returns before WMI is touched.
        Select Case nKnd
            Case 0
                nOpt = 4
            Case 1
                nOpt = 5
            Case 2
                nOpt = 6
            Case Else
                Exit Sub
        End Select

        qOpr = New System.Management.ConnectionOptions
        qOpr.Impersonation = Management.ImpersonationLevel.Impersonate
        ' Win32Shutdown fails unless the shutdown privilege is enabled on the connection, and
        ' Impersonate runs the call as the current user.
        qOpr.EnablePrivileges = True
        qScp = New System.Management.ManagementScope("\ROOT\CIMV2", qOpr)
        ' The scope must be connected before the searcher uses it; no machine name is given, so
        ' the local machine is targeted.
        qScp.Connect()
        qQry = New System.Management.ObjectQuery("select * from Win32_OperatingSystem")
        qMos = New System.Management.ManagementObjectSearcher(qScp, qQry)

        'ManagementObjectの取得 
        For Each qMoc As System.Management.ManagementObject In qMos.Get
            'メソッドのパラメータオブジェクトの取得 
            Dim qPrm As System.Management.ManagementBaseObject
            ' Win32Shutdown is invoked on every returned OS instance, and its return value is not
            ' read, so the caller learns nothing about the outcome.
            qPrm = qMoc.GetMethodParameters("Win32Shutdown")
            qPrm("Flags") = nOpt
            qPrm("Reserved") = 0
            'メソッドの実行 
            qMoc.InvokeMethod("Win32Shutdown", qPrm, Nothing)
        Next

        qMos.Dispose()

    End Sub

    'ralteNix m Change Default Printer on Windows，via WMI
    '　Windows上のデフォルトプリンタを変更する（用：WMI）
    '　Change Default Printer
    Public Function ChooseDefaultPrinterWmi() As Boolean
        ' Stays False when the dialog is cancelled or no Win32_Printer name equals the chosen one;
        ' with several matches, the last SetDefaultPrinter result decides.
        Dim bSts As Boolean
        Dim mSts As Long
        Dim qPrt As String

        ' ralteNix m Call API
        Dim oPFC As New PrintDialog
        ' A fresh PrinterSettings makes the dialog open on the current default printer; the
        ' remaining settings only limit what the dialog offers, since nothing is printed.
        oPFC.PrinterSettings = New Printing.PrinterSettings
        oPFC.AllowPrintToFile = False
        oPFC.PrinterSettings.PrintRange = Printing.PrintRange.AllPages
        oPFC.AllowSomePages = False
        oPFC.AllowSelection = False
        oPFC.PrinterSettings.Copies = 1

        If oPFC.ShowDialog = DialogResult.OK Then
            qPrt = oPFC.PrinterSettings.PrinterName

            Dim qMos As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer")
            Dim qMoc As System.Management.ManagementObjectCollection
            Dim qMob As System.Management.ManagementObject

            qMoc = qMos.Get
            For Each qMob In qMoc
                ' Matching is by exact name text, so the dialog's PrinterName must equal the WMI
                ' Name.
                If qMob("Name").ToString = qPrt Then
                    ' WMI methods report success as returnValue 0; any other code makes the
                    ' function return False.
                    mSts = Convert.ToInt64(qMob.InvokeMethod("SetDefaultPrinter", Nothing, Nothing).Item("returnValue"))
                    If mSts = 0 Then bSts = True Else bSts = False
                End If
            Next

            qMoc.Dispose()
            qMos.Dispose()
        End If

        oPFC.Dispose()
        oPFC = Nothing

        Return bSts
    End Function

    'ralteNix m Change Default Printer on Windows，via Windows Script Host
    '　Windows上のデフォルトプリンタを変更する（用：Windows Script Host）
    '　Change Default Printer
    Public Function ChooseDefaultPrinterWsh() As Boolean
        Dim bSts As Boolean
        Dim qPrt As String

        ' ralteNix m Call API
        Dim oPFC As New PrintDialog
        oPFC.PrinterSettings = New Printing.PrinterSettings
        oPFC.AllowPrintToFile = False
        oPFC.PrinterSettings.PrintRange = Printing.PrintRange.AllPages
        oPFC.AllowSomePages = False
        oPFC.AllowSelection = False
        oPFC.PrinterSettings.Copies = 1

        ' Cancelling the dialog skips the change and returns False.
        If oPFC.ShowDialog = DialogResult.OK Then
            qPrt = oPFC.PrinterSettings.PrinterName

            ' WScript.Network is created from its ProgID and called through reflection, so no COM
            ' reference is needed at build time.
            Dim oNetTyp As Type = Type.GetTypeFromProgID("WScript.Network")
            Dim oNet As Object = Activator.CreateInstance(oNetTyp)
            oNetTyp.InvokeMember("SetDefaultPrinter", Reflection.BindingFlags.InvokeMethod, Nothing, oNet, New Object() {qPrt})
            ' SetDefaultPrinter returns no status here, so True only means the call raised no
            ' exception; an exception is not caught and leaves the function.
            bSts = True
        End If

        oPFC.Dispose()
        oPFC = Nothing

        Return bSts
    End Function

    'ralteNix m Change Default Printer on Windows，via WMI
    '　Windows上のデフォルトプリンタを変更する（用：WMI）
    '　Change Default Printer
    Public Function bSrt_PrtSetWMI(ByVal qPrt As String) As Boolean
        ' Same lookup as ChooseDefaultPrinterWmi without the dialog; qPrt must equal a
        ' Win32_Printer Name, or the result stays False.
        Dim bSts As Boolean
        Dim mSts As Long
        Dim qMos As New System.Management.ManagementObjectSearcher("Select * from Win32_Printer")
        Dim qMoc As System.Management.ManagementObjectCollection
        Dim qMob As System.Management.ManagementObject

        qMoc = qMos.Get
        For Each qMob In qMoc
            If qMob("Name").ToString = qPrt Then
                mSts = Convert.ToInt64(qMob.InvokeMethod("SetDefaultPrinter", Nothing, Nothing).Item("returnValue"))
                If mSts = 0 Then bSts = True Else bSts = False
            End If
        Next

        qMoc.Dispose()
        qMos.Dispose()

        Return bSts
    End Function

    'ralteNix m Windows Version Check
    '　Windowsのバージョンチェック
    '　Windows Version Check
    Public Function bSrt_WinVer(ByVal jWinVerL As Decimal, ByVal jWinVerH As Decimal, ByVal nWinBldL As Integer, ByVal nWinBldH As Integer, ByVal qAppNme As String, ByVal qWinOsx As String, ByVal bCnfQst As Boolean, ByVal qUrlQst As String) As Boolean
        ' bYes lets Select Case bCnfQst read as a yes/no switch; bSts becomes True only when every
        ' check passes, and every failure path shows a message and returns False.
        Const bYes As Boolean = True
        Dim bSts As Boolean
        Dim bErr As Boolean
        Dim jWin As Decimal
        Dim nMaj As Integer
        Dim nMin As Integer
        Dim nBld As Integer
        Dim bVft As Boolean
        Dim nAns As Integer

        ' ralteNix m OSチェック
        If GetOsVersionParts(nMaj, nMin, nBld) = "" Then
            q0Msg = "" & _
                "システムエラーのため、処理できませんでした。" & vbCrLf & _
                "" & vbCrLf & _
                "（OSバージョン取得失敗）" & vbCrLf & _
                "" & vbCrLf & _
                "安全のため、" & qAppNme & "を終了します。"
            q0Ttl = "■ システムエラー ■"
            n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
        Else
            ' Major and minor are joined as text and converted with j_Cchg for a decimal range
            ' check; for example, 10 and 0 give "10.0", which is tested against jWinVerL through
            ' jWinVerH inclusive.
            jWin = AppFileHelpers.j_Cchg(nMaj.ToString & "." & nMin.ToString)
            If (jWin >= jWinVerL) And (jWin <= jWinVerH) Then ' ralteNix m Ver.開始-終了
                ' Builds are checked only from major 10 upward, because Windows 10 and later share
                ' version 10.0 and differ only by build; older versions pass on major.minor alone.
                If nMaj >= 10 Then ' ralteNix m Windows 10から
                    bVft = True
                End If
            Else ' ralteNix m NG
                bErr = True
            End If

            If bVft = True Then ' ralteNix m Windows 10からbuild
                Select Case nBld
                    ' The range is inclusive: with nWinBldL 19041 and nWinBldH 22631, build 22000
                    ' passes and 17763 sets bErr.
                    Case nWinBldL To nWinBldH
                        ' ralteNix m NOP
                    Case Else
                        bErr = True
                End Select
            End If

            If bErr = True Then
                q0Msg = "" & _
                   "現在のOS（Windows）は、" & qAppNme & "の稼動対象ではありません。" & vbCrLf & _
                   "（稼動対象OS： " & qWinOsx & "）" & vbCrLf & _
                   "" & vbCrLf & _
                   "" & qAppNme & "のファイル関連を保護するため、強制終了します。"
                q0Ttl = "■ 稼働対象OS警告 ■"
                ' With bCnfQst, the warning asks whether to open the inquiry page, and only an
                ' answer of 1 to both prompts starts qUrlQst; in either branch, bSts stays False.
                Select Case bCnfQst
                    Case bYes ' ralteNix m 問い合わせOK
                        q0Msg = q0Msg & _
                        vbCrLf & _
                        vbCrLf & vbCrLf & _
                        "弊社サイトのお問い合わせページで、（稼働対象OSについて）問い合わせますか？"
                        nAns = MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 120, True)
                        If nAns = 1 Then
                            q0Msg = "弊社サイトを表示するため、ブラウザを起動します。" & vbCrLf & vbCrLf & _
                                    "ブラウザを起動してよろしいですか？"
                            q0Ttl = "■ サイト表示 ■"
                            nAns = MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True)
                            If nAns = 1 Then
                                Try
                                    ' Starting a URL relies on the shell opening it with the
                                    ' registered browser.
                                    System.Diagnostics.Process.Start(qUrlQst)
                                Catch ex As Exception
                                    ' Inside a Catch, the VB Err object holds the caught
                                    ' exception's number and description.
                                    With Err()
                                        q0Msg = "ブラウザ起動中にエラーがありました。" & vbCrLf & vbCrLf & _
                                                "エラー内容(" & .Number.ToString & ")： " & .Description & vbCrLf & vbCrLf & _
                                                "インターネット接続環境等をご確認ください。"
                                        q0Ttl = "■ ブラウザ起動エラー ■"
                                        n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)
                                    End With 'Err()
                                End Try 'Try
                            End If 'If nAns = 1 Then
                        End If 'If nAns = 1 Then
                    Case Else ' ralteNix m 問い合わせNG
                        n0Dmy = MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 30, True)
                End Select
            Else ' ralteNix m OK
                bSts = True
            End If

        End If 'If GetOsVersionParts(nMaj, nMin, nBld) = "" Then

        a_DoEvents()
        Return bSts

    End Function

    'ralteNix m OSバージョン取得
    '　OSバージョン取得する
    Public Function q_OsVer(ByRef jRetVer As Decimal) As String
        ' Returns the raw Version text of the first Win32_OperatingSystem object, or "" on any
        ' exception; jRetVer is written only when text was read, so otherwise it keeps the
        ' caller's value.
        Dim qVer As String

        ' ralteNix m WMI(Windows Management Instrumentation)にてOS情報取得
        Try
            ' These variables are untyped and late-bound, which requires Option Strict Off for the
            ' member calls below.
            Dim objWMIService, objItems, objItem
            objWMIService = CreateObject("WbemScripting.SWbemLocator").ConnectServer()
            objItems = objWMIService.ExecQuery("Select * From Win32_OperatingSystem")
            qVer = ""
            For Each objItem In objItems
                qVer = objItem.Version.ToString
                Exit For
            Next

            If qVer <> "" Then
                Dim qWrk As String = q_StrLft(qVer, 4, 0)
                If q_StrRit(qWrk, 1, 0) = "." Then
                    qWrk = q_StrLft(qVer, 3, 0)
                End If
                ' j_Cchg turns the shortened version text into the decimal handed back through
                ' jRetVer.
                jRetVer = j_Cchg(qWrk)
            End If
            objItems = Nothing
        Catch ex As Exception
            qVer = ""
        End Try
        Return qVer

    End Function

    'ralteNix m OSバージョン詳細取得
    '　OSバージョン（Major,Minor,Build）を取得する
    Public Function GetOsVersionParts(ByRef nRetMaj As Integer, ByRef nRetMin As Integer, ByRef nRetBld As Integer) As String
        ' nCnt numbers the dot-separated parts so that only the first three are used.
        Dim nCnt As Integer
        Dim qVer As String

        ' ralteNix m WMI(Windows Management Instrumentation)にてOS情報取得
        Try
            Dim objWMIService, objItems, objItem
            objWMIService = CreateObject("WbemScripting.SWbemLocator").ConnectServer()
            objItems = objWMIService.ExecQuery("Select * From Win32_OperatingSystem")
            qVer = ""
            For Each objItem In objItems
                qVer = objItem.Version.ToString
                Exit For
            Next

            If qVer <> "" Then
                Dim qWrk As String
                ' For example, "10.0.19045" splits into 10, 0 and 19045 for major, minor and
                ' build; extra parts are ignored, and missing parts leave their ByRef values
                ' unchanged.
                Dim qVerA As String() = Split(qVer, ".")
                For Each qWrk In qVerA
                    nCnt += 1
                    Select Case nCnt
                        Case 1
                            nRetMaj = n_Cchg(qWrk)
                        Case 2
                            nRetMin = n_Cchg(qWrk)
                        Case 3
                            nRetBld = n_Cchg(qWrk)
                    End Select

                Next 'For Each qWrk In qVerA
            End If
            objItems = Nothing
        Catch ex As Exception
            qVer = ""
        End Try
        ' The full version text is returned so callers can test it against "" for failure.
        Return qVer

    End Function

End Module
