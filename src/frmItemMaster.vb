' Partial definition of an item master form that declares its controls and the form-level state
' that the form's event code works with. The controls cover a purchase rate, MRP, five sales rates
' with percentage boxes, a rate-with-tax grid, a department picker, online pricing and offer
' fields, and a batch mode selector. The state fields hold edit-mode flags, tax-inclusive flags,
' database helpers and references to the calling transaction forms.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmItemMaster
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with a Handles clause on these controls attach
    ''' automatically, and assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtSRate5 As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblPrate As DCSCustomControls.LabelDCS
    Friend WithEvents lblMRP As DCSCustomControls.LabelDCS
    Friend WithEvents lblSrate1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSrate3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSrate4 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSrate5 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSRate1Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtSRate2Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtSRate3Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtSRate4Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtSRate5Per As DCSCustomControls.TextBoxDCS
    Friend WithEvents cmbPrate As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' These two fields use the label type despite their txt prefix, so code must treat them as
    ''' display controls and cannot call text box members on them.
    ''' </summary>
    Friend WithEvents txtPrateIncl As DCSCustomControls.LabelDCS
    Friend WithEvents txtPrateExcl As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents tlpRatewithTax As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvRateWithTax As System.Windows.Forms.DataGridView
    Friend WithEvents LabelDCS8 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' Keeping the grid columns as fields lets code refer to a column directly instead of looking
    ''' it up by name or index.
    ''' </summary>
    Friend WithEvents RateTYpe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExclRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InclRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Profit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDepartment As Button
    Friend WithEvents cmbDepartment As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblItemMasterDepartment As DCSCustomControls.LabelDCS
    Friend WithEvents txtOnlineMRP As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblOnlineMRP As DCSCustomControls.LabelDCS
    Friend WithEvents lblOnlineWarranty As DCSCustomControls.LabelDCS
    Friend WithEvents lblOnlineOfferPrice As DCSCustomControls.LabelDCS
    Friend WithEvents lblOnlinePrice As DCSCustomControls.LabelDCS
    Friend WithEvents lblOnlineWholeSalePrice As DCSCustomControls.LabelDCS
    Friend WithEvents lblOnlineOfferStartOn As DCSCustomControls.LabelDCS
    Friend WithEvents lblOnlineOfferExpOn As DCSCustomControls.LabelDCS
    Friend WithEvents lblOnlineMOQ As DCSCustomControls.LabelDCS
    Friend WithEvents lblOnlineRating As DCSCustomControls.LabelDCS
    Friend WithEvents txtOnlinePrice As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOnlineWholeSalePrice As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOnlineOfferPrice As DCSCustomControls.TextBoxDCS
    Friend WithEvents dtpOnlineOfferStartOn As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents dtpOnlineOfferExpOn As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents txtOnlineMOQ As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOnlineRating As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtOnlineWarranty As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbBatchMode As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblBatchMode As DCSCustomControls.LabelDCS

    ''' <summary>
    ''' Declared with Dim rather than WithEvents, so no Handles clause can bind to its events, and
    ''' at class level it is Private.
    ''' </summary>
    Dim tlpItemColumns As TableLayoutPanel

    Dim BatchMode As clsBatchModes
    ''' <summary>
    ''' Booleans start as False, so the form begins outside edit mode until code sets this flag.
    ''' </summary>
    Dim MblnEditMode As Boolean
    'temp variable
    Dim cn As sqlControl
    Dim rs As sqlControl

    ''' <summary>
    ''' Both flags default to False until code sets them.
    ''' </summary>
    Dim mblnPurchaseInclusive As Boolean
    Dim mblnSalesInclusive As Boolean

    Dim MPaxper As Double
    ''' <summary>
    ''' These are Public so a caller can set them before showing the form, and each stays Nothing
    ''' unless the caller assigns it.
    ''' </summary>
    Public Passform As frmtransaction
    Public PassformInwardOutward As frmInwardtransaction
    Public PassformRepacking As frmRepacking

    Dim mytrans As mdlVouchertype.transSettings

    ''' <summary>
    ''' MbatchEditMode defaults to False and MaxID defaults to 0 until code assigns them.
    ''' </summary>
    Dim MbatchEditMode As Boolean
    Dim MaxID As Integer


End Class
