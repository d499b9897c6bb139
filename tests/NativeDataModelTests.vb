Imports NativeDataModel

Public Class NativeDataModelTests

    <Fact>
    Public Sub ConfigurationRecordRoundTripsThroughItsBytes()
        Dim rec As New NativesStructures.Sys_config_database_t
        rec.virginity_key = &HA5A5A5A5UI
        rec.rs485_network_address = 17
        rec.tranceiver_name = "Substation 4"
        rec.group_config2.user_name = "Busbar"
        rec.group_config2.alarm_overheat.alert_lvl_f = 95.5F
        rec.ip_address = &H0200000AUI
        rec.firefly_dialog_port = 5706
        rec.htr_mode = NativesStructures.App_main_mode_t.APP_MAIN_MODE_MEASURE

        ' GetBytes must yield exactly the marshalled size of the record, with the key stored as a
        ' UInt32 at offset 0 and the RS485 address as a UInt16 right after it at offset 4.
        Dim bytes As Byte() = NativesStructures.GetBytes(rec)
        Assert.Equal(Runtime.InteropServices.Marshal.SizeOf(rec), bytes.Length)
        Assert.Equal(&HA5A5A5A5UI, BitConverter.ToUInt32(bytes, 0))
        Assert.Equal(17US, BitConverter.ToUInt16(bytes, 4))

        ' Reading the bytes back must restore strings, fields of the nested group, a
        ' single-precision value and an enum member unchanged.
        Dim back = NativesStructures.FromBytes(bytes)
        Assert.Equal("Substation 4", back.tranceiver_name)
        Assert.Equal("Busbar", back.group_config2.user_name)
        Assert.Equal(95.5F, back.group_config2.alarm_overheat.alert_lvl_f)
        Assert.Equal(&H0200000AUI, back.ip_address)
        Assert.Equal(5706US, back.firefly_dialog_port)
        Assert.Equal(NativesStructures.App_main_mode_t.APP_MAIN_MODE_MEASURE, back.htr_mode)
    End Sub

    <Fact>
    Public Sub ShortInputGivesTheEmptyRecord()
        ' Ten bytes are fewer than the record needs, so FromBytes is expected to give the default
        ' record: a zero key and Nothing for its strings.
        Dim back = NativesStructures.FromBytes(New Byte(9) {})
        Assert.Equal(0UI, back.virginity_key)
        Assert.Null(back.tranceiver_name)
    End Sub

End Class
