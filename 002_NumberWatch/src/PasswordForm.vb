''' <summary>
''' Shows a modal password prompt and returns the typed text. ShowPasswordDialog writes the message,
''' title and starting password into the shared AppFileHelpers.o0PwdT object, then opens a new
''' instance of this form. That instance fills its controls from the object once shown. The Enter
''' and Escape buttons write the result back before closing, and the caller reads qRet and bEnt from
''' the object after the dialog ends.
''' </summary>
Public Class PasswordForm
    Inherits System.Windows.Forms.Form 'PasswordForm

    Public Function ShowPasswordDialog(qMsg As String, qTtl As String, qPwdMry As String, Optional ByRef bRetEnt As Boolean = False) As String
        With AppFileHelpers.o0PwdT
            .qMsg = qMsg
            .qTtl = qTtl
            .qPwdMry = qPwdMry
            ' Resetting here means closing the window any other way returns an empty string with
            ' bEnt False.
            .bEnt = False
            .qRet = ""
        End With
        ' The wait cursor stays until the Shown handler restores the default.
        Dim o As New PasswordForm With {.Cursor = Cursors.WaitCursor}
        o.ShowDialog()
        o.Dispose()
        ' The result is read from the shared object, not the form, so disposing first loses
        ' nothing.
        ShowPasswordDialog = AppFileHelpers.o0PwdT.qRet
        bRetEnt = AppFileHelpers.o0PwdT.bEnt
    End Function 'ShowPasswordDialog

    Private Sub PasswordForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AppFileHelpers.a_FrmHid(Me, True)
        AppFileHelpers.a_TolTip(BtnEye1, "パスワード表示を切り替えます", 500, 5000)

    End Sub 'PasswordForm_Load

    Private Sub PasswordForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        aPwd_SetCon()

        AppFileHelpers.a_FrmCtr(Me, False)
        PasswordBox.Focus()

        Me.Cursor = Cursors.Default
    End Sub 'PasswordForm_Shown

    Private Sub BtnEnt1_Click(sender As Object, e As EventArgs) Handles BtnEnt1.Click

        With AppFileHelpers.o0PwdT
            .bEnt = True
            .qRet = PasswordBox.Text
        End With
        Me.Close()

    End Sub 'BtnEnt1_Click

    Private Sub BtnEsc1_Click(sender As Object, e As EventArgs) Handles BtnEsc1.Click
        With AppFileHelpers.o0PwdT
            .bEnt = False
            .qRet = ""
        End With
        Me.Close()

    End Sub 'BtnEsc1_Click

    Private Sub BtnEye1_Click(sender As Object, e As EventArgs) Handles BtnEye1.Click
        With PasswordBox
            ' A null PasswordChar shows the text plainly, so each click swaps between plain and
            ' "*"-masked display.
            If .PasswordChar = vbNullChar Then
                .PasswordChar = "*"c
            Else
                .PasswordChar = vbNullChar
            End If
            .Focus()
        End With

    End Sub 'BtnEye1_Click

    Private Sub PasswordBox_GotFocus(sender As Object, e As EventArgs) Handles PasswordBox.GotFocus
        AppFileHelpers.a_TxtRev(PasswordBox)

    End Sub 'PasswordBox_GotFocus

    Private Sub PasswordBox_KeyDown(sender As Object, e As KeyEventArgs) Handles PasswordBox.KeyDown
        AppFileHelpers.a_TxtF02(PasswordBox, e)

    End Sub 'PasswordBox_KeyDown

    Private Sub aPwd_SetCon()
        With AppFileHelpers.o0PwdT

            LblMsg1.Text = .qMsg
            ' The box starts filled with the supplied password, so the user can accept it
            ' unchanged.
            PasswordBox.Text = .qPwdMry
            Me.Text = AppFileHelpers.o0PwdT.qTtl
            Me.TopMost = True
        End With

    End Sub 'aPwd_SetCon
End Class
