Imports CommGeneric
Imports Reader

Namespace Global.SAWSensor

    ''' <summary>
    ''' What the program reads from and asks of a reader: its identity, settings, state and
    ''' measurement events. It adds the reader's own types to SAWSensorBase.ITransceiver (the
    ''' serial number a SAW sensors group needs), so a Reader can be handed to a group.
    ''' </summary>
    Public Interface ITransceiver
        Inherits Global.SAWSensorBase.ITransceiver

        ''' <summary>
        ''' Reader raises EvtENVMeasure only after the environment measure has been added to its
        ''' table, passing that same pub as the event's Measure.
        ''' </summary>
        Event EvtENVMeasure As EnvMeasEvt
        ''' <summary>
        ''' Reader raises Evtf0Shifted with the received pub passed unchanged as F0Shifted.
        ''' </summary>
        Event Evtf0Shifted As f0ShiftedEvt
        ''' <summary>
        ''' Reader raises EvtSensorDiagnostic, with IsComplete True, only when the diagnosed sensor
        ''' is found and its results have been stored on the sensor and in the data set.
        ''' </summary>
        Event EvtSensorDiagnostic As SensorDiagnosticEvt

        Sub AddToTable()
        Sub NotifyRemoveSAW()

        ReadOnly Property SAWLoaded() As Boolean
        ReadOnly Property SavingProgress As Integer
        Property FFVersion() As String
        Property MBVersion() As String
        Property ModbusNetworkAddress() As Byte
        Property TransceiverName() As String
        Property BoardEquipment() As String()
        Property HTRMode As String
        Property PDDStatus As String
        Property SNPDD As Integer
        Property SNPDD10Chars As String
        Property FWVersion As String
        Property FWVersionPDD As String
        Property SDCardStatus As String
        Property SDCardTotal As Integer
        Property SDCardFree As Integer
        Property TempUnit As String
        ReadOnly Property PrecTempUnit() As String
        Property RSBaudrate As BaudRate
        Property RSParity As Parity
        Property RSStopBit As StopBits
        Property MBAddress() As Byte
        ReadOnly Property ProductString As String
        ReadOnly Property ModbusAddressString As String
        Property RS485Settings As TransceiverRS485Settings
        Property EthernetSettings As TransceiverEthernetSettings
        Property UTCDateTime As DateTime
        Property Warnings As DeviceWarning
        ReadOnly Property WarningStatusImage As Image
        Property BatteryLevel As Double
        ReadOnly Property BatteryPercent As Byte
        ReadOnly Property BatteryStatus As BatteryVoltageLevel
        ReadOnly Property SDCard As SDCardParams
        ReadOnly Property StaticImage As Image
        ReadOnly Property MeasurementFrequencySpan As TransceiverFrequencySpan
        ReadOnly Property RFAntennaCount As Byte
        Property TransceiverNumber As Byte
        Property MaximumAnalogInputCount As Byte
        Property MaximumAnalogOutputCount As Byte
        ReadOnly Property MinimumRFOutputPower As Single
        ReadOnly Property MaximumRFOutputPower As Single
        ReadOnly Property ActiveGatewayInterface As Global.Reader.NetworkInterface
        ReadOnly Property ProtocolImage As Image
        ''' <summary>
        ''' When a diagnostic arrives while this is SetSAWDiagnosticLoopNoStore, Reader switches to
        ''' pass-through, then either ends the loop or switches back to loop mode until the set
        ''' number of loops is done.
        ''' </summary>
        Property CurrentScanMode() As SAWScanMode
        ''' <summary>
        ''' A PUB_INSTALL_SAW_CURRENT pub sets Reader's reader-side and GUI-side scanned IDs to the
        ''' same value.
        ''' </summary>
        Property CurrentIDSAWScanned() As Byte
        Property CurrentSAWScanned() As Global.SAWSensor.SAWSensor

    End Interface

End Namespace
