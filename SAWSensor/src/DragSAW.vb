''' <summary>
''' Drag-and-drop payload carrying an available SAW sensor to a group.
''' </summary>
Public Class DragSAW

    ''' <summary>
    ''' Get or set the row of the dragged sensor.
    ''' </summary>
    <System.ComponentModel.Description("Get or set the row of the dragged sensor.")>
    Public Property SAWSensorRow As DB_GUI_SWG.DS_GUI_SWG.SAW_SENSORRow = Nothing

    ''' <summary>
    ''' Get or set the handler the drop target calls once the sensor is placed, with the placed
    ''' SAWSensor as sender.
    ''' </summary>
    <System.ComponentModel.Description("Get or set the handler the drop target calls once the sensor is placed.")>
    Public Property CallbackDrag As EventHandler = Nothing

End Class
