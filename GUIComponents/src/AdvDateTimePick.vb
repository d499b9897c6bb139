''' <summary>
''' Date picker whose drop-down calendar can hide its today label and circle. The ShowTodayButton
''' setter and OnHandleCreated both read the calendar style bits with SendMessage, change the two
''' no-today flags and write the bits back. The private flag keeps the choice across handle
''' recreation.
''' </summary>
Public Class AdvDateTimePick
    Inherits DateTimePicker

    ''' <summary>
    ''' Calendar messages are offsets from the picker message base 4096, so get is 4108 and set is
    ''' 4107.
    ''' </summary>
    Private Const DTM_FIRST As Int32 = 4096
    Private Const DTM_SET_MC_STYLE As Int32 = DTM_FIRST + 11
    Private Const DTM_GET_MC_STYLE As Int32 = DTM_FIRST + 12
    Private Const MCS_NO_TODAY_CIRCLE As Int32 = &H8
    Private Const MCS_NO_TODAY As Int32 = &H10

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")> Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Int32, ByVal wp As IntPtr, ByVal lp As IntPtr) As IntPtr
    End Function

    Public Sub New()
        ' Defaults to shown, so no style change is sent until the property is set to False.
        isTodayButtonVisible = True
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        MyBase.OnHandleCreated(e)

        ' A recreated native window starts with the default calendar styles, so a hidden setting
        ' must be reapplied here. The shown case is left to those defaults.
        If Me.isTodayButtonVisible = False Then
            Dim styles As Int32 = CType(SendMessage(Me.Handle, DTM_GET_MC_STYLE, IntPtr.Zero, IntPtr.Zero), Int32)
            ' Both flags together are &H18, so styles 0 becomes &H18. Any other bits already set
            ' are kept.
            styles = styles Or MCS_NO_TODAY Or MCS_NO_TODAY_CIRCLE
            SendMessage(Me.Handle, DTM_SET_MC_STYLE, IntPtr.Zero, CType(styles, IntPtr))
        End If
    End Sub

    <System.ComponentModel.Category("Option"), System.ComponentModel.Description("Get or set today button visibility.")>
    Public Property ShowTodayButton() As Boolean
        Get
            Return Me.isTodayButtonVisible
        End Get

        Set(ByVal value As Boolean)
            ' Skips the native round trip when the value is unchanged.
            If value = Me.isTodayButtonVisible Then Exit Property

            Me.isTodayButtonVisible = value

            If Me.isTodayButtonVisible = False Then
                Dim styles As Int32 = CType(SendMessage(Me.Handle, DTM_GET_MC_STYLE, IntPtr.Zero, IntPtr.Zero), Int32)

                styles = styles Or MCS_NO_TODAY Or MCS_NO_TODAY_CIRCLE
                SendMessage(Me.Handle, DTM_SET_MC_STYLE, IntPtr.Zero, CType(styles, IntPtr))
            Else
                Dim styles As Int32 = CType(SendMessage(Me.Handle, DTM_GET_MC_STYLE, IntPtr.Zero, IntPtr.Zero), Int32)
                ' Clears only the two no-today bits, so &H1B And Not &H18 leaves &H3.
                styles = styles And Not (MCS_NO_TODAY Or MCS_NO_TODAY_CIRCLE)
                SendMessage(Me.Handle, DTM_SET_MC_STYLE, IntPtr.Zero, CType(styles, IntPtr))
            End If
        End Set
    End Property

    Private isTodayButtonVisible As Boolean
End Class
