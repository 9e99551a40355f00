<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FreeEditionForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FreeEditionForm))
        Me.LblNew1 = New System.Windows.Forms.Label()
        Me.BtnStt1 = New System.Windows.Forms.Button()
        Me.FirstTickTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MaintenanceTimer = New System.Windows.Forms.Timer(Me.components)
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.BtnSitQ = New System.Windows.Forms.Button()
        Me.GrpApp1 = New System.Windows.Forms.GroupBox()
        Me.BtnPay1 = New System.Windows.Forms.Button()
        Me.CustomerNumberTextBox = New System.Windows.Forms.TextBox()
        Me.CustomerNumberLabel = New System.Windows.Forms.Label()
        Me.BtnBuy1 = New System.Windows.Forms.Button()
        Me.LblBuy1 = New System.Windows.Forms.Label()
        Me.FreeRunGroup = New System.Windows.Forms.GroupBox()
        Me.BtnStx1 = New System.Windows.Forms.Button()
        Me.BtnRst1 = New System.Windows.Forms.Button()
        Me.AccuracyNoteLabel = New System.Windows.Forms.Label()
        Me.MaintenanceLabel = New System.Windows.Forms.Label()
        Me.BtnFol1 = New System.Windows.Forms.Button()
        Me.LblTtl1 = New System.Windows.Forms.Label()
        Me.BtnUpd1 = New System.Windows.Forms.Button()
        Me.BtnSitS = New System.Windows.Forms.Button()
        Me.BtnHlp1 = New System.Windows.Forms.Button()
        Me.BtnSitW = New System.Windows.Forms.Button()
        Me.BtnEnd1 = New System.Windows.Forms.Button()
        Me.PicTtl1 = New System.Windows.Forms.PictureBox()
        Me.TxtInf1 = New System.Windows.Forms.TextBox()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.CopyrightPicture = New System.Windows.Forms.PictureBox()
        Me.BtnSitZ = New System.Windows.Forms.Button()
        Me.LblSec1 = New System.Windows.Forms.Label()
        Me.StaStr1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FreeLimitLabel = New System.Windows.Forms.Label()
        Me.FreePicture = New System.Windows.Forms.PictureBox()
        Me.GrpApp1.SuspendLayout
        Me.FreeRunGroup.SuspendLayout
        CType(Me.PicTtl1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.CopyrightPicture,System.ComponentModel.ISupportInitialize).BeginInit
        Me.StaStr1.SuspendLayout
        CType(Me.FreePicture,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'LblNew1
        '
        Me.LblNew1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.LblNew1.BackColor = System.Drawing.Color.Gold
        Me.LblNew1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.LblNew1.Location = New System.Drawing.Point(34, 395)
        Me.LblNew1.Name = "LblNew1"
        Me.LblNew1.Size = New System.Drawing.Size(136, 19)
        Me.LblNew1.TabIndex = 51
        Me.LblNew1.Text = "▼最新情報があります！"
        Me.LblNew1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblNew1.Visible = false
        '
        'BtnStt1
        '
        Me.BtnStt1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnStt1.ForeColor = System.Drawing.Color.Black
        Me.BtnStt1.Image = CType(resources.GetObject("BtnStt1.Image"),System.Drawing.Image)
        Me.BtnStt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStt1.Location = New System.Drawing.Point(104, 24)
        Me.BtnStt1.Name = "BtnStt1"
        Me.BtnStt1.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.BtnStt1.Size = New System.Drawing.Size(136, 40)
        Me.BtnStt1.TabIndex = 11
        Me.BtnStt1.Text = "スタート"
        Me.BtnStt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnStt1.UseVisualStyleBackColor = true
        '
        'FirstTickTimer
        '
        '
        'MaintenanceTimer
        '
        Me.MaintenanceTimer.Enabled = true
        Me.MaintenanceTimer.Interval = 30000
        '
        'VersionLabel
        '
        Me.VersionLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.VersionLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VersionLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.VersionLabel.ForeColor = System.Drawing.Color.Honeydew
        Me.VersionLabel.Location = New System.Drawing.Point(489, 6)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(237, 21)
        Me.VersionLabel.TabIndex = 72
        Me.VersionLabel.Text = "詳細バージョン番号：1.0.0.00★"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnSitQ
        '
        Me.BtnSitQ.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnSitQ.ForeColor = System.Drawing.Color.Black
        Me.BtnSitQ.Image = CType(resources.GetObject("BtnSitQ.Image"),System.Drawing.Image)
        Me.BtnSitQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitQ.Location = New System.Drawing.Point(352, 348)
        Me.BtnSitQ.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSitQ.Name = "BtnSitQ"
        Me.BtnSitQ.Size = New System.Drawing.Size(122, 36)
        Me.BtnSitQ.TabIndex = 31
        Me.BtnSitQ.Text = "お問い合わせ"
        Me.BtnSitQ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitQ.UseVisualStyleBackColor = true
        '
        'GrpApp1
        '
        Me.GrpApp1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.GrpApp1.Controls.Add(Me.BtnPay1)
        Me.GrpApp1.Controls.Add(Me.CustomerNumberTextBox)
        Me.GrpApp1.Controls.Add(Me.CustomerNumberLabel)
        Me.GrpApp1.Controls.Add(Me.BtnBuy1)
        Me.GrpApp1.Controls.Add(Me.LblBuy1)
        Me.GrpApp1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.GrpApp1.ForeColor = System.Drawing.Color.White
        Me.GrpApp1.Location = New System.Drawing.Point(355, 170)
        Me.GrpApp1.Name = "GrpApp1"
        Me.GrpApp1.Size = New System.Drawing.Size(416, 168)
        Me.GrpApp1.TabIndex = 20
        Me.GrpApp1.TabStop = false
        Me.GrpApp1.Text = "（使用制限なしの）有料版切替"
        '
        'BtnPay1
        '
        Me.BtnPay1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnPay1.ForeColor = System.Drawing.Color.Black
        Me.BtnPay1.Image = CType(resources.GetObject("BtnPay1.Image"),System.Drawing.Image)
        Me.BtnPay1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPay1.Location = New System.Drawing.Point(282, 111)
        Me.BtnPay1.Name = "BtnPay1"
        Me.BtnPay1.Size = New System.Drawing.Size(116, 40)
        Me.BtnPay1.TabIndex = 25
        Me.BtnPay1.Text = "有料版変更"
        Me.BtnPay1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPay1.UseVisualStyleBackColor = true
        '
        'CustomerNumberTextBox
        '
        Me.CustomerNumberTextBox.BackColor = System.Drawing.Color.LemonChiffon
        Me.CustomerNumberTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.CustomerNumberTextBox.Location = New System.Drawing.Point(110, 118)
        Me.CustomerNumberTextBox.Name = "CustomerNumberTextBox"
        Me.CustomerNumberTextBox.Size = New System.Drawing.Size(166, 27)
        Me.CustomerNumberTextBox.TabIndex = 24
        '
        'CustomerNumberLabel
        '
        Me.CustomerNumberLabel.BackColor = System.Drawing.Color.SaddleBrown
        Me.CustomerNumberLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.CustomerNumberLabel.ForeColor = System.Drawing.Color.White
        Me.CustomerNumberLabel.Location = New System.Drawing.Point(18, 118)
        Me.CustomerNumberLabel.Name = "CustomerNumberLabel"
        Me.CustomerNumberLabel.Size = New System.Drawing.Size(92, 27)
        Me.CustomerNumberLabel.TabIndex = 23
        Me.CustomerNumberLabel.Text = "お客様番号"
        Me.CustomerNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnBuy1
        '
        Me.BtnBuy1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnBuy1.ForeColor = System.Drawing.Color.Black
        Me.BtnBuy1.Image = CType(resources.GetObject("BtnBuy1.Image"),System.Drawing.Image)
        Me.BtnBuy1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBuy1.Location = New System.Drawing.Point(259, 43)
        Me.BtnBuy1.Name = "BtnBuy1"
        Me.BtnBuy1.Size = New System.Drawing.Size(121, 40)
        Me.BtnBuy1.TabIndex = 22
        Me.BtnBuy1.Text = "有料版購入"
        Me.BtnBuy1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBuy1.UseVisualStyleBackColor = true
        '
        'LblBuy1
        '
        Me.LblBuy1.BackColor = System.Drawing.Color.NavajoWhite
        Me.LblBuy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBuy1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.LblBuy1.ForeColor = System.Drawing.Color.Black
        Me.LblBuy1.Location = New System.Drawing.Point(18, 26)
        Me.LblBuy1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblBuy1.Name = "LblBuy1"
        Me.LblBuy1.Padding = New System.Windows.Forms.Padding(4)
        Me.LblBuy1.Size = New System.Drawing.Size(380, 72)
        Me.LblBuy1.TabIndex = 21
        Me.LblBuy1.Text = "有料版購入後 弊社から提示いたします" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "お客様番号を、下記のお客様番号欄に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "入力し、［有料版変更］し"& _ 
    "てください。"
        '
        'FreeRunGroup
        '
        Me.FreeRunGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.FreeRunGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.FreeRunGroup.Controls.Add(Me.BtnStx1)
        Me.FreeRunGroup.Controls.Add(Me.BtnRst1)
        Me.FreeRunGroup.Controls.Add(Me.AccuracyNoteLabel)
        Me.FreeRunGroup.Controls.Add(Me.BtnStt1)
        Me.FreeRunGroup.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.FreeRunGroup.ForeColor = System.Drawing.Color.White
        Me.FreeRunGroup.Location = New System.Drawing.Point(13, 104)
        Me.FreeRunGroup.Name = "FreeRunGroup"
        Me.FreeRunGroup.Size = New System.Drawing.Size(336, 280)
        Me.FreeRunGroup.TabIndex = 10
        Me.FreeRunGroup.TabStop = false
        Me.FreeRunGroup.Text = "無料版稼働"
        '
        'BtnStx1
        '
        Me.BtnStx1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.BtnStx1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnStx1.ForeColor = System.Drawing.Color.DimGray
        Me.BtnStx1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStx1.Location = New System.Drawing.Point(6, 253)
        Me.BtnStx1.Name = "BtnStx1"
        Me.BtnStx1.Size = New System.Drawing.Size(80, 18)
        Me.BtnStx1.TabIndex = 14
        Me.BtnStx1.TabStop = false
        Me.BtnStx1.Text = "システムテスト"
        Me.BtnStx1.UseVisualStyleBackColor = true
        '
        'BtnRst1
        '
        Me.BtnRst1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnRst1.ForeColor = System.Drawing.Color.DimGray
        Me.BtnRst1.Image = CType(resources.GetObject("BtnRst1.Image"),System.Drawing.Image)
        Me.BtnRst1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnRst1.Location = New System.Drawing.Point(240, 248)
        Me.BtnRst1.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnRst1.Name = "BtnRst1"
        Me.BtnRst1.Size = New System.Drawing.Size(88, 23)
        Me.BtnRst1.TabIndex = 12
        Me.BtnRst1.Text = "環境リセット"
        Me.BtnRst1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnRst1.UseVisualStyleBackColor = true
        '
        'AccuracyNoteLabel
        '
        Me.AccuracyNoteLabel.BackColor = System.Drawing.Color.SaddleBrown
        Me.AccuracyNoteLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.AccuracyNoteLabel.ForeColor = System.Drawing.Color.Linen
        Me.AccuracyNoteLabel.Location = New System.Drawing.Point(19, 74)
        Me.AccuracyNoteLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.AccuracyNoteLabel.Name = "AccuracyNoteLabel"
        Me.AccuracyNoteLabel.Size = New System.Drawing.Size(300, 168)
        Me.AccuracyNoteLabel.TabIndex = 13
        Me.AccuracyNoteLabel.Text = " 『数値見張り番』の数値読取は、Windows 標準のOCR機能を使用"& _ 
    "しています。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Windows 純正の安心感がありますが、その読取精度は使用環境等で左右され、結果"& _ 
    "が出ない場合も結構あります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " したがいまして、有料版検討していただいているお客様は 必ずその読取精度を事前確認"& _ 
    "の程お願い申しあげます。"
        Me.AccuracyNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MaintenanceLabel
        '
        Me.MaintenanceLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.MaintenanceLabel.BackColor = System.Drawing.Color.Red
        Me.MaintenanceLabel.ForeColor = System.Drawing.Color.LightYellow
        Me.MaintenanceLabel.Location = New System.Drawing.Point(489, 29)
        Me.MaintenanceLabel.Name = "MaintenanceLabel"
        Me.MaintenanceLabel.Padding = New System.Windows.Forms.Padding(2)
        Me.MaintenanceLabel.Size = New System.Drawing.Size(237, 19)
        Me.MaintenanceLabel.TabIndex = 73
        Me.MaintenanceLabel.Text = "弊社サーバーメンテ中"
        Me.MaintenanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MaintenanceLabel.Visible = false
        '
        'BtnFol1
        '
        Me.BtnFol1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnFol1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.BtnFol1.Image = CType(resources.GetObject("BtnFol1.Image"),System.Drawing.Image)
        Me.BtnFol1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnFol1.Location = New System.Drawing.Point(620, 48)
        Me.BtnFol1.Name = "BtnFol1"
        Me.BtnFol1.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.BtnFol1.Size = New System.Drawing.Size(106, 21)
        Me.BtnFol1.TabIndex = 82
        Me.BtnFol1.Text = "ソフトフォルダー"
        Me.BtnFol1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnFol1.UseVisualStyleBackColor = true
        '
        'LblTtl1
        '
        Me.LblTtl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.LblTtl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTtl1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.LblTtl1.ForeColor = System.Drawing.Color.Honeydew
        Me.LblTtl1.Location = New System.Drawing.Point(13, 6)
        Me.LblTtl1.Name = "LblTtl1"
        Me.LblTtl1.Size = New System.Drawing.Size(470, 21)
        Me.LblTtl1.TabIndex = 71
        Me.LblTtl1.Text = "数値を見張り、数値を判断するユーティリティソフト★"
        Me.LblTtl1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnUpd1
        '
        Me.BtnUpd1.Font = New System.Drawing.Font("MS UI Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnUpd1.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.BtnUpd1.Image = CType(resources.GetObject("BtnUpd1.Image"),System.Drawing.Image)
        Me.BtnUpd1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnUpd1.Location = New System.Drawing.Point(620, 70)
        Me.BtnUpd1.Name = "BtnUpd1"
        Me.BtnUpd1.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.BtnUpd1.Size = New System.Drawing.Size(106, 21)
        Me.BtnUpd1.TabIndex = 83
        Me.BtnUpd1.Text = "ソフト強制更新"
        Me.BtnUpd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnUpd1.UseVisualStyleBackColor = true
        '
        'BtnSitS
        '
        Me.BtnSitS.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnSitS.ForeColor = System.Drawing.Color.Black
        Me.BtnSitS.Image = CType(resources.GetObject("BtnSitS.Image"),System.Drawing.Image)
        Me.BtnSitS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitS.Location = New System.Drawing.Point(480, 348)
        Me.BtnSitS.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSitS.Name = "BtnSitS"
        Me.BtnSitS.Size = New System.Drawing.Size(176, 36)
        Me.BtnSitS.TabIndex = 32
        Me.BtnSitS.Text = "『数値見張り番』サイト"
        Me.BtnSitS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitS.UseVisualStyleBackColor = true
        '
        'BtnHlp1
        '
        Me.BtnHlp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.BtnHlp1.AutoSize = true
        Me.BtnHlp1.Image = CType(resources.GetObject("BtnHlp1.Image"),System.Drawing.Image)
        Me.BtnHlp1.Location = New System.Drawing.Point(733, 2)
        Me.BtnHlp1.Name = "BtnHlp1"
        Me.BtnHlp1.Size = New System.Drawing.Size(40, 38)
        Me.BtnHlp1.TabIndex = 91
        Me.BtnHlp1.UseVisualStyleBackColor = true
        '
        'BtnSitW
        '
        Me.BtnSitW.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnSitW.Image = CType(resources.GetObject("BtnSitW.Image"),System.Drawing.Image)
        Me.BtnSitW.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitW.Location = New System.Drawing.Point(660, 348)
        Me.BtnSitW.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSitW.Name = "BtnSitW"
        Me.BtnSitW.Size = New System.Drawing.Size(111, 36)
        Me.BtnSitW.TabIndex = 33
        Me.BtnSitW.Text = "弊社サイト"
        Me.BtnSitW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitW.UseVisualStyleBackColor = true
        '
        'BtnEnd1
        '
        Me.BtnEnd1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnEnd1.ForeColor = System.Drawing.Color.Black
        Me.BtnEnd1.Image = CType(resources.GetObject("BtnEnd1.Image"),System.Drawing.Image)
        Me.BtnEnd1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEnd1.Location = New System.Drawing.Point(489, 50)
        Me.BtnEnd1.Name = "BtnEnd1"
        Me.BtnEnd1.Size = New System.Drawing.Size(121, 40)
        Me.BtnEnd1.TabIndex = 81
        Me.BtnEnd1.Text = "ソフト終了"
        Me.BtnEnd1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEnd1.UseVisualStyleBackColor = true
        '
        'PicTtl1
        '
        Me.PicTtl1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicTtl1.Image = CType(resources.GetObject("PicTtl1.Image"),System.Drawing.Image)
        Me.PicTtl1.Location = New System.Drawing.Point(13, 29)
        Me.PicTtl1.Name = "PicTtl1"
        Me.PicTtl1.Size = New System.Drawing.Size(470, 62)
        Me.PicTtl1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicTtl1.TabIndex = 535
        Me.PicTtl1.TabStop = false
        '
        'TxtInf1
        '
        Me.TxtInf1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TxtInf1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        Me.TxtInf1.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.TxtInf1.ForeColor = System.Drawing.Color.White
        Me.TxtInf1.Location = New System.Drawing.Point(13, 441)
        Me.TxtInf1.Multiline = true
        Me.TxtInf1.Name = "TxtInf1"
        Me.TxtInf1.ReadOnly = true
        Me.TxtInf1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtInf1.Size = New System.Drawing.Size(759, 140)
        Me.TxtInf1.TabIndex = 53
        Me.TxtInf1.TabStop = false
        '
        'InfoLabel
        '
        Me.InfoLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.InfoLabel.BackColor = System.Drawing.Color.Transparent
        Me.InfoLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.Black
        Me.InfoLabel.Location = New System.Drawing.Point(9, 414)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(196, 24)
        Me.InfoLabel.TabIndex = 52
        Me.InfoLabel.Text = "▼『数値見張り番』最新情報"
        Me.InfoLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CopyrightPicture
        '
        Me.CopyrightPicture.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CopyrightPicture.Image = CType(resources.GetObject("PicCop1.Image"),System.Drawing.Image)
        Me.CopyrightPicture.Location = New System.Drawing.Point(691, 395)
        Me.CopyrightPicture.Name = "CopyrightPicture"
        Me.CopyrightPicture.Size = New System.Drawing.Size(80, 40)
        Me.CopyrightPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CopyrightPicture.TabIndex = 534
        Me.CopyrightPicture.TabStop = false
        '
        'BtnSitZ
        '
        Me.BtnSitZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.BtnSitZ.Font = New System.Drawing.Font("メイリオ", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnSitZ.Image = CType(resources.GetObject("BtnSitZ.Image"),System.Drawing.Image)
        Me.BtnSitZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSitZ.Location = New System.Drawing.Point(292, 400)
        Me.BtnSitZ.Name = "BtnSitZ"
        Me.BtnSitZ.Size = New System.Drawing.Size(193, 32)
        Me.BtnSitZ.TabIndex = 41
        Me.BtnSitZ.Text = "セキュリティ対策は こちら"
        Me.BtnSitZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSitZ.UseVisualStyleBackColor = true
        '
        'LblSec1
        '
        Me.LblSec1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LblSec1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(48,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.LblSec1.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.LblSec1.ForeColor = System.Drawing.Color.Honeydew
        Me.LblSec1.Location = New System.Drawing.Point(288, 395)
        Me.LblSec1.Name = "LblSec1"
        Me.LblSec1.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.LblSec1.Size = New System.Drawing.Size(391, 41)
        Me.LblSec1.TabIndex = 40
        Me.LblSec1.Text = "『数値見張り番』ご使用前に、必ず "& Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &"こちらの設定をお願いいたします。"
        Me.LblSec1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StaStr1
        '
        Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel, Me.ToolStripStatusLabel1})
        Me.StaStr1.Location = New System.Drawing.Point(0, 595)
        Me.StaStr1.Name = "StaStr1"
        Me.StaStr1.Size = New System.Drawing.Size(784, 25)
        Me.StaStr1.SizingGrip = false
        Me.StaStr1.TabIndex = 60
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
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
        'FreeLimitLabel
        '
        Me.FreeLimitLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.FreeLimitLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.FreeLimitLabel.ForeColor = System.Drawing.Color.Linen
        Me.FreeLimitLabel.Location = New System.Drawing.Point(359, 129)
        Me.FreeLimitLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.FreeLimitLabel.Name = "FreeLimitLabel"
        Me.FreeLimitLabel.Size = New System.Drawing.Size(416, 27)
        Me.FreeLimitLabel.TabIndex = 16
        Me.FreeLimitLabel.Text = "無料版は、枠数が１つで、使用回数や使用時間の制限があります。"
        Me.FreeLimitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FreePicture
        '
        Me.FreePicture.Image = CType(resources.GetObject("PicFre1.Image"),System.Drawing.Image)
        Me.FreePicture.Location = New System.Drawing.Point(359, 102)
        Me.FreePicture.Name = "FreePicture"
        Me.FreePicture.Size = New System.Drawing.Size(60, 24)
        Me.FreePicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FreePicture.TabIndex = 537
        Me.FreePicture.TabStop = false
        '
        'FreeEditionForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 620)
        Me.Controls.Add(Me.FreePicture)
        Me.Controls.Add(Me.FreeLimitLabel)
        Me.Controls.Add(Me.LblNew1)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.BtnSitQ)
        Me.Controls.Add(Me.GrpApp1)
        Me.Controls.Add(Me.FreeRunGroup)
        Me.Controls.Add(Me.MaintenanceLabel)
        Me.Controls.Add(Me.BtnFol1)
        Me.Controls.Add(Me.LblTtl1)
        Me.Controls.Add(Me.BtnUpd1)
        Me.Controls.Add(Me.BtnSitS)
        Me.Controls.Add(Me.BtnHlp1)
        Me.Controls.Add(Me.BtnSitW)
        Me.Controls.Add(Me.BtnEnd1)
        Me.Controls.Add(Me.PicTtl1)
        Me.Controls.Add(Me.TxtInf1)
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.CopyrightPicture)
        Me.Controls.Add(Me.BtnSitZ)
        Me.Controls.Add(Me.LblSec1)
        Me.Controls.Add(Me.StaStr1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FreeEditionForm"
        Me.GrpApp1.ResumeLayout(false)
        Me.GrpApp1.PerformLayout
        Me.FreeRunGroup.ResumeLayout(false)
        CType(Me.PicTtl1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.CopyrightPicture,System.ComponentModel.ISupportInitialize).EndInit
        Me.StaStr1.ResumeLayout(false)
        Me.StaStr1.PerformLayout
        CType(Me.FreePicture,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents LblNew1 As Label
    Friend WithEvents BtnStt1 As Button
    Friend WithEvents FirstTickTimer As Timer
    Friend WithEvents MaintenanceTimer As Timer
    Friend WithEvents VersionLabel As Label
    Friend WithEvents BtnSitQ As Button
    Friend WithEvents GrpApp1 As GroupBox
    Friend WithEvents FreeRunGroup As GroupBox
    Friend WithEvents MaintenanceLabel As Label
    Friend WithEvents BtnFol1 As Button
    Friend WithEvents LblTtl1 As Label
    Friend WithEvents BtnUpd1 As Button
    Friend WithEvents BtnSitS As Button
    Friend WithEvents BtnHlp1 As Button
    Friend WithEvents BtnSitW As Button
    Friend WithEvents BtnEnd1 As Button
    Friend WithEvents PicTtl1 As PictureBox
    Friend WithEvents TxtInf1 As TextBox
    ''' <summary>
    ''' InfoLabel 最新情報
    ''' </summary>
    Friend WithEvents InfoLabel As Label
    Friend WithEvents CopyrightPicture As PictureBox
    Friend WithEvents BtnSitZ As Button
    Friend WithEvents LblSec1 As Label
    Friend WithEvents StaStr1 As StatusStrip
    Friend WithEvents StatusLabel As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents BtnPay1 As Button
    Friend WithEvents CustomerNumberTextBox As TextBox
    Friend WithEvents CustomerNumberLabel As Label
    Friend WithEvents BtnBuy1 As Button
    Friend WithEvents LblBuy1 As Label
    Friend WithEvents AccuracyNoteLabel As Label
    Friend WithEvents FreeLimitLabel As Label
    Friend WithEvents FreePicture As PictureBox
    Friend WithEvents BtnRst1 As Button
    Friend WithEvents BtnStx1 As Button
End Class
