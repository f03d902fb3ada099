' Stand-in for DCSCustomControls.DateTimePickerDCS: a DateTimePicker with focus colours and
' ValueFormatted, the date as the text the callers put between quotes in their SQL
' ("09-Aug-2018", the dd-MMM-yyyy form used across the program); setting it sets Value.
Public Class DateTimePickerDCS
    Inherits DateTimePicker

    Private mFocusBackColor As Color = Color.White
    Private mFocusForeColor As Color = Color.Black
    Private mBackColor As Color
    Private mForeColor As Color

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

    Public Property ValueFormatted As String
        Get
            Return Me.Value.ToString("dd-MMM-yyyy", Globalization.CultureInfo.InvariantCulture)
        End Get
        Set(ByVal value As String)
            If IsDate(value) Then Me.Value = CDate(value)
        End Set
    End Property

    ' Text set to a date's text (the forms assign a date read from the database) is read as a
    ' date, and empty text resets the value, as the Windows picker does; Mono's picker takes only
    ' text in its own display format.
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing OrElse value = "" Then
                Me.Value = Date.Now
            ElseIf IsDate(value) Then
                Me.Value = CDate(value)
            Else
                MyBase.Text = value
            End If
        End Set
    End Property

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
