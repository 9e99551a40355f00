<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType8 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType9 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim ButtonCellType17 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType18 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType19 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType20 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Me.StaStr1 = New System.Windows.Forms.StatusStrip()
        Me.StaLbl1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PnlTop1 = New System.Windows.Forms.Panel()
        Me.BtnVer1 = New System.Windows.Forms.Button()
        Me.PicFre1 = New System.Windows.Forms.PictureBox()
        Me.BtnClo1 = New System.Windows.Forms.Button()
        Me.BtnSve1 = New System.Windows.Forms.Button()
        Me.BtnHlp1 = New System.Windows.Forms.Button()
        Me.TabSet1 = New System.Windows.Forms.TabControl()
        Me.TabPageG = New System.Windows.Forms.TabPage()
        Me.XssGen1 = New FarPoint.Win.Spread.FpSpread()
        Me.XssGen1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabPageO = New System.Windows.Forms.TabPage()
        Me.LblTrk2 = New System.Windows.Forms.Label()
        Me.LblTrk1 = New System.Windows.Forms.Label()
        Me.TrkSet1 = New System.Windows.Forms.TrackBar()
        Me.TabPageS = New System.Windows.Forms.TabPage()
        Me.LblSou0 = New System.Windows.Forms.Label()
        Me.LblSou1 = New System.Windows.Forms.Label()
        Me.XssSou1 = New FarPoint.Win.Spread.FpSpread()
        Me.XssSou1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GrpSit1 = New System.Windows.Forms.GroupBox()
        Me.BtnSitQ = New System.Windows.Forms.Button()
        Me.BtnSitU = New System.Windows.Forms.Button()
        Me.BtnSitS = New System.Windows.Forms.Button()
        Me.BtnSitW = New System.Windows.Forms.Button()
        Me.GrpPay1 = New System.Windows.Forms.GroupBox()
        Me.LblAdd1 = New System.Windows.Forms.Label()
        Me.BtnPay1 = New System.Windows.Forms.Button()
        Me.GrpWsl1 = New System.Windows.Forms.GroupBox()
        Me.BtnRqt1 = New System.Windows.Forms.Button()
        Me.StaStr1.SuspendLayout()
        Me.PnlTop1.SuspendLayout()
        CType(Me.PicFre1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSet1.SuspendLayout()
        Me.TabPageG.SuspendLayout()
        CType(Me.XssGen1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssGen1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageO.SuspendLayout()
        CType(Me.TrkSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageS.SuspendLayout()
        CType(Me.XssSou1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssSou1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpSit1.SuspendLayout()
        Me.GrpPay1.SuspendLayout()
        Me.GrpWsl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StaStr1
        '
        Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StaLbl1})
        Me.StaStr1.Location = New System.Drawing.Point(0, 416)
        Me.StaStr1.Name = "StaStr1"
        Me.StaStr1.Size = New System.Drawing.Size(570, 25)
        Me.StaStr1.SizingGrip = False
        Me.StaStr1.TabIndex = 127
        '
        'StaLbl1
        '
        Me.StaLbl1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StaLbl1.ForeColor = System.Drawing.Color.White
        Me.StaLbl1.Name = "StaLbl1"
        Me.StaLbl1.Size = New System.Drawing.Size(22, 20)
        Me.StaLbl1.Text = "　"
        '
        'PnlTop1
        '
        Me.PnlTop1.Controls.Add(Me.BtnVer1)
        Me.PnlTop1.Controls.Add(Me.PicFre1)
        Me.PnlTop1.Controls.Add(Me.BtnClo1)
        Me.PnlTop1.Controls.Add(Me.BtnSve1)
        Me.PnlTop1.Controls.Add(Me.BtnHlp1)
        Me.PnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop1.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop1.Name = "PnlTop1"
        Me.PnlTop1.Size = New System.Drawing.Size(570, 56)
        Me.PnlTop1.TabIndex = 128
        '
        'BtnVer1
        '
        Me.BtnVer1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnVer1.ForeColor = System.Drawing.Color.Black
        Me.BtnVer1.Image = CType(resources.GetObject("BtnVer1.Image"), System.Drawing.Image)
        Me.BtnVer1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVer1.Location = New System.Drawing.Point(236, 8)
        Me.BtnVer1.Name = "BtnVer1"
        Me.BtnVer1.Size = New System.Drawing.Size(146, 40)
        Me.BtnVer1.TabIndex = 103
        Me.BtnVer1.Text = "バージョン情報"
        Me.BtnVer1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnVer1.UseVisualStyleBackColor = True
        '
        'PicFre1
        '
        Me.PicFre1.Image = CType(resources.GetObject("PicFre1.Image"), System.Drawing.Image)
        Me.PicFre1.Location = New System.Drawing.Point(455, 12)
        Me.PicFre1.Name = "PicFre1"
        Me.PicFre1.Size = New System.Drawing.Size(60, 24)
        Me.PicFre1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicFre1.TabIndex = 131
        Me.PicFre1.TabStop = False
        Me.PicFre1.Visible = False
        '
        'BtnClo1
        '
        Me.BtnClo1.Image = CType(resources.GetObject("BtnClo1.Image"), System.Drawing.Image)
        Me.BtnClo1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClo1.Location = New System.Drawing.Point(106, 8)
        Me.BtnClo1.Name = "BtnClo1"
        Me.BtnClo1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnClo1.Size = New System.Drawing.Size(96, 39)
        Me.BtnClo1.TabIndex = 102
        Me.BtnClo1.Text = "閉じる"
        Me.BtnClo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClo1.UseVisualStyleBackColor = True
        '
        'BtnSve1
        '
        Me.BtnSve1.Image = CType(resources.GetObject("BtnSve1.Image"), System.Drawing.Image)
        Me.BtnSve1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSve1.Location = New System.Drawing.Point(12, 8)
        Me.BtnSve1.Name = "BtnSve1"
        Me.BtnSve1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnSve1.Size = New System.Drawing.Size(88, 39)
        Me.BtnSve1.TabIndex = 101
        Me.BtnSve1.Text = "保存"
        Me.BtnSve1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSve1.UseVisualStyleBackColor = True
        '
        'BtnHlp1
        '
        Me.BtnHlp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHlp1.AutoSize = True
        Me.BtnHlp1.Image = CType(resources.GetObject("BtnHlp1.Image"), System.Drawing.Image)
        Me.BtnHlp1.Location = New System.Drawing.Point(522, 8)
        Me.BtnHlp1.Name = "BtnHlp1"
        Me.BtnHlp1.Size = New System.Drawing.Size(40, 38)
        Me.BtnHlp1.TabIndex = 121
        Me.BtnHlp1.UseVisualStyleBackColor = True
        '
        'TabSet1
        '
        Me.TabSet1.Controls.Add(Me.TabPageG)
        Me.TabSet1.Controls.Add(Me.TabPageO)
        Me.TabSet1.Controls.Add(Me.TabPageS)
        Me.TabSet1.HotTrack = True
        Me.TabSet1.ItemSize = New System.Drawing.Size(105, 21)
        Me.TabSet1.Location = New System.Drawing.Point(12, 62)
        Me.TabSet1.Name = "TabSet1"
        Me.TabSet1.SelectedIndex = 0
        Me.TabSet1.Size = New System.Drawing.Size(550, 201)
        Me.TabSet1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabSet1.TabIndex = 1
        '
        'TabPageG
        '
        Me.TabPageG.Controls.Add(Me.XssGen1)
        Me.TabPageG.Location = New System.Drawing.Point(4, 25)
        Me.TabPageG.Name = "TabPageG"
        Me.TabPageG.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageG.Size = New System.Drawing.Size(542, 172)
        Me.TabPageG.TabIndex = 7
        Me.TabPageG.Text = "一般"
        Me.TabPageG.UseVisualStyleBackColor = True
        '
        'XssGen1
        '
        Me.XssGen1.AccessibleDescription = "XssGen1, Sheet1, Row 0, Column 0, "
        Me.XssGen1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XssGen1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.XssGen1.Location = New System.Drawing.Point(6, 6)
        Me.XssGen1.Name = "XssGen1"
        Me.XssGen1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssGen1_Sheet1})
        Me.XssGen1.Size = New System.Drawing.Size(530, 140)
        Me.XssGen1.TabIndex = 11
        Me.XssGen1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'XssGen1_Sheet1
        '
        Me.XssGen1_Sheet1.Reset()
        Me.XssGen1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.XssGen1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.XssGen1_Sheet1.ColumnCount = 2
        Me.XssGen1_Sheet1.RowCount = 5
        ComboBoxCellType5.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType5.AllowEditorVerticalAlign = True
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType5.Items = New String() {"10%", "20%", "30%", "40%", "50%", "60%", "70%", "80%", "90%", "100%"}
        ComboBoxCellType5.MaxDrop = 10
        Me.XssGen1_Sheet1.Cells.Get(0, 0).CellType = ComboBoxCellType5
        Me.XssGen1_Sheet1.Cells.Get(0, 1).CanFocus = False
        Me.XssGen1_Sheet1.Cells.Get(0, 1).CellType = TextCellType5
        Me.XssGen1_Sheet1.Cells.Get(0, 1).RowSpan = 4
        Me.XssGen1_Sheet1.Cells.Get(0, 1).Value = "（次回起動後に有効）"
        Me.XssGen1_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ComboBoxCellType6.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType6.AllowEditorVerticalAlign = True
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType6.Items = New String() {"黄色", "水色", "薄緑色", "薄赤色", "薄青色", "薄紫色", "橙色", "薄灰色", "白色"}
        ComboBoxCellType6.MaxDrop = 10
        Me.XssGen1_Sheet1.Cells.Get(1, 0).CellType = ComboBoxCellType6
        Me.XssGen1_Sheet1.Cells.Get(1, 1).Locked = True
        ComboBoxCellType7.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType7.AllowEditorVerticalAlign = True
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType7.Items = New String() {"10%", "20%", "30%", "40%", "50%", "60%", "70%", "80%", "90%", "100%"}
        ComboBoxCellType7.MaxDrop = 10
        Me.XssGen1_Sheet1.Cells.Get(2, 0).CellType = ComboBoxCellType7
        Me.XssGen1_Sheet1.Cells.Get(2, 1).CellType = TextCellType6
        Me.XssGen1_Sheet1.Cells.Get(2, 1).Locked = True
        ComboBoxCellType8.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType8.AllowEditorVerticalAlign = True
        ComboBoxCellType8.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType8.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType8.Items = New String() {"黄色", "水色", "薄緑色", "薄赤色", "薄青色", "薄紫色", "橙色", "薄灰色", "白色"}
        ComboBoxCellType8.MaxDrop = 10
        Me.XssGen1_Sheet1.Cells.Get(3, 0).CellType = ComboBoxCellType8
        Me.XssGen1_Sheet1.Cells.Get(3, 1).CellType = TextCellType7
        Me.XssGen1_Sheet1.Cells.Get(3, 1).Locked = True
        ComboBoxCellType9.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.None
        ComboBoxCellType9.AllowEditorVerticalAlign = True
        ComboBoxCellType9.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType9.EditorValue = FarPoint.Win.Spread.CellType.EditorValue.[String]
        ComboBoxCellType9.Items = New String() {"0.001秒", "0.002秒", "0.003秒", "0.004秒", "0.005秒", "0.006秒", "0.007秒", "0.008秒", "0.009秒", "0.01秒", "0.02秒", "0.03秒", "0.04秒", "0.05秒", "0.06秒", "0.07秒", "0.08秒", "0.09秒", "0.1秒", "0.2秒", "0.3秒", "0.4秒", "0.5秒", "0.6秒", "0.7秒", "0.8秒", "0.9秒"}
        ComboBoxCellType9.MaxDrop = 16
        Me.XssGen1_Sheet1.Cells.Get(4, 0).CellType = ComboBoxCellType9
        Me.XssGen1_Sheet1.Cells.Get(4, 1).CanFocus = False
        Me.XssGen1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssGen1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssGen1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.XssGen1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssGen1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssGen1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssGen1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.XssGen1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssGen1_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.XssGen1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "設定値"
        Me.XssGen1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssGen1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssGen1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.XssGen1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssGen1_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.XssGen1_Sheet1.Columns.Get(0).Label = "設定値"
        Me.XssGen1_Sheet1.Columns.Get(0).Width = 150.0!
        Me.XssGen1_Sheet1.Columns.Get(1).Width = 130.0!
        Me.XssGen1_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssGen1_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssGen1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.XssGen1_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssGen1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssGen1_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssGen1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.XssGen1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssGen1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssGen1_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssGen1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.XssGen1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssGen1_Sheet1.RowHeader.Cells.Get(0, 0).Value = "数値枠フォーム不透明度"
        Me.XssGen1_Sheet1.RowHeader.Cells.Get(1, 0).Value = "数値枠フォーム背景色"
        Me.XssGen1_Sheet1.RowHeader.Cells.Get(2, 0).Value = "クリックマウスフォーム不透明度"
        Me.XssGen1_Sheet1.RowHeader.Cells.Get(3, 0).Value = "クリックマウスフォーム背景色"
        Me.XssGen1_Sheet1.RowHeader.Cells.Get(4, 0).Value = "ダブル／トリプルクリック猶予時間"
        Me.XssGen1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.XssGen1_Sheet1.RowHeader.Columns.Get(0).Width = 230.0!
        Me.XssGen1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssGen1_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssGen1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.XssGen1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssGen1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssGen1_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssGen1_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.XssGen1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssGen1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabPageO
        '
        Me.TabPageO.Controls.Add(Me.LblTrk2)
        Me.TabPageO.Controls.Add(Me.LblTrk1)
        Me.TabPageO.Controls.Add(Me.TrkSet1)
        Me.TabPageO.Location = New System.Drawing.Point(4, 25)
        Me.TabPageO.Name = "TabPageO"
        Me.TabPageO.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageO.Size = New System.Drawing.Size(542, 172)
        Me.TabPageO.TabIndex = 11
        Me.TabPageO.Text = "不透明度"
        Me.TabPageO.UseVisualStyleBackColor = True
        '
        'LblTrk2
        '
        Me.LblTrk2.BackColor = System.Drawing.Color.Sienna
        Me.LblTrk2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrk2.ForeColor = System.Drawing.Color.Cornsilk
        Me.LblTrk2.Location = New System.Drawing.Point(292, 33)
        Me.LblTrk2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblTrk2.Name = "LblTrk2"
        Me.LblTrk2.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.LblTrk2.Size = New System.Drawing.Size(228, 99)
        Me.LblTrk2.TabIndex = 134
        Me.LblTrk2.Text = "左のスライダーを動かすことにより、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このウインドウの不透明度を体験" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "確認できます。"
        Me.LblTrk2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTrk1
        '
        Me.LblTrk1.BackColor = System.Drawing.Color.Sienna
        Me.LblTrk1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrk1.ForeColor = System.Drawing.Color.Cornsilk
        Me.LblTrk1.Location = New System.Drawing.Point(15, 83)
        Me.LblTrk1.Name = "LblTrk1"
        Me.LblTrk1.Size = New System.Drawing.Size(264, 49)
        Me.LblTrk1.TabIndex = 133
        Me.LblTrk1.Text = "10  20  30  40  50  60  70  80  90  100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "≪不透明度体験確認≫"
        Me.LblTrk1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TrkSet1
        '
        Me.TrkSet1.AutoSize = False
        Me.TrkSet1.BackColor = System.Drawing.Color.Sienna
        Me.TrkSet1.LargeChange = 2
        Me.TrkSet1.Location = New System.Drawing.Point(15, 33)
        Me.TrkSet1.Minimum = 1
        Me.TrkSet1.Name = "TrkSet1"
        Me.TrkSet1.Size = New System.Drawing.Size(264, 99)
        Me.TrkSet1.TabIndex = 21
        Me.TrkSet1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrkSet1.Value = 10
        '
        'TabPageS
        '
        Me.TabPageS.Controls.Add(Me.LblSou0)
        Me.TabPageS.Controls.Add(Me.LblSou1)
        Me.TabPageS.Controls.Add(Me.XssSou1)
        Me.TabPageS.Location = New System.Drawing.Point(4, 25)
        Me.TabPageS.Name = "TabPageS"
        Me.TabPageS.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageS.Size = New System.Drawing.Size(542, 172)
        Me.TabPageS.TabIndex = 12
        Me.TabPageS.Text = "サウンド"
        Me.TabPageS.UseVisualStyleBackColor = True
        '
        'LblSou0
        '
        Me.LblSou0.Location = New System.Drawing.Point(7, 120)
        Me.LblSou0.Name = "LblSou0"
        Me.LblSou0.Size = New System.Drawing.Size(116, 18)
        Me.LblSou0.TabIndex = 5
        Me.LblSou0.Text = "▽サウンドファイル"
        Me.LblSou0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSou1
        '
        Me.LblSou1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSou1.BackColor = System.Drawing.Color.RosyBrown
        Me.LblSou1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSou1.Location = New System.Drawing.Point(6, 140)
        Me.LblSou1.Name = "LblSou1"
        Me.LblSou1.Size = New System.Drawing.Size(530, 24)
        Me.LblSou1.TabIndex = 6
        Me.LblSou1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XssSou1
        '
        Me.XssSou1.AccessibleDescription = "XssSou1, Sheet1, Row 0, Column 0, "
        Me.XssSou1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XssSou1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.XssSou1.Location = New System.Drawing.Point(6, 6)
        Me.XssSou1.Name = "XssSou1"
        Me.XssSou1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssSou1_Sheet1})
        Me.XssSou1.Size = New System.Drawing.Size(292, 103)
        Me.XssSou1.TabIndex = 31
        Me.XssSou1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'XssSou1_Sheet1
        '
        Me.XssSou1_Sheet1.Reset()
        Me.XssSou1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.XssSou1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.XssSou1_Sheet1.ColumnCount = 2
        Me.XssSou1_Sheet1.RowCount = 3
        CheckBoxCellType5.Caption = "適合条件合致時 サウンドを鳴らす"
        Me.XssSou1_Sheet1.Cells.Get(0, 0).CellType = CheckBoxCellType5
        Me.XssSou1_Sheet1.Cells.Get(0, 0).ColumnSpan = 2
        Me.XssSou1_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ButtonCellType17.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType17.Text = "サウンドファイルの参照"
        Me.XssSou1_Sheet1.Cells.Get(1, 0).CellType = ButtonCellType17
        ButtonCellType18.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType18.Text = "サウンドファイルクリア"
        Me.XssSou1_Sheet1.Cells.Get(1, 1).CellType = ButtonCellType18
        ButtonCellType19.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType19.Text = "サウンド再生"
        Me.XssSou1_Sheet1.Cells.Get(2, 0).CellType = ButtonCellType19
        ButtonCellType20.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType20.Text = "サウンド停止"
        Me.XssSou1_Sheet1.Cells.Get(2, 1).CellType = ButtonCellType20
        Me.XssSou1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSou1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSou1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.XssSou1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSou1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSou1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSou1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.XssSou1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSou1_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.XssSou1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "設定値"
        Me.XssSou1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSou1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSou1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.XssSou1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSou1_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.XssSou1_Sheet1.Columns.Get(0).Label = "設定値"
        Me.XssSou1_Sheet1.Columns.Get(0).Width = 140.0!
        Me.XssSou1_Sheet1.Columns.Get(1).Width = 140.0!
        Me.XssSou1_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSou1_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSou1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.XssSou1_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSou1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSou1_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSou1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.XssSou1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSou1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSou1_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSou1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.XssSou1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSou1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.XssSou1_Sheet1.RowHeader.Columns.Get(0).Width = 60.0!
        Me.XssSou1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSou1_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSou1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.XssSou1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSou1_Sheet1.RowHeader.Visible = False
        Me.XssSou1_Sheet1.Rows.Get(0).Height = 21.0!
        Me.XssSou1_Sheet1.Rows.Get(1).Height = 25.0!
        Me.XssSou1_Sheet1.Rows.Get(2).Height = 25.0!
        Me.XssSou1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSou1_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSou1_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.XssSou1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSou1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GrpSit1
        '
        Me.GrpSit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrpSit1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpSit1.Controls.Add(Me.BtnSitQ)
        Me.GrpSit1.Controls.Add(Me.BtnSitU)
        Me.GrpSit1.Controls.Add(Me.BtnSitS)
        Me.GrpSit1.Controls.Add(Me.BtnSitW)
        Me.GrpSit1.ForeColor = System.Drawing.Color.White
        Me.GrpSit1.Location = New System.Drawing.Point(16, 351)
        Me.GrpSit1.Name = "GrpSit1"
        Me.GrpSit1.Size = New System.Drawing.Size(546, 57)
        Me.GrpSit1.TabIndex = 61
        Me.GrpSit1.TabStop = False
        Me.GrpSit1.Text = "サイト表示"
        '
        'BtnSitQ
        '
        Me.BtnSitQ.ForeColor = System.Drawing.Color.Black
        Me.BtnSitQ.Location = New System.Drawing.Point(439, 19)
        Me.BtnSitQ.Name = "BtnSitQ"
        Me.BtnSitQ.Size = New System.Drawing.Size(94, 25)
        Me.BtnSitQ.TabIndex = 3
        Me.BtnSitQ.Text = "お問い合わせ"
        Me.BtnSitQ.UseVisualStyleBackColor = True
        '
        'BtnSitU
        '
        Me.BtnSitU.ForeColor = System.Drawing.Color.Black
        Me.BtnSitU.Location = New System.Drawing.Point(295, 19)
        Me.BtnSitU.Name = "BtnSitU"
        Me.BtnSitU.Size = New System.Drawing.Size(138, 25)
        Me.BtnSitU.TabIndex = 2
        Me.BtnSitU.Text = "修正版／最新版情報"
        Me.BtnSitU.UseVisualStyleBackColor = True
        '
        'BtnSitS
        '
        Me.BtnSitS.ForeColor = System.Drawing.Color.Black
        Me.BtnSitS.Location = New System.Drawing.Point(155, 19)
        Me.BtnSitS.Name = "BtnSitS"
        Me.BtnSitS.Size = New System.Drawing.Size(134, 25)
        Me.BtnSitS.TabIndex = 1
        Me.BtnSitS.Text = "『数値見張り番』"
        Me.BtnSitS.UseVisualStyleBackColor = True
        '
        'BtnSitW
        '
        Me.BtnSitW.ForeColor = System.Drawing.Color.Black
        Me.BtnSitW.Location = New System.Drawing.Point(10, 19)
        Me.BtnSitW.Name = "BtnSitW"
        Me.BtnSitW.Size = New System.Drawing.Size(139, 25)
        Me.BtnSitW.TabIndex = 0
        Me.BtnSitW.Text = "みなと工房"
        Me.BtnSitW.UseVisualStyleBackColor = True
        '
        'GrpPay1
        '
        Me.GrpPay1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrpPay1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpPay1.Controls.Add(Me.LblAdd1)
        Me.GrpPay1.Controls.Add(Me.BtnPay1)
        Me.GrpPay1.ForeColor = System.Drawing.Color.White
        Me.GrpPay1.Location = New System.Drawing.Point(16, 269)
        Me.GrpPay1.Name = "GrpPay1"
        Me.GrpPay1.Size = New System.Drawing.Size(314, 65)
        Me.GrpPay1.TabIndex = 41
        Me.GrpPay1.TabStop = False
        Me.GrpPay1.Text = "有料サービス"
        '
        'LblAdd1
        '
        Me.LblAdd1.BackColor = System.Drawing.Color.LightGray
        Me.LblAdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAdd1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAdd1.ForeColor = System.Drawing.Color.DimGray
        Me.LblAdd1.Location = New System.Drawing.Point(30, 24)
        Me.LblAdd1.Name = "LblAdd1"
        Me.LblAdd1.Size = New System.Drawing.Size(112, 26)
        Me.LblAdd1.TabIndex = 94
        Me.LblAdd1.Text = "枠追加オフ"
        Me.LblAdd1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnPay1
        '
        Me.BtnPay1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnPay1.ForeColor = System.Drawing.Color.Black
        Me.BtnPay1.Image = CType(resources.GetObject("BtnPay1.Image"), System.Drawing.Image)
        Me.BtnPay1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPay1.Location = New System.Drawing.Point(165, 16)
        Me.BtnPay1.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnPay1.Name = "BtnPay1"
        Me.BtnPay1.Size = New System.Drawing.Size(124, 40)
        Me.BtnPay1.TabIndex = 93
        Me.BtnPay1.Text = "有料サービス" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "お問い合わせ"
        Me.BtnPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPay1.UseVisualStyleBackColor = True
        '
        'GrpWsl1
        '
        Me.GrpWsl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrpWsl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpWsl1.Controls.Add(Me.BtnRqt1)
        Me.GrpWsl1.ForeColor = System.Drawing.Color.White
        Me.GrpWsl1.Location = New System.Drawing.Point(411, 280)
        Me.GrpWsl1.Name = "GrpWsl1"
        Me.GrpWsl1.Size = New System.Drawing.Size(151, 54)
        Me.GrpWsl1.TabIndex = 51
        Me.GrpWsl1.TabStop = False
        Me.GrpWsl1.Text = "弊社サービス"
        '
        'BtnRqt1
        '
        Me.BtnRqt1.ForeColor = System.Drawing.Color.Black
        Me.BtnRqt1.Location = New System.Drawing.Point(10, 19)
        Me.BtnRqt1.Name = "BtnRqt1"
        Me.BtnRqt1.Size = New System.Drawing.Size(129, 25)
        Me.BtnRqt1.TabIndex = 52
        Me.BtnRqt1.Text = "数値読取 代行依頼"
        Me.BtnRqt1.UseVisualStyleBackColor = True
        '
        'set1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 441)
        Me.Controls.Add(Me.GrpWsl1)
        Me.Controls.Add(Me.GrpPay1)
        Me.Controls.Add(Me.GrpSit1)
        Me.Controls.Add(Me.TabSet1)
        Me.Controls.Add(Me.PnlTop1)
        Me.Controls.Add(Me.StaStr1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "set1"
        Me.ShowInTaskbar = False
        Me.StaStr1.ResumeLayout(False)
        Me.StaStr1.PerformLayout()
        Me.PnlTop1.ResumeLayout(False)
        Me.PnlTop1.PerformLayout()
        CType(Me.PicFre1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSet1.ResumeLayout(False)
        Me.TabPageG.ResumeLayout(False)
        CType(Me.XssGen1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssGen1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageO.ResumeLayout(False)
        CType(Me.TrkSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageS.ResumeLayout(False)
        CType(Me.XssSou1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssSou1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpSit1.ResumeLayout(False)
        Me.GrpPay1.ResumeLayout(False)
        Me.GrpWsl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StaStr1 As StatusStrip
    Friend WithEvents StaLbl1 As ToolStripStatusLabel
    Friend WithEvents PnlTop1 As Panel
    Friend WithEvents BtnClo1 As Button
    Friend WithEvents BtnSve1 As Button
    Friend WithEvents BtnHlp1 As Button
    Friend WithEvents TabSet1 As TabControl
    Friend WithEvents TabPageG As TabPage
    Friend WithEvents XssGen1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents XssGen1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GrpSit1 As GroupBox
    Friend WithEvents BtnSitQ As Button
    Friend WithEvents BtnSitU As Button
    Friend WithEvents BtnSitS As Button
    Friend WithEvents BtnSitW As Button
    Friend WithEvents GrpPay1 As GroupBox
    Friend WithEvents BtnPay1 As Button
    Friend WithEvents TabPageO As TabPage
    Friend WithEvents LblTrk2 As Label
    Friend WithEvents LblTrk1 As Label
    Friend WithEvents TrkSet1 As TrackBar
    Friend WithEvents PicFre1 As PictureBox
    Friend WithEvents BtnVer1 As Button
    Friend WithEvents TabPageS As TabPage
    Friend WithEvents XssSou1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents XssSou1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LblSou1 As Label
    Friend WithEvents LblAdd1 As Label
    Friend WithEvents LblSou0 As Label
    Friend WithEvents GrpWsl1 As GroupBox
    Friend WithEvents BtnRqt1 As Button
End Class
