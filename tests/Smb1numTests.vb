Imports smb1num

''' <summary>
''' The number change tool's jobs, through NumberWatchForm as Program.Main sets it up: defaults, the two
''' saved buffers loaded from dat/, then the form.
''' </summary>
Public Class Smb1numTests
    ''' <summary>
    ''' The dat folder sits beside the tool's path and is shared by every test in this class, so
    ''' each test starts with ClearSaved before writing or loading anything.
    ''' </summary>
    Private Shared ReadOnly qDat As String = Path.Combine(AppFileHelpers.q_AppPth(False), "dat")

    ''' <summary>
    ''' Saved files pass through q_PwdEnc and q_PwdDec with the same mode 2. The tests can therefore
    ''' write input in the tool's saved form and read its output back as plain text.
    ''' </summary>
    Private Shared Sub WriteSaved(ByVal qFil As String, ByVal qClp As String)
        File.WriteAllText(Path.Combine(qDat, qFil), AppFileHelpers.q_PwdEnc(2, qClp))
    End Sub

    Private Shared Function ReadSaved(ByVal qFil As String) As String
        Return AppFileHelpers.q_PwdDec(2, File.ReadAllText(Path.Combine(qDat, qFil)))
    End Function

    ''' <summary>Program.Main's steps up to the form.</summary>
    Private Shared Function StartTool() As NumberWatchForm
        ' The two buffers first get their defaults. LoadData then replaces them from the dat files
        ' where those exist, so a test that writes no file sees the defaults.
        Program.q1ClpStr = Program.qZza_ClpStr()
        Program.q1ClpNum = Program.qZza_ClpNum()
        DataStorage.LoadData("str")
        DataStorage.LoadData("num")
        Dim oFrm As New NumberWatchForm
        oFrm.Show()
        DialogAnswer.Pump(300)
        Return oFrm
    End Function

    ''' <summary>An empty data folder, as the main program leaves it.</summary>
    Private Shared Sub ClearSaved()
        If Directory.Exists(qDat) Then Directory.Delete(qDat, True)
        Directory.CreateDirectory(qDat)
    End Sub

    <Fact>
    Public Sub SavedValuesShowAndRunChangesTheNumbersUntilStopped()
        ClearSaved()
        ' Display buffer: each colour is nine digits, three per channel, so "255000000" is red
        ' 255, green 0, blue 0 for the number's text. "000000255" is the blue behind number 2.
        ' Then come font name "Serif", size 20 and a True that shows up as bold.
        WriteSaved("smb1xs.lcl", vbTab & "255000000" & vbCrLf & vbTab & "000000255" & vbCrLf & "Serif" & vbCrLf & "20" & vbCrLf & "True" & vbCrLf & "False" & vbCrLf & "False")
        ' Number buffer: value, step and interval for number 1 (10, 2.5, 1), then the same for
        ' number 2 (50, -1, 0). One tick therefore turns 10 into 12.5, and the interval 0 keeps
        ' number 2 at 50.
        WriteSaved("smb1xn.lcl", "10" & vbCrLf & "2.5" & vbCrLf & "1" & vbCrLf & "50" & vbCrLf & "-1" & vbCrLf & "0")
        Dim oFrm As NumberWatchForm = StartTool()
        Try
            oFrm.BtnExe1.PerformClick()
            Assert.Equal("10", oFrm.LblNum1.Text)
            Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, oFrm.LblNum1.ForeColor.ToArgb)
            Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb, oFrm.LblNum2.BackColor.ToArgb)
            Assert.True(oFrm.LblNum1.Font.Bold)
            Assert.Equal(20.0F, oFrm.LblNum1.Font.Size)
            Assert.False(oFrm.XssNum1.Enabled)
            For nTurn As Integer = 1 To 1000                ' turns of 10 ms or more: the 1 s timer ticks within 100
                DialogAnswer.Pump(10)
                If oFrm.LblNum1.Text <> "10" Then Exit For
            Next
            Assert.Equal("12.5", oFrm.LblNum1.Text)
            Assert.Equal("50", oFrm.LblNum2.Text)           ' interval 0: number 2 stays still
            ' After Stop, 1200 ms of pumping covers more than one 1 s tick. An unchanged label
            ' shows the timer really stopped, and the grid, disabled while running, is enabled
            ' again.
            oFrm.BtnStp1.PerformClick()
            Dim qStop As String = oFrm.LblNum1.Text
            DialogAnswer.Pump(1200)
            Assert.Equal(qStop, oFrm.LblNum1.Text)
            Assert.True(oFrm.XssNum1.Enabled)
        Finally
            oFrm.Close() : oFrm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ColourAndFontDialogsSetTheDisplayGrid()
        ClearSaved()
        Dim oFrm As NumberWatchForm = StartTool()
        Try
            ' Row 1 (text colour) opens the colour dialog; the user picks green and presses OK.
            Dim oAns As New DialogAnswer("DialogForm", "OK", Sub() oFrm.ColorChooser.Color = Color.FromArgb(0, 128, 0))
            ' ClickCell takes 0-based (row, column) while SpreadHelper takes 1-based (column,
            ' row), so the clicked cell (0, 0) is read back as column 2, row 1 for its colour
            ' code.
            GridInput.ClickCell(oFrm.XssStr1, 0, 0)
            Assert.Equal(1, oAns.Seen)
            Assert.Equal("000128000", SpreadHelper.qXss_GetTxt(oFrm.XssStr1, 2, 1))
            Assert.Equal(Color.FromArgb(0, 128, 0).ToArgb, oFrm.XssStr1.ActiveSheet.Cells(0, 0).BackColor.ToArgb)
            ' Row 3 (font) opens the font dialog; only the name is kept.
            oAns = New DialogAnswer("DialogForm", "OK", Sub() oFrm.FontChooser.Font = New Font(FontFamily.GenericMonospace, 12))
            GridInput.ClickCell(oFrm.XssStr1, 2, 0)
            Assert.Equal(1, oAns.Seen)
            Assert.Equal(FontFamily.GenericMonospace.Name, SpreadHelper.qXss_GetTxt(oFrm.XssStr1, 1, 3))
        Finally
            oFrm.Close() : oFrm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CountersCountToTheCapAndReset()
        ClearSaved()
        Dim oFrm As NumberWatchForm = StartTool()
        Try
            ' A thousand presses run past the cap, so the label shows "999+". Reset followed by a
            ' single press then gives "1", so Reset brings the count back to zero.
            For n As Integer = 1 To 1000
                oFrm.BtnPls2.PerformClick()
            Next
            Assert.Equal("999+", oFrm.LblCnt2.Text)
            oFrm.BtnRst2.PerformClick()
            oFrm.BtnPls2.PerformClick()
            Assert.Equal("1", oFrm.LblCnt2.Text)
        Finally
            oFrm.Close() : oFrm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ResetAfterConfirmRestoresTheDefaultsAndClosingSavesThem()
        ClearSaved()
        WriteSaved("smb1xn.lcl", "1" & vbCrLf & "1" & vbCrLf & "1" & vbCrLf & "2" & vbCrLf & "2" & vbCrLf & "2")
        Dim oFrm As NumberWatchForm = StartTool()
        ' The answer is registered before the click, so the confirmation box that Reset opens is
        ' answered with BtnYes1; Seen counts how many times that box appeared.
        Dim oAns As New DialogAnswer("MessageBoxForm", "BtnYes1")
        oFrm.BtnRst0.PerformClick()
        Assert.Equal(1, oAns.Seen)
        ' Closing the form writes both buffers. The number file must then equal the defaults, even
        ' though the test wrote other values before start, and the display file begins with the
        ' default colours and font name.
        oFrm.Close() : oFrm.Dispose()
        Assert.Equal(Program.qZza_ClpNum(), ReadSaved("smb1xn.lcl"))
        Assert.StartsWith(vbTab & "000000000" & vbCrLf & vbTab & "245245245" & vbCrLf & "ＭＳ ゴシック", ReadSaved("smb1xs.lcl"))
    End Sub

    <Fact>
    Public Sub MoveToTopLeftAndBackToTheCentre()
        ClearSaved()
        Dim oFrm As NumberWatchForm = StartTool()
        Try
            oFrm.BtnMov1.PerformClick()
            Assert.Equal(New Point(0, 0), oFrm.Location)
            oFrm.BtnMov2.PerformClick()
            Dim oScr As Rectangle = Screen.PrimaryScreen.WorkingArea
            ' Centring uses integer division of the leftover width, e.g. a working area 1920 wide
            ' from 0 and a form 400 wide give 0 + (1920 - 400) \ 2 = 760.
            Assert.Equal(oScr.Left + (oScr.Width - oFrm.Width) \ 2, oFrm.Left)
        Finally
            oFrm.Close() : oFrm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MissingFilesGiveTheDefaults()
        ClearSaved()
        Program.q1ClpNum = Program.qZza_ClpNum()
        ' With no file present LoadData still returns True and leaves the buffer exactly as the
        ' defaults set it.
        Assert.True(DataStorage.LoadData("num"))
        Assert.Equal(Program.qZza_ClpNum(), Program.q1ClpNum)
    End Sub

    <Fact>
    Public Sub AnUnreadableFileBringsTheRetryPromptAndKeepsTheBuffer()
        ClearSaved()
        ' This text was not written through q_PwdEnc, so LoadData cannot read it. It shows the
        ' retry prompt, answered with BtnNon1, returns False and leaves the default buffer
        ' untouched.
        File.WriteAllText(Path.Combine(qDat, "smb1xs.lcl"), "not saved by the tool")
        Program.q1ClpStr = Program.qZza_ClpStr()
        Dim oAns As New DialogAnswer("MessageBoxForm", "BtnNon1")
        Assert.False(DataStorage.LoadData("str"))
        Assert.Equal(1, oAns.Seen)
        Assert.Equal(Program.qZza_ClpStr(), Program.q1ClpStr)
    End Sub
End Class
