' Handles this reader's temperature-unit exchanges with the device, binds SAW sensor and group
' objects to their data rows, and exposes network and identity settings stored in the HTR row
' dtrHTR. The unit logic uses two fields: enmTempUnit holds the confirmed unit and
' enmTempUnitToSet holds the pending one. Success callbacks copy the pending unit into the
' confirmed one, and the failure callback copies it back. Settings that must be parsed (IP
' addresses, baud rate, parity, stop bits) update both the row and the setEth or setRS structures,
' and ReportEthernetSettings and ReportRS485Settings copy those structures back into the row. Most
' accessors swallow exceptions and return an empty string or 0, so a missing row never reaches the
' caller.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Core
Imports CommFireFly
Imports CommGeneric
Imports DB_GUI_SWG
Imports DB_GUI_SWG.DS_GUI_SWG
Imports SAWSensor

Partial Public Class Reader
   Implements ITransceiver, IEthernetSettings


#Region "Temperature Unit"


   ''' <summary>
   ''' Update all groups temp unit
   ''' </summary>
   Protected Sub UpdateTempUnitGroups()
      ' Each active group has two GROUP_PARAM rows, one found by its Dev ID and one by its Over
      ' ID. Each row that is found gets both the confirmed and the pending unit, and an ID with no
      ' matching row is skipped. Any exception stops the loop, so the remaining groups are not
      ' updated.
      Try
         Dim rowGROUP As DB_GUI_SWG.DS_GUI_SWG.GROUPRow
         Dim GROUP_PARAM As DB_GUI_SWG.DS_GUI_SWG.GROUP_PARAMRow

         For Each rowGROUP In Me.dtrHTR.ActiveGroups
            GROUP_PARAM = DB_GUI_SWG.DSController.DtsGUI.GROUP_PARAM.FindByID(rowGROUP.Dev)
            If GROUP_PARAM IsNot Nothing Then GROUP_PARAM.UpdateTempUnit(Me.enmTempUnit, Me.enmTempUnitToSet)

            GROUP_PARAM = DB_GUI_SWG.DSController.DtsGUI.GROUP_PARAM.FindByID(rowGROUP.Over)
            If GROUP_PARAM IsNot Nothing Then GROUP_PARAM.UpdateTempUnit(Me.enmTempUnit, Me.enmTempUnitToSet)
         Next
      Catch ex As Exception
         Core.ErrorManager.ProcessError(ex, "")
      End Try
   End Sub

   ''' <summary>
   ''' Callback when Set Temp Unit is successfully achieved
   ''' </summary>
   Protected Sub CallbackDoneSetTempUnit(sender As Object, e As EventArgs)
      ' The order matters. UpdateTempUnit runs while enmTempUnit still holds the previous unit,
      ' and only then is the pending unit committed. Swapping these two lines would make both
      ' fields equal before the update runs.
      Me.UpdateTempUnit()
      Me.enmTempUnit = Me.enmTempUnitToSet

      Me.OnEvtSetTempUnit(e)
   End Sub

   ''' <summary>
   ''' Callback when Set Temp Unit is successfully achieved from OPTIME
   ''' </summary>
   Protected Sub CallbackDoneSetTempUnitOptime(sender As Object, e As EventArgs)
      ' The OPTIME path commits the unit at once and then re-reads the local temperature. Only a
      ' successful read goes on to BeginLoadSAWConfig.
      Me.enmTempUnit = Me.enmTempUnitToSet

      Me.GetLocalTemp(AddressOf CallbackDoneGetLocalTempNewUnit, AddressOf CallbackFailGetLocalTempNewUnit)
   End Sub

   ''' <summary>
   ''' Reloads the SAW configuration once the local temperature has been read in the new unit.
   ''' </summary>
   Protected Sub CallbackDoneGetLocalTempNewUnit(sender As Object, e As EventArgs)
      Me.BeginLoadSAWConfig()
   End Sub

   ''' <summary>
   ''' A failed read does nothing, so the SAW configuration is not reloaded, but enmTempUnit keeps
   ''' the new unit.
   ''' </summary>
   Protected Sub CallbackFailGetLocalTempNewUnit(sender As Object, e As EventArgs)

   End Sub

   ''' <summary>
   ''' Callback when Set Temp Unit failed
   ''' </summary>
   Protected Sub CallbackFailSetTempUnit(sender As Object, e As EventArgs)
      ' After a rollback both fields hold the same unit, so a later UpdateTempUnitGroups call
      ' passes equal units.
      Me.enmTempUnitToSet = Me.enmTempUnit ' Reset temp unit to set
   End Sub

   ''' <summary>
   ''' Begin get temp unit
   ''' </summary>
   Public Sub GetTempUnit()
      ' Without a CommFirefly connection the request is dropped: no callback fires and no event is
      ' raised.
      If Me.CommFirefly IsNot Nothing Then
         Me.CommFirefly.GetTempUnit(AddressOf CallbackDoneGetTempUnit, AddressOf CallbackFailGetTempUnit)
      End If
   End Sub

   ''' <summary>
   ''' Callback when HTR_TYPE successfully achieved
   ''' </summary>
   Protected Sub CallbackDoneGetTempUnit(sender As Object, e As EventArgs)
      Try
         ' The READ result is taken from the sender. Both the confirmed and the pending unit are
         ' set to the reported unit, which discards any pending change. OnEvtGetTempUnit is raised
         ' only if this extraction succeeds.
         Dim resultRead As CommFireFly.MsgHTRToGUI__ResultREAD = Global.CommFireFly.FireFlyTools.GetResultRead(sender)
         Me.enmTempUnit = resultRead.TempUnitEnm
         Me.enmTempUnitToSet = Me.enmTempUnit ' Init temp unit to set
         OnEvtGetTempUnit(e)

      Catch ex As Exception
         Core.ErrorManager.ProcessError(ex, "")
      End Try
   End Sub

   ''' <summary>
   ''' Callback when HTR_TYPE failed
   ''' </summary>
   Protected Sub CallbackFailGetTempUnit(sender As Object, e As EventArgs)
      ' Nothing to do
   End Sub


