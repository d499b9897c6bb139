' Stand-in for the reader (the measuring device the program talks to). It is not the device's own
' software: it was written from what the program sends and parses (shared/gaps/protocol.md), so
' that the program's own code can run every job on a machine with no reader. This file holds the
' start-up, the command-line options and the log.

''' <summary>
''' Starts one stand-in reader: discovery on UDP, the DIALOG, PUBS and RESET sockets on TCP, and
''' the publications. It runs until it is stopped (Ctrl+C).
''' </summary>
Public Module Program

    Private ReadOnly LogGate As New Object
    Private blnVerbose As Boolean

    Public Function Main(args As String()) As Integer
        Dim opt As New Options
        Dim strError As String = opt.Parse(args)
        If strError IsNot Nothing Then
            Console.Error.WriteLine(strError)
            Console.Error.WriteLine(Options.Usage)
            Return 2
        End If
        If opt.Help Then
            Console.WriteLine(Options.Usage)
            Return 0
        End If
        blnVerbose = opt.Verbose
        Dim reader As New StandInReader(opt)
        Try
            reader.Start()
        Catch ex As SocketException
            Console.Error.WriteLine("cannot listen on " & opt.Address.ToString() & ": " & ex.Message)
            Return 1
        End Try
        Log("main", String.Format("reader {0} ""{1}"" on {2}: DIALOG {3}, PUBS {4}, RESET {5}, discovery UDP {6}",
                                  opt.Serial, opt.Name, opt.Address, opt.DialogPort, opt.PubsPort, opt.ResetPort, opt.DiscoveryPort))
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

    ''' <summary>
    ''' Writes one line: time, source (socket or part) and text. Long texts are cut.
    ''' </summary>
    Public Sub Log(source As String, text As String, Optional onlyVerbose As Boolean = False)
        If onlyVerbose AndAlso Not blnVerbose Then Return
        If text.Length > 220 Then text = text.Substring(0, 200) & "... (" & text.Length & " chars)"
        SyncLock LogGate
            Console.WriteLine(DateTime.Now.ToString("HH:mm:ss.fff", CultureInfo.InvariantCulture) & " " & source.PadRight(6) & " " & text)
        End SyncLock
    End Sub

End Module

''' <summary>
''' The command-line options of the stand-in.
''' </summary>
Public Class Options

    Public Const Usage As String =
"ReaderStandIn - a stand-in for the reader (measuring device), for running the program without one.

Usage: mono ReaderStandIn.exe [options]      (each option as --name value or --name=value)

  --serial SN         main board serial number, 10 digits            (default 1000001234)
  --name TEXT         reader name, at most 30 characters               (default ""Reader stand-in"")
  --address IP        address to listen on; 0.0.0.0 = every address   (default 0.0.0.0)
  --dialog-port N     DIALOG TCP port                                 (default 5706)
  --pubs-port N       PUBS TCP port                                   (default DIALOG + 1)
  --reset-port N      RESET TCP port                                  (default DIALOG + 2)
  --discovery-port N  UDP port answering the DISC request              (default 6560)
  --product N         product id, decimal or &H hex                   (default &H2262)
  --fw A.B.C          main firmware version                           (default 3.1.0)
  --fw-pdd A.B.C      PDD board firmware version                      (default 1.2.0)
  --no-pdd            a reader without a PDD board: the scan says STATUS None and
                      every PDD request fails
  --pdd-silent L      comma-separated PDD probes (1-3) whose antenna gives no signal: they
                      publish no measure, and their base/reference level procedures run to
                      their end without finding a level
  --mode NAME         mode after start and after each reset           (default Idle)
  --measure-modes L   comma-separated modes that publish measures
                      (default Measure,Measurement,Fast,MSE,OperationnalMode,sensia,PDD,
                       AM_SENSOR_QUICK_VIEW,Synthetizer,AlgoPDD; compared without case)
  --refuse-modes L    comma-separated modes the reader cannot enter: SET Mode
                      answers FAIL (default none; compared without case)
  --period MS         time between two publication rounds             (default 1000)
  --delay MS          time between an ACK and its DONE/FAIL or data   (default 20)
  --verbose           also log every publication sent
  --help              show this text

