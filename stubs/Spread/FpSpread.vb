' Stand-in for the FarPoint Spread for Windows Forms grid control (FarPoint.Win.Spread.FpSpread),
' which cannot be had here. This file: the control. It paints the active sheet's headers and cells
' itself and takes mouse and keyboard input. Text and number cells edit in an overlaid TextBox, combo
' cells pick through an overlaid ComboBox, check cells toggle, button cells raise ButtonClicked.

Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class SheetViewCollection
        Private ReadOnly oOwner As FpSpread
        Friend Active As SheetView

        Friend Sub New(ByVal oSpread As FpSpread)
            oOwner = oSpread
        End Sub

        ''' <summary>The first sheet becomes the active sheet. It is kept by reference, not copied.</summary>
        Public Sub AddRange(ByVal oSheets As SheetView())
            ' No list of sheets is kept: only the first sheet is remembered, as the active sheet,
            ' and the others are just given this control as owner, whereas the Spread collection
            ' holds every sheet added and can count and index them.
            For Each o As SheetView In oSheets
                o.Owner = oOwner
                If Active Is Nothing Then Active = o
            Next
            oOwner.Invalidate()
        End Sub
    End Class

    Public Class FpSpread
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Public Event ButtonClicked As EventHandler(Of EditorNotifyEventArgs)
        Public Event CellClick As EventHandler(Of CellClickEventArgs)
        Public Event EditModeOn As EventHandler
        Public Event EditModeOff As EventHandler
        Public Event Change As EventHandler(Of ChangeEventArgs)
        Public Event ColumnWidthChanged As EventHandler(Of ColumnWidthChangedEventArgs)
        Public Event SubEditorOpening As EventHandler(Of SubEditorOpeningEventArgs)

        Private oTxt As TextBox
        Private oCbo As ComboBox
        Private oEdt As Control
        Private nEdtRow, nEdtCol As Integer
        Private bStopping As Boolean
        Private ePolH, ePolV As ScrollBarPolicy
        Private nSizCol As Integer = -1
        Private oBtnCel As New Point(-1, -1)   'the button cell pressed (column, row): it clicks on release
        Private nSizX As Integer
        Private sSizW As Single
        ' Geometry of the last Measure: header sizes, column/row edges from the data origin, spans.
        Private nHedW, nHedH As Integer
        Private aX(), aY() As Integer
        Private ReadOnly oCovered As New Dictionary(Of Point, Point)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            TabStop = True
            AutoScroll = True
        End Sub

        Public ReadOnly Property Sheets As New SheetViewCollection(Me)
        Public ReadOnly Property HorizontalScrollBar As New ScrollBarInfo
        Public ReadOnly Property VerticalScrollBar As New ScrollBarInfo
        ''' <summary>
        ''' FocusRenderer and Skin are only stored in this stub and nothing here reads them, so the
        ''' focus mark is always the highlight rectangle drawn in OnPaint, unlike Spread, which
        ''' draws the focus indicator with its FocusRenderer.
        ''' </summary>
        Public Property FocusRenderer As EnhancedFocusIndicatorRenderer
        Public Property Skin As SpreadSkin

        Public ReadOnly Property ActiveSheet As SheetView
            Get
                Return Sheets.Active
            End Get
        End Property

        ''' <summary>The editor while a cell is being edited, else Nothing.</summary>
        Public ReadOnly Property EditingControl As Control
            Get
                Return oEdt
            End Get
        End Property

        ''' <summary>True starts editing the active cell; False ends an edit (nothing happens when none is running).</summary>
        Public Property EditMode As Boolean
            Get
                Return oEdt IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value Then StartEdit(Nothing) Else StopEdit(True)
            End Set
        End Property

        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
            Get
                Return ePolH
            End Get
            Set(ByVal value As ScrollBarPolicy)
                ePolH = value
                ' Both policies feed one AutoScroll flag, so Always behaves like AsNeeded here and
                ' a bar appears only when the content overflows; Never only zeroes that
                ' direction's extent in Measure. Spread's Always policy keeps the bar shown.
                AutoScroll = ePolH <> ScrollBarPolicy.Never OrElse ePolV <> ScrollBarPolicy.Never
            End Set
        End Property

        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
            Get
                Return ePolV
            End Get
            Set(ByVal value As ScrollBarPolicy)
                ePolV = value
                AutoScroll = ePolH <> ScrollBarPolicy.Never OrElse ePolV <> ScrollBarPolicy.Never
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

