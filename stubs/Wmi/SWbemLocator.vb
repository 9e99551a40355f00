' Stand-in for the Windows WMI scripting object "WbemScripting.SWbemLocator", which this host does not
' have (no COM). CreateObject finds this class by its ProgId. It answers ConnectServer and the one query
' the program makes, "Select * From Win32_OperatingSystem", with one item whose Version is the Windows
' version this stand-in host reports: the environment variable NUMBERWATCH_WINDOWS_VERSION, else
' Windows 10 ("10.0.19045").
<System.Runtime.InteropServices.ProgId("WbemScripting.SWbemLocator")>
Public Class SWbemLocator
    Public Function ConnectServer() As SWbemLocator
        Return Me
    End Function

    Public Function ExecQuery(ByVal qQuery As String) As List(Of SWbemOperatingSystem)
        Dim oItems As New List(Of SWbemOperatingSystem)
        If qQuery = "Select * From Win32_OperatingSystem" Then oItems.Add(New SWbemOperatingSystem)
        Return oItems
    End Function
End Class

Public Class SWbemOperatingSystem
    Public ReadOnly Property Version As String
        Get
            Dim qVer As String = Environment.GetEnvironmentVariable("NUMBERWATCH_WINDOWS_VERSION")
            If String.IsNullOrEmpty(qVer) Then qVer = "10.0.19045"
            Return qVer
        End Get
    End Property
End Class
