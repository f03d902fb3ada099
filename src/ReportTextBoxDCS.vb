Imports System.ComponentModel

''' <summary>
''' TextBox-based layout element storing border and kind flags, a field value and functions text.
''' None of these affect how the box paints itself.
''' </summary>
Public Class ReportTextBoxDCS
    Inherits TextBox
    Private blnLeftBorder As Boolean
    Private blnRightBorder As Boolean
    Private blnTopBorder As Boolean
    Private blnBottomBorder As Boolean
    Private blnIsBox As Boolean
    Private blnIsImage As Boolean
    Private blnIsBarcode As Boolean
    ''' <summary>
    ''' These strings start as Nothing until assigned.
    ''' </summary>
    Private strTextBoxValue As String
    Private strFunctions As String
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        ' MyClass.New binds to this class's parameterless constructor, so InitializeComponent has
        ' run before the container registration below.
        MyClass.New()

        'Required for the Windows.Forms Class Composition Designer support
        If (Not container Is Nothing) Then
            ' A Nothing container is allowed and simply leaves the control out of any container.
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
            ' components is never created by this InitializeComponent and stays Nothing, so
            ' without this check Dispose would throw.
            If disposing AndAlso (Not components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base TextBox is disposed even when components.Dispose throws.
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
    ''' All flags default to False, and their setters store the value without triggering a repaint.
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
    ''' Nothing here prevents IsBox, IsBarcode and IsImage from being True together.
    ''' </summary>
    Public Property IsBox() As Boolean
        Get
            Return Me.blnIsBox
        End Get

        Set(ByVal value As Boolean)
            blnIsBox = value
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
    Public Property IsImage() As Boolean
        Get
            Return Me.blnIsImage
        End Get

        Set(ByVal value As Boolean)
            blnIsImage = value
        End Set
    End Property
    ''' <summary>
    ''' This is kept separately from the typed Text, and neither one updates the other.
    ''' </summary>
    Public Property TextBoxValue() As String
        Get
            Return Me.strTextBoxValue
        End Get

        Set(ByVal value As String)
            strTextBoxValue = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as a single string with no parsing or checking here.
    ''' </summary>
    Public Property TextBoxFunctions() As String
        Get
            Return Me.strFunctions
        End Get

        Set(ByVal value As String)
            strFunctions = value
        End Set
    End Property
End Class
