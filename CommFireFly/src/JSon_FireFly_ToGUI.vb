Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports CommGeneric
Imports Core
Imports SAWSensor
Imports DbTable

'''****************************************************************************
''' ---------------------------------------------------------------------------
''' <summary>
''' Message de publication recu par un PC (GUI) en provenance du HTR.
''' </summary>
''' 
''' <remarks>
''' </remarks>
''' ---------------------------------------------------------------------------
<Serializable()> _
Public Class MsgHTRToGUI__Pub
   Inherits MsgPub

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain measurement publish by HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
#Disable Warning BC42105 ' La fonction ne produit pas toujours une valeur
#Disable Warning BC42106 ' La fonction ne produit pas toujours une valeur
   ''' <summary>
   ''' Backs both PUB_MEAS_SAW and PUB_MEASUREMENT.
   ''' </summary>
   Protected objMeasurement As PubSAWMeasure = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain state in string form.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected strState As String = String.Empty

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain state in object form.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objState As PubState = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain sensor diagnostic values.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objSensorDiagnostic As SAWDiagnosticValues = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain f0 shifted value.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objf0Shifted As Pubf0Shifted = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain generic value published by HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objValue As PubValue = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain sensor debug data.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objDataGraph As PubAlgoDebug = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain PDD measurement.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objPDDmeasure As PubPDDMeasure = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain PDD install.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objPDDInstall As PubPDDInstall = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain HTR algo mode.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objAlgoMode As SetAlgoMode = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain the current Saw in pub.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objCurrentSAW As ReadID = Nothing

   ''' <summary>
   ''' Environmental probe measurement, set through PUB_MEAS_ENV.
   ''' </summary>
   Protected objMeasEnv As PubMeasEnv = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain the publication of the group alarm.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objGroupAlarm As PubGroupAlarm = Nothing

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain the publication of the PDD alarms.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected objPDDAlarm As PubPDDAlarm = Nothing
#Enable Warning BC42106 ' La fonction ne produit pas toujours une valeur
#Enable Warning BC42105 ' La fonction ne produit pas toujours une valeur

   ''' ******************************************************************************************
   ''' <summary>
   ''' Contain the type of data contained in this message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected enmTypePub As TypePubHTR = TypePubHTR.PUB_STATE

   ''' <summary>
   ''' Traces only measurement, state and sensor diagnostic publications, and only when their
   ''' payload is present; other types write nothing.
   ''' </summary>
   Public Overrides Sub TracePub()
      Select Case enmTypePub
         Case TypePubHTR.PUB_MEAS_SAW
            If objMeasurement IsNot Nothing Then
               ErrorManager.TraceAction("Received: PUB_MEASUREMENT" & vbCrLf &
                                        objMeasurement.FrameLog)
            End If
         Case TypePubHTR.PUB_STATE
            If Not String.IsNullOrEmpty(strState) Then
               ErrorManager.TraceAction("Received: PUB_STATE" & vbCrLf &
                                        strState)
            End If
         Case TypePubHTR.PUB_ALGO_SENSOR_DIAGNOSTIC
            If objSensorDiagnostic IsNot Nothing Then
               ErrorManager.TraceAction("Received: PUB_ALGO_SENSOR_DIAGNOSTIC" & vbCrLf &
                                        objSensorDiagnostic.ToString)
            End If
         Case TypePubHTR.PUB_VALUE


         Case TypePubHTR.PUB_ALGO_DEBUG


      End Select
   End Sub

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the SAW measurement sent by the HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the SAW measurement sent by the HTR.")>
   Public Property PUB_MEAS_SAW() As PubSAWMeasure
      Get
         Return objMeasurement
      End Get
      Set(ByVal value As PubSAWMeasure)
         ' Each payload setter overwrites enmTypePub, so whichever setter runs last decides
         ' PubType. A message with two publication keys reports the later one.
         enmTypePub = TypePubHTR.PUB_MEAS_SAW
         objMeasurement = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the SAW measurement sent by the HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the SAW measurement sent by the HTR.")>
   Public Property PUB_MEASUREMENT() As PubSAWMeasure
      Get
         Return objMeasurement
      End Get
      Set(ByVal value As PubSAWMeasure)
         ' Second key for the same payload. It also sets the type to PUB_MEAS_SAW, so PubType
         ' never reports a separate measurement type.
         enmTypePub = TypePubHTR.PUB_MEAS_SAW
         objMeasurement = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the sensor state sent by the HTR in string form.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the sensor state sent by the HTR in string form.")>
   Public Property Pub_State() As String
      Get
         Return strState
      End Get
      Set(ByVal value As String)
         ' objState is replaced before the blank test, so State is never Nothing after any
         ' assignment.
         objState = New PubState
         ' A blank or whitespace state leaves strState empty and keeps whatever type was already
         ' set. With the default PUB_STATE, Valid then reports False, because strState is also
         ' checked.
         If String.IsNullOrWhiteSpace(value) Then
            strState = String.Empty
         Else
            strState = value
            enmTypePub = TypePubHTR.PUB_STATE
            ' Runs after strState is set, so State is built from the same text that Pub_State
            ' returns.
            objState.InitStringTab(strState, "/")
         End If
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the sensor diagnostic values.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the sensor diagnostic values.")>
   Public Property PUB_ALGO_SENSOR_DIAGNOSTIC() As SAWDiagnosticValues
      Get
         Return objSensorDiagnostic
      End Get
      Set(ByVal value As SAWDiagnosticValues)
         ' The type is set even when value is Nothing, and Valid then reports False; the other
         ' payload setters behave the same way.
         enmTypePub = TypePubHTR.PUB_ALGO_SENSOR_DIAGNOSTIC
         objSensorDiagnostic = value
         If objSensorDiagnostic IsNot Nothing Then
            ' dteArrival is copied when the setter runs, so a later change to dteArrival does not
            ' reach the diagnostic.
            objSensorDiagnostic.DateArrival = dteArrival
         End If
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the sensor f0 shifted.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the sensor f0 shifted.")>
   Public Property PUB_F0_SHIFTED() As Pubf0Shifted
      Get
         Return objf0Shifted
      End Get
      Set(value As Pubf0Shifted)
         enmTypePub = TypePubHTR.PUB_F0_SHIFTED
         objf0Shifted = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the object containing published value.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the object containing published value.")>
   Public Property PUB_VALUE() As PubValue
      Get
         Return objValue
      End Get
      Set(value As PubValue)
         enmTypePub = TypePubHTR.PUB_VALUE
         objValue = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the object containing data used to build graph.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the object containing data used to build graph.")>
   Public Property PUB_ALGO_DEBUG() As PubAlgoDebug
      Get
         Return objDataGraph
      End Get
      Set(valueAlgo As PubAlgoDebug)
         enmTypePub = TypePubHTR.PUB_ALGO_DEBUG
         objDataGraph = valueAlgo
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the object indication that HTR mopde has changed.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the object indication that HTR mopde has changed.")>
   Public Property PUB_HTR_MODE() As SetAlgoMode
      Get
         Return objAlgoMode
      End Get
      Set(mode As SetAlgoMode)
         enmTypePub = TypePubHTR.PUB_HTR_MODE
         objAlgoMode = mode
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the PDD measurement.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the PDD measurement.")>
   Public Property PUB_MEAS_PDD() As PubPDDMeasure
      Get
         Return objPDDmeasure
      End Get
      Set(value As PubPDDMeasure)
         enmTypePub = TypePubHTR.PUB_MEAS_PDD
         objPDDmeasure = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set PDD install publication.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set PDD install publication.")>
   Public Property PUB_INSTALL_PDD_PROGRESS() As PubPDDInstall
      Get
         Return objPDDInstall
      End Get
      Set(value As PubPDDInstall)
         enmTypePub = TypePubHTR.PUB_INSTALL_PDD_PROGRESS
         objPDDInstall = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set current SAW publication.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set current SAW publication.")>
   Public Property PUB_INSTALL_SAW_CURRENT() As ReadID
      Get
         Return objCurrentSAW
      End Get
      Set(value As ReadID)
         enmTypePub = TypePubHTR.PUB_INSTALL_SAW_CURRENT
         objCurrentSAW = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set the publication of environmental probe.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set the publication of environmental probe.")>
   Public Property PUB_MEAS_ENV() As PubMeasEnv
      Get
         Return objMeasEnv
      End Get
      Set(value As PubMeasEnv)
         objMeasEnv = value
         enmTypePub = TypePubHTR.PUB_MEAS_ENV
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set publication of group alarm.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set publication of group alarm.")>
   Public Property PUB_GROUP_ALARM() As PubGroupAlarm
      Get
         Return objGroupAlarm
      End Get
      Set(value As PubGroupAlarm)
         objGroupAlarm = value
         enmTypePub = TypePubHTR.PUB_GROUP_ALARM
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set publication of PDD alarm.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set publication of PDD alarm.")>
   Public Property PUB_PDD_ALARM() As PubPDDAlarm
      Get
         Return objPDDAlarm
      End Get
      Set(value As PubPDDAlarm)
         objPDDAlarm = value
         enmTypePub = TypePubHTR.PUB_PDD_ALARM
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the type of publication.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the type of publication.")>
   Public ReadOnly Property PubType() As TypePubHTR
      Get
         ' If no setter has run, this stays at the field default PUB_STATE, and Valid is False
         ' because objState is still Nothing.
         Return enmTypePub
      End Get
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the state in object form.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the state in object form.")>
   Public ReadOnly Property State() As PubState
      Get
         ' Nothing until Pub_State is assigned.
         Return objState
      End Get
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get a value indicating if pub is valid.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get a value indicating if pub is valid.")>
   Public Overrides ReadOnly Property Valid() As Boolean
      Get
         ' Validity looks only at the payload for the current PubType; payloads left behind by
         ' other setters are ignored.
         Select Case enmTypePub
            Case TypePubHTR.PUB_ALGO_SENSOR_DIAGNOSTIC
               ' A diagnostic with ID 0 counts as invalid even when it is present.
               Return objSensorDiagnostic IsNot Nothing AndAlso objSensorDiagnostic.ID <> 0

            Case TypePubHTR.PUB_MEAS_SAW
               Return objMeasurement IsNot Nothing

            Case TypePubHTR.PUB_MEAS_PDD
               Return objPDDmeasure IsNot Nothing

            Case TypePubHTR.PUB_STATE
               ' Checks both objState and strState, so a blank state text does not pass.
               Return objState IsNot Nothing AndAlso Not String.IsNullOrEmpty(strState)

            Case TypePubHTR.PUB_VALUE
               ' AndAlso stops at the first missing level. For example, a PUB_VALUE with HTR and
               ' ALGO but no INSTALL is invalid.
               Return objValue IsNot Nothing AndAlso
                      PUB_VALUE.HTR IsNot Nothing AndAlso
                      PUB_VALUE.HTR.ALGO IsNot Nothing AndAlso
                      PUB_VALUE.HTR.ALGO.INSTALL IsNot Nothing

            Case TypePubHTR.PUB_ALGO_DEBUG
               Return objDataGraph IsNot Nothing

            Case TypePubHTR.PUB_F0_SHIFTED
               Return objf0Shifted IsNot Nothing

            Case TypePubHTR.PUB_HTR_MODE
               Return objAlgoMode IsNot Nothing

            Case TypePubHTR.PUB_INSTALL_SAW_CURRENT
               Return objCurrentSAW IsNot Nothing

            Case TypePubHTR.PUB_INSTALL_PDD_PROGRESS
               Return objPDDInstall IsNot Nothing

            Case TypePubHTR.PUB_GROUP_ALARM
               Return objGroupAlarm IsNot Nothing

            Case TypePubHTR.PUB_PDD_ALARM
               Return objPDDAlarm IsNot Nothing

            Case TypePubHTR.PUB_MEAS_ENV
               Return objMeasEnv IsNot Nothing

            ' A type without a case here is never valid.
            Case Else
               Return False
         End Select
      End Get
   End Property

