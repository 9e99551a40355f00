' Stand-in for SendInput in the Windows user32.dll (mouse input), for hosts where user32 is not there
' (Linux under Mono, where the call ends in EntryPointNotFoundException). It sends the same button
' presses and releases through X11's XTest extension (libXtst.so.6, Debian's libxtst6) on the display
' the program runs on, at the cursor position, as SendInput does when no move flag is set. On Windows
' the call goes on to user32 as before.
' PerformClick passes the first element of a down/up INPUT array ByRef with a count of 2. A managed
' ByRef reaches that one element only, so the second event is taken to be the release of its button.
Partial Module InputHelper

  Private Declare Auto Sub User32SendInput Lib "user32.dll" Alias "SendInput" (ByVal nInputs As Integer, _
        ByRef pInputs As INPUT, ByVal cbsize As Integer)

  Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal qDisplay As IntPtr) As IntPtr
  Private Declare Function XSync Lib "libX11.so.6" (ByVal oDisplay As IntPtr, ByVal nDiscard As Integer) As Integer
  Private Declare Function XTestFakeButtonEvent Lib "libXtst.so.6" (ByVal oDisplay As IntPtr, ByVal nButton As UInteger, _
        ByVal nIsPress As Integer, ByVal nDelay As UIntPtr) As Integer

  Private o2XDisplay As IntPtr = IntPtr.Zero    'X11 ディスプレイ（初回に接続）

  Public Sub SendInput(ByVal nInputs As Integer, ByRef pInputs As INPUT, ByVal cbsize As Integer)

    If Environment.OSVersion.Platform = PlatformID.Win32NT Then
      User32SendInput(nInputs, pInputs, cbsize)
      Exit Sub
    End If

    ' X11 buttons: 1 left, 3 right.
    Dim nButton As UInteger
    Select Case pInputs.Mouse.dwFlags
      Case MOUSEEVENTF_LEFTDOWN : nButton = 1
      Case MOUSEEVENTF_RIGHTDOWN : nButton = 3
      Case Else : Exit Sub
    End Select

    If o2XDisplay = IntPtr.Zero Then o2XDisplay = XOpenDisplay(IntPtr.Zero)
    If o2XDisplay = IntPtr.Zero Then Exit Sub

    ' Mono grabs the X pointer for a control while a mouse button is held on it (Capture), and X11
    ' then hands every pointer event to that control. A test click pressed on a grid button would
    ' click the grid itself, so such a capture is let go first.
    For Each oFrm As Form In Application.OpenForms
      aXTest_EndCapture(oFrm)
    Next
    ' Mono sends that release, and the cursor move before this call, on its own X connection
    ' without waiting. Reading the cursor position is a round trip on that connection, so both
    ' have reached the X server before the press below.
    Dim oPos As Point = Cursor.Position

    XTestFakeButtonEvent(o2XDisplay, nButton, 1, UIntPtr.Zero)
    If nInputs >= 2 Then XTestFakeButtonEvent(o2XDisplay, nButton, 0, UIntPtr.Zero)
    ' As SendInput has the events in the input stream when it returns, wait until the X server has
    ' taken them: a cursor move that follows on Mono's own connection then comes after the click.
    XSync(o2XDisplay, 0)

  End Sub

  Private Sub aXTest_EndCapture(ByVal oCtl As Control)
    If oCtl.Capture Then oCtl.Capture = False
    For Each oChild As Control In oCtl.Controls
      aXTest_EndCapture(oChild)
    Next
  End Sub

End Module
