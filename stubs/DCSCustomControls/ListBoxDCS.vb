' Stand-in for DCSCustomControls.ListBoxDCS: a ListBox of MyList items with focus colours; its
' selected items come back as comma lists of ids (GetCheckedItemdata) and texts
' (GetCheckedItemString).
Public Class ListBoxDCS
    Inherits ListBox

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

    Public Function GetCheckedItemdata() As String
        Dim parts As New List(Of String)
        For Each it As Object In Me.SelectedItems
            parts.Add(DataOf(it).ToString())
        Next
        Return String.Join(",", parts)
    End Function

    Public Function GetCheckedItemString() As String
        Dim parts As New List(Of String)
        For Each it As Object In Me.SelectedItems
            parts.Add(TextOf(it))
        Next
        Return String.Join(",", parts)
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
