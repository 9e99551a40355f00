Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Grid (FpSpread) helpers shared by NumberWatch and smb1num (001 compiles this file as a link, so it has
''' no Namespace statement). Coordinates are 1-based (column, row); the grid's own members are 0-based
''' (row, column). In the Fmt* and Fnt members -1 means the whole row (nCol = -1) or the whole column
''' (nRow = -1), set at row or column level so that rows and columns added later follow. Clip text has
''' a tab between columns and CRLF between rows.
''' </summary>
Public Module SpreadHelper

    ''' <summary>
    ''' Palette for aXss_ClrXss, indexed 0 to 12: 1 light, 2 dark, 3 header text, 4 header back,
    ''' 5 header lines, 6 sheet corner, 10 gray area, 11 grid lines. Color.Empty entries are skipped.
    ''' </summary>
    Public o0XssClrA() As Color                                                         'スプレッド色配列

#Region "初期設定・色"

    ''' <summary>
    ''' Only nKnd = 2 has an effect: it locks each column that exists at the time of the call. It
    ''' must therefore run after the column count is set, because columns added later stay unlocked;
    ''' nKnd = 1 changes nothing.
    ''' </summary>
    Public Sub aXss_Ini(ByVal oXss As FpSpread, ByVal nKnd As Integer _
                        , ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean _
                        , ByVal b4 As Boolean, ByVal b5 As Boolean, ByVal b6 As Boolean _
                        , ByVal b7 As Boolean, ByVal b8 As Boolean, ByVal b9 As Boolean)
        '--------------------------------------------------------------------------------
        'スプレッド初期設定
        '
        '   引数　：  nKnd    ＝    1=入力用  2=表示専用（ユーザー入力不可）
        '             b1～b9  ＝    未使用
        '   Data, counts and cell types are left as they are.
        '--------------------------------------------------------------------------------
        If nKnd = 2 Then
            With oXss.ActiveSheet
                For nCol As Integer = 0 To .ColumnCount - 1
                    .Columns.Get(nCol).Locked = True
                Next
            End With
        End If

    End Sub

    ''' <summary>
    ''' ByRef because ReDim replaces the caller's array with 13 new entries. Any slot not assigned
    ''' below keeps the Structure default, Color.Empty, so aXss_ClrXss skips it.
    ''' </summary>
    Public Sub aXss_ClrDef(ByRef oClrA() As Color)
        '--------------------------------------------------------------------------------
        'スプレッド標準色配列作成（7～9,12 は空）
        '--------------------------------------------------------------------------------
        ReDim oClrA(12)
        oClrA(1) = Color.WhiteSmoke             '明
        oClrA(2) = Color.DimGray                '暗
        ' Color is a value type, so slots 3 to 6 get copies, and changing slot 1 or 2 afterwards
        ' does not change them.
        oClrA(3) = oClrA(2)                     '枠
        oClrA(4) = oClrA(1)                     '背
        oClrA(5) = oClrA(2)                     '罫
        oClrA(6) = oClrA(1)                     '無
        oClrA(10) = Color.FromArgb(176, 176, 176) 'シート背景
        oClrA(11) = Color.DarkSlateGray         '罫線

    End Sub

    ''' <summary>
    ''' Reads only slots 3, 4, 5, 6, 10 and 11, so the array needs at least 12 entries. An Empty
    ''' slot leaves that part of the sheet as it was; the aXss_ClrDef palette sets all six.
    ''' </summary>
    Public Sub aXss_ClrXss(ByVal oXss As FpSpread, ByVal oClrA() As Color _
                            , Optional ByVal nHedColS As Integer = 1, Optional ByVal nHedRowS As Integer = 1)
        '--------------------------------------------------------------------------------
        'スプレッド外観色設定（データセルの色は変えない）
        '
        '   引数　：  oClrA     ＝   色配列（o0XssClrA 参照）
        '             nHedColS  ＝   行ヘッダー列数   nHedRowS ＝ 列ヘッダー行数（常に 1）
        '--------------------------------------------------------------------------------
        With oXss.ActiveSheet
            If Not oClrA(10).IsEmpty Then .GrayAreaBackColor = oClrA(10)
            If Not oClrA(11).IsEmpty Then
                ' The one color is passed for every color argument so the flat line draws in a
                ' single color, and the vertical lines reuse the same GridLine object.
                .HorizontalGridLine = New GridLine(GridLineType.Flat, oClrA(11), oClrA(11), oClrA(11))
                .VerticalGridLine = .HorizontalGridLine
            End If
            ' The column header and the row header both take their text, back and line colors from
            ' slots 3 to 5, so they end up matching.
            For Each oHed As SheetHeader In New SheetHeader() {.ColumnHeader, .RowHeader}
                If Not oClrA(3).IsEmpty Then oHed.DefaultStyle.ForeColor = oClrA(3)
                If Not oClrA(4).IsEmpty Then oHed.DefaultStyle.BackColor = oClrA(4)
                If Not oClrA(5).IsEmpty Then
                    oHed.HorizontalGridLine = New GridLine(GridLineType.Flat, oClrA(5), oClrA(5), oClrA(5))
                    oHed.VerticalGridLine = oHed.HorizontalGridLine
                End If
            Next
            If Not oClrA(6).IsEmpty Then .SheetCornerStyle.BackColor = oClrA(6)
        End With
        ' Forces a repaint so the new header and line colors show without waiting for the next
        ' change to the grid.
        oXss.Invalidate()

    End Sub

    ''' <summary>
    ''' Converts the 1-based (column, row) to the grid's 0-based (row, column): nCol = 3, nRow = 2
    ''' colors Cells(1, 2).
    ''' </summary>
    Public Sub aXss_Clr(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer, ByVal kFore As Color, ByVal kBack As Color)
        '--------------------------------------------------------------------------------
        'セル文字色・背景色設定
        '--------------------------------------------------------------------------------
        With oXss.ActiveSheet.Cells(nRow - 1, nCol - 1)
            .ForeColor = kFore
            .BackColor = kBack
        End With

    End Sub

#End Region

#Region "書式"

    ''' <summary>
    ''' The cell type in effect at the first target cell is reused. If it is already a combo, its
    ''' Items are shared with every target that gets a new type; otherwise each such target gets its
    ''' own empty combo, because the If is evaluated on each pass.
    ''' </summary>
    Public Sub aXss_FmtCbo(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer, ByVal bDrp As Boolean)
        '--------------------------------------------------------------------------------
        'コンボボックス書式（既にあるコンボの Items はそのまま）
        '
        '   引数　：  bDrp    ＝    リストを出すか（False はダイアログで選ぶ行、未使用）
        '--------------------------------------------------------------------------------
        Dim oCbo As ComboBoxCellType = TryCast(oXss_TypFst(oXss, nCol, nRow), ComboBoxCellType)
        For Each o As CellStyleBase In oXss_Tgt(oXss, nCol, nRow)
            ' Targets that already hold a combo keep their own instance and its Items.
            If Not TypeOf o.CellType Is ComboBoxCellType Then o.CellType = If(oCbo, New ComboBoxCellType)
        Next

    End Sub

    ''' <summary>
    ''' Same pattern as aXss_FmtCbo: the first target cell's checkbox, with its Caption, is shared
    ''' by the targets that need a new type.
    ''' </summary>
    Public Sub aXss_FmtChk(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer, ByVal bFlg As Boolean)
        '--------------------------------------------------------------------------------
        'チェックボックス書式（既にあるチェックボックスの Caption はそのまま）
        '--------------------------------------------------------------------------------
        Dim oChk As CheckBoxCellType = TryCast(oXss_TypFst(oXss, nCol, nRow), CheckBoxCellType)
        For Each o As CellStyleBase In oXss_Tgt(oXss, nCol, nRow)
            If Not TypeOf o.CellType Is CheckBoxCellType Then o.CellType = If(oChk, New CheckBoxCellType)
        Next

    End Sub

    Public Sub aXss_FmtLbl(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer _
                            , ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal kBack As Color)
        '--------------------------------------------------------------------------------
        'ラベル書式（表示専用、値はそのまま）
        '
        '   引数　：  kBack   ＝    背景色（Color.Empty は変えない）
        '--------------------------------------------------------------------------------
        For Each o As CellStyleBase In oXss_Tgt(oXss, nCol, nRow)
            ' An existing text type is kept. Each target is locked against editing, and its back
            ' color changes only when kBack is not Empty.
            If Not TypeOf o.CellType Is TextCellType Then o.CellType = New TextCellType
            o.Locked = True
            If Not kBack.IsEmpty Then o.BackColor = kBack
        Next

    End Sub

    Public Sub aXss_FmtNum(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer _
                            , ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean _
                            , ByVal nDecPlc As Integer, ByVal b6 As Boolean _
                            , ByVal dMin As Double, ByVal dMax As Double, ByVal b11 As Boolean)
        '--------------------------------------------------------------------------------
        '数値書式（右寄せ、値はそのまま）
        '
        '   引数　：  nDecPlc     ＝   小数桁数
        '             dMin, dMax  ＝   入力範囲（両方 0 は範囲なし）
        '--------------------------------------------------------------------------------
        For Each o As CellStyleBase In oXss_Tgt(oXss, nCol, nRow)
            ' A fresh NumberCellType is made for each target, replacing any type already there.
            ' The range is applied when either bound is nonzero, so dMin = -5, dMax = 0 still sets
            ' a range of -5 to 0.
            Dim oNum As New NumberCellType With {.DecimalPlaces = nDecPlc}
            If dMin <> 0 OrElse dMax <> 0 Then
                oNum.MinimumValue = dMin
                oNum.MaximumValue = dMax
            End If
            o.CellType = oNum
            o.HorizontalAlignment = CellHorizontalAlignment.Right
        Next

    End Sub

    Public Sub aXss_FmtTxt(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer _
                            , ByVal bEdt As Boolean, ByVal nMaxLen As Integer, ByVal b2 As Boolean _
                            , ByVal qStr As String, ByVal b3 As Boolean, ByVal b4 As Boolean)
        '--------------------------------------------------------------------------------
        '文字列書式
        '
        '   引数　：  bEdt    ＝    True=入力可  False=表示専用（コードで書く列）
        '             nMaxLen ＝    最大文字数（0 = 制限なし、常に 0）
        '--------------------------------------------------------------------------------
        For Each o As CellStyleBase In oXss_Tgt(oXss, nCol, nRow)
            ' Always replaces the cell type with a new TextCellType, dropping earlier type
            ' settings such as a combo's Items.
            o.CellType = New TextCellType
            o.Locked = Not bEdt
        Next

    End Sub

    Public Sub aXss_Fnt(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer _
                        , ByVal nStyle As Integer, ByVal sSize As Single, ByVal qName As String)
        '--------------------------------------------------------------------------------
        'フォント設定
        '--------------------------------------------------------------------------------
        For Each o As CellStyleBase In oXss_Tgt(oXss, nCol, nRow)
            ' nStyle is cast to FontStyle flags, so 0 is Regular, 1 is Bold and 3 is Bold plus
            ' Italic; a new Font is made for each target.
            o.Font = New Font(qName, sSize, CType(nStyle, FontStyle))
        Next
        oXss.Invalidate()

    End Sub

    ''' <summary>
    ''' Returns the style objects that a format call writes to. The whole-sheet case (-1, -1) lists
    ''' each column that exists now, so columns added later are not covered, while rows added later
    ''' fall under those columns.
    ''' </summary>
    Private Function oXss_Tgt(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As List(Of CellStyleBase)
        '--------------------------------------------------------------------------------
        '書式対象取得　セル／行（nCol=-1）／列（nRow=-1）／全列（両方 -1）
        '--------------------------------------------------------------------------------
        Dim oTgtA As New List(Of CellStyleBase)
        With oXss.ActiveSheet
            If nCol = -1 AndAlso nRow = -1 Then
                For i As Integer = 0 To .ColumnCount - 1
                    oTgtA.Add(.Columns.Get(i))
                Next
            ElseIf nCol = -1 Then
                ' Row and column targets are the grid's own row or column objects, so nCol = -1,
                ' nRow = 4 gives Rows(3).
                oTgtA.Add(.Rows(nRow - 1))
            ElseIf nRow = -1 Then
                oTgtA.Add(.Columns.Get(nCol - 1))
            Else
                oTgtA.Add(.Cells(nRow - 1, nCol - 1))
            End If
        End With
        Return oTgtA

    End Function

    Private Function oXss_TypFst(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As ICellType
        '--------------------------------------------------------------------------------
        '対象の先頭セルで効いているセル型（無ければ Nothing）
        '--------------------------------------------------------------------------------
        With oXss.ActiveSheet
            ' An empty sheet has no cell to read, so Nothing is returned and the Fmt callers fall
            ' back to a new cell type.
            If .RowCount = 0 OrElse .ColumnCount = 0 Then Return Nothing
            ' A -1 is clamped to index 0, so a row target reads its first column and a column
            ' target reads its first row: nCol = -1, nRow = 5 reads (4, 0).
            Return .GetCellType(Math.Max(nRow - 1, 0), Math.Max(nCol - 1, 0))
        End With

    End Function

#End Region

#Region "値"

    ''' <summary>
    ''' The value is stored as a String, even in number or checkbox cells.
    ''' </summary>
    Public Sub aXss_SetTxt(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer, ByVal qTxt As String)
        '--------------------------------------------------------------------------------
        'セル値設定
        '--------------------------------------------------------------------------------
        oXss.ActiveSheet.Cells(nRow - 1, nCol - 1).Value = qTxt

    End Sub

    ''' <summary>
    ''' Both ends are inclusive and every cell gets the same text. If an end is below its start, the
    ''' loop body never runs.
    ''' </summary>
    Public Sub aXss_SetTxt(ByVal oXss As FpSpread, ByVal nColS As Integer, ByVal nRowS As Integer _
                            , ByVal nColE As Integer, ByVal nRowE As Integer, ByVal qTxt As String)
        '--------------------------------------------------------------------------------
        '範囲のセル値設定（"" でクリア）
        '--------------------------------------------------------------------------------
        For nRow As Integer = nRowS To nRowE
            For nCol As Integer = nColS To nColE
                Call aXss_SetTxt(oXss, nCol, nRow, qTxt)
            Next
        Next

    End Sub

    Public Function qXss_GetTxt(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As String
        '--------------------------------------------------------------------------------
        'セル文字列取得（Nothing は ""、チェックボックスは "True"/"False"、コンボは項目の文字列）
        '--------------------------------------------------------------------------------
        With oXss.ActiveSheet
            Dim qTxt As String = Convert.ToString(.Cells(nRow - 1, nCol - 1).Value)
            ' Only checkbox-type cells are rewritten, using the Boolean's own ToString, so
            ' bXss_GetChk reads exactly the text produced here.
            If TypeOf .GetCellType(nRow - 1, nCol - 1) Is CheckBoxCellType Then qTxt = IsTrueString(qTxt).ToString()
            Return qTxt
        End With

    End Function

    ''' <summary>
    ''' Each cell in the inclusive range has its value set to Nothing; cell types, colors and fonts
    ''' are not touched.
    ''' </summary>
    Public Sub aXss_Cls(ByVal oXss As FpSpread, ByVal nColS As Integer, ByVal nRowS As Integer _
                        , ByVal nColE As Integer, ByVal nRowE As Integer, ByVal bDat As Boolean)
        '--------------------------------------------------------------------------------
        '範囲クリア（bDat = True: 値だけ、書式と色はそのまま）
        '--------------------------------------------------------------------------------
        For nRow As Integer = nRowS To nRowE
            For nCol As Integer = nColS To nColE
                oXss.ActiveSheet.Cells(nRow - 1, nCol - 1).Value = Nothing
            Next
        Next

    End Sub

    Public Sub aXss_SetClp(ByVal oXss As FpSpread, ByVal nColS As Integer, ByVal nRowS As Integer _
                            , ByVal nColE As Integer, ByVal nRowE As Integer, ByVal qClp As String _
                            , ByVal b7 As Boolean, ByVal b8 As Boolean)
        '--------------------------------------------------------------------------------
        'クリップボード形式文字列を範囲に貼付け
        '
        '   Lines beyond the range and fields beyond its columns are dropped; rows and columns
        '   with no line or field are left as they are. A trailing CRLF adds no line.
        '--------------------------------------------------------------------------------
        Dim nLinS As Integer = 0
        Dim qLinA() As String = Nothing
        ' a_ClpAryRow fills the line count and the line array, and the loop below reads that array
        ' from index 1.
        Call a_ClpAryRow(qClp, nLinS, qLinA)
        For i As Integer = 1 To Math.Min(nLinS, nRowE - nRowS + 1)
            Dim qFldA() As String = qLinA(i).Split(ControlChars.Tab)
            ' Fields are 0-based. With columns 1 to 2, a line "a<tab>b<tab>c" writes a and b and
            ' drops c, while a line "d" sets only column 1.
            For j As Integer = 0 To Math.Min(qFldA.Length, nColE - nColS + 1) - 1
                Call aXss_SetTxt(oXss, nColS + j, nRowS + i - 1, qFldA(j))
            Next
        Next

    End Sub

    ''' <summary>
    ''' Each cell goes through qXss_GetTxt, so empty cells give "" and checkboxes give "True" or
    ''' "False". A 2 by 2 range holding a, b, c, d gives "a&lt;tab&gt;b&lt;CRLF&gt;c&lt;tab&gt;d".
    ''' </summary>
    Public Function qXss_GetClp(ByVal oXss As FpSpread, ByVal nColS As Integer, ByVal nRowS As Integer _
                                , ByVal nColE As Integer, ByVal nRowE As Integer, ByVal bFlg As Boolean) As String
        '--------------------------------------------------------------------------------
        '範囲をクリップボード形式文字列で取得（最後の行に CRLF は付けない）
        '--------------------------------------------------------------------------------
        Dim qRowA As New List(Of String)
        For nRow As Integer = nRowS To nRowE
            Dim qFldA As New List(Of String)
            For nCol As Integer = nColS To nColE
                qFldA.Add(qXss_GetTxt(oXss, nCol, nRow))
            Next
            qRowA.Add(String.Join(ControlChars.Tab, qFldA))
        Next
        Return String.Join(ControlChars.CrLf, qRowA)

    End Function

    ''' <summary>
    ''' Stores a Boolean, not text; for checkbox-type cells qXss_GetTxt later reads it back as
    ''' "True" or "False".
    ''' </summary>
    Public Sub aXss_SetChk(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer, ByVal bChk As Boolean)
        '--------------------------------------------------------------------------------
        'チェックボックス設定
        '--------------------------------------------------------------------------------
        oXss.ActiveSheet.Cells(nRow - 1, nCol - 1).Value = bChk

    End Sub

    Public Function bXss_GetChk(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As Boolean
        '--------------------------------------------------------------------------------
        'チェックボックス取得
        '--------------------------------------------------------------------------------
        Return IsTrueString(qXss_GetTxt(oXss, nCol, nRow))

    End Function

    Public Sub aXss_SetCboIdx(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer, ByVal nIdx As Integer)
        '--------------------------------------------------------------------------------
        'コンボボックス選択（nIdx は 1 から、範囲外は未選択 ""）
        '--------------------------------------------------------------------------------
        Dim qItmA() As String = qXss_CboItm(oXss, nCol, nRow)
        ' Writes the item text, not the index. With items {"A", "B", "C"}, nIdx = 2 writes "B";
        ' nIdx = 0 or 4, or a cell with no combo, writes "".
        Call aXss_SetTxt(oXss, nCol, nRow, If(nIdx >= 1 AndAlso nIdx <= qItmA.Length, qItmA(nIdx - 1), ""))

    End Sub

    ''' <summary>
    ''' Array.IndexOf gives -1 when nothing matches, so adding 1 yields 0. Matching is exact on the
    ''' text, and with duplicate items the first one wins, so "B" in {"A", "B", "B"} gives 2.
    ''' </summary>
    Public Function nXss_GetCboIdx(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As Integer
        '--------------------------------------------------------------------------------
        'コンボボックス選択位置取得（1 から、リストに無ければ 0）
        '--------------------------------------------------------------------------------
        Return Array.IndexOf(qXss_CboItm(oXss, nCol, nRow), qXss_GetTxt(oXss, nCol, nRow)) + 1

    End Function

    Private Function qXss_CboItm(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As String()
        '--------------------------------------------------------------------------------
        'セルで効いているコンボボックスの項目（無ければ空）
        '--------------------------------------------------------------------------------
        Dim oCbo As ComboBoxCellType = TryCast(oXss.ActiveSheet.GetCellType(nRow - 1, nCol - 1), ComboBoxCellType)
        ' Returning an empty array instead of Nothing lets both combo callers index and search it
        ' without a null check.
        If oCbo Is Nothing OrElse oCbo.Items Is Nothing Then Return New String() {}
        Return oCbo.Items

    End Function

    Public Function jXss_GetNum(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As Decimal
        '--------------------------------------------------------------------------------
        'セル数値取得（空・数値以外・桁あふれは 0）
        '--------------------------------------------------------------------------------
        Dim qTxt As String = qXss_GetTxt(oXss, nCol, nRow).Trim()
        Dim jNum As Decimal = 0
        ' The current culture is tried first, then the invariant culture. A failed TryParse leaves
        ' jNum at 0, so text such as "abc" or a value beyond Decimal's range returns 0.
        If Not Decimal.TryParse(qTxt, jNum) Then
            Decimal.TryParse(qTxt, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture, jNum)
        End If
        Return jNum

    End Function

    ''' <summary>
    ''' Clamping in Decimal before CInt avoids an overflow, so 3000000000 gives 2147483647. CInt
    ''' then rounds halves to even, so 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Public Function nXss_GetNum(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As Integer
        '--------------------------------------------------------------------------------
        'セル整数取得（Integer の範囲に収める）
        '--------------------------------------------------------------------------------
        Return CInt(Math.Min(Math.Max(jXss_GetNum(oXss, nCol, nRow), Integer.MinValue), Integer.MaxValue))

    End Function

    ''' <summary>
    ''' Single keeps about 7 significant digits, so 123456789 comes back as 123456792.
    ''' </summary>
    Public Function sXss_GetNum(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer) As Single
        '--------------------------------------------------------------------------------
        'セル数値取得（Single）
        '--------------------------------------------------------------------------------
        Return CSng(jXss_GetNum(oXss, nCol, nRow))

    End Function

    Public Function qXss_GetHedNme(ByVal oXss As FpSpread, ByVal nKnd As Integer, ByVal nIdx As Integer) As String
        '--------------------------------------------------------------------------------
        'ヘッダー名取得
        '
        '   引数　：  nKnd    ＝    1=列ヘッダー  2=行ヘッダー
        '             nIdx    ＝    列（行）番号 1 から
        '--------------------------------------------------------------------------------
        With oXss.ActiveSheet
            ' Any nKnd other than 2 reads the column header label; nIdx is 1-based, so nIdx = 1
            ' reads index 0.
            If nKnd = 2 Then Return .Rows(nIdx - 1).Label
            Return .Columns.Get(nIdx - 1).Label
        End With

    End Function

#End Region

#Region "セル位置・イベント"

    Public Sub aXss_CelMve(ByVal oXss As FpSpread, ByVal nCol As Integer, ByVal nRow As Integer _
                            , ByVal bFoc As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean)
        '--------------------------------------------------------------------------------
        'アクティブセル移動（見える位置までスクロール、bFoc = True でフォーカス）
        '--------------------------------------------------------------------------------
        oXss.ActiveSheet.SetActiveCell(nRow - 1, nCol - 1)
        ' The active cell is set above in 0-based form, and focus moves only when bFoc is True.
        If bFoc Then oXss.Focus()

    End Sub

    Public Sub aXss_CelNow(ByVal oXss As FpSpread, ByRef nRetCol As Integer, ByRef nRetRow As Integer)
        '--------------------------------------------------------------------------------
        '現在セル位置取得
        '--------------------------------------------------------------------------------
        nRetCol = oXss.ActiveSheet.ActiveColumnIndex + 1
        nRetRow = oXss.ActiveSheet.ActiveRowIndex + 1

    End Sub

    Public Sub aXss_ColWidAdj(ByVal oXss As FpSpread)
        '--------------------------------------------------------------------------------
        '各列幅をとっておく
        '   The grid itself keeps the width the user set, so nothing is kept here.
        '--------------------------------------------------------------------------------

    End Sub

    Public Sub aXss_DelCpyPst(ByVal oXss As FpSpread)
        '--------------------------------------------------------------------------------
        'データ変更後の処理
        '   Called from DataModel.Changed, so it must not write cells. The grid needs nothing
        '   here.
        '--------------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Its KeyEventArgs signature lets it be attached to an editing control's KeyDown, and the
    ''' empty body leaves e unchanged.
    ''' </summary>
    Public Sub aXss_EdtKeyDwn(sender As Object, e As KeyEventArgs)
        '--------------------------------------------------------------------------------
        '入力中のキー操作を横取り（EditingControl.KeyDown）
        '   All keys pass.
        '--------------------------------------------------------------------------------

    End Sub

#End Region

End Module