#End Region

   Public Sub Restore()
      Try
         ' Called on the shared DtsGUI dataset with no reference to this reader or its row.
         DB_GUI_SWG.DSController.DtsGUI.RestoreConfigSAW()

      Catch ex As Exception
         ErrorManager.ProcessError(ex, "")
      End Try
   End Sub

   ''' <summary>
   '''  Default init all SAW device sensor
   ''' </summary>
   Protected Sub DefaultInitAllSAW()
      Dim rowSAW As DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow = Nothing

      Try
         ' Init table of SAWSensor
         For Each rowSAW In Me.dtrHTR.AllSAWs
            ' Each SAW row gets a new SAWSensor built from that row, replacing any object already
            ' bound. An exception ends the loop, so later rows keep their previous objects.
            rowSAW.BindObject = New SAWSensor.SAWSensor(rowSAW)
         Next

      Catch ex As Exception
         ErrorManager.ProcessError(ex, "")
      End Try
   End Sub

   ''' <summary>
   '''  Default init all SAWSensorsGroup
   ''' </summary>
   Protected Sub DefaultInitAllGroup()
      Dim rowGROUP As DB_GUI_SWG.DS_GUI_SWG.GROUPRow = Nothing

      Try
         ' Init table of SAWSensorGroup
         For Each rowGROUP In Me.dtrHTR.AllGroups
            ' Each group object receives this reader as well as its row.
            rowGROUP.BindObject = New SAWSensor.SAWSensorsGroup(rowGROUP, Me)
         Next

      Catch ex As Exception
         ErrorManager.ProcessError(ex, "")
      End Try
   End Sub

#Region "SAW Loading state"

   Public ReadOnly Property SAWLoaded() As Boolean Implements ITransceiver.SAWLoaded
      Get
         Return Me.booSAWLoaded
      End Get
   End Property

#End Region


#Region "SAW Saving State"

   Public ReadOnly Property SavingProgress As Integer Implements ITransceiver.SavingProgress
      Get
         If Me.booSaving = True Then
            ' The value is the sum of two indices, not a percentage. For example, group index 3
            ' and SAW index 12 give 15. When no save is running it returns 0.
            Return Me.intIndexGroupSaving + Me.intIndexSAWSaving
         Else
            Return 0
         End If
      End Get
   End Property

#End Region