Two stand-ins run at once when each has its own --address (e.g. 127.0.0.2 and 127.0.0.3) or
its own ports; both answer the discovery broadcast.
Firmware: an update is checked when its block 0 arrives; block 0 must be the SHA-256 of the
data blocks, and the data must begin with the new version's three ASCII digits (e.g. ""310"" for
3.1.0). A main update takes effect at the next reset, a PDD update at once."

    Public Serial As String = "1000001234"
    Public Name As String = "Reader stand-in"
    Public Address As IPAddress = IPAddress.Any
    Public DialogPort As Integer = 5706
    Public PubsPort As Integer = -1
    Public ResetPort As Integer = -1
    Public DiscoveryPort As Integer = 6560
    Public Product As Integer = &H2262
    Public FWVersion As String = "3.1.0"
    Public FWVersionPDD As String = "1.2.0"
    Public Mode As String = "Idle"
    Public MeasureModes As String() = {"Measure", "Measurement", "Fast", "MSE", "OperationnalMode", "sensia", "PDD",
                                       "AM_SENSOR_QUICK_VIEW", "Synthetizer", "AlgoPDD"}
    Public RefuseModes As String() = {}
    Public PeriodMs As Integer = 1000
    Public DelayMs As Integer = 20
    Public Verbose As Boolean
    Public NoPdd As Boolean
    Public PddSilent As Integer() = {}
    Public Help As Boolean

    ''' <summary>
    ''' Reads the arguments. Returns Nothing when they are valid, or the error text.
    ''' </summary>
    Public Function Parse(args As String()) As String
        Dim i As Integer = 0
        While i < args.Length
            Dim strName As String = args(i)
            Dim strValue As String = Nothing
            If strName.Contains("=") Then
                strValue = strName.Substring(strName.IndexOf("="c) + 1)
                strName = strName.Substring(0, strName.IndexOf("="c))
            End If
            Select Case strName
                Case "--help", "-h", "-?" : Help = True : i += 1 : Continue While
                Case "--verbose", "-v" : Verbose = True : i += 1 : Continue While
                Case "--no-pdd" : NoPdd = True : i += 1 : Continue While
            End Select
            If Not {"--serial", "--name", "--address", "--dialog-port", "--pubs-port", "--reset-port", "--discovery-port", "--product",
                    "--fw", "--fw-pdd", "--mode", "--measure-modes", "--refuse-modes", "--period", "--delay", "--pdd-silent"}.Contains(strName) Then Return "unknown option " & strName
            If strValue Is Nothing Then
                If i + 1 >= args.Length Then Return "missing value for " & strName
                strValue = args(i + 1)
                i += 1
            End If
            i += 1
            Dim n As Integer
            Select Case strName
                Case "--serial"
                    If strValue.Length <> 10 OrElse Not strValue.All(AddressOf Char.IsDigit) Then Return "--serial needs 10 digits"
                    Serial = strValue
                Case "--name"
                    If strValue.Length > 30 Then Return "--name takes at most 30 characters"
                    Name = strValue
                Case "--address"
                    If Not IPAddress.TryParse(strValue, Address) OrElse Address.AddressFamily <> AddressFamily.InterNetwork Then Return "--address needs an IPv4 address"
                Case "--dialog-port", "--pubs-port", "--reset-port", "--discovery-port", "--period", "--delay"
                    If Not Integer.TryParse(strValue, n) OrElse n < 0 OrElse n > 65535 Then Return strName & " needs a number from 0 to 65535"
                    Select Case strName
                        Case "--dialog-port" : DialogPort = n
                        Case "--pubs-port" : PubsPort = n
                        Case "--reset-port" : ResetPort = n
                        Case "--discovery-port" : DiscoveryPort = n
                        Case "--period" : PeriodMs = Math.Max(n, 10)
                        Case Else : DelayMs = n
                    End Select
                Case "--product"
                    Try
                        Product = CInt(strValue)
                    Catch
                        Return "--product needs a number"
                    End Try
                Case "--fw", "--fw-pdd"
                    If strValue.Length = 0 OrElse Not Char.IsDigit(strValue(0)) Then Return strName & " must begin with a digit"
                    If strName = "--fw" Then FWVersion = strValue Else FWVersionPDD = strValue
                Case "--mode" : Mode = strValue
                Case "--measure-modes" : MeasureModes = strValue.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                Case "--pdd-silent"
                    Dim lst As New List(Of Integer)
                    For Each strID In strValue.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
                        If Not Integer.TryParse(strID, n) OrElse n < 1 OrElse n > StandInReader.NB_PROBES Then Return "--pdd-silent needs probe numbers from 1 to 3"
                        lst.Add(n)
                    Next
                    PddSilent = lst.ToArray()
                Case "--refuse-modes" : RefuseModes = strValue.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            End Select
        End While
        If PubsPort < 0 Then PubsPort = DialogPort + 1
        If ResetPort < 0 Then ResetPort = DialogPort + 2
        Return Nothing
    End Function

End Class
