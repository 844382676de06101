' Stand-in for the VB6 common-controls ListView (MSComctlLib.ListView) that an Office/VBA caller
' hands to MonTool. That control can't be had here; this holds only the members that MonTool and
' its example call, 1-based like the control: ColumnHeaders and ListItems with Item, Count and
' Add(Index, Key, Text), and each ListItem's Text and ListSubItems.

''' <summary>The list view: its column headers and its rows.</summary>
Public Class ListView
    Public ReadOnly Property ColumnHeaders As New ItemList(Of TextItem)
    Public ReadOnly Property ListItems As New ItemList(Of ListItem)
End Class

''' <summary>A header, or a cell of a row, showing one text.</summary>
Public Class TextItem
    Public Property Text As String
End Class

''' <summary>A row: its first cell's text and the cells after it.</summary>
Public Class ListItem
    Inherits TextItem
    Public ReadOnly Property ListSubItems As New ItemList(Of TextItem)
End Class

''' <summary>A 1-based collection, as the control's collections are.</summary>
Public Class ItemList(Of T As {TextItem, New})
    Private ReadOnly items As New List(Of T)

    Default Public ReadOnly Property Item(ByVal Index As Integer) As T
        Get
            Return items(Index - 1)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return items.Count
        End Get
    End Property

    ''' <summary>Adds an entry showing Text, at the 1-based Index when one is given, else at the end.</summary>
    Public Function Add(Optional ByVal Index As Object = Nothing, Optional ByVal Key As Object = Nothing, Optional ByVal Text As String = "") As T
        Dim entry As New T
        entry.Text = Text
        If Index Is Nothing Then
            items.Add(entry)
        Else
            items.Insert(CInt(Index) - 1, entry)
        End If
        Return entry
    End Function
End Class