#Region "Construtor"

   Protected Sub New(ByVal dtrHTR_ As DB_GUI_SWG.DS_GUI_SWG.HTRRow)
      ' A Nothing row is accepted, and BindObject is then left unset. With a row, the row points
      ' back to this reader.
      Me.dtrHTR = dtrHTR_

      If Me.dtrHTR IsNot Nothing Then
         Me.dtrHTR.BindObject = Me
      End If


   End Sub

   ''' <summary>
   ''' Leaves dtrHTR as Nothing, so the row-backed accessors fall into their Catch blocks and return
   ''' defaults.
   ''' </summary>
   Protected Sub New()

   End Sub

   Protected Sub New(isVirtualDevice_ As Boolean, gatewayInterface_ As NetworkInterface)

      ' For a virtual device nothing is set here: no row, no gateway interface, no protocol image,
      ' and booVirtual is not assigned.
      If isVirtualDevice_ = True Then

      Else
         InitDtrHTR()

         Me._ActiveGatewayInterface = gatewayInterface_
         ' Chooses the protocol icon from the interface. A value not listed here leaves
         ' _ProtocolImage unchanged.
         Select Case Me.ActiveGatewayInterface
            Case NetworkInterface.RS485
               Me._ProtocolImage = My.Resources.Modbus32

            Case NetworkInterface.ETHERNET
               Me._ProtocolImage = My.Resources.Ethernet32

            Case NetworkInterface.UNDEFINED
               Me._ProtocolImage = Nothing

         End Select

         Me.booVirtual = False

      End If

   End Sub

#End Region

#Region "ToString"

   Public Overrides Function ToString() As String
      Try
         ' Joins the product string and the user name with one space. If that fails, the error is
         ' reported and an empty string is returned.
         Return Me.ProductString & " " & Me.TransceiverName
      Catch ex As Exception
         ErrorManager.ProcessError(ex, "")
      End Try

      Return String.Empty
   End Function

#End Region

#Region "Ethernet Settings"

   Protected Sub ReportEthernetSettings()
      Try
         ' Copies each address from setEth into the row as text, and stores an empty string where
         ' an address is Nothing. The bare Catch discards any error, such as a missing row.
         With Me.setEth
            If .defaultGateway Is Nothing Then
               Me.dtrHTR.IPGateway = String.Empty
            Else
               Me.dtrHTR.IPGateway = .defaultGateway.ToString()
            End If

            If .subnetMask Is Nothing Then
               Me.dtrHTR.IPNetworkMask = String.Empty
            Else
               Me.dtrHTR.IPNetworkMask = .subnetMask.ToString()
            End If

            If .IPv4Address Is Nothing Then
               Me.dtrHTR.IPAddress = String.Empty
            Else
               Me.dtrHTR.IPAddress = .IPv4Address.ToString()
            End If

         End With
      Catch
      End Try
   End Sub

   Protected Sub ReportRS485Settings()
      Try
         With Me.dtrHTR
            ' The leading "B" of the BaudRate member name is removed before storing. The
            ' ModbusNetworkBaudrate setter adds it back. Stop bits are stored as the enum's
            ' integer value.
            .ModbusNetworkBaudrate = Me.setRS.baudRate.ToString().Replace("B", String.Empty)
            .ModbusNetworkParity = Me.setRS.parity.ToString()
            .StopBit = CInt(Me.setRS.stopBits)
         End With
      Catch
      End Try
   End Sub

   ''' <summary>
   ''' Get or set the IP Address, in string form.
   ''' </summary>
   <Description("Get or set the IP Address, in string form.")>
   Public Property IPAddress() As String Implements IEthernetSettings.IPAddress
      Get
         Try
            Return Me.dtrHTR.IPAddress
         Catch
         End Try

         Return String.Empty
      End Get

      Set(value As String)
         Try
            ' TryParse writes straight into setEth.IPv4Address. On success the row keeps the
            ' caller's original text. On failure the row is cleared and the field is set to
            ' IPAddress.None instead of the Nothing that TryParse leaves.
            If System.Net.IPAddress.TryParse(value, Me.setEth.IPv4Address) = True Then
               ' --> Ok
               Me.dtrHTR.IPAddress = value

            Else
               ' --> Failed...
               Me.dtrHTR.IPAddress = String.Empty
               Me.setEth.IPv4Address = System.Net.IPAddress.None
            End If
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the IP Gateway, in string form.
   ''' </summary>
   <Description("Get or set the IP Gateway, in string form.")>
   Public Property IPGateway() As String Implements IEthernetSettings.IPGateway
      Get
         Try
            Return Me.dtrHTR.IPGateway
         Catch
         End Try

         Return String.Empty
      End Get

      Set(value As String)
         Try
            ' Follows the same parse-or-clear rule as IPAddress, applied to setEth.defaultGateway.
            If System.Net.IPAddress.TryParse(value, Me.setEth.defaultGateway) = True Then
               ' --> Ok
               Me.dtrHTR.IPGateway = value

            Else
               ' --> Failed...
               Me.dtrHTR.IPGateway = String.Empty
               Me.setEth.defaultGateway = System.Net.IPAddress.None
            End If
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the Network Mask address, in string form.
   ''' </summary>
   <Description("Get or set the Network Mask address, in string form.")>
   Public Property IPNetworkMask() As String Implements IEthernetSettings.IPNetworkMask
      Get
         Try
            Return Me.dtrHTR.IPNetworkMask
         Catch
         End Try

         Return String.Empty
      End Get

      Set(value As String)
         Try
            ' Follows the same parse-or-clear rule, applied to setEth.subnetMask.
            If System.Net.IPAddress.TryParse(value, Me.setEth.subnetMask) = True Then
               ' --> Ok
               Me.dtrHTR.IPNetworkMask = value

            Else
               ' --> Failed...
               Me.dtrHTR.IPNetworkMask = String.Empty
               Me.setEth.subnetMask = System.Net.IPAddress.None
            End If
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the port to use for the dialog (port used for pubs = port used for dialog + 1)
   ''' </summary>
   <Description("Get or set the port to use for the dialog (port used for pubs = port used for dialog + 1)")>
   Public Property FireflyDialogPort() As Integer
      Get
         Try
            Return Me.dtrHTR.FireflyDialogPort
         Catch
         End Try

         Return 0
      End Get

      Set(value As Integer)
         Try
            ' Masks the value to 15 bits so it fits a non-negative Int16. For example, 40000
            ' (&H9C40) becomes &H1C40, which is 7232, instead of causing an overflow.
            Me.dtrHTR.FireflyDialogPort = CType(value And &H7FFF, Int16)
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the state of socket connection, in string form.
   ''' </summary>
   <Description("Get or set the state of socket connection, in string form.")>
   Public Property SocketClientConnectState() As String
      Get
         Try
            Return Me.dtrHTR.SocketClientConnectState
         Catch
         End Try

         Return String.Empty
      End Get

      Set(value As String)
         Try
            ' Stored as given, with no validation.
            Me.dtrHTR.SocketClientConnectState = value
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the version of Firefly protocol.
   ''' </summary>
   <Description("Get or set the version of Firefly protocol.")>
   Public Property FFVersion() As String Implements ITransceiver.FFVersion
      Get
         Return Me._FFVersion
      End Get

      Set(value As String)
         Me._FFVersion = value
      End Set
   End Property


