''' <summary>
''' Lets the user view, edit and save application settings held in SettingsFile.o1Set through two
''' spreadsheet grids (five combo choices and a sound on/off check box) and a label holding the
''' sound file path. Load styles the form and formats the grid cells, then Shown copies the stored
''' values into those cells. Edits set the dirty flag b2Chg, which Save or the close prompt
''' consults. Saving copies the grid values back into o1Set before SettingsFile.SaveSettings writes
''' them. A SoundPlayer field is kept across button clicks so playback can be stopped or replaced.
''' </summary>
Public Class SettingsForm
    Private Const z2FrmTtl As String = "設定"
    Private Const z2FrmMsg As String = "　設定値を設定・保存できます。"
    ''' <summary>
    ''' Created by aSet_SouPly through its ByRef parameter, so it stays Nothing until the first
    ''' successful play request.
    ''' </summary>
    Dim o2Player As System.Media.SoundPlayer
    ''' <summary>
    ''' Dirty flag: set by grid changes only while AppFileHelpers.b0Evt is True, and by browse or
    ''' clear of the sound file; reset after a successful save or once closing goes ahead.
    ''' </summary>
    Dim b2Chg As Boolean = False
#Region "イベント"
    Private Sub set1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Focus()
        ' Result -1 means save first, 0 cancels the close, and any other value closes without
        ' saving; b2Chg is passed so the prompt knows whether anything changed.
        Select Case MessageBoxForm.n_UnloadCnf(b2Chg, "保存")
            Case -1
                ' A failed save keeps the form open so the edits are not lost.
                If bSet_Sve() = False Then
                    e.Cancel = True
                    Exit Sub
                End If
            Case 0
                e.Cancel = True
                Exit Sub
        End Select
        b2Chg = False
    End Sub
    Private Sub set1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call AppFileHelpers.a_FrmHid(Me, True)
        aSet_Prp()
        aSet_Fre()
    End Sub
    Private Sub set1_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Values are filled here rather than in Load because aSet_Prp must first turn the cells
        ' into combo and check box cells.
        aSet_SetCon()
        aSet_Pay()
        AppFileHelpers.a_FrmCtr(Me, False)
        TabSet1.Focus()
        Cursor = Cursors.Default
    End Sub
    Private Sub BtnClo1_Click(sender As Object, e As EventArgs) Handles BtnClo1.Click
        Me.Close()
    End Sub
    Private Sub BtnHlp1_Click(sender As Object, e As EventArgs) Handles BtnHlp1.Click
        InputHelper.ShowHelpFor(Me, "set1")
    End Sub
    Private Sub BtnPay1_Click(sender As Object, e As EventArgs) Handles BtnPay1.Click
        ' The return value is parked in a shared dummy field and not used.
        AppFileHelpers.b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/qfrm/SslUsr.html", False)
    End Sub
    Private Sub BtnRqt1_Click(sender As Object, e As EventArgs) Handles BtnRqt1.Click
        AppFileHelpers.b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/qfrm/SslSmb.html", False)
    End Sub
    Private Sub BtnSitQ_Click(sender As Object, e As EventArgs) Handles BtnSitQ.Click

        AppFileHelpers.b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/qfrm/SslUsr.html", False)
    End Sub
    Private Sub BtnSitS_Click(sender As Object, e As EventArgs) Handles BtnSitS.Click
        AppFileHelpers.b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/smb1/", False)

    End Sub
    Private Sub BtnSitU_Click(sender As Object, e As EventArgs) Handles BtnSitU.Click
        AppFileHelpers.b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/smb1/SmbUpd.html", False)
    End Sub
    Private Sub BtnSitW_Click(sender As Object, e As EventArgs) Handles BtnSitW.Click
        AppFileHelpers.b0Dmy = InputHelper.OpenWebsite(True, "https://www.vendor-site.example/", False)
    End Sub
    Private Sub BtnSve1_Click(sender As Object, e As EventArgs) Handles BtnSve1.Click
        AppFileHelpers.b0Dmy = bSet_Sve()
    End Sub
    Private Sub BtnVer1_Click(sender As Object, e As EventArgs) Handles BtnVer1.Click
        FormLauncher.RunCommand("ver1", 0, False)
    End Sub
    Private Sub TrkSet1_ValueChanged(sender As Object, e As EventArgs) Handles TrkSet1.ValueChanged
        ' Values 1 to 10 map to tenths, so 7 gives 0.7; any other value, including 0, gives full
        ' opacity, so the form can never become fully transparent.
        Select Case TrkSet1.Value
            Case 1 To 10
                Me.Opacity = TrkSet1.Value / 10
            Case Else
                Me.Opacity = 1
        End Select
    End Sub
    Private Sub XssGen1_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles XssGen1.Change
        ' b0Evt is False while aSet_SetCon loads values, so programmatic fills do not mark the
        ' form dirty.
        If AppFileHelpers.b0Evt = True Then b2Chg = True
    End Sub
    Private Sub XssGen1_EditModeOff(sender As Object, e As EventArgs) Handles XssGen1.EditModeOff
        ' Removes the key handler added in EditModeOn so repeated edits do not stack duplicate
        ' subscriptions on the editing control.
        RemoveHandler XssGen1.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
    Private Sub XssGen1_EditModeOn(sender As Object, e As EventArgs) Handles XssGen1.EditModeOn
        AddHandler XssGen1.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
    Private Sub XssSou1_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles XssSou1.ButtonClicked
        With e
            ' The event gives zero-based indices, while aSet_BtnSou expects one-based ones, hence
            ' the +1.
            aSet_BtnSou(.Column + 1, .Row + 1)
        End With
    End Sub
    Private Sub XssSou1_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles XssSou1.Change
        If AppFileHelpers.b0Evt = True Then b2Chg = True
    End Sub
    Private Sub XssSou1_EditModeOff(sender As Object, e As EventArgs) Handles XssSou1.EditModeOff
        RemoveHandler XssSou1.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
    Private Sub XssSou1_EditModeOn(sender As Object, e As EventArgs) Handles XssSou1.EditModeOn
        AddHandler XssSou1.EditingControl.KeyDown, AddressOf SpreadHelper.aXss_EdtKeyDwn
    End Sub
