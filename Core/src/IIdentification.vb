''' <summary>
''' Exposes one byte-sized ID, limiting values to 0-255.
''' </summary>
Public Interface IIdentification
    Property ID As Byte
End Interface
