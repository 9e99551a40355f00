Imports NumberWatch

''' <summary>
''' The number-frame view (AuxSpreadHolder with frame ①) and the system test (SystemTestForm with frame ⓪),
''' set up as AppStartup.Main (aZza_Ini1, aZza_Ini2 for the free edition) and MainForm.ChangeView("aaf") do it.
''' The numbers are shown on screen by the test and read through the program's own capture and OCR.
''' </summary>
Public Class NumberFrameTests
    Implements IDisposable

    Private ReadOnly qTmp As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "NumberFrameTests" & Guid.NewGuid.ToString("N"))).FullName
    Private ReadOnly oOld As Object() = {AppStartup.FrameCount, AppStartup.Window0FileName, AppStartup.ReadClipboards, AppStartup.ReadFileNames,
        SettingsFile.o1Set, FormLauncher.NumberFrameWindow, FormLauncher.FrameWindow01, FormLauncher.StxWindow, FormLauncher.FrameWindow00,
        AppStartup.TextDataFilePath, AppStartup.q1FilStxPng, AppStartup.q1FilStzPng}
    Private ReadOnly oShown As New List(Of Form)

    Public Sub New()
        ' AppStartup.Main: one frame (free edition), the frame look and the profile file (aZza_Ini1), the capture
        ' file, the OCR engine; and FormLauncher's windows as new at a program start.
        AppStartup.FrameCount = 1
        SettingsFile.o1Set.nCboAf0Opa = 5 : SettingsFile.o1Set.nCboAf0Clr = 6
        AppStartup.ReadClipboards = New String(9) {} : AppStartup.ReadFileNames = New String(9) {}
        AppStartup.ReadFileNames(1) = Path.Combine(qTmp, "smb1xf01.lcl")
        AppStartup.Window0FileName = Path.Combine(qTmp, "w0.png")
        AppStartup.Window0Changed = True
        OcrHelper.aOcr_Exe(AppFileHelpers.q_AppPth(True))
        FormLauncher.NumberFrameWindow = New AuxSpreadHolder : FormLauncher.FrameWindow01 = New CircleOneFrame
        FormLauncher.StxWindow = New SystemTestForm : FormLauncher.FrameWindow00 = New CircleZeroFrame
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each oFrm As Form In oShown.Concat({FormLauncher.FrameWindow01, FormLauncher.NumberFrameWindow, FormLauncher.FrameWindow00, FormLauncher.StxWindow})
            oFrm.Dispose()
        Next
        AppStartup.FrameCount = CInt(oOld(0)) : AppStartup.Window0FileName = CStr(oOld(1))
        AppStartup.ReadClipboards = CType(oOld(2), String()) : AppStartup.ReadFileNames = CType(oOld(3), String())
        SettingsFile.o1Set = CType(oOld(4), SettingsFile.SetStr)
        FormLauncher.NumberFrameWindow = CType(oOld(5), AuxSpreadHolder) : FormLauncher.FrameWindow01 = CType(oOld(6), CircleOneFrame)
        FormLauncher.StxWindow = CType(oOld(7), SystemTestForm) : FormLauncher.FrameWindow00 = CType(oOld(8), CircleZeroFrame)
        AppStartup.TextDataFilePath = CStr(oOld(9)) : AppStartup.q1FilStxPng = CStr(oOld(10)) : AppStartup.q1FilStzPng = CStr(oOld(11))
        Directory.Delete(qTmp, True)
    End Sub

    Private Sub ShowForm(ByVal oFrm As Form)
        oShown.Add(oFrm)
        oFrm.Show()
        DialogAnswer.Pump(300)
    End Sub

    ''' <summary>A borderless window at oRct on screen, white, with qNum in large black digits.</summary>
    Private Sub ShowNumber(ByVal qNum As String, ByVal oRct As Rectangle)
        Dim oFrm As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual, .Bounds = oRct, .BackColor = Color.White}
        oFrm.Controls.Add(New Label With {.Text = qNum, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font(FontFamily.GenericSansSerif, 28)})
        ShowForm(oFrm)
    End Sub

    ''' <summary>
    ''' The number-frame view with frame ①'s saved profile (rectangle and corrections, not shown): the view
    ''' is shown, then MainForm's first ChangeView("aaf") pastes the profile into the grid.
    ''' </summary>
    Private Function OpenFrameView(ByVal oRct As Rectangle, Optional ByVal qUpb As String = "通常", Optional ByVal qUpk As String = "通常") As AuxSpreadHolder
        Dim oAaf As AuxSpreadHolder = FormLauncher.NumberFrameWindow
        oAaf.StartPosition = FormStartPosition.Manual : oAaf.Location = Point.Empty
        ShowForm(oAaf)
        AppStartup.ReadClipboards(1) = String.Join(vbCrLf, {"", "", "", oRct.Left, oRct.Top, oRct.Width, oRct.Height, qUpb, qUpk, "0", "", "False"})
        SpreadHelper.aXss_SetClp(oAaf.XssAaf1, 1, 1, 1, oAaf.XssAaf1.ActiveSheet.RowCount, AppStartup.ReadClipboards(1), False, True)
        Return oAaf
    End Function

    ''' <summary>A user's drag of a frame with the left button: press at (10,10) in it, move by (nDx,nDy), release.</summary>
    Private Shared Sub DragFrame(ByVal oFra As Form, ByVal nDx As Integer, ByVal nDy As Integer)
        Dim fMou As Action(Of String, Integer, Integer) =
            Sub(q, x, y) GetType(Control).GetMethod(q, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oFra, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
        fMou("OnMouseDown", 10, 10) : fMou("OnMouseMove", 10 + nDx, 10 + nDy) : fMou("OnMouseUp", 10 + nDx, 10 + nDy)
    End Sub

    Private Shared Function GridRows(ByVal oXss As FarPoint.Win.Spread.FpSpread, ByVal nRowS As Integer, ByVal nRowE As Integer) As String()
        Return Enumerable.Range(nRowS, nRowE - nRowS + 1).Select(Function(r) SpreadHelper.qXss_GetTxt(oXss, 1, r)).ToArray
    End Function

    <Fact>
    Public Sub ReadButtonReadsTheNumberUnderFrameOne()
        Dim oRct As New Rectangle(1000, 500, 240, 90)      ' near the right edge: twice its size would reach past it
        ShowNumber("8352", oRct)
        Dim oAaf As AuxSpreadHolder = OpenFrameView(oRct)

        GridInput.ClickCell(oAaf.XssAaf1, AppStartup.z1AafRowDsp - 1, 0)      ' 表示
        DialogAnswer.Pump(300)
        GridInput.ClickCell(oAaf.XssAaf1, AppStartup.z1AafRowRed - 1, 0)      ' ↓読取実行

        Assert.Equal("8352", oAaf.LblNum1.Text)
        Assert.Equal(New Size(oRct.Width - 14, oRct.Height - 7), oAaf.PicImg1.Image.Size)
        Assert.True(FormLauncher.FrameWindow01.Visible)
    End Sub

    <Fact>
    Public Sub CorrectionsScaleTheCaptureAndTurnItIntoBitsAtTheThreshold()
        ' 補正B: 4 times; 平均対応: brightness 0.5. The left half is darker than that, the right half lighter.
        Dim oRct As New Rectangle(700, 500, 120, 60)
        Dim oSrf As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual, .Bounds = oRct, .BackColor = Color.FromArgb(180, 180, 180)}
        oSrf.Controls.Add(New Panel With {.Dock = DockStyle.Left, .Width = 60, .BackColor = Color.FromArgb(80, 80, 80)})
        ShowForm(oSrf)
        Dim oAaf As AuxSpreadHolder = OpenFrameView(oRct, "補正B", "平均対応")

        GridInput.ClickCell(oAaf.XssAaf1, AppStartup.z1AafRowDsp - 1, 0)
        DialogAnswer.Pump(300)
        GridInput.ClickCell(oAaf.XssAaf1, AppStartup.z1AafRowRed - 1, 0)

        Using oBmp As New Bitmap(AppStartup.Window0FileName)
            Assert.Equal(New Size((120 - 14) * 4, (60 - 7) * 4), oBmp.Size)
            Assert.Equal(Imaging.PixelFormat.Format1bppIndexed, oBmp.PixelFormat)
            Assert.Equal(Color.Black.ToArgb, oBmp.GetPixel(8, 8).ToArgb)
            Assert.Equal(Color.White.ToArgb, oBmp.GetPixel(oBmp.Width - 8, oBmp.Height - 8).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub DraggingAndSizingFrameOneWritesItsRectangleToTheGrid()
        Dim oAaf As AuxSpreadHolder = OpenFrameView(New Rectangle(100, 100, 80, 40))
        GridInput.ClickCell(oAaf.XssAaf1, AppStartup.z1AafRowDsp - 1, 0)
        DialogAnswer.Pump(300)
        Dim oFra As Form = FormLauncher.FrameWindow01

        DragFrame(oFra, 50, 25)
        Assert.Equal({"150", "125", "80", "40"}, GridRows(oAaf.XssAaf1, AppStartup.z1AafRowLft, AppStartup.z1AafRowHei))
        oFra.Size = New Size(150, 60)
        Assert.Equal({"150", "125", "150", "60"}, GridRows(oAaf.XssAaf1, AppStartup.z1AafRowLft, AppStartup.z1AafRowHei))
    End Sub

    <Fact>
    Public Sub SystemTestLoadsStxDatPlacesFrameZeroAndReadsTheSample()
        ' The maker's files, which aZza_Ini1 names in the app folder.
        AppStartup.TextDataFilePath = Path.Combine(qTmp, "stx.dat")
        AppStartup.q1FilStxPng = Path.Combine(qTmp, "stx.png")
        AppStartup.q1FilStzPng = Path.Combine(qTmp, "stz.png")
        File.WriteAllText(AppStartup.TextDataFilePath, String.Join(vbCrLf, {"300", "200", "170", "70", "補正A", "通常", "0"}), Text.Encoding.GetEncoding("shift_jis"))
        Using oBmp As New Bitmap(295, 149), oGrf As Graphics = Graphics.FromImage(oBmp), oFnt As New Font(FontFamily.GenericSansSerif, 28)
            oGrf.Clear(Color.White)
            oGrf.DrawString("4567", oFnt, Brushes.Black, 30, 40)
            oBmp.Save(AppStartup.q1FilStxPng, Imaging.ImageFormat.Png)
        End Using
        Dim oGrd As String() = Nothing, oFraRct As Rectangle, bFraVis As Boolean, oMov As String() = Nothing, oPic As Point, qNum As String = ""

        ' Inside the modal window: what it loaded, then the user drags frame ⓪ onto the sample number,
        ' reads it (row 8 「↓読取実行」) and closes.
        Dim oAns As New DialogAnswer("SystemTestForm", "BtnClo1",
            Sub()
                Dim oStx As SystemTestForm = FormLauncher.StxWindow, oFra As Form = FormLauncher.FrameWindow00
                DialogAnswer.Pump(300)
                oGrd = GridRows(oStx.SpreadGrid, oStx.z2RowLft, oStx.z2RowSpe)
                oFraRct = oFra.Bounds : bFraVis = oFra.Visible
                oPic = oStx.SheetImageBox.PointToScreen(New Point(15, 30))
                DragFrame(oFra, oPic.X - oFra.Left, oPic.Y - oFra.Top)
                oMov = GridRows(oStx.SpreadGrid, oStx.z2RowLft, oStx.z2RowTop)
                DialogAnswer.Pump(300)
                GridInput.ClickCell(oStx.SpreadGrid, oStx.z2RowRed - 1, 0)
                qNum = oStx.LblNum1.Text
            End Sub)
        FormLauncher.RunCommand("stx1", 1, False)

        Assert.Equal(1, oAns.Seen)
        Assert.Equal({"300", "200", "170", "70", "補正A", "通常", "0"}, oGrd)
        Assert.Equal(New Rectangle(300, 200, 170, 70), oFraRct)
        Assert.True(bFraVis)
        Assert.Equal({oPic.X.ToString, oPic.Y.ToString}, oMov)
        Assert.Equal("4567", qNum)
        Assert.False(FormLauncher.FrameWindow00.Visible)
    End Sub

    <Fact>
    Public Sub AnEmptyStxDatEndsTheSystemTestWithItsMessageAndLeavesNoFrameZero()
        AppStartup.TextDataFilePath = Path.Combine(qTmp, "stx.dat")
        File.WriteAllText(AppStartup.TextDataFilePath, "")
        Dim oAns As New DialogAnswer("MessageBoxForm", "OkButton")
        FormLauncher.RunCommand("stx1", 1, False)
        Assert.Equal(1, oAns.Seen)
        Assert.StartsWith("ファイルエラーで「システムテスト」を実行できない", AppFileHelpers.q0Msg)
        Assert.False(FormLauncher.FrameWindow00.Visible)
    End Sub

End Class
