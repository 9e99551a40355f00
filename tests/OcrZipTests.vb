Imports NumberWatch

Public Class OcrZipTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, named with a fresh GUID, so
    ''' repeated or parallel runs never share the PNG or zip files; the constructor creates it and
    ''' Dispose removes it with everything inside.
    ''' </summary>
    Private ReadOnly qTmp As String = Path.Combine(Path.GetTempPath(), "OcrZipTests" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(qTmp)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(qTmp, True)
    End Sub

    '白地に黒字の数値をビットマップに描き、PNGで保存する（プログラムが取り込んだ画像の渡し方と同じ）
    <Theory>
    <InlineData("123")>
    <InlineData("-45.5")>
    Public Sub OcrReadsTheNumberFromADrawnPng(qNum As String)
        Dim qPng As String = Path.Combine(qTmp, "w0.png")
        Using oBmp As New Bitmap(240, 80), oGrf As Graphics = Graphics.FromImage(oBmp), oFnt As New Font(FontFamily.GenericSansSerif, 24)
            oGrf.Clear(Color.White)
            oGrf.DrawString(qNum, oFnt, Brushes.Black, 10, 15)
            oBmp.Save(qPng, Imaging.ImageFormat.Png)
        End Using

        ' The OCR calls run in this order: aOcr_Exe is given the temp folder, aOcr_CtlInn is given
        ' the saved PNG, and then qOcr_CtlNum returns the text it read.
        OcrHelper.aOcr_Exe(qTmp)
        OcrHelper.aOcr_CtlInn(qPng)

        ' Both theory cases must come back character for character, so "-45.5" checks that the
        ' minus sign and the decimal point survive as well as the digits.
        Assert.Equal(qNum, OcrHelper.qOcr_CtlNum())
    End Sub

    ''' <summary>
    ''' Writes two small files and packs them with bXc1_ZipFilPak. The list leaves slot 0 empty and
    ''' holds the paths at 1 and 2, matching the count 2. The zip path comes back through qZip.
    ''' </summary>
    Private Function qZip_Pak(qPwd As String) As String
        File.WriteAllText(Path.Combine(qTmp, "smb1xf01.lcl"), "frame 1")
        File.WriteAllText(Path.Combine(qTmp, "smb1xs.lcl"), "設定")
        Dim qZip As String = ""
        Assert.True(ZipTools.bXc1_ZipFilPak(2, {"", Path.Combine(qTmp, "smb1xf01.lcl"), Path.Combine(qTmp, "smb1xs.lcl")},
                                           qTmp, qPwd, "bak", qZip))
        Return qZip
    End Function

    <Fact>
    Public Sub ZipPacksAndUnpacksWithThePassword()
        Dim qZip As String = qZip_Pak("pw1")
        Dim qOut As String = Directory.CreateDirectory(Path.Combine(qTmp, "out")).FullName

        ' Unpacks into a separate "out" folder so the extracted files cannot be confused with the
        ' originals still lying in qTmp.
        Assert.True(ZipTools.bXc1_ZipFilExp(1, {"", qZip}, qOut, "pw1"))

        Assert.Equal("frame 1", File.ReadAllText(Path.Combine(qOut, "smb1xf01.lcl")))
        Assert.Equal("設定", File.ReadAllText(Path.Combine(qOut, "smb1xs.lcl")))
    End Sub

    <Fact>
    Public Sub ZipUnpackWithAWrongPasswordFails()
        Dim qZip As String = qZip_Pak("pw1")
        Dim qOut As String = Directory.CreateDirectory(Path.Combine(qTmp, "out")).FullName
        Dim nErr As Integer = 0, qErr As String = ""

        ' With the wrong password the call returns False and reports a nonzero nErr, and the file
        ' check below shows that nothing was extracted.
        Assert.False(ZipTools.bXc1_ZipFilExp(1, {"", qZip}, qOut, "pw2", nErr, qErr))

        Assert.NotEqual(0, nErr)
        Assert.False(File.Exists(Path.Combine(qOut, "smb1xf01.lcl")))
    End Sub

End Class
