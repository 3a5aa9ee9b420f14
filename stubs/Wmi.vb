' Stand-in for WMI's scripting interface, which this machine doesn't have. CreateObject finds
' SWbemLocator by its ProgId in the program's folder. The one base board it knows has this
' machine's /etc/machine-id as its serial number.
<ProgId("WbemScripting.SWbemLocator")> _
Public Class SWbemLocator

    Public Function ConnectServer(ByVal server As String, ByVal wmiNamespace As String) As SWbemServices
        Return New SWbemServices
    End Function
End Class

Public Class SWbemServices

    Public Function ExecQuery(ByVal query As String) As Object()
        If query.IndexOf("Win32_BaseBoard", StringComparison.OrdinalIgnoreCase) < 0 Then Return New Object() {}
        Return New Object() {New BaseBoard With {.SerialNumber = File.ReadAllText("/etc/machine-id").Trim}}
    End Function
End Class

Public Class BaseBoard
    Public Property SerialNumber As String
End Class
