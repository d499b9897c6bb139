' Stand-in for the reader (the measuring device the program talks to), not the device's own
' software; written from shared/gaps/protocol.md. This file holds the reader's state, the answers
' to the DIALOG requests (§4), firmware and database blocks (§5), the discovery answer (§1.4) and
' the publications (§4.5), each computed from the state and the time.

''' <summary> RS-485 / Modbus settings.
Public Class SerialSettings
    Public Address As Integer = 1
    Public Baudrate As Integer = 19200
    Public Parity As String = "NONE"
    Public StopBit As Integer = 1

    Public Function Copy() As SerialSettings
        Return CType(MemberwiseClone(), SerialSettings)
    End Function
End Class

''' <summary> Ethernet settings, as the client sends and reads them.
Public Class EthernetSettings
    Public IPAddress As String
    Public IPNetworkMask As String
    Public IPGateway As String
End Class

''' <summary> PDD commissioning of one probe: base and reference levels per channel.
Public Class PddCalibration
    Public Base As Boolean
    Public Ref As Boolean
    Public Freq As Double() = {100.0, 300.0, 900.0}
    Public Offset As Integer() = {0, 0, 0}
    Public BaseLvl As Double() = {0.0, 0.0, 0.0}
    Public RefLvl As Double() = {0.0, 0.0, 0.0}
End Class

''' <summary>
''' The reader: its state and its answers. Every request is handled under one lock.
''' </summary>
Public Class StandInReader

    Public Const NB_SAW As Integer = 18
    Public Const NB_GROUPS As Integer = 6
    Public Const NB_PROBES As Integer = 3
    Public Const ID_ALL_CFG As Integer = 666
    Public Const ID_ALL_INC As Integer = 999
    Public Const DB_BLOCK As Integer = 1024
    Public Const DB_BLOCKS As Integer = 16
    Public Const DATE_FORMAT As String = "MM'/'dd'/'yy HH':'mm':'ss"
    Private Shared ReadOnly TAGS As String() = {"READ", "SET", "SET_SAW", "SET_GROUP", "SET_PDD_PROBE", "SET_COMMISSIONING_SAW",
                                                "SET_COMMISSIONING_PDD", "SET_FW_MAIN", "SET_FW_PDD", "SET_DATABASE", "SET_AN_IN", "SET_AN_OUT"}
    Private Shared ReadOnly CHANNELS As String() = {"LFB", "MFB", "HFB"}
    Private Shared ReadOnly BAUDRATES As Integer() = {9600, 14400, 19200, 28800, 38400, 57600, 115200, 230400}
    Private Shared ReadOnly PARITIES As String() = {"NONE", "EVEN", "ODD"}
    Private Shared ReadOnly GROUP_TYPES As String() = {"MAIN_BUS", "CIRCUIT_BREAKER_UP", "CIRCUIT_BREAKER_DOWN",
                                                       "CABLE_COMPARTMENT_UPPER_LANDING", "CABLE_COMPARTMENT_LOWER_LANDING", "CUSTOM"}
    ''' <summary> Scan modes in which no SAW is scanned (compared without case).
    Private Shared ReadOnly NO_SCAN As String() = {"", "Scan_Off", "UNKNOWN"}
    Private Shared ReadOnly INV As CultureInfo = CultureInfo.InvariantCulture

    Private ReadOnly Opt As Options
    Private ReadOnly Net As Links
    Private ReadOnly Gate As New Object

    ' Identity and firmware.
    Private ReadOnly strSN As String
    Private ReadOnly strSNPDD As String
    Private strFW As String
    Private strFWPDD As String
    Private strName As String
    ' Clock: the reader's time is UTC plus what the last SET UTCDateTime moved it by.
    Private tsClock As TimeSpan = TimeSpan.Zero
    ' Nothing until the client sets a unit; READ then echoes the client's own spelling (§7), and
    ' the scan reports Celsius.
    Private strTempUnit As String = Nothing
    Private strMode As String
    Private strScanMode As String = ""
    Private intScanIndex As Integer
    Private intLastScanned As Integer
    Private intFocus As Integer
    Private dblLocalTempC As Double = Double.NaN
    Private blnLocalTempAsRef As Boolean
    Private blnCommissioned As Boolean
    Private lngCommissionedAt As Long
    Private ReadOnly dicShift As New Dictionary(Of Integer, Integer)
    Private dblTxPower As Double = -11
    Private ReadOnly strSdStatus As String = "OK"
    Private ReadOnly intSdTotal As Integer = 15558144
    Private ReadOnly intSdFree As Integer = 12000000
    Private ReadOnly dblBattery As Double = 3.0
    ' RS-485 and Ethernet: what is in force, and what the next reset puts in force.
    Private objRs As New SerialSettings
    Private objRsNext As SerialSettings
    Private objEth As EthernetSettings   ' Nothing: the address the client reached the reader on
    Private objEthNext As EthernetSettings
    ' Configuration, by ID; items are kept as the client sent them.
    Private ReadOnly dicGroups As New SortedDictionary(Of Integer, Dictionary(Of String, Object))
    Private ReadOnly dicSaws As New SortedDictionary(Of Integer, Dictionary(Of String, Object))
    Private ReadOnly dicProbes As New SortedDictionary(Of Integer, Dictionary(Of String, Object))
    Private ReadOnly dicCommSaw As New SortedDictionary(Of Integer, Dictionary(Of String, Object))
    Private ReadOnly dicCommPdd As New SortedDictionary(Of Integer, PddCalibration)
    Private dblMainsFreq As Double = 50
    Private blnFilter As Boolean
    Private bytDb As Byte()
    ' Firmware transfer under way, and a checked main firmware waiting for the reset.
    Private strFwTag As String
    Private intFwNext As Integer
    Private msFw As MemoryStream
    Private strFwReady As String

    Public Sub New(opt_ As Options)
        Opt = opt_
        Net = New Links(Me, opt_)
        strSN = opt_.Serial
        strSNPDD = "2" & opt_.Serial.Substring(1)
        strFW = opt_.FWVersion
        strFWPDD = opt_.FWVersionPDD
        strName = opt_.Name
        strMode = opt_.Mode
        FactoryConfig(True)
        bytDb = NewDbImage()
    End Sub

    Public Sub Start()
        Net.Start()
        Dim t As New Thread(AddressOf PublishLoop) With {.IsBackground = True}
        t.Start()
    End Sub

#Region "State"

    ''' <summary>
    ''' Groups, SAWs and probes back to their first state: with demo, groups 1-2, SAWs 1-6 and
    ''' probe 1 configured (antenna pair 1); without, nothing configured (after Erase).
    ''' </summary>
    Private Sub FactoryConfig(demo As Boolean)
        dicGroups.Clear() : dicSaws.Clear() : dicProbes.Clear() : dicCommSaw.Clear() : dicCommPdd.Clear() : dicShift.Clear()
        blnCommissioned = False
        lngCommissionedAt = 0
        For g As Integer = 1 To NB_GROUPS
            Dim cfg As Boolean = demo AndAlso g <= 2
            dicGroups(g) = Obj("ID", g, "Configured", cfg, "Type", GROUP_TYPES(g - 1), "AntPair", (g - 1) \ 2 + 1,
                               "Name", If(cfg, "Group " & g, ""),
                               "Over", Obj("ID", g, "TypeID", 0, "Enabled", cfg, "RelayEnabled", False, "Warn", 90, "Alert", 105, "Dur", 5),
                               "Dev", Obj("ID", g, "TypeID", 1, "Enabled", cfg, "RelayEnabled", False, "Warn", 10, "Alert", 15, "Dur", 5))
        Next
        For s As Integer = 1 To NB_SAW
            Dim cfg As Boolean = demo AndAlso s <= 6
            dicSaws(s) = Obj("ID", s, "Configured", cfg, "Name", If(cfg, "SAW " & s, ""), "SN", If(cfg, "S" & strSN.Substring(4) & s.ToString("00"), ""),
                             "ProductID", If(cfg, 257, 0), "AntPair", (s - 1) \ 6 + 1,
                             "Resonator", New Object() {Resonator(433920000.0 + s * 40000.0, -0.000025, -0.00000003),
                                                        Resonator(434420000.0 + s * 40000.0, -0.000015, -0.00000003)})
        Next
        For p As Integer = 1 To NB_PROBES
            Dim cfg As Boolean = demo AndAlso p = 1
            dicProbes(p) = Obj("ID", p, "Configured", cfg, "Enabled", cfg, "AntPair", p,
                               "AlarmRatio", Obj("ID", p, "Enabled", cfg, "RelayEnabled", False, "Warn", 3, "Alert", 10, "Dur", 0),
                               "AlarmEPPC", Obj("ID", p, "Enabled", cfg, "RelayEnabled", False, "Warn", 15, "Alert", 25, "Dur", 0))
            dicCommPdd(p) = New PddCalibration
        Next
    End Sub

    Private Shared Function Resonator(f0 As Double, ctf1 As Double, ctf2 As Double) As Dictionary(Of String, Object)
        Return Obj("f0", f0.ToString("R", INV), "CTF1", ctf1.ToString("R", INV), "CTF2", ctf2.ToString("R", INV))
    End Function

    ''' <summary>
    ''' A 16 KB database image holding a few fields where the configuration record puts them
    ''' (protocol.md §5.6). The reader never decodes an uploaded image: it keeps it as it is.
    ''' </summary>
    Private Function NewDbImage() As Byte()
        Dim img(DB_BLOCK * DB_BLOCKS - 1) As Byte
        BitConverter.GetBytes(&HA5A5A5A5UI).CopyTo(img, 0)
        BitConverter.GetBytes(CUShort(objRs.Address)).CopyTo(img, 4)
        img(6) = CByte(Array.IndexOf(BAUDRATES, objRs.Baudrate))
        img(7) = CByte(Array.IndexOf(PARITIES, objRs.Parity))
        img(8) = CByte(objRs.StopBit)
        Encoding.ASCII.GetBytes(strName.PadRight(30, ChrW(0)).Substring(0, 30)).CopyTo(img, 2460)
        BitConverter.GetBytes(CUShort(Opt.DiscoveryPort)).CopyTo(img, 3657)
        BitConverter.GetBytes(CUShort(Opt.PubsPort)).CopyTo(img, 3659)
        BitConverter.GetBytes(CUShort(Opt.DialogPort)).CopyTo(img, 3661)
        Return img
    End Function

    Private Function Clock() As DateTime
        Return DateTime.UtcNow + tsClock
    End Function

    ''' <summary> Temperature in the unit the client set (first letter F or K; Celsius otherwise).
    Private Function ToUnit(celsius As Double) As Double
        Select Case UnitLetter()
            Case "F"c : Return Math.Round(celsius * 9 / 5 + 32, 1)
            Case "K"c : Return Math.Round(celsius + 273.15, 1)
        End Select
        Return Math.Round(celsius, 1)
    End Function

    Private Function FromUnit(value As Double) As Double
        Select Case UnitLetter()
            Case "F"c : Return (value - 32) * 5 / 9
            Case "K"c : Return value - 273.15
        End Select
        Return value
    End Function

    Private Function UnitLetter() As Char
        If String.IsNullOrEmpty(strTempUnit) Then Return "C"c
        Return Char.ToUpperInvariant(strTempUnit(0))
    End Function

    ''' <summary> Ethernet settings in force; when none were set, those of the address reached.
    Private Function EthernetNow(local As IPAddress) As EthernetSettings
        If objEth IsNot Nothing Then Return objEth
        Dim b As Byte() = local.GetAddressBytes()
        Dim strNet As String = b(0) & "." & b(1) & "." & b(2) & "."
        Return New EthernetSettings With {
            .IPAddress = local.ToString(),
            .IPNetworkMask = If(b(0) = 127, "255.0.0.0", "255.255.255.0"),
            .IPGateway = If(b(0) = 127, "127.0.0.1", strNet & If(b(3) = 1, "254", "1"))}
    End Function

    Private Shared Function IsTrue(d As Dictionary(Of String, Object), key As String) As Boolean
        Dim v As Object = Item(d, key)
        Return TypeOf v Is Boolean AndAlso CBool(v)
    End Function

    ''' <summary> A stored item is configured unless it says Configured false.
    Private Shared Function IsConfigured(d As Dictionary(Of String, Object)) As Boolean
        Dim v As Object = Item(d, "Configured")
        Return Not (TypeOf v Is Boolean AndAlso Not CBool(v))
    End Function

    ''' <summary> The resonators of a SAW as (f0 Hz, CTF1, CTF2); Nothing when one is unusable.
    Private Shared Function Resonators(saw As Dictionary(Of String, Object)) As List(Of Double())
        Dim arr As Object() = TryCast(Item(saw, "Resonator"), Object())
        If arr Is Nothing OrElse arr.Length = 0 Then Return Nothing
        Dim lst As New List(Of Double())
        For Each r In arr.Take(2)
            Dim f0, c1, c2 As Double
            If Not Num(Item(AsDict(r), "f0"), f0) OrElse f0 <= 0 OrElse Not Num(Item(AsDict(r), "CTF1"), c1) OrElse Not Num(Item(AsDict(r), "CTF2"), c2) Then Return Nothing
            lst.Add({f0, c1, c2})
        Next
        Return lst
    End Function

    Private Shared Function AntPairOf(d As Dictionary(Of String, Object), id As Integer) As Integer
        Dim n As Integer
        If Int(Item(d, "AntPair"), 1, 3, n) Then Return n
        Return (id - 1) \ 6 + 1
    End Function

#End Region

#Region "DIALOG requests"

    ''' <summary>
    ''' One request from a DIALOG connection: ACK at once, then after the delay DONE, FAIL or the
    ''' data (nothing more for the AckIsDone cases), then what follows (publications, a reset).
    ''' </summary>
    Public Sub Handle(p As Peer, text As String)
        Program.Log(p.Kind, "<- " & text)
        Dim req As Dictionary(Of String, Object) = Nothing
        Try
            req = AsDict(Json.Parse(text))
        Catch
        End Try
        Dim tag As String = If(req Is Nothing, Nothing, req.Keys.FirstOrDefault(Function(k) TAGS.Contains(k)))
        If tag Is Nothing Then
            Send(p, Obj("NACK", {"INVALID"}))
            Return
        End If
        Send(p, Obj("ACK", {tag}))
        Dim lstAfter As New List(Of Action)
        Dim answer As Object
        Try
            SyncLock Gate
                answer = Dispatch(p, tag, req(tag), lstAfter)
            End SyncLock
        Catch ex As Exception
            Program.Log("main", "request failed: " & ex.Message)
            answer = False
            lstAfter.Clear()
        End Try
        If answer IsNot Nothing Then
            If Opt.DelayMs > 0 Then Thread.Sleep(Opt.DelayMs)
            If TypeOf answer Is Boolean Then
                Send(p, Obj(If(CBool(answer), "DONE", "FAIL"), {tag}))
            Else
                Send(p, answer)
            End If
        End If
        For Each a In lstAfter
            a()
        Next
    End Sub

    Private Sub Send(p As Peer, value As Object)
        Dim strJson As String = Json.Write(value)
        p.Send(strJson)
        Program.Log(p.Kind, "-> " & strJson)
    End Sub

    ''' <summary>
    ''' Returns the data object of a READ, True (DONE), False (FAIL), or Nothing (ACK alone).
    ''' </summary>
    Private Function Dispatch(p As Peer, tag As String, value As Object, lstAfter As List(Of Action)) As Object
        If Opt.NoPdd AndAlso tag.Contains("PDD") Then Return False
        Select Case tag
            Case "READ" : Return Read(p, Item(AsDict(value), "HTR"))
            Case "SET" : Return DoSet(value, lstAfter)
            Case "SET_SAW" : Return Store(dicSaws, value, NB_SAW)
            Case "SET_GROUP" : Return Store(dicGroups, value, NB_GROUPS)
            Case "SET_PDD_PROBE" : Return Store(dicProbes, value, NB_PROBES)
            Case "SET_COMMISSIONING_SAW" : Return CommissionSaws(value)
            Case "SET_COMMISSIONING_PDD" : Return CommissionProbes(value, lstAfter)
            Case "SET_FW_MAIN", "SET_FW_PDD" : Return Firmware(tag, value)
            Case "SET_DATABASE" : Return WriteDb(value)
        End Select
        Return True ' SET_AN_IN, SET_AN_OUT: the program never sends them
    End Function

    ''' <summary>
    ''' Follows single-key objects down to the field named: {"Algo":{"Install":{"Focus":1}}}
    ''' gives "Algo/Install/Focus" and the value 1. An {"ID":…} or {"BlockID":…} object is a value.
    ''' </summary>
    Private Shared Function Walk(node As Object, ByRef leaf As Object) As String
        Dim lstPath As New List(Of String)
        Dim d As Dictionary(Of String, Object) = AsDict(node)
        While d IsNot Nothing AndAlso d.Count = 1
            Dim k As String = d.Keys.First()
            If k = "ID" OrElse k = "BlockID" Then Exit While
            lstPath.Add(k)
            node = d(k)
            d = AsDict(node)
        End While
        leaf = node
        Return String.Join("/", lstPath)
    End Function

    ''' <summary> The data answer of a READ (§4.3): a flat object whose first key is the field.
    Private Function Read(p As Peer, htr As Object) As Object
        Dim leaf As Object = Nothing
        Dim path As String = Walk(htr, leaf)
        Dim id As Integer = -1
        Int(Item(AsDict(leaf), "ID"), 0, 65535, id)
        If Opt.NoPdd AndAlso (path.StartsWith("PDD/") OrElse path.EndsWith("PDD")) Then Return False
        Select Case path
            Case "Group" : Return Pick("Group", dicGroups, id, ID_ALL_CFG)
            Case "SAW/Sensor" : Return Pick("SAW", dicSaws, id, ID_ALL_CFG)
            Case "SAW/TXPower" : Return Obj("TXPower", CInt(Math.Round(dblTxPower)))
            Case "Mode" : Return Obj("Mode", strMode)
            Case "Algo/Install/Focus" : Return Obj("Focus", intFocus)
            Case "Algo/Install/ScanMode" : Return Obj("ScanMode", If(strScanMode = "", If(TryCast(leaf, String), "Scan_Off"), strScanMode))
            Case "Algo/Install/LocalTemp" : Return Obj("LocalTemp", ToUnit(LocalTempC(Clock())))
            Case "Algo/Install/LocalTempAsRef" : Return Obj("LocalTempAsRef", blnLocalTempAsRef)
            Case "Algo/Install/Commissioned" : Return Obj("Commissioned", blnCommissioned)
            Case "Algo/Install/SAWCommissioningTimestamp" : Return Obj("SAWCommissioningTimestamp", lngCommissionedAt)
            Case "Algo/Install/PhaseForShiftedCalib" : Return Obj("PhaseForShiftedCalib", ShiftPhase(intFocus))
            Case "Algo/Install/CommissioningSAW" : Return Pick("CommissioningSAW", dicCommSaw, id, ID_ALL_CFG, True)
            Case "Algo/Install/CommissioningPDD"
                If id <> ID_ALL_INC AndAlso Not dicCommPdd.ContainsKey(id) Then Return False
                Return Obj("CommissioningPDD", dicCommPdd.Where(Function(kv) id = ID_ALL_INC OrElse kv.Key = id).
                                                           Select(Function(kv) PddCommissioningItem(kv.Key, kv.Value)).ToArray())
            Case "PDD/Probe" : Return Pick("PDD", dicProbes, id, ID_ALL_INC)
            Case "PDD/MainsFreq" : Return Obj("MainsFreq", dblMainsFreq)
            Case "PDD/FilterEnabled" : Return Obj("FilterEnabled", blnFilter)
            Case "MicroSD/Status" : Return Obj("Status", strSdStatus)
            Case "MicroSD/TotalSize" : Return Obj("TotalSize", intSdTotal)
            Case "MicroSD/FreeSize" : Return Obj("FreeSize", intSdFree)
            Case "ModbusRTU/Address" : Return Obj("Address", objRs.Address)
            Case "RS485/Baudrate" : Return Obj("Baudrate", objRs.Baudrate)
            Case "RS485/Parity" : Return Obj("Parity", objRs.Parity)
            Case "RS485/StopBit" : Return Obj("StopBit", objRs.StopBit)
            Case "Ethernet"
                Dim eth As EthernetSettings = EthernetNow(CType(p.Sock.LocalEndPoint, IPEndPoint).Address)
                Return Obj("Ethernet", Obj("IPAddress", eth.IPAddress, "IPNetworkMask", eth.IPNetworkMask, "IPGateway", eth.IPGateway))
            Case "Database"
                Dim n As Integer
                If Not Int(Item(AsDict(leaf), "BlockID"), 1, DB_BLOCKS, n) Then Return False
                Return Obj("Database", {Obj("BlockID", n, "Data", Hex(bytDb, (n - 1) * DB_BLOCK, DB_BLOCK))})
            Case "UTCDateTime" : Return Obj("UTCDateTime", Clock().ToString(DATE_FORMAT, INV))
            Case "Name" : Return Obj("Name", strName)
            Case "BatteryLevel" : Return Obj("BatteryLevel", dblBattery)
            Case "TempUnit" : Return Obj("TempUnit", If(strTempUnit, If(TryCast(leaf, String), "Celsius")))
        End Select
        Return False
    End Function

    ''' <summary> {key:[items]}: all of them for the "all" ID, else the one asked for.
    Private Shared Function Pick(key As String, dic As SortedDictionary(Of Integer, Dictionary(Of String, Object)), id As Integer, idAll As Integer,
                                 Optional emptyIsFine As Boolean = False) As Object
        If id = idAll Then Return Obj(key, dic.Values.ToArray())
        If dic.ContainsKey(id) Then Return Obj(key, {dic(id)})
        If emptyIsFine AndAlso id > 0 Then Return Obj(key, New Object() {})
        Return False
    End Function

    Private Function PddCommissioningItem(id As Integer, cal As PddCalibration) As Dictionary(Of String, Object)
        Dim d As Dictionary(Of String, Object) = Obj("ID", id, "Base", cal.Base, "Ref", cal.Ref)
        For c As Integer = 0 To 2
            d(CHANNELS(c)) = Obj("Freq", cal.Freq(c), "Offset", cal.Offset(c), "BaseLvl", cal.BaseLvl(c), "RefLvl", cal.RefLvl(c))
        Next
        Return d
    End Function

    Private Function ShiftPhase(sawID As Integer) As Integer
        If dicShift.ContainsKey(sawID) Then Return dicShift(sawID)
        Return 8 ' no working point committed on this SAW
    End Function

    ''' <summary>
    ''' The SET items of one request, checked first and applied only when every one is valid.
    ''' A request holding Reset or Erase is complete on its ACK (AckIsDone).
    ''' </summary>
    Private Function DoSet(value As Object, lstAfter As List(Of Action)) As Object
        Dim items As Object() = TryCast(value, Object())
        If items Is Nothing Then Return False
        Dim lstApply As New List(Of Action)
        Dim blnAckOnly As Boolean = False
        Dim blnOk As Boolean = True
        For Each it In items
            Dim leaf As Object = Nothing
            Dim path As String = Walk(Item(AsDict(it), "HTR"), leaf)
            If path = "Reset" OrElse path = "Erase" Then blnAckOnly = True
            If Not PlanSet(path, leaf, lstApply, lstAfter) Then
                blnOk = False
                Program.Log("main", "refused: " & path & " = " & Json.Write(leaf))
            End If
        Next
        If blnOk Then lstApply.ForEach(Sub(a) a())
        If blnAckOnly Then Return Nothing
        Return blnOk
    End Function

    Private Function PlanSet(path As String, leaf As Object, lstApply As List(Of Action), lstAfter As List(Of Action)) As Boolean
        Dim s As String = TryCast(leaf, String)
        Dim d As Double
        Dim n As Integer
        Dim isBool As Boolean = TypeOf leaf Is Boolean
        Dim b As Boolean = isBool AndAlso CBool(leaf)
        If Opt.NoPdd AndAlso path.StartsWith("PDD/") Then Return False
        Select Case path
            Case "Mode"
                If String.IsNullOrEmpty(s) OrElse Opt.RefuseModes.Any(Function(m) String.Equals(m, s, StringComparison.OrdinalIgnoreCase)) Then Return False
                lstApply.Add(Sub()
                                 ' Leaving a mode ends its SAW scan. The mode is confirmed by a publication.
                                 If s <> strMode Then strScanMode = ""
                                 strMode = s
                                 lstAfter.Add(Sub() Net.Publish(Json.Write(Obj("PUB_HTR_MODE", Obj("Mode", s))), True))
                             End Sub)
            Case "Algo/Install/ScanMode"
                If s Is Nothing Then Return False
                lstApply.Add(Sub()
                                 strScanMode = s
                                 intScanIndex = 0
                                 intLastScanned = 0
                             End Sub)
            Case "Algo/Install/Focus"
                If Not Int(leaf, 0, NB_SAW, n) Then Return False
                lstApply.Add(Sub() intFocus = n)
            Case "Algo/Install/LocalTemp"
                If Not Num(leaf, d) Then Return False
                lstApply.Add(Sub() dblLocalTempC = FromUnit(d))
            Case "Algo/Install/LocalTempAsRef"
                If Not isBool Then Return False
                lstApply.Add(Sub() blnLocalTempAsRef = b)
            Case "Algo/Install/Commissioned"
                If Not isBool Then Return False
                lstApply.Add(Sub()
                                 blnCommissioned = b
                                 If b Then lngCommissionedAt = UnixNow()
                             End Sub)
            Case "Algo/Install/PhaseForShiftedCalib"
                If Not Int(leaf, 0, 8, n) Then Return False
                lstApply.Add(Sub()
                                 ' The focused SAW is committed at phase n only where its diagnostic
                                 ' finds a resonance; PUB_F0_SHIFTED then carries 0 (the client's
                                 ' None: nothing left to shift), else 8 (a phase not allowed).
                                 Dim ok As Boolean = intFocus > 0 AndAlso n < 8 AndAlso PhaseFound(intFocus, 0, n)
                                 If ok Then
                                     dicCommSaw(intFocus) = Obj("ID", intFocus, "PhaseCode", n, "ForcedPhaseCode", If(n = NaturalPhase(intFocus, 0), 0, 1))
                                     dicShift(intFocus) = n
                                     lngCommissionedAt = UnixNow()
                                 End If
                                 lstAfter.Add(Sub() Net.Publish(Json.Write(Obj("PUB_F0_SHIFTED", Obj("PhaseForShiftedCalib", If(ok, 0, 8)))), True))
                             End Sub)
            Case "PDD/MainsFreq"
                If Not Num(leaf, d) OrElse d <= 0 OrElse d > 1000 Then Return False
                lstApply.Add(Sub() dblMainsFreq = d)
            Case "PDD/FilterEnabled"
                If Not isBool Then Return False
                lstApply.Add(Sub() blnFilter = b)
            Case "SAW/TXPower"
                If Not Num(leaf, d) OrElse d < -60 OrElse d > 30 Then Return False
                lstApply.Add(Sub() dblTxPower = d)
            Case "ModbusRTU/Address"
                If Not Int(leaf, 0, 255, n) Then Return False
                lstApply.Add(Sub() NextRs().Address = n)
            Case "RS485/Baudrate"
                If Not Int(leaf, 0, Integer.MaxValue, n) OrElse Not BAUDRATES.Contains(n) Then Return False
                lstApply.Add(Sub() NextRs().Baudrate = n)
            Case "RS485/Parity"
                If Not PARITIES.Contains(s) Then Return False
                lstApply.Add(Sub() NextRs().Parity = s)
            Case "RS485/StopBit"
                If Not Int(leaf, 1, 2, n) Then Return False
                lstApply.Add(Sub() NextRs().StopBit = n)
            Case "Ethernet"
                Dim e As New EthernetSettings With {.IPAddress = TryCast(Item(AsDict(leaf), "IPAddress"), String),
                                                    .IPNetworkMask = TryCast(Item(AsDict(leaf), "IPNetworkMask"), String),
                                                    .IPGateway = TryCast(Item(AsDict(leaf), "IPGateway"), String)}
                If Not {e.IPAddress, e.IPNetworkMask, e.IPGateway}.All(AddressOf IsIPv4) Then Return False
                lstApply.Add(Sub() objEthNext = e)
            Case "Reset"
                If Not b Then Return False
                lstApply.Add(Sub() lstAfter.Add(AddressOf ResetSoon))
            Case "Erase"
                If Not b Then Return False
                lstApply.Add(Sub()
                                 FactoryConfig(False)
                                 bytDb = New Byte(DB_BLOCK * DB_BLOCKS - 1) {}
                             End Sub)
            Case "UTCDateTime"
                Dim dte As DateTime
                If Not DateTime.TryParseExact(s, DATE_FORMAT, INV, DateTimeStyles.None, dte) Then Return False
                lstApply.Add(Sub() tsClock = dte - DateTime.UtcNow)
            Case "Name"
                If s Is Nothing OrElse s.TrimEnd().Length > 30 Then Return False
                lstApply.Add(Sub() strName = s.TrimEnd())
            Case "TempUnit"
                If String.IsNullOrEmpty(s) Then Return False
                lstApply.Add(Sub() strTempUnit = s)
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Function NextRs() As SerialSettings
        If objRsNext Is Nothing Then objRsNext = objRs.Copy()
        Return objRsNext
    End Function

    Private Shared Function IsIPv4(text As String) As Boolean
        Dim ip As IPAddress = Nothing
        Return text IsNot Nothing AndAlso IPAddress.TryParse(text, ip) AndAlso ip.AddressFamily = AddressFamily.InterNetwork AndAlso text.Count(Function(c) c = "."c) = 3
    End Function

    Private Shared Function UnixNow() As Long
        Return CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalSeconds)
    End Function

    ''' <summary>
    ''' Emulates a restart 200 ms after the ACK: the pending RS-485 and Ethernet settings and a
    ''' checked main firmware take effect, the mode goes back to the start mode, every connection
    ''' is closed, and listening goes on (on the new address, where the reader listened on one).
    ''' </summary>
    Private Sub ResetSoon()
        Dim t As New Thread(Sub()
                                Thread.Sleep(200)
                                Dim ipMove As IPAddress = Nothing
                                Dim strWhat As String = ""
                                SyncLock Gate
                                    If objRsNext IsNot Nothing Then
                                        objRs = objRsNext
                                        objRsNext = Nothing
                                        strWhat &= String.Format(", RS-485 @{0} {1} {2} {3}", objRs.Address, objRs.Baudrate, objRs.Parity, objRs.StopBit)
                                    End If
                                    If objEthNext IsNot Nothing Then
                                        objEth = objEthNext
                                        objEthNext = Nothing
                                        ipMove = IPAddress.Parse(objEth.IPAddress)
                                        strWhat &= String.Format(", Ethernet {0}/{1} via {2}", objEth.IPAddress, objEth.IPNetworkMask, objEth.IPGateway)
                                    End If
                                    If strFwReady IsNot Nothing Then
                                        strFW = strFwReady
                                        strFwReady = Nothing
                                        strWhat &= ", firmware " & strFW
                                    End If
                                    strMode = Opt.Mode
                                    strScanMode = ""
                                    intFocus = 0
                                    strFwTag = Nothing
                                End SyncLock
                                Net.CloseAll()
                                Program.Log("main", "reset done" & strWhat)
                                If ipMove IsNot Nothing Then Net.MoveTo(ipMove)
                            End Sub) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary> SET_SAW, SET_GROUP, SET_PDD_PROBE: each item replaces the one with its ID.
    Private Shared Function Store(dic As SortedDictionary(Of Integer, Dictionary(Of String, Object)), value As Object, maxID As Integer) As Boolean
        Dim items As Object() = TryCast(value, Object())
        If items Is Nothing Then Return False
        Dim lst As New List(Of Tuple(Of Integer, Dictionary(Of String, Object)))
        For Each it In items
            Dim d As Dictionary(Of String, Object) = AsDict(it)
            Dim id As Integer
            If Not Int(Item(d, "ID"), 1, maxID, id) Then Return False
            ' ID first: the client fills rows keyed by it.
            Dim copy As Dictionary(Of String, Object) = Obj("ID", id)
            For Each kv In d.Where(Function(x) x.Key <> "ID")
                copy(kv.Key) = kv.Value
            Next
            lst.Add(Tuple.Create(id, copy))
        Next
        For Each t In lst
            dic(t.Item1) = t.Item2
        Next
        Return True
    End Function

    ''' <summary> SET_COMMISSIONING_SAW: the SAWs listed are commissioned with their phases.
    Private Function CommissionSaws(value As Object) As Boolean
        Dim items As Object() = TryCast(value, Object())
        If items Is Nothing Then Return False
        Dim lst As New List(Of Dictionary(Of String, Object))
        For Each it In items
            Dim d As Dictionary(Of String, Object) = AsDict(it)
            Dim id, phase, forced As Integer
            If Not Int(Item(d, "ID"), 1, NB_SAW, id) OrElse Not Int(Item(d, "PhaseCode"), 0, 8, phase) Then Return False
            If Not Int(Item(d, "ForcedPhaseCode"), Integer.MinValue, Integer.MaxValue, forced) Then forced = 0
            lst.Add(Obj("ID", id, "PhaseCode", phase, "ForcedPhaseCode", forced))
        Next
        For Each d In lst
            dicCommSaw(CInt(d("ID"))) = d
        Next
        lngCommissionedAt = UnixNow()
        Return True
    End Function

    ''' <summary>
    ''' SET_COMMISSIONING_PDD: after the DONE, each probe's base or reference level procedure
    ''' runs, publishing its progress from 0 to 100; the levels are stored just before 100, but
    ''' for a silent probe (--pdd-silent), which leaves its commissioning as it was.
    ''' </summary>
    Private Function CommissionProbes(value As Object, lstAfter As List(Of Action)) As Boolean
        Dim items As Object() = TryCast(value, Object())
        If items Is Nothing Then Return False
        Dim lstJobs As New List(Of Tuple(Of Integer, Boolean))
        For Each it In items
            Dim d As Dictionary(Of String, Object) = AsDict(it)
            Dim id As Integer
            Dim blnBase As Boolean = IsTrue(d, "Base")
            If Not Int(Item(d, "ID"), 1, ID_ALL_INC, id) OrElse (id > NB_PROBES AndAlso id <> ID_ALL_INC) Then Return False
            If Not blnBase AndAlso Not IsTrue(d, "Ref") Then Return False
            For Each p In If(id = ID_ALL_INC, dicProbes.Where(Function(kv) IsConfigured(kv.Value)).Select(Function(kv) kv.Key).ToList(), New List(Of Integer) From {id})
                lstJobs.Add(Tuple.Create(p, blnBase))
            Next
        Next
        lstAfter.Add(Sub()
                         Dim t As New Thread(Sub() RunPddProcedures(lstJobs)) With {.IsBackground = True}
                         t.Start()
                     End Sub)
        Return True
    End Function

    Private Sub RunPddProcedures(lstJobs As List(Of Tuple(Of Integer, Boolean)))
        For Each job In lstJobs
            For v As Integer = 0 To 100 Step 10
                Thread.Sleep(Math.Max(20, Opt.PeriodMs \ 10))
                If v = 100 AndAlso Not Opt.PddSilent.Contains(job.Item1) Then
                    SyncLock Gate
                        Calibrate(job.Item1, job.Item2, SecondsOf(Clock()))
                    End SyncLock
                End If
                Net.Publish(Json.Write(Obj("PUB_INSTALL_PDD_PROGRESS", Obj("ID", job.Item1, "ProgressType", If(job.Item2, "BaseLevel", "ReferenceLevel"), "Value", v))), True)
            Next
        Next
    End Sub

    Private Sub Calibrate(id As Integer, blnBase As Boolean, secs As Double)
        Dim cal As PddCalibration = dicCommPdd(id)
        For c As Integer = 0 To 2
            Dim level As Double = Math.Round(PddLevel(id, c, secs), 3)
            If blnBase Then
                cal.BaseLvl(c) = level
                cal.Offset(c) = CInt(Math.Round(20 * Math.Log10(level)))
            Else
                cal.RefLvl(c) = level
            End If
        Next
        If blnBase Then cal.Base = True Else cal.Ref = True
    End Sub

    ''' <summary>
    ''' SET_FW_MAIN / SET_FW_PDD (§5.2, §5.3): data blocks 1, 2, … of 1024 / 256 bytes, then
    ''' block 0 = SHA-256 of the data. The data begins with the version's three ASCII digits. A
    ''' failed check drops the transfer. The last main message is complete on its ACK, and a
    ''' checked main firmware takes effect at the next reset; a PDD firmware at once.
    ''' </summary>
    Private Function Firmware(tag As String, value As Object) As Object
        Dim blnMain As Boolean = tag = "SET_FW_MAIN"
        Dim intSize As Integer = If(blnMain, 1024, 256)
        Dim items As Object() = TryCast(value, Object())
        Dim blnLast As Boolean = False
        Dim strWhy As String = Nothing
        Dim strVersion As String = Nothing
        If items Is Nothing OrElse items.Length = 0 Then strWhy = "no blocks"
        For Each it In If(items, New Object() {})
            If strWhy IsNot Nothing Then Exit For
            Dim d As Dictionary(Of String, Object) = AsDict(it)
            Dim id As Integer
            Dim data As Byte() = Unhex(Item(d, "Data"))
            If Not Int(Item(d, "BlockID"), 0, 65535, id) OrElse data Is Nothing Then
                strWhy = "bad block"
            ElseIf id = 0 Then
                blnLast = True
                If strFwTag <> tag OrElse msFw.Length = 0 Then
                    strWhy = "block 0 without data blocks"
                ElseIf Not SHA256.Create().ComputeHash(msFw.ToArray()).SequenceEqual(data) Then
                    strWhy = "block 0 is not the SHA-256 of the data"
                Else
                    Dim img As Byte() = msFw.ToArray()
                    If img.Length < 3 OrElse Not img.Take(3).All(Function(x) x >= 48 AndAlso x <= 57) Then
                        strWhy = "the data does not begin with three version digits"
                    Else
                        strVersion = ChrW(img(0)) & "." & ChrW(img(1)) & "." & ChrW(img(2))
                    End If
                End If
            Else
                If id = 1 Then
                    strFwTag = tag
                    intFwNext = 1
                    msFw = New MemoryStream()
                End If
                If strFwTag <> tag OrElse id <> intFwNext Then
                    strWhy = "block " & id & " out of order"
                ElseIf data.Length <> intSize Then
                    strWhy = "block " & id & " is " & data.Length & " bytes, not " & intSize
                Else
                    msFw.Write(data, 0, data.Length)
                    intFwNext += 1
                End If
            End If
        Next
        If strWhy IsNot Nothing Then
            strFwTag = Nothing
            Program.Log("main", tag & " refused: " & strWhy)
        ElseIf blnLast Then
            strFwTag = Nothing
            If blnMain Then
                strFwReady = strVersion
                Program.Log("main", "main firmware " & strVersion & " checked, in force after the reset")
            Else
                strFWPDD = strVersion
                Program.Log("main", "PDD firmware now " & strVersion)
            End If
        End If
        If blnMain AndAlso blnLast Then Return Nothing
        Return strWhy Is Nothing
    End Function

    ''' <summary> SET_DATABASE: block n (1-16) holds bytes (n-1)*1024 on; a short block ends in zeros.
    Private Function WriteDb(value As Object) As Boolean
        Dim items As Object() = TryCast(value, Object())
        If items Is Nothing Then Return False
        Dim lst As New List(Of Tuple(Of Integer, Byte()))
        For Each it In items
            Dim id As Integer
            Dim data As Byte() = Unhex(Item(AsDict(it), "Data"))
            If Not Int(Item(AsDict(it), "BlockID"), 1, DB_BLOCKS, id) OrElse data Is Nothing OrElse data.Length > DB_BLOCK Then Return False
            lst.Add(Tuple.Create(id, data))
        Next
        For Each t In lst
            Array.Clear(bytDb, (t.Item1 - 1) * DB_BLOCK, DB_BLOCK)
            t.Item2.CopyTo(bytDb, (t.Item1 - 1) * DB_BLOCK)
        Next
        Return True
    End Function

