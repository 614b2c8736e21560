' Stand-in for Telerik UI for WinForms: the grid's data descriptors (grouping, sorting) and the
' collection-change notice of its row collection, built on plain .NET collections.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Telerik.WinControls.Data

    ''' <summary>One field to sort by, and the direction.</summary>
    Public Class SortDescriptor
        Public Property PropertyName As String
        Public Property Direction As ListSortDirection

        Public Sub New(propertyName As String, direction As ListSortDirection)
            Me.PropertyName = propertyName
            Me.Direction = direction
        End Sub
    End Class

    Public Class SortDescriptorCollection
        Inherits Collection(Of SortDescriptor)

        Public Overloads Sub Add(propertyName As String, direction As ListSortDirection)
            Add(New SortDescriptor(propertyName, direction))
        End Sub
    End Class

    ''' <summary>
    ''' Groups the grid's rows by the fields in GroupNames. The stand-in shows a group as a run of
    ''' rows: the bound view is sorted by the group fields (RadGridView.ApplyGrouping).
    ''' </summary>
    Public Class GroupDescriptor
        Public ReadOnly Property GroupNames As New SortDescriptorCollection()
    End Class

    Public Class GroupDescriptorCollection
        Inherits Collection(Of GroupDescriptor)

        Public Sub AddRange(ParamArray descriptors As GroupDescriptor())
            For Each d As GroupDescriptor In descriptors
                Add(d)
            Next
        End Sub
    End Class

    Public Enum NotifyCollectionChangedAction
        Add = 0
        Remove = 1
        Replace = 2
        Move = 3
        Reset = 4
    End Enum

    Public Class NotifyCollectionChangedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Action As NotifyCollectionChangedAction

        Public Sub New(action As NotifyCollectionChangedAction)
            Me.Action = action
        End Sub
    End Class

    Public Delegate Sub NotifyCollectionChangedEventHandler(sender As Object, e As NotifyCollectionChangedEventArgs)

End Namespace
