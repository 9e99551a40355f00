<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InitialConnectionForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InitialConnectionForm))
        Me.MaintenanceNoticeLabel = New System.Windows.Forms.Label()
        Me.BtnFol1 = New System.Windows.Forms.Button()
        Me.LblTtl1 = New System.Windows.Forms.Label()
        Me.BtnUpd1 = New System.Windows.Forms.Button()
        Me.BtnHlp1 = New System.Windows.Forms.Button()
        Me.BtnSitW = New System.Windows.Forms.Button()
        Me.BtnSitS = New System.Windows.Forms.Button()
        Me.BtnEnd1 = New System.Windows.Forms.Button()
        Me.PicTtl1 = New System.Windows.Forms.PictureBox()
        Me.TxtInf1 = New System.Windows.Forms.TextBox()
        Me.InfoHeadingLabel = New System.Windows.Forms.Label()
        Me.CopyrightPicture = New System.Windows.Forms.PictureBox()
        Me.BtnSitZ = New System.Windows.Forms.Button()
        Me.LblSec1 = New System.Windows.Forms.Label()
        Me.StaStr1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GrpApp1 = New System.Windows.Forms.GroupBox()
        Me.CloudBackupLabel = New System.Windows.Forms.Label()
        Me.BtnSitL = New System.Windows.Forms.Button()
        Me.LblApp1 = New System.Windows.Forms.Label()
        Me.CloudConnectGroup = New System.Windows.Forms.GroupBox()
        Me.BtnStx1 = New System.Windows.Forms.Button()
        Me.BtnAtt1 = New System.Windows.Forms.Button()
        Me.AccentFrameLabel = New System.Windows.Forms.Label()
        Me.OfflineNoteLabel = New System.Windows.Forms.Label()
        Me.RememberPasswordCheckBox = New System.Windows.Forms.CheckBox()
        Me.BtnOfl1 = New System.Windows.Forms.Button()
        Me.CustomerNumberTextBox = New System.Windows.Forms.TextBox()
        Me.CustomerNumberLabel = New System.Windows.Forms.Label()
        Me.HighlightLabel = New System.Windows.Forms.Label()
        Me.FrameLabel = New System.Windows.Forms.Label()
        Me.StartupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MaintenanceTimer = New System.Windows.Forms.Timer(Me.components)
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.LblNew1 = New System.Windows.Forms.Label()
        Me.BtnSitQ = New System.Windows.Forms.Button()
        CType(Me.PicTtl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CopyrightPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StaStr1.SuspendLayout()
        Me.GrpApp1.SuspendLayout()
        Me.CloudConnectGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'MaintenanceNoticeLabel
        '
        Me.MaintenanceNoticeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MaintenanceNoticeLabel.BackColor = System.Drawing.Color.Red
        Me.MaintenanceNoticeLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.MaintenanceNoticeLabel.Location = New System.Drawing.Point(489, 31)
        Me.MaintenanceNoticeLabel.Name = "MaintenanceNoticeLabel"
        Me.MaintenanceNoticeLabel.Padding = New System.Windows.Forms.Padding(2)
        Me.MaintenanceNoticeLabel.Size = New System.Drawing.Size(237, 19)
        Me.MaintenanceNoticeLabel.TabIndex = 3
        Me.MaintenanceNoticeLabel.Text = "弊社サーバーメンテ中"
        Me.MaintenanceNoticeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MaintenanceNoticeLabel.Visible = False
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
        Me.BtnFol1.TabIndex = 5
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
        Me.LblTtl1.TabIndex = 1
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
        Me.BtnUpd1.TabIndex = 6
        Me.BtnUpd1.Text = "ソフト強制更新"
        Me.BtnUpd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnUpd1.UseVisualStyleBackColor = True
        '
        'BtnHlp1
        '
        Me.BtnHlp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnHlp1.AutoSize = True
        Me.BtnHlp1.Image = CType(resources.GetObject("BtnHlp1.Image"), System.Drawing.Image)
        Me.BtnHlp1.Location = New System.Drawing.Point(733, 4)
        Me.BtnHlp1.Name = "BtnHlp1"
        Me.BtnHlp1.Size = New System.Drawing.Size(40, 38)
        Me.BtnHlp1.TabIndex = 7
        Me.BtnHlp1.UseVisualStyleBackColor = True
        '
        'BtnSitW
        '
        Me.BtnSitW.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSitW.Image = CType(resources.GetObject("BtnSitW.Image"), System.Drawing.Image)
        Me.BtnSitW.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitW.Location = New System.Drawing.Point(586, 341)
        Me.BtnSitW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSitW.Name = "BtnSitW"
        Me.BtnSitW.Size = New System.Drawing.Size(180, 36)
        Me.BtnSitW.TabIndex = 43
        Me.BtnSitW.Text = "エグザンプル社サイト"
        Me.BtnSitW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitW.UseVisualStyleBackColor = True
        '
        'BtnSitS
        '
        Me.BtnSitS.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSitS.ForeColor = System.Drawing.Color.Black
        Me.BtnSitS.Image = CType(resources.GetObject("BtnSitS.Image"), System.Drawing.Image)
        Me.BtnSitS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitS.Location = New System.Drawing.Point(590, 302)
        Me.BtnSitS.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSitS.Name = "BtnSitS"
        Me.BtnSitS.Size = New System.Drawing.Size(176, 36)
        Me.BtnSitS.TabIndex = 42
        Me.BtnSitS.Text = "『数値見張り番』サイト"
        Me.BtnSitS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitS.UseVisualStyleBackColor = True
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
        Me.BtnEnd1.TabIndex = 4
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
        Me.PicTtl1.TabIndex = 515
        Me.PicTtl1.TabStop = False
        '
        'TxtInf1
        '
        Me.TxtInf1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtInf1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.TxtInf1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtInf1.ForeColor = System.Drawing.Color.White
        Me.TxtInf1.Location = New System.Drawing.Point(13, 443)
        Me.TxtInf1.Multiline = True
        Me.TxtInf1.Name = "TxtInf1"
        Me.TxtInf1.ReadOnly = True
        Me.TxtInf1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtInf1.Size = New System.Drawing.Size(759, 140)
        Me.TxtInf1.TabIndex = 53
        Me.TxtInf1.TabStop = False
        '
        'InfoHeadingLabel
        '
        Me.InfoHeadingLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InfoHeadingLabel.BackColor = System.Drawing.Color.Transparent
        Me.InfoHeadingLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.InfoHeadingLabel.ForeColor = System.Drawing.Color.Black
        Me.InfoHeadingLabel.Location = New System.Drawing.Point(9, 416)
        Me.InfoHeadingLabel.Name = "InfoHeadingLabel"
        Me.InfoHeadingLabel.Size = New System.Drawing.Size(196, 24)
        Me.InfoHeadingLabel.TabIndex = 52
        Me.InfoHeadingLabel.Text = "▼『数値見張り番』最新情報"
        Me.InfoHeadingLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CopyrightPicture
        '
        Me.CopyrightPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CopyrightPicture.Image = CType(resources.GetObject("PicCop1.Image"), System.Drawing.Image)
        Me.CopyrightPicture.Location = New System.Drawing.Point(691, 397)
        Me.CopyrightPicture.Name = "CopyrightPicture"
        Me.CopyrightPicture.Size = New System.Drawing.Size(80, 40)
        Me.CopyrightPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CopyrightPicture.TabIndex = 513
        Me.CopyrightPicture.TabStop = False
        '
        'BtnSitZ
        '
        Me.BtnSitZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSitZ.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSitZ.Image = CType(resources.GetObject("BtnSitZ.Image"), System.Drawing.Image)
        Me.BtnSitZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitZ.Location = New System.Drawing.Point(292, 402)
        Me.BtnSitZ.Name = "BtnSitZ"
        Me.BtnSitZ.Size = New System.Drawing.Size(193, 32)
        Me.BtnSitZ.TabIndex = 61
        Me.BtnSitZ.Text = "セキュリティ対策は こちら"
        Me.BtnSitZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitZ.UseVisualStyleBackColor = True
        '
        'LblSec1
        '
        Me.LblSec1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblSec1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblSec1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblSec1.ForeColor = System.Drawing.Color.Honeydew
        Me.LblSec1.Location = New System.Drawing.Point(288, 397)
        Me.LblSec1.Name = "LblSec1"
        Me.LblSec1.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.LblSec1.Size = New System.Drawing.Size(391, 41)
        Me.LblSec1.TabIndex = 60
        Me.LblSec1.Text = "『数値見張り番』ご使用前に、必ず " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "こちらの設定をお願いいたします。"
        Me.LblSec1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StaStr1
        '
        Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ToolStripStatusLabel1})
        Me.StaStr1.Location = New System.Drawing.Point(0, 595)
        Me.StaStr1.Name = "StaStr1"
        Me.StaStr1.Size = New System.Drawing.Size(784, 25)
        Me.StaStr1.SizingGrip = False
        Me.StaStr1.TabIndex = 0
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
        'GrpApp1
        '
        Me.GrpApp1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpApp1.Controls.Add(Me.CloudBackupLabel)
        Me.GrpApp1.Controls.Add(Me.BtnSitL)
        Me.GrpApp1.Controls.Add(Me.LblApp1)
        Me.GrpApp1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GrpApp1.ForeColor = System.Drawing.Color.White
        Me.GrpApp1.Location = New System.Drawing.Point(33, 242)
        Me.GrpApp1.Name = "GrpApp1"
        Me.GrpApp1.Size = New System.Drawing.Size(538, 135)
        Me.GrpApp1.TabIndex = 30
        Me.GrpApp1.TabStop = False
        Me.GrpApp1.Text = "製品情報"
        '
        'CloudBackupLabel
        '
        Me.CloudBackupLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CloudBackupLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CloudBackupLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CloudBackupLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CloudBackupLabel.Location = New System.Drawing.Point(19, 90)
        Me.CloudBackupLabel.Name = "CloudBackupLabel"
        Me.CloudBackupLabel.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.CloudBackupLabel.Size = New System.Drawing.Size(353, 31)
        Me.CloudBackupLabel.TabIndex = 33
        Me.CloudBackupLabel.Text = "前回クラウドバックアップ日付： －"
        Me.CloudBackupLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSitL
        '
        Me.BtnSitL.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSitL.ForeColor = System.Drawing.Color.Black
        Me.BtnSitL.Image = CType(resources.GetObject("BtnSitL.Image"), System.Drawing.Image)
        Me.BtnSitL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitL.Location = New System.Drawing.Point(391, 37)
        Me.BtnSitL.Name = "BtnSitL"
        Me.BtnSitL.Size = New System.Drawing.Size(131, 40)
        Me.BtnSitL.TabIndex = 32
        Me.BtnSitL.Text = "有効期限延長"
        Me.BtnSitL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitL.UseVisualStyleBackColor = True
        '
        'LblApp1
        '
        Me.LblApp1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblApp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblApp1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblApp1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblApp1.Location = New System.Drawing.Point(19, 23)
        Me.LblApp1.Name = "LblApp1"
        Me.LblApp1.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.LblApp1.Size = New System.Drawing.Size(353, 54)
        Me.LblApp1.TabIndex = 31
        Me.LblApp1.Text = "製品名：－" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "有効期限：－"
        Me.LblApp1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CloudConnectGroup
        '
        Me.CloudConnectGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloudConnectGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CloudConnectGroup.Controls.Add(Me.BtnStx1)
        Me.CloudConnectGroup.Controls.Add(Me.BtnAtt1)
        Me.CloudConnectGroup.Controls.Add(Me.AccentFrameLabel)
        Me.CloudConnectGroup.Controls.Add(Me.OfflineNoteLabel)
        Me.CloudConnectGroup.Controls.Add(Me.RememberPasswordCheckBox)
        Me.CloudConnectGroup.Controls.Add(Me.BtnOfl1)
        Me.CloudConnectGroup.Controls.Add(Me.CustomerNumberTextBox)
        Me.CloudConnectGroup.Controls.Add(Me.CustomerNumberLabel)
        Me.CloudConnectGroup.Controls.Add(Me.HighlightLabel)
        Me.CloudConnectGroup.Controls.Add(Me.FrameLabel)
        Me.CloudConnectGroup.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CloudConnectGroup.ForeColor = System.Drawing.Color.White
        Me.CloudConnectGroup.Location = New System.Drawing.Point(13, 114)
        Me.CloudConnectGroup.Name = "CloudConnectGroup"
        Me.CloudConnectGroup.Size = New System.Drawing.Size(760, 113)
        Me.CloudConnectGroup.TabIndex = 10
        Me.CloudConnectGroup.TabStop = False
        Me.CloudConnectGroup.Text = "クラウド接続（▼『数値見張り番』はここからスタートします）"
        '
        'BtnStx1
        '
        Me.BtnStx1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnStx1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnStx1.ForeColor = System.Drawing.Color.DimGray
        Me.BtnStx1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStx1.Location = New System.Drawing.Point(625, 21)
        Me.BtnStx1.Name = "BtnStx1"
        Me.BtnStx1.Size = New System.Drawing.Size(128, 21)
        Me.BtnStx1.TabIndex = 526
        Me.BtnStx1.TabStop = False
        Me.BtnStx1.Text = "開発用 システムテスト"
        Me.BtnStx1.UseVisualStyleBackColor = True
        Me.BtnStx1.Visible = False
        '
        'BtnAtt1
        '
        Me.BtnAtt1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnAtt1.ForeColor = System.Drawing.Color.Black
        Me.BtnAtt1.Image = CType(resources.GetObject("BtnAtt1.Image"), System.Drawing.Image)
        Me.BtnAtt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAtt1.Location = New System.Drawing.Point(406, 29)
        Me.BtnAtt1.Name = "BtnAtt1"
        Me.BtnAtt1.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.BtnAtt1.Size = New System.Drawing.Size(136, 40)
        Me.BtnAtt1.TabIndex = 13
        Me.BtnAtt1.Text = "スタート"
        Me.BtnAtt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAtt1.UseVisualStyleBackColor = True
        '
        'AccentFrameLabel
        '
        Me.AccentFrameLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AccentFrameLabel.Location = New System.Drawing.Point(403, 26)
        Me.AccentFrameLabel.Name = "AccentFrameLabel"
        Me.AccentFrameLabel.Size = New System.Drawing.Size(142, 46)
        Me.AccentFrameLabel.TabIndex = 525
        '
        'OfflineNoteLabel
        '
        Me.OfflineNoteLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OfflineNoteLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OfflineNoteLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OfflineNoteLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OfflineNoteLabel.ForeColor = System.Drawing.Color.Silver
        Me.OfflineNoteLabel.Location = New System.Drawing.Point(666, 62)
        Me.OfflineNoteLabel.Name = "OfflineNoteLabel"
        Me.OfflineNoteLabel.Size = New System.Drawing.Size(88, 20)
        Me.OfflineNoteLabel.TabIndex = 16
        Me.OfflineNoteLabel.Text = "非推奨"
        Me.OfflineNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RememberPasswordCheckBox
        '
        Me.RememberPasswordCheckBox.AutoSize = True
        Me.RememberPasswordCheckBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RememberPasswordCheckBox.ForeColor = System.Drawing.Color.White
        Me.RememberPasswordCheckBox.Location = New System.Drawing.Point(141, 67)
        Me.RememberPasswordCheckBox.Name = "RememberPasswordCheckBox"
        Me.RememberPasswordCheckBox.Size = New System.Drawing.Size(158, 24)
        Me.RememberPasswordCheckBox.TabIndex = 14
        Me.RememberPasswordCheckBox.Text = "パスワードを記憶する"
        Me.RememberPasswordCheckBox.UseVisualStyleBackColor = False
        '
        'BtnOfl1
        '
        Me.BtnOfl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOfl1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnOfl1.ForeColor = System.Drawing.Color.Gray
        Me.BtnOfl1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOfl1.Location = New System.Drawing.Point(666, 83)
        Me.BtnOfl1.Name = "BtnOfl1"
        Me.BtnOfl1.Size = New System.Drawing.Size(88, 24)
        Me.BtnOfl1.TabIndex = 17
        Me.BtnOfl1.TabStop = False
        Me.BtnOfl1.Text = "オフライン稼働"
        Me.BtnOfl1.UseVisualStyleBackColor = True
        '
        'CustomerNumberTextBox
        '
        Me.CustomerNumberTextBox.BackColor = System.Drawing.Color.FloralWhite
        Me.CustomerNumberTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CustomerNumberTextBox.Location = New System.Drawing.Point(141, 35)
        Me.CustomerNumberTextBox.Name = "CustomerNumberTextBox"
        Me.CustomerNumberTextBox.Size = New System.Drawing.Size(262, 27)
        Me.CustomerNumberTextBox.TabIndex = 12
        '
        'CustomerNumberLabel
        '
        Me.CustomerNumberLabel.BackColor = System.Drawing.Color.Black
        Me.CustomerNumberLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CustomerNumberLabel.ForeColor = System.Drawing.Color.White
        Me.CustomerNumberLabel.Location = New System.Drawing.Point(35, 35)
        Me.CustomerNumberLabel.Name = "CustomerNumberLabel"
        Me.CustomerNumberLabel.Size = New System.Drawing.Size(106, 27)
        Me.CustomerNumberLabel.TabIndex = 11
        Me.CustomerNumberLabel.Text = "お客様番号"
        Me.CustomerNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HighlightLabel
        '
        Me.HighlightLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HighlightLabel.Location = New System.Drawing.Point(19, 23)
        Me.HighlightLabel.Name = "HighlightLabel"
        Me.HighlightLabel.Size = New System.Drawing.Size(540, 75)
        Me.HighlightLabel.TabIndex = 114
        '
        'FrameLabel
        '
        Me.FrameLabel.BackColor = System.Drawing.Color.Black
        Me.FrameLabel.Location = New System.Drawing.Point(16, 21)
        Me.FrameLabel.Name = "FrameLabel"
        Me.FrameLabel.Size = New System.Drawing.Size(546, 80)
        Me.FrameLabel.TabIndex = 118
        '
        'StartupTimer
        '
        '
        'MaintenanceTimer
        '
        Me.MaintenanceTimer.Enabled = True
        Me.MaintenanceTimer.Interval = 30000
        '
        'VersionLabel
        '
        Me.VersionLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.VersionLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VersionLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.Color.Honeydew
        Me.VersionLabel.Location = New System.Drawing.Point(489, 8)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(237, 21)
        Me.VersionLabel.TabIndex = 2
        Me.VersionLabel.Text = "詳細バージョン番号：1.0.0.00★"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNew1
        '
        Me.LblNew1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblNew1.BackColor = System.Drawing.Color.Gold
        Me.LblNew1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblNew1.Location = New System.Drawing.Point(34, 397)
        Me.LblNew1.Name = "LblNew1"
        Me.LblNew1.Size = New System.Drawing.Size(136, 19)
        Me.LblNew1.TabIndex = 51
        Me.LblNew1.Text = "▼最新情報があります！"
        Me.LblNew1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblNew1.Visible = False
        '
        'BtnSitQ
        '
        Me.BtnSitQ.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSitQ.ForeColor = System.Drawing.Color.Black
        Me.BtnSitQ.Image = CType(resources.GetObject("BtnSitQ.Image"), System.Drawing.Image)
        Me.BtnSitQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitQ.Location = New System.Drawing.Point(638, 262)
        Me.BtnSitQ.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSitQ.Name = "BtnSitQ"
        Me.BtnSitQ.Size = New System.Drawing.Size(128, 36)
        Me.BtnSitQ.TabIndex = 41
        Me.BtnSitQ.Text = "お問い合わせ"
        Me.BtnSitQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitQ.UseVisualStyleBackColor = True
        '
        'InitialConnectionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 620)
        Me.Controls.Add(Me.BtnSitQ)
        Me.Controls.Add(Me.LblNew1)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.GrpApp1)
        Me.Controls.Add(Me.CloudConnectGroup)
        Me.Controls.Add(Me.MaintenanceNoticeLabel)
        Me.Controls.Add(Me.BtnFol1)
        Me.Controls.Add(Me.LblTtl1)
        Me.Controls.Add(Me.BtnUpd1)
        Me.Controls.Add(Me.BtnSitS)
        Me.Controls.Add(Me.BtnHlp1)
        Me.Controls.Add(Me.BtnSitW)
        Me.Controls.Add(Me.BtnEnd1)
        Me.Controls.Add(Me.PicTtl1)
        Me.Controls.Add(Me.TxtInf1)
        Me.Controls.Add(Me.InfoHeadingLabel)
        Me.Controls.Add(Me.CopyrightPicture)
        Me.Controls.Add(Me.BtnSitZ)
        Me.Controls.Add(Me.LblSec1)
        Me.Controls.Add(Me.StaStr1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "InitialConnectionForm"
        CType(Me.PicTtl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CopyrightPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StaStr1.ResumeLayout(False)
        Me.StaStr1.PerformLayout()
        Me.GrpApp1.ResumeLayout(False)
        Me.CloudConnectGroup.ResumeLayout(False)
        Me.CloudConnectGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MaintenanceNoticeLabel As System.Windows.Forms.Label
    Friend WithEvents BtnFol1 As System.Windows.Forms.Button
    Friend WithEvents LblTtl1 As System.Windows.Forms.Label
    Friend WithEvents BtnUpd1 As System.Windows.Forms.Button
    Friend WithEvents BtnHlp1 As System.Windows.Forms.Button
    Friend WithEvents BtnSitW As System.Windows.Forms.Button
    Friend WithEvents BtnSitS As System.Windows.Forms.Button
    Friend WithEvents BtnEnd1 As System.Windows.Forms.Button
    Friend WithEvents PicTtl1 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtInf1 As System.Windows.Forms.TextBox
    Friend WithEvents InfoHeadingLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightPicture As System.Windows.Forms.PictureBox
    Friend WithEvents BtnSitZ As System.Windows.Forms.Button
    Friend WithEvents LblSec1 As System.Windows.Forms.Label
    Friend WithEvents StaStr1 As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GrpApp1 As System.Windows.Forms.GroupBox
    Friend WithEvents CloudBackupLabel As System.Windows.Forms.Label
    Friend WithEvents BtnSitL As System.Windows.Forms.Button
    Friend WithEvents LblApp1 As System.Windows.Forms.Label
    Friend WithEvents CloudConnectGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OfflineNoteLabel As System.Windows.Forms.Label
    Friend WithEvents RememberPasswordCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOfl1 As System.Windows.Forms.Button
    Friend WithEvents BtnAtt1 As System.Windows.Forms.Button
    Friend WithEvents CustomerNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CustomerNumberLabel As System.Windows.Forms.Label
    Friend WithEvents HighlightLabel As System.Windows.Forms.Label
    Friend WithEvents FrameLabel As System.Windows.Forms.Label
    Friend WithEvents StartupTimer As System.Windows.Forms.Timer
    Friend WithEvents MaintenanceTimer As System.Windows.Forms.Timer
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents AccentFrameLabel As Label
    Friend WithEvents LblNew1 As Label
    Friend WithEvents BtnSitQ As Button
    Friend WithEvents BtnStx1 As Button
End Class
