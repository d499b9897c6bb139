Imports System.ComponentModel

''' <summary>
''' The program's link to the network: the card chosen for scanning readers.
''' </summary>
Public Class OnlineSystem

    Public Shared OnlineSystemObject As OnlineSystem

    <Description("Get or set the network card the readers are scanned through.")> Property EthernetGatewayObject As EthernetGateway

End Class