#Region "Geometry"
        Private Sub Measure()
            Dim s As SheetView = ActiveSheet
            nHedW = If(s.RowHeader.Visible, CInt(s.HeadCol.Width), 0)
            nHedH = If(s.ColumnHeader.Visible, CInt(s.HeadRow.Height), 0)
            ReDim aX(s.ColumnCount)
            ReDim aY(s.RowCount)
            For c As Integer = 0 To s.ColumnCount - 1
                aX(c + 1) = aX(c) + CInt(s.ColList(c).Width)
            Next
            For r As Integer = 0 To s.RowCount - 1
                aY(r + 1) = aY(r) + If(s.RowList(r).Visible, CInt(s.RowList(r).Height), 0)
            Next
            ' Cells hidden under a span point to the spanning cell (keys: see KeyOff).
            oCovered.Clear()
            For r As Integer = 0 To s.RowCount - 1
                Cover(r, 0, 3, s.RowList(r).HeaderCell.RowSpan, 1)
                For c As Integer = 0 To s.ColumnCount - 1
                    Dim o As Cell = s.RowList(r).CellList(c)
                    Cover(r, c, 1, o.RowSpan, o.ColumnSpan)
                Next
            Next
            For c As Integer = 0 To s.ColumnCount - 1
                Cover(0, c, 2, 1, s.ColList(c).HeaderCell.ColumnSpan)
            Next
            Dim oMin As New Size(If(ePolH = ScrollBarPolicy.Never, 0, nHedW + aX(s.ColumnCount)), If(ePolV = ScrollBarPolicy.Never, 0, nHedH + aY(s.RowCount)))
            If AutoScrollMinSize <> oMin Then AutoScrollMinSize = oMin
        End Sub

        ''' <summary>Row offset that keeps the keys of the three areas apart: 1 data, 2 column header, 3 row header.</summary>
        Private Shared Function KeyOff(ByVal nArea As Integer) As Integer
            Return If(nArea = 1, 0, If(nArea = 2, -100000, 100000))
        End Function

        Private Sub Cover(ByVal nRow As Integer, ByVal nCol As Integer, ByVal nArea As Integer, ByVal nRowSpan As Integer, ByVal nColSpan As Integer)
            For r As Integer = nRow To Math.Min(nRow + nRowSpan, aY.Length - 1) - 1
                For c As Integer = nCol To Math.Min(nCol + nColSpan, aX.Length - 1) - 1
                    If r <> nRow OrElse c <> nCol Then oCovered(New Point(c, r + KeyOff(nArea))) = New Point(nCol, nRow)
                Next
            Next
        End Sub

        Private Function DataRect(ByVal nRow As Integer, ByVal nCol As Integer, ByVal nRowSpan As Integer, ByVal nColSpan As Integer) As Rectangle
            Dim r2 As Integer = Math.Min(nRow + nRowSpan, aY.Length - 1)
            Dim c2 As Integer = Math.Min(nCol + nColSpan, aX.Length - 1)
            Return New Rectangle(nHedW + aX(nCol) + AutoScrollPosition.X, nHedH + aY(nRow) + AutoScrollPosition.Y, aX(c2) - aX(nCol), aY(r2) - aY(nRow))
        End Function

        Private Function CellRect(ByVal nRow As Integer, ByVal nCol As Integer) As Rectangle
            Dim o As Cell = ActiveSheet.RowList(nRow).CellList(nCol)
            Return DataRect(nRow, nCol, o.RowSpan, o.ColumnSpan)
        End Function

        ''' <summary>Area 1 = data cell, 2 = column header, 3 = row header, 0 = elsewhere; row and column of the (spanning) cell.</summary>
        Private Function HitTest(ByVal p As Point, ByRef nRow As Integer, ByRef nCol As Integer) As Integer
            Measure()
            nCol = Array.FindIndex(aX, Function(x) x > p.X - nHedW - AutoScrollPosition.X) - 1
            nRow = Array.FindIndex(aY, Function(y) y > p.Y - nHedH - AutoScrollPosition.Y) - 1
            Dim nArea As Integer
            If p.Y < nHedH Then
                If p.X < nHedW OrElse nCol < 0 Then Return 0
                nRow = 0
                nArea = 2
            ElseIf p.X < nHedW Then
                If nRow < 0 Then Return 0
                nCol = 0
                nArea = 3
            ElseIf nRow < 0 OrElse nCol < 0 Then
                Return 0
            Else
                nArea = 1
            End If
            Dim oAnchor As Point
            If oCovered.TryGetValue(New Point(nCol, nRow + KeyOff(nArea)), oAnchor) Then
                nCol = oAnchor.X
                nRow = oAnchor.Y
            End If
            Return nArea
        End Function

        Friend Sub ShowCell(ByVal nRow As Integer, ByVal nCol As Integer)
            If AutoScroll AndAlso nRow < ActiveSheet.RowCount AndAlso nCol < ActiveSheet.ColumnCount Then
                Measure()
                Dim rc As Rectangle = CellRect(nRow, nCol)
                Dim dx As Integer = Math.Max(0, rc.Right - ClientSize.Width)
                Dim dy As Integer = Math.Max(0, rc.Bottom - ClientSize.Height)
                If rc.Left - dx < nHedW Then dx = rc.Left - nHedW
                If rc.Top - dy < nHedH Then dy = rc.Top - nHedH
                Dim p As New Point(Math.Max(0, dx - AutoScrollPosition.X), Math.Max(0, dy - AutoScrollPosition.Y))
                AutoScrollPosition = p
            End If
            Invalidate()
        End Sub
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim s As SheetView = ActiveSheet
            Dim g As Graphics = e.Graphics
            g.Clear(If(s Is Nothing OrElse s.GrayAreaBackColor.IsEmpty, SystemColors.AppWorkspace, s.GrayAreaBackColor))
            If s Is Nothing Then Return
            Measure()
            Dim kGrid As Color = If(s.HorizontalGridLine Is Nothing, Color.LightGray, s.HorizontalGridLine.Color)
            For r As Integer = 0 To s.RowCount - 1
                For c As Integer = 0 To s.ColumnCount - 1
                    If oCovered.ContainsKey(New Point(c, r + KeyOff(1))) Then Continue For
                    Dim rc As Rectangle = CellRect(r, c)
                    If rc.Height > 0 AndAlso rc.IntersectsWith(e.ClipRectangle) Then PaintCell(g, rc, s, r, c, kGrid)
                Next
            Next
            If Focused AndAlso oEdt Is Nothing AndAlso s.ActiveRowIndex < s.RowCount AndAlso s.ActiveColumnIndex < s.ColumnCount Then
                Dim rc As Rectangle = CellRect(s.ActiveRowIndex, s.ActiveColumnIndex)
                Using oPen As New Pen(SystemColors.Highlight, 2)
                    g.DrawRectangle(oPen, rc.X + 1, rc.Y + 1, rc.Width - 2, rc.Height - 2)
                End Using
            End If
            ' Headers stay in place while the data scrolls under them.
            For c As Integer = 0 To If(nHedH = 0, -1, s.ColumnCount - 1)
                Dim o As Cell = s.ColList(c).HeaderCell
                If oCovered.ContainsKey(New Point(c, KeyOff(2))) Then Continue For
                Dim rc As Rectangle = DataRect(0, c, 1, o.ColumnSpan)
                PaintHeader(g, New Rectangle(rc.X, 0, rc.Width, nHedH), s.ColumnHeader, o, If(o.Value Is Nothing, ColumnLetter(c), Convert.ToString(o.Value)))
            Next
            For r As Integer = 0 To If(nHedW = 0, -1, s.RowCount - 1)
                Dim o As Cell = s.RowList(r).HeaderCell
                If oCovered.ContainsKey(New Point(0, r + KeyOff(3))) Then Continue For
                Dim rc As Rectangle = DataRect(r, 0, o.RowSpan, 1)
                If rc.Height > 0 Then PaintHeader(g, New Rectangle(0, rc.Y, nHedW, rc.Height), s.RowHeader, o, If(o.Value Is Nothing, (r + 1).ToString(), Convert.ToString(o.Value)))
            Next
            If nHedW > 0 AndAlso nHedH > 0 Then PaintHeader(g, New Rectangle(0, 0, nHedW, nHedH), s.ColumnHeader, Nothing, "")
        End Sub

        Private Shared Function ColumnLetter(ByVal nCol As Integer) As String
            Dim q As String = ""
            nCol += 1
            While nCol > 0
                q = ChrW(AscW("A"c) + (nCol - 1) Mod 26) & q
                nCol = (nCol - 1) \ 26
            End While
            Return q
        End Function

        Private Sub PaintHeader(ByVal g As Graphics, ByVal rc As Rectangle, ByVal oHed As SheetHeader, ByVal o As Cell, ByVal qText As String)
            ' The corner (o = Nothing) takes the sheet's corner style.
            Dim kBack As Color = If(o Is Nothing, ActiveSheet.SheetCornerStyle.BackColor, o.BackColor)
            If kBack.IsEmpty Then kBack = If(oHed.DefaultStyle.BackColor.IsEmpty, SystemColors.Control, oHed.DefaultStyle.BackColor)
            Dim kFore As Color = If(oHed.DefaultStyle.ForeColor.IsEmpty, SystemColors.ControlText, oHed.DefaultStyle.ForeColor)
            Using oBrush As New SolidBrush(kBack)
                g.FillRectangle(oBrush, rc)
            End Using
            DrawText(g, rc, qText, If(o Is Nothing, Font, If(o.Font, Font)), kFore, CellHorizontalAlignment.Center)
            Using oPen As New Pen(If(oHed.VerticalGridLine Is Nothing, SystemColors.ControlDark, oHed.VerticalGridLine.Color))
                g.DrawLine(oPen, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
                g.DrawLine(oPen, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            End Using
        End Sub

        Private Sub PaintCell(ByVal g As Graphics, ByVal rc As Rectangle, ByVal s As SheetView, ByVal r As Integer, ByVal c As Integer, ByVal kGrid As Color)
            Dim t As ICellType = s.GetCellType(r, c)
            Dim kBack As Color = s.Pick(r, c, Function(o) o.BackColor, Function(v) Not v.IsEmpty)
            Dim kFore As Color = s.Pick(r, c, Function(o) o.ForeColor, Function(v) Not v.IsEmpty)
            Dim oFont As Font = If(s.Pick(r, c, Function(o) o.Font, Function(v) v IsNot Nothing), Font)
            Dim eAlign As CellHorizontalAlignment = s.Pick(r, c, Function(o) o.HorizontalAlignment, Function(v) v <> CellHorizontalAlignment.General)
            If eAlign = CellHorizontalAlignment.General AndAlso TypeOf t Is NumberCellType Then eAlign = CellHorizontalAlignment.Right
            If kFore.IsEmpty Then kFore = SystemColors.WindowText
            Using oBrush As New SolidBrush(If(kBack.IsEmpty, SystemColors.Window, kBack))
                g.FillRectangle(oBrush, rc)
            End Using
            Dim qText As String = Convert.ToString(s.RowList(r).CellList(c).Value)
            Dim rcIn As Rectangle = Rectangle.Inflate(rc, -1, -1)
            If TypeOf t Is ButtonCellType Then
                ControlPaint.DrawButton(g, rcIn, ButtonState.Normal)
                DrawText(g, rcIn, DirectCast(t, ButtonCellType).Text, oFont, SystemColors.ControlText, CellHorizontalAlignment.Center)
            ElseIf TypeOf t Is CheckBoxCellType Then
                Dim rcBox As New Rectangle(rc.X + 3, rc.Y + (rc.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, rcBox, If(IsTrue(qText), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                DrawText(g, New Rectangle(rcBox.Right + 2, rc.Y, Math.Max(0, rc.Right - rcBox.Right - 2), rc.Height), DirectCast(t, CheckBoxCellType).Caption, oFont, kFore, CellHorizontalAlignment.Left)
            ElseIf TypeOf t Is ComboBoxCellType Then
                Dim rcBtn As New Rectangle(rc.Right - 17, rc.Y + 1, 16, Math.Max(0, rc.Height - 3))
                DrawText(g, New Rectangle(rc.X, rc.Y, Math.Max(0, rc.Width - 17), rc.Height), qText, oFont, kFore, eAlign)
                If rcBtn.Height > 4 Then ControlPaint.DrawComboButton(g, rcBtn, ButtonState.Flat)
            Else
                DrawText(g, rc, qText, oFont, kFore, eAlign)
            End If
            Using oPen As New Pen(If(s.VerticalGridLine Is Nothing, kGrid, s.VerticalGridLine.Color))
                g.DrawLine(oPen, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
            End Using
            Using oPen As New Pen(kGrid)
                g.DrawLine(oPen, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            End Using
        End Sub

        Private Shared Sub DrawText(ByVal g As Graphics, ByVal rc As Rectangle, ByVal qText As String, ByVal oFont As Font, ByVal kFore As Color, ByVal eAlign As CellHorizontalAlignment)
            If String.IsNullOrEmpty(qText) OrElse rc.Width <= 2 OrElse rc.Height <= 0 Then Return
            Using oFormat As New StringFormat(), oBrush As New SolidBrush(kFore)
                oFormat.Alignment = If(eAlign = CellHorizontalAlignment.Right, StringAlignment.Far, If(eAlign = CellHorizontalAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                oFormat.LineAlignment = StringAlignment.Center
                oFormat.FormatFlags = StringFormatFlags.NoWrap
                g.DrawString(qText, oFont, oBrush, RectangleF.FromLTRB(rc.Left + 2, rc.Top, rc.Right - 2, rc.Bottom), oFormat)
            End Using
        End Sub

        Friend Shared Function IsTrue(ByVal qText As String) As Boolean
            Select Case qText
                Case "True", "true", "1", "-1", "Checked", "checked"
                    Return True
            End Select
            Return False
        End Function
#End Region

#Region "Input"
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left OrElse ActiveSheet Is Nothing Then Return
            Focus()
            Dim r, c As Integer
            Dim nArea As Integer = HitTest(e.Location, r, c)
            If nArea = 2 AndAlso ActiveSheet.ColList(c).Resizable AndAlso e.X >= DataRect(0, c, 1, 1).Right - 4 Then
                nSizCol = c
                nSizX = e.X
                sSizW = ActiveSheet.ColList(c).Width
                Return
            End If
            If nArea <> 1 Then Return
            Dim bWasActive As Boolean = r = ActiveSheet.ActiveRowIndex AndAlso c = ActiveSheet.ActiveColumnIndex
            StopEdit(True)
            ActiveSheet.SetActiveCell(r, c)
            RaiseEvent CellClick(Me, New CellClickEventArgs(r))
            Dim t As ICellType = ActiveSheet.GetCellType(r, c)
            If TypeOf t Is ButtonCellType Then
                oBtnCel = New Point(c, r)
            ElseIf TypeOf t Is CheckBoxCellType OrElse TypeOf t Is ComboBoxCellType OrElse bWasActive Then
                Activate(Nothing)
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If nSizCol >= 0 Then
                ActiveSheet.ColList(nSizCol).Width = Math.Max(4, sSizW + e.X - nSizX)
            ElseIf ActiveSheet IsNot Nothing Then
                Dim r, c As Integer
                Dim bEdge As Boolean = HitTest(e.Location, r, c) = 2 AndAlso e.X >= DataRect(0, c, 1, 1).Right - 4
                Cursor = If(bEdge, Cursors.VSplit, Cursors.Default)
            End If
        End Sub

        ''' <summary>A button cell clicks when the button is let go over it, as a button does (the mouse is then free).</summary>
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim oPrs As Point = oBtnCel, r, c As Integer
            oBtnCel = New Point(-1, -1)
            If oPrs.X >= 0 AndAlso HitTest(e.Location, r, c) = 1 AndAlso oPrs = New Point(c, r) Then Activate(Nothing)
            If nSizCol < 0 Then Return
            nSizCol = -1
            RaiseEvent ColumnWidthChanged(Me, New ColumnWidthChangedEventArgs())
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim r, c As Integer
            If ActiveSheet IsNot Nothing AndAlso HitTest(e.Location, r, c) = 1 Then StartEdit(Nothing)
        End Sub

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            StopEdit(True)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            StopEdit(True)
            MyBase.OnMouseWheel(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim s As SheetView = ActiveSheet
            If e.Handled OrElse s Is Nothing OrElse s.RowCount = 0 OrElse s.ColumnCount = 0 Then Return
            Select Case e.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                    MoveActive(e.KeyCode)
                Case Keys.F2, Keys.Enter, Keys.Space
                    Activate(Nothing)
                Case Else
                    Return
            End Select
            e.Handled = True
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse ActiveSheet Is Nothing OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = " "c Then Return
            Dim t As ICellType = ActiveSheet.GetCellType(ActiveSheet.ActiveRowIndex, ActiveSheet.ActiveColumnIndex)
            If Not (TypeOf t Is ButtonCellType OrElse TypeOf t Is CheckBoxCellType OrElse TypeOf t Is ComboBoxCellType) Then StartEdit(e.KeyChar.ToString())
        End Sub

        Private Sub MoveActive(ByVal eKey As Keys)
            Dim s As SheetView = ActiveSheet
            Dim r As Integer = s.ActiveRowIndex
            Dim c As Integer = s.ActiveColumnIndex
            Select Case eKey
                Case Keys.Left
                    c = Math.Max(0, c - 1)
                Case Keys.Right
                    c = Math.Min(s.ColumnCount - 1, c + 1)
                Case Else
                    Dim nStep As Integer = If(eKey = Keys.Up, -1, 1)
                    Dim n As Integer = r + nStep
                    While n >= 0 AndAlso n < s.RowCount AndAlso Not s.RowList(n).Visible
                        n += nStep
                    End While
                    If n >= 0 AndAlso n < s.RowCount Then r = n
            End Select
            s.SetActiveCell(r, c)
        End Sub

        ''' <summary>The click, Space or Enter action of the active cell: press a button, toggle a check, open an editor.</summary>
        Private Sub Activate(ByVal qFirst As String)
            Dim s As SheetView = ActiveSheet
            Dim r As Integer = s.ActiveRowIndex
            Dim c As Integer = s.ActiveColumnIndex
            If r >= s.RowCount OrElse c >= s.ColumnCount OrElse s.IsLocked(r, c) Then Return
            Dim t As ICellType = s.GetCellType(r, c)
            If TypeOf t Is ButtonCellType Then
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(r, c))
            ElseIf TypeOf t Is CheckBoxCellType Then
                s.RowList(r).CellList(c).Value = Not IsTrue(Convert.ToString(s.RowList(r).CellList(c).Value))
                RaiseEvent Change(Me, New ChangeEventArgs())
            Else
                StartEdit(qFirst)
            End If
        End Sub
#End Region

#Region "Editing"
        Private Sub StartEdit(ByVal qFirst As String)
            Dim s As SheetView = ActiveSheet
            If oEdt IsNot Nothing OrElse s Is Nothing OrElse Not Enabled Then Return
            Dim r As Integer = s.ActiveRowIndex
            Dim c As Integer = s.ActiveColumnIndex
            If r >= s.RowCount OrElse c >= s.ColumnCount OrElse s.IsLocked(r, c) Then Return
            Dim t As ICellType = s.GetCellType(r, c)
            Dim qText As String = Convert.ToString(s.RowList(r).CellList(c).Value)
            If TypeOf t Is ButtonCellType OrElse TypeOf t Is CheckBoxCellType Then Return
            Dim oCboType As ComboBoxCellType = TryCast(t, ComboBoxCellType)
            If oCboType IsNot Nothing Then
                If oCboType.Items Is Nothing OrElse oCboType.Items.Length = 0 Then Return
                If oCbo Is Nothing Then
                    oCbo = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Visible = False}
                    AddHandler oCbo.SelectionChangeCommitted, Sub() StopEdit(True)
                    HookEditor(oCbo)
                End If
                oCbo.Items.Clear()
                oCbo.Items.AddRange(oCboType.Items)
                oCbo.MaxDropDownItems = If(oCboType.MaxDrop > 0, oCboType.MaxDrop, 8)
                oCbo.SelectedIndex = Array.IndexOf(oCboType.Items, qText)
                oEdt = oCbo
            Else
                If oTxt Is Nothing Then
                    oTxt = New TextBox With {.Visible = False}
                    HookEditor(oTxt)
                End If
                oTxt.Multiline = TypeOf t Is TextCellType AndAlso DirectCast(t, TextCellType).Multiline
                oTxt.TextAlign = If(TypeOf t Is NumberCellType, HorizontalAlignment.Right, HorizontalAlignment.Left)
                oTxt.Text = If(qFirst, qText)
                oEdt = oTxt
            End If
            nEdtRow = r
            nEdtCol = c
            Measure()
            oEdt.Font = If(s.Pick(r, c, Function(o) o.Font, Function(v) v IsNot Nothing), Font)
            oEdt.Bounds = CellRect(r, c)
            oEdt.Visible = True
            oEdt.Focus()
            If oEdt Is oTxt Then
                If qFirst Is Nothing Then oTxt.SelectAll() Else oTxt.Select(oTxt.TextLength, 0)
            End If
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
            If oEdt Is oCbo Then
                Dim ev As New SubEditorOpeningEventArgs()
                RaiseEvent SubEditorOpening(Me, ev)
                If Not ev.Cancel Then oCbo.DroppedDown = True
            End If
        End Sub

        Private Sub HookEditor(ByVal o As Control)
            Controls.Add(o)
            AddHandler o.PreviewKeyDown, Sub(sender As Object, e As PreviewKeyDownEventArgs)
                                             If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape OrElse e.KeyCode = Keys.Tab Then e.IsInputKey = True
                                         End Sub
            AddHandler o.KeyDown, AddressOf EditorKeyDown
            AddHandler o.Leave, Sub() StopEdit(True)
        End Sub

        Private Sub EditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Tab
                    StopEdit(True)
                Case Keys.Escape
                    StopEdit(False)
                Case Keys.Up, Keys.Down
                    If sender IsNot oTxt OrElse oTxt.Multiline Then Return
                    StopEdit(True)
                    MoveActive(e.KeyCode)
                Case Else
                    Return
            End Select
            e.Handled = True
            e.SuppressKeyPress = True
        End Sub

        ''' <summary>Ends the edit: a changed, valid value is stored and raises Change. EditModeOff comes while EditingControl is still set.</summary>
        Private Sub StopEdit(ByVal bCommit As Boolean)
            If oEdt Is Nothing OrElse bStopping Then Return
            bStopping = True
            Try
                Dim s As SheetView = ActiveSheet
                If bCommit AndAlso nEdtRow < s.RowCount AndAlso nEdtCol < s.ColumnCount Then
                    Dim oCell As Cell = s.RowList(nEdtRow).CellList(nEdtCol)
                    Dim qNew As String = If(oEdt Is oCbo, Convert.ToString(oCbo.SelectedItem), oTxt.Text)
                    Dim oNum As NumberCellType = TryCast(s.GetCellType(nEdtRow, nEdtCol), NumberCellType)
                    If oNum IsNot Nothing AndAlso qNew.Trim() <> "" Then qNew = NumberText(qNew, oNum)
                    If qNew IsNot Nothing AndAlso (oEdt IsNot oCbo OrElse oCbo.SelectedIndex >= 0) AndAlso qNew <> Convert.ToString(oCell.Value) Then
                        oCell.Value = qNew
                        RaiseEvent Change(Me, New ChangeEventArgs())
                    End If
                End If
                RaiseEvent EditModeOff(Me, EventArgs.Empty)
                Dim bFocus As Boolean = oEdt.ContainsFocus
                Dim o As Control = oEdt
                oEdt = Nothing
                o.Visible = False
                If bFocus Then Focus()
                Invalidate()
            Finally
                bStopping = False
            End Try
        End Sub

        ''' <summary>Typed number text limited to the cell type's range and decimals; Nothing if it is no number.</summary>
        Private Shared Function NumberText(ByVal qText As String, ByVal oNum As NumberCellType) As String
            Dim j As Decimal
            If Not Decimal.TryParse(qText.Trim(), j) AndAlso Not Decimal.TryParse(qText.Trim(), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, j) Then Return Nothing
            j = Math.Min(Math.Max(j, CDec(oNum.MinimumValue)), CDec(oNum.MaximumValue))
            Return Math.Round(j, Math.Max(0, oNum.DecimalPlaces)).ToString()
        End Function
#End Region
    End Class
End Namespace
