' Declares a Reader subclass whose constructor fixes the network interface to Ethernet through the
' base constructor, and publishes the sizes, limits and settings this reader type works with as
' public constants.
Imports SAWSensor
Imports System.IO.Ports
Imports CommFireFly
Imports System.Net.Sockets

Public Class HTR02
	Inherits Reader

#Region " Constants "
	Public Const DEFAULT_ETHERNET_SUBNET_MASK_ADDRESS As String = "255.255.255.0"
	Public Const SVC_SENSOR_COM_RF_SCAN_DATA_NB As UShort = 512
	''' <summary>
	''' Held at exactly one less than the scan data count of 512.
	''' </summary>
	Public Const SVC_SENSOR_COM_RF_SCAN_STEP_NB As UShort = 511
	Public Const SVC_SENSOR_COM_ADC_MAG_PTS_NB As Byte = 40
	Public Const SENSEBUS_PRODUCT_ID_DATA_COUNT As Byte = 2
	Public Const DEFAULT_CONDITION_DURATION As Byte = 5
	Public Const DEFAULT_SENSEBUS_ETHERNET_COMMUNICATION_PORT As Integer = 6560
	Public Const FIREFLY_MAX_DATA_LENGTH As Short = 4096
	Public Const ETHERNET_DISCOVER_COMMAND As String = "DISC"
	Public Const MAX_SECONDS_DIFFERENCE_BETWEEN_TRANSCEIVER_DATE_TIME_AND_UTC_DATE_TIME As Byte = 60
	Public Const BATTERY_REFERENCE As String = "CR1632"
	Public Const WAITING_TIME_BETWEEN_TWO_PDD_STATE_REQUESTS As UShort = 10000
	Public Const FIRMWARE_DIGITS_SEPARATOR = "."
#End Region

	Public Sub New()
		' Passes False as the first base argument and Ethernet as the interface.
		MyBase.New(False, NetworkInterface.ETHERNET)
	End Sub

End Class
