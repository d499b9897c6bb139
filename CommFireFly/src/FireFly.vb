' Drives a transmitter over three sockets: it builds protocol read and set requests for sensors,
' groups, PDD probes, serial and network settings, date, name and units, and sends each one on the
' dialog socket with the caller's success and failure callbacks. Larger transfers are chained
' through callbacks. A firmware file is checked against the SHA-256 in its trailer, then sent in
' numbered batches, where each acknowledged batch triggers the next. A database moves as sixteen
' 1024-byte blocks. enmTypeDataSend is the shared state that picks block size, checksum offsets
' and message class, and UpdateFW also uses it as a busy flag. A main firmware update can first
' save the database to a temporary file, reset the transmitter, wait for the dialog socket to
' reconnect, and upload that file back before reporting success; UpdateFW must return a positive
' count before StartUpdateFW is called.
Imports System.ComponentModel
Imports System.IO
Imports CommGeneric
Imports Core
Imports Core.Tools
Imports System.Security.Cryptography
Imports SAWSensor

''' <summary>
''' FireFly: Based on SAW sensor Protocol version FIGv4.
''' </summary>
''' <remarks></remarks>
Public Class FireFly
    Inherits SynchroComm

#Region "Consts"
    ''' <summary>
    ''' Block size in bytes for main firmware. The constructor copies this value into
    ''' BLOCK_SIZES_PER_SENDING_TYPE at the FW_MAIN index, and SizeOfBlocksToSend reads it from
    ''' there.
    ''' </summary>
    Public Const BLOCK_SIZE_FW_UPDATE_MAIN As Integer = 1024
    ''' <summary>
    ''' PDD firmware is cut into 256-byte blocks, a quarter of the main size, so NbBlocksPerSend
    ''' packs ten of them into one frame instead of two.
    ''' </summary>
    Public Const BLOCK_SIZE_FW_UPDATE_PDD As Integer = 256
    ''' <summary>
    ''' Database block size, used both directly by DownloadDB and UploadDB and through the
    ''' DB_TRANSFER entry of the size table; with NB_BLOCKS_DB it sets the database image to 16384
    ''' bytes.
    ''' </summary>
    Public Const BLOCK_SIZE_DB_TRANSFER As Integer = 1024
    ''' <summary>
    ''' Contains the size of the blocks to send for each sending type.
    ''' </summary>
    ''' <remarks>No init allowed because should not be reuused (heed pure virtual property for solution).</remarks>
    Public ReadOnly BLOCK_SIZES_PER_SENDING_TYPE As Integer()
    ''' <summary>
    ''' Offset, counted from indexLastBlock, of the 32-byte SHA-256 that UpdateFW compares with the
    ''' hash of every byte before the trailer. For a main file whose trailer starts at byte 5120,
    ''' the stored hash is read from bytes 5312 to 5343.
    ''' </summary>
    Public Const CHKSUM_START_INDEX_MAIN As Integer = 192
    ''' <summary>
    ''' The PDD trailer keeps its stored hash 96 bytes into the trailer block, so a PDD trailer must
    ''' extend at least 128 bytes for the check to read it.
    ''' </summary>
    Public Const CHKSUM_START_INDEX_PDD As Integer = 96
    ''' <summary> Contains the index of the 1st byte of the checksum to compute during the FW update, depending of the rest type to send.
    Public ReadOnly CHKSUM_INDEXES As Integer()
    ''' <summary>
    ''' Offset, again from indexLastBlock, of the 32 bytes that SendBlocks transmits as block ID 0
    ''' after all data blocks. With a main trailer at byte 5120, these are bytes 5248 to 5279.
    ''' </summary>
    Public Const CHKSUM_TO_SEND_START_INDEX_MAIN As Integer = 128
    ''' <summary>
    ''' PDD counterpart of the offset above: 64 bytes into the trailer, below the 96-byte offset of
    ''' the hash that UpdateFW checks.
    ''' </summary>
    Public Const CHKSUM_TO_SEND_START_INDEX_PDD As Integer = 64
    ''' <summary> Contains the index of the 1st byte of the checksum to send after the FW update, depending of the rest type to send.
    Public ReadOnly CHKSUM_TO_SEND_INDEXES As Integer()
    ''' <summary>
    ''' Length of a SHA-256 digest. It is used both for the stored hash that is compared and for the
    ''' hash block sent at the end.
    ''' </summary>
    Public Const SHAKEY_SIZE As Integer = 32  'in bytes
    ''' <summary>
    ''' The trailer block starts with the firmware version, which ReadUpdateFileVersion reads as
    ''' three single-byte characters.
    ''' </summary>
    Public Const INDEX_VERSION_FW As Integer = 0
    Public Const NB_BYTES_VERSION_FW As Integer = 3
    ''' <summary>
    ''' Upper bound for one frame. NbBlocksPerSend divides it by the encoded size of a block plus
    ''' overhead to get how many blocks one message may carry.
    ''' </summary>
    Public Const NB_MAX_BYTES_PER_SEND As Integer = 6 * 1024
    ''' <summary>
    ''' Fixed count of database blocks. Downloads stop at this ID, and uploads always send exactly
    ''' this many blocks, whatever the file length.
    ''' </summary>
    Public Const NB_BLOCKS_DB As Integer = 16
    ''' <summary> Contains the number of bytes per frame without containing the data ("Data" value).
    Public Const NB_BYTES_FRAME_WITHOUT_DATA As Integer = 48
    ''' <summary> Contains the name of the file used to temporarily saving the DB during the FW update.
    Public Const TMP_DB_FILE_DURING_FW_UPDATE As String = "DB_HTR_temp.bin"
#End Region

#Region "Attributes"
    ''' <summary> Get or set the IP address.
    Protected IPAddressHTR As Net.IPAddress
    ''' <summary> List of data to save before updating the FW.
    Protected bytTabUpdateFW() As Byte
    ''' <summary> Get the index of the last block to send according to BLOCK_SIZE_FW_UPDATE.
    Protected indexLastBlock As Integer
    ''' <summary> Number total of blocks to sent and index of the 1st block to send.
    Protected iStartBlock As Integer
    ''' <summary>
    ''' Caller callbacks stored by UpdateFW on its success path only. The firmware chain reports
    ''' through them, and OnConnected also hands them to the database re-upload.
    ''' </summary>
    Protected ptfFWUpdateDone As EventHandler
    ''' <summary>
    ''' Called by CallbackFailSendBlockUpdateFW for any failed firmware message or post-update
    ''' reset. It is also the failure route of the database download and upload done during a main
    ''' update.
    ''' </summary>
    Protected ptfFWUpdateFail As EventHandler
    ''' <summary> Get or set the nature of the blocks to send.
    Protected enmTypeDataSend As BlockType
    ''' <summary> Inform if the main FW update is done.
    Protected booFWMainUpdateDone As Boolean
    ''' <summary> Inform if we need to save the DB into the transmitter during the FW update (only for FW main update).
    Protected booSaveDbDuringFWUpdate As Boolean
    ''' <summary> Inform if we should wait for connection before uploading the FW.
    Protected booWaitForConnectAfterFWUpdate As Boolean
    ''' <summary> Get or set a backup of the transmitter DB.
    Protected strPathDbBackup As String
    ''' <summary> Contains the DB as completely uploaded.
    Protected strDBFile As String
    ''' <summary> Get or set a byte array to save DB parts.
    Protected bytTabDB() As Byte
    ''' <summary>
    ''' Set by UploadDB and called by CallbackDoneUploadDB; during a main update OnConnected passes
    ''' ptfFWUpdateDone here, so the update's success is reported through this field.
    ''' </summary>
    Protected ptfDBUploadDone As EventHandler
    ''' <summary>
    ''' Set by DownloadDB. During a main update this holds FWMainUpdateAfterDbDownload, so download
    ''' completion starts the firmware blocks.
    ''' </summary>
    Protected ptfDBDownloadDone As EventHandler
    ''' <summary>
    ''' Called by CallbackFailGetDataBaseBlock after the type has been cleared.
    ''' </summary>
    Protected ptfDBDownloadFail As EventHandler
    ''' <summary> Inform if the GW has its DB entirely updated.
    Protected booDbUploadDone As Boolean
    ''' <summary> Inform if we should wait for connection after uploading the DB.
    Protected booWaitForConnectAfterDbUpload As Boolean
    ''' <summary> Enumerates possible types of blocks to send.
    Public Enum BlockType As Byte
        ''' <summary>
        ''' The numeric values 0 to 3 index BLOCK_SIZES_PER_SENDING_TYPE, CHKSUM_INDEXES and
        ''' CHKSUM_TO_SEND_INDEXES, so this order must match the arrays built in the constructor.
        ''' NONE marks that no block transfer is running.
        ''' </summary>
        NONE
        FW_MAIN
        FW_PDD
        DB_TRANSFER
    End Enum

    ''' <summary>
    ''' The values 0, 1 and 2 are added to the base port in the constructor. They are also the comm
    ''' indexes compared in OnConnected and passed by SendMessage.
    ''' </summary>
    Public Enum SocketIndex As Byte
        DIALOG
        PUBS
        RESET
    End Enum

    ''' <summary>
    ''' Receives the text built by ReadUpdateFileVersion, such as "1.2.3", or an empty string when
    ''' the trailer is too short. Returning False makes UpdateFW abandon a main update with -1.
    ''' </summary>
    Public Delegate Function VersionCheckerDlg(strVersion_ As String) As Boolean
