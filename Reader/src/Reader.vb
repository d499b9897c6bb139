Option Strict On
Option Explicit On
Option Infer Off

Imports System.Drawing
Imports System.Net
Imports CommFireFly
Imports CommFireFly.CommFireFly
Imports CommGeneric
Imports CommGeneric.CommGeneric
Imports Core
Imports Core.Core
Imports DB_GUI_SWG.DS_GUI_SWG
Imports Reader.ReaderSettings
Imports SAWSensor
Imports SAWSensor.SAWSensor
Imports System.Math

Partial Public Class Reader
    Implements ITransceiver

#Region "Constants"


    ''' <summary>
    ''' Name of the type.
    ''' </summary>
    Public Const ITEM_TYPE_NAME As String = "Reader"

    ''' <summary>
    ''' Default value for the RS485 settings.
    ''' </summary>
    Public Shared ReadOnly DEFAULT_RS485_SETTINGS As TransceiverRS485Settings =
        New TransceiverRS485Settings(BaudRate.B19200,
                                    Parity.NONE,
                                    StopBits.B1)

    ''' <summary>
    ''' Default value for the Ethernet settings.
    ''' </summary>
    Public Shared ReadOnly DEFAULT_ETHERNET_SETTINGS As TransceiverEthernetSettings =
        New TransceiverEthernetSettings(False, Net.IPAddress.None, Net.IPAddress.None, Net.IPAddress.None)


    ''' <summary>
    ''' Unit of frequency
    ''' </summary>
    Public Const FREQUENCY_UNIT As String = "Hz"

    ''' <summary>
    ''' Unit of RF Power
    ''' </summary>
    Public Const RF_OUTPUT_POWER_UNIT As String = "dBm"

    ''' <summary>
    ''' Unit of voltage
    ''' </summary>
    Public Const VOLTAGE_UNIT As String = "V"

    ''' <summary>
    ''' Unit of current
    ''' </summary>
    Public Const CURRENT_UNIT As String = "mA"

    ''' <summary>
    ''' Unit of temperature
    ''' </summary>
    Public Const TEMPERATURE_UNIT As String = "°C"

    ''' <summary>
    ''' Unit of dimension
    ''' </summary>
    Public Const DIMENSION_UNIT As String = "mm"

    ''' <summary>
    ''' Suffix of the frequency unit
    ''' </summary>
    Public Const FREQ_UNIT_SUFFIX As String = "_MHZ"

    ''' <summary>
    ''' Type of the RF connectors
    ''' </summary>
    Public Const RF_CONNECTORS_TYPE As String = "SMB"

    ''' <summary>
    ''' Type of fixation
    ''' </summary>
    Public Const FIXATION_TYPE As String = "rail DIN"

    ''' <summary>
    ''' File extension for firmware
    ''' </summary>
    Public Const FIRMWARE_FILE_EXTENSION As String = ".bin"

    ''' <summary>
    ''' DHCP Enabled
    ''' </summary>
    Public Const DHCP_ENABLED As String = "DHCP"

    ''' <summary>
    ''' Socket State
    ''' </summary>
    Public Const SOCKET_CONNECTED As String = "CONNECTED"

    ''' <summary>
    ''' Default transceiver name
    ''' </summary>
    Public Const DEFAULT_TRANSCEIVER_NAME As String = "None"

    ''' <summary>
    ''' Voltage used to power the Transceiver
    ''' </summary>
    Public Const VOLTAGE As Byte = 24

    ''' <summary>
    ''' Minimum of the frequency step.
    ''' </summary>
    Public Const MIN_FREQUENCY_STEP As UInt32 = 2000

    ''' <summary>
    ''' Maximum of the frequency step.
    ''' </summary>
    Public Const MAX_FREQUENCY_STEP As UInt32 = 200000

    ''' <summary>
    ''' Default value for temp local
    ''' </summary>
    Public Const DEFAULT_LOCAL_TEMP As Single = 25.0

    ''' <summary>
    ''' Default value for forced tx value
    ''' </summary>
    Public Const DEFAULT_POWER_TX As Single = -11.0

    ''' <summary>
    ''' Number of Saw per bloc that is save in one transaction
    ''' </summary>
    Public Const NB_SAW_PER_BLOC_TO_SAVE As Integer = 6

    ''' <summary>
    ''' Number of effective change mode attempts
    ''' </summary>
    Public Const NB_MAX_ATTEMPTS_MODE_CHANGE As Integer = 2

    ''' <summary>
    ''' Value when the accumulator is full
    ''' </summary>
    Public Const ACCU_VOLT_MAX As Double = 3.2

    ''' <summary>
    ''' Value when the accumulator is empty
    ''' </summary>
    Public Const ACCU_VOLT_MIN As Double = 1.6

    ''' <summary>
    ''' Trace message written when the reader is disconnected
    ''' </summary>
    Public Const TRC_DISCONNECT As String = "DISCONNECTED FROM THE READER {0} {1}."

    ''' <summary>
    ''' Format of the default IP address
    ''' </summary>
    Public Const FMT_DEFAULT_IP As String = "10.200.{0}.{1}"

    ''' <summary>
    ''' Default subnet mask
    ''' </summary>
    Public Const DEFAULT_MASK As String = "255.255.0.0"

    ''' <summary>
    ''' Divisor used to build the bytes of the default IP address
    ''' </summary>
    Public Const IP_BYTE_DIVISOR As Integer = 100

    ''' <summary>
    ''' Last byte of the default IP address
    ''' </summary>
    Public Const DEFAULT_IP_LAST_BYTE As Byte = 10

