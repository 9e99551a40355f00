''' <summary>
''' Runs a topmost badge window that can be dragged, paints the circled digit ⑧, and keeps its
''' bounds in column 8 of the XssAaf1 grid on FormLauncher.NumberFrameWindow. The stored values are
''' applied on Load and written back on Shown. Later, mouse-up and qualifying resizes write them
''' again. Which resizes qualify depends on b2Fst and on the AppStartup.Window0Changed flag that all
''' badge windows share.
''' </summary>
Public Class BadgeForm8
  ''' <summary>
  ''' Selects this window's column in the grid.
  ''' </summary>
  Private Const z2Knd As Integer = 8
  Private Const z2Nbr As String = "⑧"

  ''' <summary>
  ''' Drag anchor, taken as the client position of the latest left-button press.
  ''' </summary>
  Private o2MouPoint As Point = New Point
  ''' <summary>
  ''' Set until the first call to aFra_SetCoo, so resizes during Load are never saved.
  ''' </summary>
  Private b2Fst As Boolean = True

  Private Sub fra1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    aFra_Prp()
  End Sub

  Private Sub fra1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
    If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
      o2MouPoint = New Point(e.X, e.Y)
    End If
  End Sub
  ''' <summary>
  ''' Moves by the difference between the cursor and the anchor. Pressed at (0,0) with the cursor
  ''' now at (7,-4), the window goes 7 right and 4 up.
  ''' </summary>
  Private Sub fra1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
    If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
      Me.Left = Me.Left + (e.X - o2MouPoint.X)
      Me.Top = Me.Top + (e.Y - o2MouPoint.Y)
    End If
  End Sub
  Private Sub fra1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
    aFra_SetCoo()
  End Sub

  Private Sub fra1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    ' The circled digit is drawn at (0,0), and the font and Graphics created here are disposed
    ' after each paint.
    Dim o2Gra As Graphics = me.CreateGraphics
    Dim o2Fon As New Font("MS UI Gothic", 9, FontStyle.Bold)
    o2Gra.DrawString(z2Nbr, o2Fon, Brushes.Black, 0, 0)
    o2Fon.Dispose()
    o2Gra.Dispose()
  End Sub

  Private Sub fra1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    aFra_SetCoo()
  End Sub

  ''' <summary>
  ''' While the shared AppStartup flag is False, a resize only sets it. Once it is True, every
  ''' resize after the first save stores the bounds.
  ''' </summary>
  Private Sub fra1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
    If Not b2Fst Then
      If AppStartup.Window0Changed Then
        aFra_SetCoo()
      Else
        AppStartup.Window0Changed = True
      End If
    End If
  End Sub

  Private Sub aFra_Prp()
    Me.MinimumSize = New Size(z1Af0MinW, z1Af0MinH)
    Me.BackColor = InputHelper.ReadRegionBackColor(SettingsFile.o1Set.nCboAf0Clr)
    Me.Opacity = InputHelper.ReadRegionOpacity(SettingsFile.o1Set.nCboAf0Opa)
    Me.TopMost = True
    With FormLauncher.NumberFrameWindow
      ' The grid column is z2Knd, and rows 4 to 7 hold left, top, width and height.
      Me.Left = SpreadHelper.nXss_GetNum(.XssAaf1, z2Knd, z1AafRowLft)
      Me.Top = SpreadHelper.nXss_GetNum(.XssAaf1, z2Knd, z1AafRowTop)
      Me.Width = SpreadHelper.nXss_GetNum(.XssAaf1, z2Knd, z1AafRowWid)
      Me.Height = SpreadHelper.nXss_GetNum(.XssAaf1, z2Knd, z1AafRowHei)
    End With
  End Sub
  ''' <summary>
  ''' Forces Left and Top to be at least 1, so Top -30 becomes 1. It then stores all four values as
  ''' text and clears b2Fst.
  ''' </summary>
  Private Sub aFra_SetCoo()
    If Me.Left < 1 Then Me.Left = 1
    If Me.Top < 1 Then Me.Top = 1
    With FormLauncher.NumberFrameWindow
      SpreadHelper.aXss_SetTxt(.XssAaf1, z2Knd, z1AafRowLft, Me.Left.ToString)
      SpreadHelper.aXss_SetTxt(.XssAaf1, z2Knd, z1AafRowTop, Me.Top.ToString)
      SpreadHelper.aXss_SetTxt(.XssAaf1, z2Knd, z1AafRowWid, Me.Width.ToString)
      SpreadHelper.aXss_SetTxt(.XssAaf1, z2Knd, z1AafRowHei, Me.Height.ToString)
    End With
    b2Fst = False
  End Sub

End Class
