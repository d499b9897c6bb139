' Hosts one panel per SAW sensor group and binds each panel to the reader's group with the same
' ID. InitHTR runs the base setup first, then enables the page and binds panels through
' InitHTRGroups only once the reader reports its SAW sensors loaded. Panels are found through the
' default property by a control name built from the prefix and the group ID. Reader events and
' control add/remove events refresh the group count display and reload every panel's antenna
' pairs.
Imports Core.ErrorManager
Imports Reader
Imports SAWSensor


Public Class SensorGroups
  Inherits BasePageForHTR

  Public Const SAW_GROUP_PREFIX As String = "SAWGroupPanel"

  ''' <summary>
  ''' Current panel set by SelectGroupPanel or CurrentGroupPanel; nothing in this class reads it
  ''' apart from the property getter.
  ''' </summary>
  Protected WithEvents CurGrpPnl As SensorGroup = Nothing

  Protected booLoaded As Boolean = False


  Public Sub New()

    ' This call is required by the designer.
    InitializeComponent()

  End Sub


  ''' <summary>Add a new SAW group panel.</summary>
  Protected Function AddPanelForGroup(group_ As SAWSensorsGroup) As Boolean
    Try
      Dim grpPnl_ As New SensorGroup
      grpPnl_.SAWGroup = group_
      grpPnl_.SetGroupContainer(Me)
      Return True
    Catch ex As Exception
      ProcessError(ex, "")
    End Try
    Return False
  End Function

  ''' <summary>Select the group panel and make it the current panel.</summary>
  ''' <param name="groupPnl_">the group panel to be selected.</param>
  Protected Friend Sub SelectGroupPanel(groupPnl_ As SensorGroup)
    CurGrpPnl = groupPnl_
  End Sub

  ''' <summary>this method is used to reload page with group changes</summary>
  Public Sub Restore()
    ' After the reader restores its state, InitHTR is run again so the panels are re-bound to its
    ' reloaded groups.
    If ObjHTR IsNot Nothing Then
      ObjHTR.Restore()
      InitHTR(ObjHTR)
    End If
  End Sub

  ''' <summary>Initialize group panels after HTR initialization.</summary>
  Protected Friend Overrides Function InitHTR(ByVal htr_ As HTR02) As Boolean
    ' initialize basics
    If Not MyBase.InitHTR(htr_) Then Return False
    ' initialize group specific items
    If ObjHTR IsNot Nothing AndAlso ObjHTR.SAWLoaded Then
      Enable()
      InitHTRGroups()
      Return True
    Else
      Disable()
      Return False
    End If
  End Function

  Protected Friend Sub Disable()
    Try
      Me.Enabled = False
    Catch ex As Exception
      ProcessError(ex, "")
    End Try
  End Sub

  Protected Friend Sub Enable()
    Try
      ' enable page
      Me.BackColor = Color.White
      Me.Enabled = True
      DisplayGroupCount()
    Catch ex As Exception
      ProcessError(ex, "")
    End Try
  End Sub

  ''' <summary>Load the antenna pairs of all group panels.</summary>
  Protected Overridable Sub LoadAntennaPairs()
    Try
      For Each ctlp_ As Control In Me.Controls
        ' Exact type equality, so a control whose type derives from SensorGroup is skipped; only
        ' direct children of this page are searched.
        If GetType(SensorGroup).Equals(ctlp_.GetType) Then
          Dim grpPnl_ As SensorGroup = DirectCast(ctlp_, SensorGroup)
          grpPnl_.LoadAntennaPairs()
        End If
      Next
    Catch ex As Exception
      ProcessError(ex, "")
    End Try
  End Sub


  <System.ComponentModel.Description("Get or set current group panel."),
   System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
  Public Property CurrentGroupPanel As SensorGroup
    Get
      Return CurGrpPnl
    End Get
    Set(value As SensorGroup)
      CurGrpPnl = value
    End Set
  End Property

  <System.ComponentModel.Description("Get the group panel at the specified index.")>
  Protected Default ReadOnly Property GroupPanel(idGroup As SAWSensorsGroup.SAWSensorsGroupID) As SensorGroup
    Get
      Try
        ' Nothing converts to the enum's zero value, so an ID of zero always yields no panel.
        If idGroup = Nothing Then Return Nothing
        ' The key is the prefix plus the ID's integer value, e.g. ID 3 looks up "SAWGroupPanel3";
        ' a control there of another type throws and ends in ProcessError.
        Return DirectCast(Me.Controls(SAW_GROUP_PREFIX & CInt(idGroup).ToString), SensorGroup)
      Catch ex As Exception
        ProcessError(ex, "")
      End Try
      Return Nothing
    End Get
  End Property

  ''' <summary>Give each group panel the reader's group of the same ID.</summary>
  Protected Sub InitHTRGroups()
    Try
      For Each idGroup As SAWSensorsGroup.SAWSensorsGroupID In [Enum].GetValues(GetType(SAWSensorsGroup.SAWSensorsGroupID))
        ' Looks up the group row by the ID as a byte together with the reader's main serial
        ' number.
        Dim rowGroup_ As DB_GUI_SWG.DS_GUI_SWG.GROUPRow = DtsGUI.GROUP.FindByIDSN_HTR(CByte(idGroup), ObjHTR.SNMain)
        ' Only IDs that have both a stored row and a panel on the page are bound; others are left
        ' unchanged.
        If rowGroup_ IsNot Nothing AndAlso Me(idGroup) IsNot Nothing Then
          Me(idGroup).SAWGroup = CType(rowGroup_.BindObject, SAWSensorsGroup)
          Me(idGroup).SetGroupContainer(Me)
        End If
      Next
    Catch ex As Exception
      ProcessError(ex, "")
    End Try
  End Sub

#Region "display the group count"
  ''' <summary>Display the group count.</summary>
  Protected Overridable Sub DisplayGroupCount()

  End Sub

  Private Sub FlpSAWGroup_ControlAdded(sender As Object, e As ControlEventArgs)
    DisplayGroupCount()
  End Sub

  Private Sub FlpSAWGroup_ControlRemoved(sender As Object, e As ControlEventArgs)
    DisplayGroupCount()
    LoadAntennaPairs()
  End Sub
#End Region

#Region "Wired Event"

  Private Sub ObjHTR_EvtSAWsLoaded(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtSAWsLoaded

    ' Once booLoaded is True, later loaded events neither enable the page nor re-bind the groups.
    If booLoaded = True Then Return

    ' enable page once page initialized
    Enable()

    ' handler group initialization
    InitHTRGroups()

  End Sub

  Private Sub ObjHTR_EvtAntPairChange(sender As Object, e As EventArgs) Handles ObjHTR.EvtAntPairChange
    LoadAntennaPairs()
  End Sub
#End Region

End Class
