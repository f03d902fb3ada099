' Stand-in for PJLControls.ColorPanel: a grid of colour wells (the named web colours or the system
' colours, ColorSet) of ColorWellSize each. A click on a well selects its colour (Color), marks it
' and raises ColorChanged before the control's Click.
Public Enum ColorSet
    WebColors
    SystemColors
End Enum

Public Class ColorChangedEventArgs
    Inherits EventArgs

    Private ReadOnly mColor As Color

    Public Sub New(ByVal color As Color)
        mColor = color
    End Sub

    Public ReadOnly Property Color As Color
        Get
            Return mColor
        End Get
    End Property
End Class

Public Class ColorPanel
    Inherits UserControl

    Public Event ColorChanged(ByVal sender As Object, ByVal e As ColorChangedEventArgs)

    Private mColor As Color = Color.Empty
    Private mColorSet As ColorSet = ColorSet.WebColors
    Private mWellSize As New Size(16, 16)
    Private mColors As New List(Of Color)

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        FillColors()
    End Sub

    Public Property Color As Color
        Get
            Return mColor
        End Get
        Set(ByVal value As Color)
            If value = mColor Then Return
            mColor = value
            Invalidate()
            RaiseEvent ColorChanged(Me, New ColorChangedEventArgs(value))
        End Set
    End Property

    Public Property ColorSet As ColorSet
        Get
            Return mColorSet
        End Get
        Set(ByVal value As ColorSet)
            mColorSet = value
            FillColors()
        End Set
    End Property

    Public Property ColorWellSize As Size
        Get
            Return mWellSize
        End Get
        Set(ByVal value As Size)
            mWellSize = New Size(Math.Max(4, value.Width), Math.Max(4, value.Height))
            Invalidate()
        End Set
    End Property

    Private Sub FillColors()
        mColors.Clear()
        For Each k As KnownColor In [Enum].GetValues(GetType(KnownColor))
            Dim c As Color = Color.FromKnownColor(k)
            If c.IsSystemColor = (mColorSet = ColorSet.SystemColors) AndAlso k <> KnownColor.Transparent Then mColors.Add(c)
        Next
        Invalidate()
    End Sub

    Private ReadOnly Property Columns As Integer
        Get
            Return Math.Max(1, Me.ClientSize.Width \ (mWellSize.Width + 2))
        End Get
    End Property

    Private Function WellRect(ByVal index As Integer) As Rectangle
        Dim cols As Integer = Columns
        Return New Rectangle(1 + (index Mod cols) * (mWellSize.Width + 2), 1 + (index \ cols) * (mWellSize.Height + 2), mWellSize.Width, mWellSize.Height)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        For i As Integer = 0 To mColors.Count - 1
            Dim r As Rectangle = WellRect(i)
            Using b As New SolidBrush(mColors(i))
                e.Graphics.FillRectangle(b, r)
            End Using
            e.Graphics.DrawRectangle(Pens.Gray, r)
            If mColors(i).ToArgb() = mColor.ToArgb() AndAlso mColors(i).Name = mColor.Name Then
                Dim sel As Rectangle = r
                sel.Inflate(1, 1)
                e.Graphics.DrawRectangle(Pens.Black, sel)
            End If
        Next
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            For i As Integer = 0 To mColors.Count - 1
                If WellRect(i).Contains(e.Location) Then
                    Me.Color = mColors(i)
                    Exit For
                End If
            Next
        End If
        MyBase.OnMouseDown(e)
    End Sub
End Class
