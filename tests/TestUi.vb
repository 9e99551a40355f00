''' <summary>
''' Answers the next modal dialog that opens on the test's thread: a timer, ticking inside the dialog's own
''' message loop, clicks the named button, once it shows, of the first open form whose type name is given.
''' </summary>
Public Class DialogAnswer
    Private ReadOnly oTmr As New Timer With {.Interval = 100}
    Public Seen As Integer

    ''' <param name="fBefore">runs on the dialog before the button is clicked (a user's choice in it)</param>
    Public Sub New(ByVal qFormType As String, ByVal qButton As String, Optional ByVal fBefore As Action = Nothing)
        AddHandler oTmr.Tick,
            Sub()
                For Each oFrm As Form In Application.OpenForms
                    If oFrm.GetType().Name = qFormType AndAlso oFrm.Visible Then
                        Dim oBtn As Button = FindButton(oFrm, qButton)
                        If oBtn IsNot Nothing AndAlso oBtn.Visible Then
                            Seen += 1
                            oTmr.Stop()
                            If fBefore IsNot Nothing Then fBefore()
                            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oBtn, {EventArgs.Empty})
                            Exit For
                        End If
                    End If
                Next
            End Sub
        oTmr.Start()
    End Sub

    ''' <summary>Stops waiting: an answer its test no longer needs.</summary>
    Public Sub [Stop]()
        oTmr.Stop()
    End Sub

    ''' <summary>The button named, or captioned, so.</summary>
    Private Shared Function FindButton(ByVal oParent As Control, ByVal qButton As String) As Button
        For Each oCtl As Control In oParent.Controls
            If TypeOf oCtl Is Button AndAlso (oCtl.Name = qButton OrElse oCtl.Text = qButton) Then Return CType(oCtl, Button)
            Dim oBtn As Button = FindButton(oCtl, qButton)
            If oBtn IsNot Nothing Then Return oBtn
        Next
        Return Nothing
    End Function

    ''' <summary>Pumps the message loop for the given milliseconds.</summary>
    Public Shared Sub Pump(ByVal nMs As Integer)
        Dim oEnd As DateTime = DateTime.Now.AddMilliseconds(nMs)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While DateTime.Now < oEnd
    End Sub
End Class

''' <summary>Mouse input on a grid, as a user's press on a data cell (0-based row and column).</summary>
Public Module GridInput
    Public Sub ClickCell(ByVal oGrid As FarPoint.Win.Spread.FpSpread, ByVal nRow As Integer, ByVal nCol As Integer)
        Dim s As FarPoint.Win.Spread.SheetView = oGrid.ActiveSheet
        Dim nX As Integer = If(s.RowHeader.Visible, CInt(s.RowHeader.Columns.Default.Width), 0) + 3
        Dim nY As Integer = If(s.ColumnHeader.Visible, CInt(s.ColumnHeader.Rows(0).Height), 0) + 3
        For c As Integer = 0 To nCol - 1
            nX += CInt(s.Columns.Get(c).Width)
        Next
        For r As Integer = 0 To nRow - 1
            If s.Rows(r).Visible Then nY += CInt(s.Rows(r).Height)
        Next
        Dim oArg As New MouseEventArgs(MouseButtons.Left, 1, nX, nY, 0)
        For Each qName As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(qName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oGrid, {oArg})
        Next
    End Sub
End Module
