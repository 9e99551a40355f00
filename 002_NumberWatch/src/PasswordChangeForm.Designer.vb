<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordChangeForm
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
        Dim enhancedfocusindicatorrenderer2 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim enhancedscrollbarrenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim enhancedscrollbarrenderer4 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PasswordChangeForm))
        Me.PnlTop1 = New System.Windows.Forms.Panel()
        Me.PnlHid1 = New System.Windows.Forms.Panel()
        Me.XssXus1 = New FarPoint.Win.Spread.FpSpread()
        Me.XssXus1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.BtnEsc1 = New System.Windows.Forms.Button()
        Me.BtnEnt1 = New System.Windows.Forms.Button()
        Me.LblPwd1 = New System.Windows.Forms.Label()
        Me.TxtPwd1 = New System.Windows.Forms.TextBox()
        Me.LblPwd0 = New System.Windows.Forms.Label()
        Me.LblPwd2 = New System.Windows.Forms.Label()
        Me.TxtPwd2 = New System.Windows.Forms.TextBox()
        Me.LblDsp1 = New System.Windows.Forms.Label()
        Me.BtnEye1 = New System.Windows.Forms.Button()
        Me.BtnEye2 = New System.Windows.Forms.Button()
        Me.PnlTop1.SuspendLayout()
        Me.PnlHid1.SuspendLayout()
        CType(Me.XssXus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XssXus1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlTop1
        '
        Me.PnlTop1.Controls.Add(Me.PnlHid1)
        Me.PnlTop1.Controls.Add(Me.BtnEsc1)
        Me.PnlTop1.Controls.Add(Me.BtnEnt1)
        Me.PnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop1.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop1.Name = "PnlTop1"
        Me.PnlTop1.Size = New System.Drawing.Size(804, 64)
        Me.PnlTop1.TabIndex = 76
        '
        'PnlHid1
        '
        Me.PnlHid1.BackColor = System.Drawing.Color.DimGray
        Me.PnlHid1.Controls.Add(Me.XssXus1)
        Me.PnlHid1.Location = New System.Drawing.Point(216, 0)
        Me.PnlHid1.Name = "PnlHid1"
        Me.PnlHid1.Size = New System.Drawing.Size(587, 64)
        Me.PnlHid1.TabIndex = 54
        Me.PnlHid1.Visible = False
        '
        'XssXus1
        '
        Me.XssXus1.AccessibleDescription = "XssXus0, Sheet1, Row 0, Column 0, "
        Me.XssXus1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XssXus1.FocusRenderer = enhancedfocusindicatorrenderer2
        Me.XssXus1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.XssXus1.HorizontalScrollBar.Name = ""
        enhancedscrollbarrenderer3.ArrowColor = System.Drawing.Color.Black
        enhancedscrollbarrenderer3.ArrowHoveredColor = System.Drawing.Color.Black
        enhancedscrollbarrenderer3.ArrowSelectedColor = System.Drawing.Color.Black
        enhancedscrollbarrenderer3.ButtonBackgroundColor = System.Drawing.Color.Silver
        enhancedscrollbarrenderer3.ButtonBorderColor = System.Drawing.Color.DarkGray
        enhancedscrollbarrenderer3.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        enhancedscrollbarrenderer3.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        enhancedscrollbarrenderer3.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        enhancedscrollbarrenderer3.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        enhancedscrollbarrenderer3.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        enhancedscrollbarrenderer3.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.XssXus1.HorizontalScrollBar.Renderer = enhancedscrollbarrenderer3
        Me.XssXus1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.XssXus1.Location = New System.Drawing.Point(3, 3)
        Me.XssXus1.Name = "XssXus1"
        Me.XssXus1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.XssXus1_Sheet1})
        Me.XssXus1.Size = New System.Drawing.Size(581, 58)
        Me.XssXus1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Metallic
        Me.XssXus1.TabIndex = 36
        Me.XssXus1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.XssXus1.VerticalScrollBar.Name = ""
        enhancedscrollbarrenderer4.ArrowColor = System.Drawing.Color.Black
        enhancedscrollbarrenderer4.ArrowHoveredColor = System.Drawing.Color.Black
        enhancedscrollbarrenderer4.ArrowSelectedColor = System.Drawing.Color.Black
        enhancedscrollbarrenderer4.ButtonBackgroundColor = System.Drawing.Color.Silver
        enhancedscrollbarrenderer4.ButtonBorderColor = System.Drawing.Color.DarkGray
        enhancedscrollbarrenderer4.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        enhancedscrollbarrenderer4.ButtonHoveredBorderColor = System.Drawing.Color.DimGray
        enhancedscrollbarrenderer4.ButtonSelectedBackgroundColor = System.Drawing.Color.DimGray
        enhancedscrollbarrenderer4.ButtonSelectedBorderColor = System.Drawing.Color.Gray
        enhancedscrollbarrenderer4.TrackBarBackgroundColor = System.Drawing.Color.DarkGray
        enhancedscrollbarrenderer4.TrackBarSelectedBackgroundColor = System.Drawing.Color.Gray
        Me.XssXus1.VerticalScrollBar.Renderer = enhancedscrollbarrenderer4
        Me.XssXus1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'XssXus1_Sheet1
        '
        Me.XssXus1_Sheet1.Reset()
        Me.XssXus1_Sheet1.SheetName = "Sheet1"
        Me.XssXus1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '初期セルの範囲(行数と列数)を設定
        Me.XssXus1_Sheet1.ColumnCount = 14
        Me.XssXus1_Sheet1.RowCount = 1
        '列フッターのデフォルト値を設定
        Me.XssXus1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXus1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXus1_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.XssXus1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.XssXus1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXus1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXus1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerMetallic"
        Me.XssXus1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '列見出し項目を設定
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "お客様番号"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "有効期限"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "エディション"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "インストール数"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "ユーザー名"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "メールアドレス"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "パスワード"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "サーバー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "番号"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "カスタマイズ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "開発※"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "有料サービス"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "期限"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "紐付"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "覚書"
        Me.XssXus1_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "<!>"
        '列見出しのデフォルト値を設定
        Me.XssXus1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXus1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXus1_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderMetallic"
        Me.XssXus1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '列見出しの高さを設定
        Me.XssXus1_Sheet1.ColumnHeader.Rows.Get(0).Height = 35.0!
        '列属性をあらかじめ指定
        Me.XssXus1_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.XssXus1_Sheet1.Columns.Get(0).Label = "お客様番号"
        Me.XssXus1_Sheet1.Columns.Get(0).Width = 40.0!
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 29991231.0R
        NumberCellType1.MinimumValue = 20010101.0R
        Me.XssXus1_Sheet1.Columns.Get(1).CellType = NumberCellType1
        Me.XssXus1_Sheet1.Columns.Get(1).Label = "有効期限"
        Me.XssXus1_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(1).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.XssXus1_Sheet1.Columns.Get(2).Label = "エディション"
        Me.XssXus1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(2).Width = 40.0!
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 999999.0R
        NumberCellType2.MinimumValue = 1.0R
        NumberCellType2.SpinButton = True
        Me.XssXus1_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.XssXus1_Sheet1.Columns.Get(3).Label = "インストール数"
        Me.XssXus1_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(3).Width = 40.0!
        TextCellType3.CharacterSet = CType(9, FarPoint.Win.Spread.CellType.CharacterSet)
        Me.XssXus1_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.XssXus1_Sheet1.Columns.Get(4).Label = "ユーザー名"
        Me.XssXus1_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(4).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(5).CellType = TextCellType4
        Me.XssXus1_Sheet1.Columns.Get(5).Label = "メールアドレス"
        Me.XssXus1_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(5).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(6).Label = "パスワード"
        Me.XssXus1_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(6).Width = 80.0!
        NumberCellType3.SpinButton = True
        Me.XssXus1_Sheet1.Columns.Get(7).CellType = NumberCellType3
        Me.XssXus1_Sheet1.Columns.Get(7).Label = "サーバー" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "番号"
        Me.XssXus1_Sheet1.Columns.Get(7).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(8).Label = "カスタマイズ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "開発※"
        Me.XssXus1_Sheet1.Columns.Get(8).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(9).CellType = TextCellType5
        Me.XssXus1_Sheet1.Columns.Get(9).Label = "有料サービス"
        Me.XssXus1_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(9).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(10).Label = "期限"
        Me.XssXus1_Sheet1.Columns.Get(10).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(11).Label = "紐付"
        Me.XssXus1_Sheet1.Columns.Get(11).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(12).Label = "覚書"
        Me.XssXus1_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(12).Width = 40.0!
        Me.XssXus1_Sheet1.Columns.Get(13).Label = "<!>"
        Me.XssXus1_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.XssXus1_Sheet1.Columns.Get(13).Width = 15.0!
        'デフォルトのセルスタイルを設定
        Me.XssXus1_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXus1_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXus1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.XssXus1_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        'フィルター バーのスタイルを設定
        Me.XssXus1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXus1_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXus1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarMetallic"
        Me.XssXus1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '行のフィルター バーのスタイルを設定
        Me.XssXus1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXus1_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXus1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderMetallic"
        Me.XssXus1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '水平方向のグリッド線スタイルを設定
        Me.XssXus1_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.LightGray, System.Drawing.Color.White, System.Drawing.SystemColors.ControlDark)
        '行ヘッダー列の動作を設定
        Me.XssXus1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.XssXus1_Sheet1.RowHeader.Columns.Get(0).Width = 50.0!
        '行ヘッダーのデフォルトのセルスタイルを設定
        Me.XssXus1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXus1_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXus1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderMetallic"
        Me.XssXus1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '行ヘッダーを非表示
        Me.XssXus1_Sheet1.RowHeader.Visible = False
        '選択色設定
        Me.XssXus1_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        'コーナーセルのスタイルを設定
        Me.XssXus1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.XssXus1_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.XssXus1_Sheet1.SheetCornerStyle.Parent = "CornerMetallic"
        Me.XssXus1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        '式の中で項目を参照する際の形式を設定
        Me.XssXus1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '----------------------------------------------------------------------------------------------------------------
        'BtnEsc1
        '----------------------------------------------------------------------------------------------------------------
        Me.BtnEsc1.Image = CType(resources.GetObject("BtnEsc1.Image"), System.Drawing.Image)
        Me.BtnEsc1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEsc1.Location = New System.Drawing.Point(112, 8)
        Me.BtnEsc1.Name = "BtnEsc1"
        Me.BtnEsc1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnEsc1.Size = New System.Drawing.Size(88, 39)
        Me.BtnEsc1.TabIndex = 53
        Me.BtnEsc1.Text = "取消"
        Me.BtnEsc1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEsc1.UseVisualStyleBackColor = True
        '----------------------------------------------------------------------------------------------------------------
        'BtnEnt1
        '----------------------------------------------------------------------------------------------------------------
        Me.BtnEnt1.Image = CType(resources.GetObject("BtnEnt1.Image"), System.Drawing.Image)
        Me.BtnEnt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEnt1.Location = New System.Drawing.Point(16, 8)
        Me.BtnEnt1.Name = "BtnEnt1"
        Me.BtnEnt1.Padding = New System.Windows.Forms.Padding(4)
        Me.BtnEnt1.Size = New System.Drawing.Size(88, 39)
        Me.BtnEnt1.TabIndex = 52
        Me.BtnEnt1.Text = "決定"
        Me.BtnEnt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEnt1.UseVisualStyleBackColor = True
        '----------------------------------------------------------------------------------------------------------------
        'LblPwd1
        '----------------------------------------------------------------------------------------------------------------
        Me.LblPwd1.BackColor = System.Drawing.Color.Indigo
        Me.LblPwd1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPwd1.ForeColor = System.Drawing.Color.White
        Me.LblPwd1.Location = New System.Drawing.Point(16, 70)
        Me.LblPwd1.Name = "LblPwd1"
        Me.LblPwd1.Size = New System.Drawing.Size(200, 27)
        Me.LblPwd1.TabIndex = 78
        Me.LblPwd1.Text = "新パスワード"
        Me.LblPwd1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '----------------------------------------------------------------------------------------------------------------
        'TxtPwd1
        '----------------------------------------------------------------------------------------------------------------
        Me.TxtPwd1.BackColor = System.Drawing.Color.LavenderBlush
        Me.TxtPwd1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtPwd1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtPwd1.Location = New System.Drawing.Point(216, 70)
        Me.TxtPwd1.Name = "TxtPwd1"
        Me.TxtPwd1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPwd1.Size = New System.Drawing.Size(330, 27)
        Me.TxtPwd1.TabIndex = 79
        '----------------------------------------------------------------------------------------------------------------
        'LblPwd0
        '----------------------------------------------------------------------------------------------------------------
        Me.LblPwd0.BackColor = System.Drawing.Color.Indigo
        Me.LblPwd0.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPwd0.ForeColor = System.Drawing.Color.White
        Me.LblPwd0.Location = New System.Drawing.Point(592, 70)
        Me.LblPwd0.Name = "LblPwd0"
        Me.LblPwd0.Size = New System.Drawing.Size(192, 68)
        Me.LblPwd0.TabIndex = 84
        Me.LblPwd0.Text = "英数字??文字～??文字で、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "複雑で長い設定を推奨。"
        Me.LblPwd0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '----------------------------------------------------------------------------------------------------------------
        'LblPwd2
        '----------------------------------------------------------------------------------------------------------------
        Me.LblPwd2.BackColor = System.Drawing.Color.Indigo
        Me.LblPwd2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblPwd2.ForeColor = System.Drawing.Color.White
        Me.LblPwd2.Location = New System.Drawing.Point(16, 110)
        Me.LblPwd2.Name = "LblPwd2"
        Me.LblPwd2.Size = New System.Drawing.Size(200, 27)
        Me.LblPwd2.TabIndex = 81
        Me.LblPwd2.Text = "新パスワード（確認）"
        Me.LblPwd2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '----------------------------------------------------------------------------------------------------------------
        'TxtPwd2
        '----------------------------------------------------------------------------------------------------------------
        Me.TxtPwd2.BackColor = System.Drawing.Color.LavenderBlush
        Me.TxtPwd2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtPwd2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxtPwd2.Location = New System.Drawing.Point(216, 110)
        Me.TxtPwd2.Name = "TxtPwd2"
        Me.TxtPwd2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPwd2.Size = New System.Drawing.Size(330, 27)
        Me.TxtPwd2.TabIndex = 82
        '----------------------------------------------------------------------------------------------------------------
        'LblDsp1
        '----------------------------------------------------------------------------------------------------------------
        Me.LblDsp1.BackColor = System.Drawing.Color.DarkSlateBlue
        Me.LblDsp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDsp1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblDsp1.ForeColor = System.Drawing.Color.AliceBlue
        Me.LblDsp1.Location = New System.Drawing.Point(216, 155)
        Me.LblDsp1.Name = "LblDsp1"
        Me.LblDsp1.Size = New System.Drawing.Size(568, 39)
        Me.LblDsp1.TabIndex = 85
        Me.LblDsp1.Text = "パスワードは 全ユーザー共通ですので、パスワード変更は慎重に行ってください。"
        Me.LblDsp1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '----------------------------------------------------------------------------------------------------------------
        'BtnEye1
        '----------------------------------------------------------------------------------------------------------------
        Me.BtnEye1.Image = CType(resources.GetObject("BtnEye1.Image"), System.Drawing.Image)
        Me.BtnEye1.Location = New System.Drawing.Point(549, 69)
        Me.BtnEye1.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnEye1.Name = "BtnEye1"
        Me.BtnEye1.Size = New System.Drawing.Size(40, 27)
        Me.BtnEye1.TabIndex = 80
        Me.BtnEye1.UseVisualStyleBackColor = True
        '----------------------------------------------------------------------------------------------------------------
        'BtnEye2
        '----------------------------------------------------------------------------------------------------------------
        Me.BtnEye2.Image = CType(resources.GetObject("BtnEye2.Image"), System.Drawing.Image)
        Me.BtnEye2.Location = New System.Drawing.Point(549, 109)
        Me.BtnEye2.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnEye2.Name = "BtnEye2"
        Me.BtnEye2.Size = New System.Drawing.Size(40, 27)
        Me.BtnEye2.TabIndex = 83
        Me.BtnEye2.UseVisualStyleBackColor = True
        '----------------------------------------------------------------------------------------------------------------
        'PasswordChangeForm
        '----------------------------------------------------------------------------------------------------------------
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(804, 215)
        Me.Controls.Add(Me.BtnEye2)
        Me.Controls.Add(Me.BtnEye1)
        Me.Controls.Add(Me.LblDsp1)
        Me.Controls.Add(Me.TxtPwd2)
        Me.Controls.Add(Me.LblPwd2)
        Me.Controls.Add(Me.LblPwd0)
        Me.Controls.Add(Me.TxtPwd1)
        Me.Controls.Add(Me.LblPwd1)
        Me.Controls.Add(Me.PnlTop1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordChangeForm"
        Me.PnlTop1.ResumeLayout(False)
        Me.PnlHid1.ResumeLayout(False)
        CType(Me.XssXus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XssXus1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PnlTop1 As System.Windows.Forms.Panel
    Friend WithEvents BtnEsc1 As System.Windows.Forms.Button
    Friend WithEvents BtnEnt1 As System.Windows.Forms.Button
    Friend WithEvents LblPwd1 As System.Windows.Forms.Label
    Friend WithEvents TxtPwd1 As System.Windows.Forms.TextBox
    Friend WithEvents LblPwd0 As System.Windows.Forms.Label
    Friend WithEvents LblPwd2 As System.Windows.Forms.Label
    Friend WithEvents TxtPwd2 As System.Windows.Forms.TextBox
    Friend WithEvents LblDsp1 As System.Windows.Forms.Label
    Friend WithEvents PnlHid1 As System.Windows.Forms.Panel
    Friend WithEvents XssXus1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents XssXus1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents BtnEye1 As System.Windows.Forms.Button
    Friend WithEvents BtnEye2 As System.Windows.Forms.Button
End Class