#End Region

#Region "Methods"
    ''' <summary>
    ''' Creates the three sockets to the reader at ipAddress_, in SocketIndex order: DIALOG on
    ''' port_, PUBS on port_ + 1 and RESET on port_ + 2, each with its own protocol.
    ''' </summary>
    Public Sub New(ipAddress_ As Net.IPAddress, Optional port_ As Integer = 5706)
        MyBase.New()
        IPAddressHTR = ipAddress_
        ' [Enum].GetValues returns the members in value order, so with the default port the
        ' sockets are created on 5706, 5707 and 5708, each with its own protocol instance.
        For Each iSocket As SocketIndex In [Enum].GetValues(GetType(SocketIndex))
            AddComm(New AdvancedSocket With {.Port = port_ + iSocket, .IPAddress = ipAddress_, .Protocol = New JSonFireFly})
        Next
        ' In BlockType order: NONE, FW_MAIN, FW_PDD, DB_TRANSFER.
        BLOCK_SIZES_PER_SENDING_TYPE = {0, BLOCK_SIZE_FW_UPDATE_MAIN, BLOCK_SIZE_FW_UPDATE_PDD, BLOCK_SIZE_DB_TRANSFER}
        ' The checksum tables hold 0 for NONE and DB_TRANSFER because only the firmware types read
        ' a trailer.
        CHKSUM_INDEXES = {0, CHKSUM_START_INDEX_MAIN, CHKSUM_START_INDEX_PDD, 0}
        CHKSUM_TO_SEND_INDEXES = {0, CHKSUM_TO_SEND_START_INDEX_MAIN, CHKSUM_TO_SEND_START_INDEX_PDD, 0}
    End Sub

    Public Overrides Function ToString() As String
        ' Without an address the text is empty; otherwise the address follows the prefix "IP".
        If IPAddressHTR Is Nothing Then Return String.Empty
        Return "IP" & IPAddressHTR.ToString()
    End Function

    Protected Overrides Sub OnDisconnected(iComm_ As Integer)
        Try
            ' Pending messages on the first comm are dropped on every disconnect, before the flag
            ' is checked.
            Comm(0).Protocol.DeleteWaitingMsg(Nothing)
            ' While a reconnect after a main update is awaited, the method returns here and the
            ' base class never sees the disconnect caused by the transmitter reset.
            If booWaitForConnectAfterFWUpdate Then Return
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
        ' Reached on ordinary disconnects, and also after an exception in the cleanup above has
        ' been reported.
        MyBase.OnDisconnected(iComm_)
    End Sub

    ''' <summary> Declare here all requested actions when the GW is connected.
    Protected Overrides Sub OnConnected(iComm_ As Integer)
        ' Only reconnection of the dialog socket continues a transfer sequence; the other sockets
        ' go straight to the base handler.
        If iComm_ = SocketIndex.DIALOG Then
            If booWaitForConnectAfterFWUpdate Then
                ' The flag is cleared before the upload starts, so a later reconnect does not send
                ' the backup a second time. The base OnConnected is skipped on this path.
                booWaitForConnectAfterFWUpdate = False
                ' The backup saved by GetDbBeforeFwUpdate goes back with the firmware callbacks,
                ' so the caller hears of success only after the database is restored.
                UploadDB(strPathDbBackup, ptfFWUpdateDone, ptfFWUpdateFail)
                Return
            ElseIf booWaitForConnectAfterDbUpload Then
                ' Same pattern for a database upload: clear first, then raise ptfDBUploadDone at
                ' most once per awaited reconnect.
                booWaitForConnectAfterDbUpload = False
                If ptfDBUploadDone IsNot Nothing Then ptfDBUploadDone(Me, New System.EventArgs())
                Return
            End If
        End If
        MyBase.OnConnected(iComm_)
    End Sub

    ''' <summary>
    ''' Send the message on the dialog socket.
    ''' </summary>
    ''' <param name="msg_">Message to send.</param>
    ''' <remarks></remarks>
    Public Overrides Sub SendMessage(msg_ As MsgToSend, Optional iComm_ As Integer = 0)
        ' The iComm_ argument is ignored, so every request built in this class goes out on the
        ' dialog socket.
        MyBase.SendMessage(msg_, iComm_:=SocketIndex.DIALOG)
    End Sub

    Public Overrides Sub SendMessage(strMsg_ As String, Optional iComm_ As Integer = 0)
        ' The raw string overload is routed to the dialog socket in the same way.
        MyBase.SendMessage(strMsg_, iComm_:=SocketIndex.DIALOG)
    End Sub

#Region "Events"
    Public Event EvtKO As EventHandler

    Protected Overridable Sub OnEvtKO(e As System.EventArgs)
        RaiseEvent EvtKO(Me, e)
    End Sub
#End Region

