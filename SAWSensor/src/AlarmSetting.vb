Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports DB_GUI_SWG

''' <summary>
''' One alarm of a SAW group or of a PDD probe: warning and alert levels, duration, enabled and
''' relay flags.
''' Its values live in a GROUP_PARAM row, which the constructor without parameter creates
''' detached; AddToTable puts it in the table. With no row, getters return 0 or False and
''' setters drop the value.
''' </summary>
<Serializable()>
Public Class AlarmSetting

    ''' <summary>
    ''' Row holding the alarm values.
    ''' </summary>
    Protected dtrParam As DS_GUI_SWG.GROUP_PARAMRow = Nothing

    ''' <summary>
    ''' Constructor of a new alarm, for the JSON serializer and the PDD probes.
    ''' </summary>
    Public Sub New()
        Try
            dtrParam = DSController.DtsGUI.GROUP_PARAM.NewGROUP_PARAMRow()
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Constructor of the alarm held by a parameter row.
    ''' </summary>
    Public Sub New(ByVal dtrParam_ As DS_GUI_SWG.GROUP_PARAMRow)
        dtrParam = dtrParam_
    End Sub

    ''' <summary>
    ''' Put the alarm's row in the GROUP_PARAM table, once; ID is known from then on.
    ''' </summary>
    Public Sub AddToTable()
        Try
            If dtrParam IsNot Nothing AndAlso dtrParam.RowState = DataRowState.Detached Then DSController.DtsGUI.GROUP_PARAM.AddGROUP_PARAMRow(dtrParam)
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Copy the levels, the duration and the enabled and relay flags of another alarm into this one. ID and
    ''' TypeID stay.
    ''' </summary>
    Public Sub Clone(ByVal alarm_ As AlarmSetting)
        If alarm_ Is Nothing Then Exit Sub
        Warn = alarm_.Warn
        Alert = alarm_.Alert
        Dur = alarm_.Dur
        Enabled = alarm_.Enabled
        RelayEnabled = alarm_.RelayEnabled
    End Sub

    <Description("Get the identifier of the alarm's parameter row.")>
    Public ReadOnly Property ID As Integer
        Get
            Try
                Return dtrParam.ID
            Catch
            End Try
            Return 0
        End Get
    End Property

    <Description("Get or set the type of the alarm (the group's parameter index).")>
    Public Property TypeID As Byte
        Get
            Try
                Return CByte(dtrParam.GPT_ID)
            Catch
            End Try
            Return 0
        End Get
        Set(ByVal value As Byte)
            Try
                dtrParam.GPT_ID = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set the warning level.")>
    Public Property Warn As Double
        Get
            Try
                Return dtrParam.Warn
            Catch
            End Try
            Return 0
        End Get
        Set(ByVal value As Double)
            Try
                dtrParam.Warn = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set the alert level.")>
    Public Property Alert As Double
        Get
            Try
                Return dtrParam.Alert
            Catch
            End Try
            Return 0
        End Get
        Set(ByVal value As Double)
            Try
                dtrParam.Alert = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set the duration before the alarm is raised, in minutes.")>
    Public Property Dur As Integer
        Get
            Try
                Return dtrParam.Dur
            Catch
            End Try
            Return 0
        End Get
        Set(ByVal value As Integer)
            Try
                dtrParam.Dur = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set a value indicating if the alarm is enabled.")>
    Public Property Enabled As Boolean
        Get
            Try
                Return dtrParam.Enabled
            Catch
            End Try
            Return False
        End Get
        Set(ByVal value As Boolean)
            Try
                dtrParam.Enabled = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set a value indicating if the alarm activates the relay.")>
    Public Property RelayEnabled As Boolean
        Get
            Try
                Return dtrParam.RelayEnabled
            Catch
            End Try
            Return False
        End Get
        Set(ByVal value As Boolean)
            Try
                dtrParam.RelayEnabled = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set a value indicating if changes are being made by the program itself, not by the user."), ScriptIgnore()>
    Public Property IgnoreEvt As Boolean = False

End Class
