' Runs the main window. On load it copies the six registration fields from the settings file into
' a shared structure, and starts an asynchronous news request whose completion fills the news
' label. The Calculate button checks that every octet of the address and mask is a number, hands
' both to Subnet, and lists each derived value as a two-column row. Menu items open the
' registration-information and activation windows as modal dialogs owned by this window.
Namespace Pinkie
''' <summary>
''' The main window: the subnet calculator, the news from the web service, and a menu that opens
''' the registration-information and activation windows.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' The constructor loads pinkieConfig.xml, so creating this form throws if that file can't be
    ''' loaded.
    ''' </summary>
    Public savedConfig As New Configuration
    ''' <summary>
    ''' Filled in frmMain_Load; before that, every field is Nothing.
    ''' </summary>
    Public softwareRegInfo As regDetails
    Public softwareRegistered As Boolean = False

    Private WithEvents pinkieWebSvc As New pinkieWeb.pinkieWebService

    ''' <summary>
    ''' The registration details shown by frmRegInfo, named as in the settings file.
    ''' </summary>
    Public Structure regDetails
        Public firstName, lastName, email, companyName, regNumber, volumeKey As String
    End Structure

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each name must exist as an element under /configuration/regDetails, since getRegDetails
        ' reads the InnerText of the node it finds.
        softwareRegInfo.firstName = savedConfig.getRegDetails("firstName")
        softwareRegInfo.lastName = savedConfig.getRegDetails("lastName")
        softwareRegInfo.email = savedConfig.getRegDetails("email")
        softwareRegInfo.companyName = savedConfig.getRegDetails("companyName")
        softwareRegInfo.regNumber = savedConfig.getRegDetails("regNumber")
        softwareRegInfo.volumeKey = savedConfig.getRegDetails("volumeKey")

        ' Returns at once; the reply arrives later through getNewsCompleted.
        pinkieWebSvc.getNewsAsync()
    End Sub

    Private Sub pinkieWebSvc_getNewsCompleted(ByVal sender As Object, ByVal e As pinkieWeb.getNewsCompletedEventArgs) Handles pinkieWebSvc.getNewsCompleted
        ' Without the web service the news stays empty.
        If e.Error Is Nothing Then lblNews.Text = e.Result
    End Sub

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        ' Cleared first, so input that fails the octet check leaves the list empty; the check runs
        ' before any row is added.
        lvwResults.Items.Clear()
        Try
            ' Each octet of the address and mask must be a number from 0 to 255.
            For Each octet As String In (txtIpAddress.Text & "." & txtSubnetMask.Text).Split(".")
                Byte.Parse(octet)
            Next

            Dim details As New Subnet(txtIpAddress.Text, txtSubnetMask.Text)
            showDetail("Network ID", details.NetworkID)
            showDetail("Broadcast Address", details.BroadcastAddress)
            showDetail("First Host", details.FirstHost)
            showDetail("Last Host", details.LastHost)
            showDetail("Block Size", CStr(details.BlockSize))
            showDetail("Address Class", details.AddressClass)
            showDetail("CIDR", "/" & details.CIDR)
            showDetail("Host Bits", CStr(details.HostBits))
            showDetail("Inverse Mask", details.InverseMask())
            showDetail("Binary Address", details.GetBinaryString(details.IpAddress))
            showDetail("Binary Mask", details.GetBinaryString(details.SubnetMask))
            showDetail("Bits Usage", details.BitsUsage())
        Catch ex As Exception
            MsgBox("Please enter the IP address and subnet mask as four numbers from 0 to 255." & _
                vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Invalid Address")
        End Try
    End Sub

    Private Sub showDetail(ByVal detail As String, ByVal value As String)
        ' The label goes in the first column and the value in its sub-item, which is what callers
        ' read as SubItems(1).
        lvwResults.Items.Add(detail).SubItems.Add(value)
    End Sub

    Private Sub mnuRegInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegInfo.Click
        Using regInfoWindow As New frmRegInfo
            ' ShowDialog blocks until the window closes, and Using disposes it afterwards, because
            ' a form shown modally isn't disposed when it closes.
            regInfoWindow.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActivate.Click
        Using activateWindow As New frmActivatePinkie
            activateWindow.ShowDialog(Me)
        End Using
    End Sub
End Class
End Namespace
