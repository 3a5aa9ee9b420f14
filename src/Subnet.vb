' Models one IPv4 address paired with a subnet mask and works out the network's addressing facts
' from them. The constructor stores both strings through their property setters, which also keep
' an unsigned 32-bit integer copy of each. It then derives the rest in integer form: network ID by
' AND, block size from the inverted mask, broadcast as network ID plus block size minus one, then
' host bits, CIDR prefix and address class. Later property reads return these stored results.
' ipStrToLong and LongToIp convert between dotted strings and integers in each direction.
Namespace Pinkie
Public Class Subnet


    Private _ipAddress As String
    Private _subnetMask As String
    Private _networkID As String
    Private _broadcastAddress As String
    Private _blockSize As Long
    Private _AddressClass As String
    Private _cidr As Byte
    Private _hostBits As Byte
    Private _totalSubnets As UInteger

    Private _intIpAddress As UInteger
    Private _intSubnetMask As UInteger
    Private _intNetworkID As UInteger
    Private _intBroadcastAddress As UInteger

    Private _subnets As Array

    Private _bitsUsage As String

    Public Property IpAddress() As String
        Get
            Return _ipAddress
        End Get
        Set(ByVal value As String)
            Me._ipAddress = value
            ' Only the string and its integer copy change here; network ID, broadcast, block size
            ' and the rest are derived just in the constructor, so setting this later leaves them
            ' as they were.
            Me._intIpAddress = Me.ipStrToLong(Me._ipAddress)
        End Set
    End Property


    Public Property SubnetMask() As String
        Get
            Return _subnetMask
        End Get
        Set(ByVal value As String)
            Me._subnetMask = value

            Me._intSubnetMask = Me.ipStrToLong(Me._subnetMask)
        End Set
    End Property


    Public ReadOnly Property NetworkID() As String
        Get
            Return _networkID
        End Get
    End Property

    Public ReadOnly Property BroadcastAddress() As String
        Get
            Return _broadcastAddress
        End Get
    End Property


    Public ReadOnly Property FirstHost() As String
        Get
            'first address is networkID + 1, but a block of one or two addresses has none to skip
            If Me._blockSize <= 2 Then Return Me._networkID
            Return Me.LongToIp(Me._intNetworkID + 1)
        End Get
    End Property


    Public ReadOnly Property LastHost() As String
        Get
            'last address is broadcast - 1, but a block of one or two addresses has none to skip
            If Me._blockSize <= 2 Then Return Me._broadcastAddress
            Return Me.LongToIp(Me._intBroadcastAddress - 1)
        End Get
    End Property


    Public Property BlockSize() As Long
        Get
            Return _blockSize
        End Get
        Set(ByVal value As Long)
            Me._blockSize = value
        End Set
    End Property

    Public ReadOnly Property AddressClass() As String
        Get
            Return _AddressClass

        End Get
    End Property


    Public Property CIDR() As Byte
        Get
            Return _cidr
        End Get
        Set(ByVal value As Byte)
            Me._cidr = value
        End Set
    End Property

    Public Property HostBits() As Byte
        Get
            Return _hostBits
        End Get
        Set(ByVal value As Byte)
            Me._hostBits = value
        End Set
    End Property

    Public Property TotalSubnets() As UInteger
        Get
            Return _totalSubnets
        End Get
        Set(ByVal value As UInteger)
            Me._totalSubnets = value
        End Set
    End Property

    Private Sub CalculateSubnets()
        Me._ipAddress = Me.IpAddress
        Me._subnetMask = Me.SubnetMask
        Me._networkID = CStr(Me.LongAddress(Me._ipAddress) And Me.LongAddress(Me._subnetMask))
        Dim mask As UInteger = CUInt(LongAddress(Me._subnetMask))
        Dim netid As UInteger = ipStrToLong(Me._ipAddress) And ipStrToLong(Me._subnetMask)

        MsgBox("netid: " & netid)
        MsgBox("mask: " & mask.ToString() & vbCrLf & "block: " & (Not mask))
        Dim invertedMask As Long = 4294967295 - mask
        Me._broadcastAddress = CStr(CDbl(Me._networkID) + invertedMask)

    End Sub

    Public Sub New(ByVal Address As String, ByVal Mask As String)
        'constructor
        Me.IpAddress = Address
        Me.SubnetMask = Mask

        Me._intNetworkID = Me._intIpAddress And Me._intSubnetMask

        Me._blockSize = (Not Me._intSubnetMask) + 1
        Me._intBroadcastAddress = Me._intNetworkID + Me._blockSize - 1

        Me._networkID = Me.LongToIp(Me._intNetworkID)
        Me._broadcastAddress = Me.LongToIp(Me._intBroadcastAddress)
        ' Must follow the block size assignment, since getHostBits reads _blockSize when given no
        ' argument; a block of 256 gives 8 host bits and so CIDR 24.
        Me._hostBits = Me.getHostBits()
        Me._cidr = 32 - Me._hostBits

        ' Reads the stored IpAddress, so it relies on the setter above having run first.
        Me.DetemineAddressClass()

    End Sub

    'redundant, we already calculate the block size in constructor
    Private Function getBlockSizeFromMask(ByVal subnetMask As String) As UInteger
        Dim mask As UInteger = ipStrToLong(subnetMask)
        Return (Not mask) - 1

    End Function

    ''' <summary>
    ''' Finds the exponent i for which 2^i equals the block size, testing 0 to 31, so a block of 1
    ''' gives 0. A block of 2^32 matches none of them, and the loop ends and returns 32.
    ''' </summary>
    Private Function getHostBits(Optional ByVal blockSize As Long = 0) As Byte
        'determine how many bits are available to set as host bits. 
        If blockSize = 0 Then blockSize = Me._blockSize

        Dim i As Byte = 0
        While i <= 31
            ' For a block of 256 the loop stops at i = 8.
            If Math.Pow(2, i) = blockSize Then
                Exit While
            End If
            i = i + 1
        End While
        Return i
    End Function

    Public Sub DetemineAddressClass()
        Dim address As String = Me.IpAddress
        Dim ipclass, parts() As String
        Dim byte1 As Byte

        parts = address.Split(".")
        ' Only the first octet is parsed, and a value above 255 does not fit the Byte, so the
        ' conversion raises an overflow.
        byte1 = Int32.Parse(parts(0))
        ' Loopback and broadcast are tested before the class bits, since 127 would otherwise match
        ' Class A and 255 would fall to Class E.
        If byte1 = 127 Then
            ipclass = "Loopback"
        ElseIf byte1 = 255 Then
            ipclass = "Broadcast"
        Else
            ' Each case checks the leading bits of the first octet: 0 for A, 10 for B, 110 for C,
            ' 1110 for D; for 172, shifting right by 6 leaves binary 10, which is 2, so it is
            ' Class B.
            Select Case True
                Case (byte1 >> 7) = 0
                    ipclass = "Class A"
                Case (byte1 >> 6) = 2
                    ipclass = "Class B"
                Case (byte1 >> 5) = 6
                    ipclass = "Class C"
                Case (byte1 >> 4) = 14
                    ipclass = "Class D/Multicast"
                Case Else

                    ipclass = "Class E/Experimental"
            End Select
        End If
        Me._AddressClass = ipclass
    End Sub


    Public Function GetBinaryString(ByVal address As String)
        'determine binary form of IP address
        Dim parts() As String = address.Split(".")
        Dim binarystring As String = ""
        For i As Integer = 0 To parts.Length - 1
            ' Right keeps the last eight characters of the zero-padded base-2 form, so 10 becomes
            ' 00001010, and each octet is followed by a dot.
            binarystring &= Right("00000000" & Convert.ToString(Int32.Parse(parts(i)), 2), 8) & "."
        Next

        ' Drops the dot left after the last octet.
        Return binarystring.Remove(binarystring.Length - 1, 1)
    End Function


    ''' <summary>
    ''' Uses the stored block size rather than the mask: a block of 256 gives 255, shown as
    ''' 0.0.0.255.
    ''' </summary>
    Public Function InverseMask() As String
        'returns the inverse of subnet mask
        Return Me.LongToIp(Me._blockSize - 1)

    End Function

    Public Function InverseMask(ByVal subnetMask As String) As String
        'returns inverse mask
        Dim mask As UInteger = ipStrToLong(subnetMask)

        Return Me.LongToIp(Not mask)

    End Function


    Public Function ipStrToLong(ByVal ipAddress As String) As UInteger
        'returns a long integer from IP address string
        Dim arr As String() = ipAddress.Split(".")
        Dim num As UInteger
        num = CDbl(arr(0)) * (256 ^ 3)
        num += CDbl(arr(1)) * (256 ^ 2)
        num += (CDbl(arr(2)) * (256 ^ 1) + CDbl(arr(3)))
        Return num
    End Function

    Public Function LongToIp(ByVal intLong As UInteger) As String

        Dim dbDotAddress As String = ""
        Dim dbDotOct As Integer
        ' Peels off octets from most to least significant: integer division by 256^i gives the
        ' octet, and the remainder carries into the next pass, so 3232235853 yields 192, 168, 1
        ' and 77.
        For i As Integer = 3 To 0 Step -1
            dbDotOct = CInt(256 ^ i)
            dbDotAddress &= "." & CStr(intLong \ dbDotOct)
            intLong = intLong Mod dbDotOct
        Next i

        ' Each octet was prefixed with a dot, so the leading one is cut off.
        Return dbDotAddress.Substring(1)


    End Function

    Private Function LongAddress(ByVal address As String) As ULong
        'alternative method of getting integer
        Dim ip As System.Net.IPAddress = System.Net.IPAddress.Parse(address)

        Return CType(ip.Address, ULong)

    End Function
    Function IPToInteger(ByVal Expression As String) As ULong
        Try
            Dim IP As System.Net.IPAddress = System.Net.IPAddress.Parse(Expression)

            With IP
                ' GetAddressBytes returns bytes in network order, so the first octet is shifted
                ' into the top eight bits.
                Return (Convert.ToUInt64(.GetAddressBytes(0)) << 24 Or _
                        Convert.ToUInt64(.GetAddressBytes(1)) << 16 Or _
                        Convert.ToUInt64(.GetAddressBytes(2)) << 8 Or _
                        Convert.ToUInt64(.GetAddressBytes(3)))
            End With
        Catch ex As Exception

            Return 0
        End Try
    End Function

    Public Function BitsUsage() As String
        'returns a string of n's and h's representing network bit and host bit
        Dim nethostbits As String = New String("n", Me._cidr) & New String("h", Me._hostBits)
        ' The cidr count of n's plus the hostBits count of h's make 32 characters, cut into four
        ' groups of eight; a /26 gives nnnnnnnn.nnnnnnnn.nnnnnnnn.nnhhhhhh.
        Return String.Format("{0}.{1}.{2}.{3}", Left(nethostbits, 8), Mid(nethostbits, 9, 8), Mid(nethostbits, 17, 8), Right(nethostbits, 8))

    End Function



End Class
End Namespace
