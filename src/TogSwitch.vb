' Draws a CheckBox as a sliding switch that keeps its own checked state apart from the base
' control's. A mouse click flips that state through the Checked property, which raises this
' class's CheckedChanged event only when the value changes. The click then requests a repaint, and
' OnPaint reads the same state to pick the colors and the knob position.
Imports System.ComponentModel

Public Class TogSwitch
    Inherits CheckBox

#Region "Constructors"
    ''' <summary>
    ''' Constructors
    ''' </summary>
    <DebuggerNonUserCode>
    Sub New(container As IContainer)
        MyClass.New

        If container IsNot Nothing Then
            container.Add(Me)
        End If
    End Sub

    <DebuggerNonUserCode>
    Sub New()
        InitializeComponent()
    End Sub
#End Region

#Region "Methods"

#Region "Public Methods"

    Public Delegate Sub CheckedChangedEventHandler(sender As Object, e As EventArgs)

    Public Shadows Event CheckedChanged As CheckedChangedEventHandler

#End Region

#Region "Protected Methods"

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)

        ' The toggle runs before the base call, so MouseClick handlers see the new value.
        Checked = Not Me.Checked
        Invalidate()

        MyBase.OnMouseClick(e)
    End Sub

    Protected Overloads Overrides Sub OnPaint(e As PaintEventArgs)
        OnPaintBackground(e)

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Using gp As New Drawing2D.GraphicsPath
            Dim borderSize As Integer = Padding.All
            ' With Height 20 and Padding.All 2, curveSize is 16, so the left arc spans x 2 to 18
            ' and the right arc starts at Width minus 18, forming a rounded track.
            Dim curveSize As Integer = Height - borderSize * 2

            gp.AddArc(borderSize, borderSize, curveSize, curveSize, 90, 180)
            gp.AddArc(Width - curveSize - borderSize, borderSize, curveSize, curveSize, -90, 180)
            gp.CloseFigure()

            e.Graphics.FillPath(If(Checked, Brushes.Green, Brushes.LightGray), gp)

            ' The knob's diameter is Height minus 1 so the circle fits inside the control; checked
            ' places it flush right, unchecked flush left.
            curveSize = Height - 1

            Dim rect = If(Checked, New Rectangle(Width - curveSize - 1, 0, curveSize, curveSize), New Rectangle(0, 0, curveSize, curveSize))

            e.Graphics.FillEllipse(If(Checked, Brushes.Black, Brushes.Gray), rect)
        End Using
    End Sub

    Protected Overridable Sub OnCheckedChanged()
        RaiseEvent CheckedChanged(Me, EventArgs.Empty)
    End Sub

#End Region

#End Region

#Region "Fields"

    Private _checked As Boolean

#End Region

#Region "Properties"

    Public Property Checked As Boolean
        Get
            Return Me._checked
        End Get
        Set(value As Boolean)
            If Not _checked.Equals(value) Then
                _checked = value
                OnCheckedChanged()
            End If
        End Set
    End Property

#End Region

End Class
