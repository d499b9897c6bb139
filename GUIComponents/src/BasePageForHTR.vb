Imports DB_GUI_SWG
Imports System.ComponentModel
Imports Core

''' <summary>
''' BASED PAGE FOR ADMINISTRATION.
''' </summary>
Partial Public Class BasePageForHTR
    Implements ISync

    Public Delegate Sub StatusChangeEvt(sender As BasePageForHTR, e As BasePageForHTR.StatusChangeEvtArgs)

    Public Event EvtStatusChange As StatusChangeEvt

#Region " CONSTRUCTOR"
    ''' <summary>
    ''' Every page is added to SyncManager.lstSync when it is constructed.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SyncManager.lstSync.Add(Me)
    End Sub
#End Region

#Region " ATTRIBUTES"
    Protected WithEvents ObjHTR As Reader.HTR02

    Protected Overridable Property IgnoreEvt As Boolean = False
#End Region

#Region " METHODS CALLS FROM SYNCHRONIZER"
    ''' <summary>
    ''' Part for update current status and current progress value.
    ''' </summary>
    Public Overridable Sub TimerTick() Implements ISync.TimerTick
    End Sub

    Public Overridable Sub StopSync() Implements ISync.StopSync
    End Sub
#End Region

#Region " METHODS"
    ''' <summary>
    ''' Part for reinit all texts of the page.
    ''' </summary>
    Protected Friend Sub ReInitTexts()
        Try
            InitTexts() ' Init main page texts.

            ' The page's own texts are set before those of its child controls.
            InitTextsInCtl(Me) ' Init all internal instance.
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Part for init all texts of controls.
    ''' </summary>
    ''' <param name="ctl_">The container which contains instance to update.</param>
    Protected Friend Shared Sub InitTextsInCtl(ctl_ As Control)
        Try
            Dim ctl As Control
            Dim basePage As BasePageForHTR

            ' Nested pages refresh their own subtree through ReInitTexts, so the walk stops at
            ' them and each subtree is handled once; other controls are searched recursively.
            For Each ctl In ctl_.Controls

                If (Tools.CompareType(ctl, GetType(BasePageForHTR))) Then
                    ' We get an instance of BasePageForHTR.
                    basePage = CType(ctl, BasePageForHTR) ' Cast into a BasePageForHTR.
                    basePage.ReInitTexts() ' Update all texts.
                Else
                    InitTextsInCtl(ctl)
                End If
            Next
        Catch ex As Exception
            ' An exception ends the loop at this level; pages handled in nested calls catch their
            ' own errors.
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Part for init all texts of the page.
    ''' </summary>
    Protected Friend Overridable Sub InitTexts()
    End Sub

    ''' <summary>
    ''' Part for init end-user interface float value unit.
    ''' </summary>
    Protected Friend Overridable Sub UpdateTempUnit()
    End Sub

    Protected Friend Overridable Function InitHTR(htr_ As Reader.HTR02) As Boolean
        ' Assigning a WithEvents field unhooks the handlers from the previous reader and hooks
        ' them to the new one.
        ObjHTR = htr_
        ' Texts are initialized only for a non-null reader; Nothing still clears ObjHTR and
        ' returns False.
        If (ObjHTR IsNot Nothing) Then
            InitTexts()

            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Part for set status.
    ''' </summary>
    ''' <param name="strStatus_">The status to set.</param>
    ''' <param name="foreColor_">The fore color.</param>
    ''' <param name="icon_">The icon.</param>
    ''' <param name="progress_">The progress value.</param>
    ''' <param name="enmType_">The type of status (@SetType_INFO by default).</param>
    Protected Friend Overridable Sub SetCommStatus(strStatus_ As String _
                                                   , foreColor_ As Drawing.Color _
                                                   , icon_ As Drawing.Image _
                                                   , Optional progress_ As Byte = 255 _
                                                   , Optional enmType_ As StatusType = StatusType.INFO)

        Try
            ' When Parent is a BasePageForHTR, the status is forwarded upward, so only the
            ' outermost page raises EvtStatusChange.
            If (Tools.CompareType(Me.Parent, GetType(BasePageForHTR))) Then
                ' If parent is BasePageForHTR.
                CType(Me.Parent, BasePageForHTR).SetCommStatus(strStatus_, foreColor_, icon_, progress_, enmType_)
            Else
                Dim e As New BasePageForHTR.StatusChangeEvtArgs With {
                                                        .Text = strStatus_ _
                                                        , .ForeColor = foreColor_ _
                                                        , .Image = icon_ _
                                                        , .ProgressValue = progress_ _
                                                        , .StatusType = enmType_
                                     }

                Me.OnEvtStatusChange(e)
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Protected Overridable Sub OnEvtStatusChange(e As StatusChangeEvtArgs)
        RaiseEvent EvtStatusChange(Me, e)
    End Sub

#End Region

#Region " SUBS"

    Private Sub ObjHTR_EvtSetTempUnit(sender As Object, e As EventArgs) Handles ObjHTR.EvtSetTempUnit
        ' Runs whenever the current reader raises EvtSetTempUnit; subclasses override
        ' UpdateTempUnit.
        UpdateTempUnit() ' Update end-user interface temperature unit.
    End Sub

    Private Sub ObjHTR_EvtDisconnected(sender As Object, e As EventArgs) Handles ObjHTR.EvtDisconnected
    End Sub

#End Region

#Region " ENUM"
    Public Enum StatusType As Byte
        INFO = 0
        WARNING = 1
        ALARM = 2
    End Enum

#End Region

#Region " PROPERTIES"
    ''' <summary>
    ''' Get or set HTR instance.
    ''' </summary>
    <Description("Get or set HTR instance."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> Public Property HTR As Reader.HTR02
        Get
            Return ObjHTR
        End Get
        Set(Value As Reader.HTR02)
            ' Assigning the property goes through InitHTR, so texts are refreshed with the new
            ' reader.
            InitHTR(Value)
        End Set
    End Property

    ''' <summary>
    ''' Class which represent an StatusChange event arguments.
    ''' </summary>
    Public Class StatusChangeEvtArgs
        Inherits EventArgs
        Public Property StatusType As StatusType = StatusType.INFO
        Public Property Text As String = String.Empty
        ''' <summary>
        ''' The default colour is read from My.Settings each time an instance is created.
        ''' </summary>
        Public Property ForeColor As Drawing.Color = My.Settings.FormForeColor
        Public Property Image As Drawing.Image = Nothing
        ''' <summary>
        ''' Byte.MaxValue matches the default that SetCommStatus gives progress_.
        ''' </summary>
        Public Property ProgressValue As Byte = [Byte].MaxValue
    End Class

#End Region
End Class
