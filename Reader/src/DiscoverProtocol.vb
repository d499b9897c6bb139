Imports System.Net
Imports System.Net.Sockets
Imports System.Web.Script.Serialization
Imports Core
Imports DB_GUI_SWG

''' <summary>
''' Finds the readers of a network. BeginScan broadcasts the discovery request (HTR02's
''' ETHERNET_DISCOVER_COMMAND, UDP) every REQUEST_PERIOD_MS for SCAN_DURATION_MS. Each reader
''' answers with one JSON object keyed by the HTR02 properties it fills; the first answer of a
''' serial number becomes an HTR02 in the HTR table. The timer loop of SyncManager steps the scan.
''' </summary>
Public Class DiscoverProtocol
    Implements Core.ISync

    Public Const SCAN_DURATION_MS As Integer = 3000
    Public Const REQUEST_PERIOD_MS As Integer = 500

    ''' <summary>
    ''' Raised once the reader that answered is a row of the HTR table.
    ''' </summary>
    Public Event EvtHTRDiscovered As EventHandler
    ''' <summary>
    ''' Raised when a scan has run its whole duration (not when StopSync ends it).
    ''' </summary>
    Public Event EvtDiscoverFinished As EventHandler

    Protected udpScan As UdpClient
    Protected ipeBroadcast As IPEndPoint
    Protected objProgress As IProgressBar
    Protected dteStart As Date
    Protected dteLastRequest As Date

    Public Sub New()
        SyncManager.lstSync.Add(Me)
    End Sub

    ''' <summary>
    ''' Start a scan of the network whose broadcast address is broadcastAddress_. discovering_ is
    ''' cleared when the scan cannot start.
    ''' </summary>
    Public Sub BeginScan(ByVal broadcastAddress_ As IPAddress, ByVal port_ As Integer, ByVal progress_ As IProgressBar, ByRef discovering_ As Boolean)
        StopSync()
        Try
            udpScan = New UdpClient(New IPEndPoint(IPAddress.Any, 0)) With {.EnableBroadcast = True}
            ipeBroadcast = New IPEndPoint(broadcastAddress_, port_)
            objProgress = progress_
            dteStart = Now
            dteLastRequest = Date.MinValue
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
            StopSync()
            discovering_ = False
        End Try
    End Sub

    Public Sub TimerTick() Implements ISync.TimerTick
        If udpScan Is Nothing Then Exit Sub
        Try
            Dim elapsed As Double = (Now - dteStart).TotalMilliseconds
            If elapsed < SCAN_DURATION_MS AndAlso (Now - dteLastRequest).TotalMilliseconds >= REQUEST_PERIOD_MS Then
                Dim request() As Byte = Text.Encoding.ASCII.GetBytes(HTR02.ETHERNET_DISCOVER_COMMAND)
                udpScan.Send(request, request.Length, ipeBroadcast)
                dteLastRequest = Now
            End If

            Do While udpScan.Available > 0
                Dim ipeFrom As New IPEndPoint(IPAddress.Any, 0)
                AddReader(Text.Encoding.UTF8.GetString(udpScan.Receive(ipeFrom)))
            Loop

            If Not objProgress Is Nothing Then objProgress.PercentValue = Tools.PercentByte(Math.Min(elapsed, SCAN_DURATION_MS), SCAN_DURATION_MS)
            If elapsed >= SCAN_DURATION_MS Then
                StopSync()
                RaiseEvent EvtDiscoverFinished(Me, EventArgs.Empty)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Make an HTR02 of one answer and add it to the HTR table, unless a reader of its serial
    ''' number is already there.
    ''' </summary>
    Protected Sub AddReader(strAnswer_ As String)
        Try
            ' The keys are set in the order of the answer, so SNMain 0 after SNMain10Chars
            ' derives the serial number from its ten-digit form.
            Dim htr As HTR02 = New JavaScriptSerializer().Deserialize(Of HTR02)(strAnswer_)
            If DSController.DtsGUI.HTR.Any(Function(r) r("SNMain").Equals(htr.SNMain)) Then Exit Sub

            htr.AddToTable()
            RaiseEvent EvtHTRDiscovered(Me, EventArgs.Empty)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, strAnswer_)
        End Try
    End Sub

    ''' <summary>
    ''' End the scan now, without EvtDiscoverFinished.
    ''' </summary>
    Public Sub StopSync() Implements ISync.StopSync
        Try
            If Not udpScan Is Nothing Then udpScan.Close()
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        udpScan = Nothing
    End Sub

End Class
