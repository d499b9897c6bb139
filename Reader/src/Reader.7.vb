' Exposes the reader's state as properties for the ITransceiver contract and for GUI binding, and
' most of them are backed by the dtrHTR data row. Getters that read the row wrap the access in Try
' and return a default (False, 0, empty string, NaN or a fallback object) when it cannot be read,
' and setters drop write errors silently. Settings that must reach the device are stored as a
' GUI-side or pending value and then passed on through SetRSSettings, SetModbusAddress,
' SetLocalTemp, SetPowerTX, TransmitAlgoModeIfNeeded and similar calls. Several of them keep a GUI
' value and an HTR value side by side and ignore new requests while the two differ. ScriptIgnore
' keeps a property out of JavaScriptSerializer output.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports Core
Imports Core.ApplicationTools
Imports Core.ExtensionMethods
Imports CommFireFly
Imports CommGeneric
Imports SAWSensor
Imports DB_GUI_SWG
Imports DB_GUI_SWG.DBAutoCreate
Imports DB_GUI_SWG.DS_GUI_SWG

Partial Public Class Reader
    Implements ITransceiver

#Region "Properties"
    ' Transceiver required proerties '
    <Description("Get or set a value indicating if the reader has been commissionned.")>
    Public Property SAWCommissioned As Boolean
        Get
            ' Any exception while reading the row, such as a missing dtrHTR, falls through to
            ' False.
            Try
                Return dtrHTR.SAWCommissioned
            Catch
            End Try
            Return False
        End Get
        Set(value As Boolean)
            ' If the write fails, the value is not kept anywhere, so the getter keeps returning
            ' the old row value or False.
            Try
                dtrHTR.SAWCommissioned = value
            Catch
            End Try
        End Set
    End Property
    ''' <summary>
    ''' The setter routes through AlgoModeAppliedOnHTR, so a valid string also resets the requested
    ''' and GUI modes and writes the row.
    ''' </summary>
    <Description("Get or set the current mode applied on the reader, in string form.")>
    Public Property HTRMode As String Implements ITransceiver.HTRMode
        Get
            Return AlgoModeAppliedOnHTR.ToString
        End Get
        Set(value As String)
            Dim enmTemp As AlgoMode

            ' TryParse is case-sensitive here and also accepts numeric text. Text that does not
            ' parse leaves the mode unchanged.
            If [Enum].TryParse(value, enmTemp) Then
                AlgoModeAppliedOnHTR = enmTemp
            End If
        End Set
    End Property
    ''' <summary>
    ''' Shares its backing value with PDDStatus. Both are views of PDDStatusEnm, so text that does
    ''' not parse leaves the status as it was.
    ''' </summary>
    <Description("Get or set PDD status in string form.")>
    Public Property STATUS As String
        Get
            Return PDDStatusEnm.ToString
        End Get
        Set(value As String)
            TryParseEnumKeep(value, PDDStatusEnm)
        End Set
    End Property
    <Description("Get or set PDD status in string form.")>
    Public Property PDDStatus As String Implements ITransceiver.PDDStatus
        Get
            Return PDDStatusEnm.ToString
        End Get
        Set(value As String)
            TryParseEnumKeep(value, PDDStatusEnm)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns 0 when the row cannot be read.
    ''' </summary>
    <Description("Get or set serial number of PDD board (old format with 9 digits).")>
    Public Property SNPDD As Integer Implements ITransceiver.SNPDD
        Get
            Try
                Return dtrHTR.SNPDD
            Catch
            End Try
            Return Nothing
        End Get
        Set(value As Integer)
            Try
                ' For an Integer, Nothing is 0, so a zero value asks for the number to be derived.
                ' If SNPDD10Chars is ten numeric characters, the first one is dropped and the
                ' other nine are used, e.g. "1123456789" gives 123456789. Otherwise the main board
                ' serial is used and its 10-character form is copied as well.
                If value = Nothing Then
                    If Not String.IsNullOrWhiteSpace(SNPDD10Chars) AndAlso SNPDD10Chars.Length = 10 AndAlso IsNumeric(SNPDD10Chars) Then
                        value = CInt(SNPDD10Chars.Substring(1, 9))
                    Else
                        value = SNMain
                        SNPDD10Chars = SNMain10Chars
                    End If
                Else
                    ' A nonzero value is padded to at least nine digits, e.g. 12345 becomes
                    ' "000012345", and it is stored as the text form before the row is written.
                    SNPDD10Chars = Format(value, "00000000#")
                End If
                ' An exception at any earlier step skips this write, but text already assigned to
                ' SNPDD10Chars stays in place.
                dtrHTR.SNPDD = value
            Catch
            End Try
        End Set
    End Property
    ''' <summary>
    ''' A plain wrapper over the row column, returning an empty string if the column cannot be read.
    ''' </summary>
    <Description("Get or set serial number of PDD board (new format with 10 digits).")>
    Public Property SNPDD10Chars As String Implements ITransceiver.SNPDD10Chars
        Get
            Try
                Return dtrHTR.SNPDD10Chars
            Catch
            End Try
            Return String.Empty
        End Get
        Set(value As String)
            Try
                dtrHTR.SNPDD10Chars = value
            Catch
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Same row-wrapper pattern as SNPDD10Chars: empty on read failure, write errors ignored.
    ''' </summary>
    <Description("Get or set main board firmware revision.")>
    Public Property FWVersion As String Implements ITransceiver.FWVersion
        Get
            Try
                Return dtrHTR.FWVersion
            Catch
            End Try
            Return String.Empty
        End Get
        Set(value As String)
            Try
                dtrHTR.FWVersion = value
            Catch
            End Try
        End Set
    End Property
    <Description("Get or set PDD board firmware revision.")>
    Public Property FWVersionPDD As String Implements ITransceiver.FWVersionPDD
        Get
            Try
                Return dtrHTR.FWVersionPDD
            Catch
            End Try
            Return String.Empty
        End Get
        Set(value As String)
            Try
                dtrHTR.FWVersionPDD = value
            Catch
            End Try
        End Set
    End Property
    ''' <summary>
    ''' When the row cannot be read, the getter falls back to the status held by objSDCard, in text
    ''' form.
    ''' </summary>
    <Description("Get or set SD Card status in string form.")>
    Public Property SDCardStatus As String Implements ITransceiver.SDCardStatus
        Get
            Try
                Return dtrHTR.SDCardStatus
            Catch
            End Try
            Return Me.objSDCard.Status.ToString
        End Get
        Set(value As String)
            ' The by-reference parse updates objSDCard.Status first. The row is written only when
            ' the text named a valid status, so invalid text changes neither.
            If TryParseEnumKeep(value, Me.objSDCard.Status) Then
                Try
                    dtrHTR.SDCardStatus = value
                Catch
                End Try
            End If
        End Set
    End Property
    <Description("Get or set SD Card total size.")>
    Public Property SDCardTotal As Integer Implements ITransceiver.SDCardTotal
        Get
            Try
                Return dtrHTR.SDCardTotal
            Catch
            End Try
            Return Me.objSDCard.TotalSize
        End Get
        Set(value As Integer)
            ' The row is written before the SD card object. If the row write throws,
            ' objSDCard.TotalSize keeps its old value too.
            Try
                dtrHTR.SDCardTotal = value
                Me.objSDCard.TotalSize = value
            Catch
            End Try
        End Set
    End Property
    <Description("Get or set SD Card free size.")>
    Public Property SDCardFree As Integer Implements ITransceiver.SDCardFree
        Get
            Try
                Return dtrHTR.SDCardFree
            Catch
            End Try
            Return Me.objSDCard.FreeSize
        End Get
        Set(value As Integer)
            ' Same order as SDCardTotal: a failed row write leaves objSDCard.FreeSize unchanged.
            Try
                dtrHTR.SDCardFree = value
                Me.objSDCard.FreeSize = value
            Catch
            End Try
        End Set
    End Property
    <Description("Get the temperature unit used by the HTR, in string form.")>
    Public Property TempUnit As String Implements ITransceiver.TempUnit
        Get
            Return TempUnitEnm.ToString
        End Get
        Set(value As String)
            ' Text that matches the current unit or is not a TypeTempUnit name leaves both the
            ' unit and PrecTempUnit unchanged.
            Dim enmTemp As TemperatureUnitManager.TypeTempUnit

            ' Change temp unit only if it is different'
            If value = TempUnit Then
                Exit Property
            End If

            ' Parse TempUnit string and process it only if it is a Temp Unit type '
            If [Enum].TryParse(value, enmTemp) Then
                ' Reset prec TempUnit '
                If Not String.IsNullOrEmpty(strPrecTempUnit) Then
                    ' Read before TempUnitEnm changes, so it captures the outgoing unit, e.g.
                    ' switching from C to K stores "°C". It is refreshed only once it already
                    ' holds text.
                    strPrecTempUnit = FormattedTempUnit
                End If

                TempUnitEnm = enmTemp
            End If
        End Set
    End Property
    <Description("Get or set the baudrate in enumerated form."), ScriptIgnore()>
    Public Property RSBaudrate As BaudRate Implements ITransceiver.RSBaudrate
        Get
            ' Reports setRS, which these setters do not assign, so the value read back changes
            ' only when setRS itself is replaced.
            Return setRS.baudRate
        End Get
        Set(value As BaudRate)
            ' Same-value requests return early, so no settings change is sent to the device.
            If value = setRS.baudRate Then
                Exit Property
            End If
            Try
                ' Builds a new settings object from setRS with only the baud rate replaced and
                ' hands it to SetRSSettings through rsToSet. Errors are passed to ErrorManager
                ' rather than thrown to the caller.
                rsToSet = New TransceiverRS485Settings(setRS) With {.baudRate = value}
                SetRSSettings()
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Set
    End Property
    <Description("Get or set the parity in enumerated form."), ScriptIgnore()>
    Public Property RSParity As Parity Implements ITransceiver.RSParity
        Get
            Return setRS.parity
        End Get
        Set(value As Parity)
            If value = setRS.parity Then
                Exit Property
            End If
            Try
                ' Same flow as RSBaudrate, overriding only the parity.
                rsToSet = New TransceiverRS485Settings(setRS) With {.parity = value}
                SetRSSettings()
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Set
    End Property
    <Description("Get or set the stop bit in enumerated form."), ScriptIgnore()>
    Public Property RSStopBit As StopBits Implements ITransceiver.RSStopBit
        Get
            Return setRS.stopBits
        End Get
        Set(value As StopBits)
            If setRS.stopBits = value Then
                Exit Property
            End If
            Try
                ' Same flow as RSBaudrate, overriding only the stop bits.
                rsToSet = New TransceiverRS485Settings(setRS) With {.stopBits = value}
                SetRSSettings()
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Set
    End Property
    Public Overloads Property MBAddress() As Byte Implements ITransceiver.MBAddress
        Get
            Return ModbusNetworkAddress
        End Get
        Set(value As Byte)
            ' An unchanged address is not sent again; any other value goes through
            ' SetModbusAddress, and the getter keeps reporting ModbusNetworkAddress.
            If value = ModbusNetworkAddress Then
                Exit Property
            End If
            SetModbusAddress(value)
        End Set
    End Property
    <Description("Get or set PDD status in enumerated form."), ScriptIgnore()>
    Public Property PDDStatusEnm As PDDState
        Get
            Try
                ' The row holds the status as a number; it is cast back to PDDState, and
                ' PDDState.None is returned if the row cannot be read.
                Return CType(dtrHTR.PDDStatus, PDDState)
            Catch
            End Try
            Return PDDState.None
        End Get
        Set(value As PDDState)
            Try
                ' CType to Byte is checked, so a value outside 0 to 255 throws and is dropped by
                ' the Catch.
                dtrHTR.PDDStatus = CType(value, Byte)
            Catch
            End Try
        End Set
    End Property
    <Description("Get a value indicating if reader is measuring."), ScriptIgnore()>
    Public ReadOnly Property IsMeasuring As Boolean
        Get
            ' Check if HTR is measuring '
            Try
                ' The null test covers a missing row; the Try covers a column that cannot be read.
                ' Both cases report False.
                Return (Not dtrHTR Is Nothing AndAlso dtrHTR.IsMeasuring)

            Catch
            End Try
            Return False
        End Get
    End Property
    <Description("Get or set the current mode applied on the reader, in enumerated form."), ScriptIgnore()>
    Protected Property AlgoModeAppliedOnHTR As AlgoMode
        Get
            Return enmAlgoModeAppliedOnHTR
        End Get
        Set(value As AlgoMode)
            ' All three mode fields are set to the same value, so later comparisons in
            ' CurrentAlgoMode see no outstanding change. The row write comes last and may fail
            ' without undoing the fields.
            enmAlgoModeAppliedOnHTR = value
            enmAlgoModeRequestedHTR = value
            enmAlgoModeGUI = value
            Try
                dtrHTR.HTRMode = value.ToString
            Catch
            End Try
        End Set
    End Property
#End Region

#Region "Properties the reader provides"
    ' Reader getters and setters '
    <Description("Get or set product."), ScriptIgnore()>
    Public Property Product As TransceiverProduct
        Get
            Try
                ' BoardID is mapped to a product only when it matches a defined member. Any other
                ' ID, or a read failure, gives UNDEFINED.
                If [Enum].IsDefined(GetType(TransceiverProduct), CUShort(dtrHTR.BoardID)) Then
                    Return CType(CUShort(dtrHTR.BoardID), TransceiverProduct)
                End If
            Catch
            End Try
            Return TransceiverProduct.UNDEFINED
        End Get
        Set(value As TransceiverProduct)
            Try
                ' Set the HTRId '
                dtrHTR.BoardID = CUShort(value)
            Catch
            End Try
        End Set
    End Property
    <Description("Get product string."), ScriptIgnore()>
    Public ReadOnly Property ProductString As String Implements ITransceiver.ProductString
        Get
            ' Enum names cannot contain hyphens, so underscores are shown as hyphens, e.g. a
            ' member A_B displays as "A-B".
            Return Replace(Product.ToString, "_", "-")
        End Get
    End Property
    <Description("Get Modbus address string."), ScriptIgnore()>
    Public ReadOnly Property ModbusAddressString As String Implements ITransceiver.ModbusAddressString
        Get
            ' The "00#" format pads to at least three digits, e.g. address 5 gives "005" and 247
            ' gives "247".
            Return Format(ModbusNetworkAddress, "00#")
        End Get
    End Property
    <Description("Get or set RS485 settings."), ScriptIgnore()>
    Public Property RS485Settings As TransceiverRS485Settings Implements ITransceiver.RS485Settings
        Get
            Return setRS
        End Get
        Set(value As TransceiverRS485Settings)
            ' There is no equality check, so every assignment, even of the same object, calls
            ' ReportRS485Settings.
            setRS = value
            ReportRS485Settings()
        End Set
    End Property
    <Description("Get or set Ethernet settings."), ScriptIgnore()>
    Public Property EthernetSettings As TransceiverEthernetSettings Implements ITransceiver.EthernetSettings
        Get
            Return setEth
        End Get
        Set(value As SAWSensor.TransceiverEthernetSettings)
            ' As with RS485Settings, every assignment stores the value and then calls
            ' ReportEthernetSettings.
            setEth = value
            ReportEthernetSettings()
        End Set
    End Property
    <Description("Get the temperature unit used by the HTR, in enumerated form."), ScriptIgnore()>
    Public Property TempUnitEnm As Core.TemperatureUnitManager.TypeTempUnit
        Get
            Return enmTempUnit
        End Get
        Set(value As Core.TemperatureUnitManager.TypeTempUnit)
            enmTempUnit = value
        End Set
    End Property
    <Description("Get the formatted temperature unit used by the HTR, in string form."), ScriptIgnore()>
    Public ReadOnly Property FormattedTempUnit() As String
        Get
            ' Kelvin is written without a degree sign, so C gives "°C" and K gives "K".
            Dim strResult As String = TempUnit

            ' Pas de symbole « ° » si unité de Kelvin
            If TempUnitEnm <> TemperatureUnitManager.TypeTempUnit.K Then
                ' Add '°'
                strResult = "°" & strResult
            End If
            Return strResult
        End Get
    End Property
    <Description("Get the previously chosen temperature unit used by the HTR, in string form."), ScriptIgnore()>
    Public ReadOnly Property PrecTempUnit() As String Implements ITransceiver.PrecTempUnit
        Get
            ' Holds whatever the TempUnit setter last captured, which is the unit shown before the
            ' most recent change.
            Return strPrecTempUnit
        End Get
    End Property
#Region "FireFly Publication Properties"
    <Description("Get or set the PDD main frequency."), ScriptIgnore()>
    Public Property PDDMainFreq As Single
        Get
            ' The getter returns the GUI-side frequency, which may differ from sngPDDFreqHTR until
            ' the two are in step again.
            Return sngPDDFreqGUI
        End Get
        Set(value As Single)
            If sngPDDFreqGUI = value Then
                Exit Property
            End If
            ' While the GUI and HTR frequencies differ, new values are ignored, so only one change
            ' is outstanding at a time.
            If sngPDDFreqGUI <> sngPDDFreqHTR Then
                Exit Property
            End If
            ' The GUI value is updated before TransmitPDDFreq runs, and that makes the guard above
            ' block further changes until sngPDDFreqHTR matches again.
            sngPDDFreqGUI = value
            TransmitPDDFreq()
        End Set
    End Property
    <Description("Get or set a value indicating if PDD filter is enabled."), ScriptIgnore()>
    Public Property PDDFilterEnabled As Boolean
        Get
            Return booPDDFilterEnabledGUI
        End Get
        Set(value As Boolean)
            If booPDDFilterEnabledGUI = value Then
                Exit Property
            End If
            ' Same single-outstanding-change guard as PDDMainFreq, comparing the GUI and HTR
            ' filter flags.
            If booPDDFilterEnabledGUI <> booPDDFilterEnabledHTR Then
                Exit Property
            End If
            booPDDFilterEnabledGUI = value
            TransmiPDDFilter()
        End Set
    End Property
    <Description("Get the last publication received about PDD installation.")>
    Public ReadOnly Property LastPubInstallPDD As CommFireFly.PubPDDInstall
        Get
            ' Returns the stored publication, which is Nothing until one has been kept in
            ' objLastPubInstallPDD.
            Return objLastPubInstallPDD
        End Get
    End Property
#End Region
#End Region

#Region "ITransceiver implementation"
    <Description("Get or set UTC date time."), ScriptIgnore()>
    Public Property UTCDateTime As DateTime Implements ITransceiver.UTCDateTime
    <Description("Get or set warnings."), ScriptIgnore()>
    Public Property Warnings As DeviceWarning Implements SAWSensor.ITransceiver.Warnings
    <Description("Get or set warning status image."), ScriptIgnore()>
    Public ReadOnly Property WarningStatusImage As Image Implements SAWSensor.ITransceiver.WarningStatusImage
        Get
            ' Any warning other than NONE selects the warning icon.
            If Warnings = DeviceWarning.NONE Then
                Return My.Resources.OK16
            End If
            Return My.Resources.Warning32
        End Get
    End Property
    <Description("Get the battery level of the reader."), ScriptIgnore()>
    Public Property BatteryLevel As Double Implements SAWSensor.ITransceiver.BatteryLevel
        Get
            ' The setter discards its value, so the level changes only through dblBatteryLevel.
            Return dblBatteryLevel
        End Get
        Set(value As Double)
            ' Nothing to do but add property to tranceiver '
        End Set
    End Property
    <Description("Get the percent of battery."), ScriptIgnore()>
    Public ReadOnly Property BatteryPercent As Byte Implements SAWSensor.ITransceiver.BatteryPercent
        Get
            ' As a worked case, a level midway between the limits gives 50, a level above
            ' ACCU_VOLT_MAX gives 100, and a level below ACCU_VOLT_MIN gives 0.
            Try
                ' The level is taken above ACCU_VOLT_MIN, clamped to between 0 and the voltage range,
                ' divided by that range, scaled by 100 and truncated. For example, a level
                ' exactly at ACCU_VOLT_MIN gives 0. Any exception is reported and 0 is returned.
                Return CByte(Int(Math.Max(0, Math.Min(BatteryLevel - ACCU_VOLT_MIN, ACCU_VOLT_MAX - ACCU_VOLT_MIN)) / (ACCU_VOLT_MAX - ACCU_VOLT_MIN) * 100))
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return Nothing
        End Get
    End Property
    <Description("Get the battery status."), ScriptIgnore()>
    Public ReadOnly Property BatteryStatus As BatteryVoltageLevel Implements SAWSensor.ITransceiver.BatteryStatus
        Get
            ' Percentages 0 to 32 are CRITICAL, 33 to 65 WARNING and 66 and above FULL, e.g. 50
            ' gives WARNING. Because a failed percentage reads as 0, it is reported as CRITICAL.
            Select Case BatteryPercent
                Case Is < 33 : Return BatteryVoltageLevel.CRITICAL
                Case Is < 66 : Return BatteryVoltageLevel.WARNING
            End Select
            Return BatteryVoltageLevel.FULL
        End Get
    End Property
    <Description("Get SD Card parameters of this reader."), ScriptIgnore()>
    Public ReadOnly Property SDCard As SDCardParams Implements ITransceiver.SDCard
        Get
            ' The same object serves as the fallback for the SDCardStatus, SDCardTotal and
            ' SDCardFree getters when the row cannot be read.
            Return objSDCard
        End Get
    End Property
    <Description("Get or set static image."), ScriptIgnore()>
    Public ReadOnly Property StaticImage As Image Implements ITransceiver.StaticImage
        Get
            Try
                ' Nothing is returned if the row is missing or its Image value cannot be cast to
                ' Image.
                Return CType(dtrHTR.Image, Image)
            Catch
            End Try
            Return Nothing
        End Get
    End Property
    <Description("Get or set measurement frequency span (Hz)."), ScriptIgnore()>
    Public ReadOnly Property MeasurementFrequencySpan As TransceiverFrequencySpan Implements ITransceiver.MeasurementFrequencySpan
        Get
            Try
                ' The span comes from the HTR_TYPE row linked to dtrHTR. A read failure or a value
                ' that CUInt cannot convert gives a span of 0 to 0.
                Return New TransceiverFrequencySpan(CUInt(dtrHTR.HTR_TYPERow.FreqStart), CUInt(dtrHTR.HTR_TYPERow.FreqStop))
            Catch
            End Try
            Return New TransceiverFrequencySpan(0, 0)
        End Get
    End Property
    <Description("Get or set RF antenna count."), ScriptIgnore()>
    Public ReadOnly Property RFAntennaCount As Byte Implements ITransceiver.RFAntennaCount
        Get
            Try
                ' Returns 0 when the linked type row cannot be read.
                Return dtrHTR.HTR_TYPERow.NbAnt
            Catch
            End Try
            Return Nothing
        End Get
    End Property
    <Description("Get or set number."), ScriptIgnore()>
    Public Property TransceiverNumber As Byte Implements SAWSensor.ITransceiver.TransceiverNumber
    <Description("Get or set maximum analog input count."), ScriptIgnore()>
    Public Property MaximumAnalogInputCount As Byte Implements ITransceiver.MaximumAnalogInputCount
    <Description("Get or set maximum analog output count.")>
    Public Property MaximumAnalogOutputCount As Byte Implements ITransceiver.MaximumAnalogOutputCount
    <Description("Get or set minimum RF output power (dBm)."), ScriptIgnore()>
    Public ReadOnly Property MinimumRFOutputPower As Single Implements ITransceiver.MinimumRFOutputPower
        Get
            Try
                ' NaN on failure lets callers tell a missing value from a real 0 dBm limit.
                Return dtrHTR.HTR_TYPERow.PowerMin
            Catch
            End Try
            Return Single.NaN
        End Get
    End Property
    <Description("Get or set maximum RF output power (dBm)."), ScriptIgnore()>
    Public ReadOnly Property MaximumRFOutputPower As Single Implements ITransceiver.MaximumRFOutputPower
        Get
            Try
                Return dtrHTR.HTR_TYPERow.PowerMax
            Catch
            End Try
            Return Single.NaN
        End Get
    End Property
    <Description("Get active gateway interface."), ScriptIgnore()>
    Public ReadOnly Property ActiveGatewayInterface As NetworkInterface Implements SAWSensor.ITransceiver.ActiveGatewayInterface
    <Description("Get protocol image."), ScriptIgnore()>
    Public ReadOnly Property ProtocolImage As Image Implements ITransceiver.ProtocolImage
#End Region

#Region "Transceiver properties that the reader provides"
    <Description("Get the date of SAW commissionning."), ScriptIgnore()>
    Public ReadOnly Property SAWCommitDate As Date
        Get
            ' Return date of commissioning '
            Return dteSAWCommitDate
        End Get
    End Property
    <Description("Get or set a value indicating that the reader is in fast algo mode."), ScriptIgnore()>
    Public Property CurrentAlgoMode() As AlgoMode
        Get
            ' Returns the GUI-side mode, which can differ from the mode applied on the HTR until
            ' TransmitAlgoModeIfNeeded has acted.
            Return enmAlgoModeGUI
        End Get
        Set(value As AlgoMode)

            ' Check if mode has changed 
            ErrorManager.TraceAction("Algo Mode GUI: '" & enmAlgoModeGUI.ToString & "' => '" & value.ToString & "', Algo Mode HTR: '" & enmAlgoModeRequestedHTR.ToString & "'")

            ' The trace is written before this check, so requests that repeat the current mode are
            ' logged too.
            If value = enmAlgoModeGUI Then
                Exit Property
            End If

            ' Set algo mode and transmit if is needed'
            enmAlgoModeGUI = value

            ' Transmit algo mode if needed '
            TransmitAlgoModeIfNeeded()

        End Set
    End Property
    <Description("Get the precedent algo mode applied on HTR."), ScriptIgnore()>
    Public ReadOnly Property PrecAlgoMode As AlgoMode
        Get
            ' Return previous algo mode '
            Return enmPrecAlgoMode
        End Get
    End Property
    <Description("Get or set the current scan mode of the reader."), ScriptIgnore()>
    Public Property CurrentScanMode() As SAWScanMode Implements SAWSensor.ITransceiver.CurrentScanMode
        Get
            ' Returns the GUI-side scan mode; every real change is stored first and then passed to
            ' SetScanMode.
            Return enmSAWScanModeGUI
        End Get
        Set(value As SAWScanMode)
            If value = enmSAWScanModeGUI Then
                Exit Property
            End If
            enmSAWScanModeGUI = value
            SetScanMode()
        End Set
    End Property
    <Description("Get or set the current scanned SAW ID on the reader."), ScriptIgnore()>
    Public Property CurrentIDSAWScanned() As Byte Implements SAWSensor.ITransceiver.CurrentIDSAWScanned
        Get
            Return intIDSAWScannedGUI
        End Get
        Set(value As Byte)
            ' There is no equality check, so assigning the same ID still calls SetIDSAWScanned.
            intIDSAWScannedGUI = value
            SetIDSAWScanned()
        End Set
    End Property

    <Description("Get or set the current scanned SAW on the reader."), ScriptIgnore()>
    Public Property CurrentSAWScanned() As SAWSensor.SAWSensor Implements SAWSensor.ITransceiver.CurrentSAWScanned
        Get
            Try
                ' Check if current id is > 0 '
                If intIDSAWScannedGUI > 0 Then

                    ' Look for a SAW having this SAW ID '
                    Dim dtrHTRSAW As DS_GUI_SWG.HTR_SAWRow = DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(SNMain, intIDSAWScannedGUI)
                    ' Check if dtrHTR Saw is defined '
                    If Not dtrHTRSAW Is Nothing AndAlso Tools.CompareType(dtrHTRSAW.BindObject, GetType(SAWSensor.SAWSensor)) Then
                        ' Return that saw '
                        Return CType(dtrHTRSAW.BindObject, SAWSensor.SAWSensor)
                    End If

                End If
            Catch
            End Try
            Return Nothing
        End Get
        Set(value As SAWSensor.SAWSensor)
            ' A missing or unconfigured sensor sets the ID to 0 (Nothing for a Byte), which still
            ' goes through CurrentIDSAWScanned and therefore SetIDSAWScanned.
            If (value Is Nothing OrElse Not value.Configured) Then
                CurrentIDSAWScanned = Nothing
            Else
                CurrentIDSAWScanned = value.IDByte
            End If
        End Set
    End Property
    <Description("Get a value indicating if HTR is already taken by another GUI."), ScriptIgnore()>
    Public ReadOnly Property AlreadyTaken As Boolean
        Get
            ' True only when SocketClientConnectState equals SOCKET_CONNECTED.
            Return SocketClientConnectState = SOCKET_CONNECTED
        End Get
    End Property
    <Description("Get or set the local temperature."), ScriptIgnore()>
    Public Overloads Property LocalTemp() As Single
        Get
            Return sngLocalTemp
        End Get
        Set(value As Single)
            ' sngLocalTempToSet works as a pending marker. While it is not NaN, an earlier value
            ' is still being applied and the new one is dropped.
            If Not Single.IsNaN(sngLocalTempToSet) Then
                Exit Property
            End If
            If Single.IsNaN(value) OrElse Single.IsInfinity(value) Then
                ' NaN and infinity become 0, since Nothing for a Single is 0.
                value = Nothing
            End If
            If value = sngLocalTemp Then
                Exit Property
            End If
            ' The pending value is set before SetLocalTemp runs, so the guard above blocks new
            ' requests until sngLocalTempToSet is NaN again.
            sngLocalTempToSet = value
            SetLocalTemp()
        End Set
    End Property
    <Description("Get or set the power TX for the SAW on the reader."), ScriptIgnore()>
    Public Overloads Property PowerTX As Single
        Get
            Return sngPowerTX
        End Get
        Set(ByVal value As Single)
            ' Same pending-marker rule as LocalTemp, using sngPowerTXToSet.
            If Not Single.IsNaN(sngPowerTXToSet) Then
                Exit Property
            End If
            If Single.IsNaN(value) OrElse Single.IsInfinity(value) Then
                ' Unlike LocalTemp, an invalid power is replaced by DEFAULT_POWER_TX rather than
                ' 0.
                value = DEFAULT_POWER_TX
            End If
            If value = sngPowerTX Then
                Exit Property
            End If
            sngPowerTXToSet = value
            SetPowerTX()
        End Set
    End Property
    <Description("Get or set a value indicating if reader has been commissionned."), ScriptIgnore()>
    Public Overloads Property Commissionned As Boolean
        Get
            ' Reads the row through SAWCommissioned, while writes go through SetCommissioned
            ' instead of the row.
            Return SAWCommissioned
        End Get
        Set(value As Boolean)
            SetCommissioned(value)
        End Set
    End Property
    <Description("Get the firefly communicator of this reader."), ScriptIgnore()>
    Protected Friend ReadOnly Property FFCommunicator As FireFly
        Get
            ' Protected Friend keeps the communicator available to code in the same assembly and
            ' to derived classes only.
            Return CommFirefly
        End Get
    End Property
    <Description("Get a value indicating if reader is connected."), ScriptIgnore()>
    Public ReadOnly Property Connected As Boolean
        Get
            ' Return an initialization state'
            Return (Not CommFirefly Is Nothing AndAlso DirectCast(CommFirefly, SynchroComm).IsConnected)
        End Get
    End Property
    Public ReadOnly Property Tuple As DS_GUI_SWG.HTRRow
        Get
            ' Exposes the backing row that most properties in this class read and write.
            Return dtrHTR
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Parses into a temporary so that the target keeps its value when the text is not a valid
    ''' member. The result tells callers such as SDCardStatus whether anything changed.
    ''' </summary>
    Private Shared Function TryParseEnumKeep(Of T As Structure)(value As String, ByRef target As T) As Boolean
        Dim tmp As T
        If [Enum].TryParse(value, tmp) Then
            target = tmp
            Return True
        End If
        Return False
    End Function

End Class
