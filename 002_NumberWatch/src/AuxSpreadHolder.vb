' Manages a grid with one column per numeric frame, where button rows show, hide, reset or read
' each frame and label rows hold its position and size. On load the grid is formatted, then every
' frame whose existence checkbox is ticked is shown. Grid button clicks are turned into 1-based
' column and row numbers and dispatched by row. Reading hides the frame, captures the screen
' region under it into a preview, runs OCR on a copy and shows the text before redisplaying the
' frame. Losing focus saves the grid through SaveClipboardData, except the first time.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class AuxSpreadHolder
#Region "共通部"
    ''' <summary>
    ''' Cleared by the first Deactivate, so only that first deactivation skips the save.
    ''' </summary>
    Dim b2FstDea As Boolean = True

    Private Sub aaf1_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        If b2FstDea = True Then                 'グラフフォームによって最初に非アクティブになるのを回避
            b2FstDea = False
            Exit Sub
        End If
        SaveClipboardData(1)
    End Sub
#End Region

#Region "固有の事項"
    ''' <summary>
    ''' aAaf_Prp must run first, because aAaf_SetCon reads the existence checkbox in each of the
    ''' FrameCount columns that aAaf_Prp sets up.
    ''' </summary>
    Private Sub aaf1_Load(sender As Object, e As EventArgs) Handles Me.Load
        aAaf_Prp()
        aAaf_SetCon()
        If b_Dev() Then
            ' Rows() is zero-based while the row constants are 1-based, hence the minus one; in
            ' development mode the existence row is shown at 20 pixels high.
            With XssAaf1.ActiveSheet.Rows(z1AafRowExi - 1)
                .Height = 20
                .Visible = True
            End With
        End If

    End Sub
    Private Sub aaf1_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub
    Private Sub BtnTec1_Click(sender As Object, e As EventArgs) Handles BtnTec1.Click
        RunCommand("tec1", 0, False)
    End Sub
    ''' <summary>
    ''' Spread reports zero-based indices, so one is added to match the 1-based column numbers and
    ''' row constants; a click in the first column acts on frame ①.
    ''' </summary>
    Private Sub XssAaf1_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles XssAaf1.ButtonClicked
        With e
            aAaf_Btn(.Column + 1, .Row + 1)
        End With
    End Sub
    Private Sub XssAaf1_EditModeOff(sender As Object, e As EventArgs) Handles XssAaf1.EditModeOff
        ' Detached when editing ends, pairing with the AddHandler below, so the key handler is
        ' bound only during an edit and never added twice.
        RemoveHandler XssAaf1.EditingControl.KeyDown, AddressOf aXss_EdtKeyDwn
    End Sub
    Private Sub XssAaf1_EditModeOn(sender As Object, e As EventArgs) Handles XssAaf1.EditModeOn
        AddHandler XssAaf1.EditingControl.KeyDown, AddressOf aXss_EdtKeyDwn
    End Sub

    ''' <summary>
    ''' Clicks on any row other than these four button rows do nothing.
    ''' </summary>
    Private Sub aAaf_Btn(nCol As Integer, nRow As Integer)                                              'ボタンクリックに対する動作指定をする
        Select Case nRow
            Case z1AafRowDsp
                aAaf_Af0Dsp(nCol)               '数値枠フォーム表示
            Case z1AafRowHid
                aAaf_Af0Hid(nCol)               '数値枠フォーム非表示
            Case z1AafRowRst
                aAaf_Rst(nCol)                  'この行のデータをリセットする
            Case z1AafRowRed
                aAaf_Red(nCol)                  '読み取りを実行する
        End Select
    End Sub
    Private Sub aAaf_Af0Dsp(nCol As Integer)                                                            '数値枠フォームの表示を行う
        RunCommand("af01", nCol, True)
        aXss_SetChk(XssAaf1, nCol, z1AafRowExi, True)                                    '数値枠の存在を表示に変更
        ' Position and size rows are drawn black on gray so their values read as active again.
        For nRow = z1AafRowLft To z1AafRowHei
            aXss_Clr(XssAaf1, nCol, nRow, Color.Black, Color.Gainsboro)
        Next
    End Sub
    Private Sub aAaf_Af0Hid(nCol As Integer)                                                            '数値枠フォームの非表示を行う
        RunCommand("af01", nCol, False)
        aXss_SetChk(XssAaf1, nCol, z1AafRowExi, False)                                   '数値枠の存在を非表示に変更
        For nRow = z1AafRowLft To z1AafRowHei
            aXss_Clr(XssAaf1, nCol, nRow, Color.Gainsboro, Color.Gainsboro)   'ぱっと見非表示に見えやすくする
        Next
    End Sub

    Private Sub aAaf_ImgDsp(nCol As Integer)                                                            '数値枠の部分の画像を取得して表示する
        With ReadRegions(nCol)
            ' The bitmap takes the size of this column's stored region; a zero width or height
            ' makes the Bitmap constructor throw.
            Dim oBmp As New Bitmap(.Width, .Height)
            Dim oGaf = Graphics.FromImage(oBmp)
            aZzc_ScrCpy(oGaf, New Rectangle(.Left, .nTop, .Width, .Height))        '画面コピーをとる
            oGaf.Dispose()
            ' The previous preview is disposed before replacement so repeated reads do not pile up
            ' undisposed bitmaps.
            If PicImg1.Image IsNot Nothing Then PicImg1.Image.Dispose()
            PicImg1.Image = oBmp
        End With
    End Sub
    Private Sub aAaf_Prp()
        aXss_Ini(XssAaf1, 1, True, True, True, False, True, False, False, True, True)      '初期設定
        ApplySpreadColors(XssAaf1, 1, 1)
        With XssAaf1
            .Dock = DockStyle.Fill
            .ActiveSheet.ColumnCount = FrameCount
        End With
        ' The left-through-height rows are labels, filled by code rather than typed.
        For nRow = z1AafRowLft To z1AafRowHei
            aXss_FmtLbl(XssAaf1, -1, nRow, True, False, Nothing)
        Next
        aXss_FmtCbo(XssAaf1, -1, z1AafRowUpb, True)                                          'コンボボックスを指定
        aXss_FmtCbo(XssAaf1, -1, z1AafRowUpk, True)                                          'コンボボックスを指定
        aXss_FmtNum(XssAaf1, -1, z1AafRowSpe, False, True, True, True, 0, False, 0, 9999999999.0, True)      'テンキー設定
        ' In offline mode the two combo rows and the numeric row are hidden.
        If o0App.bOfflin = True Then
            With XssAaf1.ActiveSheet
                .Rows(z1AafRowUpb - 1).Visible = False                  'オフライン側では非表示とする
                .Rows(z1AafRowUpk - 1).Visible = False
                .Rows(z1AafRowSpe - 1).Visible = False
            End With
        End If

        PicImg1.BackColor = BackgroundColor
        LblNum1.BackColor = BackgroundColor
        If b_Dev() = True Then
            PicImg1.Height = 40
            PicHid1.Visible = True
        End If
    End Sub

    Private Sub aAaf_Red(nCol As Integer)                                               '読み取り実行を行う
