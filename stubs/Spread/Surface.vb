' Stand-in for the FarPoint Spread for Windows Forms grid control (FarPoint.Win.Spread) and for the
' one GrapeCity InputMan type the code names, which cannot be had here. Written from the callers in
' 001_smb1num and 002_NumberWatch only. This file: enums, appearance-only classes (stored, otherwise
' ignored), event arguments and the GrapeCity placeholders.

Namespace FarPoint.Win
    Public Enum ButtonAlign
        Right
        [Default]
    End Enum

    Public Enum AutoSearch
        None
    End Enum
End Namespace

Namespace FarPoint.Win.SuperEdit
    Public Enum AcceptsArrowKeys
        None
        [Default]
        AllArrows
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum

    Public Class SheetDataModelEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>The sheet's data. Changed is raised on every change of a data cell's value, by code or by the user.</summary>
    Public Class DefaultSheetDataModel
        Public Event Changed As EventHandler(Of SheetDataModelEventArgs)

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, New SheetDataModelEventArgs())
        End Sub
    End Class
End Namespace

Namespace FarPoint.Win.Spread
    Public Enum ScrollBarPolicy
        AsNeeded
        Never
        Always
    End Enum

    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
    End Enum

    Public Enum GridLineType
        Flat
    End Enum

    Public Class GridLine
        Public ReadOnly Property Color As Color

        Public Sub New(ByVal nType As GridLineType, ByVal kColor As Color, ByVal kHighlight As Color, ByVal kShadow As Color)
            Me.Color = kColor
        End Sub
    End Class

    ''' <summary>Style of a sheet area. The back and fore colours are painted; the rest is stored only.</summary>
    Public Class StyleInfo
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property NoteIndicatorColor As Color
        Public Property Parent As String
        Public Property BackColor As Color
        Public Property ForeColor As Color
    End Class

    ''' <summary>Column footer and filter bar: never shown, only their default style is set.</summary>
    Public Class SheetArea
        Public ReadOnly Property DefaultStyle As New StyleInfo
    End Class

    Public Class FpScrollBarButtonCollection
        Public Sub New(ByVal qButtons As String)
        End Sub
    End Class

    Public Class EnhancedScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property ArrowHoveredColor As Color
        Public Property ArrowSelectedColor As Color
        Public Property ButtonBackgroundColor As Color
        Public Property ButtonBorderColor As Color
        Public Property ButtonHoveredBackgroundColor As Color
        Public Property ButtonHoveredBorderColor As Color
        Public Property ButtonSelectedBackgroundColor As Color
        Public Property ButtonSelectedBorderColor As Color
        Public Property TrackBarBackgroundColor As Color
        Public Property TrackBarSelectedBackgroundColor As Color
    End Class

    Public Class ScrollBarInfo
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As EnhancedScrollBarRenderer
    End Class

    Public Class EnhancedFocusIndicatorRenderer
    End Class

    Public Class SpreadSkin
    End Class

    Public NotInheritable Class DefaultSpreadSkins
        Public Shared ReadOnly Property Metallic As New SpreadSkin
    End Class

    ''' <summary>Row and Column are 0-based.</summary>
    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Public Sub New(ByVal nRow As Integer, ByVal nCol As Integer)
            Row = nRow
            Column = nCol
        End Sub
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer

        Public Sub New(ByVal nRow As Integer)
            Row = nRow
        End Sub
    End Class

    Public Class ChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class ColumnWidthChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>Raised before a combo cell drops its list; Cancel keeps it closed.</summary>
    Public Class SubEditorOpeningEventArgs
        Inherits System.ComponentModel.CancelEventArgs
    End Class
End Namespace

Namespace GrapeCity.Win.Spread.InputMan.CellType
    ''' <summary>Placeholder: only named in a TypeOf test, never created.</summary>
    Public Class GcTextBoxCellType
    End Class
End Namespace

Namespace GrapeCity.Win.PluginInputMan
    ''' <summary>Placeholder so that the namespace, which the code only imports, exists.</summary>
    Public Class PluginInputManPlaceholder
    End Class
End Namespace
