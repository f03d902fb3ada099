Imports System.ComponentModel

''' <summary>
''' Label-based layout element storing border and kind flags, a field value and functions text. It
''' draws nothing from these values itself.
''' </summary>
Public Class ReportShapesDCS
    Inherits Label
    Private blnLeftBorder As Boolean
    Private blnRightBorder As Boolean
    Private blnTopBorder As Boolean
    Private blnBottomBorder As Boolean
    Private blnIsBox As Boolean
    Private blnIsImage As Boolean
    Private blnIsBarcode As Boolean
    ''' <summary>
    ''' Both string fields start as Nothing, not an empty string, until assigned.
    ''' </summary>
    Private strTextBoxValue As String
    Private strFunctions As String
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        ' MyClass.New calls this class's own parameterless constructor, so InitializeComponent
        ' runs before the label joins the container.
        MyClass.New()

        'Required for the Windows.Forms Class Composition Designer support
        If (Not container Is Nothing) Then
            ' This is skipped for a Nothing container, and the label then stays unregistered.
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
        Try
            ' InitializeComponent here never creates components, so it stays Nothing and this
            ' check is what prevents a NullReferenceException.
            If disposing AndAlso (Not components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base Label is always disposed, even if
            ' components.Dispose throws.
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
    End Sub

    ''' <summary>
    ''' Setters only store the flag. No Invalidate is raised, so the caller must trigger any
    ''' repaint.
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
    ''' IsBox, IsImage and IsBarcode are separate flags, and nothing here keeps them mutually
    ''' exclusive.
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
    ''' <summary>
    ''' This is held apart from the inherited Text property, so setting one never changes the other.
    ''' </summary>
    Public Property TextBoxValue() As String
        Get
            Return Me.strTextBoxValue
        End Get

        Set(ByVal value As String)
            strTextBoxValue = value
        End Set
    End Property
    Public Property TextBoxFunctions() As String
        Get
            Return Me.strFunctions
        End Get

        Set(ByVal value As String)
            strFunctions = value
        End Set
    End Property
End Class
