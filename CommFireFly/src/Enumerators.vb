''' <summary>
''' Defines Byte-backed enumerations: TypePubHTR with consecutive codes 0 to 14, HTRCommandResponse
''' (ACK 0, NACK 1), and HTRComandResult (DONE 0, FAIL 1), which MsgHTRToGUI__Result returns from
''' EnumUsed.
''' </summary>
Public Enum TypePubHTR As Byte
  PUB_MEAS_SAW = 0
  PUB_STATE = 1
  PUB_ALGO_SENSOR_DIAGNOSTIC = 2
  PUB_F0_SHIFTED = 3
  PUB_VALUE = 4
  PUB_ALGO_DEBUG = 5
  PUB_MEAS_PDD = 6
  PUB_INSTALL_PDD_PROGRESS = 7
  PUB_HTR_MODE = 8
  PUB_INSTALL_SAW_CURRENT = 9
  PUB_MEAS_ENV = 10
  PUB_GROUP_ALARM = 11
  PUB_PDD_ALARM = 12
  PUB_INSTALL_SAW = 13
  PUB_BATTERY_LEVEL = 14
End Enum

Public Enum HTRCommandResponse As Byte
  ACK = 0
  NACK = 1
End Enum
Public Enum HTRComandResult As Byte
  DONE = 0
  FAIL = 1
End Enum
