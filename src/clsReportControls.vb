' Stores one control with its kind, report section and that section's top, left and height, as a
' plain record. Properties return and store each value unchanged, and either constructor fills all
' six fields at once.
Imports System.Drawing.Printing
Public Class clsReportControls

    ''' <summary>
    ''' Members start at 1, so a field left at its default of 0 matches no member; the parameterless
    ''' constructor sets PageHeader so a new instance holds a named value.
    ''' </summary>
    Public Enum Sections
        PageHeader = 1
        Body = 2
        PageFooter = 3
    End Enum

    Public Enum ControlDef
        TextBox = 1
        Label = 2
    End Enum

    Dim MySection As Sections
    Dim MyCtrlDef As ControlDef
    Dim MyCtrl As Control
    ''' <summary>
    ''' Section position and height are kept as Long and are never checked or derived here.
    ''' </summary>
    Dim MySectionTop As Long
    Dim MySectionLeft As Long
    Dim MySectionHeight As Long

    Public Property Ctrl() As Control
        Get
            Return MyCtrl
        End Get
        Set(value As Control)
            MyCtrl = value
        End Set
    End Property

    Public Property Section() As Sections
        Get
            Return MySection
        End Get
        Set(value As Sections)
            MySection = value
        End Set
    End Property

    Public Property ControlType() As ControlDef
        Get
            Return MyCtrlDef
        End Get
        Set(value As ControlDef)
            MyCtrlDef = value
        End Set
    End Property

    Public Property SectionTop() As Long
        Get
            Return MySectionTop
        End Get
        Set(value As Long)
            MySectionTop = value
        End Set
    End Property

    Public Property SectionLeft() As Long
        Get
            Return MySectionLeft
        End Get
        Set(value As Long)
            MySectionLeft = value
        End Set
    End Property

    Public Property SectionHeight() As Long
        Get
            Return MySectionHeight
        End Get
        Set(value As Long)
            MySectionHeight = value
        End Set
    End Property

    ''' <summary>
    ''' The arguments run kind, section, control, then top, left and height, which differs from the
    ''' field order.
    ''' </summary>
    Public Sub New(ctrl As ControlDef, section As Sections, c As Control, SectionTop As Long, SectionLeft As Long, SectionHeight As Long)
        MyCtrl = c
        MyCtrlDef = ctrl
        MySection = section
        MySectionTop = SectionTop
        MySectionLeft = SectionLeft
        MySectionHeight = SectionHeight
    End Sub

    ''' <summary>
    ''' Ctrl reads as Nothing until a caller sets it.
    ''' </summary>
    Public Sub New()
        MyCtrl = Nothing
        MyCtrlDef = ControlDef.TextBox
        MySection = Sections.PageHeader
        MySectionTop = 0
        MySectionLeft = 0
        MySectionHeight = 0
    End Sub
End Class