#End Region

#Region "Members"

    ''' <summary>
    ''' The description of the product.
    ''' </summary>
    Protected product_ As TransceiverProduct

    ''' <summary>
    ''' New name to set on the transceiver.
    ''' </summary>
    Protected strNameToSet As String

    ''' <summary>
    ''' New Modbus address to set on the transceiver.
    ''' </summary>
    Protected intModbusAddressToSet As Byte

    ''' <summary>
    ''' Value of the battery level in volt
    ''' </summary>
    Protected dblBatteryLevel As Double

    ''' <summary>
    ''' Date when the first bloc of the SAW commit is saved.
    ''' </summary>
    Protected dteSAWCommitDate As DateTime

    ''' <summary>
    ''' Boolean which indicates that the channel was already connected.
    ''' </summary>
    Protected booAlreadyConnected As Boolean

    ''' <summary>
    ''' Boolean which indicates that the channel must be declared as virtual.
    ''' </summary>
    Protected booVirtual As Boolean

    ''' <summary>
    ''' This field contains the warning flags in a human readable format
    ''' </summary>
    Protected warnings_ As DeviceWarning

    ''' <summary>
    ''' This field indicates if a fw update is in progress
    ''' </summary>
    Protected booFWUpdating As Boolean

    ''' <summary>
    ''' bitfield containing all SAW diag loop status
    ''' </summary>
    Protected intSAWDiagLoopBitField As Integer

    ''' <summary>
    ''' bitfield containing all SAW configured status
    ''' </summary>
    Protected intSAWConfiguredBitField As Integer

    ''' <summary>
    ''' Boolean which indicates if the Connection is Lost
    ''' </summary>
    Protected booCnxLost As Boolean

    ''' <summary>
    ''' Algo mode antérior a l'última modificació
    ''' </summary>
    Protected enmPrecAlgoMode As AlgoMode

    ''' <summary>
    ''' Algo mode sol·licitat per represetació gràfica
    ''' </summary>
    Protected enmAlgoModeGUI As AlgoMode

    ''' <summary>
    ''' Algo mode demanat per reconfigurar el HTR
    ''' </summary>
    Protected enmAlgoModeRequestedHTR As AlgoMode

    ''' <summary>
    ''' Algo mode aplicat al HTR
    ''' </summary>
    Protected enmAlgoModeAppliedOnHTR As AlgoMode

    ''' <summary>
    ''' Indicateur de changement du mode
    ''' </summary>
    Protected intNbAlgoModeChangeAttempts As Integer

    ''' <summary>
    ''' Statut événement
    ''' </summary>
    Protected ptfToDoAfterModeChange As StatusBoolEvt

    ''' <summary>
    ''' Saw scan mode sol·licitat per representación gràfica
    ''' </summary>
    Protected enmSAWScanModeGUI As SAWScanMode

    ''' <summary>
    ''' Saw scan mode sol·licitat per reconfigurar el HTR
    ''' </summary>
    Protected enmSAWScanModeHTR As SAWScanMode

    ''' <summary>
    ''' Saw scan mode UNIQUEMENT pendant le mode focus saw, pour sauvegarder l'état sans ecraser les valeurs selectionnées
    ''' </summary>
    Protected enmSAWScanModeBeforeFocusSAW As SAWScanMode

    ''' <summary>
    ''' Number of saw loop made
    ''' </summary>
    Protected intNbDiagLoopsDone As Integer

    ''' <summary>
    ''' Number of saw loop to do
    ''' </summary>
    Protected intNbDiagLoopsToDo As Integer

    ''' <summary>
    ''' ID of scanned saw
    ''' </summary>
    Protected intIDSAWScannedGUI As Byte

    ''' <summary>
    ''' ID of saw currently scanned
    ''' </summary>
    Protected intIDSAWScannedHTR As Byte

    ''' <summary>
    ''' Local temp
    ''' </summary>
    Protected sngLocalTemp As Single

    ''' <summary>
    ''' local temp value to set.
    ''' </summary>
    Protected sngLocalTempToSet As Single = Single.NaN

    ''' <summary>
    ''' Temperature unit used by the Reader.
    ''' </summary>
    Protected enmTempUnit As TemperatureUnitManager.TypeTempUnit

    ''' <summary>
    ''' Temperature unit selected to set.
    ''' </summary>
    Protected enmTempUnitToSet As TemperatureUnitManager.TypeTempUnit

    ''' <summary>
    ''' Actual temperature unit in ini file, used to detect temperature unit change
    ''' </summary>
    Protected strPrecTempUnit As String

    ''' <summary>
    ''' TX power
    ''' </summary>
    Protected sngPowerTX As Single

    ''' <summary>
    ''' TX power to set
    ''' </summary>
    Protected sngPowerTXToSet As Single = Single.NaN

    ''' <summary>
    ''' Serial settings
    ''' </summary>
    Protected setRS As TransceiverRS485Settings

    ''' <summary>
    ''' Serial settings to set
    ''' </summary>
    Protected rsToSet As TransceiverRS485Settings

    ''' <summary>
    ''' Ethernet settings.
    ''' </summary>
    Protected setEth As TransceiverEthernetSettings

    ''' <summary>
    ''' Ethernet settings to set.
    ''' </summary>
    Protected ethToSetStc As TransceiverEthernetSettings

    ''' <summary>
    ''' Objet interface pour la saisie des données de connexion, utilisé pour passer les données à la config login
    ''' </summary>
    Protected ethToSetObj As IEthernetSettings

    ''' <summary>
    ''' SD Card parameters.
    ''' </summary>
    Protected objSDCard As New SDCardParams

    ''' <summary>
    ''' PDD Config loaded
    ''' </summary>
    Protected booPDDLoaded As Boolean

    ''' <summary>
    ''' PDD Filter enable requested by GUI
    ''' </summary>
    Protected booPDDFilterEnabledGUI As Boolean

    ''' <summary>
    ''' PDD Filter enable requested by HTR
    ''' </summary>
    Protected booPDDFilterEnabledHTR As Boolean

    ''' <summary>
    ''' PDD Cut Off frequency requested by GUI
    ''' </summary>
    Protected sngPDDFreqGUI As Single

    ''' <summary>
    ''' PDD Cut Off frequency requested by HTR
    ''' </summary>
    Protected sngPDDFreqHTR As Single

    ''' <summary>
    ''' Last PDD Config published
    ''' </summary>
    Protected objLastPubInstallPDD As PubPDDInstall

    ''' <summary>
    ''' Strong link to the hardware device Firefly.
    ''' </summary>
    Protected WithEvents CommFirefly As FireFly

    ''' <summary>
    ''' Saw phases
    ''' </summary>
    Protected objPhases As New SAWPhases

    ''' <summary>
    ''' Number of response received from the board
    ''' </summary>
    Protected intNumResponse As Integer

    ''' <summary>
    ''' Name of current BD file to download
    ''' </summary>
    Protected strDbFileForUpload As String

    ''' <summary>
    ''' Data row
    ''' </summary>
    Protected dtrHTR As DB_GUI_SWG.DS_GUI_SWG.HTRRow

    ''' <summary>
    ''' Data of the database to save
    ''' </summary>
    Protected bytTabDataBase As Byte()

    ''' <summary>
    ''' Index of the SAW being saved
    ''' </summary>
    Protected intIndexSAWSaving As Integer

    ''' <summary>
    ''' Index of the group being saved
    ''' </summary>
    Protected intIndexGroupSaving As UShort

    ''' <summary>
    ''' Boolean which indicates that the SAWs are loaded
    ''' </summary>
    Protected booSAWLoaded As Boolean

    ''' <summary>
    ''' Date when the saving began
    ''' </summary>
    Protected dteBeginSave As DateTime

    ''' <summary>
    ''' Boolean which indicates that a saving is in progress
    ''' </summary>
    Protected booSaving As Boolean

#End Region

#Region "Events"

    ''' <summary>
    ''' Event triggered when the Transceiver is connected.
    ''' </summary>
    Public Event EvtConnected As EventHandler

    ''' <summary>
    ''' Event triggered when the Transceiver is disconnected.
    ''' </summary>
    Public Event EvtDisconnected As EventHandler

    ''' <summary>
    ''' Event triggered when the FW update is started.
    ''' </summary>
    Public Event EvtFWUpdateStarted As EventHandler

    ''' <summary>
    ''' Event triggered when the FW update is done.
    ''' </summary>
    Public Event EvtFWUpdateDone As EventHandler

    ''' <summary>
    ''' Event triggered when the FW update is failed.
    ''' </summary>
    Public Event EvtFWUpdateFail As EventHandler

    ''' <summary>
    ''' Event which indicates that new SAW measures have been received.
    ''' </summary>
    Public Event EvtSAWMeasure As EventHandler

    ''' <summary>
    ''' Event which indicates that new PDD measures have been received.
    ''' </summary>
    Public Event EvtPDDMeasure As EventHandler


    ''' <summary>
    ''' Event triggered when loading of Saws begins.
    ''' </summary>
    Public Event EvtBeginLoadSAW As EventHandler

    ''' <summary>
    ''' Event triggered when loading of Saws is finished.
    ''' </summary>
    Public Event EvtSAWsLoaded As EventHandler

    ''' <summary>
    ''' Event triggered when saving Saws is finished.
    ''' </summary>
    Public Event EvtSAWsSaved As StatusBoolEvt

    ''' <summary>
    ''' Event triggered when the Saw is changed on Receiver.
    ''' </summary>
    Public Event EvtIDSAWScannedChange As EventHandler


    ''' <summary>
    ''' Event triggered the SAW switch in scan list.
    ''' </summary>
    Public Event EvtSAWDiagLoopDone As EventHandler

    ''' <summary>
    ''' Boolean which indicates that the Transceiver is notifying an antenna pair change.
    ''' </summary>
    Protected booAntPairNotifying As Boolean

    ''' <summary>
    ''' Event which indicates that the main Antenna pair of the Transceiver has been changed.
    ''' </summary>
    Public Event EvtAntPairChange As EventHandler

    ''' <summary>
    ''' Event triggered when a SAW sensor has been removed from the Transceiver.
    ''' </summary>
    Public Event EvtSAWRemoved As SAWRemovedEvt

    ''' <summary>
    ''' Event which indicates that the local temp of the Transceiver has been changed.
    ''' </summary>
    Public Event EvtLocalTempChanged As EventHandler

    ''' <summary>
    ''' Event which indicates that the mode change is done.
    ''' </summary>
    Public Event EvtAlgoModeChangeDone As EventHandler

    ''' <summary>
    ''' Event which indicates the reception of a KOGetMode.
    ''' </summary>
    Public Event EvtKO As EventHandler

    ''' <summary>
    ''' Event raised when the global Txpower of SAWs optiosn changed.
    ''' </summary>
    Public Event EvtTXPowerChanged As EventHandler

    ''' <summary>
    ''' Event triggered when the Saw commit is saved.
    ''' </summary>
    Public Event EvtCommitSAW As SAWCommitEvt

    ''' <summary>
    ''' Event triggered when loading of saw commit is finished.
    ''' </summary>
    Public Event EvtSAWCommitLoaded As EventHandler

    ''' <summary>
    ''' Event triggered when Commissioning request is failed.
    ''' </summary>
    Public Event EvtCommissioningRequestFailed As EventHandler

    ''' <summary>
    ''' Event which indicates that Tranceiver is connected and power on, used to get SD Card params in Saw Config form
    ''' </summary>
    Public Event EvtGetSDCardParams As EventHandler

    ''' <summary>
    ''' Event which indicates that the RS485 settings of the Transceiver device have been changed.
    ''' </summary>
    Public Event EvtRSSettingsChanged As EventHandler

    ''' <summary>
    ''' Event triggered when the saving of PDD config begins.
    ''' </summary>
    Public Event EvtBeginLoadPDDConfig As EventHandler

    ''' <summary>
    ''' Event triggered when the saving of PDD config is finished.
    ''' </summary>
    Public Event EvtPDDConfigLoaded As EventHandler

    ''' <summary>
    ''' Event triggered when an attempt to store the PDD config is ended
    ''' </summary>
    Public Event EvtPDDConfigSaved As StatusBoolEvt

    ''' <summary>
    ''' Event triggered when the reading of PDD Install is finished.
    ''' </summary>
    Public Event EvtPDDInstallLoaded As EventHandler

    ''' <summary>
    ''' Event triggered when a PDD Install Pub is received and we need to update the DB
    ''' </summary>
    Public Event EvtPDDInstallPub As EventHandler

    ''' <summary>
    ''' Event triggered when an attempt to store the PDD sensor is ended
    ''' </summary>
    Public Event EvtPDDInstallSaved As EventHandler

    ''' <summary>
    ''' Raised when a the download of datafiles is done successfully
    ''' </summary>
    Public Event EvtDbDownloadDone As EventHandler

    ''' <summary>
    ''' Raised when a the download of datafiles is failed
    ''' </summary>
    Public Event EvtDbDownloadFail As EventHandler

    ''' <summary>
    ''' Raised when a the uplodad of datafiles is done successfully
    ''' </summary>
    Public Event EvtDbUploadDone As EventHandler

    ''' <summary>
    ''' Raised when a the uplodad of datafiles is failed
    ''' </summary>
    Public Event EvtDbUploadFail As EventHandler

    ''' <summary>
    ''' Event triggered when the battery level is received
    ''' </summary>
    Public Event EvtBatteryLevelReceived As EventHandler

    ''' <summary>
    ''' Event triggered when the Saw commit date is received
    ''' </summary>
    Public Event EvtDateReceived As EventHandler

    ''' <summary>
    ''' Event triggered when the Ip settings have been changed.
    ''' </summary>
    Public Event EvtIPSettingsChanged As EventHandler

    ''' <summary>
    ''' Event triggered when the Temperature unit used by the Reader has been changed.
    ''' </summary>
    Public Event EvtGetTempUnit As EventHandler

    ''' <summary>
    ''' Event triggered when the Temperature unit to set is sent.
    ''' </summary>
    Public Event EvtSetTempUnit As EventHandler

