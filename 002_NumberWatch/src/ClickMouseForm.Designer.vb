<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClickMouseForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType8 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType9 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType10 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType11 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType12 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType13 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType14 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType15 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType16 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType17 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType18 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType19 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType20 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType21 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType22 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType23 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType24 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType25 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType26 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType27 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ButtonCellType28 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClickMouseForm))
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.BottomLabel = New System.Windows.Forms.Label()
        Me.MouseSpread = New FarPoint.Win.Spread.FpSpread()
        Me.MouseSpread_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ClickTimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ClickTimer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ClickTimer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ClickTimer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ClickTimer5 = New System.Windows.Forms.Timer(Me.components)
        Me.ClickTimer6 = New System.Windows.Forms.Timer(Me.components)
        Me.ClickTimer7 = New System.Windows.Forms.Timer(Me.components)
        Me.ClickTimer8 = New System.Windows.Forms.Timer(Me.components)
        Me.BottomPanel.SuspendLayout()
        CType(Me.MouseSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MouseSpread_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BottomPanel.Controls.Add(Me.BottomLabel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 356)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(514, 62)
        Me.BottomPanel.TabIndex = 185
        '
        'BottomLabel
        '
        Me.BottomLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BottomLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BottomLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BottomLabel.ForeColor = System.Drawing.Color.Linen
        Me.BottomLabel.Location = New System.Drawing.Point(93, 10)
        Me.BottomLabel.Name = "BottomLabel"
        Me.BottomLabel.Size = New System.Drawing.Size(340, 41)
        Me.BottomLabel.TabIndex = 1
        Me.BottomLabel.Text = "クリックや移動が必要ない場合は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "［非表示］にしておいてください"
        Me.BottomLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MouseSpread
        '
        Me.MouseSpread.AccessibleDescription = "MouseSpread, Sheet1, Row 0, Column 0, "
        Me.MouseSpread.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MouseSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.MouseSpread.Location = New System.Drawing.Point(0, 0)
        Me.MouseSpread.Name = "MouseSpread"
        Me.MouseSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.MouseSpread_Sheet1})
        Me.MouseSpread.Size = New System.Drawing.Size(410, 350)
        Me.MouseSpread.TabIndex = 186
        Me.MouseSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'MouseSpread_Sheet1
        '
        Me.MouseSpread_Sheet1.Reset()
        Me.MouseSpread_Sheet1.SheetName = "Sheet1"
        Me.MouseSpread_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.MouseSpread_Sheet1.ColumnCount = 8
        Me.MouseSpread_Sheet1.RowCount = 9
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "表示"
        Me.MouseSpread_Sheet1.Cells.Get(0, 0).CellType = ButtonCellType1
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "表示"
        Me.MouseSpread_Sheet1.Cells.Get(0, 1).CellType = ButtonCellType2
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "表示"
        Me.MouseSpread_Sheet1.Cells.Get(0, 2).CellType = ButtonCellType3
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.Text = "表示"
        Me.MouseSpread_Sheet1.Cells.Get(0, 3).CellType = ButtonCellType4
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.Text = "表示"
        Me.MouseSpread_Sheet1.Cells.Get(0, 4).CellType = ButtonCellType5
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.Text = "表示"
        Me.MouseSpread_Sheet1.Cells.Get(0, 5).CellType = ButtonCellType6
        ButtonCellType7.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType7.Text = "表示"
        Me.MouseSpread_Sheet1.Cells.Get(0, 6).CellType = ButtonCellType7
        ButtonCellType8.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType8.Text = "表示"
        Me.MouseSpread_Sheet1.Cells.Get(0, 7).CellType = ButtonCellType8
        ButtonCellType9.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType9.Text = "非表示"
        Me.MouseSpread_Sheet1.Cells.Get(1, 0).CellType = ButtonCellType9
        ButtonCellType10.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType10.Text = "非表示"
        Me.MouseSpread_Sheet1.Cells.Get(1, 1).CellType = ButtonCellType10
        ButtonCellType11.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType11.Text = "非表示"
        Me.MouseSpread_Sheet1.Cells.Get(1, 2).CellType = ButtonCellType11
        ButtonCellType12.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType12.Text = "非表示"
        Me.MouseSpread_Sheet1.Cells.Get(1, 3).CellType = ButtonCellType12
        ButtonCellType13.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType13.Text = "非表示"
        Me.MouseSpread_Sheet1.Cells.Get(1, 4).CellType = ButtonCellType13
        ButtonCellType14.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType14.Text = "非表示"
        Me.MouseSpread_Sheet1.Cells.Get(1, 5).CellType = ButtonCellType14
        ButtonCellType15.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType15.Text = "非表示"
        Me.MouseSpread_Sheet1.Cells.Get(1, 6).CellType = ButtonCellType15
        ButtonCellType16.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType16.Text = "非表示"
        Me.MouseSpread_Sheet1.Cells.Get(1, 7).CellType = ButtonCellType16
        ButtonCellType17.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType17.Text = "クリック"
        Me.MouseSpread_Sheet1.Cells.Get(7, 0).CellType = ButtonCellType17
        ButtonCellType18.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType18.Text = "クリック"
        Me.MouseSpread_Sheet1.Cells.Get(7, 1).CellType = ButtonCellType18
        ButtonCellType19.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType19.Text = "クリック"
        Me.MouseSpread_Sheet1.Cells.Get(7, 2).CellType = ButtonCellType19
        ButtonCellType20.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType20.Text = "クリック"
        Me.MouseSpread_Sheet1.Cells.Get(7, 3).CellType = ButtonCellType20
        ButtonCellType21.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType21.Text = "クリック"
        Me.MouseSpread_Sheet1.Cells.Get(7, 4).CellType = ButtonCellType21
        ButtonCellType22.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType22.Text = "クリック"
        Me.MouseSpread_Sheet1.Cells.Get(7, 5).CellType = ButtonCellType22
        ButtonCellType23.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType23.Text = "クリック"
        Me.MouseSpread_Sheet1.Cells.Get(7, 6).CellType = ButtonCellType23
        ButtonCellType24.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType24.Text = "クリック"
        Me.MouseSpread_Sheet1.Cells.Get(7, 7).CellType = ButtonCellType24
        Me.MouseSpread_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.MouseSpread_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.MouseSpread_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.MouseSpread_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.MouseSpread_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "マウスフォーム①"
        Me.MouseSpread_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "マウスフォーム②"
        Me.MouseSpread_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "マウスフォーム③"
        Me.MouseSpread_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "マウスフォーム④"
        Me.MouseSpread_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "マウスフォーム⑤"
        Me.MouseSpread_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "マウスフォーム⑥"
        Me.MouseSpread_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "マウスフォーム⑦"
        Me.MouseSpread_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "マウスフォーム⑧"
        Me.MouseSpread_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.MouseSpread_Sheet1.Columns.Get(0).Label = "マウスフォーム①"
        Me.MouseSpread_Sheet1.Columns.Get(0).Width = 125.0!
        Me.MouseSpread_Sheet1.Columns.Get(1).Label = "マウスフォーム②"
        Me.MouseSpread_Sheet1.Columns.Get(1).Width = 125.0!
        Me.MouseSpread_Sheet1.Columns.Get(2).Label = "マウスフォーム③"
        Me.MouseSpread_Sheet1.Columns.Get(2).Width = 125.0!
        Me.MouseSpread_Sheet1.Columns.Get(3).Label = "マウスフォーム④"
        Me.MouseSpread_Sheet1.Columns.Get(3).Width = 125.0!
        Me.MouseSpread_Sheet1.Columns.Get(4).Label = "マウスフォーム⑤"
        Me.MouseSpread_Sheet1.Columns.Get(4).Width = 125.0!
        Me.MouseSpread_Sheet1.Columns.Get(5).Label = "マウスフォーム⑥"
        Me.MouseSpread_Sheet1.Columns.Get(5).Width = 125.0!
        Me.MouseSpread_Sheet1.Columns.Get(6).Label = "マウスフォーム⑦"
        Me.MouseSpread_Sheet1.Columns.Get(6).Width = 125.0!
        Me.MouseSpread_Sheet1.Columns.Get(7).Label = "マウスフォーム⑧"
        Me.MouseSpread_Sheet1.Columns.Get(7).Width = 125.0!
        Me.MouseSpread_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.MouseSpread_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.MouseSpread_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.MouseSpread_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.MouseSpread_Sheet1.RowHeader.Cells.Get(0, 0).RowSpan = 3
        Me.MouseSpread_Sheet1.RowHeader.Cells.Get(0, 0).Value = "クリック" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "マウス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "フォーム"
        Me.MouseSpread_Sheet1.RowHeader.Cells.Get(3, 0).Value = "左座標"
        Me.MouseSpread_Sheet1.RowHeader.Cells.Get(4, 0).Value = "上座標"
        Me.MouseSpread_Sheet1.RowHeader.Cells.Get(5, 0).Value = "マウスクリック種類"
        Me.MouseSpread_Sheet1.RowHeader.Cells.Get(6, 0).Value = "マウスカーソル位置"
        Me.MouseSpread_Sheet1.RowHeader.Cells.Get(7, 0).Value = "テストクリック"
        Me.MouseSpread_Sheet1.RowHeader.Cells.Get(8, 0).Value = "<マウスフォーム>"
        Me.MouseSpread_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.MouseSpread_Sheet1.RowHeader.Columns.Get(0).Width = 110.0!
        ButtonCellType25.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType25.Text = "表示"
        Me.MouseSpread_Sheet1.Rows.Get(0).CellType = ButtonCellType25
        Me.MouseSpread_Sheet1.Rows.Get(0).Height = 25.0!
        Me.MouseSpread_Sheet1.Rows.Get(0).Label = "クリック" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "マウス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "フォーム"
        ButtonCellType26.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType26.Text = "非表示"
        Me.MouseSpread_Sheet1.Rows.Get(1).CellType = ButtonCellType26
        Me.MouseSpread_Sheet1.Rows.Get(1).Height = 25.0!
        ButtonCellType27.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType27.Text = "リセット"
        Me.MouseSpread_Sheet1.Rows.Get(2).CellType = ButtonCellType27
        Me.MouseSpread_Sheet1.Rows.Get(2).Height = 25.0!
        Me.MouseSpread_Sheet1.Rows.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.MouseSpread_Sheet1.Rows.Get(3).Label = "左座標"
        Me.MouseSpread_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.MouseSpread_Sheet1.Rows.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.MouseSpread_Sheet1.Rows.Get(4).Label = "上座標"
        Me.MouseSpread_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ComboBoxCellType1.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.AllArrows
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"何もしない", "クリック", "ダブルクリック", "トリプルクリック", "右クリック"}
        Me.MouseSpread_Sheet1.Rows.Get(5).CellType = ComboBoxCellType1
        Me.MouseSpread_Sheet1.Rows.Get(5).Label = "マウスクリック種類"
        CheckBoxCellType1.Caption = "クリック後復帰する"
        Me.MouseSpread_Sheet1.Rows.Get(6).CellType = CheckBoxCellType1
        Me.MouseSpread_Sheet1.Rows.Get(6).Label = "マウスカーソル位置"
        ButtonCellType28.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType28.Text = "クリック"
        Me.MouseSpread_Sheet1.Rows.Get(7).CellType = ButtonCellType28
        Me.MouseSpread_Sheet1.Rows.Get(7).Height = 25.0!
        Me.MouseSpread_Sheet1.Rows.Get(7).Label = "テストクリック"
        CheckBoxCellType2.Caption = "存在"
        Me.MouseSpread_Sheet1.Rows.Get(8).CellType = CheckBoxCellType2
        Me.MouseSpread_Sheet1.Rows.Get(8).Height = 10.0!
        Me.MouseSpread_Sheet1.Rows.Get(8).Label = "<マウスフォーム>"
        Me.MouseSpread_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ClickTimer1
        '
        '
        'ClickTimer2
        '
        '
        'ClickTimer3
        '
        '
        'ClickTimer4
        '
        '
        'ClickTimer5
        '
        '
        'ClickTimer6
        '
        '
        'ClickTimer7
        '
        '
        'ClickTimer8
        '
        '
        'ClickMouseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 418)
        Me.Controls.Add(Me.MouseSpread)
        Me.Controls.Add(Me.BottomPanel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "ClickMouseForm"
        Me.BottomPanel.ResumeLayout(False)
        CType(Me.MouseSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MouseSpread_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents MouseSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents MouseSpread_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents BottomLabel As System.Windows.Forms.Label
    Friend WithEvents ClickTimer1 As System.Windows.Forms.Timer
    Friend WithEvents ClickTimer2 As System.Windows.Forms.Timer
    Friend WithEvents ClickTimer3 As System.Windows.Forms.Timer
    Friend WithEvents ClickTimer4 As System.Windows.Forms.Timer
    Friend WithEvents ClickTimer5 As System.Windows.Forms.Timer
    Friend WithEvents ClickTimer6 As System.Windows.Forms.Timer
    Friend WithEvents ClickTimer7 As System.Windows.Forms.Timer
    Friend WithEvents ClickTimer8 As System.Windows.Forms.Timer
End Class