#End Region

#Region "Discovery"

    ''' <summary>
    ''' The answer to DISC (§1.4): one JSON object keyed by the reader properties that a scan
    ''' fills; SNMain10Chars comes before SNMain 0 so that the client derives SNMain from it.
    ''' </summary>
    Public Function DiscoveryAnswer(local As IPAddress) As String
        SyncLock Gate
            Dim eth As EthernetSettings = EthernetNow(local)
            Dim d As Dictionary(Of String, Object) = Obj(
                "IPAddress", eth.IPAddress, "IPNetworkMask", eth.IPNetworkMask, "IPGateway", eth.IPGateway,
                "SNMain10Chars", strSN, "SNMain", 0, "SNPDD10Chars", strSNPDD, "SNPDD", 0, "STATUS", If(Opt.NoPdd, "None", "Alive"),
                "Product", Opt.Product, "BoardID", Opt.Product, "BoardEquipment", {"SAW", "PDD"},
                "FWVersion", strFW, "FWVersionPDD", strFWPDD, "FFVersion", "4", "MBVersion", "1",
                "TransceiverName", strName, "ModbusNetworkAddress", objRs.Address,
                "ModbusNetworkBaudrate", objRs.Baudrate.ToString(INV), "ModbusNetworkParity", objRs.Parity, "StopBit", objRs.StopBit,
                "HTRMode", strMode, "SocketClientConnectState", If(Net.DialogConnected, "CONNECTED", "DISCONNECTED"),
                "FireflyDialogPort", Opt.DialogPort, "SAWCommissioned", blnCommissioned,
                "SDCardStatus", strSdStatus, "SDCardTotal", intSdTotal, "SDCardFree", intSdFree)
            d("TempUnit") = If(strTempUnit, "Celsius")
            Return Json.Write(d)
        End SyncLock
    End Function

