<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumericWatchForm
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NumericWatchForm))
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType10 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType11 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType12 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType13 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType14 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType15 As Global.FarPoint.Win.Spread.CellType.ComboBoxCellType = New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType16 As Global.FarPoint.Win.Spread.CellType.ComboBoxCellType = New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType17 As Global.FarPoint.Win.Spread.CellType.ComboBoxCellType = New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType18 As Global.FarPoint.Win.Spread.CellType.ComboBoxCellType = New Global.FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ButtonCellType1 As Global.FarPoint.Win.Spread.CellType.ButtonCellType = New Global.FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType1 As Global.FarPoint.Win.Spread.CellType.TextCellType = New Global.FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As Global.FarPoint.Win.Spread.CellType.CheckBoxCellType = New Global.FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.BtnStp1 = New System.Windows.Forms.Button()
        Me.BtnExe1 = New System.Windows.Forms.Button()
        Me.BottomLabel = New System.Windows.Forms.Label()
        Me.ResumeTimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ResumeTimer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ResumeTimer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ResumeTimer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ResumeTimer5 = New System.Windows.Forms.Timer(Me.components)
        Me.ResumeTimer6 = New System.Windows.Forms.Timer(Me.components)
        Me.ResumeTimer7 = New System.Windows.Forms.Timer(Me.components)
        Me.ResumeTimer8 = New System.Windows.Forms.Timer(Me.components)
        Me.ReadingSheet = New FarPoint.Win.Spread.FpSpread()
        Me.ReadingSheet_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.StopSoundTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TrialTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BottomPanel.SuspendLayout()
        CType(Me.ReadingSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReadingSheet_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BottomPanel.Controls.Add(Me.BtnStp1)
        Me.BottomPanel.Controls.Add(Me.BtnExe1)
        Me.BottomPanel.Controls.Add(Me.BottomLabel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 356)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(514, 62)
        Me.BottomPanel.TabIndex = 185
        '
        'BtnStp1
        '
        Me.BtnStp1.Enabled = False
        Me.BtnStp1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnStp1.ForeColor = System.Drawing.Color.Black
        Me.BtnStp1.Image = CType(resources.GetObject("BtnStp1.Image"), System.Drawing.Image)
        Me.BtnStp1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStp1.Location = New System.Drawing.Point(146, 11)
        Me.BtnStp1.Name = "BtnStp1"
        Me.BtnStp1.Size = New System.Drawing.Size(128, 40)
        Me.BtnStp1.TabIndex = 140
        Me.BtnStp1.Text = "数値読取停止"
        Me.BtnStp1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnStp1.UseVisualStyleBackColor = True
        '
        'BtnExe1
        '
        Me.BtnExe1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnExe1.ForeColor = System.Drawing.Color.Black
        Me.BtnExe1.Image = CType(resources.GetObject("BtnExe1.Image"), System.Drawing.Image)
        Me.BtnExe1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExe1.Location = New System.Drawing.Point(12, 11)
        Me.BtnExe1.Name = "BtnExe1"
        Me.BtnExe1.Size = New System.Drawing.Size(128, 40)
        Me.BtnExe1.TabIndex = 139
        Me.BtnExe1.Text = "数値読取実行"
        Me.BtnExe1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExe1.UseVisualStyleBackColor = True
        '
        'BottomLabel
        '
        Me.BottomLabel.BackColor = System.Drawing.Color.Black
        Me.BottomLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BottomLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BottomLabel.ForeColor = System.Drawing.Color.Linen
        Me.BottomLabel.Location = New System.Drawing.Point(292, 10)
        Me.BottomLabel.Name = "BottomLabel"
        Me.BottomLabel.Size = New System.Drawing.Size(210, 41)
        Me.BottomLabel.TabIndex = 1
        Me.BottomLabel.Text = "［数値読取実行］待機中" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値読取中・・・／数値読取停止"
        Me.BottomLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ResumeTimer1
        '
        '
        'ResumeTimer2
        '
        '
        'ResumeTimer3
        '
        '
        'ResumeTimer4
        '
        '
        'ResumeTimer5
        '
        '
        'ResumeTimer6
        '
        '
        'ResumeTimer7
        '
        '
        'ResumeTimer8
        '
        '
        'ReadingSheet
        '
        Me.ReadingSheet.AccessibleDescription = "ReadingSheet, Sheet1, Row 0, Column 0, "
        Me.ReadingSheet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ReadingSheet.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.ReadingSheet.Location = New System.Drawing.Point(0, 0)
        Me.ReadingSheet.Name = "ReadingSheet"
        Me.ReadingSheet.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ReadingSheet_Sheet1})
        Me.ReadingSheet.Size = New System.Drawing.Size(410, 350)
        Me.ReadingSheet.TabIndex = 187
        Me.ReadingSheet.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ReadingSheet_Sheet1
        '
        Me.ReadingSheet_Sheet1.Reset()
        Me.ReadingSheet_Sheet1.SheetName = "Sheet1"
        '設定可能なすべてのプロパティを読み込むにはこの呼び出しを変更しないでください。'
        '
        '
        '
        Me.ReadingSheet_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ReadingSheet_Sheet1.ColumnCount = 8
        Me.ReadingSheet_Sheet1.RowCount = 11
        ComboBoxCellType1.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(1, 0).CellType = ComboBoxCellType1
        ComboBoxCellType2.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(1, 1).CellType = ComboBoxCellType2
        ComboBoxCellType3.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType3.AllowEditorVerticalAlign = True
        ComboBoxCellType3.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(1, 2).CellType = ComboBoxCellType3
        ComboBoxCellType4.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType4.AllowEditorVerticalAlign = True
        ComboBoxCellType4.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(1, 3).CellType = ComboBoxCellType4
        ComboBoxCellType5.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType5.AllowEditorVerticalAlign = True
        ComboBoxCellType5.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(1, 4).CellType = ComboBoxCellType5
        ComboBoxCellType6.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType6.AllowEditorVerticalAlign = True
        ComboBoxCellType6.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(1, 5).CellType = ComboBoxCellType6
        ComboBoxCellType7.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType7.AllowEditorVerticalAlign = True
        ComboBoxCellType7.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(1, 6).CellType = ComboBoxCellType7
        ComboBoxCellType8.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType8.AllowEditorVerticalAlign = True
        ComboBoxCellType8.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(1, 7).CellType = ComboBoxCellType8
        ComboBoxCellType9.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType9.AllowEditorVerticalAlign = True
        ComboBoxCellType9.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(4, 0).CellType = ComboBoxCellType9
        ComboBoxCellType10.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType10.AllowEditorVerticalAlign = True
        ComboBoxCellType10.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType10.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType10.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(4, 1).CellType = ComboBoxCellType10
        ComboBoxCellType11.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType11.AllowEditorVerticalAlign = True
        ComboBoxCellType11.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType11.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType11.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(4, 2).CellType = ComboBoxCellType11
        ComboBoxCellType12.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType12.AllowEditorVerticalAlign = True
        ComboBoxCellType12.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType12.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType12.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(4, 3).CellType = ComboBoxCellType12
        ComboBoxCellType13.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType13.AllowEditorVerticalAlign = True
        ComboBoxCellType13.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType13.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType13.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(4, 4).CellType = ComboBoxCellType13
        ComboBoxCellType14.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType14.AllowEditorVerticalAlign = True
        ComboBoxCellType14.AutoSearch = FarPoint.Win.AutoSearch.None
        ComboBoxCellType14.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType14.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(4, 5).CellType = ComboBoxCellType14
        ComboBoxCellType15.AcceptsArrowKeys = Global.FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType15.AllowEditorVerticalAlign = True
        ComboBoxCellType15.AutoSearch = Global.FarPoint.Win.AutoSearch.None
        ComboBoxCellType15.ButtonAlign = Global.FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType15.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(4, 6).CellType = ComboBoxCellType15
        ComboBoxCellType16.AcceptsArrowKeys = Global.FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType16.AllowEditorVerticalAlign = True
        ComboBoxCellType16.AutoSearch = Global.FarPoint.Win.AutoSearch.None
        ComboBoxCellType16.ButtonAlign = Global.FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType16.Items = New String() {"－", "未満", "以下", "以上", "より大きい", "同値", "以外"}
        Me.ReadingSheet_Sheet1.Cells.Get(4, 7).CellType = ComboBoxCellType16
        Me.ReadingSheet_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.ReadingSheet_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.ReadingSheet_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.ReadingSheet_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.ReadingSheet_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "見張り①"
        Me.ReadingSheet_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "見張り②"
        Me.ReadingSheet_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "見張り③"
        Me.ReadingSheet_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "見張り④"
        Me.ReadingSheet_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "見張り⑤"
        Me.ReadingSheet_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "見張り⑥"
        Me.ReadingSheet_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "見張り⑦"
        Me.ReadingSheet_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "見張り⑧"
        Me.ReadingSheet_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.ReadingSheet_Sheet1.Columns.Get(0).Label = "見張り①"
        Me.ReadingSheet_Sheet1.Columns.Get(0).Width = 125.0!
        Me.ReadingSheet_Sheet1.Columns.Get(1).Label = "見張り②"
        Me.ReadingSheet_Sheet1.Columns.Get(1).Width = 125.0!
        Me.ReadingSheet_Sheet1.Columns.Get(2).Label = "見張り③"
        Me.ReadingSheet_Sheet1.Columns.Get(2).Width = 125.0!
        Me.ReadingSheet_Sheet1.Columns.Get(3).Label = "見張り④"
        Me.ReadingSheet_Sheet1.Columns.Get(3).Width = 125.0!
        Me.ReadingSheet_Sheet1.Columns.Get(4).Label = "見張り⑤"
        Me.ReadingSheet_Sheet1.Columns.Get(4).Width = 125.0!
        Me.ReadingSheet_Sheet1.Columns.Get(5).Label = "見張り⑥"
        Me.ReadingSheet_Sheet1.Columns.Get(5).Width = 125.0!
        Me.ReadingSheet_Sheet1.Columns.Get(6).Label = "見張り⑦"
        Me.ReadingSheet_Sheet1.Columns.Get(6).Width = 125.0!
        Me.ReadingSheet_Sheet1.Columns.Get(7).Label = "見張り⑧"
        Me.ReadingSheet_Sheet1.Columns.Get(7).Width = 125.0!
        Me.ReadingSheet_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.ReadingSheet_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.ReadingSheet_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.ReadingSheet_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(0, 0).RowSpan = 2
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(0, 0).Value = "適合条件１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値"
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(2, 0).Value = "複合条件"
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(3, 0).RowSpan = 2
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(3, 0).Value = "適合条件２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(5, 0).Value = "継続実行"
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(6, 0).Value = "下記表示"
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(7, 0).Value = "読取数値"
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(8, 0).Value = "適合条件合致数"
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(9, 0).Value = "ステータス"
        Me.ReadingSheet_Sheet1.RowHeader.Cells.Get(10, 0).Value = "<見張り>"
        Me.ReadingSheet_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.ReadingSheet_Sheet1.RowHeader.Columns.Get(0).Width = 110.0!
        Me.ReadingSheet_Sheet1.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ReadingSheet_Sheet1.Rows.Get(0).Label = "適合条件１" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値"
        Me.ReadingSheet_Sheet1.Rows.Get(0).Locked = False
        Me.ReadingSheet_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ReadingSheet_Sheet1.Rows.Get(1).Locked = False
        ComboBoxCellType17.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType17.AllowEditorVerticalAlign = True
        ComboBoxCellType17.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType17.Items = New String() {"AND判定", "OR判定", "条件１のみ判定", "条件２のみ判定"}
        Me.ReadingSheet_Sheet1.Rows.Get(2).CellType = ComboBoxCellType17
        Me.ReadingSheet_Sheet1.Rows.Get(2).Label = "複合条件"
        Me.ReadingSheet_Sheet1.Rows.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ReadingSheet_Sheet1.Rows.Get(3).Label = "適合条件２" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ReadingSheet_Sheet1.Rows.Get(3).Locked = False
        Me.ReadingSheet_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ReadingSheet_Sheet1.Rows.Get(4).Locked = False
        ComboBoxCellType18.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType18.AllowEditorVerticalAlign = True
        ComboBoxCellType18.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType18.Items = New String() {"しない", "10秒後", "20秒後", "30秒後", "60秒後", "90秒後", "2分後", "3分後", "5分後", "10分後", "20分後", "30分後", "60分後"}
        ComboBoxCellType18.MaxDrop = 13
        Me.ReadingSheet_Sheet1.Rows.Get(5).CellType = ComboBoxCellType18
        Me.ReadingSheet_Sheet1.Rows.Get(5).Label = "継続実行"
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "クリア"
        Me.ReadingSheet_Sheet1.Rows.Get(6).CellType = ButtonCellType1
        Me.ReadingSheet_Sheet1.Rows.Get(6).Label = "下記表示"
        Me.ReadingSheet_Sheet1.Rows.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ReadingSheet_Sheet1.Rows.Get(7).Label = "読取数値"
        Me.ReadingSheet_Sheet1.Rows.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ReadingSheet_Sheet1.Rows.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.ReadingSheet_Sheet1.Rows.Get(8).Label = "適合条件合致数"
        Me.ReadingSheet_Sheet1.Rows.Get(8).Locked = False
        Me.ReadingSheet_Sheet1.Rows.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType1.Multiline = True
        Me.ReadingSheet_Sheet1.Rows.Get(9).CellType = TextCellType1
        Me.ReadingSheet_Sheet1.Rows.Get(9).Height = 115.0!
        Me.ReadingSheet_Sheet1.Rows.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.ReadingSheet_Sheet1.Rows.Get(9).Label = "ステータス"
        Me.ReadingSheet_Sheet1.Rows.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        CheckBoxCellType1.Caption = "実行"
        Me.ReadingSheet_Sheet1.Rows.Get(10).CellType = CheckBoxCellType1
        Me.ReadingSheet_Sheet1.Rows.Get(10).Height = 10.0!
        Me.ReadingSheet_Sheet1.Rows.Get(10).Label = "<見張り>"
        Me.ReadingSheet_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TrialTimer
        '
        Me.TrialTimer.Interval = 1000
        '
        'NumericWatchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 418)
        Me.Controls.Add(Me.ReadingSheet)
        Me.Controls.Add(Me.BottomPanel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "NumericWatchForm"
        Me.BottomPanel.ResumeLayout(False)
        CType(Me.ReadingSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReadingSheet_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents BottomLabel As System.Windows.Forms.Label
    Friend WithEvents ResumeTimer1 As System.Windows.Forms.Timer
    Friend WithEvents ResumeTimer2 As System.Windows.Forms.Timer
    Friend WithEvents ResumeTimer3 As System.Windows.Forms.Timer
    Friend WithEvents ResumeTimer4 As System.Windows.Forms.Timer
    Friend WithEvents ResumeTimer5 As System.Windows.Forms.Timer
    Friend WithEvents ResumeTimer6 As System.Windows.Forms.Timer
    Friend WithEvents ResumeTimer7 As System.Windows.Forms.Timer
    Friend WithEvents ResumeTimer8 As System.Windows.Forms.Timer
    Friend WithEvents ReadingSheet As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ReadingSheet_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents BtnStp1 As System.Windows.Forms.Button
    Friend WithEvents BtnExe1 As System.Windows.Forms.Button
    Friend WithEvents StopSoundTimer As System.Windows.Forms.Timer
    Friend WithEvents TrialTimer As System.Windows.Forms.Timer
End Class
