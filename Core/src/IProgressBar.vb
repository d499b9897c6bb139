''' <summary>
''' Exposes a Byte percentage, the type Tools.PercentByte returns.
''' </summary>
Public Interface IProgressBar
    Property PercentValue As Byte
End Interface
