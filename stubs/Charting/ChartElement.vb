' Stand-in for the chart control (System.Windows.Forms.DataVisualization.Charting): the project's
' own replacement. Base of the chart's parts and their collections, which repaint the chart that
' holds them when they change.

Imports System.Collections.ObjectModel

''' <summary>
''' A named part of a chart (chart area, axis, series, strip line).
''' </summary>
Public MustInherit Class ChartElement

    ''' <summary>The Chart or ChartElement this part belongs to, Nothing while it is free.</summary>
    Friend Parent As Object

    ''' <summary>Name of the part, used to find it in its collection.</summary>
    Public Property Name As String = String.Empty

    ''' <summary>Chart that shows this part, Nothing while it belongs to none.</summary>
    Friend ReadOnly Property OwnerChart As Chart
        Get
            Return ChartOf(Me.Parent)
        End Get
    End Property

    ''' <summary>Chart reached from a chart or chart part, Nothing if none.</summary>
    Friend Shared Function ChartOf(owner_ As Object) As Chart
        Dim element As ChartElement = TryCast(owner_, ChartElement)
        If element IsNot Nothing Then Return element.OwnerChart
        Return TryCast(owner_, Chart)
    End Function

    ''' <summary>Repaint the chart after a change that shows.</summary>
    Protected Sub Changed()
        Dim cht As Chart = Me.OwnerChart
        If cht IsNot Nothing Then cht.Invalidate()
    End Sub

End Class

''' <summary>
''' Ordered collection of chart parts, reachable by index or by name, that repaints its chart when
''' it changes.
''' </summary>
Public Class ChartElementCollection(Of T)
    Inherits Collection(Of T)

    Private ReadOnly owner As Object

    Friend Sub New(owner_ As Object)
        Me.owner = owner_
    End Sub

    ''' <summary>Part with the given name; an unknown name throws ArgumentException.</summary>
    Default Public Overloads ReadOnly Property Item(name_ As String) As T
        Get
            For Each element As T In Me
                Dim named As ChartElement = TryCast(element, ChartElement)
                If named IsNot Nothing AndAlso named.Name = name_ Then Return element
            Next
            Throw New ArgumentException("No chart element is named '" & name_ & "'.", NameOf(name_))
        End Get
    End Property

    Protected Overrides Sub InsertItem(index As Integer, item As T)
        Dim element As ChartElement = TryCast(item, ChartElement)
        If element IsNot Nothing Then element.Parent = Me.owner
        MyBase.InsertItem(index, item)
        Me.Changed()
    End Sub

    Protected Overrides Sub SetItem(index As Integer, item As T)
        Dim element As ChartElement = TryCast(item, ChartElement)
        If element IsNot Nothing Then element.Parent = Me.owner
        MyBase.SetItem(index, item)
        Me.Changed()
    End Sub

    Protected Overrides Sub RemoveItem(index As Integer)
        MyBase.RemoveItem(index)
        Me.Changed()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        Me.Changed()
    End Sub

    Private Sub Changed()
        Dim cht As Chart = ChartElement.ChartOf(Me.owner)
        If cht IsNot Nothing Then cht.ElementsChanged(Me)
    End Sub

End Class