#End Region
#Region "単独"
    ''' <summary>
    ''' Routes button cells in the sound grid by one-based position: row 2 column 1 browses and
    ''' column 2 clears, row 3 column 1 plays and column 2 stops. A click at zero-based column 0,
    ''' row 2 arrives as nCol 1, nRow 3 and plays the sound. Other cells do nothing.
    ''' </summary>
    Private Sub aSet_BtnSou(nCol As Integer, nRow As Integer)
        Select Case nRow
            Case 2
                Select Case nCol
                    Case 1
                        aSet_SouRef()
                    Case 2
                        aSet_SouCls()
                End Select
            Case 3
                Select Case nCol
                    Case 1
                        aSet_SouPly(o2Player)
                    Case 2
                        aSet_SouStp(o2Player)
                End Select
        End Select
    End Sub
    Private Sub aSet_Fre()
        ' Any kind other than 1 shows the PicFre1 picture; kind 1 leaves it as it is.
        Select Case AppFileHelpers.o0App.nKndPaid
            Case 1
            Case Else
                PicFre1.Visible = True
        End Select
    End Sub
    Private Sub aSet_Pay()
        If InputHelper.[Function].bAd1 = True Then
            With LblAdd1
                .Text = "１枠追加"
                .ForeColor = Color.Black
                .BackColor = Color.Salmon
            End With
        End If
    End Sub
    Private Sub aSet_Prp()
        InputHelper.StyleForm(Me, StaLbl1, z2FrmTtl, z2FrmMsg)
        AppFileHelpers.a_TolTip(BtnHlp1, "表示しているウインドウのヘルプを表示します", 500, 5000)
        TabPageG.BackColor = AppStartup.BackgroundColor
        TabPageO.BackColor = AppStartup.BackgroundColor
        TabPageS.BackColor = AppStartup.BackgroundColor
        ' Both grids get the same initialisation flags; this must run before any cell formatting
        ' below.
        SpreadHelper.aXss_Ini(XssGen1, 1, True, True, True, False, False, False, False, True, True)
        SpreadHelper.aXss_Ini(XssSou1, 1, True, True, True, False, False, False, False, True, True)
        InputHelper.ApplySpreadColors(XssGen1, 1, 1)
        InputHelper.ApplySpreadColors(XssSou1, 1, 1)
        XssGen1.Dock = DockStyle.Fill
        ' Makes cells 1 to 5 combo cells, the same five cells aSet_SetCon and aSet_SetDat read and
        ' write by index.
        For i As Integer = 1 To 5
            SpreadHelper.aXss_FmtCbo(XssGen1, 1, i, True)
        Next
        SpreadHelper.aXss_FmtLbl(XssGen1, 2, 1, True, False, Nothing)
        SpreadHelper.aXss_FmtLbl(XssGen1, 2, 5, True, False, Nothing)
        XssSou1.Dock = DockStyle.Fill
        SpreadHelper.aXss_FmtChk(XssSou1, 1, 1, True)
        BackColor = AppStartup.BackgroundColor
    End Sub
    Private Sub aSet_SetCon()
        ' Turns off change tracking during the fill; it is switched back on at the end so later
        ' user edits mark the form dirty.
        AppFileHelpers.b0Evt = False
        With XssGen1
            .SuspendLayout()
            With SettingsFile.o1Set
                SpreadHelper.aXss_SetCboIdx(XssGen1, 1, 1, .nCboAf0Opa)
                SpreadHelper.aXss_SetCboIdx(XssGen1, 1, 2, .nCboAf0Clr)
                SpreadHelper.aXss_SetCboIdx(XssGen1, 1, 3, .nCboAm0Opa)
                SpreadHelper.aXss_SetCboIdx(XssGen1, 1, 4, .nCboAm0Clr)
                SpreadHelper.aXss_SetCboIdx(XssGen1, 1, 5, .nCboDblWait)
            End With
            .ResumeLayout()
        End With
        With XssSou1
            .SuspendLayout()
            With SettingsFile.o1Set
                SpreadHelper.aXss_SetChk(XssSou1, 1, 1, .SoundEnabled)
            End With
            .ResumeLayout()
        End With
        LblSou1.Text = SettingsFile.o1Set.SoundFilePath
        AppFileHelpers.b0Evt = True
    End Sub
    ''' <summary>
    ''' Copies every grid value and the sound path back into the shared settings object; it writes
    ''' only to memory, and bSet_Sve saves to disk.
    ''' </summary>
    Private Sub aSet_SetDat()
        With SettingsFile.o1Set
            .nCboAf0Opa = SpreadHelper.nXss_GetCboIdx(XssGen1, 1, 1)
            .nCboAf0Clr = SpreadHelper.nXss_GetCboIdx(XssGen1, 1, 2)
            .nCboAm0Opa = SpreadHelper.nXss_GetCboIdx(XssGen1, 1, 3)
            .nCboAm0Clr = SpreadHelper.nXss_GetCboIdx(XssGen1, 1, 4)
            .nCboDblWait = SpreadHelper.nXss_GetCboIdx(XssGen1, 1, 5)
            .SoundEnabled = SpreadHelper.bXss_GetChk(XssSou1, 1, 1)
            .SoundFilePath = LblSou1.Text
        End With
    End Sub
    Private Sub aSet_SouCls()
        AppFileHelpers.q0Msg = "サウンドファイルをクリアします。" & vbNewLine & vbNewLine & "クリアしてよろしいですか？"
        AppFileHelpers.q0Ttl = "■ サウンドファイルクリア ■"
        Select Case MessageBoxForm.n_MsgBox(2, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True)
            Case 1
                ' An empty path makes aSet_SouPly do nothing until a new file is chosen.
                LblSou1.Text = ""
                b2Chg = True
        End Select
    End Sub
    ''' <summary>
    ''' ByRef lets this replace the caller's field, here o2Player, with the new player so a later
    ''' stop reaches it.
    ''' </summary>
    Private Sub aSet_SouPly(ByRef oPly As System.Media.SoundPlayer)
        If LblSou1.Text = "" Then Exit Sub
        ' Stops any earlier player before a new one is created, so two sounds do not overlap.
        If oPly IsNot Nothing Then aSet_SouStp(oPly)
        Try
            oPly = New System.Media.SoundPlayer(LblSou1.Text)
            oPly.Load()
            oPly.Play()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub aSet_SouRef()
        'qFil：サウンドファイル、qFol：サウンドフォルダ
        Dim qFil, qFol As String
        Dim qSou As String = LblSou1.Text
        ' Splits the current path into folder and file name to seed the open dialog; qSou is
        ' passed ByRef and receives the chosen path.
        AppFileHelpers.b0Dmy = AppFileHelpers.b_FilDiv(qSou, qFol, qFil, "", "", 0, "")
        If AppFileHelpers.ShowOpenFileDialog(71, qFol, qFil, qSou, False, "") = True Then
            LblSou1.Text = qSou
            b2Chg = True
        End If
    End Sub
    Private Sub aSet_SouStp(ByRef oPly As System.Media.SoundPlayer)
        If oPly IsNot Nothing Then oPly.Stop()
    End Sub
    Private Function bSet_Sve() As Boolean
        bSet_Sve = False
        aSet_SetDat()
        ' The in-memory settings are updated even if this write fails. b2Chg then stays True and
        ' the function returns False, so a close in progress is cancelled.
        If SettingsFile.SaveSettings("set") = True Then
            b2Chg = False
            AppFileHelpers.q0Msg = "保存しました。"
            AppFileHelpers.q0Ttl = "■ ファイル保存 ■"
            AppFileHelpers.n0Dmy = MessageBoxForm.n_MsgBox(1, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 10, True)
            bSet_Sve = True
        End If
    End Function
#End Region
End Class