#Region "数値枠フォームが非表示の場合はメッセージを出して処理を抜ける"
        ' The dialog's return value is stored but not used; the read stops here.
        If bXss_GetChk(XssAaf1, nCol, z1AafRowExi) = False Then
            q0Msg = "数値枠フォームが非表示です。" & vbCrLf & vbCrLf & _
                    "数値枠フォームを表示して、数値を読み取る部分に配置してください。"
            q0Ttl = "■ 数値枠フォーム非表示 ■"
            n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 300, True)
            Exit Sub
        End If
#End Region

        Dim qNum As String
        LblNum1.Text = "読取中です・・・"
        ' The frame is hidden before capture so its own border is not in the image, and the pause
        ' gives the screen time to repaint.
        RunCommand("af01", nCol, False)
        a_DoEvents() : a_Sleep(0.15) : a_DoEvents()                 '枠が消えた画面を取り込むため（X11）
        ' Must come before aAaf_ImgDsp, which takes its rectangle from ReadRegions.
        LoadReadRegions()                                           '管理用配列に枠の座標を渡す
        aAaf_ImgDsp(nCol)                                           '読み取り対象の画像を表示する

        ' OCR works on the copy placed in PicHid1, which is shown only in development mode, and
        ' its result replaces the reading message.
        aZzc_RedImg(nCol, PicHid1)                                  '画像のコピー
        aOcr_CtlInn(Window0FileName)
        qNum = qOcr_CtlNum()                                '１回目　実行
        LblNum1.Text = qNum
        RunCommand("af01", nCol, True)                           '選択されたフォームを再表示する
    End Sub
    Private Sub aAaf_Rst(nCol As Integer)                                               'その枠のデータをリセットする
#Region "対象となる数値枠フォームの文字と変数をコピーする"
        Dim qMst As String, oFrm As Form
        ' Only columns 1 to 8 have a frame form and symbol; any other column returns without
        ' asking.
        Select Case nCol
            Case 1
                qMst = "①" : oFrm = FrameWindow01
            Case 2
                qMst = "②" : oFrm = FrameWindow02
            Case 3
                qMst = "③" : oFrm = FrameWindow03
            Case 4
                qMst = "④" : oFrm = FrameWindow04
            Case 5
                qMst = "⑤" : oFrm = FrameWindow05
            Case 6
                qMst = "⑥" : oFrm = FrameWindow06
            Case 7
                qMst = "⑦" : oFrm = FrameWindow07
            Case 8
                qMst = "⑧" : oFrm = FrameWindow08
            Case Else
                Exit Sub
        End Select
#End Region
        q0Msg = "数値枠" & qMst & "のデータをリセットします。" & vbCrLf & "リセットしてよろしいですか？"
        q0Ttl = "■ リセット ■"
        ' Continues only when the dialog returns 1. The default text then overwrites this column
        ' from the display row to the existence row, and the form takes its bounds from the
        ' refreshed grid cells before it is hidden.
        If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 120, True) = 1 Then
            Dim qClp As String = DefaultReadClipboard()
            aXss_SetClp(XssAaf1, nCol, z1AafRowDsp, nCol, z1AafRowExi, qClp, False, True)                '一旦クリップボードにコピーする
            Window0Changed = False                    '修正フラグをいったん元に戻す
            With oFrm
                .Left = nXss_GetNum(XssAaf1, nCol, z1AafRowLft)
                .Top = nXss_GetNum(XssAaf1, nCol, z1AafRowTop)
                .Width = nXss_GetNum(XssAaf1, nCol, z1AafRowWid)
                .Height = nXss_GetNum(XssAaf1, nCol, z1AafRowHei)
            End With
            aAaf_Af0Hid(nCol)
        End If
    End Sub
    Private Sub aAaf_SetCon()
        ' Only ticked columns are shown; unticked columns are left as they are.
        For nCol = 1 To FrameCount
            If bXss_GetChk(XssAaf1, nCol, z1AafRowExi) = True Then
                aAaf_Af0Dsp(nCol)
            End If
        Next
    End Sub
#End Region

End Class
