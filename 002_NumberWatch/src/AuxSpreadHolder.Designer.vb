<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AuxSpreadHolder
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ButtonCellType20 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AuxSpreadHolder))
        Me.PnlBtm1 = New System.Windows.Forms.Panel()
        Me.PicHid1 = New System.Windows.Forms.PictureBox()
        Me.LblTec1 = New System.Windows.Forms.Label()
        Me.BtnTec1 = New System.Windows.Forms.Button()
        Me.LblNum1 = New System.Windows.Forms.Label()
        Me.LblDsp2 = New System.Windows.Forms.Label()
        Me.PicImg1 = New System.Windows.Forms.PictureBox()
        Me.LblDsp1 = New System.Windows.Forms.Label()
        Me.XssAaf1 = New FarPoint.Win.Spread.FpSpread()
        Me.XssAaf1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PnlBtm1.SuspendLayout()
        CType(Me.PicHid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicImg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssAaf1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssAaf1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlBtm1
        '
        Me.PnlBtm1.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.PnlBtm1.Controls.Add(Me.PicHid1)
        Me.PnlBtm1.Controls.Add(Me.LblTec1)
        Me.PnlBtm1.Controls.Add(Me.BtnTec1)
        Me.PnlBtm1.Controls.Add(Me.LblNum1)
        Me.PnlBtm1.Controls.Add(Me.LblDsp2)
        Me.PnlBtm1.Controls.Add(Me.PicImg1)
        Me.PnlBtm1.Controls.Add(Me.LblDsp1)
        Me.PnlBtm1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlBtm1.Location = New System.Drawing.Point(0, 294)
        Me.PnlBtm1.Name = "PnlBtm1"
        Me.PnlBtm1.Size = New System.Drawing.Size(514, 124)
        Me.PnlBtm1.TabIndex = 179
        '
        'PicHid1
        '
        Me.PicHid1.BackColor = System.Drawing.Color.Gray
        Me.PicHid1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicHid1.Location = New System.Drawing.Point(12, 62)
        Me.PicHid1.Name = "PicHid1"
        Me.PicHid1.Size = New System.Drawing.Size(277, 59)
        Me.PicHid1.TabIndex = 229
        Me.PicHid1.TabStop = False
        Me.PicHid1.Visible = False
        '
        'LblTec1
        '
        Me.LblTec1.AutoSize = True
        Me.LblTec1.ForeColor = System.Drawing.Color.White
        Me.LblTec1.Location = New System.Drawing.Point(301, 62)
        Me.LblTec1.Name = "LblTec1"
        Me.LblTec1.Size = New System.Drawing.Size(180, 13)
        Me.LblTec1.TabIndex = 227
        Me.LblTec1.Text = "▼うまく数値が読み取れない場合"
        '
        'BtnTec1
        '
        Me.BtnTec1.Location = New System.Drawing.Point(304, 80)
        Me.BtnTec1.Name = "BtnTec1"
        Me.BtnTec1.Size = New System.Drawing.Size(120, 35)
        Me.BtnTec1.TabIndex = 228
        Me.BtnTec1.Text = "改善テクニック表示"
        Me.BtnTec1.UseVisualStyleBackColor = True
        '
        'LblNum1
        '
        Me.LblNum1.BackColor = System.Drawing.Color.Transparent
        Me.LblNum1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNum1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblNum1.ForeColor = System.Drawing.Color.Black
        Me.LblNum1.Location = New System.Drawing.Point(304, 22)
        Me.LblNum1.Name = "LblNum1"
        Me.LblNum1.Size = New System.Drawing.Size(202, 28)
        Me.LblNum1.TabIndex = 226
        Me.LblNum1.Text = "－"
        Me.LblNum1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblDsp2
        '
        Me.LblDsp2.AutoSize = True
        Me.LblDsp2.ForeColor = System.Drawing.Color.White
        Me.LblDsp2.Location = New System.Drawing.Point(304, 6)
        Me.LblDsp2.Name = "LblDsp2"
        Me.LblDsp2.Size = New System.Drawing.Size(59, 13)
        Me.LblDsp2.TabIndex = 225
        Me.LblDsp2.Text = "読取数値"
        '
        'PicImg1
        '
        Me.PicImg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicImg1.Location = New System.Drawing.Point(12, 22)
        Me.PicImg1.Name = "PicImg1"
        Me.PicImg1.Size = New System.Drawing.Size(277, 93)
        Me.PicImg1.TabIndex = 224
        Me.PicImg1.TabStop = False
        '
        'LblDsp1
        '
        Me.LblDsp1.AutoSize = True
        Me.LblDsp1.ForeColor = System.Drawing.Color.White
        Me.LblDsp1.Location = New System.Drawing.Point(12, 6)
        Me.LblDsp1.Name = "LblDsp1"
        Me.LblDsp1.Size = New System.Drawing.Size(59, 13)
        Me.LblDsp1.TabIndex = 223
        Me.LblDsp1.Text = "読取画像"
        '
        'XssAaf1
        '
        Me.XssAaf1.AccessibleDescription = "XssAaf1, Sheet1, Row 0, Column 0, "
        Me.XssAaf1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XssAaf1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.XssAaf1.Location = New System.Drawing.Point(0, 0)
        Me.XssAaf1.Name = "XssAaf1"
        Me.XssAaf1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssAaf1_Sheet1})
        Me.XssAaf1.Size = New System.Drawing.Size(410, 288)
        Me.XssAaf1.TabIndex = 188
        Me.XssAaf1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'XssAaf1_Sheet1
        '
        Me.XssAaf1_Sheet1.Reset()
        Me.XssAaf1_Sheet1.SheetName = "Sheet1"
        Me.XssAaf1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.XssAaf1_Sheet1.ColumnCount = 8
        Me.XssAaf1_Sheet1.RowCount = 12
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "表示"
        Me.XssAaf1_Sheet1.Cells.Get(0, 0).CellType = ButtonCellType1
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "表示"
        Me.XssAaf1_Sheet1.Cells.Get(0, 1).CellType = ButtonCellType2
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "表示"
        Me.XssAaf1_Sheet1.Cells.Get(0, 2).CellType = ButtonCellType3
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.Text = "表示"
        Me.XssAaf1_Sheet1.Cells.Get(0, 3).CellType = ButtonCellType4
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.Text = "表示"
        Me.XssAaf1_Sheet1.Cells.Get(0, 4).CellType = ButtonCellType5
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.Text = "表示"
        Me.XssAaf1_Sheet1.Cells.Get(0, 5).CellType = ButtonCellType6
        ButtonCellType7.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType7.Text = "表示"
        Me.XssAaf1_Sheet1.Cells.Get(0, 6).CellType = ButtonCellType7
        ButtonCellType8.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType8.Text = "表示"
        Me.XssAaf1_Sheet1.Cells.Get(0, 7).CellType = ButtonCellType8
        ButtonCellType9.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType9.Text = "非表示"
        Me.XssAaf1_Sheet1.Cells.Get(1, 0).CellType = ButtonCellType9
        ButtonCellType10.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType10.Text = "非表示"
        Me.XssAaf1_Sheet1.Cells.Get(1, 1).CellType = ButtonCellType10
        ButtonCellType11.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType11.Text = "非表示"
        Me.XssAaf1_Sheet1.Cells.Get(1, 2).CellType = ButtonCellType11
        ButtonCellType12.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType12.Text = "非表示"
        Me.XssAaf1_Sheet1.Cells.Get(1, 3).CellType = ButtonCellType12
        ButtonCellType13.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType13.Text = "非表示"
        Me.XssAaf1_Sheet1.Cells.Get(1, 4).CellType = ButtonCellType13
        ButtonCellType14.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType14.Text = "非表示"
        Me.XssAaf1_Sheet1.Cells.Get(1, 5).CellType = ButtonCellType14
        ButtonCellType15.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType15.Text = "非表示"
        Me.XssAaf1_Sheet1.Cells.Get(1, 6).CellType = ButtonCellType15
        ButtonCellType16.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType16.Text = "非表示"
        Me.XssAaf1_Sheet1.Cells.Get(1, 7).CellType = ButtonCellType16
        Me.XssAaf1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssAaf1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssAaf1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.XssAaf1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssAaf1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "数値枠フォーム①"
        Me.XssAaf1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "数値枠フォーム②"
        Me.XssAaf1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "数値枠フォーム③"
        Me.XssAaf1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "数値枠フォーム④"
        Me.XssAaf1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "数値枠フォーム⑤"
        Me.XssAaf1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "数値枠フォーム⑥"
        Me.XssAaf1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "数値枠フォーム⑦"
        Me.XssAaf1_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "数値枠フォーム⑧"
        Me.XssAaf1_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.XssAaf1_Sheet1.Columns.Get(0).Label = "数値枠フォーム①"
        Me.XssAaf1_Sheet1.Columns.Get(0).Width = 125.0!
        Me.XssAaf1_Sheet1.Columns.Get(1).Label = "数値枠フォーム②"
        Me.XssAaf1_Sheet1.Columns.Get(1).Width = 125.0!
        Me.XssAaf1_Sheet1.Columns.Get(2).Label = "数値枠フォーム③"
        Me.XssAaf1_Sheet1.Columns.Get(2).Width = 125.0!
        Me.XssAaf1_Sheet1.Columns.Get(3).Label = "数値枠フォーム④"
        Me.XssAaf1_Sheet1.Columns.Get(3).Width = 125.0!
        Me.XssAaf1_Sheet1.Columns.Get(4).Label = "数値枠フォーム⑤"
        Me.XssAaf1_Sheet1.Columns.Get(4).Width = 125.0!
        Me.XssAaf1_Sheet1.Columns.Get(5).Label = "数値枠フォーム⑥"
        Me.XssAaf1_Sheet1.Columns.Get(5).Width = 125.0!
        Me.XssAaf1_Sheet1.Columns.Get(6).Label = "数値枠フォーム⑦"
        Me.XssAaf1_Sheet1.Columns.Get(6).Width = 125.0!
        Me.XssAaf1_Sheet1.Columns.Get(7).Label = "数値枠フォーム⑧"
        Me.XssAaf1_Sheet1.Columns.Get(7).Width = 125.0!
        Me.XssAaf1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssAaf1_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssAaf1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.XssAaf1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(0, 0).RowSpan = 3
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(0, 0).Value = "数値枠" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "フォーム"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(3, 0).Value = "左座標"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(4, 0).Value = "上座標"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(5, 0).Value = "幅"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(6, 0).Value = "高さ"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(7, 0).Value = "物理補正"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(8, 0).Value = "色補正"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(9, 0).Value = "＜特殊＞コード"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(10, 0).Value = "確認"
        Me.XssAaf1_Sheet1.RowHeader.Cells.Get(11, 0).Value = "<フォーム>"
        Me.XssAaf1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.XssAaf1_Sheet1.RowHeader.Columns.Get(0).Width = 110.0!
        ButtonCellType17.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType17.Text = "表示"
        Me.XssAaf1_Sheet1.Rows.Get(0).CellType = ButtonCellType17
        Me.XssAaf1_Sheet1.Rows.Get(0).Height = 25.0!
        Me.XssAaf1_Sheet1.Rows.Get(0).Label = "数値枠" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "フォーム"
        ButtonCellType18.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType18.Text = "非表示"
        Me.XssAaf1_Sheet1.Rows.Get(1).CellType = ButtonCellType18
        Me.XssAaf1_Sheet1.Rows.Get(1).Height = 25.0!
        ButtonCellType19.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType19.Text = "リセット"
        Me.XssAaf1_Sheet1.Rows.Get(2).CellType = ButtonCellType19
        Me.XssAaf1_Sheet1.Rows.Get(2).Height = 25.0!
        Me.XssAaf1_Sheet1.Rows.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssAaf1_Sheet1.Rows.Get(3).Label = "左座標"
        Me.XssAaf1_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssAaf1_Sheet1.Rows.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssAaf1_Sheet1.Rows.Get(4).Label = "上座標"
        Me.XssAaf1_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssAaf1_Sheet1.Rows.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssAaf1_Sheet1.Rows.Get(5).Label = "幅"
        Me.XssAaf1_Sheet1.Rows.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssAaf1_Sheet1.Rows.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssAaf1_Sheet1.Rows.Get(6).Label = "高さ"
        Me.XssAaf1_Sheet1.Rows.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ComboBoxCellType1.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType1.AllowEditorVerticalAlign = True
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"通常", "補正A", "補正B", "補正C", "＜特殊＞"}
        Me.XssAaf1_Sheet1.Rows.Get(7).CellType = ComboBoxCellType1
        Me.XssAaf1_Sheet1.Rows.Get(7).Label = "物理補正"
        ComboBoxCellType2.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType2.AllowEditorVerticalAlign = True
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"通常", "大濃色対応", "中濃色対応", "小濃色対応", "平均対応", "小淡色対応", "中淡色対応", "大淡色対応", "＜特殊＞"}
        ComboBoxCellType2.MaxDrop = 9
        Me.XssAaf1_Sheet1.Rows.Get(8).CellType = ComboBoxCellType2
        Me.XssAaf1_Sheet1.Rows.Get(8).Label = "色補正"
        Me.XssAaf1_Sheet1.Rows.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssAaf1_Sheet1.Rows.Get(9).Label = "＜特殊＞コード"
        ButtonCellType20.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType20.Text = "↓読取実行"
        Me.XssAaf1_Sheet1.Rows.Get(10).CellType = ButtonCellType20
        Me.XssAaf1_Sheet1.Rows.Get(10).Height = 25.0!
        Me.XssAaf1_Sheet1.Rows.Get(10).Label = "確認"
        CheckBoxCellType1.Caption = "存在"
        Me.XssAaf1_Sheet1.Rows.Get(11).CellType = CheckBoxCellType1
        Me.XssAaf1_Sheet1.Rows.Get(11).Height = 10.0!
        Me.XssAaf1_Sheet1.Rows.Get(11).Label = "<フォーム>"
        Me.XssAaf1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'AuxSpreadHolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 418)
        Me.Controls.Add(Me.XssAaf1)
        Me.Controls.Add(Me.PnlBtm1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "AuxSpreadHolder"
        Me.PnlBtm1.ResumeLayout(False)
        Me.PnlBtm1.PerformLayout()
        CType(Me.PicHid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicImg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssAaf1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssAaf1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlBtm1 As Panel
    Friend WithEvents LblDsp2 As Label
    Friend WithEvents PicImg1 As PictureBox
    Friend WithEvents LblDsp1 As Label
    Friend WithEvents LblTec1 As Label
    Friend WithEvents BtnTec1 As Button
    Friend WithEvents LblNum1 As Label
    Friend WithEvents PicHid1 As PictureBox
    Friend WithEvents XssAaf1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents XssAaf1_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
