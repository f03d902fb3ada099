' Declares the designer half of the form: controls for choosing a port, stop bits and flow
' control, a display toggle switch, save and test buttons, and form-level state fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDeviceIntegration
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the partial class attach to these controls' events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents cmbLED8StopBits As DCSCustomControls.ComboBoxDCS
    Friend WithEvents Label2 As Label
    Friend WithEvents TableLayoutPanelDCS8 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnLED8Save As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents cmbLED8FlowControl As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS35 As DCSCustomControls.LabelDCS
    Friend WithEvents tgsLED8Display As JCS.ToggleSwitch
    Friend WithEvents cmbLED8Port As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS36 As DCSCustomControls.LabelDCS
    Friend WithEvents btntestLED8display As Button

    Dim rs As sqlControl

    Dim TypeOfMachine As String
    Dim VchTyeId As Integer
    Dim TerminalConfigID As Integer
    Dim StrComputerName As String
    Private Q As Queue(Of String)

End Class
