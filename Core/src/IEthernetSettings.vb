' Three string properties (address, subnet mask, gateway), which Tools.CloneEthernetSettings
' copies between implementations.
Imports System.ComponentModel

Public Interface IEthernetSettings

    <Description("Get or set the IP address, in string form.")>
    Property IPAddress As String
    <Description("Get or set the IP subnet mask, in string form.")>
    Property IPNetworkMask As String
    <Description("Get or set the IP address of the gateway, in string form.")>
    Property IPGateway As String

End Interface
