<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackupPromptForm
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackupPromptForm))
        Me.RecommendedGroup = New System.Windows.Forms.GroupBox()
        Me.RecommendedCloseButton = New System.Windows.Forms.Button()
        Me.RecommendedDialogButton = New System.Windows.Forms.Button()
        Me.InfoPicture = New System.Windows.Forms.PictureBox()
        Me.NotRecommendedGroup = New System.Windows.Forms.GroupBox()
        Me.SkipBackupButton = New System.Windows.Forms.Button()
        Me.LastBackupLabel = New System.Windows.Forms.Label()
        Me.LblMsg1 = New System.Windows.Forms.Label()
        Me.RecommendedGroup.SuspendLayout()
        CType(Me.InfoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NotRecommendedGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'RecommendedGroup
        '
        Me.RecommendedGroup.Controls.Add(Me.RecommendedCloseButton)
        Me.RecommendedGroup.Controls.Add(Me.RecommendedDialogButton)
        Me.RecommendedGroup.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RecommendedGroup.ForeColor = System.Drawing.Color.White
        Me.RecommendedGroup.Location = New System.Drawing.Point(12, 12)
        Me.RecommendedGroup.Name = "RecommendedGroup"
        Me.RecommendedGroup.Size = New System.Drawing.Size(486, 132)
        Me.RecommendedGroup.TabIndex = 6
        Me.RecommendedGroup.TabStop = False
        Me.RecommendedGroup.Text = "推奨処理"
        '
        'RecommendedCloseButton
        '
        Me.RecommendedCloseButton.ForeColor = System.Drawing.Color.Black
        Me.RecommendedCloseButton.Location = New System.Drawing.Point(20, 77)
        Me.RecommendedCloseButton.Name = "RecommendedCloseButton"
        Me.RecommendedCloseButton.Size = New System.Drawing.Size(447, 36)
        Me.RecommendedCloseButton.TabIndex = 59
        Me.RecommendedCloseButton.Text = "バックグラウンドでクラウドバックアップし、終了後はそのまま閉じる"
        Me.RecommendedCloseButton.UseVisualStyleBackColor = True
        '
        'RecommendedDialogButton
        '
        Me.RecommendedDialogButton.ForeColor = System.Drawing.Color.Black
        Me.RecommendedDialogButton.Location = New System.Drawing.Point(20, 26)
        Me.RecommendedDialogButton.Name = "RecommendedDialogButton"
        Me.RecommendedDialogButton.Size = New System.Drawing.Size(447, 36)
        Me.RecommendedDialogButton.TabIndex = 58
        Me.RecommendedDialogButton.Text = "バックグラウンドでクラウドバックアップし、終了後にダイアログ表示"
        Me.RecommendedDialogButton.UseVisualStyleBackColor = True
        '
        'InfoPicture
        '
        Me.InfoPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.InfoPicture.Image = CType(resources.GetObject("PicEvr1.Image"), System.Drawing.Image)
        Me.InfoPicture.Location = New System.Drawing.Point(12, 174)
        Me.InfoPicture.Name = "InfoPicture"
        Me.InfoPicture.Size = New System.Drawing.Size(36, 36)
        Me.InfoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoPicture.TabIndex = 80
        Me.InfoPicture.TabStop = False
        '
        'NotRecommendedGroup
        '
        Me.NotRecommendedGroup.Controls.Add(Me.SkipBackupButton)
        Me.NotRecommendedGroup.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NotRecommendedGroup.ForeColor = System.Drawing.Color.DarkGray
        Me.NotRecommendedGroup.Location = New System.Drawing.Point(269, 150)
        Me.NotRecommendedGroup.Name = "NotRecommendedGroup"
        Me.NotRecommendedGroup.Size = New System.Drawing.Size(210, 60)
        Me.NotRecommendedGroup.TabIndex = 81
        Me.NotRecommendedGroup.TabStop = False
        Me.NotRecommendedGroup.Text = "非推奨"
        '
        'SkipBackupButton
        '
        Me.SkipBackupButton.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SkipBackupButton.ForeColor = System.Drawing.Color.DimGray
        Me.SkipBackupButton.Location = New System.Drawing.Point(6, 22)
        Me.SkipBackupButton.Name = "SkipBackupButton"
        Me.SkipBackupButton.Size = New System.Drawing.Size(197, 26)
        Me.SkipBackupButton.TabIndex = 58
        Me.SkipBackupButton.Text = "クラウドバックアップを実行しない"
        Me.SkipBackupButton.UseVisualStyleBackColor = True
        '
        'LastBackupLabel
        '
        Me.LastBackupLabel.BackColor = System.Drawing.Color.DimGray
        Me.LastBackupLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LastBackupLabel.ForeColor = System.Drawing.Color.LightGray
        Me.LastBackupLabel.Location = New System.Drawing.Point(12, 228)
        Me.LastBackupLabel.Name = "LastBackupLabel"
        Me.LastBackupLabel.Size = New System.Drawing.Size(486, 58)
        Me.LastBackupLabel.TabIndex = 82
        Me.LastBackupLabel.Text = "前回クラウドバックアップ日付： yyyy/mm/dd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クラウドバックアップ通知スパン：－"
        Me.LastBackupLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblMsg1
        '
        Me.LblMsg1.BackColor = System.Drawing.Color.SlateGray
        Me.LblMsg1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMsg1.ForeColor = System.Drawing.Color.AliceBlue
        Me.LblMsg1.Location = New System.Drawing.Point(64, 160)
        Me.LblMsg1.Name = "LblMsg1"
        Me.LblMsg1.Size = New System.Drawing.Size(190, 50)
        Me.LblMsg1.TabIndex = 83
        Me.LblMsg1.Text = "万が一の安心のため、必ず" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "推奨処理を実行してください。"
        Me.LblMsg1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BackupPromptForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(508, 297)
        Me.Controls.Add(Me.LblMsg1)
        Me.Controls.Add(Me.LastBackupLabel)
        Me.Controls.Add(Me.NotRecommendedGroup)
        Me.Controls.Add(Me.InfoPicture)
        Me.Controls.Add(Me.RecommendedGroup)
        Me.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackupPromptForm"
        Me.ShowInTaskbar = False
        Me.RecommendedGroup.ResumeLayout(False)
        CType(Me.InfoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NotRecommendedGroup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RecommendedGroup As GroupBox
    Friend WithEvents RecommendedDialogButton As Button
    Friend WithEvents RecommendedCloseButton As Button
    Friend WithEvents InfoPicture As PictureBox
    Friend WithEvents NotRecommendedGroup As GroupBox
    Friend WithEvents SkipBackupButton As Button
    Friend WithEvents LastBackupLabel As Label
    Friend WithEvents LblMsg1 As Label
End Class
