Imports System.ComponentModel
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

''' <summary>
''' A network card through which readers are scanned: its name and the broadcast address of its
''' first IPv4 address, computed from that address and its mask.
''' </summary>
Public Class EthernetGateway

    ''' <summary>
    ''' A card without an IPv4 address keeps LocalIPBroadcastAddress Nothing and an empty
    ''' BroadcastAddress.
    ''' </summary>
    Public Sub New(ByVal ni_ As NetworkInterface)
        _Name = ni_.Name
        _BroadcastAddress = String.Empty
        For Each uni As UnicastIPAddressInformation In ni_.GetIPProperties().UnicastAddresses
            If uni.Address.AddressFamily <> AddressFamily.InterNetwork OrElse uni.IPv4Mask Is Nothing Then Continue For
            Dim ip() As Byte = uni.Address.GetAddressBytes()
            Dim mask() As Byte = uni.IPv4Mask.GetAddressBytes()
            For i As Integer = 0 To ip.Length - 1
                ip(i) = ip(i) Or Not mask(i)
            Next
            _LocalIPBroadcastAddress = New IPAddress(ip)
            _BroadcastAddress = _LocalIPBroadcastAddress.ToString
            Exit For
        Next
    End Sub

    Private _Name As String
    <Description("Get the network card's name.")> ReadOnly Property Name() As String
        Get
            Return _Name
        End Get
    End Property

    Private _BroadcastAddress As String
    <Description("Get the broadcast address of the card's network, in string form.")> ReadOnly Property BroadcastAddress() As String
        Get
            Return _BroadcastAddress
        End Get
    End Property

    Private _LocalIPBroadcastAddress As IPAddress
    <Description("Get the broadcast address of the card's network.")> ReadOnly Property LocalIPBroadcastAddress() As IPAddress
        Get
            Return _LocalIPBroadcastAddress
        End Get
    End Property

End Class
