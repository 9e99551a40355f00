' Stand-in for the FarPoint Spread for Windows Forms grid control (FarPoint.Win.Spread), which cannot
' be had here. This file: the cell types and the sheet model (cells, rows, columns, headers, counts,
' active cell, data model). All indexes are 0-based (row, column). A cell's effective setting is the
' cell's own, else its row's, else its column's.

Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread.CellType
    ''' <summary>Common type of every cell type.</summary>
    Public Interface ICellType
    End Interface

    Public Enum EditorValue
        [String]
    End Enum

    Public Enum CharacterSet
        Ascii
    End Enum

    Public Class TextCellType
        Implements ICellType
        Public Property Multiline As Boolean
        Public Property CharacterSet As CharacterSet
    End Class

    ''' <summary>The value is kept as typed text; a user edit is parsed, limited and rounded.</summary>
    Public Class NumberCellType
        Implements ICellType
        Public Property DecimalPlaces As Integer = 2
        Public Property FixedPoint As Boolean = True
        Public Property MinimumValue As Double = -99999999999999.0
        Public Property MaximumValue As Double = 99999999999999.0
        Public Property SpinButton As Boolean
    End Class

    ''' <summary>The caption is Text; the cell value is never shown.</summary>
    Public Class ButtonCellType
        Implements ICellType
        Public Property Text As String
        Public Property ButtonColor2 As Color
    End Class

    ''' <summary>The cell value is the text of the chosen item.</summary>
    Public Class ComboBoxCellType
        Implements ICellType
        Public Property Items As String()
        Public Property MaxDrop As Integer
        Public Property EditorValue As EditorValue
        Public Property AcceptsArrowKeys As FarPoint.Win.SuperEdit.AcceptsArrowKeys
        Public Property AllowEditorVerticalAlign As Boolean
        Public Property ButtonAlign As FarPoint.Win.ButtonAlign
        Public Property AutoSearch As FarPoint.Win.AutoSearch
    End Class

    ''' <summary>The value is True/False (or the text "True"/"False" a paste puts there).</summary>
    Public Class CheckBoxCellType
        Implements ICellType
        Public Property Caption As String
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    ''' <summary>Settings that a cell, a row and a column share. Unset: Nothing, Color.Empty, General.</summary>
    Public MustInherit Class CellStyleBase
        Protected ReadOnly Sheet As SheetView
        Friend oLocked As Boolean?
        Private kFore As Color
        Private kBack As Color

        Friend Sub New(ByVal oSheet As SheetView)
            Sheet = oSheet
        End Sub

        Public Property CellType As ICellType
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property CanFocus As Boolean = True

        Public Property Locked As Boolean
            Get
                Return oLocked.GetValueOrDefault()
            End Get
            Set(ByVal value As Boolean)
                oLocked = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return kFore
            End Get
            Set(ByVal value As Color)
                kFore = value
                Sheet.Repaint()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return kBack
            End Get
            Set(ByVal value As Color)
                kBack = value
                Sheet.Repaint()
            End Set
        End Property
    End Class

    Public Class Cell
        Inherits CellStyleBase
        Private ReadOnly bData As Boolean
        Private oValue As Object

        Friend Sub New(ByVal oSheet As SheetView, ByVal bDataCell As Boolean)
            MyBase.New(oSheet)
            bData = bDataCell
        End Sub

        Public Property RowSpan As Integer = 1
        Public Property ColumnSpan As Integer = 1

        Public Property Value As Object
            Get
                Return oValue
            End Get
            Set(ByVal value As Object)
                oValue = value
                If bData Then Sheet.Models.Data.RaiseChanged()
                Sheet.Repaint()
            End Set
        End Property
    End Class

    Public Class Row
        Inherits CellStyleBase
        Friend ReadOnly CellList As New List(Of Cell)
        Friend ReadOnly HeaderCell As Cell
        Private sHeight As Single = 20
        Private bVisible As Boolean = True

        Friend Sub New(ByVal oSheet As SheetView)
            MyBase.New(oSheet)
            HeaderCell = New Cell(oSheet, False)
        End Sub

        ''' <summary>The row-header text, the same as RowHeader.Cells(row, 0).Value.</summary>
        Public Property Label As String
            Get
                Return Convert.ToString(HeaderCell.Value)
            End Get
            Set(ByVal value As String)
                HeaderCell.Value = value
            End Set
        End Property

        Public Property Height As Single
            Get
                Return sHeight
            End Get
            Set(ByVal value As Single)
                sHeight = value
                Sheet.Repaint()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return bVisible
            End Get
            Set(ByVal value As Boolean)
                bVisible = value
                Sheet.Repaint()
            End Set
        End Property
    End Class

    Public Class Column
        Inherits CellStyleBase
        Friend ReadOnly HeaderCell As Cell
        Private sWidth As Single = 60

        Friend Sub New(ByVal oSheet As SheetView)
            MyBase.New(oSheet)
            HeaderCell = New Cell(oSheet, False)
        End Sub

        Public Property Resizable As Boolean = True

        ''' <summary>The column-header text, the same as ColumnHeader.Cells(0, column).Value.</summary>
        Public Property Label As String
            Get
                Return Convert.ToString(HeaderCell.Value)
            End Get
            Set(ByVal value As String)
                HeaderCell.Value = value
            End Set
        End Property

        Public Property Width As Single
            Get
                Return sWidth
            End Get
            Set(ByVal value As Single)
                sWidth = value
                Sheet.Repaint()
            End Set
        End Property
    End Class

    Public Class Cells
        Private ReadOnly fGet As Func(Of Integer, Integer, Cell)

        Friend Sub New(ByVal f As Func(Of Integer, Integer, Cell))
            fGet = f
        End Sub

        Default Public ReadOnly Property Item(ByVal nRow As Integer, ByVal nCol As Integer) As Cell
            Get
                Return fGet(nRow, nCol)
            End Get
        End Property

        Public Function [Get](ByVal nRow As Integer, ByVal nCol As Integer) As Cell
            Return fGet(nRow, nCol)
        End Function
    End Class

    Public Class Rows
        Private ReadOnly fGet As Func(Of Integer, Row)

        Friend Sub New(ByVal f As Func(Of Integer, Row))
            fGet = f
        End Sub

        Default Public ReadOnly Property Item(ByVal nRow As Integer) As Row
            Get
                Return fGet(nRow)
            End Get
        End Property

        Public Function [Get](ByVal nRow As Integer) As Row
            Return fGet(nRow)
        End Function
    End Class

    Public Class Columns
        Private ReadOnly fGet As Func(Of Integer, Column)

        Friend Sub New(ByVal f As Func(Of Integer, Column))
            fGet = f
        End Sub

        Public Function [Get](ByVal nCol As Integer) As Column
            Return fGet(nCol)
        End Function

        ''' <summary>The first column (for the row header, its only one).</summary>
        Public ReadOnly Property [Default] As Column
            Get
                Return fGet(0)
            End Get
        End Property
    End Class

    ''' <summary>The column header (one row) or the row header (one column).</summary>
    Public Class SheetHeader
        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property Columns As Columns
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public Property Visible As Boolean = True
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine

        Friend Sub New(ByVal oCells As Cells, ByVal oRows As Rows, ByVal oCols As Columns)
            Cells = oCells
            Rows = oRows
            Columns = oCols
        End Sub
    End Class

    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>The models of a sheet; Data is the live data model.</summary>
        Public Class DocumentModels
            Public ReadOnly Property Data As New Model.DefaultSheetDataModel
        End Class

        Friend Owner As FpSpread
        Friend ReadOnly RowList As New List(Of Row)
        Friend ReadOnly ColList As New List(Of Column)
        Friend ReadOnly HeadRow As Row
        Friend ReadOnly HeadCol As Column
        Private ReadOnly oModels As New DocumentModels
        Private nActRow As Integer
        Private nActCol As Integer

        Public Sub New()
            HeadRow = New Row(Me)
            HeadCol = New Column(Me) With {.Width = 40}
            Cells = New Cells(Function(r, c) RowList(r).CellList(c))
            Rows = New Rows(Function(r) RowList(r))
            Columns = New Columns(Function(c) ColList(c))
            ColumnHeader = New SheetHeader(New Cells(Function(r, c) ColList(c).HeaderCell), New Rows(Function(r) HeadRow), Columns)
            RowHeader = New SheetHeader(New Cells(Function(r, c) RowList(r).HeaderCell), Rows, New Columns(Function(c) HeadCol))
        End Sub

        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property Columns As Columns
        Public ReadOnly Property ColumnHeader As SheetHeader
        Public ReadOnly Property RowHeader As SheetHeader
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo
        Public ReadOnly Property ColumnFooter As New SheetArea
        Public ReadOnly Property FilterBar As New SheetArea
        Public Property SheetName As String
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Public Property SelectionBackColor As Color
        Public Property GrayAreaBackColor As Color

        ''' <summary>The designer's saved models cannot be had: setting keeps the sheet as it is.</summary>
        Public Property Models As DocumentModels
            Get
                Return oModels
            End Get
            Set(ByVal value As DocumentModels)
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return RowList.Count
            End Get
            Set(ByVal value As Integer)
                Fit(RowList, value, AddressOf NewRow)
                nActRow = Math.Max(0, Math.Min(nActRow, value - 1))
                Repaint()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return ColList.Count
            End Get
            Set(ByVal value As Integer)
                Fit(ColList, value, Function() New Column(Me))
                For Each oRow As Row In RowList
                    Fit(oRow.CellList, value, Function() New Cell(Me, True))
                Next
                nActCol = Math.Max(0, Math.Min(nActCol, value - 1))
                Repaint()
            End Set
        End Property

        Public ReadOnly Property ActiveRowIndex As Integer
            Get
                Return nActRow
            End Get
        End Property

        Public ReadOnly Property ActiveColumnIndex As Integer
            Get
                Return nActCol
            End Get
        End Property

        ''' <summary>Makes (row, column) the active cell and scrolls it into view.</summary>
        Public Sub SetActiveCell(ByVal nRow As Integer, ByVal nCol As Integer)
            nActRow = nRow
            nActCol = nCol
            If Owner IsNot Nothing Then Owner.ShowCell(nRow, nCol)
        End Sub

        Public Sub SetValue(ByVal nRow As Integer, ByVal nCol As Integer, ByVal value As Object)
            Cells(nRow, nCol).Value = value
        End Sub

        Public Function GetCellType(ByVal nRow As Integer, ByVal nCol As Integer) As ICellType
            Return Pick(nRow, nCol, Function(o) o.CellType, Function(v) v IsNot Nothing)
        End Function

        ''' <summary>
        ''' Only the row and column counts are set to 0 here, and every other setting of the sheet
        ''' stays as it was; the real Spread SheetView.Reset returns the sheet's other settings,
        ''' such as its styles, to their defaults as well.
        ''' </summary>
        Public Sub Reset()
            RowCount = 0
            ColumnCount = 0
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Repaint()
        End Sub

        ''' <summary>The first setting that is set, from the cell, its row and its column.</summary>
        Friend Function Pick(Of T)(ByVal nRow As Integer, ByVal nCol As Integer, ByVal fGet As Func(Of CellStyleBase, T), ByVal fIsSet As Func(Of T, Boolean)) As T
            For Each o As CellStyleBase In New CellStyleBase() {RowList(nRow).CellList(nCol), RowList(nRow), ColList(nCol)}
                If fIsSet(fGet(o)) Then Return fGet(o)
            Next
            Return Nothing
        End Function

        Friend Function IsLocked(ByVal nRow As Integer, ByVal nCol As Integer) As Boolean
            Return Pick(nRow, nCol, Function(o) o.oLocked, Function(v) v.HasValue).GetValueOrDefault()
        End Function

        Friend Sub Repaint()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Private Function NewRow() As Row
            Dim oRow As New Row(Me)
            Fit(oRow.CellList, ColList.Count, Function() New Cell(Me, True))
            Return oRow
        End Function

        Private Shared Sub Fit(Of T)(ByVal oList As List(Of T), ByVal nCount As Integer, ByVal fNew As Func(Of T))
            If oList.Count > nCount Then oList.RemoveRange(nCount, oList.Count - nCount)
            While oList.Count < nCount
                oList.Add(fNew())
            End While
        End Sub
    End Class
End Namespace
