Imports NumberWatch

''' <summary>CloudClient's local licence rules (they fail closed) and a server call that cannot reach its server.</summary>
Public Class CloudClientTests
    Private Const qMine As String = "02AA00000001"

    Private Shared Sub ThisPc(ByVal nIstS As Integer)
        AppFileHelpers.o0App.qMacAdr = qMine
        AppFileHelpers.o0App.nIstS = nIstS
    End Sub

    <Fact>
    Public Sub ExpiryHoldsUntilTheEndOfItsDayAndNoDateIsExpired()
        Dim nToday As Integer = AppFileHelpers.n_Dte("now")
        Assert.True(CloudClient.bSky_Lmt(nToday))
        Assert.False(CloudClient.bSky_Lmt(CInt(DateTime.Today.AddDays(-1).ToString("yyyyMMdd"))))
        Assert.False(CloudClient.bSky_Lmt(0))
    End Sub

    <Fact>
    Public Sub ThisPcIsPermittedOnlyByItsMacAddress()
        ThisPc(3)
        Dim nRow As Integer
        Dim qList As String = "PC-A" & vbTab & "02AA00000009" & vbCrLf & "PC-B" & vbTab & qMine & vbTab & "" & vbTab & "0"
        Assert.True(CloudClient.bSky_Adm(qList, nRow))
        Assert.Equal(2, nRow)
        Assert.False(CloudClient.bSky_Adm("PC-B" & vbTab & "02AA00000009", nRow))
        Assert.False(CloudClient.bSky_Adm("", nRow))
        AppFileHelpers.o0App.qMacAdr = ""
        Assert.False(CloudClient.bSky_Adm(vbTab & "", nRow))
    End Sub

    <Fact>
    Public Sub AFreeSlotIsFoundOnlyWithinTheLicensedCount()
        ThisPc(3)
        Dim nRow As Integer
        Assert.True(CloudClient.bSky_XpmOk("PC-A" & vbTab & "02AA00000009" & vbCrLf & vbTab, nRow))
        Assert.Equal(2, nRow)
        Assert.True(CloudClient.bSky_XpmOk("PC-A" & vbTab & "1" & vbCrLf & "PC-B" & vbTab & "2", nRow))
        Assert.Equal(3, nRow)
        ThisPc(2)
        Assert.False(CloudClient.bSky_XpmOk("PC-A" & vbTab & "1" & vbCrLf & "PC-B" & vbTab & "2", nRow))
        ThisPc(0)
        Assert.False(CloudClient.bSky_XpmOk("", nRow))
    End Sub

    <Fact>
    Public Sub AnUnreachableLicenceServerFailsWithItsErrorAndTheEditionStaysFree()
        AppFileHelpers.o0App.nKndPaid = 0
        AppFileHelpers.o0App.qPwd = ""
        Dim qTxt As String = "", nErr As Integer, qErr As String = ""
        Assert.False(CloudClient.bSky_GetXus3("http://127.0.0.1:9/1234.sku", qTxt, nErr, qErr))
        Assert.NotEqual(0, nErr)
        Assert.NotEqual("", qErr)
        Assert.False(CloudClient.bSky_GetSkv("http://127.0.0.1:9/1234.skv", nErr, qErr))
        Assert.Equal(0, AppFileHelpers.o0App.nKndPaid)
        Assert.Equal("", AppFileHelpers.o0App.qPwd)
    End Sub
End Class
