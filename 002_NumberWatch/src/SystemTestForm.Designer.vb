<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SystemTestForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SystemTestForm))
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.HiddenImageBox = New System.Windows.Forms.PictureBox()
        Me.BtnSve1 = New System.Windows.Forms.Button()
        Me.RightPanel = New System.Windows.Forms.Panel()
        Me.ResultImageBox = New System.Windows.Forms.PictureBox()
        Me.PnlTop1 = New System.Windows.Forms.Panel()
        Me.ResultButton = New System.Windows.Forms.Button()
        Me.BtnRst1 = New System.Windows.Forms.Button()
        Me.BtnClo1 = New System.Windows.Forms.Button()
        Me.SpreadGrid = New FarPoint.Win.Spread.FpSpread()
        Me.XssStx1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.LblNum1 = New System.Windows.Forms.Label()
        Me.PicRed1 = New System.Windows.Forms.PictureBox()
        Me.SheetImageBox = New System.Windows.Forms.PictureBox()
        Me.BtnDel1 = New System.Windows.Forms.Button()
        Me.BottomPanel.SuspendLayout()
        CType(Me.HiddenImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RightPanel.SuspendLayout()
        CType(Me.ResultImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop1.SuspendLayout()
        CType(Me.SpreadGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssStx1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetImageBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.HiddenImageBox)
        Me.BottomPanel.Controls.Add(Me.BtnSve1)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 371)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(1072, 427)
        Me.BottomPanel.TabIndex = 10
        Me.BottomPanel.Visible = False
        '
        'HiddenImageBox
        '
        Me.HiddenImageBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HiddenImageBox.BackColor = System.Drawing.Color.Gray
        Me.HiddenImageBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HiddenImageBox.Location = New System.Drawing.Point(61, 6)
        Me.HiddenImageBox.Name = "HiddenImageBox"
        Me.HiddenImageBox.Size = New System.Drawing.Size(1008, 418)
        Me.HiddenImageBox.TabIndex = 236
        Me.HiddenImageBox.TabStop = False
        '
        'BtnSve1
        '
        Me.BtnSve1.Location = New System.Drawing.Point(3, 3)
        Me.BtnSve1.Name = "BtnSve1"
        Me.BtnSve1.Size = New System.Drawing.Size(52, 35)
        Me.BtnSve1.TabIndex = 11
        Me.BtnSve1.Text = "保存"
        Me.BtnSve1.UseVisualStyleBackColor = True
        '
        'RightPanel
        '
        Me.RightPanel.BackColor = System.Drawing.Color.Black
        Me.RightPanel.Controls.Add(Me.ResultImageBox)
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightPanel.Location = New System.Drawing.Point(551, 0)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(521, 371)
        Me.RightPanel.TabIndex = 30
        '
        'ResultImageBox
        '
        Me.ResultImageBox.BackColor = System.Drawing.Color.Gray
        Me.ResultImageBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ResultImageBox.Location = New System.Drawing.Point(12, 12)
        Me.ResultImageBox.Name = "ResultImageBox"
        Me.ResultImageBox.Size = New System.Drawing.Size(498, 348)
        Me.ResultImageBox.TabIndex = 236
        Me.ResultImageBox.TabStop = False
        '
        'PnlTop1
        '
        Me.PnlTop1.Controls.Add(Me.ResultButton)
        Me.PnlTop1.Controls.Add(Me.BtnRst1)
        Me.PnlTop1.Controls.Add(Me.BtnClo1)
        Me.PnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop1.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop1.Name = "PnlTop1"
        Me.PnlTop1.Size = New System.Drawing.Size(551, 56)
        Me.PnlTop1.TabIndex = 20
        '
        'ResultButton
        '
        Me.ResultButton.Location = New System.Drawing.Point(397, 10)
        Me.ResultButton.Name = "ResultButton"
        Me.ResultButton.Size = New System.Drawing.Size(144, 35)
        Me.ResultButton.TabIndex = 23
        Me.ResultButton.Text = "弊社での結果画像→"
        Me.ResultButton.UseVisualStyleBackColor = True
        '
        'BtnRst1
        '
        Me.BtnRst1.Location = New System.Drawing.Point(248, 10)
        Me.BtnRst1.Name = "BtnRst1"
        Me.BtnRst1.Size = New System.Drawing.Size(131, 35)
        Me.BtnRst1.TabIndex = 22
        Me.BtnRst1.Text = "弊社設定にリセット"
        Me.BtnRst1.UseVisualStyleBackColor = True
        '
        'BtnClo1
        '
        Me.BtnClo1.Image = CType(resources.GetObject("BtnClo1.Image"), System.Drawing.Image)
        Me.BtnClo1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClo1.Location = New System.Drawing.Point(12, 8)
        Me.BtnClo1.Name = "BtnClo1"
        Me.BtnClo1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnClo1.Size = New System.Drawing.Size(96, 39)
        Me.BtnClo1.TabIndex = 21
        Me.BtnClo1.Text = "閉じる"
        Me.BtnClo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClo1.UseVisualStyleBackColor = True
        '
        'SpreadGrid
        '
        Me.SpreadGrid.AccessibleDescription = "SpreadGrid, Sheet1, Row 0, Column 0, "
        Me.SpreadGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SpreadGrid.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SpreadGrid.Location = New System.Drawing.Point(12, 62)
        Me.SpreadGrid.Name = "SpreadGrid"
        Me.SpreadGrid.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssStx1_Sheet1})
        Me.SpreadGrid.Size = New System.Drawing.Size(230, 200)
        Me.SpreadGrid.TabIndex = 1
        Me.SpreadGrid.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'XssStx1_Sheet1
        '
        Me.XssStx1_Sheet1.Reset()
        Me.XssStx1_Sheet1.SheetName = "Sheet1"
        '感嘆符および ColumnFooter ラベルを持つ数式を使用する場合は Reset を呼び出す必要があります。
        'Reset は、下のラベルを初期状態に戻します。
        Me.XssStx1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.XssStx1_Sheet1.ColumnCount = 1
        Me.XssStx1_Sheet1.RowCount = 8
        Me.XssStx1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssStx1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssStx1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.XssStx1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssStx1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "数値枠フォーム"
        Me.XssStx1_Sheet1.ColumnHeader.Rows.Get(0).Height = 25.0!
        Me.XssStx1_Sheet1.Columns.Get(0).Label = "数値枠フォーム"
        Me.XssStx1_Sheet1.Columns.Get(0).Width = 125.0!
        Me.XssStx1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssStx1_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssStx1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.XssStx1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssStx1_Sheet1.RowHeader.Cells.Get(0, 0).Value = "左座標"
        Me.XssStx1_Sheet1.RowHeader.Cells.Get(1, 0).Value = "上座標"
        Me.XssStx1_Sheet1.RowHeader.Cells.Get(2, 0).Value = "幅"
        Me.XssStx1_Sheet1.RowHeader.Cells.Get(3, 0).Value = "高さ"
        Me.XssStx1_Sheet1.RowHeader.Cells.Get(4, 0).Value = "物理補正"
        Me.XssStx1_Sheet1.RowHeader.Cells.Get(5, 0).Value = "色補正"
        Me.XssStx1_Sheet1.RowHeader.Cells.Get(6, 0).Value = "＜特殊＞コード"
        Me.XssStx1_Sheet1.RowHeader.Cells.Get(7, 0).Value = "確認"
        Me.XssStx1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.XssStx1_Sheet1.RowHeader.Columns.Get(0).Width = 100.0!
        Me.XssStx1_Sheet1.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssStx1_Sheet1.Rows.Get(0).Label = "左座標"
        Me.XssStx1_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssStx1_Sheet1.Rows.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssStx1_Sheet1.Rows.Get(1).Label = "上座標"
        Me.XssStx1_Sheet1.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssStx1_Sheet1.Rows.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssStx1_Sheet1.Rows.Get(2).Label = "幅"
        Me.XssStx1_Sheet1.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssStx1_Sheet1.Rows.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssStx1_Sheet1.Rows.Get(3).Label = "高さ"
        Me.XssStx1_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ComboBoxCellType5.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.Default
        ComboBoxCellType5.AllowEditorVerticalAlign = True
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Default
        ComboBoxCellType5.Items = New String() {"通常", "補正A", "補正B", "補正C", "＜特殊＞"}
        Me.XssStx1_Sheet1.Rows.Get(4).CellType = ComboBoxCellType5
        Me.XssStx1_Sheet1.Rows.Get(4).Label = "物理補正"
        ComboBoxCellType6.AcceptsArrowKeys = FarPoint.Win.SuperEdit.AcceptsArrowKeys.Default
        ComboBoxCellType6.AllowEditorVerticalAlign = True
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Default
        ComboBoxCellType6.Items = New String() {"通常", "大濃色対応", "中濃色対応", "小濃色対応", "平均対応", "小淡色対応", "中淡色対応", "大淡色対応", "＜特殊＞"}
        ComboBoxCellType6.MaxDrop = 9
        Me.XssStx1_Sheet1.Rows.Get(5).CellType = ComboBoxCellType6
        Me.XssStx1_Sheet1.Rows.Get(5).Label = "色補正"
        Me.XssStx1_Sheet1.Rows.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.XssStx1_Sheet1.Rows.Get(6).Label = "＜特殊＞コード"
        Me.XssStx1_Sheet1.Rows.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.Text = "↓読取実行"
        Me.XssStx1_Sheet1.Rows.Get(7).CellType = ButtonCellType5
        Me.XssStx1_Sheet1.Rows.Get(7).Height = 30.0!
        Me.XssStx1_Sheet1.Rows.Get(7).Label = "確認"
        Me.XssStx1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'LblNum1
        '
        Me.LblNum1.BackColor = System.Drawing.Color.Transparent
        Me.LblNum1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNum1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblNum1.ForeColor = System.Drawing.Color.Black
        Me.LblNum1.Location = New System.Drawing.Point(12, 271)
        Me.LblNum1.Name = "LblNum1"
        Me.LblNum1.Size = New System.Drawing.Size(224, 28)
        Me.LblNum1.TabIndex = 2
        Me.LblNum1.Text = "－"
        Me.LblNum1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PicRed1
        '
        Me.PicRed1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicRed1.Location = New System.Drawing.Point(248, 216)
        Me.PicRed1.Name = "PicRed1"
        Me.PicRed1.Size = New System.Drawing.Size(295, 149)
        Me.PicRed1.TabIndex = 239
        Me.PicRed1.TabStop = False
        '
        'SheetImageBox
        '
        Me.SheetImageBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SheetImageBox.Location = New System.Drawing.Point(248, 62)
        Me.SheetImageBox.Name = "SheetImageBox"
        Me.SheetImageBox.Size = New System.Drawing.Size(295, 149)
        Me.SheetImageBox.TabIndex = 238
        Me.SheetImageBox.TabStop = False
        '
        'BtnDel1
        '
        Me.BtnDel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnDel1.ForeColor = System.Drawing.Color.Gray
        Me.BtnDel1.Location = New System.Drawing.Point(33, 340)
        Me.BtnDel1.Name = "BtnDel1"
        Me.BtnDel1.Size = New System.Drawing.Size(203, 25)
        Me.BtnDel1.TabIndex = 3
        Me.BtnDel1.Text = "システムテストファイルを削除して終了"
        Me.BtnDel1.UseVisualStyleBackColor = True
        '
        'SystemTestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1072, 798)
        Me.Controls.Add(Me.BtnDel1)
        Me.Controls.Add(Me.SpreadGrid)
        Me.Controls.Add(Me.LblNum1)
        Me.Controls.Add(Me.PicRed1)
        Me.Controls.Add(Me.SheetImageBox)
        Me.Controls.Add(Me.PnlTop1)
        Me.Controls.Add(Me.RightPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SystemTestForm"
        Me.ShowInTaskbar = False
        Me.BottomPanel.ResumeLayout(False)
        CType(Me.HiddenImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RightPanel.ResumeLayout(False)
        CType(Me.ResultImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop1.ResumeLayout(False)
        CType(Me.SpreadGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssStx1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRed1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetImageBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BottomPanel As Panel
    Friend WithEvents RightPanel As Panel
    Friend WithEvents PnlTop1 As Panel
    Friend WithEvents ResultButton As Button
    Friend WithEvents BtnRst1 As Button
    Friend WithEvents BtnClo1 As Button
    Friend WithEvents SpreadGrid As FarPoint.Win.Spread.FpSpread
    Friend WithEvents XssStx1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LblNum1 As Label
    Friend WithEvents PicRed1 As PictureBox
    Friend WithEvents SheetImageBox As PictureBox
    Friend WithEvents BtnSve1 As Button
    Friend WithEvents HiddenImageBox As PictureBox
    Friend WithEvents ResultImageBox As PictureBox
    Friend WithEvents BtnDel1 As Button
End Class
