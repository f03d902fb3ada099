' Form class part holding a sqlControl instance, an item ID and two public text-box fields.
Partial Public Class frmItemAnalysis
    Dim rs As New sqlControl
    Private mItemID As Integer
    Public ControlPassed As DCSCustomControls.TextBoxDCS
    Public ControlPassed1 As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
