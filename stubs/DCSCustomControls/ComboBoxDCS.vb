' Stand-in for DCSCustomControls.ComboBoxDCS: a ComboBox whose items are MyList entries (text, id,
' data string). AddItem adds one, SelectItem picks the item with a given id, ItemData,
' ItemDataString and ItemName read an item by position. With StrictItemSelect the box keeps only
' text that names one of its items. Focus colours are applied while it has the focus.
Public Class ComboBoxDCS
    Inherits ComboBox

    Private mFocusBackColor As Color = Color.White
    Private mFocusForeColor As Color = Color.Black
    Private mBackColor As Color
    Private mForeColor As Color
    Private mStrictItemSelect As Boolean
    Private mSuppressNavigation As Boolean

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

    Public Property StrictItemSelect As Boolean
        Get
            Return mStrictItemSelect
        End Get
        Set(ByVal value As Boolean)
            mStrictItemSelect = value
        End Set
    End Property

    ' Kept for the designers; the forms move on from a combo themselves (their KeyDown handlers).
    Public Property SuppressNavigation As Boolean
        Get
            Return mSuppressNavigation
        End Get
        Set(ByVal value As Boolean)
            mSuppressNavigation = value
        End Set
    End Property

    ' Index -1 adds at the end; 0 puts the item first.
    Public Sub AddItem(ByVal ItemName As String, ByVal ItemData As Object, Optional ByVal ItemDataString As String = "", Optional ByVal Index As Integer = -1)
        AddTo(Me.Items, ItemName, ItemData, ItemDataString, Index)
    End Sub

    ' Selects the first item whose id is ItemData; with none, nothing is selected.
    Public Sub SelectItem(ByVal ItemData As Object)
        ' An id not in the list leaves the selection as it is (frmItemMaster selects index 0, then "LOCAL").
        Dim i As Integer = FindData(Me.Items, ItemData)
        If i >= 0 Then Me.SelectedIndex = i
    End Sub

    ' The id of the item at Index (the selected one when omitted); 0 when there is none.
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

    Public Function ItemName(ByVal Index As Integer) As String
        Return TextOf(ItemAt(Me.Items, Index))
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

    ' Typed text that names an item selects it; with StrictItemSelect other text is not kept.
    Protected Overrides Sub OnValidating(ByVal e As ComponentModel.CancelEventArgs)
        If Me.DropDownStyle <> ComboBoxStyle.DropDownList Then
            Dim typed As String = Me.Text
            Dim found As Integer = -1
            For i As Integer = 0 To Me.Items.Count - 1
                If String.Equals(Me.GetItemText(Me.Items(i)), typed, StringComparison.OrdinalIgnoreCase) Then
                    found = i
                    Exit For
                End If
            Next
            If found >= 0 Then
                If Me.SelectedIndex <> found Then Me.SelectedIndex = found
            ElseIf mStrictItemSelect Then
                Me.SelectedIndex = -1
                Me.Text = ""
            End If
        End If
        MyBase.OnValidating(e)
    End Sub
End Class
