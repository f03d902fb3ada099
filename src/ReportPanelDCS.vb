Imports System.ComponentModel

''' <summary>
''' Layout element holding border and kind flags plus text alignment and multiline settings. It only
''' stores these values and draws nothing from them itself.
''' </summary>
Public Class ReportPanelDCS
    Inherits Panel
    Private blnLeftBorder As Boolean
    Private blnRightBorder As Boolean
    Private blnTopBorder As Boolean
    Private blnBottomBorder As Boolean
    Private blnMultiLine As Boolean
    Private blnIsBox As Boolean
    Private blnIsImage As Boolean
    Private blnIsBarcode As Boolean
    ''' <summary>
    ''' Starts as StringAlignment.Near, the enum's zero value, until something assigns it.
    ''' </summary>
    Private mTextAlign As StringAlignment
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        ' MyClass.New runs this class's own parameterless constructor, so InitializeComponent has
        ' created components before the panel joins the container.
        MyClass.New()

        'Required for the Windows.Forms Class Composition Designer support
        If (Not container Is Nothing) Then
            ' A Nothing container skips this, and the panel is then not registered with any
            ' designer container.
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows.Forms Class Composition Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Panel is disposed even when components.Dispose
        ' throws.
        Try
            ' With disposing False, as from a finalizer, the managed components are left alone.
            If disposing AndAlso (Not components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows.Forms Class Composition Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows.Forms Class Composition Designer
    'It can be modified using the Windows.Forms Class Composition Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    ''' <summary>
    ''' Border flags start False. Setting one only stores it and does not call Invalidate, so the
    ''' caller must ask for any redraw.
    ''' </summary>
    Public Property LeftBorder() As Boolean
        Get
            Return Me.blnLeftBorder
        End Get

        Set(ByVal value As Boolean)
            blnLeftBorder = value
        End Set
    End Property
    Public Property RightBorder() As Boolean
        Get
            Return Me.blnRightBorder
        End Get

        Set(ByVal value As Boolean)
            blnRightBorder = value
        End Set
    End Property
    Public Property TopBorder() As Boolean
        Get
            Return Me.blnTopBorder
        End Get

        Set(ByVal value As Boolean)
            blnTopBorder = value
        End Set
    End Property
    Public Property BottomBorder() As Boolean
        Get
            Return Me.blnBottomBorder
        End Get

        Set(ByVal value As Boolean)
            blnBottomBorder = value
        End Set
    End Property
    ''' <summary>
    ''' IsBox, IsImage and IsBarcode are independent, and nothing here stops more than one being
    ''' True.
    ''' </summary>
    Public Property IsBox() As Boolean
        Get
            Return Me.blnIsBox
        End Get

        Set(ByVal value As Boolean)
            blnIsBox = value
        End Set
    End Property
    Public Property IsImage() As Boolean
        Get
            Return Me.blnIsImage
        End Get

        Set(ByVal value As Boolean)
            blnIsImage = value
        End Set
    End Property
    Public Property IsBarcode() As Boolean
        Get
            Return Me.blnIsBarcode
        End Get

        Set(ByVal value As Boolean)
            blnIsBarcode = value
        End Set
    End Property
    Public Property TextAlign As StringAlignment
        Get
            Return Me.mTextAlign
        End Get
        Set(ByVal value As StringAlignment)
            mTextAlign = value
        End Set
    End Property
    Public Property Multiline As Boolean
        Get
            Return Me.blnMultiLine
        End Get
        Set(ByVal value As Boolean)
            blnMultiLine = value
        End Set
    End Property
End Class
