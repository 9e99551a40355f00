<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SpeedTestForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SpeedTestForm))
        Me.PnlTop1 = New System.Windows.Forms.Panel()
        Me.FileSizeGroup = New System.Windows.Forms.GroupBox()
        Me.LargeFileRadio = New System.Windows.Forms.RadioButton()
        Me.SmallFileRadio = New System.Windows.Forms.RadioButton()
        Me.DisplayLabel = New System.Windows.Forms.Label()
        Me.BtnRst1 = New System.Windows.Forms.Button()
        Me.BtnStt1 = New System.Windows.Forms.Button()
        Me.BtnClo1 = New System.Windows.Forms.Button()
        Me.BackgroundLabel = New System.Windows.Forms.Label()
        Me.StaStr1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ResultSpread = New FarPoint.Win.Spread.FpSpread()
        Me.XssSpd1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SpeedNoteLabel = New System.Windows.Forms.Label()
        Me.RankLabel = New System.Windows.Forms.Label()
        Me.PnlTop1.SuspendLayout()
        Me.FileSizeGroup.SuspendLayout()
        Me.StaStr1.SuspendLayout()
        CType(Me.ResultSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssSpd1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        'PnlTop1

        Me.PnlTop1.Controls.Add(Me.FileSizeGroup)
        Me.PnlTop1.Controls.Add(Me.DisplayLabel)
        Me.PnlTop1.Controls.Add(Me.BtnRst1)
        Me.PnlTop1.Controls.Add(Me.BtnStt1)
        Me.PnlTop1.Controls.Add(Me.BtnClo1)
        Me.PnlTop1.Controls.Add(Me.BackgroundLabel)
        Me.PnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop1.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop1.Name = "PnlTop1"
        Me.PnlTop1.Size = New System.Drawing.Size(1105, 63)
        Me.PnlTop1.TabIndex = 10

        'FileSizeGroup

        Me.FileSizeGroup.Controls.Add(Me.LargeFileRadio)
        Me.FileSizeGroup.Controls.Add(Me.SmallFileRadio)
        Me.FileSizeGroup.ForeColor = System.Drawing.Color.Black
        Me.FileSizeGroup.Location = New System.Drawing.Point(352, 8)
        Me.FileSizeGroup.Name = "FileSizeGroup"
        Me.FileSizeGroup.Size = New System.Drawing.Size(474, 44)
        Me.FileSizeGroup.TabIndex = 57
        Me.FileSizeGroup.TabStop = False
        Me.FileSizeGroup.Text = "計測用テストファイルサイズ"

        'LargeFileRadio

        Me.LargeFileRadio.AutoSize = True
        Me.LargeFileRadio.Location = New System.Drawing.Point(246, 17)
        Me.LargeFileRadio.Name = "LargeFileRadio"
        Me.LargeFileRadio.Size = New System.Drawing.Size(211, 17)
        Me.LargeFileRadio.TabIndex = 1
        Me.LargeFileRadio.Text = "大きいファイルを使用（長時間計測）"
        Me.LargeFileRadio.UseVisualStyleBackColor = True

        'SmallFileRadio

        Me.SmallFileRadio.AutoSize = True
        Me.SmallFileRadio.Checked = True
        Me.SmallFileRadio.Location = New System.Drawing.Point(20, 19)
        Me.SmallFileRadio.Name = "SmallFileRadio"
        Me.SmallFileRadio.Size = New System.Drawing.Size(210, 17)
        Me.SmallFileRadio.TabIndex = 0
        Me.SmallFileRadio.TabStop = True
        Me.SmallFileRadio.Text = "小さいファイルを使用（短時間計測）"
        Me.SmallFileRadio.UseVisualStyleBackColor = True

        'DisplayLabel

        Me.DisplayLabel.BackColor = System.Drawing.Color.DarkSlateGray
        Me.DisplayLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DisplayLabel.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DisplayLabel.ForeColor = System.Drawing.Color.Ivory
        Me.DisplayLabel.Location = New System.Drawing.Point(832, 9)
        Me.DisplayLabel.Name = "DisplayLabel"
        Me.DisplayLabel.Size = New System.Drawing.Size(266, 43)
        Me.DisplayLabel.TabIndex = 56
        Me.DisplayLabel.Text = "左のファイルを使用して ダウンロード時間" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "とアップロード時間のテスト計測します。"
        Me.DisplayLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

        'BtnRst1

        Me.BtnRst1.Location = New System.Drawing.Point(256, 21)
        Me.BtnRst1.Name = "BtnRst1"
        Me.BtnRst1.Size = New System.Drawing.Size(68, 25)
        Me.BtnRst1.TabIndex = 53
        Me.BtnRst1.Text = "リセット"
        Me.BtnRst1.UseVisualStyleBackColor = True

        'BtnStt1

        Me.BtnStt1.Image = CType(resources.GetObject("BtnStt1.Image"), System.Drawing.Image)
        Me.BtnStt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStt1.Location = New System.Drawing.Point(139, 8)
        Me.BtnStt1.Name = "BtnStt1"
        Me.BtnStt1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnStt1.Size = New System.Drawing.Size(111, 39)
        Me.BtnStt1.TabIndex = 52
        Me.BtnStt1.Text = "計測開始"
        Me.BtnStt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnStt1.UseVisualStyleBackColor = True

        'BtnClo1

        Me.BtnClo1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClo1.Image = CType(resources.GetObject("BtnClo1.Image"), System.Drawing.Image)
        Me.BtnClo1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClo1.Location = New System.Drawing.Point(16, 8)
        Me.BtnClo1.Name = "BtnClo1"
        Me.BtnClo1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnClo1.Size = New System.Drawing.Size(96, 39)
        Me.BtnClo1.TabIndex = 51
        Me.BtnClo1.Text = "閉じる"
        Me.BtnClo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClo1.UseVisualStyleBackColor = True

        'BackgroundLabel

        Me.BackgroundLabel.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundLabel.Location = New System.Drawing.Point(136, 6)
        Me.BackgroundLabel.Name = "BackgroundLabel"
        Me.BackgroundLabel.Size = New System.Drawing.Size(192, 43)
        Me.BackgroundLabel.TabIndex = 55

        'StaStr1

        Me.StaStr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.StaStr1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel})
        Me.StaStr1.Location = New System.Drawing.Point(0, 196)
        Me.StaStr1.Name = "StaStr1"
        Me.StaStr1.Size = New System.Drawing.Size(1105, 25)
        Me.StaStr1.SizingGrip = False
        Me.StaStr1.TabIndex = 11

        'StatusLabel

        Me.StatusLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(22, 20)
        Me.StatusLabel.Text = "　"

        'ResultSpread

        Me.ResultSpread.AccessibleDescription = "ResultSpread, Sheet1, Row 0, Column 0, "
        Me.ResultSpread.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ResultSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.ResultSpread.Location = New System.Drawing.Point(8, 69)
        Me.ResultSpread.Name = "ResultSpread"
        Me.ResultSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssSpd1_Sheet1})
        Me.ResultSpread.Size = New System.Drawing.Size(832, 89)
        Me.ResultSpread.TabIndex = 1
        Me.ResultSpread.TabStop = False
        Me.ResultSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never

        'XssSpd1_Sheet1

        Me.XssSpd1_Sheet1.Reset()
        Me.XssSpd1_Sheet1.SheetName = "Sheet1"
        Me.XssSpd1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.XssSpd1_Sheet1.ColumnCount = 5
        Me.XssSpd1_Sheet1.RowCount = 2
        Me.XssSpd1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSpd1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSpd1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.XssSpd1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSpd1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "開始時刻"
        Me.XssSpd1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "終了時刻"
        Me.XssSpd1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "処理時間"
        Me.XssSpd1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "速度判定"
        Me.XssSpd1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "ランク"
        Me.XssSpd1_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.XssSpd1_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XssSpd1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.XssSpd1_Sheet1.Columns.Get(0).Label = "開始時刻"
        Me.XssSpd1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssSpd1_Sheet1.Columns.Get(0).Width = 75.0!
        Me.XssSpd1_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XssSpd1_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.XssSpd1_Sheet1.Columns.Get(1).Label = "終了時刻"
        Me.XssSpd1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssSpd1_Sheet1.Columns.Get(1).Width = 75.0!
        Me.XssSpd1_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XssSpd1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.XssSpd1_Sheet1.Columns.Get(2).Label = "処理時間"
        Me.XssSpd1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssSpd1_Sheet1.Columns.Get(2).Width = 130.0!
        Me.XssSpd1_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.XssSpd1_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.XssSpd1_Sheet1.Columns.Get(3).Label = "速度判定"
        Me.XssSpd1_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssSpd1_Sheet1.Columns.Get(3).Width = 400.0!
        Me.XssSpd1_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.XssSpd1_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.XssSpd1_Sheet1.Columns.Get(4).Label = "ランク"
        Me.XssSpd1_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssSpd1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssSpd1_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssSpd1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.XssSpd1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssSpd1_Sheet1.RowHeader.Cells.Get(0, 0).Value = "ダウンロード"
        Me.XssSpd1_Sheet1.RowHeader.Cells.Get(1, 0).Value = "アップロード"
        Me.XssSpd1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.XssSpd1_Sheet1.RowHeader.Columns.Get(0).Width = 80.0!
        Me.XssSpd1_Sheet1.Rows.Get(0).Height = 25.0!
        Me.XssSpd1_Sheet1.Rows.Get(0).Label = "ダウンロード"
        Me.XssSpd1_Sheet1.Rows.Get(1).Height = 25.0!
        Me.XssSpd1_Sheet1.Rows.Get(1).Label = "アップロード"
        Me.XssSpd1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1

        'SpeedNoteLabel

        Me.SpeedNoteLabel.BackColor = System.Drawing.Color.PowderBlue
        Me.SpeedNoteLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SpeedNoteLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SpeedNoteLabel.Location = New System.Drawing.Point(8, 161)
        Me.SpeedNoteLabel.Name = "SpeedNoteLabel"
        Me.SpeedNoteLabel.Size = New System.Drawing.Size(818, 24)
        Me.SpeedNoteLabel.TabIndex = 59
        Me.SpeedNoteLabel.Text = "通信環境や場所・時間等により 通信速度は大きく変化します。 考えられる複数の状況でテストされることをお" &
    "すすめいたします。"
        Me.SpeedNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

        'RankLabel

        Me.RankLabel.BackColor = System.Drawing.Color.LightBlue
        Me.RankLabel.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RankLabel.Location = New System.Drawing.Point(842, 69)
        Me.RankLabel.Name = "RankLabel"
        Me.RankLabel.Size = New System.Drawing.Size(256, 116)
        Me.RankLabel.TabIndex = 60
        Me.RankLabel.Text = "Ｓランク：快適使用できます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ａランク：通常使用できます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ｂラン" &
    "ク：待ち時間がありそうです" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ｃランク：ルミナ製品使用は不向きです" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ｄランク：エ" &
    "ラーが多発します"
        Me.RankLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft

        'SpeedTestForm

        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CadetBlue
        Me.ClientSize = New System.Drawing.Size(1105, 221)
        Me.Controls.Add(Me.RankLabel)
        Me.Controls.Add(Me.SpeedNoteLabel)
        Me.Controls.Add(Me.ResultSpread)
        Me.Controls.Add(Me.StaStr1)
        Me.Controls.Add(Me.PnlTop1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SpeedTestForm"
        Me.ShowInTaskbar = False
        Me.PnlTop1.ResumeLayout(False)
        Me.FileSizeGroup.ResumeLayout(False)
        Me.FileSizeGroup.PerformLayout()
        Me.StaStr1.ResumeLayout(False)
        Me.StaStr1.PerformLayout()
        CType(Me.ResultSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssSpd1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlTop1 As Panel
    Friend WithEvents BtnClo1 As Button
    Friend WithEvents StaStr1 As StatusStrip
    Friend WithEvents StatusLabel As ToolStripStatusLabel
    Friend WithEvents ResultSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents XssSpd1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents BtnRst1 As Button
    Friend WithEvents BtnStt1 As Button
    Friend WithEvents BackgroundLabel As Label
    Friend WithEvents DisplayLabel As Label
    Friend WithEvents FileSizeGroup As GroupBox
    Friend WithEvents LargeFileRadio As RadioButton
    Friend WithEvents SmallFileRadio As RadioButton
    Friend WithEvents SpeedNoteLabel As Label
    Friend WithEvents RankLabel As Label
End Class
