' Keeps one shared instance of each long-lived form and routes menu command strings to the
' routines that show or hide them. RunCommand is the single entry point. qKnd picks the routine,
' nKnd picks which frame or marker form to use (or the mode of the input/output form), and bShow
' chooses Show or Hide. Long-lived forms are module fields, so their state survives between
' showings. One-off dialogs are created on each call, shown modally and disposed when they close.
' The "aaa1" path disposes the main group of forms after the menu closes, so commands that need
' those forms cannot follow it.
Option Explicit On
Option Infer On
Option Strict Off

''' <summary>
''' Module fields are initialised together the first time any member of the module is used, so every
''' form below is constructed at that moment even if it is never shown.
''' </summary>
Module FormLauncher
    '+++++++++++++++++++++++++++++++++++++++++++++++++++
    '  メニュー操作モジュール
    '***************************************************
    Public MainWindow As New MainForm() ' メニューフォーム
    ''' <summary>
    ''' This form and the two that follow are never shown from this module; their only use here is
    ''' being disposed after the menu dialog closes.
    ''' </summary>
    Public NumberFrameWindow As New AuxSpreadHolder()
    Public ClickMouseWindow As New ClickMouseForm()

    Public NumericWatchWindow As New NumericWatchForm()
    ''' <summary>
    ''' StxWindow is reused and never disposed here. A form closed after ShowDialog is hidden rather
    ''' than destroyed, so the next "stx1" reopens the same instance with whatever state it kept.
    ''' </summary>
    Public StxWindow As New SystemTestForm() ' 入出力フォーム

    ''' <summary>
    ''' For "af01", nKnd values 0 to 8 map in order to these nine fields, from FrameWindow00 to
    ''' FrameWindow08.
    ''' </summary>
    Public FrameWindow00 As New CircleZeroFrame()
    Public FrameWindow01 As New CircleOneFrame()
    Public FrameWindow02 As New CircleTwoFrame()
    Public FrameWindow03 As New CircleThreeFrame()
    Public FrameWindow04 As New CircleFourFrame()
    Public FrameWindow05 As New BadgeForm5()
    Public FrameWindow06 As New BadgeForm6()
    Public FrameWindow07 As New BadgeForm7()
    Public FrameWindow08 As New BadgeForm8()

    ''' <summary>
    ''' For "am01", nKnd values 1 to 8 map in order to these eight fields; there is no marker for
    ''' index 0.
    ''' </summary>
    Public MarkerWindow01 As New MarkerForm1()
    Public MarkerWindow02 As New MarkerForm2()
    Public MarkerWindow03 As New MarkerForm3()
    Public MarkerWindow04 As New MarkerForm4()
    Public MarkerWindow05 As New MarkerForm5()
    Public MarkerWindow06 As New MarkerForm6()
    Public MarkerWindow07 As New MarkerForm7()
    Public MarkerWindow08 As New CoordinateOverlayForm()

    ''' <summary>
    ''' qKnd must match one of the literal cases exactly, and an unmatched value does nothing. nKnd
    ''' is read only by "stx1", "af01" and "am01", and bShow only by the last two.
    ''' </summary>
    Sub RunCommand(qKnd As String, Optional nKnd As Integer = 0, Optional bShow As Boolean = False)
        '========================================================
        '  メニューフォームの表示
        '========================================================

        Select Case qKnd
            Case "aaa1"
                ' メニューフォーム("aaa1")の表示
                Call aZzb_Aaa1()

            Case "stx1"
                ' 入出力フォーム("Stx1")の表示
                Call aZzb_Stx1(nKnd)

            Case "fre1"
                ' 解放フォーム("Fre1")の表示
                Call aZzb_Fre1()

            Case "af01"
                ' 汎用ボタンフォーム("Af01")の表示
                Call aZzb_Af01(nKnd, bShow)

            Case "am01"
                ' 手動スイッチフォーム("Am01")の表示
                Call aZzb_Am01(nKnd, bShow)

            Case "fst1"
                ' 初期接続フォーム("fst1")の表示
                Call aZzb_Fst1()

            Case "fst2"
                ' サンプル2フォーム("fst2")の表示
                Call aZzb_Fst2()

            Case "set1"
                ' 設定フォーム("set1")の表示
                Call aZzb_Set1()

            Case "tec1"
                ' テストフォーム("tec1")の表示
                Call aZzb_Tec1()

            Case "ver1"
                ' バージョン("ver1")の表示
                Call aZzb_Ver1()

            Case "ExeNum"
                ' 数値変化ツール起動
                Call aZzb_ExeNum()

        End Select

    End Sub

    Private Sub aZzb_Aaa1()
        '========================================================
        '  メニューフォームの表示
        '========================================================

        With MainWindow
            ' The wait cursor is set on the form before it opens, so it is in place while the
            ' dialog loads.
            .Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' ShowDialog blocks here until the menu closes, and only then are the forms below
            ' disposed.
            .ShowDialog()
       End With

        ' After these four calls NumericWatchWindow, ClickMouseWindow, NumberFrameWindow and
        ' MainWindow cannot be shown again, so "aaa1" works once per run.
        Call NumericWatchWindow.Dispose()
        Call ClickMouseWindow.Dispose()
        Call NumberFrameWindow.Dispose()
        Call MainWindow.Dispose()
    End Sub

    Private Sub aZzb_Af01(nKnd As Integer, bShow As Boolean)
        '========================================================
        '  汎用ボタンフォームの表示
        '========================================================

        ' 表示条件(ON)
        Const _Show As Boolean = True
        ' An nKnd outside 0 to 8 matches no case and is ignored. Show is modeless and returns at
        ' once. Hide keeps the instance alive, so a later Show brings back the same form.
        Select Case nKnd

            Case 0
                If bShow = _Show Then
                    Call FrameWindow00.Show()
                Else
                    Call FrameWindow00.Hide()
                End If

            Case 1
                If bShow = _Show Then
                    Call FrameWindow01.Show()
                Else
                    Call FrameWindow01.Hide()
                End If

            Case 2
                If bShow = _Show Then
                    Call FrameWindow02.Show()
                Else
                    Call FrameWindow02.Hide()
                End If

            Case 3
                If bShow = _Show Then
                    Call FrameWindow03.Show()
                Else
                    Call FrameWindow03.Hide()
                End If

            Case 4
                If bShow = _Show Then
                    Call FrameWindow04.Show()
                Else
                    Call FrameWindow04.Hide()
                End If

            Case 5
                If bShow = _Show Then
                    Call FrameWindow05.Show()
                Else
                    Call FrameWindow05.Hide()
                End If

            Case 6
                If bShow = _Show Then
                    Call FrameWindow06.Show()
                Else
                    Call FrameWindow06.Hide()
                End If

            Case 7
                If bShow = _Show Then
                    Call FrameWindow07.Show()
                Else
                    Call FrameWindow07.Hide()
                End If

            Case 8
                If bShow = _Show Then
                    Call FrameWindow08.Show()
                Else
                    Call FrameWindow08.Hide()
                End If

        End Select

    End Sub

    Private Sub aZzb_Am01(nKnd As Integer, bShow As Boolean)
        '========================================================
        '  手動スイッチフォームの表示
        '========================================================

        ' 表示条件(ON)
        Const _Show As Boolean = True
        ' The default nKnd of 0, or any value above 8, matches no case, so the call leaves every
        ' marker form as it was.
        Select Case nKnd
            Case 1
                If bShow = _Show Then
                    Call MarkerWindow01.Show()
                Else
                    Call MarkerWindow01.Hide()
                End If

            Case 2
                If bShow = _Show Then
                    Call MarkerWindow02.Show()
                Else
                    Call MarkerWindow02.Hide()
                End If

            Case 3
                If bShow = _Show Then
                    Call MarkerWindow03.Show()
                Else
                    Call MarkerWindow03.Hide()
                End If

            Case 4
                If bShow = _Show Then
                    Call MarkerWindow04.Show()
                Else
                    Call MarkerWindow04.Hide()
                End If

            Case 5
                If bShow = _Show Then
                    Call MarkerWindow05.Show()
                Else
                    Call MarkerWindow05.Hide()
                End If

            Case 6
                If bShow = _Show Then
                    Call MarkerWindow06.Show()
                Else
                    Call MarkerWindow06.Hide()
                End If

            Case 7
                If bShow = _Show Then
                    Call MarkerWindow07.Show()
                Else
                    Call MarkerWindow07.Hide()
                End If

            Case 8
                If bShow = _Show Then
                    Call MarkerWindow08.Show()
                Else
                    Call MarkerWindow08.Hide()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Unlike the shared fields, this routine builds a new form on each call, so no state carries
    ''' over from one opening to the next.
    ''' </summary>
    Private Sub aZzb_Fre1()
        '========================================================
        '  解放フォームの表示
        '========================================================
        Dim o1Frm1 As New FreeEditionForm()
        o1Frm1.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Dispose runs only after the modal dialog has closed, which releases the form's window
        ' resources right away rather than waiting for collection.
        Call o1Frm1.ShowDialog()
        Call o1Frm1.Dispose()
    End Sub

    ''' <summary>
    ''' Follows the same create, show modally and dispose pattern as aZzb_Fre1, with a fresh form on
    ''' every call.
    ''' </summary>
    Private Sub aZzb_Fst1()
        '========================================================
        '  初期接続フォームの表示
        '========================================================
        Dim o1Frm1 As New InitialConnectionForm()

        o1Frm1.Cursor = System.Windows.Forms.Cursors.WaitCursor
        o1Frm1.ShowDialog()
        o1Frm1.Dispose()

    End Sub

    ''' <summary>
    ''' Builds a new MainMenuForm on each call, which is separate from the shared MainWindow field.
    ''' </summary>
    Private Sub aZzb_Fst2()
        '========================================================
        '  サンプル２フォームの表示
        '========================================================
        Dim o1Frm1 As New MainMenuForm()

        o1Frm1.Cursor = System.Windows.Forms.Cursors.WaitCursor
        o1Frm1.ShowDialog()
        o1Frm1.Dispose()

    End Sub

    ''' <summary>
    ''' A new SettingsForm is built on every call and disposed on close, so its controls reload from
    ''' scratch each time.
    ''' </summary>
    Private Sub aZzb_Set1()
        '========================================================
        '  設定フォームの表示
        '========================================================
        Dim o1Frm1 As New SettingsForm()
        o1Frm1.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Call o1Frm1.ShowDialog()
        Call o1Frm1.Dispose()
    End Sub

    ''' <summary>
    ''' nKnd 2 sets b1DevStx to True. Any other value, including the default 0 passed when
    ''' RunCommand gets no nKnd, sets it to False.
    ''' </summary>
    Private Sub aZzb_Stx1(nKnd As Integer)
        '========================================================
        '  入出力フォームの表示
        '========================================================
        Select Case nKnd
            ' 内部要素(定数·変数)の確認・設定
            Case 2
                ' The flag is assigned before ShowDialog, so it already holds the chosen mode when
                ' the shared form opens.
                AppStartup.b1DevStx = True

            ' 外部デバイスの動作確認
            Case Else
                AppStartup.b1DevStx = False
        End Select

        ' The shared StxWindow is not disposed after closing, unlike the per-call dialogs, so it
        ' stays available for the next "stx1".
        With StxWindow
            .Cursor = System.Windows.Forms.Cursors.WaitCursor

            Call .ShowDialog()

        End With
    End Sub

    ''' <summary>
    ''' Same per-call pattern as the other one-off dialogs: create, show modally, then dispose.
    ''' </summary>
    Private Sub aZzb_Tec1()
        '========================================================
        '  試作フォームの表示
        '========================================================
        Dim o1Frm1 As New TechniqueHelpForm()
        o1Frm1.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Call o1Frm1.ShowDialog()
        Call o1Frm1.Dispose()
    End Sub

    ''' <summary>
    ''' A fresh AboutDialog is shown modally and disposed on close.
    ''' </summary>
    Private Sub aZzb_Ver1()
        '========================================================
        '  バージョンフォームの表示
        '========================================================
        Dim o1Frm1 As New AboutDialog()
        o1Frm1.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Call o1Frm1.ShowDialog()
        Call o1Frm1.Dispose()
    End Sub

    ''' <summary>
    ''' The tool starts only when the confirmation box returns 1; any other result leaves this
    ''' routine without doing anything.
    ''' </summary>
    Private Sub aZzb_ExeNum()
        '========================================================
        '  数値変化ツール起動
        '========================================================
        ' q0Msg and q0Ttl are shared fields, and this overwrites whatever another caller left in
        ' them.
        AppFileHelpers.q0Msg = _
      "「数値変化ツール」を起動します。" + vbCrLf + _
      vbCrLf + _
      "『数値見張り番』の読取テストにご活用ください。" + vbCrLf + _
      vbCrLf + _
      "「数値変化ツール」を起動してよろしいですか？"
        AppFileHelpers.q0Ttl = "■ 「数値変化ツール」 ■"

        ' The message and title are read back from the shared fields right after being set, so
        ' nothing may run between the assignment and this call.
        If My.Forms.MessageBoxForm.n_MsgBox(2, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True) = 1 Then
            Try
                ' 数値変化ツール
                ' The file name is appended directly to q_AppPth(True), so that path must already
                ' end with a separator. "smb1" is passed as the command-line argument.
                ' Process.Start returns without waiting for the tool to exit.
                Call Process.Start(AppFileHelpers.q_AppPth(True) & z1ExeNum, z1AppId)
            Catch ex As Exception
                ' Inside a Catch block, Err.Number and Err.Description reflect the caught
                ' exception, so the message shows the error from Process.Start.
                AppFileHelpers.q0Msg = _
                  "「数値変化ツール」起動で、エラーが発生しました。" + vbCrLf + _
                  vbCrLf + _
                  "エラー（" + Err.Number.ToString() + "）：" + Err.Description
                AppFileHelpers.q0Ttl = "■ 「数値変化ツール」エラー ■"
                ' The result of the error box is stored in n0Dmy and not checked here, so control
                ' returns to the caller whatever button is pressed.
                AppFileHelpers.n0Dmy = My.Forms.MessageBoxForm.n_MsgBox(4, AppFileHelpers.q0Msg, AppFileHelpers.q0Ttl, 30, True)
            End Try
        End If


    End Sub

End Module
