Public Class MarkerForm4

    ''' <summary>
    ''' Column in MouseSpread this marker reads and writes; row 4 holds left, row 5 top.
    ''' </summary>
    Const z2Knd As Integer = 4

    Private o2MouPoint As Point = New Point
    Private Sub mfx_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        aMfx_Prp()
    End Sub

    Private Sub mfx_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            o2MouPoint = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub mfx_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' Moves by the cursor's offset from the grab point: grabbed at (10,8), now at (13,6),
            ' gives Left +3, Top -2.
            Me.Left += e.X - o2MouPoint.X
            Me.Top += e.Y - o2MouPoint.Y
        End If
    End Sub

    Private Sub mfx_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        aMfx_SetCoo()
    End Sub

    Private Sub mfx_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Writes back on first show, so the column matches the clamped position.
        aMfx_SetCoo()
    End Sub

    Private Sub aMfx_Prp()

        Me.Width = 24
        Me.Height = 24
        Me.BackColor = InputHelper.ClickRegionBackColor(SettingsFile.o1Set.nCboAm0Clr)
        Me.Opacity = InputHelper.ClickRegionOpacity(SettingsFile.o1Set.nCboAm0Opa)

        Me.TopMost = True

        With FormLauncher.ClickMouseWindow
            Me.Left = SpreadHelper.nXss_GetNum(.MouseSpread, z2Knd, z1AamRowLft)
            Me.Top = SpreadHelper.nXss_GetNum(.MouseSpread, z2Knd, z1AamRowTop)
        End With

    End Sub

    Private Sub aMfx_SetCoo()

        ' Raised to 1 before saving, so the column never stores zero or negative coordinates.
        If Me.Left < 1 Then
            Me.Left = 1
        End If
        If Me.Top < 1 Then
            Me.Top = 1
        End If

        With FormLauncher.ClickMouseWindow
            SpreadHelper.aXss_SetTxt(.MouseSpread, z2Knd, z1AamRowLft, Me.Left.ToString)
            SpreadHelper.aXss_SetTxt(.MouseSpread, z2Knd, z1AamRowTop, Me.Top.ToString)
        End With

    End Sub

End Class
