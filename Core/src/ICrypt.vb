''' <summary>
''' Pairs a string Encode with a string Decode.
''' </summary>
Public Interface ICrypt

    Function Encode(toEncode_ As String) As String
    Function Decode(toDecode_ As String) As String

End Interface
