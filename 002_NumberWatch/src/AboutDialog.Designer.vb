<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutDialog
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AboutDialog))
    Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Me.StaStr1 = New System.Windows.Forms.StatusStrip()
    Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
    Me.CopyrightPicture = New System.Windows.Forms.PictureBox()
    Me.PicImg1 = New System.Windows.Forms.PictureBox()
    Me.TitleLabel = New System.Windows.Forms.Label()
    Me.CopyrightLabel = New System.Windows.Forms.Label()
    Me.OsLabel = New System.Windows.Forms.Label()
    Me.VersionSpread = New FarPoint.Win.Spread.FpSpread()
    Me.XssVer1_Sheet1 = New FarPoint.Win.Spread.SheetView()
    Me.BtnClo1 = New System.Windows.Forms.Button()
    Me.FreePicture = New System.Windows.Forms.PictureBox()
    Me.CustomerNumberValue = New System.Windows.Forms.Label()
    Me.CustomerNumberLabel = New System.Windows.Forms.Label()
    Me.StaStr1.SuspendLayout()
    CType(Me.CopyrightPicture, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PicImg1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.VersionSpread, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.XssVer1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.FreePicture, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    'StaStr1
    Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
    Me.StaStr1.Location = New System.Drawing.Point(0, 326)
    Me.StaStr1.Name = "StaStr1"
    Me.StaStr1.Size = New System.Drawing.Size(566, 25)
    Me.StaStr1.SizingGrip = False
    Me.StaStr1.TabIndex = 7
    'StatusLabel
    Me.StatusLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.StatusLabel.ForeColor = System.Drawing.Color.White
    Me.StatusLabel.Name = "StaLbl1"
    Me.StatusLabel.Size = New System.Drawing.Size(22, 20)
    Me.StatusLabel.Text = "　"
    'CopyrightPicture
    Me.CopyrightPicture.Image = CType(resources.GetObject("PicCop1.Image"), System.Drawing.Image)
    Me.CopyrightPicture.Location = New System.Drawing.Point(472, 8)
    Me.CopyrightPicture.Name = "PicCop1"
    Me.CopyrightPicture.Size = New System.Drawing.Size(80, 40)
    Me.CopyrightPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.CopyrightPicture.TabIndex = 80
    Me.CopyrightPicture.TabStop = False
    'PicImg1
    Me.PicImg1.Image = CType(resources.GetObject("PicImg1.Image"), System.Drawing.Image)
    Me.PicImg1.Location = New System.Drawing.Point(506, 64)
    Me.PicImg1.Name = "PicImg1"
    Me.PicImg1.Size = New System.Drawing.Size(48, 48)
    Me.PicImg1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PicImg1.TabIndex = 81
    Me.PicImg1.TabStop = False
    'TitleLabel
    Me.TitleLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.TitleLabel.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.TitleLabel.ForeColor = System.Drawing.Color.AliceBlue
    Me.TitleLabel.Location = New System.Drawing.Point(8, 56)
    Me.TitleLabel.Name = "LblNme1"
    Me.TitleLabel.Size = New System.Drawing.Size(552, 56)
    Me.TitleLabel.TabIndex = 82
    Me.TitleLabel.Text = "『数値見張り番・★インストール』"
    Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    'CopyrightLabel
    Me.CopyrightLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.CopyrightLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.CopyrightLabel.ForeColor = System.Drawing.Color.LightSteelBlue
    Me.CopyrightLabel.Location = New System.Drawing.Point(8, 136)
    Me.CopyrightLabel.Name = "LblCpy1"
    Me.CopyrightLabel.Size = New System.Drawing.Size(552, 24)
    Me.CopyrightLabel.TabIndex = 84
    Me.CopyrightLabel.Text = "Copyright(C) 2023-2024 TorviVik.☆"
    Me.CopyrightLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
    'OsLabel
    Me.OsLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.OsLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.OsLabel.ForeColor = System.Drawing.Color.LightSteelBlue
    Me.OsLabel.Location = New System.Drawing.Point(8, 112)
    Me.OsLabel.Name = "LblOsx1"
    Me.OsLabel.Size = New System.Drawing.Size(552, 24)
    Me.OsLabel.TabIndex = 83
    Me.OsLabel.Text = "日本語 Windows 11(大型アップデート考慮制限) / Windows 10☆"
    Me.OsLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
    'VersionSpread
    Me.VersionSpread.AccessibleDescription = "XssVer1, Sheet1, Row 0, Column 0, "
    Me.VersionSpread.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.VersionSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
    Me.VersionSpread.Location = New System.Drawing.Point(8, 176)
    Me.VersionSpread.Name = "XssVer1"
    Me.VersionSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssVer1_Sheet1})
    Me.VersionSpread.Size = New System.Drawing.Size(560, 145)
    Me.VersionSpread.TabIndex = 85
    Me.VersionSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
    'XssVer1_Sheet1
    Me.XssVer1_Sheet1.Reset()
    Me.XssVer1_Sheet1.SheetName = "Sheet1"
    Me.XssVer1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    Me.XssVer1_Sheet1.ColumnCount = 2
    Me.XssVer1_Sheet1.RowCount = 7
    Me.XssVer1_Sheet1.Cells.Get(0, 1).CellType = TextCellType1
    Me.XssVer1_Sheet1.Cells.Get(0, 1).Locked = True
    Me.XssVer1_Sheet1.Cells.Get(0, 1).Value = "（数値を見張ることができる数です）"
    Me.XssVer1_Sheet1.Cells.Get(1, 1).CellType = TextCellType2
    Me.XssVer1_Sheet1.Cells.Get(1, 1).Locked = True
    Me.XssVer1_Sheet1.Cells.Get(1, 1).Value = "（見やすい不透明度を設定できます）"
    Me.XssVer1_Sheet1.Cells.Get(2, 1).CellType = TextCellType3
    Me.XssVer1_Sheet1.Cells.Get(2, 1).Locked = True
    Me.XssVer1_Sheet1.Cells.Get(2, 1).Value = "（好みの色に設定できます）"
    Me.XssVer1_Sheet1.Cells.Get(3, 1).CellType = TextCellType4
    Me.XssVer1_Sheet1.Cells.Get(3, 1).Locked = True
    Me.XssVer1_Sheet1.Cells.Get(3, 1).Value = "（クリックやダブルクリック、右クリック、何もしない等）"
    Me.XssVer1_Sheet1.Cells.Get(4, 1).CellType = TextCellType5
    Me.XssVer1_Sheet1.Cells.Get(4, 1).Locked = True
    Me.XssVer1_Sheet1.Cells.Get(4, 1).Value = "（通常／補正Ａ～Ｃ）"
    TextCellType6.Multiline = True
    Me.XssVer1_Sheet1.Cells.Get(5, 1).CellType = TextCellType6
    Me.XssVer1_Sheet1.Cells.Get(5, 1).Locked = True
    Me.XssVer1_Sheet1.Cells.Get(5, 1).Value = "（通常／濃色対応～淡色対応）"
    Me.XssVer1_Sheet1.Cells.Get(6, 1).CellType = TextCellType7
    Me.XssVer1_Sheet1.Cells.Get(6, 1).Locked = True
    Me.XssVer1_Sheet1.Cells.Get(6, 1).Value = "（理論上の数値です）"
    Me.XssVer1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    Me.XssVer1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
    Me.XssVer1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefaultEnhanced"
    Me.XssVer1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    Me.XssVer1_Sheet1.ColumnHeader.Visible = False
    Me.XssVer1_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.XssVer1_Sheet1.Columns.Get(0).CanFocus = False
    Me.XssVer1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
    Me.XssVer1_Sheet1.Columns.Get(0).Width = 150.0!
    Me.XssVer1_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
    Me.XssVer1_Sheet1.Columns.Get(1).CanFocus = True
    Me.XssVer1_Sheet1.Columns.Get(1).CellType = TextCellType8
    Me.XssVer1_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.XssVer1_Sheet1.Columns.Get(1).Locked = False
    Me.XssVer1_Sheet1.Columns.Get(1).Width = 270.0!
    Me.XssVer1_Sheet1.RowHeader.Cells.Get(0, 0).Value = "枠数"
    Me.XssVer1_Sheet1.RowHeader.Cells.Get(1, 0).Value = "フォーム不透明度"
    Me.XssVer1_Sheet1.RowHeader.Cells.Get(2, 0).Value = "フォーム背景色"
    Me.XssVer1_Sheet1.RowHeader.Cells.Get(3, 0).Value = "クリック種類"
    Me.XssVer1_Sheet1.RowHeader.Cells.Get(4, 0).Value = "物理補正"
    Me.XssVer1_Sheet1.RowHeader.Cells.Get(5, 0).Value = "色補正"
    Me.XssVer1_Sheet1.RowHeader.Cells.Get(6, 0).Value = "適合条件数値範囲"
    Me.XssVer1_Sheet1.RowHeader.Columns.Default.Resizable = False
    Me.XssVer1_Sheet1.RowHeader.Columns.Get(0).Width = 130.0!
    Me.XssVer1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    'BtnClo1
    Me.BtnClo1.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BtnClo1.Image = CType(resources.GetObject("BtnClo1.Image"), System.Drawing.Image)
    Me.BtnClo1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BtnClo1.Location = New System.Drawing.Point(16, 8)
    Me.BtnClo1.Name = "BtnClo1"
    Me.BtnClo1.Padding = New System.Windows.Forms.Padding(4)
    Me.BtnClo1.Size = New System.Drawing.Size(96, 39)
    Me.BtnClo1.TabIndex = 86
    Me.BtnClo1.Text = "閉じる"
    Me.BtnClo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BtnClo1.UseVisualStyleBackColor = True
    'FreePicture
    Me.FreePicture.Image = CType(resources.GetObject("PicFre1.Image"), System.Drawing.Image)
    Me.FreePicture.Location = New System.Drawing.Point(12, 130)
    Me.FreePicture.Name = "PicFre1"
    Me.FreePicture.Size = New System.Drawing.Size(60, 24)
    Me.FreePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.FreePicture.TabIndex = 87
    Me.FreePicture.TabStop = False
    Me.FreePicture.Visible = False
    'CustomerNumberValue
    Me.CustomerNumberValue.BackColor = System.Drawing.Color.Black
    Me.CustomerNumberValue.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.CustomerNumberValue.ForeColor = System.Drawing.Color.White
    Me.CustomerNumberValue.Location = New System.Drawing.Point(275, 15)
    Me.CustomerNumberValue.Name = "LblNbx2"
    Me.CustomerNumberValue.Size = New System.Drawing.Size(140, 27)
    Me.CustomerNumberValue.TabIndex = 94
    Me.CustomerNumberValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    'CustomerNumberLabel
    Me.CustomerNumberLabel.BackColor = System.Drawing.Color.DarkRed
    Me.CustomerNumberLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.CustomerNumberLabel.ForeColor = System.Drawing.Color.White
    Me.CustomerNumberLabel.Location = New System.Drawing.Point(169, 15)
    Me.CustomerNumberLabel.Name = "LblNbx1"
    Me.CustomerNumberLabel.Size = New System.Drawing.Size(106, 27)
    Me.CustomerNumberLabel.TabIndex = 93
    Me.CustomerNumberLabel.Text = "お客様番号"
    Me.CustomerNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    'AboutDialog
    Me.AcceptButton = Me.BtnClo1
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.BtnClo1
    Me.ClientSize = New System.Drawing.Size(566, 351)
    Me.Controls.Add(Me.CustomerNumberValue)
    Me.Controls.Add(Me.CustomerNumberLabel)
    Me.Controls.Add(Me.FreePicture)
    Me.Controls.Add(Me.BtnClo1)
    Me.Controls.Add(Me.PicImg1)
    Me.Controls.Add(Me.VersionSpread)
    Me.Controls.Add(Me.OsLabel)
    Me.Controls.Add(Me.CopyrightLabel)
    Me.Controls.Add(Me.TitleLabel)
    Me.Controls.Add(Me.CopyrightPicture)
    Me.Controls.Add(Me.StaStr1)
    Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "ver1"
    Me.ShowInTaskbar = False
    Me.TopMost = True
    Me.StaStr1.ResumeLayout(False)
    Me.StaStr1.PerformLayout()
    CType(Me.CopyrightPicture, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PicImg1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.VersionSpread, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.XssVer1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.FreePicture, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents StaStr1 As StatusStrip
  Friend WithEvents StatusLabel As ToolStripStatusLabel
  Friend WithEvents CopyrightPicture As PictureBox
  Friend WithEvents PicImg1 As PictureBox
  Friend WithEvents TitleLabel As Label
  Friend WithEvents CopyrightLabel As Label
  Friend WithEvents OsLabel As Label
  Friend WithEvents VersionSpread As FarPoint.Win.Spread.FpSpread
  Friend WithEvents XssVer1_Sheet1 As FarPoint.Win.Spread.SheetView
  Friend WithEvents BtnClo1 As Button
  Friend WithEvents FreePicture As PictureBox
  Friend WithEvents CustomerNumberValue As Label
  Friend WithEvents CustomerNumberLabel As Label
End Class
