<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PasswordForm))
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.LblMsg1 = New System.Windows.Forms.Label()
        Me.BtnEsc1 = New System.Windows.Forms.Button()
        Me.BtnEnt1 = New System.Windows.Forms.Button()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.PasswordBox = New System.Windows.Forms.TextBox()
        Me.BtnEye1 = New System.Windows.Forms.Button()
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.BackgroundImage = CType(resources.GetObject("PnlBtm1.BackgroundImage"), System.Drawing.Image)
        Me.BottomPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BottomPanel.Controls.Add(Me.LblMsg1)
        Me.BottomPanel.Controls.Add(Me.BtnEsc1)
        Me.BottomPanel.Controls.Add(Me.BtnEnt1)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 88)
        Me.BottomPanel.Name = "PnlBtm1"
        Me.BottomPanel.Size = New System.Drawing.Size(505, 59)
        Me.BottomPanel.TabIndex = 3
        '
        'LblMsg1
        '
        Me.LblMsg1.BackColor = System.Drawing.Color.Transparent
        Me.LblMsg1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMsg1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMsg1.ForeColor = System.Drawing.Color.Black
        Me.LblMsg1.Location = New System.Drawing.Point(222, 8)
        Me.LblMsg1.Name = "LblMsg1"
        Me.LblMsg1.Size = New System.Drawing.Size(274, 40)
        Me.LblMsg1.TabIndex = 21
        Me.LblMsg1.Text = "パスワードを入力してください。"
        Me.LblMsg1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnEsc1
        '
        Me.BtnEsc1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnEsc1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnEsc1.Image = CType(resources.GetObject("BtnEsc1.Image"), System.Drawing.Image)
        Me.BtnEsc1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEsc1.Location = New System.Drawing.Point(115, 8)
        Me.BtnEsc1.Name = "BtnEsc1"
        Me.BtnEsc1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnEsc1.Size = New System.Drawing.Size(90, 39)
        Me.BtnEsc1.TabIndex = 20
        Me.BtnEsc1.Text = "取消"
        Me.BtnEsc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEsc1.UseVisualStyleBackColor = True
        '
        'BtnEnt1
        '
        Me.BtnEnt1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnEnt1.Image = CType(resources.GetObject("BtnEnt1.Image"), System.Drawing.Image)
        Me.BtnEnt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEnt1.Location = New System.Drawing.Point(8, 8)
        Me.BtnEnt1.Name = "BtnEnt1"
        Me.BtnEnt1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnEnt1.Size = New System.Drawing.Size(90, 39)
        Me.BtnEnt1.TabIndex = 19
        Me.BtnEnt1.Text = "決定"
        Me.BtnEnt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEnt1.UseVisualStyleBackColor = True
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PasswordLabel.ForeColor = System.Drawing.Color.White
        Me.PasswordLabel.Location = New System.Drawing.Point(16, 16)
        Me.PasswordLabel.Name = "LblPwd1"
        Me.PasswordLabel.Size = New System.Drawing.Size(87, 20)
        Me.PasswordLabel.TabIndex = 9
        Me.PasswordLabel.Text = "パスワード："
        '
        'PasswordBox
        '
        Me.PasswordBox.BackColor = System.Drawing.Color.GhostWhite
        Me.PasswordBox.Location = New System.Drawing.Point(16, 41)
        Me.PasswordBox.Name = "TxtPwd1"
        Me.PasswordBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordBox.Size = New System.Drawing.Size(434, 20)
        Me.PasswordBox.TabIndex = 8
        '
        'BtnEye1
        '
        Me.BtnEye1.Image = CType(resources.GetObject("BtnEye1.Image"), System.Drawing.Image)
        Me.BtnEye1.Location = New System.Drawing.Point(452, 30)
        Me.BtnEye1.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnEye1.Name = "BtnEye1"
        Me.BtnEye1.Size = New System.Drawing.Size(40, 40)
        Me.BtnEye1.TabIndex = 9
        Me.BtnEye1.UseVisualStyleBackColor = True
        '
        'PasswordForm
        '
        Me.AcceptButton = Me.BtnEnt1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.CancelButton = Me.BtnEsc1
        Me.ClientSize = New System.Drawing.Size(505, 147)
        Me.Controls.Add(Me.BtnEye1)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.PasswordBox)
        Me.Controls.Add(Me.BottomPanel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "zz4pwd"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.BottomPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BottomPanel As Panel
    Friend WithEvents BtnEsc1 As Button
    Friend WithEvents BtnEnt1 As Button
    Friend WithEvents PasswordLabel As Label
    Friend WithEvents PasswordBox As TextBox
    Friend WithEvents LblMsg1 As Label
    Friend WithEvents BtnEye1 As Button
End Class
