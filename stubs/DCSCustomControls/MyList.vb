' Stand-in for DCSCustomControls.MyList: the item kept in the DCS combo and list boxes. It carries
' the shown text, a numeric id (ItemData) and a free data string (ItemDataString).
Public Class MyList
    Private ReadOnly mName As String
    Private ReadOnly mData As Long
    Private ReadOnly mDataString As String

    ' Callers pass the id as a number or as the text of one (a row value); a non-numeric id
    ' becomes 0, as Val gives.
    Public Sub New(ByVal ItemName As String, ByVal ItemData As Object, ByVal ItemDataString As String)
        mName = If(ItemName, "")
        mData = ToId(ItemData)
        mDataString = If(ItemDataString, "")
    End Sub

    Friend ReadOnly Property ItemName As String
        Get
            Return mName
        End Get
    End Property

    Friend ReadOnly Property ItemData As Long
        Get
            Return mData
        End Get
    End Property

    Public ReadOnly Property ItemDataString As String
        Get
            Return mDataString
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return mName
    End Function

    Friend Shared Function ToId(ByVal value As Object) As Long
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
        Return CLng(Fix(Val(value.ToString())))
    End Function
End Class

' What the DCS list controls share: reading an item's text and data whatever it is (a MyList or a
' plain item added by the designer, whose data is its own text).
Friend Module ItemTools
    Friend Function TextOf(ByVal item As Object) As String
        If item Is Nothing Then Return ""
        Return item.ToString()
    End Function

    Friend Function DataOf(ByVal item As Object) As Long
        If TypeOf item Is MyList Then Return DirectCast(item, MyList).ItemData
        Return MyList.ToId(TextOf(item))
    End Function

    Friend Function DataStringOf(ByVal item As Object) As String
        If TypeOf item Is MyList Then Return DirectCast(item, MyList).ItemDataString
        Return TextOf(item)
    End Function

    Friend Function ItemAt(ByVal items As IList, ByVal index As Integer) As Object
        If index < 0 OrElse index >= items.Count Then Return Nothing
        Return items(index)
    End Function

    ' Adds a MyList at Index, or at the end when Index is -1 (or past the end).
    Friend Sub AddTo(ByVal items As IList, ByVal ItemName As String, ByVal ItemData As Object, ByVal ItemDataString As String, ByVal Index As Integer)
        Dim it As New MyList(ItemName, ItemData, ItemDataString)
        If Index < 0 OrElse Index >= items.Count Then
            items.Add(it)
        Else
            items.Insert(Index, it)
        End If
    End Sub

    ' The position of the first item whose data equals ItemData, or -1.
    Friend Function FindData(ByVal items As IList, ByVal ItemData As Object) As Integer
        Dim wanted As Long = MyList.ToId(ItemData)
        For i As Integer = 0 To items.Count - 1
            If DataOf(items(i)) = wanted Then Return i
        Next
        Return -1
    End Function

    ' Splits a comma list such as "1,2,11" (DBNull or Nothing gives none).
    Friend Function SplitList(ByVal values As Object) As List(Of String)
        Dim result As New List(Of String)
        If values Is Nothing OrElse IsDBNull(values) Then Return result
        For Each part As String In values.ToString().Split(","c)
            If part.Trim() <> "" Then result.Add(part.Trim())
        Next
        Return result
    End Function
End Module