#End Region

#Region "Publications"

    Private Sub PublishLoop()
        Do
            Thread.Sleep(Opt.PeriodMs)
            Dim lst As New List(Of Dictionary(Of String, Object))
            SyncLock Gate
                Dim dte As DateTime = Clock()
                If Opt.MeasureModes.Any(Function(m) String.Equals(m, strMode, StringComparison.OrdinalIgnoreCase)) Then lst.AddRange(Measures(dte))
                If Not NO_SCAN.Any(Function(m) String.Equals(m, strScanMode, StringComparison.OrdinalIgnoreCase)) Then lst.AddRange(ScanStep(dte))
            End SyncLock
            For Each pub In lst
                Net.Publish(Json.Write(pub))
            Next
        Loop
    End Sub

    Private Shared Function SecondsOf(dte As DateTime) As Double
        Return (dte - New DateTime(2000, 1, 1)).TotalSeconds
    End Function

    ''' <summary> Ambient temperature (°C): a slow swing over the hour.
    Private Shared Function AmbientC(secs As Double) As Double
        Return 21 + 3 * Math.Sin(2 * Math.PI * secs / 3600)
    End Function

    Private Function LocalTempC(dte As DateTime) As Double
        If Not Double.IsNaN(dblLocalTempC) Then Return dblLocalTempC
        Return AmbientC(SecondsOf(dte))
    End Function

    ''' <summary> A SAW's temperature (°C): warmer on higher antenna pairs, a swing of 4 minutes.
    Private Shared Function SawTempC(id As Integer, antPair As Integer, secs As Double) As Double
        Return AmbientC(secs) + 8 + 4 * antPair + (id Mod 6) + 2 * Math.Sin(2 * Math.PI * secs / 240 + id)
    End Function

    Private Shared Function PathLoss(id As Integer, antPair As Integer) As Double
        Return 38 + 4 * antPair + (id Mod 3)
    End Function

    ''' <summary> A PDD channel's level: rises with the channel, swings with the mains frequency; the filter damps it.
    Private Function PddLevel(id As Integer, channel As Integer, secs As Double) As Double
        Dim amp As Double = If(blnFilter, 0.1, 0.3)
        Return (1 + 0.5 * channel + 0.2 * id) * (1 + amp * (1 + Math.Sin(2 * Math.PI * secs * dblMainsFreq / 600 + id + channel)))
    End Function

    Private Function NaturalPhase(id As Integer, resonator As Integer) As Integer
        If dicCommSaw.ContainsKey(id) AndAlso resonator = 0 Then
            Dim pc As Integer = CInt(dicCommSaw(id)("PhaseCode"))
            If pc < 8 Then Return pc
        End If
        Return (id * 3 + resonator) Mod 8
    End Function

    ''' <summary> The diagnostic finds a resonance at the selected phase and its two neighbours, when the SAW answers.
    Private Function PhaseFound(id As Integer, resonator As Integer, ph As Integer) As Boolean
        Dim sel As Integer = NaturalPhase(id, resonator)
        Return IsConfigured(dicSaws(id)) AndAlso Resonators(dicSaws(id)) IsNot Nothing AndAlso dblTxPower >= -25 AndAlso
               Math.Min((ph - sel + 8) Mod 8, (sel - ph + 8) Mod 8) <= 1
    End Function

    ''' <summary> One round of measures: each configured SAW, each configured probe's three channels, the environment.
    Private Function Measures(dte As DateTime) As List(Of Dictionary(Of String, Object))
        Dim lst As New List(Of Dictionary(Of String, Object))
        Dim secs As Double = SecondsOf(dte)
        For Each kv In dicSaws
            If Not IsConfigured(kv.Value) OrElse Resonators(kv.Value) Is Nothing Then Continue For
            Dim ap As Integer = AntPairOf(kv.Value, kv.Key)
            Dim rssi As Integer = CInt(Math.Round(dblTxPower - PathLoss(kv.Key, ap)))
            lst.Add(Obj("PUB_MEAS_SAW", Obj("Type", "TEMP", "ID", kv.Key, "Temp", ToUnit(SawTempC(kv.Key, ap, secs)),
                                            "Date_Time", dte.ToString(DATE_FORMAT, INV), "Score", Math.Max(0, Math.Min(100, 100 + 2 * (rssi + 50))),
                                            "Rssi", rssi.ToString(INV))))
        Next
        For Each kv In dicProbes
            If Opt.NoPdd OrElse Opt.PddSilent.Contains(kv.Key) OrElse Not IsConfigured(kv.Value) OrElse Equals(Item(kv.Value, "Enabled"), False) Then Continue For
            Dim cal As PddCalibration = dicCommPdd(kv.Key)
            For c As Integer = 0 To 2
                Dim level As Double = PddLevel(kv.Key, c, secs)
                Dim ratio As Double = If(cal.Base AndAlso cal.BaseLvl(c) > 0, level / cal.BaseLvl(c), level)
                lst.Add(Obj("PUB_MEAS_PDD", Obj("ID", kv.Key, "Chan", CHANNELS(c), "Ratio", Math.Round(ratio, 2),
                                                "EPPC", Math.Round(level * dblMainsFreq / 5, 2), "Quality", If(blnFilter, 90, 75) - 5 * c)))
            Next
        Next
        Dim amb As Double = AmbientC(secs)
        Dim hum As Double = 45 + 10 * Math.Sin(2 * Math.PI * secs / 1800)
        Dim gamma As Double = Math.Log(hum / 100) + 17.62 * amb / (243.12 + amb)
        lst.Add(Obj("PUB_MEAS_ENV", Obj("ID", 1, "Temp", ToUnit(amb), "Hum", Math.Round(hum, 1), "Dew", ToUnit(243.12 * gamma / (17.62 - gamma)))))
        Return lst
    End Function

    ''' <summary>
    ''' One step of the SAW scan (install, focus, diagnostic loop): the next SAW (the focused one
    ''' while a SAW is focused), PUB_INSTALL_SAW_CURRENT when it changes, 2 × 8 PUB_ALGO_DEBUG, then its
    ''' PUB_ALGO_SENSOR_DIAGNOSTIC. Frequencies, in Hz like the f0 they are drawn against, follow
    ''' each resonator's f0, CTF1 and CTF2; each phase's temperature strays 3 °C per phase step
    ''' from the selected phase's.
    ''' </summary>
    Private Function ScanStep(dte As DateTime) As List(Of Dictionary(Of String, Object))
        Dim lst As New List(Of Dictionary(Of String, Object))
        Dim ids As List(Of Integer)
        If intFocus > 0 Then
            ids = New List(Of Integer) From {intFocus}
        Else
            ids = dicSaws.Where(Function(kv) IsConfigured(kv.Value)).Select(Function(kv) kv.Key).ToList()
        End If
        If ids.Count = 0 Then Return lst
        Dim id As Integer = ids(intScanIndex Mod ids.Count)
        intScanIndex += 1
        If id <> intLastScanned Then lst.Add(Obj("PUB_INSTALL_SAW_CURRENT", Obj("ID", id)))
        intLastScanned = id
        Dim saw As Dictionary(Of String, Object) = dicSaws(id)
        Dim res As List(Of Double()) = Resonators(saw)
        Dim ap As Integer = AntPairOf(saw, id)
        Dim t As Double = SawTempC(id, ap, SecondsOf(dte))
        Dim loss As Double = PathLoss(id, ap)
        Dim strResult As String = If(res Is Nothing, "ISSUE", If(dblTxPower < -25, "NO_POWER", "FOUND"))
        Dim lstRes As New List(Of Object)
        For r As Integer = 0 To If(res Is Nothing, -1, res.Count - 1)
            Dim dt As Double = t - 25
            Dim f As Double = res(r)(0) * (1 + res(r)(1) * dt + res(r)(2) * dt * dt)
            Dim sel As Integer = NaturalPhase(id, r)
            Dim nbFound As Integer = 0
            For ph As Integer = 0 To 7
                Dim dist As Integer = Math.Min((ph - sel + 8) Mod 8, (sel - ph + 8) Mod 8)
                Dim found As Boolean = PhaseFound(id, r, ph)
                If found Then nbFound += 1
                Dim peak As Double = If(found, 1200 - 150 * dist, 120)
                Dim spectrum(15) As Integer
                For k As Integer = 0 To 15
                    Dim x As Double = (k - 7.5) / 3
                    spectrum(k) = CInt(peak / (1 + x * x))
                Next
                lst.Add(Obj("PUB_ALGO_DEBUG", Obj("ResIdx", r, "PhIdx", ph, "NbPts", 16, "Result", If(found, "FOUND", "NOT_FOUND"),
                                                  "FreqStart", Math.Round(f - 200000.0), "FreqStop", Math.Round(f + 200000.0),
                                                  "FreqStep", Math.Round(400000.0 / 15, 1), "Offset", 0, "PowerTX", CInt(Math.Round(dblTxPower)),
                                                  "MagDbmDiff", Math.Round(10 * Math.Log10(peak / 120), 2), "Mag", CInt(peak),
                                                  "Freq", Math.Round(f), "MMFR", Math.Round(peak / 1500, 3), "SpectrumMag", spectrum,
                                                  "Temp", ToUnit(t + 3 * (((ph - sel + 12) Mod 8) - 4)), "PathLoss", loss)))
            Next
            lstRes.Add(Obj("PhaseSelected", sel * 45, "NbPhasesDetected", nbFound, "FrequencyStDev", Math.Round(800 + 50 * (id Mod 5) + 100 * r, 1),
                           "MMFRMean", Math.Round(0.8 - 0.02 * r, 3), "PowerTx", Math.Round(dblTxPower, 1), "F0", Math.Round(f)))
        Next
        lst.Add(Obj("PUB_ALGO_SENSOR_DIAGNOSTIC", Obj("ID", id, "Result", strResult, "Measure", ToUnit(t), "Resonator", lstRes.ToArray())))
        Return lst
    End Function

#End Region

End Class
