Imports NumberWatch

''' <summary>
''' AppStartup.Main's rules: the first-start marker, the free edition's daily limit, the settings file
''' and the OS check, through AppStartup's own steps (private, so called by name) in Main's order.
''' </summary>
Public Class StartupTests
    ''' <summary>
    ''' Calls a private Shared step of AppStartup by name through reflection; oArgs is the argument
    ''' array, so a ByRef parameter's new value comes back in it.
    ''' </summary>
    Private Shared Sub RunStep(ByVal qName As String, ParamArray oArgs() As Object)
        GetType(AppStartup).GetMethod(qName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, oArgs)
    End Sub

    ''' <summary>Main's start-up up to the daily limit check: True when this start may go on.</summary>
    Private Shared Function Start() As Boolean
        ' Runs the two steps in Main's order, then refuses the start once the day's count in
        ' nUseDteS exceeds z1FreUseS; the tests expect aZza_RegGet to count this start.
        RunStep("aZza_Ini1")
        RunStep("aZza_RegGet")
        Return Not (AppFileHelpers.o0App.nUseDteS > AppStartup.z1FreUseS)
    End Function

    ''' <summary>
    ''' Deletes both registry keys under the app id, so a test begins as a first install; tests call
    ''' it again at the end so no count or marker leaks into other tests.
    ''' </summary>
    Private Shared Sub ForgetInstall()
        AppFileHelpers.b_RegDel(AppStartup.z1AppId & "\app")
        AppFileHelpers.b_RegDel(AppStartup.z1AppId & "\zzz")
    End Sub

    <Fact>
    Public Sub FirstStartIsMarkedOnce()
        ForgetInstall()
        ' Holds aZza_Pre's ByRef flag: True after the first call, then reset to False so the
        ' second assertion sees only what the second call wrote.
        Dim oArgs() As Object = {False}
        RunStep("aZza_Pre", oArgs)
        Assert.True(CBool(oArgs(0)))
        oArgs(0) = False
        RunStep("aZza_Pre", oArgs)
        Assert.False(CBool(oArgs(0)))
        ForgetInstall()
    End Sub

    <Fact>
    Public Sub ThreeStartsADayPassTheFourthIsRefusedAndANewDayCountsAgain()
        ForgetInstall()
        Assert.True(Start())
        Assert.True(Start())
        Assert.True(Start())
        Assert.False(Start())
        ' Stores yesterday's date, encoded as b_Reg mode 2 expects, as the last-use day, so the
        ' next start counts from 1 again instead of being refused.
        Dim qYesterday As String = DateTime.Today.AddDays(-1).ToString("yyyy/MM/dd")
        AppFileHelpers.b_Reg(2, AppStartup.z1AppId, "app", "udt", AppFileHelpers.q_PwdEnc(2, qYesterday))
        Assert.True(Start())
        Assert.Equal(1, AppFileHelpers.o0App.nUseDteS)
        ForgetInstall()
    End Sub

    <Fact>
    Public Sub SettingsFileRoundTrip()
        RunStep("aZza_Ini1")
        ' SaveSettings writes into this data folder, whose path aZza_Ini1 has just set.
        Directory.CreateDirectory(AppFileHelpers.o0App.qFolDatE)
        With SettingsFile.o1Set
            .nCboAf0Opa = 7 : .nCboAf0Clr = 2 : .nCboAm0Opa = 9 : .nCboAm0Clr = 3 : .nCboDblWait = 12
            ' A non-ASCII path checks that text survives the write and read unchanged.
            .SoundEnabled = True : .SoundFilePath = "/tmp/ベル.wav"
        End With
        Assert.True(SettingsFile.SaveSettings("set"))
        ' Re-running aZza_Ini1 puts o1Set back to its defaults (5 here), so the values checked
        ' next can only come from the file.
        RunStep("aZza_Ini1")
        Assert.Equal(5, SettingsFile.o1Set.nCboAf0Opa)
        Assert.True(SettingsFile.LoadSettings("set"))
        With SettingsFile.o1Set
            Assert.Equal({7, 2, 9, 3, 12}, {.nCboAf0Opa, .nCboAf0Clr, .nCboAm0Opa, .nCboAm0Clr, .nCboDblWait})
            Assert.True(.SoundEnabled)
            Assert.Equal("/tmp/ベル.wav", .SoundFilePath)
        End With
        File.Delete(AppFileHelpers.o0App.qFolDatE & "smb1xset.lcl")
    End Sub

    ''' <summary>Another start holds the single-start mutex (a thread of its own here): this start shows its message
    ''' and ends at once, leaving the other's registry record as it was. An owner that ended without releasing
    ''' lets the next start run.</summary>
    <Fact>
    Public Sub ASecondStartEndsWritingNothingAndAnAbandonedLockLetsTheNextStartRun()
        ForgetInstall()
        ' Stored before Main runs and compared afterwards, showing that the refused start wrote
        ' nothing to the registry.
        Dim qPad As String = AppFileHelpers.q_PwdEnc(2, "1", False)
        AppFileHelpers.b_Reg(2, AppStartup.z1AppId, "app", "pad", qPad)
        Dim oHeld As New Threading.ManualResetEvent(False), oDone As New Threading.ManualResetEvent(False)
        ' Takes the single-start lock on its own thread and keeps it until oDone; oHeld makes Main
        ' wait until the lock is really held.
        Dim oOther As New Threading.Thread(
            Sub()
                AppFileHelpers.b_AppOne("stt", AppStartup.z1AppId, AppStartup.z1AppNme, False)
                oHeld.Set()
                oDone.WaitOne()
            End Sub)
        oOther.Start()
        oHeld.WaitOne()
        ' Created before Main so its timer clicks OK inside the message box's loop; without it
        ' Main would block on the dialog.
        Dim oAns As New DialogAnswer("MessageBoxForm", "OK")
        AppStartup.Main()
        ' The other thread ends without calling b_AppOne "end", leaving the lock abandoned.
        oDone.Set()
        oOther.Join()
        Assert.Equal(1, oAns.Seen)
        Dim qVal As String = ""
        AppFileHelpers.b_Reg(1, AppStartup.z1AppId, "app", "pad", qVal)
        Assert.Equal(qPad, qVal)
        ForgetInstall()
        ' The abandoned lock must not block this start; "end" then releases it.
        Assert.True(AppFileHelpers.b_AppOne("stt", AppStartup.z1AppId, AppStartup.z1AppNme, False))
        AppFileHelpers.b_AppOne("end", AppStartup.z1AppId, AppStartup.z1AppNme, False)
    End Sub

    <Fact>
    Public Sub TheOsCheckPassesWindows10AndRefusesWindows7()
        RunStep("aZza_Ini2")
        Try
            ' This variable overrides the Windows version the check sees, so both the passing and
            ' the refused case run on any host.
            Environment.SetEnvironmentVariable("NUMBERWATCH_WINDOWS_VERSION", "10.0.19045")
            Assert.True(OsCheck())
            Environment.SetEnvironmentVariable("NUMBERWATCH_WINDOWS_VERSION", "6.1.7601")
            Dim oAns As New DialogAnswer("MessageBoxForm", "BtnNon1")
            Assert.False(OsCheck())
            Assert.Equal(1, oAns.Seen)
        Finally
            ' Clearing it in Finally lets later tests see the real version even if an assertion
            ' fails.
            Environment.SetEnvironmentVariable("NUMBERWATCH_WINDOWS_VERSION", Nothing)
        End Try
    End Sub

    Private Shared Function OsCheck() As Boolean
        Return SystemTools.bSrt_WinVer(AppStartup.j1WinVerL, AppStartup.j1WinVerH, AppStartup.n1WinBldL, AppStartup.n1WinBldH,
                                       AppStartup.z1AppNme, AppStartup.q1WinOsx, True, AppStartup.QuestionPageUrl)
    End Function
End Class
