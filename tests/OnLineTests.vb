Imports System.Net.NetworkInformation
Imports OnLine

Public Class OnLineTests

    <Fact>
    Public Sub CardGivesTheBroadcastAddressOfItsNetwork()
        Dim lo As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces().First(Function(ni) ni.NetworkInterfaceType = NetworkInterfaceType.Loopback)
        Dim eth As New EthernetGateway(lo)
        Assert.Equal(lo.Name, eth.Name)
        Assert.Equal("127.255.255.255", eth.BroadcastAddress)
        Assert.Equal(Net.IPAddress.Parse("127.255.255.255"), eth.LocalIPBroadcastAddress)
    End Sub

    <Fact>
    Public Sub ConverterIsDescribedOnlyFromAValidSerialNumber()
        ' The serial number is kept upper-cased; "ser" gives the converter name, "se" gives an
        ' empty name, and a blank COM port leaves no protocol image.
        Dim conv As New SerialGateway("ser", "COM3")
        Assert.Equal("SER", conv.SerialNumber)
        Assert.Equal("RS485/USB converter", conv.Name)
        Assert.Equal("COM3", conv.COMPort)
        Assert.NotNull(conv.ProtocolImage)
        Assert.Equal(String.Empty, New SerialGateway("se", "COM3").Name)
        Assert.Null(New SerialGateway("ser", " ").ProtocolImage)
    End Sub

End Class
