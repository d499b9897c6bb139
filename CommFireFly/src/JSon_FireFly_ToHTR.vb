Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports CommGeneric
Imports SAWSensor
Imports DbTable

''' ----------------------------------------------------------------------------------------------------
''' <summary>
''' Base class representing message sent to HTR (to be sent to HTR).
''' </summary>
''' <remarks>
''' </remarks>
''' ----------------------------------------------------------------------------------------------------
<Serializable()>
Public Class MsgGUIToHTR__READ
   Inherits MsgGUIToHTR

   ''' <summary>
   ''' Tag used until a non-null READ payload is assigned.
   ''' </summary>
   Public Const READ_MAIN_TAG As String = "READ"
   ''' <summary>
   ''' Object containing data to read.
   ''' </summary>
   ''' <remarks></remarks>
   Protected objRead As JSonBase = Nothing
   ''' <summary>
   ''' String indicating the main tag of the message to send.
   ''' </summary>
   ''' <remarks></remarks>
   Protected strMainTag As String = READ_MAIN_TAG

   <ScriptIgnore()>
   <Description("Get the type of result to this message who contains data.")>
   Public Overrides ReadOnly Property DataResultType() As Type
      Get
         ' Type reported for a result that carries data for this request.
         Return GetType(MsgHTRToGUI__ResultREAD)
      End Get
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of strings representing things that the HTR have to read.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of strings representing things that the HTR have to read.")>
   Public Property READ() As JSonBase
      Get
         ' Returns the stored object itself, so edits to it show up whenever Msg is built by
         ' serialization.
         Return objRead
      End Get
      Set(value As JSonBase)
         objRead = value
         If objRead IsNot Nothing Then
            ' The tag is copied when the payload is assigned, so a later change to the payload's
            ' own MainTag is not seen. Assigning Nothing clears the payload but leaves MainTag as
            ' it was.
            strMainTag = objRead.MainTag
         End If
      End Set
   End Property

   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' After READ is set, this returns the payload's tag instead of READ, and IsDataResult
         ' searches replies for that tag. The JSON key stays READ because it comes from the
         ' property name.
         Return strMainTag
      End Get
   End Property

End Class

''' <summary>
''' Object representing a message of type SET_AN_IN sent to HTR.
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_AN_IN
   Inherits MsgGUIToHTR

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_AN_IN_MAIN_TAG As String = "SET_AN_IN"

   ''' ******************************************************************************************
   ''' <summary>
   ''' List of commands to execute.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected lstAnalIn As New List(Of SetAnalogIn)

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of analog inputs.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of analog inputs.")>
   Public Property SET_AN_IN() As SetAnalogIn()
      Get
         ' ToArray hands out a new array, so writing into it does not change the message; the
         ' elements themselves are shared.
         Return lstAnalIn.ToArray
      End Get
      Set(value As SetAnalogIn())
         ' The setter replaces the content instead of appending. Nothing leaves an empty list, so
         ' the getter never returns Nothing and the JSON holds an empty array.
         lstAnalIn.Clear()
         If value IsNot Nothing Then
            lstAnalIn.AddRange(value)
         End If
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' The JSON key comes from the public property name, not from MainTag, which is
         ' ScriptIgnore'd. Both read SET_AN_IN and have to stay equal for IsDataResult to pair
         ' replies with this request.
         Return SET_AN_IN_MAIN_TAG
      End Get
   End Property

End Class

''' <summary>
''' Object representing a message of type SET_AN_OUT sent to HTR.
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_AN_OUT
   Inherits MsgGUIToHTR

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_AN_OUT_MAIN_TAG As String = "SET_AN_OUT"

   ''' ******************************************************************************************
   ''' <summary>
   ''' List of commands to execute.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected lstAnalOut As New List(Of SetAnalogOut)

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of analog outputs.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of analog outputs.")>
   Public Property SET_AN_OUT() As SetAnalogOut()
      Get
         ' New array on each read, as for SET_AN_IN.
         Return lstAnalOut.ToArray
      End Get
      Set(value As SetAnalogOut())
         ' Replaces the content; Nothing gives an empty array.
         lstAnalOut.Clear()
         If value IsNot Nothing Then
            lstAnalOut.AddRange(value)
         End If
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_AN_OUT property name, which is the JSON key.
         Return SET_AN_OUT_MAIN_TAG
      End Get
   End Property