#End Region

#Region "RS485 Network"

   ''' <summary>
   ''' Get or set Modbus address.
   ''' </summary>
   <Description("Get or set Modbus address.")>
   Public Overridable Property ModbusNetworkAddress() As Byte Implements ITransceiver.ModbusNetworkAddress
      Get
         Try
            ' CByte throws if the stored address is outside 0 to 255. That exception is caught,
            ' and 0 is returned.
            Return CByte(Me.dtrHTR.ModbusNetworkAddress)
         Catch
         End Try

         Return 0
      End Get

      Set(value As Byte)
         Try
            Me.dtrHTR.ModbusNetworkAddress = CInt(value)
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the Modbus baudrate in string form.
   ''' </summary>
   <Description("Get or set the Modbus baudrate in string form.")>
   Public Property ModbusNetworkBaudrate() As String
      Get
         Try
            Return Me.dtrHTR.ModbusNetworkBaudrate
         Catch
         End Try

         Return String.Empty
      End Get

      Set(value As String)
         Try
            ' The row is updated only when "B" plus the text names a BaudRate member. Otherwise
            ' the row and setRS keep their previous values.
            If TryParseEnumKeep(Of BaudRate)("B" & value, Me.setRS.baudRate) = True Then
               ' --> Ok
               Me.dtrHTR.ModbusNetworkBaudrate = value
            End If
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the Modbus parity in string form.
   ''' </summary>
   <Description("Get or set the Modbus parity in string form.")>
   Public Property ModbusNetworkParity() As String
      Get
         Try
            Return Me.dtrHTR.ModbusNetworkParity
         Catch
         End Try

         Return String.Empty
      End Get

      Set(value As String)
         Try
            ' The text must name a Parity member. Only then is the row updated, and setRS.parity
            ' is filled by the same parse.
            If TryParseEnumKeep(Of Parity)(value, Me.setRS.parity) = True Then
               ' --> Ok
               Me.dtrHTR.ModbusNetworkParity = value
            End If
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the number of stop bits (1 or 2).
   ''' </summary>
   <Description("Get or set the number of stop bits (1 or 2).")>
   Public Property StopBit() As Byte
      Get
         Try
            Return Me.dtrHTR.StopBit
         Catch
         End Try

         Return 0
      End Get

      Set(value As Byte)
         Try
            ' Only a value defined in StopBits updates the row and setRS together, so the two
            ' never disagree. Any other value is ignored silently.
            If [Enum].IsDefined(GetType(StopBits), value) = True Then
               Me.dtrHTR.StopBit = value
               Me.setRS.stopBits = value
            End If
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the version of Modbus table.
   ''' </summary>
   <Description("Get or set the version of Modbus table.")>
   Public Property MBVersion() As String Implements ITransceiver.MBVersion
      Get
         Return Me._MBVersion
      End Get

      Set(value As String)
         Me._MBVersion = value
      End Set
   End Property

   <Description("Get or set user name.")>
   Public Overridable Property TransceiverName() As String Implements ITransceiver.TransceiverName
      Get
         Try
            Return Me.dtrHTR.TransceiverName
         Catch
         End Try

         Return String.Empty
      End Get

      Set(value As String)
         Try
            ' Leading and trailing spaces are removed before storing, and ToString shows this
            ' stored name.
            Me.dtrHTR.TransceiverName = Trim(value)
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set serial number of board.
   ''' </summary>
   <Description("Get or set serial number of board.")>
   Public Overridable Property SNMain() As Integer Implements ITransceiver.SNMain
      Get
         Try
            Return Me.dtrHTR.SNMain
         Catch
         End Try

         Return 0
      End Get

      Set(value As Integer)
         Try
            ' A value of 0 is replaced from SNMain10Chars when that string has exactly 10 numeric
            ' characters, taking its last nine. For example, "0123456789" gives 123456789.
            ' Otherwise 0 is stored.
            If value = 0 Then
               If String.IsNullOrWhiteSpace(Me.SNMain10Chars) = False AndAlso Me.SNMain10Chars.Length = 10 AndAlso IsNumeric(Me.SNMain10Chars) = True Then
                  value = CInt(Me.SNMain10Chars.Substring(1, 9))
               End If
            Else
               ' A non-zero value regenerates the text form with at least nine digits. For
               ' example, 42 becomes "000000042".
               Me.SNMain10Chars = Format(value, "00000000#")
            End If
            Me.dtrHTR.SNMain = value
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set serial number of main board (new format with 10 digits).
   ''' </summary>
   <Description("Get or set serial number of main board (new format with 10 digits).")>
   Public Property SNMain10Chars() As String
      Get
         Try
            Return Me.dtrHTR.SNMain10Chars
         Catch
         End Try

         Return String.Empty
      End Get

      Set(value As String)
         Try
            Me.dtrHTR.SNMain10Chars = value
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the product identifier.
   ''' </summary>
   <Description("Get or set the product identifier.")>
   Public Property BoardID() As Integer
      Get
         Try
            Return Me.dtrHTR.BoardID
         Catch
         End Try

         Return 0
      End Get

      Set(value As Integer)
         Try
            ' Setting this property does not write BoardID directly. It links the row to the
            ' HTR_TYPE row found by that ID, and the getter then reads the row's BoardID. An
            ' unknown ID makes FindByBoardID return Nothing, which is assigned.
            Me.dtrHTR.HTR_TYPERow = DB_GUI_SWG.DSController.DtsGUI.HTR_TYPE.FindByBoardID(value)
         Catch
         End Try

      End Set
   End Property

   ''' <summary>
   ''' Get or set the array of equipments names.
   ''' </summary>
   <Description("Get or set the array of equipments names.")>
   Public Property BoardEquipment() As String() Implements ITransceiver.BoardEquipment
      Get
         ' Returns the stored array itself, so changing its elements changes what this property
         ' holds.
         Return Me._BoardEquipment
      End Get

      Set(value As String())
         Me._BoardEquipment = value
      End Set
   End Property

#Region "SDCARD"

#End Region

#End Region

End Class
