' Declares the controls and private state of a Windows Form and provides its construction and
' disposal. The constructor builds the controls through InitializeComponent. Dispose releases the
' components container before the base form cleans up. The WithEvents fields let handler methods
' bind to control events through Handles clauses.
Imports System.ComponentModel
Imports InventoryBiz.mdlVouchertype
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBoardRate
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means that assigning a new control to one of these fields moves any Handles-based
    ''' event handlers to the new instance, so keep the field types matching their handlers.
    ''' </summary>
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblCostCentre As DCSCustomControls.LabelDCS
    Friend WithEvents cmbDisplayRatesFrom As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents txtVoucherNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents dtpVoucherdate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents cmbMachineModel As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents dgvview As System.Windows.Forms.DataGridView
    Friend WithEvents txtsearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cmbCostCentre As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblTime As DCSCustomControls.LabelDCS
    Friend WithEvents dtpVchTime As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents btnAdvance As System.Windows.Forms.Button
    Friend WithEvents BtnExportCSV As System.Windows.Forms.Button
    Friend WithEvents tlpAdvanced As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtAdvanceSql As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    Friend WithEvents txtCsvPath As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnCsvFileBrowse As System.Windows.Forms.Button
    Friend WithEvents LBLSETTINGScAPTION As DCSCustomControls.LabelDCS
    Friend WithEvents btnSettingClose As System.Windows.Forms.Button
    Friend WithEvents lblLastUpdate As DCSCustomControls.LabelDCS
    Friend WithEvents btnSaveSetting As System.Windows.Forms.Button
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents cboExportType As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblExcelFormat As DCSCustomControls.LabelDCS
    Friend WithEvents cboExcelFormat As DCSCustomControls.ComboBoxDCS
    Friend WithEvents PrvTime As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents TableLayoutPanel2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnExcel As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents btnSearch As Button
    Friend WithEvents btnNext As Button
    Friend WithEvents btnPrevious As Button
    Friend WithEvents btnsettings As Button
    Friend WithEvents btnCleanup As Button
    Friend WithEvents chkSkipHeader As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lblhelp As Label

    ''' <summary>
    ''' These fields start at their language defaults until code sets them: Nothing for the string,
    ''' 0 for the row, False for the mode flag, and Nothing for mytrans.
    ''' </summary>
    Private MyFillValue As String
    Private MyStartRow As Integer
    Private MblnEditMode As Boolean
    Private mytrans As transSettings
    ''' <summary>
    ''' The New initializer runs before the constructor body, so rs already exists when
    ''' InitializeComponent runs.
    ''' </summary>
    Private rs As New sqlControl

    ''' <summary>
    ''' InitializeComponent must come first so the control fields are not Nothing when later code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' not touched; components can also be Nothing if no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