End Class

'''***************************************************************************************

''' ---------------------------------------------------------------------------
''' <summary>
''' A generic response for all JSon commands sent by a GUI.
''' </summary>
''' 
''' <remarks>
''' </remarks>
''' ---------------------------------------------------------------------------
<Serializable()> _
Public Class MsgHTRToGUI__Response
   Inherits MsgResponse

   ''' <summary>
   ''' Invalid is True only when this exact text is among the NACKed commands.
   ''' </summary>
   Public Const FIREFLY_INVALID_RESPONSE As String = "INVALID"

   ''' ******************************************************************************************
   ''' <summary>
   ''' List of acked commands.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected lstAckedCommands As New List(Of String)

   ''' ******************************************************************************************
   ''' <summary>
   ''' List of nacked commands.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected lstNackedCommands As New List(Of String)

   ''' ******************************************************************************************
   ''' <summary>
   ''' Tell if transmitted response is identical.
   ''' </summary>
   ''' <param name="msgRequest_"></param>
   ''' <param name="booRemoveWhenFound_"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   Public Overrides Function IsAckFor(msgRequest_ As MsgToSend,
                                      Optional booRemoveWhenFound_ As Boolean = True) As Boolean
      ' The list itself is passed, not a copy, so if the helper removes the matched tag, it is
      ' gone from Ack afterwards. booRemoveWhenFound_ defaults to True.
      Return FireFlyTools.PropertyInMsgToSend(lstAckedCommands, msgRequest_, booRemoveWhenFound_)
   End Function

   ''' ******************************************************************************************
   ''' <summary>
   ''' Tell if transmitted response is identical.
   ''' </summary>
   ''' <param name="msgRequest_"></param>
   ''' <param name="booRemoveWhenFound_"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   Public Overrides Function IsNackFor(msgRequest_ As MsgToSend,
                                       Optional booRemoveWhenFound_ As Boolean = True) As Boolean
      ' Same as IsAckFor, on the NACK list.
      Return FireFlyTools.PropertyInMsgToSend(lstNackedCommands, msgRequest_, booRemoveWhenFound_)
   End Function

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of string in which each string is a command who has been understood by the HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of string in which each string is a command who has been understood by the HTR.")>
   Public Property Ack() As String()
      Get
         ' ToArray gives a snapshot; writing into it does not change the list.
         Return lstAckedCommands.ToArray
      End Get
      Set(value As String())
         ' The setter appends instead of replacing, so assigning twice accumulates both arrays.
         ' Nothing makes AddRange throw ArgumentNullException.
         lstAckedCommands.AddRange(value)
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of string in which each string is a command who has not been understood by the HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of string in which each string is a command who has not been understood by the HTR.")>
   Public Property Nack() As String()
      Get
         Return lstNackedCommands.ToArray
      End Get
      Set(value As String())
         ' Appends like Ack, with the same exception on Nothing.
         lstNackedCommands.AddRange(value)
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the enumeration used to analyze the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the enumeration used to analyze the message.")>
   Protected Overrides ReadOnly Property EnumUsed() As Type
      Get
         Return GetType(HTRCommandResponse)
      End Get
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get a value indicating if the command sent was invalid.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get a value indicating if the command sent was invalid.")>
   Public Overrides ReadOnly Property Invalid() As Boolean
      Get
         ' String equality in List.Contains is ordinal and case-sensitive. For example, Nack =
         ' {"SET_SAW", "INVALID"} gives True, while "invalid" gives False.
         Return lstNackedCommands.Contains(FIREFLY_INVALID_RESPONSE)
      End Get
   End Property

End Class
