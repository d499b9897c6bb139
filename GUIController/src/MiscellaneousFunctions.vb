Imports Core
Imports CommGeneric
Imports DB_GUI_SWG

''' <summary>
''' Start-up of the program's data and the filling of the reader page's RS485 combo boxes.
''' </summary>
Public NotInheritable Class MiscellaneousFunctions

    ''' <summary>
    ''' Prepares the DataSet of the program: its reference tables (alarm types, reader types,
    ''' antenna pairs, diagnostic results, phases, PDD channels) are filled, or refilled, before
    ''' the main form reads them, and the SAW sensor files imported earlier are loaded into
    ''' SAW_SENSOR, the available sensors of the SAW configuration page.
    ''' </summary>
    Public Shared Sub InitDataSet()
        Try
            DSController.DtsGUI.AutoFill()
            SAWSensor.SAWTools.LoadSawSensorsFromDirectory(DataSaveInFile.SAW_SENSOR_DATA_DIRECTORY, Nothing)
            DSController.DtsGUI.SAW_SENSOR.AcceptChanges()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with the Modbus device addresses, as Byte values, so that the reader's
    ''' ModbusNetworkAddress selects its item.
    ''' </summary>
    Public Shared Sub FillCboModbusAddress(CboRS485AddressHTR As ComboBox)
        Try
            CboRS485AddressHTR.Items.Clear()
            For btAddress As Integer = TransceiverModbusAddress.MIN_VALUE To TransceiverModbusAddress.MAX_VALUE
                CboRS485AddressHTR.Items.Add(CByte(btAddress))
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with the baud rates, as the reader stores them: the BaudRate names without
    ''' their "B" prefix ("9600" for B9600).
    ''' </summary>
    Public Shared Sub FillCboBaudRate(CboRS485BaudRateHTR As ComboBox)
        Try
            CboRS485BaudRateHTR.Items.Clear()
            For Each strName As String In [Enum].GetNames(GetType(BaudRate))
                CboRS485BaudRateHTR.Items.Add(strName.Substring(1))
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with the parity names, first letter upper case ("None" for NONE), as the
    ''' reader page formats the reader's parity before selecting it.
    ''' </summary>
    Public Shared Sub FillCboParity(CboRS485ParityHTR As ComboBox)
        Try
            CboRS485ParityHTR.Items.Clear()
            For Each strName As String In [Enum].GetNames(GetType(Parity))
                Tools.FormatStringWithUpperCaseFirstLetter(strName, String.Empty, String.Empty)
                CboRS485ParityHTR.Items.Add(strName)
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the combo with the numbers of stop bits, as Byte values, so that the reader's StopBit
    ''' selects its item.
    ''' </summary>
    Public Shared Sub FillCboStopBit(CboRS485StopBitsHTR As ComboBox)
        Try
            CboRS485StopBitsHTR.Items.Clear()
            For Each enmStopBit As StopBits In [Enum].GetValues(GetType(StopBits))
                CboRS485StopBitsHTR.Items.Add(CByte(enmStopBit))
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

End Class
