<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputDialog))
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.TimeoutLabel = New System.Windows.Forms.Label()
        Me.BtnEsc1 = New System.Windows.Forms.Button()
        Me.BtnEnt1 = New System.Windows.Forms.Button()
        Me.TxtInp1 = New System.Windows.Forms.TextBox()
        Me.LblMsg1 = New System.Windows.Forms.Label()
        Me.InputLabel = New System.Windows.Forms.Label()
        Me.CloseTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BottomPanel
        '
        Me.BottomPanel.BackgroundImage = CType(resources.GetObject("PnlBtm1.BackgroundImage"), System.Drawing.Image)
        Me.BottomPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BottomPanel.Controls.Add(Me.TimeoutLabel)
        Me.BottomPanel.Controls.Add(Me.BtnEsc1)
        Me.BottomPanel.Controls.Add(Me.BtnEnt1)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.BottomPanel.Location = New System.Drawing.Point(502, 0)
        Me.BottomPanel.Name = "BottomPanel"
        Me.BottomPanel.Size = New System.Drawing.Size(122, 220)
        Me.BottomPanel.TabIndex = 2
        '
        'TimeoutLabel
        '
        Me.TimeoutLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.TimeoutLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TimeoutLabel.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TimeoutLabel.ForeColor = System.Drawing.Color.Black
        Me.TimeoutLabel.Location = New System.Drawing.Point(8, 120)
        Me.TimeoutLabel.Name = "TimeoutLabel"
        Me.TimeoutLabel.Size = New System.Drawing.Size(104, 88)
        Me.TimeoutLabel.TabIndex = 21
        Me.TimeoutLabel.Text = "ボタンクリック" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "しない場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "？？秒後に自動" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "取消します。"
        Me.TimeoutLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TimeoutLabel.Visible = False
        '
        'BtnEsc1
        '
        Me.BtnEsc1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnEsc1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnEsc1.Image = CType(resources.GetObject("BtnEsc1.Image"), System.Drawing.Image)
        Me.BtnEsc1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEsc1.Location = New System.Drawing.Point(16, 54)
        Me.BtnEsc1.Name = "BtnEsc1"
        Me.BtnEsc1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnEsc1.Size = New System.Drawing.Size(92, 39)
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
        Me.BtnEnt1.Location = New System.Drawing.Point(16, 8)
        Me.BtnEnt1.Name = "BtnEnt1"
        Me.BtnEnt1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnEnt1.Size = New System.Drawing.Size(92, 39)
        Me.BtnEnt1.TabIndex = 19
        Me.BtnEnt1.Text = "決定"
        Me.BtnEnt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEnt1.UseVisualStyleBackColor = True
        '
        'TxtInp1
        '
        Me.TxtInp1.BackColor = System.Drawing.Color.LightYellow
        Me.TxtInp1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtInp1.Location = New System.Drawing.Point(16, 34)
        Me.TxtInp1.Name = "TxtInp1"
        Me.TxtInp1.Size = New System.Drawing.Size(472, 27)
        Me.TxtInp1.TabIndex = 3
        '
        'LblMsg1
        '
        Me.LblMsg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMsg1.BackColor = System.Drawing.Color.Transparent
        Me.LblMsg1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMsg1.Location = New System.Drawing.Point(16, 72)
        Me.LblMsg1.Name = "LblMsg1"
        Me.LblMsg1.Size = New System.Drawing.Size(472, 144)
        Me.LblMsg1.TabIndex = 6
        '
        'InputLabel
        '
        Me.InputLabel.AutoSize = True
        Me.InputLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.InputLabel.Location = New System.Drawing.Point(16, 8)
        Me.InputLabel.Name = "InputLabel"
        Me.InputLabel.Size = New System.Drawing.Size(61, 20)
        Me.InputLabel.TabIndex = 7
        Me.InputLabel.Text = "入力値："
        '
        'InputDialog
        '
        Me.AcceptButton = Me.BtnEnt1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.CancelButton = Me.BtnEsc1
        Me.ClientSize = New System.Drawing.Size(624, 220)
        Me.Controls.Add(Me.InputLabel)
        Me.Controls.Add(Me.LblMsg1)
        Me.Controls.Add(Me.TxtInp1)
        Me.Controls.Add(Me.BottomPanel)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.BottomPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    Friend WithEvents TxtInp1 As System.Windows.Forms.TextBox
    Friend WithEvents LblMsg1 As System.Windows.Forms.Label
    Friend WithEvents InputLabel As System.Windows.Forms.Label
    Friend WithEvents BtnEnt1 As System.Windows.Forms.Button
    Friend WithEvents BtnEsc1 As System.Windows.Forms.Button
    Friend WithEvents TimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents CloseTimer As System.Windows.Forms.Timer
End Class
