Imports SAWSensor
Imports System.ComponentModel
Imports CommFireFly

''' <summary>
''' Base for reader tasks; it records the start time and raises a result when the reader disconnects
''' or when the task outlives DelayMax.
''' </summary>
Public Class BaseHTRTask
	Implements Core.ISync, IHTRTask

	''' <summary>
	''' ObjFF is WithEvents, so taking the reader's communicator here is what wires up the
	''' disconnect handler below.
	''' </summary>
	Public Sub New(ByVal htr_ As Reader)
		ObjHTR = htr_
		ObjFF = htr_.FFCommunicator
	End Sub

#Region " Parameters Decalration "

	''' <summary>
	''' 10000 ms, so ten seconds unless a subclass overrides DelayMax.
	''' </summary>
	Public Const DEFAULT_DELAY_MAX As Integer = 10000

#End Region


#Region " Declaration -> Variables "

	Protected WithEvents ObjHTR As Reader = Nothing						'A reference to the HTR executing this task
	Protected WithEvents ObjFF As CommFireflY.FireFly						'A reference to the HTR Fly-fire communicator, used for sending any commands.
	Protected dteBegin As Date = Nothing								'Keep date (and time) at task startup
	Protected booDone As Boolean = False								'Keep the task status
	Protected booFinished As Boolean = False							'Keep always the last status (usefull to detect a Delete on Task)

#End Region

#Region " Declaration -> Events "
	Public Event EvtHTRTaskResult As HTRTaskResultEvt

	Protected Overridable Sub OnEvtHTRTaskResult(ByVal e As HTRTaskResultEvtArgs)
		RaiseEvent EvtHTRTaskResult(Me, e)
	End Sub

	Protected Overridable Sub OnEvtHTRTaskResult(ByVal enmResult_ As HTRTaskResult)
		OnEvtHTRTaskResult(CreateHTRTaskResultEvtArgs(enmResult_))
	End Sub
#End Region

#Region " Interface Implementation -> IHTRTask"
	Protected Overridable Function CreateHTRTaskResultEvtArgs(Optional ByVal enmResult_ As HTRTaskResult = HTRTaskResult.UNDEFINED) As HTRTaskResultEvtArgs
		Dim objResult As New HTRTaskResultEvtArgs
		objResult.Result = enmResult_
		Return objResult
	End Function
#End Region

	Public Overridable Sub Start() Implements IHTRTask.Start
		dteBegin = Date.Now
	End Sub
	''' <summary>
	''' Raised whatever the Done state, so a finished task still reports a disconnect.
	''' </summary>
	Protected Overridable Sub ObjFF_EvtDisconnected(ByVal advComm_ As CommGeneric.AdvancedComm, ByVal e As CommGeneric.CommEvtArgs) Handles ObjFF.EvtDisconnected
		OnEvtHTRTaskResult(HTRTaskResult.DISCONNECTED)
	End Sub
	Public Overridable Sub TimerTick() Implements Core.ISync.TimerTick
		' Nothing here sets booDone, so once Age passes DelayMax, TIMEOUT is raised on
		' every tick until Done turns true.
		Try
			'Check if the maximum time expired
			'Yes, change task, alert user
			If Not Done AndAlso Age > DelayMax Then OnEvtHTRTaskResult(HTRTaskResult.TIMEOUT)

		Catch ex As Exception
			Core.ErrorManager.ProcessError(ex)
		End Try
	End Sub
	Public Overridable Sub StopSync() Implements Core.ISync.StopSync
	End Sub

	Public ReadOnly Property Done() As Boolean
		Get
			Return booDone
		End Get
	End Property
	Public ReadOnly Property Finished() As Boolean
		Get
			Return booFinished
		End Get
	End Property

	<Description("Get the age, in milliseconds, of the task.")> _
	 Public ReadOnly Property Age() As Integer
		Get
			' Before Start, dteBegin is still Nothing, so the age reads 0 and the timeout cannot
			' fire.
			If dteBegin = Nothing Then Return 0
			' Int truncates, so 1500.7 ms gives 1500.
			Return (Int((Date.Now - dteBegin).TotalMilliseconds))
		End Get
	End Property
	<Description("Get the date of birth of the task.")> _
	 Public ReadOnly Property Birth() As Date
		Get
			Return dteBegin
		End Get
	End Property

	Public Overridable ReadOnly Property PercentProgress As Byte
		Get
			Return 0
		End Get
	End Property

	<Description("Get the maximum delay, in milliseconds, allowed to this HTR task.")> _
Public Overridable ReadOnly Property DelayMax() As Integer = DEFAULT_DELAY_MAX

End Class
