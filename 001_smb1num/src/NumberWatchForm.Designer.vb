<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumberWatchForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NumberWatchForm))
        Me.XssStr1 = New FarPoint.Win.Spread.FpSpread()
        Me.XssStr1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.XssNum1 = New FarPoint.Win.Spread.FpSpread()
        Me.XssNum1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GrpNum1 = New System.Windows.Forms.GroupBox()
        Me.BtnRst1 = New System.Windows.Forms.Button()
        Me.BtnPls1 = New System.Windows.Forms.Button()
        Me.LblCnt1 = New System.Windows.Forms.Label()
        Me.LblTtl1 = New System.Windows.Forms.Label()
        Me.LblNum1 = New System.Windows.Forms.Label()
        Me.GrpNum2 = New System.Windows.Forms.GroupBox()
        Me.BtnRst2 = New System.Windows.Forms.Button()
        Me.BtnPls2 = New System.Windows.Forms.Button()
        Me.LblCnt2 = New System.Windows.Forms.Label()
        Me.LblTtl2 = New System.Windows.Forms.Label()
        Me.LblNum2 = New System.Windows.Forms.Label()
        Me.BtnClo1 = New System.Windows.Forms.Button()
        Me.StaStr1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BtnExe1 = New System.Windows.Forms.Button()
        Me.BtnStp1 = New System.Windows.Forms.Button()
        Me.EditTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FontChooser = New System.Windows.Forms.FontDialog()
        Me.ColorChooser = New System.Windows.Forms.ColorDialog()
        Me.BtnRst0 = New System.Windows.Forms.Button()
        Me.NumberTimerOne = New System.Windows.Forms.Timer(Me.components)
        Me.NumberTimerTwo = New System.Windows.Forms.Timer(Me.components)
        Me.BtnMov1 = New System.Windows.Forms.Button()
        Me.BtnMov2 = New System.Windows.Forms.Button()
        CType(Me.XssStr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssStr1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssNum1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpNum1.SuspendLayout()
        Me.GrpNum2.SuspendLayout()
        Me.StaStr1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XssStr1
        '
        Me.XssStr1.AccessibleDescription = "XssStr1, Sheet1, Row 0, Column 0, "
        Me.XssStr1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XssStr1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.XssStr1.Location = New System.Drawing.Point(12, 12)
        Me.XssStr1.Name = "XssStr1"
        Me.XssStr1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssStr1_Sheet1})
        Me.XssStr1.Size = New System.Drawing.Size(306, 157)
        Me.XssStr1.TabIndex = 1
        Me.XssStr1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'XssStr1_Sheet1
        '
        Me.XssStr1_Sheet1.Reset()
        Me.XssStr1_Sheet1.SheetName = "Sheet1"
        '  Formulas and named formulas cannot hold VisualStudio.Designer serialization information
        '  for the correct serialization of cells.Formula you need to change this custom code.
        Me.XssStr1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.XssStr1_Sheet1.ColumnCount = 2
        Me.XssStr1_Sheet1.RowCount = 7
        Me.XssStr1_Sheet1.Models = CType(resources.GetObject("XssStr1_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.XssStr1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'XssNum1
        '
        Me.XssNum1.AccessibleDescription = "XssNum1, Sheet1, Row 0, Column 0, "
        Me.XssNum1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XssNum1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.XssNum1.Location = New System.Drawing.Point(12, 175)
        Me.XssNum1.Name = "XssNum1"
        Me.XssNum1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssNum1_Sheet1})
        Me.XssNum1.Size = New System.Drawing.Size(306, 158)
        Me.XssNum1.TabIndex = 2
        Me.XssNum1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'XssNum1_Sheet1
        '
        Me.XssNum1_Sheet1.Reset()
        Me.XssNum1_Sheet1.SheetName = "Sheet1"
        '  Formulas and named formulas cannot hold VisualStudio.Designer serialization information
        '  for the correct serialization of cells.Formula you need to change this custom code.
        Me.XssNum1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.XssNum1_Sheet1.ColumnCount = 1
        Me.XssNum1_Sheet1.RowCount = 6
        Me.XssNum1_Sheet1.Models = CType(resources.GetObject("XssNum1_Sheet1.Models"), FarPoint.Win.Spread.SheetView.DocumentModels)
        Me.XssNum1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'GrpNum1
        '
        Me.GrpNum1.Controls.Add(Me.BtnRst1)
        Me.GrpNum1.Controls.Add(Me.BtnPls1)
        Me.GrpNum1.Controls.Add(Me.LblCnt1)
        Me.GrpNum1.Controls.Add(Me.LblTtl1)
        Me.GrpNum1.Controls.Add(Me.LblNum1)
        Me.GrpNum1.Location = New System.Drawing.Point(334, 73)
        Me.GrpNum1.Name = "GrpNum1"
        Me.GrpNum1.Size = New System.Drawing.Size(488, 116)
        Me.GrpNum1.TabIndex = 10
        Me.GrpNum1.TabStop = False
        Me.GrpNum1.Text = "数値１"
        '
        'BtnRst1
        '
        Me.BtnRst1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRst1.Image = CType(resources.GetObject("BtnRst1.Image"), System.Drawing.Image)
        Me.BtnRst1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRst1.Location = New System.Drawing.Point(375, 58)
        Me.BtnRst1.Name = "BtnRst1"
        Me.BtnRst1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnRst1.Size = New System.Drawing.Size(94, 39)
        Me.BtnRst1.TabIndex = 58
        Me.BtnRst1.Text = "リセット"
        Me.BtnRst1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRst1.UseVisualStyleBackColor = True
        '
        'BtnPls1
        '
        Me.BtnPls1.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnPls1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.BtnPls1.Location = New System.Drawing.Point(291, 55)
        Me.BtnPls1.Name = "BtnPls1"
        Me.BtnPls1.Size = New System.Drawing.Size(63, 42)
        Me.BtnPls1.TabIndex = 57
        Me.BtnPls1.Text = "＋"
        Me.BtnPls1.UseVisualStyleBackColor = True
        '
        'LblCnt1
        '
        Me.LblCnt1.BackColor = System.Drawing.Color.Snow
        Me.LblCnt1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCnt1.ForeColor = System.Drawing.Color.Black
        Me.LblCnt1.Location = New System.Drawing.Point(404, 25)
        Me.LblCnt1.Name = "LblCnt1"
        Me.LblCnt1.Size = New System.Drawing.Size(65, 28)
        Me.LblCnt1.TabIndex = 56
        Me.LblCnt1.Text = "999+"
        Me.LblCnt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTtl1
        '
        Me.LblTtl1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.LblTtl1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTtl1.ForeColor = System.Drawing.Color.White
        Me.LblTtl1.Location = New System.Drawing.Point(292, 25)
        Me.LblTtl1.Name = "LblTtl1"
        Me.LblTtl1.Size = New System.Drawing.Size(114, 28)
        Me.LblTtl1.TabIndex = 55
        Me.LblTtl1.Text = "カウンター1"
        Me.LblTtl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNum1
        '
        Me.LblNum1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNum1.Location = New System.Drawing.Point(25, 25)
        Me.LblNum1.Name = "LblNum1"
        Me.LblNum1.Padding = New System.Windows.Forms.Padding(4)
        Me.LblNum1.Size = New System.Drawing.Size(261, 73)
        Me.LblNum1.TabIndex = 54
        '
        'GrpNum2
        '
        Me.GrpNum2.Controls.Add(Me.BtnRst2)
        Me.GrpNum2.Controls.Add(Me.BtnPls2)
        Me.GrpNum2.Controls.Add(Me.LblCnt2)
        Me.GrpNum2.Controls.Add(Me.LblTtl2)
        Me.GrpNum2.Controls.Add(Me.LblNum2)
        Me.GrpNum2.Location = New System.Drawing.Point(333, 207)
        Me.GrpNum2.Name = "GrpNum2"
        Me.GrpNum2.Size = New System.Drawing.Size(488, 116)
        Me.GrpNum2.TabIndex = 11
        Me.GrpNum2.TabStop = False
        Me.GrpNum2.Text = "数値２"
        '
        'BtnRst2
        '
        Me.BtnRst2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.BtnRst2.Image = CType(resources.GetObject("BtnRst2.Image"), System.Drawing.Image)
        Me.BtnRst2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRst2.Location = New System.Drawing.Point(376, 58)
        Me.BtnRst2.Name = "BtnRst2"
        Me.BtnRst2.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnRst2.Size = New System.Drawing.Size(94, 39)
        Me.BtnRst2.TabIndex = 58
        Me.BtnRst2.Text = "リセット"
        Me.BtnRst2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRst2.UseVisualStyleBackColor = True
        '
        'BtnPls2
        '
        Me.BtnPls2.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnPls2.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.BtnPls2.Location = New System.Drawing.Point(292, 55)
        Me.BtnPls2.Name = "BtnPls2"
        Me.BtnPls2.Size = New System.Drawing.Size(63, 42)
        Me.BtnPls2.TabIndex = 57
        Me.BtnPls2.Text = "＋"
        Me.BtnPls2.UseVisualStyleBackColor = True
        '
        'LblCnt2
        '
        Me.LblCnt2.BackColor = System.Drawing.Color.Snow
        Me.LblCnt2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCnt2.ForeColor = System.Drawing.Color.Black
        Me.LblCnt2.Location = New System.Drawing.Point(404, 25)
        Me.LblCnt2.Name = "LblCnt2"
        Me.LblCnt2.Size = New System.Drawing.Size(65, 28)
        Me.LblCnt2.TabIndex = 56
        Me.LblCnt2.Text = "999+"
        Me.LblCnt2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTtl2
        '
        Me.LblTtl2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.LblTtl2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTtl2.ForeColor = System.Drawing.Color.White
        Me.LblTtl2.Location = New System.Drawing.Point(292, 25)
        Me.LblTtl2.Name = "LblTtl2"
        Me.LblTtl2.Size = New System.Drawing.Size(115, 28)
        Me.LblTtl2.TabIndex = 55
        Me.LblTtl2.Text = "カウンター２"
        Me.LblTtl2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNum2
        '
        Me.LblNum2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNum2.Location = New System.Drawing.Point(25, 25)
        Me.LblNum2.Name = "LblNum2"
        Me.LblNum2.Padding = New System.Windows.Forms.Padding(4)
        Me.LblNum2.Size = New System.Drawing.Size(261, 73)
        Me.LblNum2.TabIndex = 54
        '
        'BtnClo1
        '
        Me.BtnClo1.Image = CType(resources.GetObject("BtnClo1.Image"), System.Drawing.Image)
        Me.BtnClo1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClo1.Location = New System.Drawing.Point(720, 10)
        Me.BtnClo1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnClo1.Name = "BtnClo1"
        Me.BtnClo1.Padding = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.BtnClo1.Size = New System.Drawing.Size(102, 42)
        Me.BtnClo1.TabIndex = 7
        Me.BtnClo1.Text = "閉じる"
        Me.BtnClo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClo1.UseVisualStyleBackColor = True
        '
        'StaStr1
        '
        Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StaStr1.Location = New System.Drawing.Point(0, 389)
        Me.StaStr1.Name = "StaStr1"
        Me.StaStr1.Size = New System.Drawing.Size(836, 25)
        Me.StaStr1.SizingGrip = False
        Me.StaStr1.TabIndex = 90
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(22, 20)
        Me.StatusLabel.Text = "　"
        '
        'BtnExe1
        '
        Me.BtnExe1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnExe1.ForeColor = System.Drawing.Color.Black
        Me.BtnExe1.Image = CType(resources.GetObject("BtnExe1.Image"), System.Drawing.Image)
        Me.BtnExe1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExe1.Location = New System.Drawing.Point(359, 12)
        Me.BtnExe1.Name = "BtnExe1"
        Me.BtnExe1.Size = New System.Drawing.Size(136, 40)
        Me.BtnExe1.TabIndex = 5
        Me.BtnExe1.Text = "数値変化実行"
        Me.BtnExe1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExe1.UseVisualStyleBackColor = True
        '
        'BtnStp1
        '
        Me.BtnStp1.Enabled = False
        Me.BtnStp1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnStp1.ForeColor = System.Drawing.Color.Black
        Me.BtnStp1.Image = CType(resources.GetObject("BtnStp1.Image"), System.Drawing.Image)
        Me.BtnStp1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStp1.Location = New System.Drawing.Point(501, 12)
        Me.BtnStp1.Name = "BtnStp1"
        Me.BtnStp1.Size = New System.Drawing.Size(136, 40)
        Me.BtnStp1.TabIndex = 6
        Me.BtnStp1.Text = "数値変化停止"
        Me.BtnStp1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnStp1.UseVisualStyleBackColor = True
        '
        'EditTimer
        '
        '
        'FontChooser
        '
        '
        'BtnRst0
        '
        Me.BtnRst0.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.BtnRst0.Image = CType(resources.GetObject("BtnRst0.Image"), System.Drawing.Image)
        Me.BtnRst0.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRst0.Location = New System.Drawing.Point(115, 339)
        Me.BtnRst0.Name = "BtnRst0"
        Me.BtnRst0.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnRst0.Size = New System.Drawing.Size(194, 39)
        Me.BtnRst0.TabIndex = 3
        Me.BtnRst0.Text = "文字＆数値データリセット"
        Me.BtnRst0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRst0.UseVisualStyleBackColor = True
        '
        'NumberTimerOne
        '
        '
        'NumberTimerTwo
        '
        '
        'BtnMov1
        '
        Me.BtnMov1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.BtnMov1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMov1.Location = New System.Drawing.Point(589, 350)
        Me.BtnMov1.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMov1.Name = "BtnMov1"
        Me.BtnMov1.Size = New System.Drawing.Size(114, 28)
        Me.BtnMov1.TabIndex = 91
        Me.BtnMov1.Text = "画面左上に移動"
        Me.BtnMov1.UseVisualStyleBackColor = True
        '
        'BtnMov2
        '
        Me.BtnMov2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!)
        Me.BtnMov2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnMov2.Location = New System.Drawing.Point(709, 350)
        Me.BtnMov2.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnMov2.Name = "BtnMov2"
        Me.BtnMov2.Size = New System.Drawing.Size(114, 28)
        Me.BtnMov2.TabIndex = 92
        Me.BtnMov2.Text = "画面中央に移動"
        Me.BtnMov2.UseVisualStyleBackColor = True
        '
        'NumberWatchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(836, 414)
        Me.Controls.Add(Me.BtnMov2)
        Me.Controls.Add(Me.BtnMov1)
        Me.Controls.Add(Me.BtnRst0)
        Me.Controls.Add(Me.BtnStp1)
        Me.Controls.Add(Me.BtnExe1)
        Me.Controls.Add(Me.StaStr1)
        Me.Controls.Add(Me.BtnClo1)
        Me.Controls.Add(Me.GrpNum2)
        Me.Controls.Add(Me.GrpNum1)
        Me.Controls.Add(Me.XssNum1)
        Me.Controls.Add(Me.XssStr1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NumberWatchForm"
        CType(Me.XssStr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssStr1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssNum1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssNum1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpNum1.ResumeLayout(False)
        Me.GrpNum2.ResumeLayout(False)
        Me.StaStr1.ResumeLayout(False)
        Me.StaStr1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents XssStr1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents XssStr1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents XssNum1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents XssNum1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GrpNum1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRst1 As System.Windows.Forms.Button
    Friend WithEvents BtnPls1 As System.Windows.Forms.Button
    Friend WithEvents LblCnt1 As System.Windows.Forms.Label
    Friend WithEvents LblTtl1 As System.Windows.Forms.Label
    Friend WithEvents LblNum1 As System.Windows.Forms.Label
    Friend WithEvents GrpNum2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnRst2 As System.Windows.Forms.Button
    Friend WithEvents BtnPls2 As System.Windows.Forms.Button
    Friend WithEvents LblCnt2 As System.Windows.Forms.Label
    Friend WithEvents LblTtl2 As System.Windows.Forms.Label
    Friend WithEvents LblNum2 As System.Windows.Forms.Label
    Friend WithEvents BtnClo1 As System.Windows.Forms.Button
    Friend WithEvents StaStr1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnExe1 As System.Windows.Forms.Button
    Friend WithEvents BtnStp1 As System.Windows.Forms.Button
    Friend WithEvents EditTimer As System.Windows.Forms.Timer
    Friend WithEvents FontChooser As System.Windows.Forms.FontDialog
    Friend WithEvents ColorChooser As System.Windows.Forms.ColorDialog
    Friend WithEvents BtnRst0 As System.Windows.Forms.Button
    Friend WithEvents NumberTimerOne As System.Windows.Forms.Timer
    Friend WithEvents NumberTimerTwo As System.Windows.Forms.Timer
    Friend WithEvents BtnMov1 As System.Windows.Forms.Button
    Friend WithEvents BtnMov2 As System.Windows.Forms.Button
End Class
