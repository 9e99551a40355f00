''' <summary>
''' Modal text-input dialog. q_InpBox copies its arguments into the shared AppFileHelpers.o0InpT
''' record, then shows a fresh InputDialog. The Shown handler fills that instance's controls from
''' the record. The OK button writes the typed text back into qRet, so q_InpBox can return it once
''' ShowDialog ends. Cancel, the close timer or any other close leaves qRet empty.
''' </summary>
Public Class InputDialog

    Public Function q_InpBox(ByVal qTtl As String, _
            ByVal qInpTtl As String, _
            ByVal qInp As String, ByVal bInpIme As Boolean, _
            ByVal qMsg As String, Optional ByVal nTme As Int32 = 60) As String

        With AppFileHelpers.o0InpT
            .qTtl = qTtl                                        'タイトル
            .qInpTtl = qInpTtl                                  '入力項目名
            .qInp = qInp                                        '入力値
            .bInpIme = bInpIme                                  'TRUE:日本語
            .qMsg = qMsg                                        'メッセージ
            .nTme = nTme                                        'タイマー
            ' qRet is cleared before showing, so every close path except OK returns an empty
            ' string.
            .qRet = ""                                          '戻り値
        End With

        ' The new instance reads o0InpT only in its Shown handler, so all fields above must be set
        ' before ShowDialog.
        Dim o_Dialog As New InputDialog
        o_Dialog.Cursor = Cursors.WaitCursor
        o_Dialog.ShowDialog()
        ' A form shown with ShowDialog is not disposed by Close, so it is disposed here after its
        ' result is no longer needed.
        o_Dialog.Dispose()
        Return AppFileHelpers.o0InpT.qRet

    End Function

    Private Sub InputDialog_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        AppFileHelpers.a_FrmHid(Me, True)
    End Sub

    Private Sub InputDialog_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.aInp_SetCon()
        AppFileHelpers.a_FrmCtr(Me, False)
        Me.TxtInp1.Focus()
        ' This restores the wait cursor that q_InpBox set before ShowDialog, once the controls
        ' have been filled.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnEnt1_Click(sender As System.Object, e As System.EventArgs) Handles BtnEnt1.Click
        AppFileHelpers.o0InpT.qRet = Me.TxtInp1.Text
        Me.Close()
    End Sub

    Private Sub BtnEsc1_Click(sender As Object, e As EventArgs) Handles BtnEsc1.Click
        AppFileHelpers.o0InpT.qRet = ""
        Me.Close()
    End Sub

    Private Sub CloseTimer_Tick(sender As Object, e As EventArgs) Handles CloseTimer.Tick
        Me.Close()
    End Sub

    Private Sub TxtInp1_GotFocus(sender As System.Object, e As System.EventArgs) Handles TxtInp1.GotFocus
        AppFileHelpers.a_TxtRev(Me.TxtInp1)
    End Sub

    Private Sub TxtInp1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtInp1.KeyDown
        AppFileHelpers.a_TxtF02(Me.TxtInp1, e)
    End Sub

    Private Sub aInp_SetCon()

        With AppFileHelpers.o0InpT

            '画面項目
            Me.InputLabel.Text = .qInpTtl & "："        '入力項目名
            Me.LblMsg1.Text = .qMsg                     'メッセージ

            'タイマー
            If .nTme > 0 Then
                Me.TimeoutLabel.Text = "ボタンクリック" & vbCrLf & _
                            "しない場合、" & vbCrLf & _
                            .nTme.ToString & "秒後に自動" & vbCrLf & _
                            "取消します。"
                Me.TimeoutLabel.Visible = True
                With Me.CloseTimer
                    ' Interval is in milliseconds, so nTme = 60 gives 60000, and the first tick
                    ' closes the dialog with qRet still empty. An nTme of zero or less leaves the
                    ' timer off and the label hidden.
                    .Interval = 1000 * AppFileHelpers.o0InpT.nTme
                    .Enabled = True
                End With
            End If

            'データセット
            Me.TxtInp1.Text = .qInp
            If .bInpIme Then
                Me.TxtInp1.ImeMode = Windows.Forms.ImeMode.On
            End If

        End With

        Me.Text = AppFileHelpers.o0InpT.qTtl

        Me.TopMost = True
    End Sub

End Class
