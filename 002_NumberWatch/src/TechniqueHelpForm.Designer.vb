<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TechniqueHelpForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TechniqueHelpForm))
        Me.StaStr1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.IntroHeading = New System.Windows.Forms.Label()
        Me.IntroText = New System.Windows.Forms.Label()
        Me.FrameLayoutHeading = New System.Windows.Forms.Label()
        Me.FrameLayoutText = New System.Windows.Forms.Label()
        Me.CorrectionHeading = New System.Windows.Forms.Label()
        Me.CorrectionText = New System.Windows.Forms.Label()
        Me.WindowsFeatureText = New System.Windows.Forms.Label()
        Me.WindowsFeatureHeading = New System.Windows.Forms.Label()
        Me.BtnClo1 = New System.Windows.Forms.Button()
        Me.StuckHeading = New System.Windows.Forms.Label()
        Me.StuckText = New System.Windows.Forms.Label()
        Me.RequestButton = New System.Windows.Forms.Button()
        Me.StaStr1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StaStr1
        '
        Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StaStr1.Location = New System.Drawing.Point(0, 792)
        Me.StaStr1.Name = "StaStr1"
        Me.StaStr1.Size = New System.Drawing.Size(538, 25)
        Me.StaStr1.SizingGrip = False
        Me.StaStr1.TabIndex = 11
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(22, 20)
        Me.StatusLabel.Text = "　"
        '
        'IntroHeading
        '
        Me.IntroHeading.BackColor = System.Drawing.Color.Black
        Me.IntroHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IntroHeading.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IntroHeading.ForeColor = System.Drawing.Color.White
        Me.IntroHeading.Location = New System.Drawing.Point(13, 72)
        Me.IntroHeading.Name = "IntroHeading"
        Me.IntroHeading.Size = New System.Drawing.Size(509, 24)
        Me.IntroHeading.TabIndex = 12
        Me.IntroHeading.Text = "▼まず はじめに"
        Me.IntroHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IntroText
        '
        Me.IntroText.BackColor = System.Drawing.Color.SaddleBrown
        Me.IntroText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IntroText.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IntroText.ForeColor = System.Drawing.Color.White
        Me.IntroText.Location = New System.Drawing.Point(13, 96)
        Me.IntroText.Name = "IntroText"
        Me.IntroText.Size = New System.Drawing.Size(509, 117)
        Me.IntroText.TabIndex = 13
        Me.IntroText.Text = " 『数値見張り番』の数値読取は、Windows 標準のOCR機能を使用しています。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Windows 純正の安心感がありますが、その読取精度は使用環境等で左右され、結果が出ない場合も結構あ" &
    "ります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " また 静止画数値は読み取れても 動く数値は読取タイミングで読取ミスが多くなりますので、ご留意くだ" &
    "さい。"
        Me.IntroText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameLayoutHeading
        '
        Me.FrameLayoutHeading.BackColor = System.Drawing.Color.Black
        Me.FrameLayoutHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FrameLayoutHeading.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FrameLayoutHeading.ForeColor = System.Drawing.Color.White
        Me.FrameLayoutHeading.Location = New System.Drawing.Point(13, 237)
        Me.FrameLayoutHeading.Name = "FrameLayoutHeading"
        Me.FrameLayoutHeading.Size = New System.Drawing.Size(509, 24)
        Me.FrameLayoutHeading.TabIndex = 14
        Me.FrameLayoutHeading.Text = "▼数値枠配置"
        Me.FrameLayoutHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameLayoutText
        '
        Me.FrameLayoutText.BackColor = System.Drawing.Color.SaddleBrown
        Me.FrameLayoutText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FrameLayoutText.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FrameLayoutText.ForeColor = System.Drawing.Color.White
        Me.FrameLayoutText.Location = New System.Drawing.Point(13, 261)
        Me.FrameLayoutText.Name = "FrameLayoutText"
        Me.FrameLayoutText.Size = New System.Drawing.Size(509, 69)
        Me.FrameLayoutText.TabIndex = 15
        Me.FrameLayoutText.Text = " 数値枠フォームは、余分な部分を含めないようにしてください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 純粋に数値だけを読み込めるよう、数値枠配" &
    "置することが大切です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 読取精度アップは、適切な数値枠配置がすごく効果的です。"
        Me.FrameLayoutText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CorrectionHeading
        '
        Me.CorrectionHeading.BackColor = System.Drawing.Color.Black
        Me.CorrectionHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CorrectionHeading.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CorrectionHeading.ForeColor = System.Drawing.Color.White
        Me.CorrectionHeading.Location = New System.Drawing.Point(13, 353)
        Me.CorrectionHeading.Name = "CorrectionHeading"
        Me.CorrectionHeading.Size = New System.Drawing.Size(509, 24)
        Me.CorrectionHeading.TabIndex = 16
        Me.CorrectionHeading.Text = "▼補正"
        Me.CorrectionHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CorrectionText
        '
        Me.CorrectionText.BackColor = System.Drawing.Color.SaddleBrown
        Me.CorrectionText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CorrectionText.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CorrectionText.ForeColor = System.Drawing.Color.White
        Me.CorrectionText.Location = New System.Drawing.Point(13, 377)
        Me.CorrectionText.Name = "CorrectionText"
        Me.CorrectionText.Size = New System.Drawing.Size(509, 95)
        Me.CorrectionText.TabIndex = 17
        Me.CorrectionText.Text = " 物理補正は、物理的な画像を補正します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 色補正は、画像の色を調整補正します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 補正は、ま" &
    "ず先に""通常""をお試しいただき、それで駄目な場合は それぞれの補正をお試しください。"
        Me.CorrectionText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WindowsFeatureText
        '
        Me.WindowsFeatureText.BackColor = System.Drawing.Color.SaddleBrown
        Me.WindowsFeatureText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WindowsFeatureText.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WindowsFeatureText.ForeColor = System.Drawing.Color.White
        Me.WindowsFeatureText.Location = New System.Drawing.Point(13, 519)
        Me.WindowsFeatureText.Name = "WindowsFeatureText"
        Me.WindowsFeatureText.Size = New System.Drawing.Size(509, 69)
        Me.WindowsFeatureText.TabIndex = 19
        Me.WindowsFeatureText.Text = " Windows には、表示サイズ変更や コントラスト等を変更できる機能があります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " また ターゲット" &
    "によりますが、フォントを変更できる場合もあります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " どうしても うまくいかない場合は、これらも併せてご検" &
    "討ください。"
        Me.WindowsFeatureText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WindowsFeatureHeading
        '
        Me.WindowsFeatureHeading.BackColor = System.Drawing.Color.Black
        Me.WindowsFeatureHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WindowsFeatureHeading.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WindowsFeatureHeading.ForeColor = System.Drawing.Color.White
        Me.WindowsFeatureHeading.Location = New System.Drawing.Point(13, 495)
        Me.WindowsFeatureHeading.Name = "WindowsFeatureHeading"
        Me.WindowsFeatureHeading.Size = New System.Drawing.Size(509, 24)
        Me.WindowsFeatureHeading.TabIndex = 18
        Me.WindowsFeatureHeading.Text = "▼Windows 機能"
        Me.WindowsFeatureHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClo1
        '
        Me.BtnClo1.Image = CType(resources.GetObject("BtnClo1.Image"), System.Drawing.Image)
        Me.BtnClo1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClo1.Location = New System.Drawing.Point(13, 12)
        Me.BtnClo1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.BtnClo1.Name = "BtnClo1"
        Me.BtnClo1.Padding = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.BtnClo1.Size = New System.Drawing.Size(102, 42)
        Me.BtnClo1.TabIndex = 88
        Me.BtnClo1.Text = "閉じる"
        Me.BtnClo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClo1.UseVisualStyleBackColor = True
        '
        'StuckHeading
        '
        Me.StuckHeading.BackColor = System.Drawing.Color.Black
        Me.StuckHeading.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StuckHeading.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StuckHeading.ForeColor = System.Drawing.Color.White
        Me.StuckHeading.Location = New System.Drawing.Point(13, 610)
        Me.StuckHeading.Name = "StuckHeading"
        Me.StuckHeading.Size = New System.Drawing.Size(509, 24)
        Me.StuckHeading.TabIndex = 89
        Me.StuckHeading.Text = "▼どうしても 駄目な場合"
        Me.StuckHeading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StuckText
        '
        Me.StuckText.BackColor = System.Drawing.Color.SaddleBrown
        Me.StuckText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StuckText.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StuckText.ForeColor = System.Drawing.Color.White
        Me.StuckText.Location = New System.Drawing.Point(13, 634)
        Me.StuckText.Name = "StuckText"
        Me.StuckText.Size = New System.Drawing.Size(509, 139)
        Me.StuckText.TabIndex = 90
        Me.StuckText.Text = "弊社の数値読取代行サービスがございます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読み取れない数値画像を用意していただき、ご依頼ください" &
    "。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（手作業での設定や個別開発で 時間のかかる工程ですので、順番待ちもあって かなりの待ち時間を要する可" &
    "能性がございます）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "また、弊社代行でも 数値読取が無理な場合もございますので、その場合は ご容赦の程 お願い" &
    "申しあげます。"
        Me.StuckText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RequestButton
        '
        Me.RequestButton.ForeColor = System.Drawing.Color.Black
        Me.RequestButton.Location = New System.Drawing.Point(384, 645)
        Me.RequestButton.Name = "RequestButton"
        Me.RequestButton.Size = New System.Drawing.Size(129, 26)
        Me.RequestButton.TabIndex = 91
        Me.RequestButton.Text = "数値読取 代行依頼"
        Me.RequestButton.UseVisualStyleBackColor = True
        '
        'TechniqueHelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 817)
        Me.Controls.Add(Me.RequestButton)
        Me.Controls.Add(Me.StuckText)
        Me.Controls.Add(Me.StuckHeading)
        Me.Controls.Add(Me.BtnClo1)
        Me.Controls.Add(Me.WindowsFeatureText)
        Me.Controls.Add(Me.WindowsFeatureHeading)
        Me.Controls.Add(Me.CorrectionText)
        Me.Controls.Add(Me.CorrectionHeading)
        Me.Controls.Add(Me.FrameLayoutText)
        Me.Controls.Add(Me.FrameLayoutHeading)
        Me.Controls.Add(Me.IntroText)
        Me.Controls.Add(Me.IntroHeading)
        Me.Controls.Add(Me.StaStr1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TechniqueHelpForm"
        Me.ShowInTaskbar = False
        Me.StaStr1.ResumeLayout(False)
        Me.StaStr1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StaStr1 As StatusStrip
    Friend WithEvents StatusLabel As ToolStripStatusLabel
    Friend WithEvents IntroHeading As Label
    Friend WithEvents IntroText As Label
    Friend WithEvents FrameLayoutHeading As Label
    Friend WithEvents FrameLayoutText As Label
    Friend WithEvents CorrectionHeading As Label
    Friend WithEvents CorrectionText As Label
    Friend WithEvents WindowsFeatureText As Label
    Friend WithEvents WindowsFeatureHeading As Label
    Friend WithEvents BtnClo1 As Button
    Friend WithEvents StuckHeading As Label
    Friend WithEvents StuckText As Label
    Friend WithEvents RequestButton As Button
End Class
