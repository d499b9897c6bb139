''' <summary>
''' Unit ordinals index Tools.MEMORY_UNITS; status values report Tools.GetBytesFromHexadecimalFile
''' outcomes.
''' </summary>
Public Enum FileSizeUnitName As Byte
    [BYTE]
    KILOBYTE
    MEGABYTE
    GIGABYTE
End Enum

Public Enum FunctionStatusOfGettingBytesFromHexadecimalFile As SByte
    ERROR_FILE_NAME = -1
    ERROR_UNDEFINED
    SUCCEED
End Enum