End Class

''' <summary>
''' Object representing a message of type SET_COMMISSIONING_PDD sent to HTR.
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_COMMISSIONING_PDD
   Inherits MsgGUIToHTR

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const COMMIT_PDD_MAIN_TAG As String = "SET_COMMISSIONING_PDD"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of PDD identifiers to commission.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Property SET_COMMISSIONING_PDD() As ReadID() = New ReadID() {}

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag for this command.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_COMMISSIONING_PDD property name used as the JSON key. Unlike the
         ' list-backed messages, that property is a plain auto-property, so an assigned Nothing is
         ' kept and written as null.
         Return COMMIT_PDD_MAIN_TAG
      End Get
   End Property

End Class

''' <summary>
''' Object representing a message of type SET_COMMISSIONING_SAW sent to HTR.
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_COMMISSIONING_SAW
   Inherits MsgGUIToHTR

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const COMMIT_SAW_MAIN_TAG As String = "SET_COMMISSIONING_SAW"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of objects indicating which sensors should be commissioned and on which
   ''' phase.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of objects indicating which sensors should be commissioned and on which phase.")>
   Public Property SET_COMMISSIONING_SAW() As JSonCommissioningSAW() = New JSonCommissioningSAW() {}

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag for this command.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_COMMISSIONING_SAW property name. That array is a plain
         ' auto-property, so an assigned Nothing is kept and serialized as null.
         Return COMMIT_SAW_MAIN_TAG
      End Get
   End Property

End Class

''' <summary>
''' Object representing a message of type SET sent to HTR.
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET
   Inherits MsgGUIToHTR

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_MAIN_TAG As String = "SET"

   ''' ******************************************************************************************
   ''' <summary>
   ''' List of commands to execute.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected lstHtrSet As New List(Of JSonBase)

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of [Set] commands to send to HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of [Set] commands to send to HTR.")>
   Public Property [SET]() As JSonBase()
      Get
         ' Snapshot only; SetCommands is the way to add commands in place.
         Return lstHtrSet.ToArray
      End Get
      Set(value As JSonBase())
         ' Clears and refills the same list object, so a reference obtained earlier from
         ' SetCommands sees the new content. Nothing leaves the list empty.
         lstHtrSet.Clear()
         If value IsNot Nothing Then
            lstHtrSet.AddRange(value)
         End If
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the list of [Set] commands to send to HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the list of [Set] commands to send to HTR.")>
   Public ReadOnly Property SetCommands() As List(Of JSonBase)
      Get
         ' Returns the live list, not a copy, so commands added here go into Msg the next time it
         ' is serialized. ScriptIgnore keeps them from being written a second time under a
         ' SetCommands key.
         Return lstHtrSet
      End Get
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag of the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the [SET] property name, which is the JSON key.
         Return SET_MAIN_TAG
      End Get
   End Property

End Class

''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

''' <summary>
''' Class containing generic functions to set firmware files in HTR. 
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public MustInherit Class MsgGUIToHTR__SET_FW
   Inherits MsgGUIToHTR

   ''' <summary>
   ''' List of blocks to send.
   ''' </summary>
   ''' <remarks></remarks>
   <ScriptIgnore()>
   <Description("Get or set array of blocks to send.")>
   Public Property Blocks As JSonDataBlock() = New JSonDataBlock() {}
End Class

''' <summary>
''' Class defining a message of type SET_FW_MAIN. 
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_FW_MAIN
   Inherits MsgGUIToHTR__SET_FW

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_FW_MAIN_TAG As String = "SET_FW_MAIN"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set array of blocks to send.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set array of blocks to send.")>
   Public Property SET_FW_MAIN() As JSonDataBlock()
      Get
         ' All block messages share Blocks. Blocks is ScriptIgnore'd, so the data is written once,
         ' under this key.
         Return Blocks
      End Get
      Set(ByVal value As JSonDataBlock())
         ' Stored as given; Nothing is not replaced by an empty array and serializes as null.
         Blocks = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_FW_MAIN property name.
         Return SET_FW_MAIN_TAG
      End Get
   End Property

End Class

