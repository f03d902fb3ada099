' Stand-in for JCS.ToggleSwitch: an on/off switch drawn as a rounded track with a knob and the
' OnText/OffText caption beside it. A click or the space bar toggles Checked and raises
' CheckedChanged. With GrayWhenDisabled a disabled switch is drawn grey.
Public Class ToggleSwitch
    Inherits Control

    ''' <summary>
    ''' Only OSX is declared, and OnPaint draws that look whatever Style holds, whereas the JCS
    ''' library's enum offers several styles, each drawn by its own renderer.
    ''' </summary>
    Public Enum ToggleSwitchStyle
        OSX
    End Enum

    Public Event CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private mChecked As Boolean
    Private mOnText As String = ""
    Private mOffText As String = ""
    Private mOnFont As Font
    Private mOffFont As Font
    Private mStyle As ToggleSwitchStyle = ToggleSwitchStyle.OSX
    Private mGrayWhenDisabled As Boolean = True
    Private mOnForeColor As Color = Color.Empty

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.Selectable, True)
        Me.Size = New Size(50, 19)
    End Sub

    Public Property Checked As Boolean
        Get
            Return mChecked
        End Get
        Set(ByVal value As Boolean)
            If value <> mChecked Then
                mChecked = value
                Invalidate()
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End If
        End Set
    End Property

    Public Property OnText As String
        Get
            Return mOnText
        End Get
        Set(ByVal value As String)
            mOnText = If(value, "")
            Invalidate()
        End Set
    End Property

    Public Property OffText As String
        Get
            Return mOffText
        End Get
        Set(ByVal value As String)
            mOffText = If(value, "")
            Invalidate()
        End Set
    End Property

    Public Property OnFont As Font
        Get
            Return If(mOnFont, Me.Font)
        End Get
        Set(ByVal value As Font)
            mOnFont = value
            Invalidate()
        End Set
    End Property

    Public Property OffFont As Font
        Get
            Return If(mOffFont, Me.Font)
        End Get
        Set(ByVal value As Font)
            mOffFont = value
            Invalidate()
        End Set
    End Property

    Public Property Style As ToggleSwitchStyle
        Get
            Return mStyle
        End Get
        Set(ByVal value As ToggleSwitchStyle)
            mStyle = value
            Invalidate()
        End Set
    End Property

    Public Property GrayWhenDisabled As Boolean
        Get
            Return mGrayWhenDisabled
        End Get
        Set(ByVal value As Boolean)
            mGrayWhenDisabled = value
            Invalidate()
        End Set
    End Property

    ' The caption colour while the switch is on (empty: ForeColor).
    Public Property OnForeColor As Color
        Get
            Return mOnForeColor
        End Get
        Set(ByVal value As Color)
            mOnForeColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' A click flips the knob at once with no slide animation, unlike the JCS library, whose switch
    ''' animates the change by default.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        If Me.Enabled Then
            Me.Focus()
            Me.Checked = Not mChecked
        End If
        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Space AndAlso Me.Enabled Then Me.Checked = Not mChecked
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnEnabledChanged(e)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        Invalidate()
        MyBase.OnLostFocus(e)
    End Sub

    ' The OSX look: a rounded track (green when on, grey when off) with a white knob at the
    ' matching end, and the caption to its right.
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim gray As Boolean = Not Me.Enabled AndAlso mGrayWhenDisabled
        Dim h As Integer = Math.Max(8, Math.Min(Me.ClientSize.Height - 2, 24))
        Dim w As Integer = Math.Min(h * 2, Math.Max(h, Me.ClientSize.Width - 2))
        Dim track As New Rectangle(1, (Me.ClientSize.Height - h) \ 2, w, h)
        Dim onColor As Color = If(gray, Color.Silver, Color.FromArgb(76, 217, 100))
        Dim offColor As Color = If(gray, Color.Gainsboro, Color.FromArgb(200, 200, 200))
        Using path As Drawing2D.GraphicsPath = Pill(track)
            Using b As New SolidBrush(If(mChecked, onColor, offColor))
                g.FillPath(b, path)
            End Using
        End Using
        Dim knob As New Rectangle(If(mChecked, track.Right - h + 2, track.Left + 2), track.Top + 2, h - 4, h - 4)
        g.FillEllipse(If(gray, Brushes.WhiteSmoke, Brushes.White), knob)
        g.DrawEllipse(Pens.DarkGray, knob)

        Dim caption As String = If(mChecked, mOnText, mOffText)
        If caption <> "" Then
            Dim textColor As Color = If(gray, SystemColors.GrayText, Me.ForeColor)
            If mChecked AndAlso Not gray AndAlso Not mOnForeColor.IsEmpty Then textColor = mOnForeColor
            Dim area As New Rectangle(track.Right + 4, 0, Math.Max(0, Me.ClientSize.Width - track.Right - 4), Me.ClientSize.Height)
            TextRenderer.DrawText(g, caption, If(mChecked, Me.OnFont, Me.OffFont), area, textColor,
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
        End If
        If Me.Focused AndAlso Me.ShowFocusCues Then ControlPaint.DrawFocusRectangle(g, Me.ClientRectangle)
        MyBase.OnPaint(e)
    End Sub

    Private Shared Function Pill(ByVal r As Rectangle) As Drawing2D.GraphicsPath
        Dim p As New Drawing2D.GraphicsPath()
        Dim d As Integer = r.Height
        p.AddArc(r.Left, r.Top, d, d, 90, 180)
        p.AddArc(r.Right - d, r.Top, d, d, 270, 180)
        p.CloseFigure()
        Return p
    End Function
End Class
