''' <summary>
''' MainForm is an MDI parent that hosts three docked child windows (number frame, click mouse,
''' numeric watch) and shows exactly one of them at a time through ChangeView, keyed "aaf", "aam" or
''' "aax". Load prepares the panels, applies offline mode and attaches the children hidden. Shown
''' makes them all visible so ChangeView can hide the other two, then restores the position saved on
''' closing in o0App. The first ChangeView binds the clipboard copy ranges. Every ChangeView then
''' turns the per-frame "af01" and "am01" commands on or off to match the chosen view.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' True until the first ChangeView, so the clipboard copy ranges are bound once, with the row
    ''' counts each sheet has at that moment.
    ''' </summary>
    Dim isFirstChange As Boolean = True

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        ' Saved so that Shown can put the window back here on the next start; a minimized or
        ' maximized window saves its normal place.
        o0App.nMdiLft = If(Me.WindowState = FormWindowState.Normal, Me.Left, Me.RestoreBounds.Left)
        o0App.nMdiTop = If(Me.WindowState = FormWindowState.Normal, Me.Top, Me.RestoreBounds.Top)

        SaveClipboardData(5)

    End Sub

    ''' <summary>
    ''' The order matters: PrepareForm may shrink the form and set the offline picture before the
    ''' offline buttons are disabled, and the children are attached hidden last, so nothing shows
    ''' until Shown.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        a_FrmHid(Me, True)

        PrepareForm()

        If o0App.bOfflin Then ApplyOfflineMode()

        AttachChildForms()

    End Sub

    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' All three are made visible first so that ChangeView's Visible checks hide the other two
        ' and reset their buttons and labels to the off colour, leaving the button states
        ' consistent.
        NumberFrameWindow.Visible = True
        ClickMouseWindow.Visible = True
        NumericWatchWindow.Visible = True

        ChangeView("aaf")

        ' A saved pair of (0, 0) counts as no saved position, for example on a first start, so the
        ' form is centred. A pair of (0, 120) is restored as left 0, top 120.
        If o0App.nMdiLft = 0 And o0App.nMdiTop = 0 Then
            a_FrmCtr(Me, False)
        Else
            Me.Left = o0App.nMdiLft
            Me.Top = o0App.nMdiTop
        End If

        Me.Cursor = Cursors.Default

        ' Checked once as soon as the form shows; MaintenanceTimer repeats the same check
        ' afterwards.
        CheckMaintenance(MaintenanceLabel, MaintenanceTimer)

    End Sub

    Private Sub MaintenanceTimer_Tick(sender As Object, e As EventArgs) Handles MaintenanceTimer.Tick

        CheckMaintenance(MaintenanceLabel, MaintenanceTimer)

    End Sub

    ''' <summary>
    ''' Runs only when PrepareForm has enabled the timer, which happens in development mode at
    ''' one-second intervals.
    ''' </summary>
    Private Sub OcrTimer_Tick(sender As Object, e As EventArgs) Handles OcrTimer.Tick

        ControlLabel.Text = qOcr_CtlGet()

    End Sub

    Private Sub NumberFrameButton_Click(sender As Object, e As EventArgs) Handles NumberFrameButton.Click

        ChangeView("aaf")

    End Sub

    Private Sub MouseModeButton_Click(sender As Object, e As EventArgs) Handles MouseModeButton.Click

        ChangeView("aam")

    End Sub

    Private Sub RunButton_Click(sender As Object, e As EventArgs) Handles RunButton.Click

        ChangeView("aax")

    End Sub

    Private Sub BtnBuy1_Click(sender As Object, e As EventArgs) Handles BtnBuy1.Click

        b0Dmy = OpenWebsite(True, "https://www.vendor.example/product/buy.html", False)

    End Sub

    Private Sub BtnEnd1_Click(sender As Object, e As EventArgs) Handles BtnEnd1.Click

        aOcr_CtlEnd()

    End Sub

    Private Sub BtnHlp1_Click(sender As Object, e As EventArgs) Handles BtnHlp1.Click

        ' The help key follows whichever child window is currently visible.
        ShowHelpFor(MainWindow, qAaa_HlpKnd())

    End Sub

    Private Sub BtnHow1_Click(sender As Object, e As EventArgs) Handles BtnHow1.Click

        Call aOcr_CtlHow()

    End Sub

    Private Sub BtnNum1_Click(sender As Object, e As EventArgs) Handles BtnNum1.Click

        Call RunCommand("ExeNum", 0, False)

    End Sub

    Private Sub BtnSet1_Click(sender As Object, e As EventArgs) Handles BtnSet1.Click

        Call RunCommand("set1", 0, False)

    End Sub

#Region "■■■ 常用サブルーチン"

    ''' <summary>
    ''' Each case hides a sibling only if it is visible, re-enables its button and greys its label.
    ''' It then shows the chosen window and disables that window's button so the current view cannot
    ''' be reselected. A key other than the three falls through every case, so it changes no window
    ''' but still turns off every af01 and am01 command below.
    ''' </summary>
    Private Sub ChangeView(ByVal qKnd As String)

        Dim i As Integer

        Dim kOff As Color = Color.RosyBrown
        Dim kOn As Color = Color.MistyRose

        Select Case qKnd

            Case "aaf"

                Me.Text = "『数値見張り番』  「数値枠」"

                If ClickMouseWindow.Visible Then
                    ClickMouseWindow.Visible = False
                    MouseModeButton.Enabled = True
                    MouseModeLabel.BackColor = kOff
                End If
                If NumericWatchWindow.Visible Then
                    NumericWatchWindow.Visible = False
                    RunButton.Enabled = True
                    RunLabel.BackColor = kOff
                End If

                NumberFrameWindow.Visible = True

                NumberFrameButton.Enabled = False
                NumberFrameLabel.BackColor = kOn
                StatusLabel.Text = "　数値枠フォームを、読み取りたい数値に配置してください。"

            Case "aam"

                Me.Text = "『数値見張り番』  「クリックマウス」"

                If NumberFrameWindow.Visible Then
                    NumberFrameWindow.Visible = False
                    NumberFrameButton.Enabled = True
                    NumberFrameLabel.BackColor = kOff
                End If
                If NumericWatchWindow.Visible Then
                    NumericWatchWindow.Visible = False
                    RunButton.Enabled = True
                    RunLabel.BackColor = kOff
                End If

                ClickMouseWindow.Visible = True

                MouseModeButton.Enabled = False
                MouseModeLabel.BackColor = kOn
                StatusLabel.Text = "　クリックマウスフォームを、クリックしたい位置に配置してください。"

            Case "aax"

                Me.Text = "『数値見張り番』  「見張り実行」"

                If NumberFrameWindow.Visible Then
                    NumberFrameWindow.Visible = False
                    NumberFrameButton.Enabled = True
                    NumberFrameLabel.BackColor = kOff
                End If
                If ClickMouseWindow.Visible Then
                    ClickMouseWindow.Visible = False
                    MouseModeButton.Enabled = True
                    MouseModeLabel.BackColor = kOff
                End If

                NumericWatchWindow.Visible = True

                RunButton.Enabled = False
                RunLabel.BackColor = kOn
                StatusLabel.Text = "　［数値読取実行］で数値見張り実行、［数値読取停止］で実行停止します。"

        End Select

        ' Each frame index i from 1 to FrameCount takes its own entry of ReadClipboards,
        ' ClickClipboards and ConditionClipboards, so those arrays must accept index FrameCount.
        If isFirstChange Then

            ' aXss_SetClpへの設定（クリップボードの複製するためのフレームの情報）

            With NumberFrameWindow
                Dim j = .XssAaf1.ActiveSheet.RowCount
                For i = 1 To FrameCount 'フレーム数め
                    Call aXss_SetClp(.XssAaf1, i, 1, i, j, ReadClipboards(i), False, True)
                Next i
            End With

            With ClickMouseWindow
                Dim j = .MouseSpread.ActiveSheet.RowCount
                For i = 1 To FrameCount 'フレーム数め
                    Call aXss_SetClp(.MouseSpread, i, 1, i, j, ClickClipboards(i), False, True)
                Next i
            End With

            With NumericWatchWindow
                Dim j = .ReadingSheet.ActiveSheet.RowCount
                For i = 1 To FrameCount 'フレーム数め
                    Call aXss_SetClp(.ReadingSheet, i, 1, i, j, ConditionClipboards(i), False, True)
                Next i
            End With

            isFirstChange = False

        End If

        ' In the number frame view, af01 is switched on only for frames whose check in the sheet's
        ' last row passes, and unchecked frames are not called. Any other view switches af01 off
        ' for every frame. With FrameCount 3 and frames 1 and 3 checked, "aaf" calls af01 for 1
        ' and 3 with True, and "aam" then calls it for 1, 2 and 3 with False.
        Select Case qKnd

            Case "aaf"
                With NumberFrameWindow
                    Dim j = .XssAaf1.ActiveSheet.RowCount
                    For i = 1 To FrameCount
                        If bXss_GetChk(.XssAaf1, i, j) Then RunCommand("af01", i, True)
                    Next i
                End With

            Case Else
                For i = 1 To FrameCount
                    Call RunCommand("af01", i, False)
                Next i

        End Select

        ' The same rule applies to am01: it is on only for checked frames while the click mouse
        ' view is shown, and off for every frame otherwise.
        Select Case qKnd

            Case "aam"
                With ClickMouseWindow
                    Dim j = .MouseSpread.ActiveSheet.RowCount
                    For i = 1 To FrameCount
                        If bXss_GetChk(.MouseSpread, i, j) Then RunCommand("am01", i, True)
                    Next i
                End With

            Case Else
                For i = 1 To FrameCount
                    Call RunCommand("am01", i, False)
                Next i

        End Select

    End Sub 'ChangeView

    ''' <summary>
    ''' Docking to Fill makes whichever child is visible fill the parent's client area. They start
    ''' hidden, so Shown controls which one appears first.
    ''' </summary>
    Private Sub AttachChildForms()

        With NumberFrameWindow
            .MdiParent = Me
            .Visible = False
            .Dock = DockStyle.Fill
        End With

        With ClickMouseWindow
            .MdiParent = Me
            .Visible = False
            .Dock = DockStyle.Fill
        End With

        With NumericWatchWindow
            .MdiParent = Me
            .Visible = False
            .Dock = DockStyle.Fill
        End With

    End Sub 'AttachChildForms

    ''' <summary>
    ''' The help key of the view on show, as ShowHelpFor takes it: "aaf1", "aam1" or "aax1".
    ''' </summary>
    Friend Function qAaa_HlpKnd() As String
        ' The number frame is tested first. When no child is visible, as before Shown, the result
        ' falls through to "aax1".
        If NumberFrameWindow.Visible Then Return "aaf1"
        If ClickMouseWindow.Visible Then Return "aam1"
        Return "aax1"
    End Function

    ''' <summary>
    ''' Only the two command buttons that call RunCommand are disabled; the other buttons stay
    ''' usable offline.
    ''' </summary>
    Private Sub ApplyOfflineMode()

        BtnNum1.Enabled = False
        BtnSet1.Enabled = False

    End Sub 'ApplyOfflineMode

    Private Sub PrepareForm()

        a_TolTip(BtnHlp1, "表示しているウインドウのヘルプを表示します", 500, 5000)
        a_TolTip(NumberFrameButton, "数値枠フォームを配置します", 500, 5000)
        a_TolTip(MouseModeButton, "クリックマウスフォームを配置します", 500, 5000)
        a_TolTip(RunButton, "数値の見張りを実行します", 500, 5000)

        With o0App
            ' nKndPaid 0 shows the free-version panel. Any other value hides the panel and shrinks
            ' the form by its height so no blank strip remains, and only this branch shows the
            ' offline picture.
            Select Case .nKndPaid
                Case 0

                    '無料版はフォーム表示
                    FreeVersionLabel.Text = "無料版は、一日" & StrConv((3).ToString, vbWide) & "回まで、実行後" & (300).ToString & "秒の使用制限があります。"

                    ' The count is shown against the daily limit of 3, for example "本日 2/3" after
                    ' two uses.
                    TodayCountLabel.Text = "本日 " & o0App.nUseDteS.ToString & "/" & (3).ToString

                    TimeLabel.Text = "使用時間：実行後に計測"

                Case Else
                    '有料版はフォーム非表示
                    FreeVersionPanel.Visible = False
                    Me.Height -= FreeVersionPanel.Height

                    OfflinePicture.Visible = .bOfflin

            End Select

        End With

        StatusLabel.Text = ""

        Me.BackColor = BackgroundColor

        ' The development panel and the OCR timer are switched on together, so ControlLabel
        ' refreshes only in development mode.
        If b_Dev() Then
            PnlDev1.Visible = True
            With OcrTimer
                .Interval = 1000
                .Enabled = True
            End With
        End If

    End Sub 'PrepareForm

#End Region

End Class
