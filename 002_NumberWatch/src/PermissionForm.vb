' Shows a grid of the PCs permitted to use the product and lets the user grant the current PC,
' delete a row, or clear a row's in-use flag, then uploads the whole grid to the cloud. Load turns
' off the shared b0Evt flag, formats the grid and sizes the form. Shown fills the grid from
' o0App.qClpXpm and turns b0Evt back on. Grid edits and button actions set b2Chg, which
' FormClosing checks before letting the form go. aXpm_Ent writes the grid back into o0App.qClpXpm,
' uploads it, waits, sends a mail and closes the form only when the upload succeeded.
Imports NumberWatch.SpreadHelper
Imports NumberWatch.AppFileHelpers
Imports NumberWatch.CloudClient

Public Class PermissionForm
    '-----------------------------------------------------------------------
    '   定数定義
    '-----------------------------------------------------------------------
    Private Const z2FrmTtl As String = "使用許可"
    ''' <summary>
    ''' Minimum height and width, applied in aXpm_Prp, so the grid and status label can't be shrunk
    ''' out of view.
    ''' </summary>
    Private Const z2FrmMinHei As Integer = 300
    Private Const z2FrmMinWid As Integer = 660
    ''' <summary>
    ''' Idle status text, shown from load onward and restored after every upload attempt.
    ''' </summary>
    Private Const z2Dsp1 As String = "マイPC許可等は、クラウド環境再構築で 20秒程度の待機時間を要します。"
    ''' <summary>
    ''' Status text shown only while aXpm_Ent is uploading and waiting.
    ''' </summary>
    Private Const z2Dsp2 As String = "クラウド環境の再構築中です・・・ （そのまま 20秒程度 お待ちください）"

    '-----------------------------------------------------------------------
    '   メンバー定義
    '-----------------------------------------------------------------------
    Private b2Chg As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so that oDataModel_Changed receives the grid's data changes; Load
    ''' assigns it from the active sheet.
    ''' </summary>
    Private WithEvents oDataModel As FarPoint.Win.Spread.Model.DefaultSheetDataModel

    '-----------------------------------------------------------------------
    '   フォームイベント
    '-----------------------------------------------------------------------
    Private Sub PermissionForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Focus()
        ' On -1 the upload runs and this close is cancelled. After a good upload aXpm_Ent clears
        ' b2Chg and calls Close again, so the second pass sees no change; after a failed one b2Chg
        ' stays set. On 0 the form stays open. Any other answer drops the edits.
        Select Case MessageBoxForm.n_UnloadCnf(b2Chg, "決定")
            Case -1
                Call aXpm_Ent()               '実行ボタン処理へ
                e.Cancel = True
                Exit Sub

            Case 0
                e.Cancel = True
                Exit Sub

        End Select

        b2Chg = False
    End Sub

    Private Sub PermissionForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Off so that oDataModel_Changed ignores the data written into the grid while Shown fills
        ' it; Shown turns it back on as its last step.
        b0Evt = False   'イベントの無効化

        oDataModel = CType(PermissionSpread.ActiveSheet.Models.Data, FarPoint.Win.Spread.Model.DefaultSheetDataModel)
        Call a_FrmHid(Me, True)

        Call aXpm_Prp()
    End Sub

    Private Sub PermissionForm_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Call aXpm_SetCon()
        Call aXss_CelMve(PermissionSpread, 3, 1, True, False, False)

        Call a_FrmCtr(Me, False)
        Me.Cursor = Cursors.Default

        b0Evt = True   'イベントの有効化
    End Sub

    '-----------------------------------------------------------------------
    '   ボタンイベント
    '-----------------------------------------------------------------------
    Private Sub BtnEnt1_Click(sender As Object, e As System.EventArgs) Handles BtnEnt1.Click
        Call aXpm_Ent()
    End Sub

    Private Sub BtnEsc1_Click(sender As Object, e As System.EventArgs) Handles BtnEsc1.Click
        Me.Close()
    End Sub

    '-----------------------------------------------------------------------
    '   スプレッドイベント
    '-----------------------------------------------------------------------
    Private Sub PermissionSpread_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles PermissionSpread.ButtonClicked
        Call aXpm_Btn()
    End Sub

    Private Sub PermissionSpread_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles PermissionSpread.Change
        b2Chg = True
    End Sub

    Private Sub PermissionSpread_ColumnWidthChanged(sender As Object, e As FarPoint.Win.Spread.ColumnWidthChangedEventArgs) Handles PermissionSpread.ColumnWidthChanged
        Call aXss_ColWidAdj(PermissionSpread)    '各列幅をとっておく
    End Sub

    Private Sub PermissionSpread_EditModeOff(sender As Object, e As System.EventArgs) Handles PermissionSpread.EditModeOff
        ' Removed when editing ends, paired with the AddHandler below, so each edit session
        ' attaches aXss_EdtKeyDwn to the editing control exactly once.
        RemoveHandler PermissionSpread.EditingControl.KeyDown, AddressOf aXss_EdtKeyDwn           '入力中のキー操作を横取りするイベント解除
    End Sub

    Private Sub PermissionSpread_EditModeOn(sender As Object, e As System.EventArgs) Handles PermissionSpread.EditModeOn
        AddHandler PermissionSpread.EditingControl.KeyDown, AddressOf aXss_EdtKeyDwn             '入力中のキー操作を横取りするイベント追加
    End Sub

    Private Sub PermissionSpread_SubEditorOpening(sender As Object, e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles PermissionSpread.SubEditorOpening
        With PermissionSpread.ActiveSheet
            ' Blocks the sub-editor only for plain Spread text cells and InputMan text box cells;
            ' other cell types still open theirs.
            If TypeOf (.GetCellType(.ActiveRowIndex, .ActiveColumnIndex)) Is FarPoint.Win.Spread.CellType.TextCellType Or
                    TypeOf (.GetCellType(.ActiveRowIndex, .ActiveColumnIndex)) Is GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType Then
                e.Cancel = True
            End If
        End With
    End Sub

    '-----------------------------------------------------------------------
    '   使用許可ボタン処理
    '-----------------------------------------------------------------------
    Private Sub aXpm_Btn()
        Dim z1Col As Integer = 0
        Dim z1Row As Integer = 0
        Dim z2Msg As String = ""
        Dim z2Pcn As String = ""

        ' Reads the current cell position into z1Col and z1Row; the column picks the action and
        ' the row is the PC row acted on.
        Call aXss_CelNow(PermissionSpread, z1Col, z1Row)     '現在セル位置取得
        z2Pcn = qXss_GetTxt(PermissionSpread, 1, z1Row)      '既存使用許可PC名の読込

        ' The in-use check runs before any action. If column 4 holds "1", the user must answer 1
        ' to go on, and the clicked action then proceeds as usual. A click on column 11 for a row
        ' not in use stops here, because there is nothing to release.
        If qXss_GetTxt(PermissionSpread, 4, z1Row) = "1" Then    '既存使用許可PC使用中？
            q0Msg = "既存の使用許可PC（" & z2Pcn & "）が使用中です。" & vbCrLf &
                    "（PCフリーズや強制終了で、使用中のままになっている可能性もあります）" & vbCrLf & vbCrLf &
                    "確実に使用中の場合は、なにもされないことを強くおすすめいたします。" & vbCrLf &
                    "（もし 使用中に強行処理しますと、そのPCが強制終了されます）" & vbCrLf & vbCrLf &
                    "強行処理しますか？" & vbCrLf &
                    "（自信がない場合は、［いいえ］をクリックしてください）"
            q0Ttl = "■ 既存の使用許可PC使用中 ■"
            If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, False) <> 1 Then Exit Sub

        ElseIf z1Col = 11 Then  '使用中解除
            q0Msg = "指定の使用許可PC（" & z2Pcn & "）は、使用中ではありません。"
            q0Ttl = "■ 使用許可PC未使用 ■"
            n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 60, True)
            Exit Sub

        End If

        Select Case z1Col
            Case 9  'マイPC許可   
                '既存の使用許可PC名が空もしくは承諾された場合にマイPC許可をする
                If z2Pcn <> "" Then
                    q0Msg = "既存の使用許可PC（" & z2Pcn & "）を削除し、マイPC（" & o0App.qMyPc & "）を使用許可PCに変更します。" & vbCrLf & vbCrLf &
                            "（変更後は、既存の使用許可PC（" & z2Pcn & "）は接続できなくなります）" & vbCrLf & vbCrLf &
                            "よろしいですか？"

                    q0Ttl = "■ マイPC許可 ■"
                    If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) <> 1 Then Exit Sub
                End If

                z2Msg = "使用許可PCに、マイPCを許可"
                Call aXss_SetTxt(PermissionSpread, 1, z1Row, o0App.qMyPc)        '使用許可PC名をMyPCに設定
                Call aXss_SetTxt(PermissionSpread, 2, z1Row, o0App.qMacAdr)      'MACアドレスをMyPCに設定
                ' Clears columns 3 to 8 first, so the timestamp written next into column 7
                ' survives the clear.
                Call aXss_SetTxt(PermissionSpread, 3, z1Row, 8, z1Row, "")       '使用変数以降をクリア
                Call aXss_SetTxt(PermissionSpread, 7, z1Row, Now.ToString)
                ' Records which row now holds this PC, for use outside this form.
                o0App.nAdmRow = z1Row
                b2Chg = True

            Case 10 '許可PC削除
                q0Msg = "現在行（" & z1Row.ToString & "行目）の許可PCを削除します。" & vbCrLf & vbCrLf &
                        "よろしいですか？"
                q0Ttl = "■ 許可PC削除 ■"
                If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) <> 1 Then Exit Sub

                z2Msg = "現在行（" & z1Row.ToString & "行目）の許可PCを削除"
                ' Clears columns 1 through 8, so the row keeps no name, MAC address or timestamp.
                Call aXss_SetTxt(PermissionSpread, 1, z1Row, 8, z1Row, "")       '使用許可PC名以降をクリア
                b2Chg = True

            Case 11 '使用中解除
                q0Msg = "現在行（" & z1Row.ToString & "行目）の許可PCの使用中を解除します。" & vbCrLf & vbCrLf &
                        "よろしいですか？"
                q0Ttl = "■ 許可PC使用中解除 ■"
                If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) <> 1 Then Exit Sub

                z2Msg = "現在行（" & z1Row.ToString & "行目）の許可PCの使用中を解除"
                ' Only the flag and the timestamp change; the PC name and MAC address stay.
                Call aXss_SetTxt(PermissionSpread, 4, z1Row, "0")        '1 は使用中 / 0は未使用中
                Call aXss_SetTxt(PermissionSpread, 7, z1Row, Now.ToString)
                b2Chg = True

        End Select

        ' Answering 1 uploads right away. Any other answer leaves b2Chg set, so closing later asks
        ' again through FormClosing.
        q0Msg = z2Msg & "しました。" & vbCrLf & vbCrLf &
                "（使用許可の変更を）弊社クラウドサーバーに反映してよろしいですか？" & vbCrLf & vbCrLf &
                "※通常は、［はい］をクリックしてください。" & vbCrLf &
                "　（メモ入力等で）［いいえ］を選んだ場合は、最後に 必ず［決定］をクリックしてください。"
        q0Ttl = "■ " & z2Msg & " ■"

        If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 30, True) = 1 Then Call aXpm_Ent()
    End Sub

    '-----------------------------------------------------------------------
    '   実行ボタン処理
    '-----------------------------------------------------------------------
    Private Sub aXpm_Ent()
        Dim z1Err As Boolean = False
        Dim z1Sts As Integer = 0
        Dim z1Lop As Integer = 0
        Dim z1Ans As String = ""

        Me.Cursor = Cursors.WaitCursor

        ' Refresh repaints the label now, because the upload and the sleep loop below hold the UI
        ' thread until they finish.
        With StatusLabel
            .Text = z2Dsp2
            .BackColor = Color.RosyBrown
            .Refresh()

            With o0App
                ' Copies columns 1 to 8 of all nIstS rows back into o0App.qClpXpm, the same field
                ' aXpm_SetCon loads from. A reopened form therefore shows these edits even if the
                ' upload fails.
                .qClpXpm = qXss_GetClp(PermissionSpread, 1, 1, 8, .nIstS, False)
            End With

            ' On failure the status code and reply are shown, z1Err stays False, and b2Chg is left
            ' as it was, so the form stays open for a retry.
            If Not bSky_UplXusXpm(o0App.qNbx, "", o0App.qClpXpm, z1Sts, z1Ans) Then
                q0Msg = "エラーのため、使用許可処理できませんでした。" & vbCrLf & vbCrLf &
                        "エラー内容(" & z1Sts.ToString & ")： " & z1Ans & vbCrLf & vbCrLf &
                        "考えられる対策を施してから、再試行してください。"
                q0Ttl = "■ 使用許可エラー ■"
                n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 180, True)
            Else
                ' The log upload's result is not checked; it does not affect success.
                b0Dmy = bSky_UplLog(o0App.qClpXpm, z1Sts, z1Ans)

                ' Eighteen one-second sleeps block the form for about 18 seconds, the wait the
                ' status texts announce.
                For z1Lop = 1 To 18
                    Call a_Sleep(1.0F)
                Next

                q0Msg = o0App.qApp & "製品の使用許可内容が、ユーザー様のPC ≪" & o0App.qMyPc & "≫ により変更されました。" & vbCrLf & vbCrLf &
                        "※もし おかしいと感じた場合は、" & o0App.qApp & "製品の「使用許可」でご確認ください。"
                ' z1Err holds the mail result here only to decide whether to add the mail
                ' sentence. It is set True afterwards, so the form closes whether or not the mail
                ' went out.
                z1Err = bSky_MalSnd(q0Msg, 0, "")
                q0Msg = "弊社クラウドサーバーに反映し、使用許可処理できました。"
                If z1Err = True Then
                    q0Msg &= vbCrLf & vbCrLf &
                        "使用許可変更確認用に、ご登録のメールアドレスにメール送信いたしました。"
                End If
                q0Ttl = "■ 使用許可 ■"
                n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 30, True)
                z1Err = True
            End If

        End With

        ' Reached on both paths, so the idle text and colour always return.
        With StatusLabel
            .Text = z2Dsp1
            .BackColor = Color.LightSteelBlue
        End With

        Me.Cursor = Cursors.Default

        ' True only after a successful upload. Clearing b2Chg first lets the FormClosing triggered
        ' by Close pass without a prompt.
        If z1Err = True Then
            b2Chg = False   '変更フラグ無効化
            Me.Close()
        End If
    End Sub

    '-----------------------------------------------------------------------
    '   外観表示
    '-----------------------------------------------------------------------
    Private Sub aXpm_Prp()
        ' Value 1 shows the standalone picture and 2 the cloud picture; any other value shows
        ' neither.
        Select Case o0App.nKndPrd
            Case 1
                StandalonePicture.Visible = True
            Case 2
                CloudPicture.Visible = True
        End Select

        StatusLabel.Text = z2Dsp1

        Call aXss_Ini(PermissionSpread, 1, True, True, True, False, True, False, False, True, True)

        ' Starts from the default colour set, then overrides entry 10 before applying the set to
        ' the grid.
        Call aXss_ClrDef(o0XssClrA)
        o0XssClrA(10) = Color.Black  '最終業務状態
        Call aXss_ClrXss(PermissionSpread, o0XssClrA, 1, 1)

        PermissionSpread.Dock = DockStyle.Fill

        Call aXss_FmtTxt(PermissionSpread, 3, -1, True, 0, False, "", False, False)
        ' Columns 4 to 6 get numeric formatting; column 4 holds the in-use flag that aXpm_Btn
        ' compares with "1".
        Call aXss_FmtNum(PermissionSpread, 4, -1, True, True, True, True, 0, True, 0, 0, True)
        Call aXss_FmtNum(PermissionSpread, 5, -1, True, True, True, True, 0, True, 0, 0, True)
        Call aXss_FmtNum(PermissionSpread, 6, -1, True, True, True, True, 0, True, 0, 0, True)
        Call aXss_FmtTxt(PermissionSpread, 7, -1, False, 0, False, "", False, False)

        Call aXss_FmtLbl(PermissionSpread, 1, -1, True, False, Color.LightSteelBlue)

        Me.MinimumSize = New Size(z2FrmMinWid, z2FrmMinHei)      '最小サイズ

        Me.Text = "「使用許可」"

        '使用行数に応じて、画面の高さを決める

        Select Case o0App.nIstS
            Case 3 To 5
                Me.Height = 370
            Case 6 To 10
                Me.Height = 470
            Case 11 To 15
                Me.Height = 570
            Case 16 To 20
                Me.Height = 670
            Case Is >= 21
                Me.Height = 870
        End Select

    End Sub

    '-----------------------------------------------------------------------
    '   中身をセット
    '-----------------------------------------------------------------------
    Private Sub aXpm_SetCon()
        With PermissionSpread
            .SuspendLayout()

            ' The row count is set before the paste, so that all nIstS rows from qClpXpm have
            ' cells to land in.
            .ActiveSheet.RowCount = o0App.nIstS

            Call aXss_SetClp(PermissionSpread, 1, 1, 8, o0App.nIstS, o0App.qClpXpm, False, True)

            .ResumeLayout()
        End With

    End Sub

    '-----------------------------------------------------------------------
    '   スプレッドを書き換えたときの処理
    '-----------------------------------------------------------------------
    Private Sub oDataModel_Changed(sender As Object, e As FarPoint.Win.Spread.Model.SheetDataModelEventArgs) Handles oDataModel.Changed
        ' Skips changes made while Load and Shown fill the grid, so only user changes mark the
        ' data as changed.
        If Not b0Evt Then Exit Sub

        ' Any data change, including a paste, sets b2Chg, so closing prompts before the edits are
        ' lost.
        b2Chg = True
        Call aXss_DelCpyPst(PermissionSpread)

    End Sub
End Class
