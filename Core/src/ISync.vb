''' <summary>
''' Requires two parameterless calls, TimerTick and StopSync, from implementers.
''' </summary>
Public Interface ISync

#Region "Methods"

    Sub TimerTick()
    Sub StopSync()

#End Region

End Interface
