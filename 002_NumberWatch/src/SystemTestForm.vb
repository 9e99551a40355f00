' Runs a test screen for the screen-reading feature. A grid holds a capture rectangle (rows 1–4),
' the physical and colour correction choices (rows 5–6) and a special code (row 7), and a button
' in row 8 runs one capture, correction and OCR pass. Settings come from TextDataFilePath as text
' when the form is shown, are put back by the reset button, and are written back with a screenshot
' by the save button. TempReadRegion carries the grid values from aStx_Red to the image routines,
' and Window0FileName carries the corrected image to the OCR call. b1DevStx decides whether the
' bottom panel shows and whether an unreadable file is fatal, and Shown clears it.
Option Explicit On
Option Infer Off
Option Strict On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.SheetView
Imports System.Drawing.Text
Imports System.Drawing
Public Class SystemTestForm

    ''' <summary>
    ''' Row numbers are 1-based to match the e.Row + 1 conversion in SpreadGrid_ButtonClicked. Rows
    ''' 1 to 7 must stay contiguous because the text copies in bStx_Sve, aStx_Rst and aStx_SetCon
    ''' span row 1 to z2RowSpe.
    ''' </summary>
    Public z2RowLft As Integer = 1
    Public z2RowTop As Integer = 2
    Public z2RowWid As Integer = 3
    Public z2RowHei As Integer = 4
    Public z2RowUpb As Integer = 5
    Public z2RowUpk As Integer = 6
    Public z2RowSpe As Integer = 7
    Public z2RowRed As Integer = 8

    ''' <summary>
    ''' Holds the settings text read in aStx_SetCon. When it is empty and b1DevStx is False, the
    ''' read failed. aStx_Rst reuses it to restore the grid.
    ''' </summary>
    Private q2Clp As String = ""

    Private Sub SystemTestForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Same call with False that aStx_Red makes before capturing. Shown and aStx_Red turn it
        ' back with True, so closing leaves it in the False state.
        RunCommand("af01", 0, False)

    End Sub

    Private Sub SystemTestForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        a_FrmHid(Me, True) '一瞬見えるのを防ぐ

        Call aStx_Prp()

        If b1DevStx = True Then

            BottomPanel.Visible = True

        Else

            BottomPanel.Visible = False

            ' Cutting the client height at BottomPanel.Top drops the panel strip from the window
            ' outside developer mode.
            Me.ClientSize = New Size(Me.ClientSize.Width, BottomPanel.Top) '文字の拡大縮小後の位置で切る

        End If

    End Sub

    Private Sub SystemTestForm_Move(sender As Object, e As EventArgs) Handles Me.Move

        ' Every move snaps the form back to the screen origin.
        Me.Left = 0
        Me.Top = 0

    End Sub

    Private Sub SystemTestForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Call aStx_SetCon()
        ' In this case aStx_SetCon has already shown the error and called Close, so the rest of
        ' the setup is skipped.
        If b1DevStx = False And q2Clp = "" Then Exit Sub 'ファイルエラーで閉じた

        ' Cleared only after aStx_SetCon has run, because that routine and qStx_FilClp use it to
        ' let an unreadable file pass without an error.
        b1DevStx = False

        Call RunCommand("af01", 0, True)

        Call a_FrmCtr(Me, False) '最後に真ん中に移動

        Call aXss_CelMve(SpreadGrid, 1, z2RowRed, True, False, False)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub BtnClo1_Click(sender As Object, e As EventArgs) Handles BtnClo1.Click

        '閉じる

        Me.Close()

    End Sub

    Private Sub BtnDel1_Click(sender As Object, e As EventArgs) Handles BtnDel1.Click

        'システムテストを終了する

        Call aStx_DelEnd()

    End Sub

    Private Sub ResultButton_Click(sender As Object, e As EventArgs) Handles ResultButton.Click

        '弊社での結果画像表示

        ResultImageBox.ImageLocation = q1FilStzPng

    End Sub

    Private Sub BtnRst1_Click(sender As Object, e As EventArgs) Handles BtnRst1.Click

        '弊社設定にセットする

        Call aStx_Rst()

    End Sub

    Private Sub BtnSve1_Click(sender As Object, e As EventArgs) Handles BtnSve1.Click

        'システムテストを保存する

        b0Dmy = bStx_Sve() '戻り値を使わない場合の書き方

    End Sub

    Private Sub SpreadGrid_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles SpreadGrid.ButtonClicked

        With e

            ' Spread reports 0-based indices. Adding 1 matches the z2Row numbers, so a button at
            ' row index 7 arrives as 8, which is z2RowRed.
            Call aStx_Btn(.Column + 1, .Row + 1)

        End With

    End Sub
    Private Sub SpreadGrid_EditModeOff(sender As Object, e As EventArgs) Handles SpreadGrid.EditModeOff

        ' Paired with EditModeOn, so each editing control carries the key handler only while it is
        ' being edited and never collects it twice.
        RemoveHandler SpreadGrid.EditingControl.KeyDown, AddressOf aXss_EdtKeyDwn '旧編集コントロール

    End Sub

    Private Sub SpreadGrid_EditModeOn(sender As Object, e As EventArgs) Handles SpreadGrid.EditModeOn

        AddHandler SpreadGrid.EditingControl.KeyDown, AddressOf aXss_EdtKeyDwn   '新編集コントロール

    End Sub

    Private Sub aStx_Btn(nCol As Integer, nRow As Integer)

        ' Only the read row reacts; buttons in other rows do nothing.
        If nRow = z2RowRed Then

            Call aStx_Red()

        End If

    End Sub

    Private Sub aStx_DelEnd()

        Dim q1FilNme As String

        q0Msg = "システムテスト用ファイルを削除し、システムテストを終了します。" & vbCrLf & vbCrLf _
                 & "削除＆終了してよろしいですか？"
        q0Ttl = "■ 削除＆終了 ■"

        ' Deletion proceeds only when the two-choice box returns 1. Each delete result is
        ' discarded, so one missing file does not stop the other deletes or the close.
        If MessageBoxForm.n_MsgBox(2, q0Msg, q0Ttl, 120, True) = 1 Then

            q1FilNme = TextDataFilePath
            b0Dmy = b_FilDel(q1FilNme, 0, "")

            q1FilNme = q1FilStxPng
            b0Dmy = b_FilDel(q1FilNme, 0, "")

            q1FilNme = q1FilStzPng
            b0Dmy = b_FilDel(q1FilNme, 0, "")

            Me.Close()

        End If


    End Sub

    ''' <summary>
    ''' Shows the unprocessed screen area described by TempReadRegion, so it must run after aStx_Red
    ''' has filled that structure.
    ''' </summary>
    Private Sub aStx_ImgDsp()

        '現状を画像で表示する

        With TempReadRegion

            '現状の画像を読み込み・表示

            '描画先とするImageオブジェクトを作成する
            Dim canvas As New Bitmap(.Width, .Height)
            'ImageオブジェクトのGraphicsオブジェクトを作成する
            Dim g As Graphics = Graphics.FromImage(canvas)
            Call aZzc_ScrCpy(g, New Rectangle(.Left, .nTop, .Width, .Height))
            g.Dispose()

            '表示
            If PicRed1.Image IsNot Nothing Then PicRed1.Image.Dispose()
            ' The old image is disposed first. The new bitmap stays with PicRed1 until the next
            ' read replaces it, while its Graphics was already released.
            PicRed1.Image = canvas

        End With

    End Sub

    ''' <summary>
    ''' Runs from Load before any data is read. It only formats rows, colours and the title; the
    ''' values arrive later through aStx_SetCon.
    ''' </summary>
    Private Sub aStx_Prp()

        Call aXss_Ini(SpreadGrid, 1, True, True, True, False, True, False, False, True, True)

        Call ApplySpreadColors(SpreadGrid, 1, 1)

        With SpreadGrid

            Dim nRow As Integer

            For nRow = z2RowLft To z2RowHei

                Call aXss_FmtLbl(SpreadGrid, 1, nRow, True, False, Nothing)

            Next

        End With

        ' Rows 5 and 6 are read back as text in aStx_Red and converted by ReadUpbToCode and
        ' ReadUpkToCode.
        Call aXss_FmtCbo(SpreadGrid, 1, z2RowUpb, True)   '物理補正
        Call aXss_FmtCbo(SpreadGrid, 1, z2RowUpk, True)   '色補正

        Call aXss_FmtNum(SpreadGrid, 1, z2RowSpe, False, True, True, True, 0, False, 0, 9999999999.0, True)  '＜特殊＞コード

        SheetImageBox.BackColor = BackgroundColor
        PicRed1.BackColor = BackgroundColor
        LblNum1.BackColor = BackgroundColor

        Me.Text = "『数値見張り番』－「システムテスト」"

        Me.BackColor = BackgroundColor

        Me.Left = 0
        Me.Top = 0

    End Sub

    Private Sub aStx_Red()

        '読取実行

        LblNum1.Text = "読取中です・・・" : Call RunCommand("af01", 0, False)
        Call a_DoEvents() : Call a_Sleep(0.15F) : Call a_DoEvents() '枠⓪が消えた画面を取り込むため（X11）

        With TempReadRegion

            .Left = nXss_GetNum(SpreadGrid, 1, z2RowLft)
            .nTop = nXss_GetNum(SpreadGrid, 1, z2RowTop)
            .Width = nXss_GetNum(SpreadGrid, 1, z2RowWid)
            .Height = nXss_GetNum(SpreadGrid, 1, z2RowHei)

            ' The Window0 adjustments are added on top of the grid values. For example, a grid
            ' width of 200 with Window0AdjustWidth of -4 captures 196. Top gets no adjustment.
            .Left += Window0AdjustLeft
            .Width += Window0AdjustWidth
            .Height += Window0AdjustHeight

            .UpbMode = ReadUpbToCode(qXss_GetTxt(SpreadGrid, 1, z2RowUpb))
            .UpkMode = ReadUpkToCode(qXss_GetTxt(SpreadGrid, 1, z2RowUpk))
            .SpecialCode = nXss_GetNum(SpreadGrid, 1, z2RowSpe)

        End With

        ' Order matters. Both captures read TempReadRegion, and the OCR step reads the file that
        ' aStx_RedImg saves, under a name it may have changed.
        aStx_ImgDsp() '現状を画像で表示

        aStx_RedImg() '補正・読取

        Call aOcr_CtlInn(Window0FileName)  'OCR実行

        LblNum1.Text = qOcr_CtlNum()

        Call RunCommand("af01", 0, True)

    End Sub

    ''' <summary>
    ''' Captures TempReadRegion again, rescales it per UpbMode, and may threshold it to black and
    ''' white per UpkMode. It then shows the result in HiddenImageBox and saves it as PNG to
    ''' Window0FileName.
    ''' </summary>
    Private Sub aStx_RedImg()

        Dim nBmpWid As Integer, nBmpHei As Integer
        Dim nDstWid As Integer, nDstHei As Integer, sngThd As Single

        With TempReadRegion

            '物理補正・色補正（上限補正）
            Call aZzc_RedImgUpb(.UpbMode, .SpecialCode, .Width, .Height, nBmpWid, nBmpHei, nDstWid, nDstHei)

            '現状の画像を読み込み・表示

            '描画先とするImageオブジェクトを作成する
            Dim canvas As New Bitmap(nBmpWid, nBmpHei)
            'ImageオブジェクトのGraphicsオブジェクトを作成する
            Dim g As Graphics = Graphics.FromImage(canvas)

            Call aZzc_ScrCpy(g, New Rectangle(.Left, .nTop, .Width, .Height))
            ' The capture is cloned and then drawn back over the same canvas at nDstWid by nDstHei
            ' from the top-left corner, which stretches or shrinks it inside the canvas.
            g.DrawImage(CType(canvas.Clone(), Bitmap), 0, 0, nDstWid, nDstHei)
            g.Dispose()

            '色補正（下限補正）ビット列取得（白と黒でビット列を作成したい場合に使用）
            Call aZzc_RedImgUpk(.UpkMode, .SpecialCode, sngThd)

            ' A threshold of 0 skips binarizing. Every brightness is at least 0, so all pixels
            ' would turn white anyway.
            If sngThd <> 0 Then

                'ビット列取得

                'newする画像のフォーマットを指定
                '1bppIndexed
                '1ビット/ピクセル。０と１で白／黒を表す。（モノクロ二値）
                Dim newBmp As New Bitmap(canvas.Width, canvas.Height, Imaging.PixelFormat.Format1bppIndexed)

                'ロック
                Dim bmpData As System.Drawing.Imaging.BitmapData = _
                    newBmp.LockBits(New Rectangle(0, 0, newBmp.Width, newBmp.Height), _
                                    Imaging.ImageLockMode.WriteOnly, _
                                    newBmp.PixelFormat)

                'newした画像のデータ
                Dim newBits(bmpData.Stride * bmpData.Height - 1) As Byte

                ' The bits start at 0, so pixels darker than sngThd stay palette index 0 and
                ' brighter ones get index 1, which are black and white in the default 1-bit
                ' palette. Rows are addressed by Stride, the padded row length: a width of 100
                ' needs 13 bytes but uses a 16-byte row.
                For y As Integer = 0 To bmpData.Height - 1

                    ' Pixel i lands in byte i >> 3 under mask &H80 >> (i And 7), most significant
                    ' bit first. For example, pixel 10 sets bit &H20 of byte 1 in its row.
                    For i As Integer = 0 To bmpData.Width - 1

                        'sngThd ～１を白、０～sngThdを黒
                        If sngThd <= canvas.GetPixel(i, y).GetBrightness Then

                            'iバイト目の行yビットを立てる
                            newBits((i >> 3) + (bmpData.Stride * y)) _
                                                    = CType(CType(newBits((i >> 3) + (bmpData.Stride * y)), Integer) _
                                                    Or (&H80 >> (i And &H7)), Byte)

                            'Intして、演算して、カッコつけてBytを付けないとだめな点に注意
                            'Byteは0～255を格納するが、-128～127を格納するSByteの頭に「U」をつけただけだとエラー
                            'ビット演算はIntで行われるため、演算結果がByteの範囲を超えエラーになる
                            '単に Convert.ToByte(演算結果)とすると発生した誤差を丸め込む変換が行われる
                            'そのため、ビット操作を行う際は演算結果を自分で丸めキャストする必要がある

                        End If

                    Next

                Next

                'ビット列を画像のデータ領域へコピー
                System.Runtime.InteropServices.Marshal.Copy(newBits, 0, bmpData.Scan0, newBits.Length)

                'ロック解除
                newBmp.UnlockBits(bmpData)

                ' The colour canvas is no longer needed once its pixels are copied. The 1-bit
                ' bitmap replaces it for display and saving.
                canvas.Dispose()
                canvas = newBmp

            End If

            '表示
            HiddenImageBox.Image = canvas

            Dim nCnt As Integer

            ' Allows up to 11 attempts. The first uses the current Window0FileName, and each
            ' failure switches to a new temporary name built from date, time and the attempt
            ' count. After the 11th failure the loop ends with nothing saved, and Window0FileName
            ' keeps the last name tried.
            Do

                Try
                    canvas.Save(Window0FileName, System.Drawing.Imaging.ImageFormat.Png)
                Catch ex1 As Exception
                    nCnt += 1
                    If nCnt > 10 Then Exit Do
                    Window0FileName = "C:/TempWO/" & n_Dte("now").ToString & n_Tme("now").ToString & nCnt.ToString & ".png"
                    Continue Do
                End Try

                Exit Do

            Loop

        End With

    End Sub

    Private Sub aStx_Rst()

        ' Restores rows 1 to 7 from the text read when the form was shown, discarding edits. It
        ' then copies the restored rectangle onto FrameWindow00.
        aXss_SetClp(SpreadGrid, 1, z2RowLft, 1, z2RowSpe, q2Clp, False, True)

        ' Window0Reset stays True only while FrameWindow00 takes the grid's position and size.
        Window0Reset = True

        With FrameWindow00

            .Left = nXss_GetNum(SpreadGrid, 1, z2RowLft)
            .Top = nXss_GetNum(SpreadGrid, 1, z2RowTop)
            .Width = nXss_GetNum(SpreadGrid, 1, z2RowWid)
            .Height = nXss_GetNum(SpreadGrid, 1, z2RowHei)

        End With

        Window0Reset = False

    End Sub

    Private Sub aStx_SetCon()

        Dim q1FilNme As String

        '設定＆表示

        q1FilNme = qStx_FilClp() : q2Clp = q1FilNme

        ' The grid and pictures are reset except in the fatal case. In developer mode an
        ' unreadable file leaves the grid unfilled but still clears the pictures.
        If Not (b1DevStx = False And q2Clp = "") Then

            '弊社設定等にセット
            If q2Clp <> "" Then

                Call aXss_SetClp(SpreadGrid, 1, z2RowLft, 1, z2RowSpe, q2Clp, False, True)

            End If

            LblNum1.Text = "－"

            q1FilNme = q1FilStxPng
            SheetImageBox.ImageLocation = q1FilNme

            PicRed1.Image = Nothing

            ResultImageBox.Image = Nothing

            HiddenImageBox.Image = Nothing

        End If

        If b1DevStx = False And q2Clp = "" Then '処理フォルダ削除中ではない場合

            q0Msg = "ファイルエラーで「システムテスト」を実行できないため、終了します。" & vbCrLf & vbCrLf _
                     & "再度試しても うまくいかない場合は、弊社までお問い合わせください。"
            q0Ttl = "■ システムテスト不正 ■"
            n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 120, True)

            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Writes rows 1 to 7 as text to TextDataFilePath, which qStx_FilClp reads on the next show. It
    ''' then saves a screenshot to q1FilStzPng for ResultButton. Either failure jumps to ERR00 with
    ''' b1Sve still False.
    ''' </summary>
    Private Function bStx_Sve() As Boolean

        Dim q1FilNme As String, n0Ern As Integer, q0Ern As String, q1FilCnt As String
        Dim b1Sve As Boolean

        'システムテスト用ファイル生成

        q1FilNme = TextDataFilePath : q1FilCnt = qXss_GetClp(SpreadGrid, 1, 1, 1, z2RowSpe, False)

LOOP00:

        If WriteFileText(q1FilNme, q1FilCnt, n0Ern, q0Ern) = False Then

            ' A retry repeats the same write. Declining skips the screenshot.
            If MessageBoxForm.b_ErrRetry(n0Ern, "ファイルエラー", q0Ern) = True Then GoTo LOOP00

            GoTo ERR00

        End If

        With ResultImageBox

            Dim canvas As New Bitmap(.Width, .Height)
            Using g As Graphics = Graphics.FromImage(canvas)
                ' The copied screen area starts at point (8, 1) and has ResultImageBox's size. It
                ' does not follow the form's position.
                g.CopyFromScreen(New Point(8, 1), New Point(0, 0), canvas.Size) '1x1の点に注意
            End Using
            .Image = canvas

            Try

                ' A failed PNG save keeps the bitmap on screen but reports failure.
                canvas.Save(q1FilStzPng, System.Drawing.Imaging.ImageFormat.Png)

            Catch ex As Exception

                GoTo ERR00

            End Try

        End With

        b1Sve = True

ERR00:

        ' Success is shown only when b1Sve was reached. Any GoTo ERR00 leaves it False.
        If b1Sve Then

            q0Msg = "保存しました。"
            q0Ttl = "■ 保存成功 ■"
            n0Dmy = MessageBoxForm.n_MsgBox(1, q0Msg, q0Ttl, 30, True)

        Else

            q0Msg = "保存できませんでした。"
            q0Ttl = "■ 保存失敗 ■"
            n0Dmy = MessageBoxForm.n_MsgBox(4, q0Msg, q0Ttl, 30, True)

        End If

        bStx_Sve = b1Sve

    End Function

    ''' <summary>
    ''' Returns the settings file text. If reading fails in developer mode, or the user declines the
    ''' retry, the function ends unassigned and returns Nothing, which the callers' = "" checks
    ''' treat as empty.
    ''' </summary>
    Private Function qStx_FilClp() As String

        Dim n0Ern As Integer, q0Ern As String
        Dim q1FilNme As String, q1Clp As String

LOOP00:

        'システムテスト用ファイル読み込み・クリップ生成

        q1FilNme = TextDataFilePath
        If ReadFileText(q1FilNme, q1Clp, n0Ern, q0Ern) Then GoTo LOOP01

        If b1DevStx = True Then GoTo END00

        If MessageBoxForm.b_ErrRetry(n0Ern, "ファイルエラー", q0Ern) = True Then GoTo LOOP00

        GoTo END00

LOOP01:

        qStx_FilClp = q1Clp

END00:

    End Function

End Class
