' Stand-in for DCSCustomControls.LabelDCS: a Label that also carries a second caption
' (SecondaryText, the untranslated one the language loader keeps). A right click swaps the two
' captions unless DisableRightButtonSwap is set.
Public Class LabelDCS
    Inherits Label

    Private mSecondaryText As String
    Private mDisableRightButtonSwap As Boolean

    Public Property SecondaryText As String
        Get
            Return mSecondaryText
        End Get
        Set(ByVal value As String)
            mSecondaryText = value
        End Set
    End Property

    Public Property DisableRightButtonSwap As Boolean
        Get
            Return mDisableRightButtonSwap
        End Get
        Set(ByVal value As Boolean)
            mDisableRightButtonSwap = value
        End Set
    End Property

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Right AndAlso Not mDisableRightButtonSwap AndAlso Not String.IsNullOrEmpty(mSecondaryText) Then
            Dim shown As String = Me.Text
            Me.Text = mSecondaryText
            mSecondaryText = shown
        End If
        MyBase.OnMouseDown(e)
    End Sub
End Class
