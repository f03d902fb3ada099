' Declares the fields of a Windows Forms window: a tab control with several pages, many buttons
' and check boxes, query and login text boxes, a data grid, date pickers, progress bars, and a
' StreamWriter with a file name string. Every control field is declared Friend WithEvents, so
' event handlers written with Handles clauses attach to whatever instance the field holds. The
' DesignerGenerated attribute marks the class as managed by the Windows Forms designer, which
' rewrites these declarations whenever the layout is edited. The System.IO import lets the
' StreamWriter field be named without qualification.
Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCommandWindow
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field works like a property. Assigning a new control to it detaches every
    ''' Handles-bound handler from the old instance and attaches it to the new one, and setting it
    ''' to Nothing leaves those handlers unbound. Friend access lets any code in the same assembly
    ''' reach these controls.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpMaintanance As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdateDatabase As System.Windows.Forms.Button
    Friend WithEvents tpQueryAnalyser As System.Windows.Forms.TabPage
    Friend WithEvents tpAdvancedChecking As System.Windows.Forms.TabPage
    Friend WithEvents btnSetforeignkeys As System.Windows.Forms.Button
    Friend WithEvents btnViews As System.Windows.Forms.Button
    Friend WithEvents btnClearTransactions As System.Windows.Forms.Button
    Friend WithEvents btnTrigger As System.Windows.Forms.Button
    Friend WithEvents btnVoucher As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents btnStockQty As System.Windows.Forms.Button
    Friend WithEvents cmdAccRestructure As System.Windows.Forms.Button
    Friend WithEvents btnOldupdate As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Several fields use types from the DCSCustomControls namespace rather than the standard
    ''' controls. Changing one of these fields to a plain TextBox, Label or ComboBox changes which
    ''' members and events are available to code that uses it.
    ''' </summary>
    Friend WithEvents txtQuery As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents DvgData As System.Windows.Forms.DataGridView
    Friend WithEvents btnClearAllData As System.Windows.Forms.Button
    Friend WithEvents CMDMOBILEDB As System.Windows.Forms.Button
    Friend WithEvents BtnStockPatch As System.Windows.Forms.Button
    Friend WithEvents ResaveAccounts As System.Windows.Forms.Button
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents cboVchtype As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnBatchCodeReset As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents btnUnlock As System.Windows.Forms.Button
    Friend WithEvents btnFlexpirnt As System.Windows.Forms.Button
    Friend WithEvents btncorrectstockidissue As System.Windows.Forms.Button
    ''' <summary>
    ''' The check box and the button below it are separate fields. Any link between the check box's
    ''' state and the button's action would have to be made in handler code, because these
    ''' declarations do not connect them.
    ''' </summary>
    Friend WithEvents chkEnableTriger As System.Windows.Forms.CheckBox
    Friend WithEvents btnEnableDisableTrigger As System.Windows.Forms.Button
    Friend WithEvents BtnClearIntegrity As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnTra As System.Windows.Forms.Button
    Friend WithEvents btnCriticalupdate As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents cmdJson As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btncheckdb As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents btnTouchBatchPatch As System.Windows.Forms.Button
    Friend WithEvents btnIntegritycheck As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnbaseBatchUnique As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents LabelDCS11 As DCSCustomControls.LabelDCS
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnDisableMobileSync As System.Windows.Forms.Button
    Friend WithEvents btnEnableMobileSync As System.Windows.Forms.Button
    Friend WithEvents chkResaveCustomerOfferOnly As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCostUpdation As System.Windows.Forms.Button
    Friend WithEvents chkCRateTaxInclusive As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaseCrate As System.Windows.Forms.CheckBox
    Friend WithEvents chkCrate As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaseCrateTaxInclusive As System.Windows.Forms.CheckBox
    Friend WithEvents chkSales As System.Windows.Forms.CheckBox
    Friend WithEvents chkPurchase As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpening As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents cmdConvertToMain As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents cmdGrossAmt As System.Windows.Forms.Button
    Friend WithEvents btnSyncAllStock As System.Windows.Forms.Button
    Friend WithEvents btnFullSave As System.Windows.Forms.Button
    Friend WithEvents tpUserCreation As System.Windows.Forms.TabPage
    Friend WithEvents btnReadOnly As System.Windows.Forms.Button
    Friend WithEvents lblItemName As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' The user-name and password boxes are custom text boxes. Their masking or validation
    ''' behaviour comes from the TextBoxDCS type and its designer settings, not from these
    ''' declarations.
    ''' </summary>
    Friend WithEvents txtUserNameDB As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblItemCode As DCSCustomControls.LabelDCS
    Friend WithEvents txtPasswordDB As DCSCustomControls.TextBoxDCS
    Friend WithEvents cmdConvertToVSDate As System.Windows.Forms.Button
    Friend WithEvents BtnAccCurBalance As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents btnresaveitem As System.Windows.Forms.Button
    Friend WithEvents btnUpdateLedger As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents btnArbic As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents chkStocktransfer As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents txtIndex As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents txtprefix As System.Windows.Forms.TextBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents txtCompanyCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' Two ProgressBar fields exist, PB1 and ProgressBar1. Keep track of which one a change
    ''' targets, because updating the wrong bar shows progress in the wrong place.
    ''' </summary>
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button21 As Button

    ''' <summary>
    ''' Dim at class level makes this field Private to the class, and it starts as Nothing. Once it
    ''' holds an open StreamWriter, the file stays open and buffered output may remain unwritten
    ''' until the writer is flushed, closed or disposed.
    ''' </summary>
    Dim objStreamWriter As StreamWriter
    ''' <summary>
    ''' This field is Private like the writer above and is Nothing until something assigns it.
    ''' </summary>
    Dim LogFileName As String

End Class
