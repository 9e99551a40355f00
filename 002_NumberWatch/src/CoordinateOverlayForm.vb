''' <summary>
''' A 24-pixel, always-on-top marker that the user drags with the left mouse button to pick a screen
''' position. Load takes its colour and opacity from settings and its start position from the
''' click-mouse window's spread. MouseDown and MouseMove drag it. Shown and MouseUp clamp Left and
''' Top to at least 1 and write them back into the same spread cells.
''' </summary>
Public Class CoordinateOverlayForm

    Private Const z2Knd As Integer = 8
    ''' <summary>
    ''' Grab point in client coordinates, recorded on left press; MouseMove measures the cursor's
    ''' drift from it.
    ''' </summary>
    Private o2MouPoint As New Point

    Private Sub mfx_Load(
            ByVal sender As Object,
            ByVal e As System.EventArgs) Handles Me.Load

        aMfx_Prp()

    End Sub

    Private Sub mfx_MouseDown(
            ByVal sender As Object,
            ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        If ((e.Button And MouseButtons.Left) = MouseButtons.Left) Then
            o2MouPoint = New Point(e.X, e.Y)
        End If

    End Sub

    Private Sub mfx_MouseMove(
            ByVal sender As Object,
            ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If ((e.Button And MouseButtons.Left) = MouseButtons.Left) Then
            ' Example: grabbed at (10,10), cursor now at (15,8): the form moves right 5 and up 2,
            ' putting the cursor back at the grab point.
            Left += (e.X - o2MouPoint.X)
            Top += (e.Y - o2MouPoint.Y)
        End If

    End Sub

    Private Sub mfx_MouseUp(
            ByVal sender As Object,
            ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        ' MouseUp fires for any button, so even a right click rewrites the cells.
        aMfx_SetCoo()

    End Sub

    Private Sub mfx_Shown(
            ByVal sender As Object,
            ByVal e As System.EventArgs) Handles MyBase.Shown

        aMfx_SetCoo()

    End Sub

    Private Sub aMfx_Prp()

        Width = 24
        Height = 24
        BackColor = InputHelper.ClickRegionBackColor(SettingsFile.o1Set.nCboAm0Clr)
        Opacity = InputHelper.ClickRegionOpacity(SettingsFile.o1Set.nCboAm0Opa)
        TopMost = True
        With FormLauncher.ClickMouseWindow
            ' Rows 4 and 5 of column z2Knd hold Left and Top; aMfx_SetCoo writes the same cells.
            Left = SpreadHelper.nXss_GetNum(.MouseSpread, z2Knd, z1AamRowLft)
            Top = SpreadHelper.nXss_GetNum(.MouseSpread, z2Knd, z1AamRowTop)
        End With

    End Sub

    Private Sub aMfx_SetCoo()

        ' A position such as -30 becomes 1, both on screen and in the stored cell.
        If (Left < 1) Then
            Left = 1
        End If
        If (Top < 1) Then
            Top = 1
        End If
        With FormLauncher.ClickMouseWindow
            SpreadHelper.aXss_SetTxt(.MouseSpread, z2Knd, z1AamRowLft, Left.ToString)
            SpreadHelper.aXss_SetTxt(.MouseSpread, z2Knd, z1AamRowTop, Top.ToString)
        End With

    End Sub

End Class