''' <summary>
''' Class defining a message of type SET_FW_PDD. 
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_FW_PDD
   Inherits MsgGUIToHTR__SET_FW

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_FW_PDD_TAG As String = "SET_FW_PDD"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set array of blocks to send.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set array of blocks to send.")>
   Public Property SET_FW_PDD() As JSonDataBlock()
      Get
         ' Same shared Blocks field, written under SET_FW_PDD.
         Return Blocks
      End Get
      Set(ByVal value As JSonDataBlock())
         ' Nothing is stored as given and serializes as null.
         Blocks = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_FW_PDD property name.
         Return SET_FW_PDD_TAG
      End Get
   End Property

End Class

''' <summary>
''' Class defining a message of type SET_DATABASE. 
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_DATABASE
   Inherits MsgGUIToHTR__SET_FW

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_DB_MAIN_TAG As String = "SET_DATABASE"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set array of blocks to send.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set array of blocks to send.")>
   Public Property SET_DATABASE() As JSonDataBlock()
      Get
         ' Shares the Blocks payload with the firmware messages and is written under SET_DATABASE.
         Return Blocks
      End Get
      Set(ByVal value As JSonDataBlock())
         ' Nothing is stored as given and serializes as null.
         Blocks = value
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag for this command.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_DATABASE property name.
         Return SET_DB_MAIN_TAG
      End Get
   End Property

End Class

''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

''' <summary>
''' Object representing a message of type SET_GROUP to HTR.
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_GROUP
   Inherits MsgGUIToHTR

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_GROUP_MAIN_TAG As String = "SET_GROUP"

   ''' ******************************************************************************************
   ''' <summary>
   ''' List of groups to push.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected lstSetGroup As New List(Of SAWSensor.SAWSensorsGroup)

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of SAW group settings.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of SAW group settings.")>
   Public Property SET_GROUP() As SAWSensorsGroup() = New SAWSensorsGroup() {}

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag of the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_GROUP property name. That array is a plain auto-property, so an
         ' assigned Nothing is serialized as null.
         Return SET_GROUP_MAIN_TAG
      End Get
   End Property

End Class

''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

''' <summary>
''' Object representing a message of type SET_PDD_PROBE sent to HTR.
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_PDD_PROBE
   Inherits MsgGUIToHTR

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_PDD_MAIN_TAG As String = "SET_PDD_PROBE"

   ''' ******************************************************************************************
   ''' <summary>
   ''' List of PDD to set.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected lstPDD As New List(Of JSonPDDProbe)

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of Partial Discharge settings.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of Partial Discharge settings.")>
   Public Property SET_PDD_PROBE() As JSonPDDProbe()
      Get
         ' New array on each read; the elements are shared.
         Return lstPDD.ToArray
      End Get
      Set(value As JSonPDDProbe())
         ' Replaces the content; Nothing leaves an empty list.
         lstPDD.Clear()
         If value IsNot Nothing Then
            lstPDD.AddRange(value)
         End If
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag of the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_PDD_PROBE property name.
         Return SET_PDD_MAIN_TAG
      End Get
   End Property

End Class

''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

''' <summary>
''' Object representing a message of type SET_SAW sent to HTR.
''' </summary>
''' <remarks></remarks>
<Serializable()>
Public Class MsgGUIToHTR__SET_SAW
   Inherits MsgGUIToHTR

   ''' ******************************************************************************************
   ''' <summary>
   ''' Main tag for this command.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const SET_SAW_MAIN_TAG As String = "SET_SAW"

   ''' ******************************************************************************************
   ''' <summary>
   ''' List of commands to execute.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Protected lstSetSaw As New List(Of SetSAW)

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get or set an array of SAW settings.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <Description("Get or set an array of SAW settings.")>
   Public Property SET_SAW() As SetSAW()
      Get
         ' New array on each read; the elements are shared.
         Return lstSetSaw.ToArray
      End Get
      Set(value As SetSAW())
         ' Replaces the content; Nothing leaves an empty list.
         lstSetSaw.Clear()
         If value IsNot Nothing Then
            lstSetSaw.AddRange(value)
         End If
      End Set
   End Property

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag of the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend Overrides ReadOnly Property MainTag() As String
      Get
         ' Must match the SET_SAW property name.
         Return SET_SAW_MAIN_TAG
      End Get
   End Property

End Class
