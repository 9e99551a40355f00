Imports NumberWatch

''' <summary>CloudClient's local licence rules (they fail closed).</summary>
Public Class CloudClientTests
    Private Const qMine As String = "02AA00000001"

    ''' <summary>
    ''' Writes into the shared application object that CloudClient reads. A test that depends on
    ''' this PC's address or licence count must call this first, because the values stay set for any
    ''' test that runs later.
    ''' </summary>
    Private Shared Sub ThisPc(ByVal nIstS As Integer)
        AppFileHelpers.o0App.qMacAdr = qMine
        AppFileHelpers.o0App.nIstS = nIstS
    End Sub

    <Fact>
    Public Sub ExpiryHoldsUntilTheEndOfItsDayAndNoDateIsExpired()
        ' n_Dte("now") gives today as a yyyyMMdd integer, the same form as the value built for
        ' yesterday below. An expiry date of today must still hold, yesterday must fail, and 0 (no
        ' date) counts as expired.
        Dim nToday As Integer = AppFileHelpers.n_Dte("now")
        Assert.True(CloudClient.bSky_Lmt(nToday))
        Assert.False(CloudClient.bSky_Lmt(CInt(DateTime.Today.AddDays(-1).ToString("yyyyMMdd"))))
        Assert.False(CloudClient.bSky_Lmt(0))
    End Sub

    <Fact>
    Public Sub ThisPcIsPermittedOnlyByItsMacAddress()
        ThisPc(3)
        Dim nRow As Integer
        ' Rows are split by CR LF and fields by tab, and only the second field (the address) is
        ' compared. The match is on the second line, so the expected row number is 1-based: 2.
        Dim qList As String = "PC-A" & vbTab & "02AA00000009" & vbCrLf & "PC-B" & vbTab & qMine & vbTab & "" & vbTab & "0"
        Assert.True(CloudClient.bSky_Adm(qList, nRow))
        Assert.Equal(2, nRow)
        Assert.False(CloudClient.bSky_Adm("PC-B" & vbTab & "02AA00000009", nRow))
        Assert.False(CloudClient.bSky_Adm("", nRow))
        ' With this PC's own address empty, a row whose address field is also empty must still not
        ' match.
        AppFileHelpers.o0App.qMacAdr = ""
        Assert.False(CloudClient.bSky_Adm(vbTab & "", nRow))
    End Sub

    <Fact>
    Public Sub AFreeSlotIsFoundOnlyWithinTheLicensedCount()
        ThisPc(3)
        Dim nRow As Integer
        ' A row with an empty address field (just a tab) counts as a free slot, here row 2.
        Assert.True(CloudClient.bSky_XpmOk("PC-A" & vbTab & "02AA00000009" & vbCrLf & vbTab, nRow))
        Assert.Equal(2, nRow)
        ' With both listed rows taken, the next row, 3, is free only while it is within the
        ' licensed count; with a count of 2 there is no free row.
        Assert.True(CloudClient.bSky_XpmOk("PC-A" & vbTab & "1" & vbCrLf & "PC-B" & vbTab & "2", nRow))
        Assert.Equal(3, nRow)
        ThisPc(2)
        Assert.False(CloudClient.bSky_XpmOk("PC-A" & vbTab & "1" & vbCrLf & "PC-B" & vbTab & "2", nRow))
        ThisPc(0)
        Assert.False(CloudClient.bSky_XpmOk("", nRow))
    End Sub
End Class
