''' <summary>
''' Converts a fixed-layout configuration record to and from its raw byte image, and declares the
''' enums and packed structures that make up that image. GetBytes marshals a Sys_config_database_t
''' into a block of unmanaged memory and copies that block into a byte array. FromBytes takes the
''' reverse path, from bytes through unmanaged memory to a new record. Every structure uses either
''' one-byte packing or explicit offsets, so each field sits at a fixed byte position. Every enum is
''' one byte except the two-byte product id. Both methods report exceptions through
''' Core.ErrorManager.ProcessError rather than throwing.
''' </summary>
Public NotInheritable Class NativesStructures


    ''' <summary>
    ''' Equals the number of group_config fields (group_config1 to group_config6) in
    ''' Sys_config_database_t.
    ''' </summary>
    Public Const SVC_GROUP_IDX_MAX As Integer = 6


    ''' <summary>
    ''' Returns the unmanaged image of the record, which is 4001 bytes for the layout below:
    ''' htr_mode is the last field, one byte at offset 4000. On failure the error is reported and
    ''' the method still returns. If SizeOf failed it returns Nothing; otherwise it returns an
    ''' all-zero array of full length, because the copy back into bytTab runs only after
    ''' StructureToPtr succeeds.
    ''' </summary>
    Public Shared Function GetBytes(dbHTR_ As Sys_config_database_t) As Byte()
        Dim size As Integer
        Dim bytTab As Byte() = Nothing

        Try

            ' SizeOf measures the unmanaged layout, not the managed object. ByValArray and
            ' ByValTStr fields count at their SizeConst.
            size = System.Runtime.InteropServices.Marshal.SizeOf(dbHTR_)
            ' An upper bound of size - 1 gives exactly size elements.
            ReDim bytTab(size - 1)

            Dim intPtr As IntPtr = System.Runtime.InteropServices.Marshal.AllocHGlobal(size)
            ' The block is zeroed first: fields the marshaler leaves unwritten (empty arrays) read back as zeros.
            System.Runtime.InteropServices.Marshal.Copy(bytTab, 0, intPtr, size)
            ' ByValTStr strings longer than their field are truncated to fit. A ByValArray field
            ' holding fewer elements than its SizeConst makes this call throw, so control goes to
            ' the Catch.
            System.Runtime.InteropServices.Marshal.StructureToPtr(dbHTR_, intPtr, True)
            ' The unmanaged block must be freed explicitly, because AllocHGlobal memory is not
            ' reclaimed by the garbage collector.
            System.Runtime.InteropServices.Marshal.Copy(intPtr, bytTab, 0, size)
            System.Runtime.InteropServices.Marshal.FreeHGlobal(intPtr)

        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try

        Return bytTab
    End Function

    ''' <summary>
    ''' Only the first SizeOf bytes of bytTab_ are read, and any extra bytes are ignored. A Nothing
    ''' array or a shorter one makes Marshal.Copy throw; the error is reported and the default
    ''' record comes back, with zero numbers and Nothing strings and arrays.
    ''' </summary>
    Public Shared Function FromBytes(bytTab_ As Byte()) As Sys_config_database_t
        Dim dbHTR As New Sys_config_database_t

        Try

            Dim size As Integer = System.Runtime.InteropServices.Marshal.SizeOf(dbHTR)
            Dim intPtr As IntPtr = System.Runtime.InteropServices.Marshal.AllocHGlobal(size)
            System.Runtime.InteropServices.Marshal.Copy(bytTab_, 0, intPtr, size)
            ' PtrToStructure builds a new record, creating each ByValArray at its SizeConst length
            ' and reading each ByValTStr from its fixed field. CType then unboxes the result.
            dbHTR = CType(System.Runtime.InteropServices.Marshal.PtrToStructure(intPtr, dbHTR.GetType()), Sys_config_database_t)
            System.Runtime.InteropServices.Marshal.FreeHGlobal(intPtr)

        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try

        Return dbHTR
    End Function

    ''' <summary>
    ''' Members take the implicit values 0 to 4. MAX is 5, the count of the real modes. Stored in
    ''' the one-byte htr_mode field.
    ''' </summary>
    Public Enum App_main_mode_t As Byte
        APP_MAIN_MODE_CONFIG
        APP_MAIN_MODE_INSTALL
        APP_MAIN_MODE_MEASURE
        APP_MAIN_MODE_DEMO_SAW
        APP_MAIN_MODE_DEMO_PDD
        APP_MAIN_MODE_MAX
    End Enum
    ''' <summary>
    ''' With Pack 1 the fields lie back to back, 1 + 4 + 4 = 9 bytes. The 19 entries in
    ''' analog_in_config fill 171 bytes, from offset 3799 to 3970.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, Pack:=1), Serializable> Public Structure Drv_analog_in_config_t
        Dim mode As Drv_analog_in_mode_t
        Dim val_at_4_ma_f As Single
        Dim val_at_20_ma_f As Single
    End Structure
    Public Enum Drv_analog_in_mode_t As Byte
        DRV_ANALOG_IN_MODE_NOT_CONFIGURED
        DRV_ANALOG_IN_MODE_4_20_MA
        DRV_ANALOG_IN_MODE_SENSOR_ARFT_R_IS_TEMP
        DRV_ANALOG_IN_MODE_SENSOR_ARFT_R_IS_HUM
        DRV_ANALOG_IN_MODE_SENSOR_BHT_TEMP
        DRV_ANALOG_IN_MODE_SENSOR_BHT_HUM
        DRV_ANALOG_IN_MODE_SENSOR_CUSTOM
        DRV_ANALOG_IN_MODE_MAX
    End Enum
    Public Enum Drv_analog_out_activity_t As Byte
        DRV_ANALOG_OUT_ACTIVITY_DISABLED
        DRV_ANALOG_OUT_ACTIVITY_ENABLED
        DRV_ANALOG_OUT_ACTIVITY_MAX
    End Enum
    ''' <summary>
    ''' mode_param_a covers bytes 2 to 3 and current_state starts at 6, so bytes 4 and 5 belong to
    ''' no field and the size is 7. The 19 entries in analog_out_config span 133 bytes, from 3665 to
    ''' 3798.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1), Serializable> Public Structure Drv_analog_out_config_t
        <Runtime.InteropServices.FieldOffset(0)> Dim mode As Drv_analog_out_mode_t
        <Runtime.InteropServices.FieldOffset(1)> Dim activity As Drv_analog_out_activity_t
        <Runtime.InteropServices.FieldOffset(2)> Dim mode_param_a As UInt16
        <Runtime.InteropServices.FieldOffset(6)> Dim current_state As Drv_analog_out_current_t
    End Structure
    Public Enum Drv_analog_out_current_t As Byte
        DRV_ANALOG_OUT_CURRENT_ENABLE
        DRV_ANALOG_OUT_CURRENT_DISABLE
        DRV_ANALOG_OUT_CURRENT_MAX
    End Enum
    Public Enum Drv_analog_out_mode_t As Byte
        DRV_ANALOG_OUT_MODE_NOT_CONFIGURED
        DRV_ANALOG_OUT_MODE_MEASURE_IMAGE
        DRV_ANALOG_OUT_MODE_MEASURE_IMAGE_HOTTEST
        DRV_ANALOG_OUT_MODE_MEASURE_IMAGE_COOLEST
        DRV_ANALOG_OUT_MODE_STATIC_LEVEL
        DRV_ANALOG_OUT_MODE_RANDOM_LEVEL
        DRV_ANALOG_OUT_MODE_ALARM
        DRV_ANALOG_OUT_MODE_MAX
    End Enum
    Public Enum Drv_rf_path_top_ant_pair_t As Byte
        DRV_RF_PATH_TOP_ANT_PAIR_1
        DRV_RF_PATH_TOP_ANT_PAIR_2
        DRV_RF_PATH_TOP_ANT_PAIR_3
        DRV_RF_PATH_TOP_ANT_PAIR_MAX
    End Enum
    Public Enum Svc_ethernet_addr_mode_t As Byte
        SVC_ETHERNET_ADDR_MODE_DHCP
        SVC_ETHERNET_ADDR_MODE_STATIC
        SVC_ETHERNET_ADDR_MODE_MAX
    End Enum
    ''' <summary>
    ''' The offsets are contiguous, 1 + 1 + 4 + 4 + 4, for 14 bytes in all. Used twice in each group
    ''' at offsets 33 and 47.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1), Serializable> Public Structure Svc_group_alarm_config_t
        <Runtime.InteropServices.FieldOffset(0)> Dim is_enabled As Byte
        <Runtime.InteropServices.FieldOffset(1)> Dim relay_enabled As Byte
        <Runtime.InteropServices.FieldOffset(2)> Dim warning_lvl_f As Single
        <Runtime.InteropServices.FieldOffset(6)> Dim alert_lvl_f As Single
        <Runtime.InteropServices.FieldOffset(10)> Dim duration_minutes As UInt32
    End Structure
    ''' <summary>
    ''' Sequential with Pack 1, so fields sit in declaration order with no padding, and the
    ''' FieldOffset values match that packing. The layout is a 30-byte name, three one-byte enums at
    ''' 30 to 32, and two 14-byte alarms, 61 bytes in all. That 61 is the stride between the
    ''' group_config offsets in Sys_config_database_t.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, Pack:=1), Serializable> Public Structure Svc_group_config_t
        ''' <summary>
        ''' No CharSet is given, so the default Ansi marshaling makes the 30 characters take 30
        ''' bytes.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(0)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=30)> Dim user_name As String
        <Runtime.InteropServices.FieldOffset(30)> Dim mode As Svc_group_mode_t
        <Runtime.InteropServices.FieldOffset(31)> Dim type As Svc_group_type_t
        <Runtime.InteropServices.FieldOffset(32)> Dim antenna_pair As Drv_rf_path_top_ant_pair_t
        <Runtime.InteropServices.FieldOffset(33)> Dim alarm_deviation As Svc_group_alarm_config_t
        <Runtime.InteropServices.FieldOffset(47)> Dim alarm_overheat As Svc_group_alarm_config_t
    End Structure
    Public Enum Svc_group_mode_t As Byte
        SVC_GROUP_MODE_NOT_CONFIGURED
        SVC_GROUP_MODE_CONFIGURED
        SVC_GROUP_MODE_MAX
    End Enum
    Public Enum Svc_group_type_t As Byte
        SVC_GROUP_TYPE_CUSTOM
        SVC_GROUP_TYPE_MAIN_BUS
        SVC_GROUP_TYPE_CIRCUIT_BREAKER_UP
        SVC_GROUP_TYPE_CIRCUIT_BREAKER_DOWN
        SVC_GROUP_TYPE_CABLE_COMPARTMENT_UPPER_LANDING
        SVC_GROUP_TYPE_CABLE_COMPARTMENT_LOWER_LANDING
        SVC_GROUP_TYPE_MAX
    End Enum
    ''' <summary>
    ''' Same 14-byte shape as Svc_group_alarm_config_t, but the two flags are Booleans instead of
    ''' Bytes.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1), Serializable> Public Structure Svc_pdd_alarm_conf_t
        ''' <summary>
        ''' I1 makes each Boolean one byte. Default Boolean marshaling inside a structure takes four
        ''' bytes, which would push every later offset out of line.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(0)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.I1)> Dim is_enabled As Boolean
        <Runtime.InteropServices.FieldOffset(1)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.I1)> Dim relay_enabled As Boolean
        <Runtime.InteropServices.FieldOffset(2)> Dim warning_lvl_f As Single
        <Runtime.InteropServices.FieldOffset(6)> Dim alert_lvl_f As Single
        <Runtime.InteropServices.FieldOffset(10)> Dim duration_minutes As UInt32
    End Structure
    ''' <summary>
    ''' Explicit layout without Pack: offset covers bytes 4 to 5, bytes 6 and 7 are unused, and the
    ''' size is 16. The nine entries in pdd_calib_data fill 144 bytes, from 2316 to 2460.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit), Serializable> Public Structure Svc_pdd_cal_data_t
        <Runtime.InteropServices.FieldOffset(0)> Dim frequency_f As Single
        <Runtime.InteropServices.FieldOffset(4)> Dim offset As UInt16
        <Runtime.InteropServices.FieldOffset(8)> Dim base_level_f As Single
        <Runtime.InteropServices.FieldOffset(12)> Dim ref_level_f As Single
    End Structure
    ''' <summary>
    ''' Three one-byte fields come first, then two 14-byte alarms at 3 and 17, for 31 bytes. The
    ''' three entries in pdd_probe_ant_config span 93 bytes, from 2220 to 2313.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit, Pack:=1), Serializable> Public Structure Svc_pdd_probe_ant_conf_t
        <Runtime.InteropServices.FieldOffset(0)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.I1)> Dim is_configured As Boolean
        <Runtime.InteropServices.FieldOffset(1)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.I1)> Dim is_enabled As Boolean
        <Runtime.InteropServices.FieldOffset(2)> Dim ant_pair As Drv_rf_path_top_ant_pair_t
        <Runtime.InteropServices.FieldOffset(3)> Dim alarm_ratio As Svc_pdd_alarm_conf_t
        <Runtime.InteropServices.FieldOffset(17)> Dim alarm_eppc As Svc_pdd_alarm_conf_t
    End Structure
    Public Enum Svc_pdd_probe_mode_t As Byte
        SVC_PDD_PROBE_MODE_DISABLE
        SVC_PDD_PROBE_MODE_BHT_TEMP
        SVC_PDD_PROBE_MODE_BHT_HUM
        SVC_PDD_PROBE_MODE_MAX
    End Enum
    Public Enum Svc_pdd_service_t As Byte
        SVC_PDD_SERVICE_SLEEP
        SVC_PDD_SERVICE_SLEEP_FORCED
        SVC_PDD_SERVICE_RUN
        SVC_PDD_SERVICE_MAX
    End Enum
    Public Enum Svc_saw_algo_saw_service_t As Byte
        SVC_SAW_ALGO_SAW_SERVICE_SLEEP
        SVC_SAW_ALGO_SAW_SERVICE_SLEEP_FORCED
        SVC_SAW_ALGO_SAW_SERVICE_RUN
        SVC_SAW_ALGO_SAW_SERVICE_MAX
    End Enum
    Public Enum Svc_saw_data_activity_t As Byte
        SVC_SAW_DATA_ACTIVITY_DISABLED
        SVC_SAW_DATA_ACTIVITY_ENABLED
        SVC_SAW_DATA_ACTIVITY_MAX
    End Enum
    ''' <summary>
    ''' Four doubles make 32 bytes. In Svc_saw_data_config_t it sits at offset 6, which only works
    ''' because the outer structure uses Pack 1.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Explicit), Serializable> Public Structure Svc_saw_data_coef_t
        <Runtime.InteropServices.FieldOffset(0)> Dim f0_d As Double
        <Runtime.InteropServices.FieldOffset(8)> Dim f0_shifted_d As Double
        <Runtime.InteropServices.FieldOffset(16)> Dim c1_d As Double
        <Runtime.InteropServices.FieldOffset(24)> Dim c2_d As Double
    End Structure
    ''' <summary>
    ''' Sequential with Pack 1. product_id takes bytes 2 to 3, coef takes 32 bytes from 6, and the
    ''' strings take 30 and 31 bytes, giving 102 in total. The 18 entries in saw_config fill 1836
    ''' bytes, from 379 to 2215.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, Pack:=1), Serializable> Public Structure Svc_saw_data_config_t
        <Runtime.InteropServices.FieldOffset(0)> Dim mode As Svc_saw_data_mode_t
        <Runtime.InteropServices.FieldOffset(1)> Dim activity As Svc_saw_data_activity_t
        <Runtime.InteropServices.FieldOffset(2)> Dim product_id As Svc_saw_data_product_id_t
        <Runtime.InteropServices.FieldOffset(4)> Dim antenna_pair As Drv_rf_path_top_ant_pair_t
        <Runtime.InteropServices.FieldOffset(5)> Dim phase As Byte
        ''' <summary>
        ''' FromBytes always yields a one-element array here. For GetBytes, the array must be
        ''' Nothing or hold at least one element.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(6)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1)> Dim coef() As Svc_saw_data_coef_t
        <Runtime.InteropServices.FieldOffset(38)> Dim resonator_count As Byte
        ''' <summary>
        ''' unique_serial_id is 30 bytes while user_name_s is 31, so the two names are not
        ''' interchangeable byte for byte.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(39)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=30)> Dim unique_serial_id As String
        <Runtime.InteropServices.FieldOffset(69)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=31)> Dim user_name_s As String
        <Runtime.InteropServices.FieldOffset(100)> Dim group_idx As Byte
        <Runtime.InteropServices.FieldOffset(101)> Dim is_commissionned As Byte
    End Structure
    Public Enum Svc_saw_data_mode_t As Byte
        SVC_SAW_DATA_MODE_NOT_CONFIGURED
        SVC_SAW_DATA_MODE_CONFIGURED
        SVC_SAW_DATA_MODE_MAX
    End Enum
    ''' <summary>
    ''' Stored as two bytes. Its values are not contiguous, so a raw value read by FromBytes may
    ''' match no named member.
    ''' </summary>
    Public Enum Svc_saw_data_product_id_t As UInt16
        SVC_SAW_DATA_PRODUCT_ID_UNDEFINED = 0
        SVC_SAW_DATA_PRODUCT_ID_GENERIC_TEMPERATURE = 1
        SVC_SAW_DATA_PRODUCT_ID_GENERIC_FREQ_RAW = 16
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0101 = 257
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0102 = 258
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0103 = 259
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0104 = 260
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0105 = 261
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0106 = 262
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0107 = 263
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0108 = 264
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0109 = 265
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0110 = 266
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0111 = 267
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0112 = 268
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0113 = 269
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0114 = 270
        SVC_SAW_DATA_PRODUCT_ID_TSAEV0115 = 271
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1101 = 4353
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1102 = 4354
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1103 = 4355
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1104 = 4356
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1105 = 4357
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1106 = 4358
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1107 = 4359
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1108 = 4360
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1109 = 4361
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1110 = 4362
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1111 = 4363
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1112 = 4364
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1113 = 4365
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1114 = 4366
        SVC_SAW_DATA_PRODUCT_ID_TSAEV1115 = 4367
    End Enum
    Public Enum Svc_saw_data_resonator_state_t As Byte
        SVC_SAW_DATA_RESONATOR_STATE_NOT_FOUND
        SVC_SAW_DATA_RESONATOR_STATE_FOUND
        SVC_SAW_DATA_RESONATOR_STATE_NOT_FOUND_TOO_CLOSE
        SVC_SAW_DATA_RESONATOR_STATE_NOT_FOUND_TOO_MANY_FREQUENCIES
        SVC_SAW_DATA_RESONATOR_STATE_MAX
    End Enum
    ''' <summary>
    ''' Sequential with Pack 1. Each FieldOffset equals the running total of the sizes before it;
    ''' for example, sensor_average_time sits at 378 = 12 + 6 × 61. Inserting or resizing a field
    ''' shifts every later byte and changes the 4001-byte image size that GetBytes returns and
    ''' FromBytes expects.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, Pack:=1), Serializable> Public Structure Sys_config_database_t
        <Runtime.InteropServices.FieldOffset(0)> Dim virginity_key As UInt32
        <Runtime.InteropServices.FieldOffset(4)> Dim rs485_network_address As UInt16
        <Runtime.InteropServices.FieldOffset(6)> Dim rs485_baudrate_code As Byte
        <Runtime.InteropServices.FieldOffset(7)> Dim rs485_parity As Byte
        <Runtime.InteropServices.FieldOffset(8)> Dim rs485_stop_bits As Byte
        <Runtime.InteropServices.FieldOffset(9)> Dim console_active As Byte
        <Runtime.InteropServices.FieldOffset(10)> Dim saw_service As Svc_saw_algo_saw_service_t
        <Runtime.InteropServices.FieldOffset(11)> Dim pdd_service As Svc_pdd_service_t
        ''' <summary>
        ''' The six groups are spaced 61 bytes apart: 12, 73, 134, 195, 256, 317.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(12)> Dim group_config1 As Svc_group_config_t
        <Runtime.InteropServices.FieldOffset(73)> Dim group_config2 As Svc_group_config_t
        <Runtime.InteropServices.FieldOffset(134)> Dim group_config3 As Svc_group_config_t
        <Runtime.InteropServices.FieldOffset(195)> Dim group_config4 As Svc_group_config_t
        <Runtime.InteropServices.FieldOffset(256)> Dim group_config5 As Svc_group_config_t
        <Runtime.InteropServices.FieldOffset(317)> Dim group_config6 As Svc_group_config_t
        <Runtime.InteropServices.FieldOffset(378)> Dim sensor_average_time As Byte
        ''' <summary>
        ''' 18 entries × 102 bytes = 1836 bytes, ending at 2215.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(379)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=18)> Dim saw_config() As Svc_saw_data_config_t
        <Runtime.InteropServices.FieldOffset(2215)> Dim pdd_mains_freq_f As Single
        ''' <summary>
        ''' One byte because of I1, so the probe array starts right after it at 2220.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(2219)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.I1)> Dim pdd_is_freq_filter_enabled As Boolean
        <Runtime.InteropServices.FieldOffset(2220)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=3)> Dim pdd_probe_ant_config() As Svc_pdd_probe_ant_conf_t
        ''' <summary>
        ''' Three raw bytes, one for each entry of pdd_probe_ant_config.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(2313)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=3)> Dim pdd_install_status_mask() As Byte
        <Runtime.InteropServices.FieldOffset(2316)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=9)> Dim pdd_calib_data() As Svc_pdd_cal_data_t
        <Runtime.InteropServices.FieldOffset(2460)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=30)> Dim tranceiver_name As String
        ''' <summary>
        ''' 570 = 19 × 30, which matches the 19 analog_in_config entries and the 30-byte name width
        ''' used elsewhere. The field is kept as raw bytes, so no text conversion happens when it is
        ''' marshaled.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(2490)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=570)> Dim analog_in_user_name() As Byte
        <Runtime.InteropServices.FieldOffset(3060)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=570)> Dim analog_out_user_name() As Byte
        <Runtime.InteropServices.FieldOffset(3630)> Dim ip_addr_mode As Svc_ethernet_addr_mode_t
        ''' <summary>
        ''' UInt32 fields at odd offsets, such as 3631, are possible only because of Pack 1.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(3631)> Dim ip_address As UInt32
        <Runtime.InteropServices.FieldOffset(3635)> Dim ip_network_mask As UInt32
        <Runtime.InteropServices.FieldOffset(3639)> Dim ip_gateaway As UInt32
        <Runtime.InteropServices.FieldOffset(3643)> Dim ip_update_mask As Byte
        ''' <summary>
        ''' The _next fields repeat the types and order of ip_addr_mode through ip_gateaway, 13
        ''' bytes in each set.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(3644)> Dim ip_addr_mode_next As Svc_ethernet_addr_mode_t
        <Runtime.InteropServices.FieldOffset(3645)> Dim ip_address_next As UInt32
        <Runtime.InteropServices.FieldOffset(3649)> Dim ip_network_mask_next As UInt32
        <Runtime.InteropServices.FieldOffset(3653)> Dim ip_gateaway_next As UInt32
        <Runtime.InteropServices.FieldOffset(3657)> Dim firefly_discover_port As UInt16
        <Runtime.InteropServices.FieldOffset(3659)> Dim firefly_publish_port As UInt16
        <Runtime.InteropServices.FieldOffset(3661)> Dim firefly_dialog_port As UInt16
        <Runtime.InteropServices.FieldOffset(3663)> Dim tcp_server_modbus_port As UInt16
        ''' <summary>
        ''' 19 entries × 7 bytes = 133, ending at 3798.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(3665)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=19)> Dim analog_out_config() As Drv_analog_out_config_t
        <Runtime.InteropServices.FieldOffset(3798)> Dim analog_in_average_time As Byte
        ''' <summary>
        ''' 19 entries × 9 bytes = 171, ending at 3970.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(3799)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=19)> Dim analog_in_config() As Drv_analog_in_config_t
        <Runtime.InteropServices.FieldOffset(3970)> Dim power_tx_max_f As Single
        <Runtime.InteropServices.FieldOffset(3974)> Dim pdd_an_in_2_probe_mode As Svc_pdd_probe_mode_t
        <Runtime.InteropServices.FieldOffset(3975)> Dim pdd_an_in_1_probe_mode As Svc_pdd_probe_mode_t
        <Runtime.InteropServices.FieldOffset(3976)> Dim date_time_format As Byte
        <Runtime.InteropServices.FieldOffset(3977)> Dim demo_mode As Byte
        ''' <summary>
        ''' 18 bytes, the same count as the saw_config entries.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(3978)> <System.Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=18)> Dim phase_commissioned() As Byte
        <Runtime.InteropServices.FieldOffset(3996)> Dim commissionning_saw_timestamp As UInt32
        ''' <summary>
        ''' The last field is one byte at 4000, so the whole image is 4001 bytes.
        ''' </summary>
        <Runtime.InteropServices.FieldOffset(4000)> Dim htr_mode As App_main_mode_t
    End Structure

End Class
