Imports System.ComponentModel

''' <summary>
''' Same members as ReportTextBoxDCS, but not derived from it, so a change to one must be copied to
''' the other by hand.
''' </summary>
Public Class ReportItemTextBoxDCS
    Inherits TextBox
    Private blnLeftBorder As Boolean
    Private blnRightBorder As Boolean
    Private blnTopBorder As Boolean
    Private blnBottomBorder As Boolean
    Private blnIsBox As Boolean
    Private blnIsImage As Boolean
    Private blnIsBarcode As Boolean
    ''' <summary>
    ''' Both strings are Nothing until assigned, not empty.
    ''' </summary>
    Private strTextBoxValue As String
    Private strFunctions As String
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        ' MyClass.New calls this class's own parameterless constructor, so InitializeComponent
        ' completes before the control is added to the container.
        MyClass.New()

        'Required for the Windows.Forms Class Composition Designer support
        If (Not container Is Nothing) Then
            ' Skipped when container is Nothing, leaving the control unregistered.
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
            ' components stays Nothing because this InitializeComponent never creates it, and the
            ' check is what stops a NullReferenceException.
            If disposing AndAlso (Not components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            ' Finally guarantees the base TextBox is disposed even if components.Dispose throws.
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
    ''' Flags start False, and setters only store them without calling Invalidate.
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
    ''' IsBox, IsImage and IsBarcode are independent, and nothing here makes them exclusive.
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
    ''' This is independent of the inherited Text, and setting it does not change what the box
    ''' displays.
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