#End Region

#Region "Methods"

#Region "Methods from the interface ITransceiver"

    ''' <summary>
    ''' Add the data row of the transceiver to the datatable.
    ''' </summary>
    Public Sub AddToTable() Implements ITransceiver.AddToTable

        ' Expects dtrHTR to have been prepared by InitDtrHTR. Errors are reported through
        ' ErrorManager and not rethrown, so the caller cannot tell whether the row was added.
        Try
            DB_GUI_SWG.DSController.DtsGUI.HTR.AddInitHTR(dtrHTR)

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub


    ''' <summary>
    ''' Initialize the data row of the transceiver.
    ''' </summary>
    Protected Function InitDtrHTR() As Boolean

        ' Builds a new row for this reader. Callers test the result before calling AddToTable.
        Try
            dtrHTR = DB_GUI_SWG.DSController.DtsGUI.HTR.NewHTRRow

            ' A missing row is reported as False, with no error traced.
            If dtrHTR Is Nothing Then
                Return False

            End If

            ' Binds the row back to this reader, so code working on the table can reach the object
            ' from the row.
            dtrHTR.BindObject = Me

            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        ' Reached only after an exception. In a Boolean function Nothing converts to False, so a
        ' failure gives the same result as a missing row.
        Return Nothing

    End Function

    ''' <summary>
    ''' Remove the data row of the transceiver from the datatable.
    ''' </summary>
    Protected Sub RemoveFromTable()

        Try
            ' Errors are reported and not rethrown, so the disconnect sequence always completes.
            DB_GUI_SWG.DSController.DtsGUI.HTR.RemoveHTRRow(dtrHTR)

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Connection to the ethernet socket
    ''' </summary>
    Public Function ConnectToEthernetSocket() As Boolean

        Try

            ' A reader already taken is refused without touching the existing FireFly.
            If (AlreadyTaken) Then

                Return False

            End If

            ' An existing FireFly that is still connected is kept as it is and counts as success.
            ' A new instance is built only when none exists or the current one is disconnected.
            If CommFirefly IsNot Nothing Then

                If CommFirefly.IsConnected Then

                    Return True

                End If

                CommFirefly.StopDialog()

            End If


            ' The dialog port is always set to 5706 on each connection attempt, overwriting any
            ' value set before the call.
            FireflyDialogPort = 5706

            ' CommFirefly is declared WithEvents, so assigning a new instance attaches all the
            ' Handles methods of this class to it. Any previous instance that was not connected is
            ' replaced here.
            CommFirefly = New FireFly(Me.EthernetSettings.IPv4Address,
                                      Me.FireflyDialogPort)

            If CommFirefly IsNot Nothing Then

                CommFirefly.StartDialog()

            End If

            ' True only means the dialog was started. The connected state is reported later
            ' through CommFirefly_EvtConnected, which then loads the configuration.
            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        ' Reached only after an exception, which is reported and not rethrown.
        Return False

    End Function

    ''' <summary>
    ''' Close the communication.
    ''' </summary>
    Public Sub CloseConnection()

        ' Mise a jour de l'indicateur de changement de mode
        intNbAlgoModeChangeAttempts = 0

        ' Without a FireFly only the mode change counter is reset. No trace is written and
        ' booSAWLoaded is left as it is.
        If CommFirefly IsNot Nothing Then

            ErrorManager.TraceAction(String.Format(TRC_DISCONNECT, ProductString, SNMain10Chars))

            ' Stopped before the reference is dropped, so the dialog of the old instance is ended
            ' and not left running.
            CommFirefly.StopDialog()

            ' Reset flags
            booSAWLoaded = False
            booCnxLost = False

            ' Clearing the WithEvents field also unhooks its handlers. Events raised by the
            ' stopped instance after this point no longer reach this reader.
            CommFirefly = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Handles every connected notification from the FireFly. It behaves differently for a
    ''' reconnection after a lost link and for a first connection. On a reconnection it never raises
    ''' EvtConnected, and BeginLoadSAWConfig is not started again.
    ''' </summary>
    Protected Overridable Sub CommFirefly_EvtConnected(advComm_ As AdvancedComm, e As CommEvtArgs) Handles CommFirefly.EvtConnected

        ' The mode change counter restarts on every connected notification, whether it is a first
        ' connection or a reconnection.
        intNbAlgoModeChangeAttempts = 0

        ' The notification text is traced before any branch, so every channel connection is
        ' logged.
        ErrorManager.TraceAction(e.Notif)

        ' booCnxLost is set only by CommFirefly_EvtConnectionLost. It is cleared by an index-0
        ' connection or by CloseConnection.
        If booCnxLost Then
            'La connexion du firefly est perdue pendant un DiagImmediate ou Sensible mais les sockets
            'client sont toujours connectés, la connexion se fait automatiquement
            'on reconfigure donc les modes sans attendre le BeginLoad, celui ci ne sera pas lancé
            'il doit déjà avoir était fait pendant la connexion initiale

            If e.IndexComm = 0 Then
                ' After a lost link the requested mode is forced back to sensia and handed to
                ' TransmitAlgoModeIfNeeded. This uses the configuration loaded during the first
                ' connection. Connections with any other index do nothing while the flag is set.
                enmAlgoModeRequestedHTR = AlgoMode.sensia
                TransmitAlgoModeIfNeeded()
                booCnxLost = False
            End If

        Else

            ' On a first connection, index 0 clears the trace files and starts the configuration
            ' requests. It does not raise EvtConnected. Other indexes raise it, but only while the
            ' FireFly reports itself connected.
            If e.IndexComm = 0 Then

                ' Clear trace files.
                ErrorManager.ClearTraceFile()
                'Liste de requetes FF lancée au debut:
                BeginLoadSAWConfig()

            ElseIf CommFirefly.IsConnected Then

                OnConnected(e)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only records the loss, with no cleanup, so the next EvtConnected takes the reconnection
    ''' branch instead of reloading the configuration.
    ''' </summary>
    Private Sub CommFirefly_EvtConnectionLost(advComm_ As AdvancedComm, e As CommEvtArgs) Handles CommFirefly.EvtConnectionLost

        booCnxLost = True

    End Sub

    ''' <summary>
    ''' Runs once per reception. The counter is incremented after ProcessPubsReception, so it still
    ''' holds the previous count while the publication is being processed.
    ''' </summary>
    Protected Overridable Sub CommFirefly_EvtReception(sender As SynchroComm, e As ReceptionEvtArgs) _
    Handles CommFirefly.EvtReception

        ProcessPubsReception(e)

        ' Counts every reception passed to this handler, whatever its content.
        intNumResponse += 1

    End Sub


    ''' <summary>
    ''' The order is stop the communication, notify subscribers, then drop the row. EvtDisconnected
    ''' handlers therefore run with CommFirefly already Nothing but with the row still in the table.
    ''' </summary>
    Protected Overridable Sub CommFirefly_EvtDisconnected(advComm_ As AdvancedComm, e As CommEvtArgs) Handles CommFirefly.EvtDisconnected

        ' La mise a jour de l'indicateur de changement du mode se fait dnas la fonction CloseConnection
        ErrorManager.TraceAction("Reader " & ProductString & " " & SNMain10Chars & " disconnected.")

        ' Resets the mode change counter, writes the disconnect trace, stops the dialog and
        ' releases the FireFly. A second trace line is therefore written after the one above.
        CloseConnection()
        OnDisconnected(e)

        ' Removed last so that subscribers to EvtDisconnected can still reach the row.
        RemoveFromTable()

    End Sub

    ''' <summary>
    ''' Forwarded through the overridable OnEvtKO so derived readers can react before subscribers.
    ''' </summary>
    Private Sub CommFirefly_EvtKO(sender As Object, e As System.EventArgs) Handles CommFirefly.EvtKO
        OnEvtKO(e)
    End Sub

    ''' <summary>
    ''' Raise the event EvtConnected.
    ''' </summary>
    ''' <param name="e">Arguments of the event.</param>
    Protected Overridable Sub OnConnected(ByVal e As CommEvtArgs)

        ' The CommEvtArgs is passed as plain EventArgs. Subscribers must cast it back to read
        ' IndexComm. A derived class overriding this must call the base method or the event is no
        ' longer raised.
        RaiseEvent EvtConnected(Me, e)

    End Sub

    ''' <summary>
    ''' Raise the event EvtDisconnected.
    ''' </summary>
    ''' <param name="e">Arguments of the event.</param>
    Protected Overridable Sub OnDisconnected(ByVal e As CommEvtArgs)

        ' Raised after CloseConnection and before the row is removed. Subscribers must cast the
        ' arguments to CommEvtArgs to read IndexComm.
        RaiseEvent EvtDisconnected(Me, e)

    End Sub

    ''' <summary>
    ''' Raise the event EvtFWUpdatedStart.
    ''' </summary>
    ''' <param name="e">Arguments of the event.</param>
    Protected Overridable Sub OnEvtFWUpdatedStarted(ByVal e As EventArgs)

        ' A derived class overriding any of these On methods must call the base method to keep the
        ' event raised.
        RaiseEvent EvtFWUpdateStarted(Me, e)

    End Sub

    ''' <summary>
    ''' Raise the event EvtFWUpdatedDone.
    ''' </summary>
    ''' <param name="e">Arguments of the event.</param>
    Protected Overridable Sub OnEvtFWUpdatedDone(ByVal e As EventArgs)

        RaiseEvent EvtFWUpdateDone(Me, e)

    End Sub

    ''' <summary>
    ''' Raise the event EvtFWUpdatedFail.
    ''' </summary>
    ''' <param name="e">Arguments of the event.</param>
    Protected Overridable Sub OnEvtFWUpdatedFail(ByVal e As EventArgs)

        RaiseEvent EvtFWUpdateFail(Me, e)

    End Sub

    ''' <summary>
    ''' Raise the event EvtSAWMeasure.
    ''' </summary>
    ''' <param name="e">Argument of the event.</param>
    Protected Overridable Sub OnEvtSAWMeasure(ByVal e As EventArgs)

        RaiseEvent EvtSAWMeasure(Me, e)

    End Sub

#End Region


#End Region

End Class
