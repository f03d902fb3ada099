' Partial Windows Forms class whose fields hold an edit-mode flag, two sqlControl references, an
' image path and an integer.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Partial Class frmEmployee
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim MblnEditMode As Boolean
    Private cn As sqlControl
    Private rs As sqlControl
    Dim imagepath As String
    ''' <summary>
    ''' Shared fields keep one value for all instances, so other code can read them through the
    ''' class name without a form instance.
    ''' </summary>
    Public Shared StrEmpUser As String
    Public Shared StrEmpName As String
    Public Shared StrEmppwd As String
    Dim CCID As Integer

End Class
