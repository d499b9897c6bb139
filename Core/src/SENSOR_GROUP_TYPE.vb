''' <summary>
''' Group type marks of the DataSet's GROUP rows. HGH_2 is also how many groups one antenna pair
''' can hold.
''' </summary>
Public Enum SENSOR_GROUP_TYPE As Byte
    NONE = 0
    HGH_2 = 2
End Enum
