Namespace Pinkie
''' <summary>
''' Reads the machine's hardware identity through WMI's scripting interface.
''' </summary>
Public Class HardwareInfo

    Public Function getBoardSerials() As ArrayList
        Dim serials As New ArrayList
        Dim locator As Object = CreateObject("WbemScripting.SWbemLocator")
        Dim service As Object = locator.ConnectServer(".", "root\cimv2")
        For Each board As Object In service.ExecQuery("SELECT SerialNumber FROM Win32_BaseBoard")
            serials.Add(board.SerialNumber)
        Next
        Return serials
    End Function
End Class
End Namespace
