''' <summary>
''' RF antenna pairs of the reader. A SAW sensor or a group is read through one pair.
''' </summary>
Public Class AntennaPair

    ''' <summary>
    ''' Antenna pair number as stored in the AntPair columns. Byte-based, so that a Byte value can
    ''' be tested with [Enum].IsDefined.
    ''' </summary>
    Public Enum AntennaPairID As Byte
        UNDEFINED = 0
        PAIR1 = 1
        PAIR2 = 2
        PAIR3 = 3
    End Enum

End Class
