Imports FarPoint.Win.Spread
Imports NumberWatch

''' <summary>
''' SpreadHelper on the grids that the forms' designers build, set up the way the forms' own code does.
''' Helper coordinates are 1-based (column, row).
''' </summary>
Public Class SpreadHelperTests

    ''' <summary>ClickMouseForm.aAam_Prp with two frames.</summary>
    Private Shared Function MouseGrid() As FpSpread
        ' Rebuilds the mouse grid as its form formats it: two columns, label rows from z1AamRowLft
        ' to z1AamRowTop, a combo row and a check row. Column -1 formats the whole row.
        Dim o As FpSpread = New ClickMouseForm().MouseSpread
        o.ActiveSheet.ColumnCount = 2
        For i As Integer = AppStartup.z1AamRowLft To AppStartup.z1AamRowTop
            SpreadHelper.aXss_FmtLbl(o, -1, i, True, False, Nothing)
        Next
        SpreadHelper.aXss_FmtCbo(o, -1, AppStartup.z1AamRowClk, True)
        SpreadHelper.aXss_FmtChk(o, -1, AppStartup.z1AamRowRtn, True)
        Return o
    End Function

    ''' <summary>NumericWatchForm.aAax_Prp with three frames.</summary>
    Private Shared Sub FormatReadingSheet(ByVal o As FpSpread, ByVal nFrames As Integer)
        ' The column count is set before formatting, so each row-wide format covers exactly
        ' nFrames columns; calling this again with another count reformats the same sheet.
        o.ActiveSheet.ColumnCount = nFrames
        SpreadHelper.aXss_FmtNum(o, -1, AppStartup.z1AaxRowCnd1Num, True, True, True, True, 4, False, 0, 0, True)
        SpreadHelper.aXss_FmtCbo(o, -1, AppStartup.z1AaxRowCnd1Cbo, True)
        SpreadHelper.aXss_FmtCbo(o, -1, AppStartup.z1AaxRowCndCbo, True)
        SpreadHelper.aXss_FmtNum(o, -1, AppStartup.z1AaxRowCnd2Num, True, True, True, True, 4, False, 0, 0, True)
        SpreadHelper.aXss_FmtCbo(o, -1, AppStartup.z1AaxRowCnd2Cbo, True)
        SpreadHelper.aXss_FmtCbo(o, -1, AppStartup.z1AaxRowCtn, True)
        For nRow As Integer = AppStartup.z1AaxRowNum To AppStartup.z1AaxRowSta
            SpreadHelper.aXss_FmtLbl(o, -1, nRow, True, False, Nothing)
        Next
    End Sub

    ''' <summary>SettingsForm.aSet_Prp for the combo grid.</summary>
    Private Shared Function SettingsGrid() As FpSpread
        Dim o As FpSpread = New SettingsForm().XssGen1
        ' Column 1, rows 1 to 5, become combos that keep the items the designer put there; column
        ' 2, row 1, is a label.
        For i As Integer = 1 To 5
            SpreadHelper.aXss_FmtCbo(o, 1, i, True)
        Next
        SpreadHelper.aXss_FmtLbl(o, 2, 1, True, False, Nothing)
        Return o
    End Function

    <Fact>
    Public Sub ShortClipWithTrailingCrLfFillsItsRowsAndLeavesTheRest()
        Dim o As FpSpread = MouseGrid()
        ' The check is set before the paste so the test can show that rows the clip does not reach
        ' keep their values.
        SpreadHelper.aXss_SetChk(o, 2, AppStartup.z1AamRowExi, True)

        ' The clip fills rows 1 to z1AamRowExi of column 2, but it holds only two lines before its
        ' trailing CrLf. Rows 1 and 2 get "1" and "2", row 3 is read back empty, and the check at
        ' z1AamRowExi stays True.
        SpreadHelper.aXss_SetClp(o, 2, 1, 2, AppStartup.z1AamRowExi, "1" & vbCrLf & "2" & vbCrLf, False, True)

        ' Rows are joined with CrLf and have no terminator after the last one, so three rows "1",
        ' "2", "" come back as "1", CrLf, "2", CrLf.
        Assert.Equal("1" & vbCrLf & "2" & vbCrLf, SpreadHelper.qXss_GetClp(o, 2, 1, 2, 3, False))
        Assert.True(SpreadHelper.bXss_GetChk(o, 2, AppStartup.z1AamRowExi))
    End Sub

    <Fact>
    Public Sub ClipLineWithFewerFieldsLeavesTheOtherColumnsAndGetClpWritesEveryField()
        Dim o As FpSpread = New PermissionForm().PermissionSpread
        SpreadHelper.aXss_FmtNum(o, 5, -1, True, True, True, True, 0, True, 0, 0, True)
        SpreadHelper.aXss_SetTxt(o, 3, 2, "memo")

        SpreadHelper.aXss_SetClp(o, 1, 1, 8, 2, "PC-A" & vbTab & "MAC" & vbTab & vbTab & "1" & vbTab & "20241231" & vbCrLf & vbTab & "MAC2", False, True)

        ' qXss_GetClp writes all eight fields of every row, which is seven tabs each. Row 1's five
        ' fields are followed by three empty ones, and row 2 ends with "memo" and five empty
        ' fields.
        Assert.Equal("PC-A" & vbTab & "MAC" & vbTab & vbTab & "1" & vbTab & "20241231" & vbTab & vbTab & vbTab & vbCrLf &
                     vbTab & "MAC2" & vbTab & "memo" & vbTab & vbTab & vbTab & vbTab & vbTab, SpreadHelper.qXss_GetClp(o, 1, 1, 8, 2, False))
    End Sub

    <Fact>
    Public Sub ComboIndexIsOneBasedIntoTheDesignerItems()
        Dim o As FpSpread = SettingsGrid()

        ' The combo index is 1-based, so 6 selects the sixth designer item, and both the cell text
        ' and nXss_GetCboIdx report that same choice.
        SpreadHelper.aXss_SetCboIdx(o, 1, 2, 6)

        Assert.Equal("薄紫色", SpreadHelper.qXss_GetTxt(o, 1, 2))
        Assert.Equal(6, SpreadHelper.nXss_GetCboIdx(o, 1, 2))
    End Sub

    <Fact>
    Public Sub ComboIndexOutOfRangeSelectsNothing()
        Dim o As FpSpread = SettingsGrid()
        SpreadHelper.aXss_SetCboIdx(o, 1, 5, 10)

        ' Index 0 lies outside the 1-based range, so it clears the selection set just before: the
        ' text reads empty and the index getter gives 0.
        SpreadHelper.aXss_SetCboIdx(o, 1, 5, 0)

        Assert.Equal("", SpreadHelper.qXss_GetTxt(o, 1, 5))
        Assert.Equal(0, SpreadHelper.nXss_GetCboIdx(o, 1, 5))
    End Sub

    <Fact>
    Public Sub RowLevelComboKeepsTheDesignerItemsForAddedColumns()
        Dim o As FpSpread = MouseGrid()
        ' Columns are added after the row was formatted as a combo. The new column 4 still shows
        ' the designer items, and index 2 selects "クリック".
        o.ActiveSheet.ColumnCount = 4

        SpreadHelper.aXss_SetCboIdx(o, 4, AppStartup.z1AamRowClk, 2)

        Assert.Equal("クリック", SpreadHelper.qXss_GetTxt(o, 4, AppStartup.z1AamRowClk))
    End Sub

    <Fact>
    Public Sub CheckCellReadsPastedTextAsTrueFalse()
        Dim o As FpSpread = New SettingsForm().XssSou1
        SpreadHelper.aXss_FmtChk(o, 1, 1, True)

        ' Pasted text "1" in a check cell reads as checked, and copying the cell out gives "True"
        ' rather than the text that went in.
        SpreadHelper.aXss_SetClp(o, 1, 1, 1, 1, "1", False, True)

        Assert.True(SpreadHelper.bXss_GetChk(o, 1, 1))
        Assert.Equal("True", SpreadHelper.qXss_GetClp(o, 1, 1, 1, 1, False))
        SpreadHelper.aXss_SetChk(o, 1, 1, False)
        Assert.False(SpreadHelper.bXss_GetChk(o, 1, 1))
    End Sub

    <Fact>
    Public Sub NumberGettersParseTheCellText()
        Dim o As FpSpread = MouseGrid()
        ' The padding around " 12.5 " is tolerated: the decimal and single getters both return
        ' 12.5, and the integer getter reads "-40" as -40.
        SpreadHelper.aXss_SetTxt(o, 1, AppStartup.z1AamRowLft, " 12.5 ")
        SpreadHelper.aXss_SetTxt(o, 1, AppStartup.z1AamRowTop, "-40")

        Assert.Equal(12.5D, SpreadHelper.jXss_GetNum(o, 1, AppStartup.z1AamRowLft))
        Assert.Equal(12.5F, SpreadHelper.sXss_GetNum(o, 1, AppStartup.z1AamRowLft))
        Assert.Equal(-40, SpreadHelper.nXss_GetNum(o, 1, AppStartup.z1AamRowTop))
    End Sub

    <Fact>
    Public Sub NumberGettersGiveZeroForEmptyOrNonNumericText()
        Dim o As FpSpread = MouseGrid()
        ' An empty cell and the text "abc" both give 0 instead of raising an error.
        SpreadHelper.aXss_SetTxt(o, 1, AppStartup.z1AamRowTop, "abc")

        Assert.Equal(0, SpreadHelper.nXss_GetNum(o, 1, AppStartup.z1AamRowLft))
        Assert.Equal(0D, SpreadHelper.jXss_GetNum(o, 1, AppStartup.z1AamRowTop))
    End Sub

    <Fact>
    Public Sub IntegerGetterClampsTheSpecialCodeMaximum()
        Dim o As FpSpread = New AuxSpreadHolder().XssAaf1
        ' The cell's maximum 9999999999 is larger than Integer.MaxValue (2147483647). Reading it
        ' through nXss_GetNum therefore gives Integer.MaxValue instead of overflowing.
        SpreadHelper.aXss_FmtNum(o, -1, AppStartup.z1AafRowSpe, False, True, True, True, 0, False, 0, 9999999999.0, True)

        SpreadHelper.aXss_SetTxt(o, 1, AppStartup.z1AafRowSpe, "9999999999")

        Assert.Equal(Integer.MaxValue, SpreadHelper.nXss_GetNum(o, 1, AppStartup.z1AafRowSpe))
    End Sub

    <Fact>
    Public Sub FormattingAgainAndResizingKeepTheData()
        Dim o As FpSpread = New NumericWatchForm().ReadingSheet
        FormatReadingSheet(o, 3)
        For nCol As Integer = 1 To 3
            ' Every one of the three columns is filled over all rows with the default condition
            ' clip, so column 2 has a known value to compare later.
            SpreadHelper.aXss_SetClp(o, nCol, 1, nCol, o.ActiveSheet.RowCount, InputHelper.DefaultConditionClipboard(), False, True)
        Next

        ' Shrinking to two columns and growing back to three, formatting each time, must leave
        ' column 2's first ten rows the same as the default clip.
        FormatReadingSheet(o, 2)
        FormatReadingSheet(o, 3)

        Assert.Equal(InputHelper.DefaultConditionClipboard(), SpreadHelper.qXss_GetClp(o, 2, 1, 2, 10, False))
    End Sub

End Class