#Region "Transmitter Management"
    Public Sub SetAlgoMode(enmAlgoMode_ As SAWSensor.AlgoMode, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' One-command SET. An exception while building or sending is passed to ProcessError, and
        ' neither callback is called from here; the same holds for the request methods below.
        Try
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New SetAlgoMode With {
                            .AlgoMode = enmAlgoMode_}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetAlgoMode(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The READ carries an empty SetAlgoMode as its template, the same type that
            ' SetAlgoMode fills. The answer reaches the caller only through the done callback.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                        .HTR = New SetAlgoMode},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetSAWScanMode(enmSAWScanMode_ As SAWScanMode, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The scan mode sits under HTR, Algo and Install. SetFocus appends this same nesting
            ' as its optional second command.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New SetAlgo With {
                            .Algo = New SetAlgoInstall With {
                                .Install = New SetAlgoInstallScanMode With {
                                    .ScanModeEnm = enmSAWScanMode_}}}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Set the ultrasonic focus for the selected sensor.
    ''' </summary>
    ''' <param name="SAWSensorID_">ID of the sensor.</param>
    ''' <param name="enmScanMode_">Manual scan mode.</param>
    ''' <param name="ptfCallbackDone_">Callback used when command processing is OK.</param>
    ''' <param name="ptfCallbackFail_">Callback used when command processing failed.</param>
    ''' <remarks></remarks>
    Public Sub SetFocus(SAWSensorID_ As Byte, enmScanMode_ As SAWScanMode, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The first command always carries the sensor ID as Focus. Extra commands are appended
            ' to the same message, so they share one pair of callbacks.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New SetAlgo With {
                            .Algo = New SetAlgoInstall With {
                                 .Install = New SetAlgoInstallFocus() With {
                                    .Focus = SAWSensorID_}}}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            ' With UNKNOWN only the focus is sent. Otherwise the scan mode follows it as a second
            ' command in the same SET.
            If enmScanMode_ <> SAWScanMode.UNKNOWN Then
                msg.SetCommands.Add(New JSonHTRContainer With {
                    .HTR = New SetAlgo With {
                        .Algo = New SetAlgoInstall With {
                            .Install = New SetAlgoInstallScanMode With {
                                .ScanModeEnm = enmScanMode_}}}})
            End If
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ask the actual focus.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetFocus(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The read template is the focus structure with Focus filled as 1; the current focus
            ' is returned through ptfCallbackDone_.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New SetAlgo With {
                        .Algo = New SetAlgoInstall With {
                            .Install = New SetAlgoInstallFocus With {
                                .Focus = 1}}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary> Ask for Read all SAW.
    Public Sub ReadAllSAW(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' The all-sensors read is ReadSAW with the fixed ID 666; no separate message type is used.
        ReadSAW(666, ptfCallbackDone_, ptfCallbackFail_)
    End Sub

    ''' <summary>
    ''' Read specific SAW response.
    ''' </summary>
    ''' <param name="SAWSensorID_">ID of the sensor to read.</param>
    ''' <remarks></remarks>
    Public Sub ReadSAW(SAWSensorID_ As Integer, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The sensor ID goes into ReadID under the SAW container: HTR, SAW, Sensor, ID.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonSAWContainer With {
                        .SAW = New ReadSAWSensor With {
                            .Sensor = New ReadID With {
                                .ID = SAWSensorID_}}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Set the configuration for a specified SAW sensor.
    ''' </summary>
    ''' <param name="SAW_">Sensor to configure.</param>
    ''' <remarks></remarks>
    Public Sub SaveSAW(SAW_ As SAWSensor.SAWSensor, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' A null sensor sends nothing and calls neither callback. Otherwise the sensor's SetSAW is
        ' passed to the overload below.
        If SAW_ IsNot Nothing Then SaveSAW(SAW_.SetSAW, ptfCallbackDone_, ptfCallbackFail_)
    End Sub

    Public Sub SaveSAW(set_ As SAWSensor.SetSAW, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' One-element SET_SAW array; SaveSAWs sends the same message class with many elements.
            SendMessage(New MsgGUIToHTR__SET_SAW() With {
                .SET_SAW = {set_},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_})
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SaveSAWs(lstSAW_ As List(Of SAWSensor.SAWSensor), iStart_ As Integer, nbSAWs_ As Integer, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Dim lstSetSAW As New List(Of SAWSensor.SetSAW)
        Try
            ' Nothing is sent, and no callback runs, for a null or empty list or a start outside 0
            ' to Count - 1. The end is clamped to the list: with 4 sensors, iStart_ 2 and nbSAWs_
            ' 5, the loop runs from 2 to Min(4, 7) - 1 = 3, so two sensors go out. A zero or
            ' negative nbSAWs_ leaves the loop empty, and an empty SET_SAW is still sent.
            If lstSAW_ IsNot Nothing AndAlso lstSAW_.Count <> 0 AndAlso iStart_ >= 0 AndAlso iStart_ < lstSAW_.Count Then
                For iSaw = iStart_ To Math.Min(lstSAW_.Count, iStart_ + nbSAWs_) - 1
                    lstSetSAW.Add(lstSAW_(iSaw).SetSAW)
                Next
                SaveSAWs(lstSetSAW, ptfCallbackDone_, ptfCallbackFail_)
            End If
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Set the configurations for several SAW sensors.
    ''' </summary>
    ''' <param name="lstSetSAW_">List of sensors with their associated commands.</param>
    ''' <remarks></remarks>
    Public Sub SaveSAWs(lstSetSAW_ As List(Of SAWSensor.SetSAW), Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' ToArray copies the list; a null list throws there and is only reported through
            ' ProcessError.
            Dim msg As New MsgGUIToHTR__SET_SAW With {
                .SET_SAW = lstSetSAW_.ToArray(),
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Get all SAW groups from the transmitter.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReadAllGroups(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' ReadAllGroups is ReadGroup with the fixed ID 666, written as a UShort literal to match
        ' ReadGroup's parameter.
        ReadGroup(666S, ptfCallbackDone_, ptfCallbackFail_)
    End Sub

    ''' <summary>
    ''' Get a specified SAW sensors group from the transmitter.
    ''' </summary>
    ''' <param name="GroupID_">ID of the group to get.</param>
    ''' <remarks></remarks>
    Public Sub ReadGroup(GroupID_ As UShort, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The group ID sits in ReadID directly under the HTR container, one level less than
            ' sensor reads, which nest under a SAW container.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New ReadGroup With {
                        .Group = New ReadID With {
                            .ID = GroupID_}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Set the configuration for a specified SAW sensor group.
    ''' </summary>
    ''' <param name="group_">Group to configure.</param>
    ''' <remarks></remarks>
    Public Sub SaveGroup(group_ As SAWSensor.SAWSensorsGroup, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Sends group_ as a one-element SET_GROUP array; it is the single-group form of
            ' SaveGroups and uses the same message class.
            Dim msg As New MsgGUIToHTR__SET_GROUP With {
                .SET_GROUP = {group_},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Set the configurations of several SAW sensors groups.
    ''' </summary>
    ''' <param name="lstGroups_">List of groups to configure.</param>
    ''' <remarks></remarks>
    Public Sub SaveGroups(lstGroups_ As List(Of SAWSensor.SAWSensorsGroup), Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' All groups travel in one message and share one pair of callbacks; a null list is
            ' reported through ProcessError without a callback.
            Dim msg As New MsgGUIToHTR__SET_GROUP With {
                .SET_GROUP = lstGroups_.ToArray(),
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub
#End Region

#Region "PDD"
    ''' <summary>
    ''' Set the configurations for several PDD probes.
    ''' </summary>
    ''' <param name="lstProbes_"></param>
    ''' <remarks></remarks>
    Public Sub SetPDDConfig(lstProbes_ As List(Of JSonPDDProbe), Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' All probes travel in one SET_PDD_PROBE message, so one failure callback covers the
            ' whole list.
            Dim msg As New MsgGUIToHTR__SET_PDD_PROBE With {
                .SET_PDD_PROBE = lstProbes_.ToArray(),
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Request PDD config for all PDD probes.
    ''' </summary>
    Public Sub GetPDDConfig(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' GetPDDConfig is GetPDDConfigPerID with the fixed ID 999. PDD reads use 999 where sensor
        ' and group reads use 666.
        GetPDDConfigPerID(999, ptfCallbackDone_, ptfCallbackFail_)
    End Sub

    ''' <summary>
    ''' Request a PDD config for a specified PDD probe.
    ''' </summary>
    ''' <param name="idPDD_">Id of the probe to get the configuration of.</param>
    ''' <remarks></remarks>
    Public Sub GetPDDConfigPerID(idPDD_ As Integer, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The probe ID nests under the PDD container: HTR, PDD, Probe, ID.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonPDDContainer With {
                        .PDD = New ReadPDDProbe With {
                            .Probe = New ReadID With {
                                .ID = idPDD_}}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Request PDD config for setting PDD pattern: Get all PDD probes
    ''' </summary>
    ''' <param name="ptfCallbackDone_">Function to call in case of success.</param>
    ''' <param name="ptfCallbackFail_">Function to call in case of failure.</param>
    Public Sub GetPDDCommissioning(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' Same fixed ID 999 as GetPDDConfig, applied to the commissioning read.
        GetPDDCommissioningPerID(999, ptfCallbackDone_, ptfCallbackFail_)
    End Sub

    ''' <summary>
    ''' Request PDD config for setting PDD pattern: Get a PDD probes
    ''' </summary>
    ''' <param name="intID_">Specified probe ID.</param>
    ''' <param name="ptfCallbackDone_">Function to call in case of success.</param>
    ''' <param name="ptfCallbackFail_">Function to call in case of failure.</param>
    Public Sub GetPDDCommissioningPerID(intID_ As Integer, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The commissioning read sits under the Algo and Install branch, not under the PDD
            ' container used by GetPDDConfigPerID.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New SetAlgo With {
                        .Algo = New SetAlgoInstall With {
                            .Install = New ReadCommissioningPDDID With {
                                .CommissioningPDD = New ReadID With {
                                    .ID = intID_}}}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetPDDCommissioningBase(idPDD_ As Integer, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' One-element SET_COMMISSIONING_PDD carrying only the probe ID. Only the element class
            ' separates this from SetPDDCommissioningRef.
            Dim msg As New MsgGUIToHTR__SET_COMMISSIONING_PDD With {
                .SET_COMMISSIONING_PDD = {New SetCommissioningPDDBasLvl With {
                    .ID = idPDD_}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_
            }
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetPDDCommissioningRef(idPDD_ As Integer, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Same message as SetPDDCommissioningBase, with the element class
            ' SetCommissioningPDDRefLvl.
            Dim msg As New MsgGUIToHTR__SET_COMMISSIONING_PDD With {
                .SET_COMMISSIONING_PDD = {New SetCommissioningPDDRefLvl With {
                    .ID = idPDD_}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_
            }
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetPDDMainFreq(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' An empty JSonPDDFreq is the read template; SetPDDMainFreq fills MainsFreq in that
            ' same class.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonPDDContainer With {
                        .PDD = New JSonPDDFreq}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetPDDMainFreq(freq_ As Single, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The Single frequency is placed in MainsFreq as given, with no range check before
            ' sending.
            Dim msg As New MsgGUIToHTR__SET With {
            .SET = {New JSonHTRContainer With {
                .HTR = New JSonPDDContainer With {
                    .PDD = New JSonPDDFreq With {.MainsFreq = freq_}}}},
            .CallbackDone = ptfCallbackDone_,
            .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetPDDFilter(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Read template for the filter flag; SetPDDFilter fills FilterEnabled in the same
            ' class.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonPDDContainer With {
                        .PDD = New JSonPDDFilter}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetPDDFilter(booFilterEnabled_ As Boolean, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The Boolean goes into FilterEnabled, so enabling and disabling use the same message.
            Dim msg As New MsgGUIToHTR__SET With {
            .SET = {New JSonHTRContainer With {
                .HTR = New JSonPDDContainer With {
                    .PDD = New JSonPDDFilter With {.FilterEnabled = booFilterEnabled_}}}},
            .CallbackDone = ptfCallbackDone_,
            .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "FW"
    ''' <summary>
    ''' Read new FW files, compute SHA for them to check if the file is not corrupted.
    ''' After SHA checking, we have to ensure that the FW version that will be downloaded into the transmitter is allowed to be downloaded.
    ''' </summary>
    ''' <param name="updateFile_">Path of the file to upload into the transmitter.</param>
    ''' <param name="ptfVersionChecker_">Function giving the range of allowed versions to reprogram the transmitter. TRUE = updating is allowed.</param>
    ''' <param name="booSaveDB_">True if we want to DB copy for saving it before uploading it back, false if we don't care.</param>
    ''' <remarks></remarks>
    Public Function UpdateFW(updateFile_ As String, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing, Optional booMain1PDD0_ As Boolean = True,
                             Optional ptfVersionChecker_ As VersionCheckerDlg = Nothing, Optional booSaveDB_ As Boolean = False) As Integer
        ' Any running transfer, including a database download or upload, makes the call return 0
        ' without changing state. A return of 0 therefore covers both busy and failed.
        If enmTypeDataSend <> BlockType.NONE Then
            Return 0
        End If
        Try
            'Store data nature in enmTypeUpdate
            enmTypeDataSend = If(booMain1PDD0_, BlockType.FW_MAIN, BlockType.FW_PDD)
            If File.Exists(updateFile_) Then
                bytTabUpdateFW = File.ReadAllBytes(updateFile_)
                If bytTabUpdateFW IsNot Nothing AndAlso bytTabUpdateFW.Length <> 0 Then
                    ' indexLastBlock becomes the byte offset of the trailer block that holds the
                    ' version and the hashes. Main example: a 5344-byte file gives 5344 \ 1024 = 5
                    ' with a remainder, so the offset is 5 × 1024 = 5120. A 6144-byte file divides
                    ' exactly, so the quotient 6 is lowered to 5 and the trailer is the full last
                    ' block at 5120.
                    indexLastBlock = bytTabUpdateFW.Length \ SizeOfBlocksToSend
                    If bytTabUpdateFW.Length Mod SizeOfBlocksToSend = 0 Then
                        indexLastBlock -= 1
                    End If
                    indexLastBlock *= SizeOfBlocksToSend
                    ' Hashes bytes 0 to indexLastBlock - 1 and compares the result with the 32
                    ' bytes at indexLastBlock + ChkSumIndex; in the main example these are bytes
                    ' 5312 to 5343. A trailer too short for that range makes CheckSha return
                    ' False, and the update falls through to 0.
                    If CheckSha(bytTabUpdateFW, 0, indexLastBlock, indexLastBlock + ChkSumIndex, SHAKEY_SIZE) Then   'Check if the file is complete.
                        ' The version check applies only to main firmware; PDD files, and calls
                        ' without a checker, skip it. A refusal clears the type so later calls are
                        ' not blocked, and returns -1 without storing any callback.
                        If booMain1PDD0_ AndAlso ptfVersionChecker_ IsNot Nothing AndAlso Not ptfVersionChecker_(ReadUpdateFileVersion()) Then  'Check if updating is allowed.
                            enmTypeDataSend = BlockType.NONE
                            Return -1
                        End If
                        ' Counts the data blocks before the trailer: 5120 \ 1024 = 5 in the
                        ' example, which is the number SendBlocks sends before the hash block. The
                        ' type stays set after this return and marks the instance busy until the
                        ' chain ends.
                        Dim iNbBlock As Integer = indexLastBlock \ SizeOfBlocksToSend
                        ptfFWUpdateDone = ptfCallbackDone_
                        ptfFWUpdateFail = ptfCallbackFail_
                        booSaveDbDuringFWUpdate = booSaveDB_
                        Return iNbBlock
                    End If
                End If
            End If
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
        ' Every failure path ends here, including a missing or empty file, a hash mismatch and a
        ' caught exception. Each one clears the type and returns 0.
        enmTypeDataSend = BlockType.NONE
        Return 0
    End Function

    Public Sub StartUpdateFW()
        ' Acts on the type left by a successful UpdateFW. With NONE or DB_TRANSFER nothing is sent
        ' and no callback is called.
        Select Case enmTypeDataSend
            Case BlockType.FW_MAIN
                ' Cleared at each main start; only CallbackDoneSendLastBlockUpdateFWMain sets it
                ' again.
                booFWMainUpdateDone = False
                If booSaveDbDuringFWUpdate Then
                    ' The database is downloaded first, and its completion starts the blocks. A
                    ' download failure ends the update through the firmware fail callback.
                    GetDbBeforeFwUpdate(ptfFWUpdateFail)
                Else : StartSendBlocksUpdateFW()
                End If
            Case BlockType.FW_PDD
                StartSendBlocksUpdateFW()
            Case Else
        End Select
    End Sub

    Protected Sub StartSendBlocksUpdateFW()
        ' iStartBlock is a byte offset shared with the database download, so it must restart at 0
        ' after GetDbBeforeFwUpdate has used it.
        iStartBlock = 0
        SendBlocks()
    End Sub

    Protected Sub SendBlocks()
        Dim strChksum As String = String.Empty
        Dim usiBlockID As UShort = 0
        Dim iNumBloc As Integer = 0
        Dim msg As MsgGUIToHTR__SET_FW = Nothing
        Dim lstBlock As New List(Of JSonDataBlock)
        Dim booFWMainLastBlocks As Boolean = False
        Dim booLastChksum As Boolean = False
        Try
            ' Fills at most NbBlocksPerSend blocks per message: 2 for main, 10 for PDD. Block IDs
            ' count from 1, so offset 0 is ID 1 and offset 1024 is ID 2. Main example with the
            ' trailer at 5120: successive messages carry IDs 1–2, 3–4, then 5 together with the
            ' hash block.
            For iNumBloc = 1 To NbBlocksPerSend
                If iStartBlock < indexLastBlock Then
                    lstBlock.Add(New JSonDataBlock With {
                        .BlockID = CUShort((iStartBlock \ SizeOfBlocksToSend) + 1),
                        .Data = HexaStringBlock(bytTabUpdateFW, iStartBlock, SizeOfBlocksToSend)})
                Else
                    ' Once the offset reaches the trailer, the 32 bytes to send go out as block ID
                    ' 0 and the batch ends. If the previous message ended exactly at the trailer,
                    ' this message holds only the hash block.
                    lstBlock.Add(New JSonDataBlock With {
                        .BlockID = 0,
                        .Data = HexaStringBlock(bytTabUpdateFW, iStartBlock + ChkSumToSendIndex, SHAKEY_SIZE)})   'Send the SHA.
                    booLastChksum = True
                    booFWMainLastBlocks = enmTypeDataSend.Equals(BlockType.FW_MAIN)
                    Exit For
                End If
                ' Advanced only after a data block. After the hash block, iStartBlock stays equal
                ' to indexLastBlock, which BlockSendingProgress shows as 100.
                iStartBlock += SizeOfBlocksToSend
            Next
            msg = NewBlockSender()
            With msg
                .Blocks = lstBlock.ToArray()
                ' Every batch needs a reply, because the next batch is sent only from the done
                ' callback of this one; one batch is in flight at a time.
                .NeedAnswer = True
                ' True only on the final main message. The same flag is set on the Reset, EraseDB
                ' and reset-carrying settings messages further down.
                .AckIsDone = booFWMainLastBlocks
                ' Only the message with the hash gets a final callback: main firmware goes on to
                ' the reset sequence, and PDD firmware completes at once. Every other message
                ' chains back into SendBlocks. Any failed message clears the type and calls
                ' ptfFWUpdateFail.
                If booLastChksum Then
                    Select Case enmTypeDataSend
                        Case BlockType.FW_MAIN
                            .CallbackDone = AddressOf CallbackDoneSendLastBlockUpdateFWMain
                        Case BlockType.FW_PDD : .CallbackDone = AddressOf CallbackDoneSendLastBlockUpdateFW
                    End Select
                Else : .CallbackDone = AddressOf CallbackDoneSendBlockUpdateFW
                End If
                .CallbackFail = AddressOf CallbackFailSendBlockUpdateFW
            End With
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Protected Sub CallbackDoneSendLastBlockUpdateFWMain(sender As Object, e As System.EventArgs)
        ' Moves the save request into the reconnect flag before the reset, so OnConnected knows to
        ' upload the backup. The save flag is then cleared so a failed reset leaves no pending
        ' request.
        Dim booWaitForConnectAfterFWUpdate_ As Boolean = booSaveDbDuringFWUpdate
        booFWMainUpdateDone = True
        booWaitForConnectAfterFWUpdate = booWaitForConnectAfterFWUpdate_
        booSaveDbDuringFWUpdate = False     'Reinit it here, in case the error is raised to avoid any ambiguities.
        ' A failed reset takes the same path as a failed firmware block.
        Reset(AddressOf CallbackDoneResetAfterUpdateFWMain, AddressOf CallbackFailSendBlockUpdateFW)
    End Sub

    Protected Sub CallbackDoneResetAfterUpdateFWMain(sender As Object, e As System.EventArgs)
        ' The wait flag is read before the dialog restart because OnConnected clears it on
        ' reconnect. When it is set, completion is left to the upload started there; otherwise the
        ' update finishes below. CallbackDoneUploadDB uses this same handler after its own reset.
        Dim booWaitForConnectAfterFWUpdate_ As Boolean = booWaitForConnectAfterFWUpdate
        StopDialog()
        ' A fixed 500 ms pause separates stopping and starting the dialog, blocking the calling
        ' thread for that time.
        Threading.Thread.Sleep(500)
        StartDialog()
        If Not booWaitForConnectAfterFWUpdate_ Then
            CallbackDoneSendLastBlockUpdateFW(sender, e)
        End If
    End Sub

    Protected Sub CallbackDoneSendLastBlockUpdateFW(sender As Object, e As System.EventArgs)
        ' The type is cleared before the caller's callback runs, so that callback can start a new
        ' transfer at once.
        enmTypeDataSend = BlockType.NONE
        If ptfFWUpdateDone IsNot Nothing Then ptfFWUpdateDone(sender, e)
    End Sub

    Protected Sub CallbackDoneSendBlockUpdateFW(sender As Object, e As System.EventArgs)
        ' Resumes from the offset left by the previous SendBlocks call.
        SendBlocks()
    End Sub

    Protected Sub CallbackFailSendBlockUpdateFW(sender As Object, e As System.EventArgs)
        ' Shared fail handler for every firmware message and for the post-update reset. Clearing
        ' the type lets a new transfer start.
        enmTypeDataSend = BlockType.NONE
        If ptfFWUpdateFail IsNot Nothing Then ptfFWUpdateFail(sender, e)
    End Sub

    Protected Function CheckSha(ByRef bytTab_() As Byte, i1stByteToCheck_ As Integer, nbBytesToCheck_ As Integer, i1stByteSha_ As Integer, Optional nbBytesSha_ As Integer = 32) As Boolean
        ' Hashes nbBytesToCheck_ bytes from i1stByteToCheck_ and compares the hash with the
        ' nbBytesSha_ bytes stored at i1stByteSha_. Out-of-range indexes make ComputeHash or
        ' Array.Copy throw; the exception is reported and the result is False, so a malformed file
        ' counts as corrupt.
        Dim bytSha(0 To nbBytesSha_ - 1) As Byte
        Try
            Dim sha As System.Security.Cryptography.SHA256 = SHA256.Create
            Dim bytSha_ As Byte() = sha.ComputeHash(bytTab_, i1stByteToCheck_, nbBytesToCheck_)
            Array.Copy(bytTab_, i1stByteSha_, bytSha, 0, nbBytesSha_)
            Return CompareBytesArray(bytSha, bytSha_)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Read the FW version to update with.
    ''' </summary>
    ''' <returns>String containing the version of the FW that will update the transmitter.</returns>
    ''' <remarks></remarks>
    Protected Function ReadUpdateFileVersion() As String
        Dim iByte As Integer = 0
        Dim strVersion As String = String.Empty
        Try
            ' Requires indexLastBlock + 3 to lie inside the file; otherwise the empty string
            ' reaches the version checker. Each of the first three trailer bytes becomes one
            ' character through Chr, with dots between them: bytes 49, 50 and 51 give "1.2.3".
            If bytTabUpdateFW IsNot Nothing AndAlso indexLastBlock >= 0 AndAlso indexLastBlock + 3 < bytTabUpdateFW.Length Then
                For iIndex = 0 To 2
                    strVersion &= Chr(bytTabUpdateFW(indexLastBlock + 0 + iIndex))
                    If iIndex < 2 Then strVersion &= "."
                Next
            End If
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
        Return strVersion
    End Function

    <Description("Get the level of progress for FW update.")>
    Public ReadOnly Property BlockSendingProgress As Byte
        Get
            Try
                ' Share of the data bytes already sent, taken from byte offsets: 2048 of 5120
                ' gives Int(40) = 40. It is 0 when idle or when indexLastBlock is 0, so no
                ' division by zero occurs. And 255 keeps the result within Byte range.
                If enmTypeDataSend <> BlockType.NONE AndAlso indexLastBlock <> 0 Then
                    Return CByte(CInt(Int(iStartBlock / indexLastBlock * 100)) And 255)
                End If
            Catch ex As Exception
                ProcessError(ex, "")
            End Try
            Return 0
        End Get
    End Property

    <Description("Get the size of blocks for FW update.")>
    Public ReadOnly Property SizeOfBlocksToSend As Integer
        Get
            ' Indexes the table by the numeric type, so NONE yields 0 and DB_TRANSFER yields 1024.
            Return BLOCK_SIZES_PER_SENDING_TYPE(CInt(enmTypeDataSend))
        End Get
    End Property

    <Description("Get the number of blocks per each sending during FW update.")>
    Public ReadOnly Property NbBlocksPerSend As Integer
        Get
            If enmTypeDataSend = BlockType.NONE Then Return 0
            ' Each data byte is counted twice, plus a fixed frame overhead. Main: 6144 \ (2048 +
            ' 48) = 2. PDD: 6144 \ (512 + 48) = 10. DB_TRANSFER also gives 2.
            Return NB_MAX_BYTES_PER_SEND \ (SizeOfBlocksToSend * 2 + NB_BYTES_FRAME_WITHOUT_DATA)
        End Get
    End Property

    ''' <summary> Get the index of the first byte of the checksum to compute before FW update.
    <Description("Get the index of the first byte of the checksum to compute before FW update.")>
    Protected ReadOnly Property ChkSumIndex As Integer
        Get
            ' Returns 0 for NONE and DB_TRANSFER; only UpdateFW reads this, and only with a
            ' firmware type set.
            Return CHKSUM_INDEXES(CInt(enmTypeDataSend))
        End Get
    End Property

    ''' <summary> Get the index of the first byte of the checksum to send after FW update.
    <Description("Get the index of the first byte of the checksum to send after FW update.")>
    Protected ReadOnly Property ChkSumToSendIndex As Integer
        Get
            ' Read only by SendBlocks when it builds the ID 0 hash block.
            Return CHKSUM_TO_SEND_INDEXES(CInt(enmTypeDataSend))
        End Get
    End Property

    Protected Function NewBlockSender() As MsgGUIToHTR__SET_FW
        ' The returned class tells main and PDD firmware apart on the wire. For NONE and
        ' DB_TRANSFER it returns Nothing; SendBlocks then throws in its With block, and the
        ' exception goes to ProcessError.
        Select Case enmTypeDataSend
            Case BlockType.FW_MAIN : Return New MsgGUIToHTR__SET_FW_MAIN
            Case BlockType.FW_PDD : Return New MsgGUIToHTR__SET_FW_PDD
            Case Else
        End Select
        Return Nothing
    End Function
#End Region

#Region "Mode 1: local temp"
    Public Sub GetLocalTemp(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Read template with no value under Install; the temperature is returned through the
            ' done callback.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                   .HTR = New SetAlgo With {
                       .Algo = New SetAlgoInstall With {
                           .Install = New SetAlgoInstallLocalTemp}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetLocalTemp(localTemp_ As Single, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' Unlike the other setters, the SET list starts empty, the single command is added through
        ' SetCommands, and the callbacks are assigned afterwards.
        Dim msg As New MsgGUIToHTR__SET()
        Try
            msg.SetCommands.Add(New JSonHTRContainer With {
                .HTR = New SetAlgo With {
                    .Algo = New SetAlgoInstall With {
                        .Install = New SetAlgoInstallLocalTemp With {
                            .LocalTemp = localTemp_}}}})
            msg.CallbackDone = ptfCallbackDone_
            msg.CallbackFail = ptfCallbackFail_
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetCommissioned(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The template carries Commissioned = True. SetCommissioned fills the same class with
            ' the caller's value.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New SetAlgo With {
                        .Algo = New SetAlgoInstall With {
                            .Install = New SetAlgoInstallCommissioned With {.Commissioned = True}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetCommissioned(booCommit_ As Boolean, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' booCommit_ goes straight into Commissioned, so True and False travel the same way.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {New JSonHTRContainer With {
                    .HTR = New SetAlgo With {
                        .Algo = New SetAlgoInstall With {
                            .Install = New SetAlgoInstallCommissioned With {.Commissioned = booCommit_}}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetCommissionedSAW(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The commissioning read uses the fixed ID 666, as ReadAllSAW does.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New SetAlgo With {
                        .Algo = New SetAlgoInstall With {
                            .Install = New JSonCommissioningSAWContainer With {.CommissioningSAW = New ReadID With {.ID = 666}}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetCommissionedSAW(lstCommSAW_ As List(Of JSonCommissioningSAW), Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' All entries go in one SET_COMMISSIONING_SAW message; a null list is reported through
            ' ProcessError without a callback.
            Dim msg As New MsgGUIToHTR__SET_COMMISSIONING_SAW With {
                .SET_COMMISSIONING_SAW = lstCommSAW_.ToArray(),
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetSAWCommitDate(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Empty read template under Install; the date is returned through the done callback.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New SetAlgo With {
                        .Algo = New SetAlgoInstall With {
                            .Install = New ReadSAWCommitDate}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "Mode 2: temp ref"
    Public Sub SetLocalTempAsRef(useLocalTemp_ As Boolean, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' A single flag under Algo and Install, the same branch as the local temperature commands.
        Try
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New SetAlgo With {
                            .Algo = New SetAlgoInstall With {
                                .Install = New JSonAlgoInstallLocalTempAsRef With {
                                    .LocalTempAsRef = useLocalTemp_}}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "Mode3: Phase Calibration"
    ''' <summary>
    ''' Set the phase used for force calibration.
    ''' </summary>
    ''' <param name="phase_">Phase to use for force calibration.</param>
    ''' <remarks></remarks>
    Public Sub SetWorkingPoint(phase_ As Byte, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' phase_ goes into PhaseForShiftedCalib. GetPhaseForce reads the same
            ' JSonAlgoInstallPhase class with no value filled in.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New SetAlgo With {
                            .Algo = New SetAlgoInstall With {
                                .Install = New JSonAlgoInstallPhase With {
                                    .PhaseForShiftedCalib = phase_}}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ask phase port number and coeff.
    ''' </summary>
    ''' <param name="ptfCallbackDone_">Function to call in case of success.</param>
    ''' <param name="ptfCallbackFail_">Function to call in case of failure.</param>
    ''' <remarks></remarks>
    Public Sub GetPhaseForce(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' An empty phase template; the reply reaches the caller only through the done
            ' callback.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New SetAlgo With {
                        .Algo = New SetAlgoInstall With {
                            .Install = New JSonAlgoInstallPhase}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub
#End Region

#Region "SAW, Temp Sensors & PDD configuration"
    Public Sub GetPowerTX(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Read template under the SAW container, the same container that sensor reads use.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonSAWContainer With {
                        .SAW = New ReadSAWPowerTx}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetPowerTX(sngPowerTX_ As Single, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' TXPower takes the Single as given, with no range check before sending.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonSAWContainer With {
                            .SAW = New SetSAWPowerTX With {
                                .TXPower = sngPowerTX_}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetSDStatus(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The three SD reads differ only in the MicroSD template class: status, free size and
            ' total size.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonSDContainer With {
                        .MicroSD = New JSonSDStatus}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetSDFreeSize(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonSDContainer With {
                        .MicroSD = New JSonSDFreeSize}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetSDTotalSize(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonSDContainer With {
                        .MicroSD = New JSonSDTotalSize}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetModbusAddress(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Empty address template; SetModbusAddress fills Address in the same class.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonMBAddressContainer With {
                        .ModbusRTU = New JSonMBAddress}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetModbusAddress(mbAddr_ As Byte, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The address parameter is a Byte, so by its type it lies between 0 and 255.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonMBAddressContainer With {
                            .ModbusRTU = New JSonMBAddress With {
                                .Address = mbAddr_}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetRS485Baudrate(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The three RS485 reads differ only in the template class placed under RS485.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonRS485Container With {
                        .RS485 = New JSonRS485BaudRate}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetRS485Parity(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonRS485Container With {
                        .RS485 = New JSonRS485Parity}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetRS485StopBit(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New JSonRS485Container With {
                        .RS485 = New JSonRS485StopBit}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetRS485Baudrate(enmBaudrate_ As BaudRate, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Sets the baud rate alone, without the reset that SetRSSettings adds.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonRS485Container With {
                            .RS485 = New JSonRS485BaudRate() With {
                                .BaudrateEnm = enmBaudrate_}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetRS485Parity(enmParity_ As Parity, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonRS485Container With {
                            .RS485 = New JSonRS485Parity() With {
                                .ParityEnm = enmParity_}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetRS485StopBit(enmStopBit_ As StopBits, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonRS485Container With {
                            .RS485 = New JSonRS485StopBit() With {
                                .StopBitEnm = enmStopBit_}}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetRSSettings(enmBaudrate_ As BaudRate, enmParity_ As Parity, enmStopBit_ As StopBits, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Four commands in one SET, in this order: baud rate, parity, stop bits, then a reset
            ' as the last command. AckIsDone is set, as on every message in this class that
            ' carries a reset.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonRS485Container With {
                            .RS485 = New JSonRS485BaudRate() With {
                                .BaudrateEnm = enmBaudrate_}}},
                    New JSonHTRContainer With {
                        .HTR = New JSonRS485Container With {
                            .RS485 = New JSonRS485Parity() With {
                                .ParityEnm = enmParity_}}},
                    New JSonHTRContainer With {
                        .HTR = New JSonRS485Container With {
                            .RS485 = New JSonRS485StopBit() With {
                                .StopBitEnm = enmStopBit_}}},
                    New JSonHTRContainer With {
                        .HTR = New JSonHTRReset}},
                .AckIsDone = True,
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetEthernetSettings(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New ReadEthernetSettings},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetEthernetSettings(ethSet_ As IEthernetSettings, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' ethSet_ and a new JSonEthernetSettings are passed to Tools.CloneEthernetSettings,
            ' and the new object is the one placed in the message.
            Dim ethSet As New JSonEthernetSettings
            Tools.CloneEthernetSettings(ethSet_, ethSet)
            ' The settings are followed by a reset in the same SET, with AckIsDone set as for the
            ' other reset messages.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonEthernetContainer With {
                            .Ethernet = ethSet}},
                    New JSonHTRContainer With {
                        .HTR = New JSonHTRReset}},
                .AckIsDone = True,
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetEthernetSettings(strIPAddr_ As String, strMask_ As String, strGateway As String, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' String overload: the three strings go in as given, without parsing, followed by the
            ' same reset.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonEthernetContainer With {
                            .Ethernet = New JSonEthernetSettings With {
                                .IPAddress = strIPAddr_,
                                .IPGateway = strGateway,
                                .IPNetworkMask = strMask_}}},
                    New JSonHTRContainer With {
                        .HTR = New JSonHTRReset}},
                .AckIsDone = True,
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub Reset(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' A single reset command with AckIsDone. The firmware and database chains call this
            ' with CallbackDoneResetAfterUpdateFWMain, which restarts the dialog.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                    .HTR = New JSonHTRReset}},
                 .AckIsDone = True,
                 .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub EraseDB(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Sent in the same form as Reset, with AckIsDone set.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                    .HTR = New JSonHTREraseDB}},
                 .AckIsDone = True,
                 .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

#Region "Get & restore DB during FW update."
    ''' <summary>
    ''' Upload the DB from HTR BEFORE updating FW if the checkbox is checked.
    ''' </summary>
    ''' <param name="ptfCallbackFail_">Method to run in case of failure.</param>
    ''' <remarks></remarks>
    Protected Sub GetDbBeforeFwUpdate(ptfCallbackFail_ As EventHandler)
        Try
            ' The backup goes to a fixed file name in ErrorManager.WorkingFolder. OnConnected
            ' later uploads from strPathDbBackup, so both steps share this path. An earlier file
            ' with that name is overwritten when EndDownloadDB writes.
            strPathDbBackup = Path.Combine(ErrorManager.WorkingFolder, TMP_DB_FILE_DURING_FW_UPDATE)
            ' DownloadDB switches the type to DB_TRANSFER; FWMainUpdateAfterDbDownload sets it
            ' back to FW_MAIN.
            DownloadDB(strPathDbBackup, AddressOf FWMainUpdateAfterDbDownload, ptfCallbackFail_)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' After getting the DB, launch the FW main upgrade.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub FWMainUpdateAfterDbDownload(sender As Object, e As System.EventArgs)
        ' Restoring FW_MAIN must come first, because SizeOfBlocksToSend, NbBlocksPerSend and
        ' NewBlockSender all read the type. indexLastBlock and bytTabUpdateFW are not changed by
        ' the download.
        enmTypeDataSend = BlockType.FW_MAIN
        StartSendBlocksUpdateFW()
    End Sub
#End Region

    ''' <summary>
    ''' Get the DB from the transmitter.
    ''' </summary>
    ''' <param name="dbFile_">Pathway where the DB will be saved at the end of the reception.</param>
    ''' <remarks></remarks>
    Public Sub DownloadDB(dbFile_ As String, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Sets up the state the block callbacks rely on: target path, offset 0, DB_TRANSFER
            ' type and a 16384-byte buffer (16 × 1024). Unlike UpdateFW, this method does not
            ' check the current type; GetDbBeforeFwUpdate calls it while FW_MAIN is set.
            strDBFile = dbFile_
            iStartBlock = 0
            enmTypeDataSend = BlockType.DB_TRANSFER
            ReDim bytTabDB(0 To NB_BLOCKS_DB * BLOCK_SIZE_DB_TRANSFER - 1)
            ptfDBDownloadDone = ptfCallbackDone_
            ptfDBDownloadFail = ptfCallbackFail_
            ' The chain starts at block 1 with the internal callbacks; the caller's callbacks were
            ' stored above.
            GetDataBaseBlock(1S, AddressOf CallbackDoneGetDataBaseBlock, AddressOf CallbackFailGetDataBaseBlock)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetDataBaseBlock(blockID_ As Integer, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        ' Public single-block read. When called directly it changes no download state, and the
        ' reply goes only to the given callbacks.
        Try
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {
                    .HTR = New ReadDB With {
                        .Database = New JSonBlock With {
                            .BlockID = blockID_}}},
                 .CallbackDone = ptfCallbackDone_,
                 .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Protected Sub CallbackDoneGetDataBaseBlock(sender As Object, e As System.EventArgs)
        Dim respReadDB As MsgHTRToGUI__ResultREAD = Nothing
        Dim jsnBlock As JSonDataBlock = Nothing
        Dim iBlock As Integer = 0
        Try
            ' The sender is the request message, and its Result holds the reply. A sender of
            ' another class throws into ProcessError, and the chain stops without any callback.
            respReadDB = CType(CType(sender, MsgGUIToHTR__READ).Result, MsgHTRToGUI__ResultREAD)
            For Each data As JSonDataBlock In respReadDB.Database
                jsnBlock = data
                iBlock = jsnBlock.BlockID
                ' Each block's text is decoded into bytTabDB at iStartBlock by BlockHexaString.
                ' The download ends when that call returns True or a block ID reaches 16;
                ' EndDownloadDB then writes the file.
                If BlockHexaString(jsnBlock.Data, bytTabDB, iStartBlock) OrElse iBlock >= NB_BLOCKS_DB Then
                    EndDownloadDB()
                    ' The type is still set only if writing the file failed.
                    If enmTypeDataSend <> BlockType.NONE Then
                        CallbackFailGetDataBaseBlock(sender, e)
                        Return
                    End If
                    'Trigger DB download done event
                    If ptfDBDownloadDone IsNot Nothing Then ptfDBDownloadDone(sender, e)
                    Return
                End If
            Next
            ' iBlock is the ID of the last block in this reply, so after blocks 1 to 3 the next
            ' request is for block 4. A reply with no blocks leaves iBlock at 0, and block 1 is
            ' requested again.
            GetDataBaseBlock(iBlock + 1S, AddressOf CallbackDoneGetDataBaseBlock, AddressOf CallbackFailGetDataBaseBlock)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Private Sub CallbackFailGetDataBaseBlock(sender As Object, e As System.EventArgs)
        ' The type is cleared before the report, so UpdateFW or DownloadDB can be called from
        ' inside the fail callback.
        enmTypeDataSend = BlockType.NONE
        If ptfDBDownloadFail IsNot Nothing Then ptfDBDownloadFail(sender, e)
    End Sub

    Protected Sub EndDownloadDB()
        Try
            ' The whole 16384-byte buffer is written. If writing throws, the resets below are
            ' skipped and the type stays DB_TRANSFER, which CallbackDoneGetDataBaseBlock reads as
            ' failure.
            File.WriteAllBytes(strDBFile, bytTabDB)
            ReDim bytTabDB(-1)
            strDBFile = String.Empty
            iStartBlock = 0
            enmTypeDataSend = BlockType.NONE
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Send the transmitter DB to the transmitter.
    ''' </summary>
    ''' <param name="dbFile_">Pathway of the DB file to send.</param>
    ''' <remarks></remarks>
    Public Sub UploadDB(dbFile_ As String, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Dim lstJsnBlock As List(Of JSonDataBlock) = Nothing
        Dim msg As MsgGUIToHTR__SET_DATABASE = Nothing
        Dim iSend As Integer = 1
        Dim id As Integer = 1
        Dim iStartByte As Integer = 0
        ' The type is set before the try and cleared after the loop. It is therefore DB_TRANSFER
        ' only while the 16 messages are passed to SendMessage, not while they are being answered.
        enmTypeDataSend = BlockType.DB_TRANSFER
        Try
            'Read the completeDB
            'Split the DB into blocks of 1024 Bytes
            'Send these blocks by using SET DATA BASE
            ptfDBUploadDone = ptfCallbackDone_
            ' A read error goes to ProcessError before anything is sent, and no fail callback is
            ' called.
            bytTabDB = File.ReadAllBytes(dbFile_)
            ' Sends block IDs 1 to 16 from offsets 0, 1024 and so on up to 15360, one block per
            ' message, without waiting for replies in between. Every message carries the fail
            ' callback; only the 16th has a done callback, CallbackDoneUploadDB.
            For iSend = 1 To NB_BLOCKS_DB
                lstJsnBlock = New List(Of JSonDataBlock) From {New JSonDataBlock With {.BlockID = iSend, .Data = HexaStringBlock(bytTabDB, iStartByte, BLOCK_SIZE_DB_TRANSFER)}}
                iStartByte += BLOCK_SIZE_DB_TRANSFER
                msg = New MsgGUIToHTR__SET_DATABASE With {.SET_DATABASE = lstJsnBlock.ToArray, .CallbackFail = ptfCallbackFail_}
                If iSend >= NB_BLOCKS_DB Then
                    msg.CallbackDone = AddressOf CallbackDoneUploadDB
                End If
                SendMessage(msg)
            Next
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
        enmTypeDataSend = BlockType.NONE
    End Sub

    Protected Sub CallbackDoneUploadDB(sender As Object, e As System.EventArgs)
        ' Runs only after the reply to block 16, so success is reported once for the whole
        ' database.
        booDbUploadDone = True
        If ptfDBUploadDone IsNot Nothing Then ptfDBUploadDone(sender, e)
        ' Upload completion is reported before the reset is sent. The reset reuses the
        ' post-firmware restart path: the dialog is stopped and restarted.
        ' CallbackDoneSendLastBlockUpdateFW then clears the type; ptfFWUpdateDone is cleared
        ' first, so it is not called from there.
        ptfFWUpdateDone = Nothing
        Reset(AddressOf CallbackDoneResetAfterUpdateFWMain, AddressOf CallbackFailSendBlockUpdateFW)
    End Sub

    ''' <summary>
    ''' Set date in HTR
    ''' </summary>
    ''' <param name="dteToSet_">Date to set into the transmitter.</param>
    Public Sub SetDate(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing, Optional dteToSet_ As DateTime = Nothing)
        Try
            Dim jsnDate As New JSonDate
            ' For a DateTime parameter, Nothing is the type's default value. Leaving the argument
            ' out, or passing that default, sends the current local time instead.
            If dteToSet_ <> Nothing Then
                jsnDate.HTRDateTime = dteToSet_
            Else : jsnDate.HTRDateTime = DateTime.Now
            End If
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {New JSonHTRContainer With {.HTR = jsnDate}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Get the date and the time from transmitter.
    ''' </summary>
    Public Sub GetDate(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Empty JSonDate as the read template; the transmitter's date and time come back
            ' through the done callback.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {.HTR = New JSonDate},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetName(strName_ As String, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The name string is sent unchanged, with no length check.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New SetName With {
                            .Name = strName_}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetName(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Empty ReadName template; the name is returned through the done callback.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {.HTR = New ReadName},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetBatteryLevel(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' Empty ReadBattery template; the level is returned through the done callback.
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {.HTR = New ReadBattery},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub SetTempUnit(enmTempUnit_ As TemperatureUnitManager.TypeTempUnit, Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            ' The TemperatureUnitManager unit goes into TempUnitEnm; GetTempUnit reads the same
            ' class with no value set.
            Dim msg As New MsgGUIToHTR__SET With {
                .SET = {
                    New JSonHTRContainer With {
                        .HTR = New JSonHTRTempUnit With {
                            .TempUnitEnm = enmTempUnit_}}},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub

    Public Sub GetTempUnit(Optional ptfCallbackDone_ As EventHandler = Nothing, Optional ptfCallbackFail_ As EventHandler = Nothing)
        Try
            Dim msg As New MsgGUIToHTR__READ With {
                .READ = New JSonHTRContainer With {.HTR = New JSonHTRTempUnit},
                .CallbackDone = ptfCallbackDone_,
                .CallbackFail = ptfCallbackFail_}
            SendMessage(msg)
        Catch ex As Exception
            ProcessError(ex, "")
        End Try
    End Sub
#End Region
#End Region

End Class
