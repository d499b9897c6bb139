Imports System.Net

''' <summary>
''' Ethernet settings of a reader. A structure, like the reader's other setting values: a
''' variable declared with Nothing holds empty fields that IPAddress.TryParse can fill.
''' </summary>
Public Structure TransceiverEthernetSettings
    Public dhcp As Boolean
    Public IPv4Address As IPAddress
    Public subnetMask As IPAddress
    Public defaultGateway As IPAddress

    Public Sub New(dhcp_ As Boolean, ipv4Address_ As IPAddress, subnetMask_ As IPAddress, defaultGateway_ As IPAddress)
        Me.dhcp = dhcp_
        Me.IPv4Address = ipv4Address_
        Me.subnetMask = subnetMask_
        Me.defaultGateway = defaultGateway_
    End Sub
End Structure
