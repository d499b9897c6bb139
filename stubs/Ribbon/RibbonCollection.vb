' Stand-in for the ribbon control library (System.Windows.Forms ribbon): the project's own
' replacement. Collection of tabs, panels or items that tells its owner when it changes.

Imports System.Collections.ObjectModel

''' <summary>
''' Ordered collection of ribbon parts; its owner takes each part added and lays itself out again
''' after each change.
''' </summary>
Public Class RibbonCollection(Of T)
    Inherits Collection(Of T)

    Private ReadOnly adopt As Action(Of T)
    Private ReadOnly changed As Action

    Friend Sub New(adopt_ As Action(Of T), changed_ As Action)
        Me.adopt = adopt_
        Me.changed = changed_
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As T)
        Me.adopt(item)
        MyBase.InsertItem(index, item)
        Me.changed()
    End Sub

    Protected Overrides Sub SetItem(index As Integer, item As T)
        Me.adopt(item)
        MyBase.SetItem(index, item)
        Me.changed()
    End Sub

    Protected Overrides Sub RemoveItem(index As Integer)
        MyBase.RemoveItem(index)
        Me.changed()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        Me.changed()
    End Sub

End Class
