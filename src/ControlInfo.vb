Imports System.Xml.Serialization

''' <summary>
''' One saved layout record of ControlManager (a form or one of its controls), written to and read
''' from the layout file with XmlSerializer. Colours and the font are kept in the file as text
''' (the *Text elements), since XmlSerializer cannot write Color or Font itself.
''' </summary>
Public Class ControlInfo
    Public Property Name As String
    <XmlIgnore> Public Property BackColor As Color
    <XmlIgnore> Public Property ForeColor As Color
    <XmlIgnore> Public Property Font As Font
    Public Property Location As Point
    Public Property Size As Size
    Public Property Text As String
    Public Property Visible As Boolean
    Public Property Anchor As Integer
    Public Property Dock As Integer
    Public Property TabIndex As Integer
    Public Property TextAlign As HorizontalAlignment
    Public Property Multiline As Boolean
    Public Property LeftBorder As Boolean
    Public Property TopBorder As Boolean
    Public Property RightBorder As Boolean
    Public Property BottomBorder As Boolean
    Public Property IsBox As Boolean
    Public Property IsImage As Boolean
    Public Property IsBarcode As Boolean

    Public Property BackColorText As String
        Get
            Return ColorTranslator.ToHtml(BackColor)
        End Get
        Set(value As String)
            BackColor = ColorTranslator.FromHtml(value)
        End Set
    End Property

    Public Property ForeColorText As String
        Get
            Return ColorTranslator.ToHtml(ForeColor)
        End Get
        Set(value As String)
            ForeColor = ColorTranslator.FromHtml(value)
        End Set
    End Property

    Public Property FontText As String
        Get
            If Font Is Nothing Then Return ""
            Return New FontConverter().ConvertToInvariantString(Font)
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then Font = Nothing Else Font = CType(New FontConverter().ConvertFromInvariantString(value), Font)
        End Set
    End Property
End Class
