<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PermissionForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PermissionForm))
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Me.PnlTop1 = New System.Windows.Forms.Panel()
        Me.DeleteHintLabel = New System.Windows.Forms.Label()
        Me.MyPcHintLabel = New System.Windows.Forms.Label()
        Me.DetailLabel = New System.Windows.Forms.Label()
        Me.CloudPicture = New System.Windows.Forms.PictureBox()
        Me.StandalonePicture = New System.Windows.Forms.PictureBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.BtnEsc1 = New System.Windows.Forms.Button()
        Me.BtnEnt1 = New System.Windows.Forms.Button()
        Me.XssXpm1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PermissionSpread = New FarPoint.Win.Spread.FpSpread()
        Me.PnlTop1.SuspendLayout()
        CType(Me.CloudPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandalonePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssXpm1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PermissionSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlTop1
        '
        Me.PnlTop1.BackColor = System.Drawing.Color.Black
        Me.PnlTop1.Controls.Add(Me.DeleteHintLabel)
        Me.PnlTop1.Controls.Add(Me.MyPcHintLabel)
        Me.PnlTop1.Controls.Add(Me.DetailLabel)
        Me.PnlTop1.Controls.Add(Me.CloudPicture)
        Me.PnlTop1.Controls.Add(Me.StandalonePicture)
        Me.PnlTop1.Controls.Add(Me.StatusLabel)
        Me.PnlTop1.Controls.Add(Me.BtnEsc1)
        Me.PnlTop1.Controls.Add(Me.BtnEnt1)
        Me.PnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop1.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop1.Name = "PnlTop1"
        Me.PnlTop1.Size = New System.Drawing.Size(826, 166)
        Me.PnlTop1.TabIndex = 72
        '
        'DeleteHintLabel
        '
        Me.DeleteHintLabel.BackColor = System.Drawing.Color.SlateGray
        Me.DeleteHintLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DeleteHintLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.DeleteHintLabel.Location = New System.Drawing.Point(234, 100)
        Me.DeleteHintLabel.Name = "LblDsp4"
        Me.DeleteHintLabel.Size = New System.Drawing.Size(399, 46)
        Me.DeleteHintLabel.TabIndex = 107
        Me.DeleteHintLabel.Text = "許可PC削除は、その行の使用許可PCを削除します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "使用中解除は、異常終了等で使用中に" & _
    "なった状態を解除します。"
        '
        'MyPcHintLabel
        '
        Me.MyPcHintLabel.BackColor = System.Drawing.Color.SlateGray
        Me.MyPcHintLabel.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MyPcHintLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.MyPcHintLabel.Location = New System.Drawing.Point(234, 70)
        Me.MyPcHintLabel.Name = "LblDsp3"
        Me.MyPcHintLabel.Size = New System.Drawing.Size(371, 26)
        Me.MyPcHintLabel.TabIndex = 106
        Me.MyPcHintLabel.Text = "マイPC許可は、現在ご使用のPCを使用許可します。"
        '
        'DetailLabel
        '
        Me.DetailLabel.BackColor = System.Drawing.Color.SlateGray
        Me.DetailLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DetailLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.DetailLabel.Location = New System.Drawing.Point(230, 63)
        Me.DetailLabel.Name = "LblDsp2"
        Me.DetailLabel.Size = New System.Drawing.Size(403, 86)
        Me.DetailLabel.TabIndex = 105
        '
        'CloudPicture
        '
        Me.CloudPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CloudPicture.Image = CType(resources.GetObject("PicSky1.Image"), System.Drawing.Image)
        Me.CloudPicture.Location = New System.Drawing.Point(172, 110)
        Me.CloudPicture.Name = "PicSky1"
        Me.CloudPicture.Size = New System.Drawing.Size(36, 36)
        Me.CloudPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CloudPicture.TabIndex = 78
        Me.CloudPicture.TabStop = False
        Me.CloudPicture.Visible = False
        '
        'StandalonePicture
        '
        Me.StandalonePicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.StandalonePicture.Image = CType(resources.GetObject("PicEvr1.Image"), System.Drawing.Image)
        Me.StandalonePicture.Location = New System.Drawing.Point(16, 110)
        Me.StandalonePicture.Name = "PicEvr1"
        Me.StandalonePicture.Size = New System.Drawing.Size(36, 36)
        Me.StandalonePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.StandalonePicture.TabIndex = 77
        Me.StandalonePicture.TabStop = False
        Me.StandalonePicture.Visible = False
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StatusLabel.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.Black
        Me.StatusLabel.Location = New System.Drawing.Point(228, 16)
        Me.StatusLabel.Name = "LblDsp1"
        Me.StatusLabel.Size = New System.Drawing.Size(586, 24)
        Me.StatusLabel.TabIndex = 54
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnEsc1
        '
        Me.BtnEsc1.Image = CType(resources.GetObject("BtnEsc1.Image"), System.Drawing.Image)
        Me.BtnEsc1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEsc1.Location = New System.Drawing.Point(120, 8)
        Me.BtnEsc1.Name = "BtnEsc1"
        Me.BtnEsc1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnEsc1.Size = New System.Drawing.Size(88, 39)
        Me.BtnEsc1.TabIndex = 53
        Me.BtnEsc1.Text = "取消"
        Me.BtnEsc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEsc1.UseVisualStyleBackColor = True
        '
        'BtnEnt1
        '
        Me.BtnEnt1.Image = CType(resources.GetObject("BtnEnt1.Image"), System.Drawing.Image)
        Me.BtnEnt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEnt1.Location = New System.Drawing.Point(16, 8)
        Me.BtnEnt1.Name = "BtnEnt1"
        Me.BtnEnt1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnEnt1.Size = New System.Drawing.Size(88, 39)
        Me.BtnEnt1.TabIndex = 52
        Me.BtnEnt1.Text = "決定"
        Me.BtnEnt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEnt1.UseVisualStyleBackColor = True
        '
        'XssXpm1_Sheet1
        '
        Me.XssXpm1_Sheet1.Reset()
        Me.XssXpm1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.XssXpm1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.XssXpm1_Sheet1.ColumnCount = 11
        Me.XssXpm1_Sheet1.RowCount = 3
        Me.XssXpm1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXpm1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXpm1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.XssXpm1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssXpm1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXpm1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXpm1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerMetallic"
        Me.XssXpm1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "使用許可PC"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "<MACアドレス>"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "メモ（自由入力）"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "使用変数"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "使用G"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "一時使用G"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "更新日時"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "<!>"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "マイPC許可"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "許可PC削除"
        Me.XssXpm1_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "使用中解除"
        Me.XssXpm1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXpm1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXpm1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.XssXpm1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssXpm1_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.XssXpm1_Sheet1.Columns.Get(0).CanFocus = True
        Me.XssXpm1_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.XssXpm1_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XssXpm1_Sheet1.Columns.Get(0).Label = "使用許可PC"
        Me.XssXpm1_Sheet1.Columns.Get(0).Locked = False
        Me.XssXpm1_Sheet1.Columns.Get(0).Width = 300.0!
        Me.XssXpm1_Sheet1.Columns.Get(1).Label = "<MACアドレス>"
        Me.XssXpm1_Sheet1.Columns.Get(1).Width = 15.0!
        Me.XssXpm1_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.XssXpm1_Sheet1.Columns.Get(2).Label = "メモ（自由入力）"
        Me.XssXpm1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXpm1_Sheet1.Columns.Get(2).Width = 220.0!
        Me.XssXpm1_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.XssXpm1_Sheet1.Columns.Get(3).Label = "使用変数"
        Me.XssXpm1_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXpm1_Sheet1.Columns.Get(3).Width = 15.0!
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 999999.0R
        NumberCellType2.MinimumValue = 1.0R
        Me.XssXpm1_Sheet1.Columns.Get(4).CellType = NumberCellType2
        Me.XssXpm1_Sheet1.Columns.Get(4).Label = "使用G"
        Me.XssXpm1_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXpm1_Sheet1.Columns.Get(4).Width = 15.0!
        Me.XssXpm1_Sheet1.Columns.Get(5).CellType = NumberCellType3
        Me.XssXpm1_Sheet1.Columns.Get(5).Label = "一時使用G"
        Me.XssXpm1_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXpm1_Sheet1.Columns.Get(5).Width = 15.0!
        Me.XssXpm1_Sheet1.Columns.Get(6).CellType = TextCellType3
        Me.XssXpm1_Sheet1.Columns.Get(6).Label = "更新日時"
        Me.XssXpm1_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXpm1_Sheet1.Columns.Get(6).Width = 15.0!
        Me.XssXpm1_Sheet1.Columns.Get(7).Label = "<!>"
        Me.XssXpm1_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXpm1_Sheet1.Columns.Get(7).Width = 15.0!
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "許可"
        Me.XssXpm1_Sheet1.Columns.Get(8).CellType = ButtonCellType1
        Me.XssXpm1_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XssXpm1_Sheet1.Columns.Get(8).Label = "マイPC許可"
        Me.XssXpm1_Sheet1.Columns.Get(8).Width = 80.0!
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "削除"
        Me.XssXpm1_Sheet1.Columns.Get(9).CellType = ButtonCellType2
        Me.XssXpm1_Sheet1.Columns.Get(9).Label = "許可PC削除"
        Me.XssXpm1_Sheet1.Columns.Get(9).Width = 80.0!
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "解除"
        Me.XssXpm1_Sheet1.Columns.Get(10).CellType = ButtonCellType3
        Me.XssXpm1_Sheet1.Columns.Get(10).Label = "使用中解除"
        Me.XssXpm1_Sheet1.Columns.Get(10).Width = 80.0!
        Me.XssXpm1_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXpm1_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXpm1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.XssXpm1_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssXpm1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXpm1_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXpm1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarMetallic"
        Me.XssXpm1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssXpm1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXpm1_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXpm1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderMetallic"
        Me.XssXpm1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        CType(Me.XssXpm1_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        Me.XssXpm1_Sheet1.RowHeader.Columns.Get(0).Width = 40.0!
        Me.XssXpm1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXpm1_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXpm1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderMetallic"
        Me.XssXpm1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssXpm1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXpm1_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXpm1_Sheet1.SheetCornerStyle.Parent = "CornerMetallic"
        Me.XssXpm1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.XssXpm1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PermissionSpread
        '
        Me.PermissionSpread.AccessibleDescription = "XssXpm1, Sheet1, Row 0, Column 0, "
        Me.PermissionSpread.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.PermissionSpread.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.PermissionSpread.HorizontalScrollBar.Name = ""
        EnhancedScrollBarRenderer1.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer1.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer1.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer1.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer1.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer1.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer1.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer1.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.PermissionSpread.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.PermissionSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.PermissionSpread.Location = New System.Drawing.Point(6, 172)
        Me.PermissionSpread.Name = "XssXpm1"
        Me.PermissionSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssXpm1_Sheet1})
        Me.PermissionSpread.Size = New System.Drawing.Size(816, 112)
        Me.PermissionSpread.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Metallic
        Me.PermissionSpread.TabIndex = 77
        Me.PermissionSpread.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.PermissionSpread.VerticalScrollBar.Name = ""
        EnhancedScrollBarRenderer2.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ButtonBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer2.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer2.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer2.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer2.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer2.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        EnhancedScrollBarRenderer2.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer2.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.PermissionSpread.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.PermissionSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'PermissionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(826, 287)
        Me.Controls.Add(Me.PermissionSpread)
        Me.Controls.Add(Me.PnlTop1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "zz4xpm"
        Me.ShowInTaskbar = False
        Me.PnlTop1.ResumeLayout(False)
        Me.PnlTop1.PerformLayout()
        CType(Me.CloudPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandalonePicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssXpm1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PermissionSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PnlTop1 As Panel
    Friend WithEvents CloudPicture As PictureBox
    Friend WithEvents StandalonePicture As PictureBox
    Friend WithEvents StatusLabel As Label
    Friend WithEvents BtnEsc1 As Button
    Friend WithEvents BtnEnt1 As Button
    Friend WithEvents DeleteHintLabel As Label
    Friend WithEvents MyPcHintLabel As Label
    Friend WithEvents DetailLabel As Label
    Friend WithEvents XssXpm1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PermissionSpread As FarPoint.Win.Spread.FpSpread
End Class
