<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.PnlTop1 = New System.Windows.Forms.Panel()
        Me.RunButton = New System.Windows.Forms.Button()
        Me.RunLabel = New System.Windows.Forms.Label()
        Me.BtnNum1 = New System.Windows.Forms.Button()
        Me.BtnSet1 = New System.Windows.Forms.Button()
        Me.MouseModeButton = New System.Windows.Forms.Button()
        Me.MouseModeLabel = New System.Windows.Forms.Label()
        Me.NumberFrameButton = New System.Windows.Forms.Button()
        Me.NumberFrameLabel = New System.Windows.Forms.Label()
        Me.BtnHlp1 = New System.Windows.Forms.Button()
        Me.MaintenanceLabel = New System.Windows.Forms.Label()
        Me.BackgroundLabel = New System.Windows.Forms.Label()
        Me.StaStr1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MaintenanceTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FreeVersionPanel = New System.Windows.Forms.Panel()
        Me.TodayCountLabel = New System.Windows.Forms.Label()
        Me.LblBuy1 = New System.Windows.Forms.Label()
        Me.BtnBuy1 = New System.Windows.Forms.Button()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.FreeVersionLabel = New System.Windows.Forms.Label()
        Me.FreeVersionPicture = New System.Windows.Forms.PictureBox()
        Me.OcrTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PnlDev1 = New System.Windows.Forms.Panel()
        Me.BtnEnd1 = New System.Windows.Forms.Button()
        Me.BtnHow1 = New System.Windows.Forms.Button()
        Me.LblCnt1 = New System.Windows.Forms.Label()
        Me.ControlLabel = New System.Windows.Forms.Label()
        Me.OfflinePicture = New System.Windows.Forms.PictureBox()
        Me.PnlTop1.SuspendLayout()
        Me.StaStr1.SuspendLayout()
        Me.FreeVersionPanel.SuspendLayout()
        CType(Me.FreeVersionPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDev1.SuspendLayout()
        CType(Me.OfflinePicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlTop1
        '
        Me.PnlTop1.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.PnlTop1.Controls.Add(Me.OfflinePicture)
        Me.PnlTop1.Controls.Add(Me.RunButton)
        Me.PnlTop1.Controls.Add(Me.RunLabel)
        Me.PnlTop1.Controls.Add(Me.BtnNum1)
        Me.PnlTop1.Controls.Add(Me.BtnSet1)
        Me.PnlTop1.Controls.Add(Me.MouseModeButton)
        Me.PnlTop1.Controls.Add(Me.MouseModeLabel)
        Me.PnlTop1.Controls.Add(Me.NumberFrameButton)
        Me.PnlTop1.Controls.Add(Me.NumberFrameLabel)
        Me.PnlTop1.Controls.Add(Me.BtnHlp1)
        Me.PnlTop1.Controls.Add(Me.MaintenanceLabel)
        Me.PnlTop1.Controls.Add(Me.BackgroundLabel)
        Me.PnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop1.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop1.Name = "PnlTop1"
        Me.PnlTop1.Size = New System.Drawing.Size(524, 66)
        Me.PnlTop1.TabIndex = 8
        '
        'RunButton
        '
        Me.RunButton.Image = CType(resources.GetObject("BtnAax1.Image"), System.Drawing.Image)
        Me.RunButton.Location = New System.Drawing.Point(128, 22)
        Me.RunButton.Name = "RunButton"
        Me.RunButton.Size = New System.Drawing.Size(54, 40)
        Me.RunButton.TabIndex = 6
        Me.RunButton.TabStop = False
        Me.RunButton.UseVisualStyleBackColor = True
        '
        'RunLabel
        '
        Me.RunLabel.BackColor = System.Drawing.Color.RosyBrown
        Me.RunLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RunLabel.Location = New System.Drawing.Point(128, 4)
        Me.RunLabel.Name = "RunLabel"
        Me.RunLabel.Size = New System.Drawing.Size(54, 18)
        Me.RunLabel.TabIndex = 5
        Me.RunLabel.Text = "実行"
        Me.RunLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnNum1.ForeColor = System.Drawing.Color.Black
        Me.BtnNum1.Image = CType(resources.GetObject("BtnNum1.Image"), System.Drawing.Image)
        Me.BtnNum1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNum1.Location = New System.Drawing.Point(217, 23)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(146, 40)
        Me.BtnNum1.TabIndex = 11
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Text = "数値変化ツール"
        Me.BtnNum1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNum1.UseVisualStyleBackColor = True
        '
        'BtnSet1
        '
        Me.BtnSet1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSet1.ForeColor = System.Drawing.Color.Black
        Me.BtnSet1.Image = CType(resources.GetObject("BtnSet1.Image"), System.Drawing.Image)
        Me.BtnSet1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSet1.Location = New System.Drawing.Point(374, 23)
        Me.BtnSet1.Name = "BtnSet1"
        Me.BtnSet1.Size = New System.Drawing.Size(81, 40)
        Me.BtnSet1.TabIndex = 12
        Me.BtnSet1.TabStop = False
        Me.BtnSet1.Text = "設定"
        Me.BtnSet1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSet1.UseVisualStyleBackColor = True
        '
        'MouseModeButton
        '
        Me.MouseModeButton.Image = CType(resources.GetObject("BtnAam1.Image"), System.Drawing.Image)
        Me.MouseModeButton.Location = New System.Drawing.Point(68, 22)
        Me.MouseModeButton.Name = "MouseModeButton"
        Me.MouseModeButton.Size = New System.Drawing.Size(54, 40)
        Me.MouseModeButton.TabIndex = 4
        Me.MouseModeButton.TabStop = False
        Me.MouseModeButton.UseVisualStyleBackColor = True
        '
        'MouseModeLabel
        '
        Me.MouseModeLabel.BackColor = System.Drawing.Color.RosyBrown
        Me.MouseModeLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MouseModeLabel.Location = New System.Drawing.Point(68, 4)
        Me.MouseModeLabel.Name = "MouseModeLabel"
        Me.MouseModeLabel.Size = New System.Drawing.Size(54, 18)
        Me.MouseModeLabel.TabIndex = 3
        Me.MouseModeLabel.Text = "マウス"
        Me.MouseModeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumberFrameButton
        '
        Me.NumberFrameButton.Image = CType(resources.GetObject("BtnAaf1.Image"), System.Drawing.Image)
        Me.NumberFrameButton.Location = New System.Drawing.Point(8, 22)
        Me.NumberFrameButton.Name = "NumberFrameButton"
        Me.NumberFrameButton.Size = New System.Drawing.Size(54, 40)
        Me.NumberFrameButton.TabIndex = 2
        Me.NumberFrameButton.TabStop = False
        Me.NumberFrameButton.UseVisualStyleBackColor = True
        '
        'NumberFrameLabel
        '
        Me.NumberFrameLabel.BackColor = System.Drawing.Color.RosyBrown
        Me.NumberFrameLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumberFrameLabel.Location = New System.Drawing.Point(8, 4)
        Me.NumberFrameLabel.Name = "NumberFrameLabel"
        Me.NumberFrameLabel.Size = New System.Drawing.Size(54, 18)
        Me.NumberFrameLabel.TabIndex = 1
        Me.NumberFrameLabel.Text = "数値枠"
        Me.NumberFrameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnHlp1
        '
        Me.BtnHlp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHlp1.AutoSize = True
        Me.BtnHlp1.Image = CType(resources.GetObject("BtnHlp1.Image"), System.Drawing.Image)
        Me.BtnHlp1.Location = New System.Drawing.Point(473, 3)
        Me.BtnHlp1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnHlp1.Name = "BtnHlp1"
        Me.BtnHlp1.Size = New System.Drawing.Size(47, 41)
        Me.BtnHlp1.TabIndex = 21
        Me.BtnHlp1.TabStop = False
        Me.BtnHlp1.UseVisualStyleBackColor = True
        '
        'MaintenanceLabel
        '
        Me.MaintenanceLabel.BackColor = System.Drawing.Color.Red
        Me.MaintenanceLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.MaintenanceLabel.Location = New System.Drawing.Point(321, 1)
        Me.MaintenanceLabel.Name = "MaintenanceLabel"
        Me.MaintenanceLabel.Padding = New System.Windows.Forms.Padding(2)
        Me.MaintenanceLabel.Size = New System.Drawing.Size(134, 20)
        Me.MaintenanceLabel.TabIndex = 20
        Me.MaintenanceLabel.Text = "弊社サーバーメンテ中"
        Me.MaintenanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MaintenanceLabel.Visible = False
        '
        'BackgroundLabel
        '
        Me.BackgroundLabel.BackColor = System.Drawing.Color.Sienna
        Me.BackgroundLabel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundLabel.Name = "BackgroundLabel"
        Me.BackgroundLabel.Size = New System.Drawing.Size(188, 66)
        Me.BackgroundLabel.TabIndex = 334
        '
        'StaStr1
        '
        Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StaStr1.Location = New System.Drawing.Point(0, 560)
        Me.StaStr1.Name = "StaStr1"
        Me.StaStr1.Size = New System.Drawing.Size(524, 25)
        Me.StaStr1.SizingGrip = False
        Me.StaStr1.TabIndex = 10
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(22, 20)
        Me.StatusLabel.Text = "　"
        '
        'MaintenanceTimer
        '
        Me.MaintenanceTimer.Enabled = True
        Me.MaintenanceTimer.Interval = 60000
        '
        'FreeVersionPanel
        '
        Me.FreeVersionPanel.BackColor = System.Drawing.Color.SaddleBrown
        Me.FreeVersionPanel.Controls.Add(Me.TodayCountLabel)
        Me.FreeVersionPanel.Controls.Add(Me.LblBuy1)
        Me.FreeVersionPanel.Controls.Add(Me.BtnBuy1)
        Me.FreeVersionPanel.Controls.Add(Me.TimeLabel)
        Me.FreeVersionPanel.Controls.Add(Me.FreeVersionLabel)
        Me.FreeVersionPanel.Controls.Add(Me.FreeVersionPicture)
        Me.FreeVersionPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FreeVersionPanel.Location = New System.Drawing.Point(0, 492)
        Me.FreeVersionPanel.Name = "FreeVersionPanel"
        Me.FreeVersionPanel.Size = New System.Drawing.Size(524, 68)
        Me.FreeVersionPanel.TabIndex = 12
        '
        'TodayCountLabel
        '
        Me.TodayCountLabel.BackColor = System.Drawing.Color.Peru
        Me.TodayCountLabel.Location = New System.Drawing.Point(387, 6)
        Me.TodayCountLabel.Name = "TodayCountLabel"
        Me.TodayCountLabel.Size = New System.Drawing.Size(64, 24)
        Me.TodayCountLabel.TabIndex = 339
        Me.TodayCountLabel.Text = "本日 n/n"
        Me.TodayCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBuy1
        '
        Me.LblBuy1.BackColor = System.Drawing.Color.Peru
        Me.LblBuy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBuy1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblBuy1.Location = New System.Drawing.Point(293, 36)
        Me.LblBuy1.Name = "LblBuy1"
        Me.LblBuy1.Size = New System.Drawing.Size(223, 27)
        Me.LblBuy1.TabIndex = 338
        Me.LblBuy1.Text = "有料版は、使用制限がありません。"
        Me.LblBuy1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnBuy1
        '
        Me.BtnBuy1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnBuy1.ForeColor = System.Drawing.Color.Black
        Me.BtnBuy1.Image = CType(resources.GetObject("BtnBuy1.Image"), System.Drawing.Image)
        Me.BtnBuy1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBuy1.Location = New System.Drawing.Point(186, 35)
        Me.BtnBuy1.Name = "BtnBuy1"
        Me.BtnBuy1.Size = New System.Drawing.Size(101, 27)
        Me.BtnBuy1.TabIndex = 337
        Me.BtnBuy1.Text = "有料版購入"
        Me.BtnBuy1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuy1.UseVisualStyleBackColor = True
        '
        'TimeLabel
        '
        Me.TimeLabel.BackColor = System.Drawing.Color.Black
        Me.TimeLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TimeLabel.ForeColor = System.Drawing.Color.OldLace
        Me.TimeLabel.Location = New System.Drawing.Point(8, 36)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.Size = New System.Drawing.Size(172, 27)
        Me.TimeLabel.TabIndex = 336
        Me.TimeLabel.Text = "使用時間：あと ???? 秒"
        Me.TimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FreeVersionLabel
        '
        Me.FreeVersionLabel.BackColor = System.Drawing.Color.Peru
        Me.FreeVersionLabel.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FreeVersionLabel.Location = New System.Drawing.Point(8, 6)
        Me.FreeVersionLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.FreeVersionLabel.Name = "FreeVersionLabel"
        Me.FreeVersionLabel.Size = New System.Drawing.Size(373, 24)
        Me.FreeVersionLabel.TabIndex = 335
        Me.FreeVersionLabel.Text = "無料版は、一日★回で、実行後 ★秒の使用制限があります。"
        Me.FreeVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FreeVersionPicture
        '
        Me.FreeVersionPicture.Image = CType(resources.GetObject("PicFre1.Image"), System.Drawing.Image)
        Me.FreeVersionPicture.Location = New System.Drawing.Point(456, 6)
        Me.FreeVersionPicture.Name = "FreeVersionPicture"
        Me.FreeVersionPicture.Size = New System.Drawing.Size(60, 24)
        Me.FreeVersionPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FreeVersionPicture.TabIndex = 334
        Me.FreeVersionPicture.TabStop = False
        '
        'OcrTimer
        '
        '
        'PnlDev1
        '
        Me.PnlDev1.BackColor = System.Drawing.Color.DimGray
        Me.PnlDev1.Controls.Add(Me.BtnEnd1)
        Me.PnlDev1.Controls.Add(Me.BtnHow1)
        Me.PnlDev1.Controls.Add(Me.LblCnt1)
        Me.PnlDev1.Controls.Add(Me.ControlLabel)
        Me.PnlDev1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlDev1.Location = New System.Drawing.Point(456, 66)
        Me.PnlDev1.Name = "PnlDev1"
        Me.PnlDev1.Size = New System.Drawing.Size(68, 426)
        Me.PnlDev1.TabIndex = 14
        Me.PnlDev1.Visible = False
        '
        'BtnEnd1
        '
        Me.BtnEnd1.Location = New System.Drawing.Point(9, 94)
        Me.BtnEnd1.Name = "BtnEnd1"
        Me.BtnEnd1.Size = New System.Drawing.Size(51, 28)
        Me.BtnEnd1.TabIndex = 3
        Me.BtnEnd1.Text = "終了"
        Me.BtnEnd1.UseVisualStyleBackColor = True
        '
        'BtnHow1
        '
        Me.BtnHow1.Location = New System.Drawing.Point(9, 64)
        Me.BtnHow1.Name = "BtnHow1"
        Me.BtnHow1.Size = New System.Drawing.Size(51, 28)
        Me.BtnHow1.TabIndex = 2
        Me.BtnHow1.Text = "確認"
        Me.BtnHow1.UseVisualStyleBackColor = True
        '
        'LblCnt1
        '
        Me.LblCnt1.BackColor = System.Drawing.Color.RosyBrown
        Me.LblCnt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCnt1.Location = New System.Drawing.Point(3, 30)
        Me.LblCnt1.Name = "LblCnt1"
        Me.LblCnt1.Size = New System.Drawing.Size(62, 27)
        Me.LblCnt1.TabIndex = 1
        Me.LblCnt1.Text = "カウンター"
        Me.LblCnt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ControlLabel
        '
        Me.ControlLabel.BackColor = System.Drawing.Color.RosyBrown
        Me.ControlLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ControlLabel.Location = New System.Drawing.Point(3, 3)
        Me.ControlLabel.Name = "ControlLabel"
        Me.ControlLabel.Size = New System.Drawing.Size(62, 27)
        Me.ControlLabel.TabIndex = 0
        Me.ControlLabel.Text = "制御"
        Me.ControlLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OfflinePicture
        '
        Me.OfflinePicture.Image = CType(resources.GetObject("PicOlf1.Image"), System.Drawing.Image)
        Me.OfflinePicture.Location = New System.Drawing.Point(465, 44)
        Me.OfflinePicture.Name = "OfflinePicture"
        Me.OfflinePicture.Size = New System.Drawing.Size(56, 20)
        Me.OfflinePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.OfflinePicture.TabIndex = 335
        Me.OfflinePicture.TabStop = False
        Me.OfflinePicture.Visible = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 585)
        Me.Controls.Add(Me.PnlDev1)
        Me.Controls.Add(Me.FreeVersionPanel)
        Me.Controls.Add(Me.StaStr1)
        Me.Controls.Add(Me.PnlTop1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.PnlTop1.ResumeLayout(False)
        Me.PnlTop1.PerformLayout()
        Me.StaStr1.ResumeLayout(False)
        Me.StaStr1.PerformLayout()
        Me.FreeVersionPanel.ResumeLayout(False)
        Me.FreeVersionPanel.PerformLayout()
        CType(Me.FreeVersionPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDev1.ResumeLayout(False)
        CType(Me.OfflinePicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlTop1 As System.Windows.Forms.Panel
    Friend WithEvents StaStr1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MaintenanceLabel As Label
    Friend WithEvents MaintenanceTimer As Timer
    Friend WithEvents BtnHlp1 As Button
    Friend WithEvents MouseModeButton As Button
    Friend WithEvents MouseModeLabel As Label
    Friend WithEvents NumberFrameButton As Button
    Friend WithEvents NumberFrameLabel As Label
    Friend WithEvents BackgroundLabel As Label
    Friend WithEvents FreeVersionPanel As Panel
    Friend WithEvents FreeVersionLabel As Label
    Friend WithEvents FreeVersionPicture As PictureBox
    Friend WithEvents LblBuy1 As Label
    Friend WithEvents BtnBuy1 As Button
    Friend WithEvents TimeLabel As Label
    Friend WithEvents BtnSet1 As Button
    Friend WithEvents BtnNum1 As Button
    Friend WithEvents OcrTimer As Timer
    Friend WithEvents PnlDev1 As Panel
    Friend WithEvents ControlLabel As Label
    Friend WithEvents LblCnt1 As Label
    Friend WithEvents BtnEnd1 As Button
    Friend WithEvents BtnHow1 As Button
    Friend WithEvents RunButton As Button
    Friend WithEvents RunLabel As Label
    Friend WithEvents TodayCountLabel As Label
    Friend WithEvents OfflinePicture As PictureBox
End Class
