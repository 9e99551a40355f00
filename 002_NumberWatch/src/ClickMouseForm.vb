' Gives each marker window a column in a grid, with rows for showing, hiding, resetting and
' test-clicking it and for its position and settings. On load the grid is formatted, its column
' count is set to FrameCount, and every column whose shown-check is already ticked is displayed. A
' button click is turned into one-based column and row numbers, and the row picks the action.
' Showing and hiding tick or clear the shown-check and recolour the position label rows. After the
' first deactivation, each later deactivation saves the data through SaveClipboardData(2).
Option Strict Off
Option Explicit On

Public Class ClickMouseForm

    ''' <summary>
    ''' Starts True so that the first Deactivate is ignored. Only later deactivations save data.
    ''' </summary>
    Dim b2FstDea As Boolean = True
    '******************************************************************
    '　機能：マウスの形(アクティブからの無効化)
    '　引数：sender() 警報コントロール
    '　　　：e キー入力
    '　戻値：なし
    '******************************************************************
    Private Sub ClickMouseForm_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate

        ' The first deactivation only clears the flag and returns without saving.
        If b2FstDea = True Then
            b2FstDea = False
            Exit Sub
        End If

        ' Runs on every deactivation after the first, so changes are saved whenever the form loses
        ' activation.
        SaveClipboardData(2)

    End Sub

    '******************************************************************
    '　機能：表示時
    '　引数：sender,e
    '　戻値：なし
    '******************************************************************
    Private Sub ClickMouseForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        'プロパティ設定
        aAam_Prp()

        'コントロール設定
        aAam_SetCon()

        ' In development mode only, the row above the shown-check row is given a height and made
        ' visible; otherwise it keeps whatever state aAam_Prp left it in.
        If b_Dev() Then

            'テストクリック表示
            With MouseSpread.ActiveSheet.Rows(z1AamRowExi - 1)
                .Height = 20
                .Visible = True
            End With

        End If

    End Sub
    Private Sub ClickMouseForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

    End Sub
    '******************************************************************
    '　機能：クリック（非表示）
    '　引数：sender() 警報コントロール
    '　　　：e イベント情報
    '　戻値：なし
    '******************************************************************
    Private Sub MouseSpread_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles MouseSpread.ButtonClicked

        ' The grid reports zero-based indexes and the z1AamRow constants are one-based. For
        ' example, a click at column 2, row z1AamRowRst - 1 becomes aAam_Btn(3, z1AamRowRst),
        ' which resets marker ③.
        With e
            '列名、行名から操作の決定。
            aAam_Btn(.Column + 1, .Row + 1)
        End With

    End Sub
    '******************************************************************
    '　機能：入力モードOff時(キー無効化)
    '　引数：sender() 警報コントロール
    '　　　：e キー入力
    '　戻値：なし
    '******************************************************************
    Private Sub MouseSpread_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseSpread.EditModeOff

        ' Removes the handler that EditModeOn attached, so the editing control does not keep
        ' aXss_EdtKeyDwn after editing ends.
        RemoveHandler MouseSpread.EditingControl.KeyDown, AddressOf aXss_EdtKeyDwn

    End Sub
    '******************************************************************
    '　機能：入力モードOn時(キー無効化)
    '　引数：sender() 警報コントロール
    '　　　：e キー入力
    '　戻値：なし
    '******************************************************************
    Private Sub MouseSpread_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseSpread.EditModeOn

        ' The key handler is attached only while a cell is being edited. It is paired with the
        ' RemoveHandler in EditModeOff.
        AddHandler MouseSpread.EditingControl.KeyDown, AddressOf aXss_EdtKeyDwn

    End Sub
    '******************************************************************
    '　機能：いろいろ
    '　引数：nCol 列番号
    '　　　：nRow 行番号
    '　戻値：なし
    '******************************************************************
    Private Sub aAam_Btn(ByVal nCol As Integer, ByVal nRow As Integer)

        ' Only the four button rows do anything. A click on any other row, such as a label or
        ' check row, falls through and nothing happens.
        Select Case nRow
            Case z1AamRowDsp
                aAam_Am0Dsp(nCol)
            Case z1AamRowHid
                aAam_Am0Hid(nCol)
            Case z1AamRowRst
                aAam_Rst(nCol)
            Case z1AamRowTst
                aAam_TstClk(nCol)
        End Select

    End Sub
    '******************************************************************
    '　機能：全画面で表示
    '　引数：nCol 列番号
    '　戻値：なし
    '******************************************************************
    Private Sub aAam_Am0Dsp(ByVal nCol As Integer)

        'いちおうログ
        RunCommand("am01", nCol, True)

        'チェック
        aXss_SetChk(MouseSpread, nCol, z1AamRowExi, True)

        'マウスフォームの地の色をラベルと同色にする
        For i As Integer = z1AamRowLft To z1AamRowTop
            ' Black text on Gainsboro shows the position values. The same background is used in
            ' aAam_Am0Hid, so the two states differ only in text colour.
            aXss_Clr(MouseSpread, nCol, i, Color.Black, Color.Gainsboro)
        Next i
    End Sub
    '******************************************************************
    '　機能：全画面で非表示
    '　引数：nCol 列番号
    '　戻値：なし
    '******************************************************************
    Private Sub aAam_Am0Hid(ByVal nCol As Integer)

        'いちおうログ
        RunCommand("am01", nCol, False)

        'チェックはずし
        aXss_SetChk(MouseSpread, nCol, z1AamRowExi, False)

        'マウスフォームの地の色をグレーアウトする
        For i As Integer = z1AamRowLft To z1AamRowTop
            ' The text colour is set to match the background, so the position values fade out
            ' while their cells stay in place.
            aXss_Clr(MouseSpread, nCol, i, Color.Gainsboro, Color.Gainsboro)
        Next i
    End Sub
    '******************************************************************
    '　機能：プロパティ
    '　引数：なし
    '　戻値：なし
    '******************************************************************
    Private Sub aAam_Prp()

        '初期設定
        aXss_Ini(MouseSpread, 1, True, True, True, False, True, False, False, True, True)

        'クリア
        ApplySpreadColors(MouseSpread, 1, 1)

        MouseSpread.Dock = DockStyle.Fill
        ' This must run before aAam_SetCon, which loops from column 1 to FrameCount and reads each
        ' column's shown-check.
        MouseSpread.ActiveSheet.ColumnCount = FrameCount

        'ラベル
        For i As Integer = z1AamRowLft To z1AamRowTop
            ' Formats the rows from z1AamRowLft to z1AamRowTop as labels, passing -1 as the
            ' column. These are the same rows that the show and hide handlers recolour.
            aXss_FmtLbl(MouseSpread, -1, i, True, False, Nothing)
        Next i

        '開始ボタンと復帰チェック
        aXss_FmtCbo(MouseSpread, -1, z1AamRowClk, True)
        aXss_FmtChk(MouseSpread, -1, z1AamRowRtn, True)
    End Sub
    '******************************************************************
    '　機能：復帰位置リセット
    '　引数：nCol 列番号
    '　戻値：なし
    '******************************************************************
    Private Sub aAam_Rst(ByVal nCol As Integer)

        Dim qMst As String
        Dim oFrm As System.Windows.Forms.Form

        ' Maps column 1 to 8 to the circled number used in the message and to the matching
        ' MarkerWindow form.
        Select Case nCol
            Case Is = 1
                qMst = "①"
                oFrm = MarkerWindow01
            Case Is = 2
                qMst = "②"
                oFrm = MarkerWindow02
            Case Is = 3
                qMst = "③"
                oFrm = MarkerWindow03
            Case Is = 4
                qMst = "④"
                oFrm = MarkerWindow04
            Case Is = 5
                qMst = "⑤"
                oFrm = MarkerWindow05
            Case Is = 6
                qMst = "⑥"
                oFrm = MarkerWindow06
            Case Is = 7
                qMst = "⑦"
                oFrm = MarkerWindow07
            Case Is = 8
                qMst = "⑧"
                oFrm = MarkerWindow08
            ' Any other column, for example one beyond 8 when FrameCount is larger, leaves without
            ' asking or changing anything.
            Case Else
                Exit Sub
        End Select

        '確認メッセージ
        q0Msg = "クリックマウスフォーム" & ( qMst ) & "のデータをリセットします。" & vbNewLine & _
                "リセットしてよろしいですか？"
        q0Ttl = "■ リセット ■"
        ' The reset goes ahead only when the dialog returns 1. Any other result leaves the grid
        ' and the window as they were.
        If My.Forms.MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 120, True) <> 1 Then Exit Sub

        '復帰位置のコピー元をクリップボードにコピー
        Dim qClp As String = DefaultClickClipboard()

        '復帰位置にコピー
        aXss_SetClp(MouseSpread, nCol, z1AamRowDsp, nCol, z1AamRowExi, qClp, False, True)

        '移動
        With oFrm
            ' The window is moved to the Left and Top values that were just written into the grid.
            ' It is then hidden through aAam_Am0Hid, which logs the change, clears the shown-check
            ' and greys out the label rows.
            .Left = nXss_GetNum(MouseSpread, nCol, z1AamRowLft)
            .Top = nXss_GetNum(MouseSpread, nCol, z1AamRowTop)
            aAam_Am0Hid(nCol)
        End With
    End Sub
    '******************************************************************
    '　機能：チェックで表示／非表示
    '　引数：なし
    '　戻値：なし
    '******************************************************************
    Private Sub aAam_SetCon()

        ' Only ticked columns are displayed here. Unticked columns keep the colours that aAam_Prp
        ' set.
        For i As Integer = 1 To FrameCount
            If bXss_GetChk(MouseSpread, i, z1AamRowExi) Then
                aAam_Am0Dsp(i)
            End If
        Next i

    End Sub
    '******************************************************************
    '　機能：テストクリック
    '　引数：nCol 列番号
    '　戻値：なし
    '******************************************************************
    Private Sub aAam_TstClk(ByVal nCol As Integer)

        '非表示の場合は、注意メッセージを表示して処理を終了する。
        If Not bXss_GetChk(MouseSpread, nCol, z1AamRowExi) Then
            q0Msg = "クリックマウスフォームが非表示です。" & vbNewLine & _
                    vbNewLine & _
                    "クリックマウスフォームを表示して、クリックする位置に配置してください。"
            q0Ttl = "■ クリックマウスフォーム非表示 ■"
            ' The dialog result is stored in n0Dmy and not used further. The test click depends
            ' only on the shown-check.
            n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(3, q0Msg, q0Ttl, 300, True)
            ' A hidden marker is never test-clicked.
            Exit Sub
        End If

        'クリック設定を読込む
        LoadClickRegions()

        'クリック
        PerformClick(nCol)

    End Sub
End Class
