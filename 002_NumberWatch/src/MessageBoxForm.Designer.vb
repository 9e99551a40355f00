<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageBoxForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MessageBoxForm))
        Me.CloseTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.BtnCan1 = New System.Windows.Forms.Button()
        Me.BtnNon1 = New System.Windows.Forms.Button()
        Me.BtnYes1 = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.LeftPanel = New System.Windows.Forms.Panel()
        Me.PicErr1 = New System.Windows.Forms.PictureBox()
        Me.AlertPicture = New System.Windows.Forms.PictureBox()
        Me.QuestionPicture = New System.Windows.Forms.PictureBox()
        Me.InfoPicture = New System.Windows.Forms.PictureBox()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.BottomPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        CType(Me.PicErr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AlertPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuestionPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CloseTimer
        '
        '
        'BottomPanel
        '
        Me.BottomPanel.BackgroundImage = CType(resources.GetObject("BottomPanel.BackgroundImage"), System.Drawing.Image)
        Me.BottomPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BottomPanel.Controls.Add(Me.BtnNon1)
        Me.BottomPanel.Controls.Add(Me.OkButton)
        Me.BottomPanel.Controls.Add(Me.BtnCan1)
        Me.BottomPanel.Controls.Add(Me.BtnYes1)
        Me.BottomPanel.Controls.Add(Me.TimeLabel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 99)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(784, 70)
        Me.BottomPanel.TabIndex = 1
        '
        'BtnCan1
        '
        Me.BtnCan1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCan1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnCan1.Image = CType(resources.GetObject("BtnCan1.Image"), System.Drawing.Image)
        Me.BtnCan1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCan1.Location = New System.Drawing.Point(408, 16)
        Me.BtnCan1.Name = "BtnCan1"
        Me.BtnCan1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnCan1.Size = New System.Drawing.Size(128, 39)
        Me.BtnCan1.TabIndex = 20
        Me.BtnCan1.Text = "キャンセル"
        Me.BtnCan1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCan1.UseVisualStyleBackColor = True
        Me.BtnCan1.Visible = False
        '
        'BtnNon1
        '
        Me.BtnNon1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnNon1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnNon1.Image = CType(resources.GetObject("BtnNon1.Image"), System.Drawing.Image)
        Me.BtnNon1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNon1.Location = New System.Drawing.Point(664, 0)
        Me.BtnNon1.Name = "BtnNon1"
        Me.BtnNon1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnNon1.Size = New System.Drawing.Size(104, 39)
        Me.BtnNon1.TabIndex = 19
        Me.BtnNon1.Text = "いいえ"
        Me.BtnNon1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNon1.UseVisualStyleBackColor = True
        Me.BtnNon1.Visible = False
        '
        'BtnYes1
        '
        Me.BtnYes1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnYes1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnYes1.Image = CType(resources.GetObject("BtnYes1.Image"), System.Drawing.Image)
        Me.BtnYes1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnYes1.Location = New System.Drawing.Point(566, 0)
        Me.BtnYes1.Name = "BtnYes1"
        Me.BtnYes1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnYes1.Size = New System.Drawing.Size(92, 39)
        Me.BtnYes1.TabIndex = 18
        Me.BtnYes1.Text = "はい"
        Me.BtnYes1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnYes1.UseVisualStyleBackColor = True
        Me.BtnYes1.Visible = False
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OkButton.Image = CType(resources.GetObject("OkButton.Image"), System.Drawing.Image)
        Me.OkButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OkButton.Location = New System.Drawing.Point(664, 16)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Padding = New System.Windows.Forms.Padding(4)
        Me.OkButton.Size = New System.Drawing.Size(93, 39)
        Me.OkButton.TabIndex = 17
        Me.OkButton.Text = "OK"
        Me.OkButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OkButton.UseVisualStyleBackColor = True
        Me.OkButton.Visible = False
        '
        'TimeLabel
        '
        Me.TimeLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.TimeLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TimeLabel.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TimeLabel.ForeColor = System.Drawing.Color.Black
        Me.TimeLabel.Location = New System.Drawing.Point(8, 16)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.Size = New System.Drawing.Size(192, 40)
        Me.TimeLabel.TabIndex = 16
        Me.TimeLabel.Text = "ボタンをクリックしない場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "？？秒後に自動的に閉じ" &
    "ます。"
        Me.TimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TimeLabel.Visible = False
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.PicErr1)
        Me.LeftPanel.Controls.Add(Me.AlertPicture)
        Me.LeftPanel.Controls.Add(Me.QuestionPicture)
        Me.LeftPanel.Controls.Add(Me.InfoPicture)
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(96, 99)
        Me.LeftPanel.TabIndex = 2
        '
        'PicErr1
        '
        Me.PicErr1.Image = CType(resources.GetObject("PicErr1.Image"), System.Drawing.Image)
        Me.PicErr1.Location = New System.Drawing.Point(48, 16)
        Me.PicErr1.Name = "PicErr1"
        Me.PicErr1.Size = New System.Drawing.Size(48, 53)
        Me.PicErr1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicErr1.TabIndex = 6
        Me.PicErr1.TabStop = False
        Me.PicErr1.Visible = False
        '
        'AlertPicture
        '
        Me.AlertPicture.Image = CType(resources.GetObject("AlertPicture.Image"), System.Drawing.Image)
        Me.AlertPicture.Location = New System.Drawing.Point(32, 16)
        Me.AlertPicture.Name = "AlertPicture"
        Me.AlertPicture.Size = New System.Drawing.Size(48, 53)
        Me.AlertPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.AlertPicture.TabIndex = 5
        Me.AlertPicture.TabStop = False
        Me.AlertPicture.Visible = False
        '
        'QuestionPicture
        '
        Me.QuestionPicture.Image = CType(resources.GetObject("QuestionPicture.Image"), System.Drawing.Image)
        Me.QuestionPicture.Location = New System.Drawing.Point(16, 16)
        Me.QuestionPicture.Name = "QuestionPicture"
        Me.QuestionPicture.Size = New System.Drawing.Size(48, 53)
        Me.QuestionPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.QuestionPicture.TabIndex = 4
        Me.QuestionPicture.TabStop = False
        Me.QuestionPicture.Visible = False
        '
        'InfoPicture
        '
        Me.InfoPicture.Image = CType(resources.GetObject("InfoPicture.Image"), System.Drawing.Image)
        Me.InfoPicture.Location = New System.Drawing.Point(0, 16)
        Me.InfoPicture.Name = "InfoPicture"
        Me.InfoPicture.Size = New System.Drawing.Size(48, 53)
        Me.InfoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.InfoPicture.TabIndex = 3
        Me.InfoPicture.TabStop = False
        Me.InfoPicture.Visible = False
        '
        'MessageLabel
        '
        Me.MessageLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MessageLabel.Location = New System.Drawing.Point(112, 16)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(373, 56)
        Me.MessageLabel.TabIndex = 5
        Me.MessageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MessageBoxForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 169)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.LeftPanel)
        Me.Controls.Add(Me.BottomPanel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MessageBoxForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.BottomPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        CType(Me.PicErr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AlertPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuestionPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CloseTimer As Timer
    Friend WithEvents BottomPanel As Panel
    Friend WithEvents LeftPanel As Panel
    Friend WithEvents BtnNon1 As Button
    Friend WithEvents BtnYes1 As Button
    Friend WithEvents OkButton As Button
    Friend WithEvents TimeLabel As Label
    Friend WithEvents PicErr1 As PictureBox
    Friend WithEvents AlertPicture As PictureBox
    Friend WithEvents QuestionPicture As PictureBox
    Friend WithEvents InfoPicture As PictureBox
    Friend WithEvents MessageLabel As Label
    Friend WithEvents BtnCan1 As Button
End Class
