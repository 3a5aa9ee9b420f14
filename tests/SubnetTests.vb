''' <summary>
''' Exercises the subnet calculator through frmMain. calculate types an address and mask, presses
''' Calculate, and joins the value column of every row with spaces, so the expected strings follow
''' the row order of btnCalculate_Click. Malformed input raises a message box, which closeModal
''' closes while recording its caption.
''' </summary>
Public Class SubnetTests

    Private Function calculate(ByVal address As String, ByVal mask As String) As String
        Using window As New frmMain
            window.Show()
            window.txtIpAddress.Text = address
            window.txtSubnetMask.Text = mask
            window.btnCalculate.PerformClick()
            Return String.Join(" ", window.lvwResults.Items.Cast(Of ListViewItem).Select(Function(item) item.SubItems(1).Text))
        End Using
    End Function

    <Fact>
    Public Sub MainWindowShowsTheSubnetDetails()
        ' A mask of .192 leaves 6 host bits and a block of 64, so 70 falls in the block 64 to 127.
        Assert.Equal("192.168.1.64 192.168.1.127 192.168.1.65 192.168.1.126 64 Class C /26 6 0.0.0.63 " & _
            "11000000.10101000.00000001.01000110 11111111.11111111.11111111.11000000 nnnnnnnn.nnnnnnnn.nnnnnnnn.nnhhhhhh", _
            calculate("192.168.1.70", "255.255.255.192"))
        ' A /12 mask gives a block of 2^20 = 1048576, and 172.20 lies in the range 172.16 to
        ' 172.31.
        Assert.Equal("172.16.0.0 172.31.255.255 172.16.0.1 172.31.255.254 1048576 Class B /12 20 0.15.255.255 " & _
            "10101100.00010100.00000011.00000100 11111111.11110000.00000000.00000000 nnnnnnnn.nnnnhhhh.hhhhhhhh.hhhhhhhh", _
            calculate("172.20.3.4", "255.240.0.0"))
    End Sub

    <Fact>
    Public Sub SingleAddressMaskHasNoHostBits()
        Dim shown As String = calculate("10.0.0.5", "255.255.255.255")
        Assert.StartsWith("10.0.0.5 10.0.0.5 10.0.0.5 10.0.0.5 1 Class A /32 0 0.0.0.0", shown)
        Assert.EndsWith("nnnnnnnn.nnnnnnnn.nnnnnnnn.nnnnnnnn", shown)
        Assert.Contains("/1 31", calculate("10.0.0.5", "128.0.0.0"))
    End Sub

    <Fact>
    Public Sub IPToIntegerGivesTheAddressInNetworkOrder()
        ' 192×16777216 + 168×65536 + 1×256 + 128 = 3232235904.
        Assert.Equal(3232235904UL, New Subnet("192.168.1.128", "255.255.255.0").IPToInteger("192.168.1.128"))
    End Sub

    <Theory>
    <InlineData("", "255.255.255.0")>
    <InlineData("10.0.x.1", "255.255.255.0")>
    <InlineData("10.0.300.1", "255.255.255.0")>
    Public Sub MalformedAddressShowsAMessage(ByVal address As String, ByVal mask As String)
        Dim shown As String = Nothing
        Assert.Equal("Invalid Address", closeModal(Sub() shown = calculate(address, mask)))
        ' calculate still returns once closeModal closes the box, and the list is empty.
        Assert.Equal("", shown)
    End Sub
End Class
