' Stand-in for DCSCustomControls.CheckedListBoxDCS: a CheckedListBox of MyList items. The checked
' items come back as comma lists, ids for SQL IN (...) lists (GetCheckedItemdata, "1,4,7") and
' texts (GetCheckedItemString); SelectItem checks the items a stored list names.
Public Class CheckedListBoxDCS
    Inherits CheckedListBox

    Private mFocusBackColor As Color = Color.White
    Private mFocusForeColor As Color = Color.Black
    Private mBackColor As Color
    Private mForeColor As Color
    Private mStrictItemSelect As Boolean

    Public Property FocusBackColor As Color
        Get
            Return mFocusBackColor
        End Get
        Set(ByVal value As Color)
            mFocusBackColor = value
        End Set
    End Property

    Public Property FocusForeColor As Color
        Get
            Return mFocusForeColor
        End Get
        Set(ByVal value As Color)
            mFocusForeColor = value
        End Set
    End Property

    ' Kept for the designers; a list box only ever holds its own items.
    Public Property StrictItemSelect As Boolean
        Get
            Return mStrictItemSelect
        End Get
        Set(ByVal value As Boolean)
            mStrictItemSelect = value
        End Set
    End Property

    Public Sub AddItem(ByVal ItemName As String, ByVal ItemData As Object, Optional ByVal ItemDataString As String = "", Optional ByVal Index As Integer = -1)
        AddTo(Me.Items, ItemName, ItemData, ItemDataString, Index)
    End Sub

    ' Checks exactly the items named in the comma list Values: by id, or by text when ByText.
    Public Sub SelectItem(ByVal Values As Object, Optional ByVal ByText As Boolean = False)
        Dim wanted As List(Of String) = SplitList(Values)
        For i As Integer = 0 To Me.Items.Count - 1
            Dim hit As Boolean = False
            For Each w As String In wanted
                If ByText Then
                    hit = String.Equals(TextOf(Me.Items(i)), w, StringComparison.OrdinalIgnoreCase)
                Else
                    hit = (DataOf(Me.Items(i)) = MyList.ToId(w))
                End If
                If hit Then Exit For
            Next
            Me.SetItemChecked(i, hit)
        Next
    End Sub

    ' The ids of the checked items as "1,4,7"; "" when none is checked.
    Public Function GetCheckedItemdata() As String
        Dim parts As New List(Of String)
        For Each it As Object In Me.CheckedItems
            parts.Add(DataOf(it).ToString())
        Next
        Return String.Join(",", parts)
    End Function

    ' The texts of the checked items as "Cash,Card"; "" when none is checked.
    Public Function GetCheckedItemString() As String
        Dim parts As New List(Of String)
        For Each it As Object In Me.CheckedItems
            parts.Add(TextOf(it))
        Next
        Return String.Join(",", parts)
    End Function

    Public Function ItemName(ByVal Index As Integer) As String
        Return TextOf(ItemAt(Me.Items, Index))
    End Function

    Public Function ItemData(Optional ByVal Index As Integer = -1) As Long
        Dim it As Object = ItemAt(Me.Items, If(Index < 0, Me.SelectedIndex, Index))
        If it Is Nothing Then Return 0
        Return DataOf(it)
    End Function

    Public Function ItemDataString(Optional ByVal Index As Integer = -1) As String
        Dim it As Object = ItemAt(Me.Items, If(Index < 0, Me.SelectedIndex, Index))
        If it Is Nothing Then Return ""
        Return DataStringOf(it)
    End Function

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        mBackColor = Me.BackColor
        mForeColor = Me.ForeColor
        Me.BackColor = mFocusBackColor
        Me.ForeColor = mFocusForeColor
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        Me.BackColor = mBackColor
        Me.ForeColor = mForeColor
        MyBase.OnLeave(e)
    End Sub
End Class
