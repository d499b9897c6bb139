Namespace Global.SAWSensorBase

    ''' <summary>
    ''' What a SAW sensors group needs from the reader it belongs to. The reader's full
    ''' SAWSensor.ITransceiver (in the reader's own project) inherits this interface, so a reader
    ''' can be handed to a group without this part knowing the reader's types. It lives outside
    ''' the SAWSensor namespace so that the full interface can take the name SAWSensor.ITransceiver;
    ''' this project imports the namespace, so the group's files name it ITransceiver.
    ''' </summary>
    Public Interface ITransceiver

        ''' <summary>
        ''' Serial number of the reader's main board, which keys the reader's rows in the DataSet.
        ''' </summary>
        Property SNMain As Integer

    End Interface

End Namespace
