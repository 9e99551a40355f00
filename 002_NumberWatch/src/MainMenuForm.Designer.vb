<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenuForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenuForm))
        Me.BtnHlp1 = New System.Windows.Forms.Button()
        Me.StaStr1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MaintenanceTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StatusGroup = New System.Windows.Forms.GroupBox()
        Me.BtnStx1 = New System.Windows.Forms.Button()
        Me.BtnSpd1 = New System.Windows.Forms.Button()
        Me.CopyrightPicture = New System.Windows.Forms.PictureBox()
        Me.BtnVer1 = New System.Windows.Forms.Button()
        Me.BtnStt1 = New System.Windows.Forms.Button()
        Me.StatusFrameLabel = New System.Windows.Forms.Label()
        Me.PermitGroup = New System.Windows.Forms.GroupBox()
        Me.PermitNoteLabel = New System.Windows.Forms.Label()
        Me.PermitButton = New System.Windows.Forms.Button()
        Me.PcNameTextBox = New System.Windows.Forms.TextBox()
        Me.PermitPcLabel = New System.Windows.Forms.Label()
        Me.StartupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ManageGroup = New System.Windows.Forms.GroupBox()
        Me.BtnRes1 = New System.Windows.Forms.Button()
        Me.BtnBak1 = New System.Windows.Forms.Button()
        Me.BtnLix1 = New System.Windows.Forms.Button()
        Me.BtnInf1 = New System.Windows.Forms.Button()
        Me.ChangePasswordButton = New System.Windows.Forms.Button()
        Me.BtnRst1 = New System.Windows.Forms.Button()
        Me.BtnSet1 = New System.Windows.Forms.Button()
        Me.VersionInfoLabel = New System.Windows.Forms.Label()
        Me.BtnFol1 = New System.Windows.Forms.Button()
        Me.LblTtl1 = New System.Windows.Forms.Label()
        Me.BtnUpd1 = New System.Windows.Forms.Button()
        Me.BtnEnd1 = New System.Windows.Forms.Button()
        Me.PicTtl1 = New System.Windows.Forms.PictureBox()
        Me.MaintenanceLabel = New System.Windows.Forms.Label()
        Me.StaStr1.SuspendLayout()
        Me.StatusGroup.SuspendLayout()
        CType(Me.CopyrightPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PermitGroup.SuspendLayout()
        Me.ManageGroup.SuspendLayout()
        CType(Me.PicTtl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnHlp1
        '
        Me.BtnHlp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHlp1.AutoSize = True
        Me.BtnHlp1.Image = CType(resources.GetObject("BtnHlp1.Image"), System.Drawing.Image)
        Me.BtnHlp1.Location = New System.Drawing.Point(733, 4)
        Me.BtnHlp1.Name = "BtnHlp1"
        Me.BtnHlp1.Size = New System.Drawing.Size(40, 38)
        Me.BtnHlp1.TabIndex = 510
        Me.BtnHlp1.UseVisualStyleBackColor = True
        '
        'StaStr1
        '
        Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ToolStripStatusLabel1})
        Me.StaStr1.Location = New System.Drawing.Point(0, 557)
        Me.StaStr1.Name = "StaStr1"
        Me.StaStr1.Size = New System.Drawing.Size(784, 25)
        Me.StaStr1.SizingGrip = False
        Me.StaStr1.TabIndex = 502
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(22, 20)
        Me.StatusLabel.Text = "　"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 20)
        '
        'MaintenanceTimer
        '
        Me.MaintenanceTimer.Enabled = True
        Me.MaintenanceTimer.Interval = 30000
        '
        'StatusGroup
        '
        Me.StatusGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StatusGroup.Controls.Add(Me.BtnStx1)
        Me.StatusGroup.Controls.Add(Me.BtnSpd1)
        Me.StatusGroup.Controls.Add(Me.CopyrightPicture)
        Me.StatusGroup.Controls.Add(Me.BtnVer1)
        Me.StatusGroup.Controls.Add(Me.BtnStt1)
        Me.StatusGroup.Controls.Add(Me.StatusFrameLabel)
        Me.StatusGroup.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusGroup.ForeColor = System.Drawing.Color.White
        Me.StatusGroup.Location = New System.Drawing.Point(13, 114)
        Me.StatusGroup.Name = "StatusGroup"
        Me.StatusGroup.Size = New System.Drawing.Size(760, 104)
        Me.StatusGroup.TabIndex = 528
        Me.StatusGroup.TabStop = False
        Me.StatusGroup.Text = "製品稼働"
        '
        'BtnStx1
        '
        Me.BtnStx1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStx1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnStx1.ForeColor = System.Drawing.Color.DimGray
        Me.BtnStx1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStx1.Location = New System.Drawing.Point(674, 80)
        Me.BtnStx1.Name = "BtnStx1"
        Me.BtnStx1.Size = New System.Drawing.Size(80, 18)
        Me.BtnStx1.TabIndex = 6
        Me.BtnStx1.TabStop = False
        Me.BtnStx1.Text = "システムテスト"
        Me.BtnStx1.UseVisualStyleBackColor = True
        '
        'BtnSpd1
        '
        Me.BtnSpd1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSpd1.ForeColor = System.Drawing.Color.Black
        Me.BtnSpd1.Image = CType(resources.GetObject("BtnSpd1.Image"), System.Drawing.Image)
        Me.BtnSpd1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSpd1.Location = New System.Drawing.Point(476, 38)
        Me.BtnSpd1.Name = "BtnSpd1"
        Me.BtnSpd1.Size = New System.Drawing.Size(124, 40)
        Me.BtnSpd1.TabIndex = 5
        Me.BtnSpd1.Text = "通信速度確認"
        Me.BtnSpd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSpd1.UseVisualStyleBackColor = True
        '
        'CopyrightPicture
        '
        Me.CopyrightPicture.Image = CType(resources.GetObject("PicCop1.Image"), System.Drawing.Image)
        Me.CopyrightPicture.Location = New System.Drawing.Point(674, 17)
        Me.CopyrightPicture.Name = "CopyrightPicture"
        Me.CopyrightPicture.Size = New System.Drawing.Size(80, 40)
        Me.CopyrightPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CopyrightPicture.TabIndex = 528
        Me.CopyrightPicture.TabStop = False
        '
        'BtnVer1
        '
        Me.BtnVer1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnVer1.ForeColor = System.Drawing.Color.Black
        Me.BtnVer1.Image = CType(resources.GetObject("BtnVer1.Image"), System.Drawing.Image)
        Me.BtnVer1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnVer1.Location = New System.Drawing.Point(177, 38)
        Me.BtnVer1.Name = "BtnVer1"
        Me.BtnVer1.Size = New System.Drawing.Size(146, 40)
        Me.BtnVer1.TabIndex = 4
        Me.BtnVer1.Text = "バージョン情報"
        Me.BtnVer1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnVer1.UseVisualStyleBackColor = True
        '
        'BtnStt1
        '
        Me.BtnStt1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnStt1.ForeColor = System.Drawing.Color.Black
        Me.BtnStt1.Image = CType(resources.GetObject("BtnStt1.Image"), System.Drawing.Image)
        Me.BtnStt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStt1.Location = New System.Drawing.Point(22, 38)
        Me.BtnStt1.Name = "BtnStt1"
        Me.BtnStt1.Size = New System.Drawing.Size(122, 40)
        Me.BtnStt1.TabIndex = 3
        Me.BtnStt1.Text = "ソフト稼働"
        Me.BtnStt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnStt1.UseVisualStyleBackColor = True
        '
        'StatusFrameLabel
        '
        Me.StatusFrameLabel.BackColor = System.Drawing.Color.Orange
        Me.StatusFrameLabel.Location = New System.Drawing.Point(18, 34)
        Me.StatusFrameLabel.Name = "StatusFrameLabel"
        Me.StatusFrameLabel.Size = New System.Drawing.Size(130, 48)
        Me.StatusFrameLabel.TabIndex = 526
        '
        'PermitGroup
        '
        Me.PermitGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PermitGroup.Controls.Add(Me.PermitNoteLabel)
        Me.PermitGroup.Controls.Add(Me.PermitButton)
        Me.PermitGroup.Controls.Add(Me.PcNameTextBox)
        Me.PermitGroup.Controls.Add(Me.PermitPcLabel)
        Me.PermitGroup.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PermitGroup.ForeColor = System.Drawing.Color.White
        Me.PermitGroup.Location = New System.Drawing.Point(237, 240)
        Me.PermitGroup.Name = "PermitGroup"
        Me.PermitGroup.Size = New System.Drawing.Size(536, 116)
        Me.PermitGroup.TabIndex = 529
        Me.PermitGroup.TabStop = False
        Me.PermitGroup.Text = "使用許可（▼事前に使用許可の設定が必要です）"
        '
        'PermitNoteLabel
        '
        Me.PermitNoteLabel.BackColor = System.Drawing.Color.Maroon
        Me.PermitNoteLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PermitNoteLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PermitNoteLabel.ForeColor = System.Drawing.Color.White
        Me.PermitNoteLabel.Location = New System.Drawing.Point(125, 78)
        Me.PermitNoteLabel.Name = "PermitNoteLabel"
        Me.PermitNoteLabel.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.PermitNoteLabel.Size = New System.Drawing.Size(275, 24)
        Me.PermitNoteLabel.TabIndex = 105
        Me.PermitNoteLabel.Text = "製品インストール数分 使用許可できます。"
        Me.PermitNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PermitButton
        '
        Me.PermitButton.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PermitButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PermitButton.Image = CType(resources.GetObject("BtnXpm1.Image"), System.Drawing.Image)
        Me.PermitButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PermitButton.Location = New System.Drawing.Point(406, 62)
        Me.PermitButton.Name = "PermitButton"
        Me.PermitButton.Size = New System.Drawing.Size(110, 40)
        Me.PermitButton.TabIndex = 104
        Me.PermitButton.Text = "使用許可"
        Me.PermitButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PermitButton.UseVisualStyleBackColor = True
        '
        'PcNameTextBox
        '
        Me.PcNameTextBox.BackColor = System.Drawing.Color.LightGray
        Me.PcNameTextBox.Enabled = False
        Me.PcNameTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PcNameTextBox.Location = New System.Drawing.Point(125, 34)
        Me.PcNameTextBox.Name = "PcNameTextBox"
        Me.PcNameTextBox.ReadOnly = True
        Me.PcNameTextBox.Size = New System.Drawing.Size(391, 27)
        Me.PcNameTextBox.TabIndex = 103
        '
        'PermitPcLabel
        '
        Me.PermitPcLabel.BackColor = System.Drawing.Color.Black
        Me.PermitPcLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PermitPcLabel.ForeColor = System.Drawing.Color.White
        Me.PermitPcLabel.Location = New System.Drawing.Point(19, 34)
        Me.PermitPcLabel.Name = "PermitPcLabel"
        Me.PermitPcLabel.Size = New System.Drawing.Size(106, 27)
        Me.PermitPcLabel.TabIndex = 102
        Me.PermitPcLabel.Text = "使用許可PC"
        Me.PermitPcLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ManageGroup
        '
        Me.ManageGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ManageGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ManageGroup.Controls.Add(Me.BtnRes1)
        Me.ManageGroup.Controls.Add(Me.BtnBak1)
        Me.ManageGroup.Controls.Add(Me.BtnLix1)
        Me.ManageGroup.Controls.Add(Me.BtnInf1)
        Me.ManageGroup.Controls.Add(Me.ChangePasswordButton)
        Me.ManageGroup.Controls.Add(Me.BtnRst1)
        Me.ManageGroup.Controls.Add(Me.BtnSet1)
        Me.ManageGroup.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ManageGroup.ForeColor = System.Drawing.Color.White
        Me.ManageGroup.Location = New System.Drawing.Point(13, 379)
        Me.ManageGroup.Name = "ManageGroup"
        Me.ManageGroup.Size = New System.Drawing.Size(760, 157)
        Me.ManageGroup.TabIndex = 532
        Me.ManageGroup.TabStop = False
        Me.ManageGroup.Text = "管理"
        '
        'BtnRes1
        '
        Me.BtnRes1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRes1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.BtnRes1.Image = CType(resources.GetObject("BtnRes1.Image"), System.Drawing.Image)
        Me.BtnRes1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRes1.Location = New System.Drawing.Point(530, 90)
        Me.BtnRes1.Name = "BtnRes1"
        Me.BtnRes1.Size = New System.Drawing.Size(210, 40)
        Me.BtnRes1.TabIndex = 403
        Me.BtnRes1.Text = "弊社サーバーからリストア"
        Me.BtnRes1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRes1.UseVisualStyleBackColor = True
        '
        'BtnBak1
        '
        Me.BtnBak1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnBak1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.BtnBak1.Image = CType(resources.GetObject("BtnBak1.Image"), System.Drawing.Image)
        Me.BtnBak1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBak1.Location = New System.Drawing.Point(530, 37)
        Me.BtnBak1.Name = "BtnBak1"
        Me.BtnBak1.Size = New System.Drawing.Size(210, 40)
        Me.BtnBak1.TabIndex = 402
        Me.BtnBak1.Text = "弊社サーバーへバックアップ"
        Me.BtnBak1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBak1.UseVisualStyleBackColor = True
        '
        'BtnLix1
        '
        Me.BtnLix1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLix1.ForeColor = System.Drawing.Color.Gray
        Me.BtnLix1.Image = CType(resources.GetObject("BtnLix1.Image"), System.Drawing.Image)
        Me.BtnLix1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnLix1.Location = New System.Drawing.Point(300, 101)
        Me.BtnLix1.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnLix1.Name = "BtnLix1"
        Me.BtnLix1.Size = New System.Drawing.Size(117, 29)
        Me.BtnLix1.TabIndex = 312
        Me.BtnLix1.Text = "ライセンス削除"
        Me.BtnLix1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnLix1.UseVisualStyleBackColor = True
        '
        'BtnInf1
        '
        Me.BtnInf1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnInf1.ForeColor = System.Drawing.Color.Black
        Me.BtnInf1.Image = CType(resources.GetObject("BtnInf1.Image"), System.Drawing.Image)
        Me.BtnInf1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnInf1.Location = New System.Drawing.Point(154, 90)
        Me.BtnInf1.Name = "BtnInf1"
        Me.BtnInf1.Size = New System.Drawing.Size(135, 40)
        Me.BtnInf1.TabIndex = 311
        Me.BtnInf1.Text = "ライセンス情報"
        Me.BtnInf1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnInf1.UseVisualStyleBackColor = True
        '
        'ChangePasswordButton
        '
        Me.ChangePasswordButton.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChangePasswordButton.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.ChangePasswordButton.Image = CType(resources.GetObject("BtnPwd1.Image"), System.Drawing.Image)
        Me.ChangePasswordButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChangePasswordButton.Location = New System.Drawing.Point(300, 37)
        Me.ChangePasswordButton.Name = "ChangePasswordButton"
        Me.ChangePasswordButton.Size = New System.Drawing.Size(139, 40)
        Me.ChangePasswordButton.TabIndex = 310
        Me.ChangePasswordButton.Text = "パスワード変更"
        Me.ChangePasswordButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChangePasswordButton.UseVisualStyleBackColor = True
        '
        'BtnRst1
        '
        Me.BtnRst1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRst1.ForeColor = System.Drawing.Color.Black
        Me.BtnRst1.Image = CType(resources.GetObject("BtnRst1.Image"), System.Drawing.Image)
        Me.BtnRst1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRst1.Location = New System.Drawing.Point(154, 36)
        Me.BtnRst1.Name = "BtnRst1"
        Me.BtnRst1.Size = New System.Drawing.Size(110, 40)
        Me.BtnRst1.TabIndex = 309
        Me.BtnRst1.Text = "環境リセット"
        Me.BtnRst1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRst1.UseVisualStyleBackColor = True
        '
        'BtnSet1
        '
        Me.BtnSet1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSet1.ForeColor = System.Drawing.Color.Black
        Me.BtnSet1.Image = CType(resources.GetObject("BtnSet1.Image"), System.Drawing.Image)
        Me.BtnSet1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSet1.Location = New System.Drawing.Point(36, 36)
        Me.BtnSet1.Name = "BtnSet1"
        Me.BtnSet1.Size = New System.Drawing.Size(81, 40)
        Me.BtnSet1.TabIndex = 307
        Me.BtnSet1.Text = "設定"
        Me.BtnSet1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSet1.UseVisualStyleBackColor = True
        '
        'VersionInfoLabel
        '
        Me.VersionInfoLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.VersionInfoLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VersionInfoLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VersionInfoLabel.ForeColor = System.Drawing.Color.Honeydew
        Me.VersionInfoLabel.Location = New System.Drawing.Point(489, 8)
        Me.VersionInfoLabel.Name = "VersionInfoLabel"
        Me.VersionInfoLabel.Size = New System.Drawing.Size(237, 21)
        Me.VersionInfoLabel.TabIndex = 538
        Me.VersionInfoLabel.Text = "詳細バージョン番号：1.0.0.00★"
        Me.VersionInfoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnFol1
        '
        Me.BtnFol1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnFol1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.BtnFol1.Image = CType(resources.GetObject("BtnFol1.Image"), System.Drawing.Image)
        Me.BtnFol1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFol1.Location = New System.Drawing.Point(620, 50)
        Me.BtnFol1.Name = "BtnFol1"
        Me.BtnFol1.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.BtnFol1.Size = New System.Drawing.Size(106, 21)
        Me.BtnFol1.TabIndex = 541
        Me.BtnFol1.Text = "ソフトフォルダー"
        Me.BtnFol1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnFol1.UseVisualStyleBackColor = True
        '
        'LblTtl1
        '
        Me.LblTtl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblTtl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTtl1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTtl1.ForeColor = System.Drawing.Color.Honeydew
        Me.LblTtl1.Location = New System.Drawing.Point(13, 8)
        Me.LblTtl1.Name = "LblTtl1"
        Me.LblTtl1.Size = New System.Drawing.Size(470, 21)
        Me.LblTtl1.TabIndex = 537
        Me.LblTtl1.Text = "数値を見張り、数値を判断するユーティリティソフト★"
        Me.LblTtl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnUpd1
        '
        Me.BtnUpd1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnUpd1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.BtnUpd1.Image = CType(resources.GetObject("BtnUpd1.Image"), System.Drawing.Image)
        Me.BtnUpd1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnUpd1.Location = New System.Drawing.Point(620, 72)
        Me.BtnUpd1.Name = "BtnUpd1"
        Me.BtnUpd1.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.BtnUpd1.Size = New System.Drawing.Size(106, 21)
        Me.BtnUpd1.TabIndex = 542
        Me.BtnUpd1.Text = "ソフト強制更新"
        Me.BtnUpd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnUpd1.UseVisualStyleBackColor = True
        '
        'BtnEnd1
        '
        Me.BtnEnd1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnEnd1.ForeColor = System.Drawing.Color.Black
        Me.BtnEnd1.Image = CType(resources.GetObject("BtnEnd1.Image"), System.Drawing.Image)
        Me.BtnEnd1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEnd1.Location = New System.Drawing.Point(489, 52)
        Me.BtnEnd1.Name = "BtnEnd1"
        Me.BtnEnd1.Size = New System.Drawing.Size(121, 40)
        Me.BtnEnd1.TabIndex = 540
        Me.BtnEnd1.Text = "ソフト終了"
        Me.BtnEnd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEnd1.UseVisualStyleBackColor = True
        '
        'PicTtl1
        '
        Me.PicTtl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicTtl1.Image = CType(resources.GetObject("PicTtl1.Image"), System.Drawing.Image)
        Me.PicTtl1.Location = New System.Drawing.Point(13, 31)
        Me.PicTtl1.Name = "PicTtl1"
        Me.PicTtl1.Size = New System.Drawing.Size(470, 62)
        Me.PicTtl1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicTtl1.TabIndex = 543
        Me.PicTtl1.TabStop = False
        '
        'MaintenanceLabel
        '
        Me.MaintenanceLabel.BackColor = System.Drawing.Color.Red
        Me.MaintenanceLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.MaintenanceLabel.Location = New System.Drawing.Point(489, 31)
        Me.MaintenanceLabel.Name = "MaintenanceLabel"
        Me.MaintenanceLabel.Padding = New System.Windows.Forms.Padding(2)
        Me.MaintenanceLabel.Size = New System.Drawing.Size(237, 19)
        Me.MaintenanceLabel.TabIndex = 544
        Me.MaintenanceLabel.Text = "弊社サーバーメンテ中"
        Me.MaintenanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MaintenanceLabel.Visible = False
        '
        'MainMenuForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 582)
        Me.Controls.Add(Me.MaintenanceLabel)
        Me.Controls.Add(Me.VersionInfoLabel)
        Me.Controls.Add(Me.BtnFol1)
        Me.Controls.Add(Me.LblTtl1)
        Me.Controls.Add(Me.BtnUpd1)
        Me.Controls.Add(Me.BtnEnd1)
        Me.Controls.Add(Me.PicTtl1)
        Me.Controls.Add(Me.ManageGroup)
        Me.Controls.Add(Me.PermitGroup)
        Me.Controls.Add(Me.StatusGroup)
        Me.Controls.Add(Me.BtnHlp1)
        Me.Controls.Add(Me.StaStr1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainMenuForm"
        Me.StaStr1.ResumeLayout(False)
        Me.StaStr1.PerformLayout()
        Me.StatusGroup.ResumeLayout(False)
        CType(Me.CopyrightPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PermitGroup.ResumeLayout(False)
        Me.PermitGroup.PerformLayout()
        Me.ManageGroup.ResumeLayout(False)
        CType(Me.PicTtl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnHlp1 As System.Windows.Forms.Button
    Friend WithEvents StaStr1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MaintenanceTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusGroup As System.Windows.Forms.GroupBox
    Friend WithEvents BtnStt1 As System.Windows.Forms.Button
    Friend WithEvents PermitGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PermitNoteLabel As System.Windows.Forms.Label
    Friend WithEvents PermitButton As System.Windows.Forms.Button
    Friend WithEvents PcNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PermitPcLabel As System.Windows.Forms.Label
    Friend WithEvents StartupTimer As System.Windows.Forms.Timer
    Friend WithEvents StatusFrameLabel As System.Windows.Forms.Label
    Friend WithEvents BtnVer1 As System.Windows.Forms.Button
    Friend WithEvents ManageGroup As System.Windows.Forms.GroupBox
    Friend WithEvents VersionInfoLabel As System.Windows.Forms.Label
    Friend WithEvents BtnFol1 As System.Windows.Forms.Button
    Friend WithEvents LblTtl1 As System.Windows.Forms.Label
    Friend WithEvents BtnUpd1 As System.Windows.Forms.Button
    Friend WithEvents BtnEnd1 As System.Windows.Forms.Button
    Friend WithEvents PicTtl1 As System.Windows.Forms.PictureBox
    Friend WithEvents CopyrightPicture As System.Windows.Forms.PictureBox
    Friend WithEvents BtnLix1 As System.Windows.Forms.Button
    Friend WithEvents BtnInf1 As System.Windows.Forms.Button
    Friend WithEvents ChangePasswordButton As System.Windows.Forms.Button
    Friend WithEvents BtnRst1 As System.Windows.Forms.Button
    Friend WithEvents BtnSet1 As System.Windows.Forms.Button
    Friend WithEvents MaintenanceLabel As System.Windows.Forms.Label
    Friend WithEvents BtnSpd1 As System.Windows.Forms.Button
    Friend WithEvents BtnRes1 As System.Windows.Forms.Button
    Friend WithEvents BtnBak1 As System.Windows.Forms.Button
    Friend WithEvents BtnStx1 As System.Windows.Forms.Button
End Class
