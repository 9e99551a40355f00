Imports NumberWatch

''' <summary>
''' The run view (NumericWatchForm, grid ReadingSheet, column 1): conditions, the watch run over a label
''' of the test's own window through number frame ①, clear and resume.
''' </summary>
Public Class WatchRunTests
    Implements IClassFixture(Of MainWindowFixture)
    Private nClicks As Integer
    Private ReadOnly oLbl As New Label With {.Location = New Point(20, 20), .Size = New Size(120, 50), .BackColor = Color.White,
                                             .ForeColor = Color.Black, .Font = New Font(FontFamily.GenericSansSerif, 24)}
    Private ReadOnly oBtn As New Button With {.Text = "+", .Location = New Point(180, 100), .Size = New Size(80, 40)}

    Private Shared ReadOnly Property Sheet As FarPoint.Win.Spread.FpSpread
        Get
            Return FormLauncher.NumericWatchWindow.ReadingSheet
        End Get
    End Property

    ''' <summary>Rows 1 to 6: condition 1, combination, condition 2, resume.</summary>
    Private Shared Sub SetConditions(ByVal qNum1 As String, ByVal qCmp1 As String, ByVal qMode As String,
                                     ByVal qNum2 As String, ByVal qCmp2 As String, Optional ByVal qResume As String = "しない")
        ShowView(Function(m) m.RunButton)
        Dim qRows() As String = {qNum1, qCmp1, qMode, qNum2, qCmp2, qResume}
        For nRow As Integer = 1 To 6
            SpreadHelper.aXss_SetTxt(Sheet, 1, nRow, qRows(nRow - 1))
        Next
    End Sub

    ''' <summary>The run's judgement of one reading (the form's own, private, so called by name).</summary>
    Private Shared Function Judge(ByVal qReading As String) As Boolean
        InputHelper.LoadConditionRules()
        Return CBool(GetType(NumericWatchForm).GetMethod("bAax_ExeCnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(FormLauncher.NumericWatchWindow, {1, qReading}))
    End Function

    Private Shared Function Judged(ByVal ParamArray qReadings() As String) As String
        Return String.Concat(qReadings.Select(Function(q) If(Judge(q), "T", "F")))
    End Function

    <Theory>
    <InlineData("未満", "TFF")>
    <InlineData("以下", "TTF")>
    <InlineData("以上", "FTT")>
    <InlineData("より大きい", "FFT")>
    <InlineData("同値", "FTF")>
    <InlineData("以外", "TFT")>
    Public Sub EachComparatorJudgesBelowAtAndAbove(ByVal qCmp As String, ByVal qExpected As String)
        SetConditions("20", qCmp, "AND判定", "0", "－")
        Assert.Equal(qExpected, Judged("19", "20", "20.0001"))
    End Sub

    <Theory>
    <InlineData("AND判定", "以上", "10", "以下", "20", "FTF")>
    <InlineData("OR判定", "以下", "10", "以上", "20", "TFT")>
    <InlineData("OR判定", "以上", "10", "－", "20", "FTT")>
    <InlineData("条件１のみ判定", "以上", "10", "以上", "20", "FTT")>
    <InlineData("条件２のみ判定", "以上", "20", "以上", "10", "FTT")>
    Public Sub EachCombinationJudges5And15And25(ByVal qMode As String, ByVal qCmp1 As String, ByVal qNum1 As String,
                                                ByVal qCmp2 As String, ByVal qNum2 As String, ByVal qExpected As String)
        SetConditions(qNum1, qCmp1, qMode, qNum2, qCmp2)
        Assert.Equal(qExpected, Judged("5", "15", "25"))
    End Sub

    ''' <summary>
    ''' The label shows qNumber; frame ① lies over it (rows 4 to 7 of the number-frame grid, the label
    ''' and a little white around it once the read inset is taken off) and marker ① over the button. Then
    ''' 数値読取実行, with fTick called every 100 ms while it runs (it may press 数値読取停止).
    ''' </summary>
    Private Sub Run(ByVal qNumber As String, Optional ByVal fTick As Action = Nothing)
        oLbl.Text = qNumber
        AddHandler oBtn.Click, Sub() nClicks += 1
        Dim oFrm As Form = ShowTarget(oLbl, oBtn)
        Dim oTmr As New Timer With {.Interval = 100}
        Try
            PlaceMarkerOver(oBtn)
            SpreadHelper.aXss_SetTxt(FormLauncher.ClickMouseWindow.MouseSpread, 1, AppStartup.z1AamRowClk, "クリック")
            SpreadHelper.aXss_SetChk(FormLauncher.ClickMouseWindow.MouseSpread, 1, AppStartup.z1AamRowRtn, False)
            ShowView(Function(m) m.NumberFrameButton)
            Dim oAaf As FarPoint.Win.Spread.FpSpread = FormLauncher.NumberFrameWindow.XssAaf1
            Dim oRct As Rectangle = oLbl.RectangleToScreen(oLbl.ClientRectangle)
            Dim nRows() As Integer = {oRct.X - 6 - 7, oRct.Y - 6, oRct.Width + 12 + 14, oRct.Height + 12 + 7}
            For nRow As Integer = AppStartup.z1AafRowLft To AppStartup.z1AafRowHei
                SpreadHelper.aXss_SetTxt(oAaf, 1, nRow, nRows(nRow - AppStartup.z1AafRowLft).ToString)
            Next
            SpreadHelper.aXss_SetTxt(oAaf, 1, AppStartup.z1AafRowUpb, "通常")
            SpreadHelper.aXss_SetTxt(oAaf, 1, AppStartup.z1AafRowUpk, "通常")
            SpreadHelper.aXss_SetChk(oAaf, 1, AppStartup.z1AafRowExi, True)
            ShowView(Function(m) m.RunButton)
            If fTick IsNot Nothing Then AddHandler oTmr.Tick, Sub() fTick()
            oTmr.Start()
            FormLauncher.NumericWatchWindow.BtnExe1.PerformClick()
            oTmr.Stop()
            DialogAnswer.Pump(300)
        Finally
            oTmr.Dispose()
            SpreadHelper.aXss_SetChk(FormLauncher.NumberFrameWindow.XssAaf1, 1, AppStartup.z1AafRowExi, False)
            oFrm.Close() : oFrm.Dispose()
        End Try
    End Sub

    ''' <summary>Row 7 「クリア」, answered yes.</summary>
    Private Shared Sub ClearColumn()
        Dim oAns As New DialogAnswer("MessageBoxForm", "BtnYes1")
        GridInput.ClickCell(Sheet, AppStartup.z1AaxRowCls - 1, 0)
        Assert.Equal(1, oAns.Seen)
    End Sub

    Private Shared Function Row(ByVal nRow As Integer) As String
        Return SpreadHelper.qXss_GetTxt(Sheet, 1, nRow)
    End Function

    <Fact>
    Public Sub ARunReadsJudgesCountsShowsTheStatusClicksTheMarkerAndRetiresTheFrame()
        SetConditions("20", "以上", "AND判定", "0", "－")
        ClearColumn()
        SettingsFile.o1Set.SoundEnabled = True             ' the default sound file is not on this host
        Try
            Run("25")
        Finally
            SettingsFile.o1Set.SoundEnabled = False
        End Try
        Assert.Equal("25", Row(AppStartup.z1AaxRowNum))
        Assert.Equal("1", Row(AppStartup.z1AaxRowCnt))
        Assert.Matches("^\d\d:\d\d:\d\d 適合\(1\)\r\n数値読取終了", Row(AppStartup.z1AaxRowSta))
        Assert.Equal(1, nClicks)
        Assert.False(SpreadHelper.bXss_GetChk(Sheet, 1, AppStartup.z1AaxRowExe))
        Assert.True(FormLauncher.NumericWatchWindow.BtnExe1.Enabled)
    End Sub

    <Fact>
    Public Sub AReadingOf0IsNoReading()
        SetConditions("0", "同値", "AND判定", "0", "－")
        ClearColumn()
        Dim oEnd As DateTime = DateTime.Now.AddMilliseconds(2000)
        Run("0.00", Sub() If DateTime.Now > oEnd Then FormLauncher.NumericWatchWindow.BtnStp1.PerformClick())
        Assert.Equal("0.00", Row(AppStartup.z1AaxRowNum))
        Assert.Equal("", Row(AppStartup.z1AaxRowCnt))
        Assert.Equal(0, nClicks)
    End Sub

    <Fact>
    Public Sub TheResumeTimerSetsTheFrameGoingAgain()
        SetConditions("20", "以上", "AND判定", "0", "－", "10秒後")
        ClearColumn()
        Dim oTmr As Timer = FormLauncher.NumericWatchWindow.ResumeTimer1
        Dim nTicks As Integer
        Run("25", Sub()
                      Select Case Row(AppStartup.z1AaxRowCnt)
                          Case "1"
                              ' Armed for 10 s, with the frame's run flag cleared; the test lets the time pass.
                              If oTmr.Interval = 10000 AndAlso Not SpreadHelper.bXss_GetChk(Sheet, 1, AppStartup.z1AaxRowExe) Then oTmr.Interval = 200
                          Case "2"
                              FormLauncher.NumericWatchWindow.BtnStp1.PerformClick()
                      End Select
                      ' A bound in ticks, not in time: no tick comes while a read runs, and the 200 ms
                      ' resume is due within a few 100 ms ticks however slow the machine.
                      nTicks += 1
                      If nTicks = 100 Then FormLauncher.NumericWatchWindow.BtnStp1.PerformClick()
                  End Sub)
        oTmr.Enabled = False
        Assert.Equal("2", Row(AppStartup.z1AaxRowCnt))
        Assert.Equal(2, nClicks)
        Assert.Contains("10秒後に再開します", Row(AppStartup.z1AaxRowSta))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheColumnsResults()
        SetConditions("20", "以上", "AND判定", "0", "－")
        For nRow As Integer = AppStartup.z1AaxRowNum To AppStartup.z1AaxRowSta
            SpreadHelper.aXss_SetTxt(Sheet, 1, nRow, "x")
        Next
        ClearColumn()
        For nRow As Integer = AppStartup.z1AaxRowNum To AppStartup.z1AaxRowSta
            Assert.Equal("", Row(nRow))
        Next
        Assert.Equal("20", Row(AppStartup.z1AaxRowCnd1Num))   ' the conditions stay
    End Sub

    <Fact>
    Public Sub ANewColumnShows0MatchesAnd実行前()
        ShowView(Function(m) m.RunButton)
        ' MainForm's first view change pastes each column's default like this.
        SpreadHelper.aXss_SetClp(Sheet, 2, 1, 2, Sheet.ActiveSheet.RowCount, InputHelper.DefaultConditionClipboard(), False, True)
        Assert.Equal("0", SpreadHelper.qXss_GetTxt(Sheet, 2, AppStartup.z1AaxRowCnt))
        Assert.Equal("実行前", SpreadHelper.qXss_GetTxt(Sheet, 2, AppStartup.z1AaxRowSta))
    End Sub
End Class
