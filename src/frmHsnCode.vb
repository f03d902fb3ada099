' Partial form class holding the form's control fields, its disposal logic, a few data-access and
' state fields, and a constructor. The constructor calls InitializeComponent, which creates and
' lays out the controls declared here. Until that call finishes, every control field is Nothing,
' so code elsewhere in the class should only touch the controls after construction. Disposal
' releases the components container, then always hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHsnCode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone. The container can also be Nothing when no component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this partial class wire up these controls'
    ''' events. Each field is assigned inside InitializeComponent.
    ''' </summary>
    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents cboGoodsService As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtHSNCode As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblGoodsService As DCSCustomControls.LabelDCS
    Friend WithEvents lblHsnCode As DCSCustomControls.LabelDCS
    Friend WithEvents lblDescription As DCSCustomControls.LabelDCS
    Friend WithEvents txtHSNDescription As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvTaxDetails As System.Windows.Forms.DataGridView
    Friend WithEvents dgvTaxClass As System.Windows.Forms.DataGridView
    Friend WithEvents tlpSlab As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' Four start/end text box pairs, numbered 1 to 4, go with the four combo boxes cboTaxClass1 to
    ''' cboTaxClass4 declared just below. Code that handles one index has to handle all four.
    ''' </summary>
    Friend WithEvents txtValueStartSB1 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtValueEndSB1 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtValueStartSB2 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtValueEndSB2 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtValueStartSB3 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtValueEndSB3 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtValueStartSB4 As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtValueEndSB4 As DCSCustomControls.TextBoxDCS
    Friend WithEvents cboTaxClass1 As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cboTaxClass2 As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cboTaxClass3 As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cboTaxClass4 As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblDcs As DCSCustomControls.LabelDCS
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnTaxclass As System.Windows.Forms.Button
    Friend WithEvents cmbTaxclass As DCSCustomControls.ComboBoxDCS
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnaddtoGrid As System.Windows.Forms.Button
    Friend WithEvents dtpEffectiveDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents lbleffectivedate As DCSCustomControls.LabelDCS
    Friend WithEvents chkEffect As System.Windows.Forms.CheckBox
    Friend WithEvents lblWitheffcheck As DCSCustomControls.LabelDCS
    Friend WithEvents btnSlab As System.Windows.Forms.Button
    Friend WithEvents lblSlabSystem As DCSCustomControls.LabelDCS
    Friend WithEvents cboTaxClass As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lbltaxclass As DCSCustomControls.LabelDCS
    Friend WithEvents cboSlabCheck As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblslabactive As DCSCustomControls.LabelDCS
    Friend WithEvents tlpGrid As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblCaption As DCSCustomControls.LabelDCS
    ''' <summary>
    ''' These five fields are the column objects of one of the grids. A column's cell type, text,
    ''' checkbox or button, decides what the grid's cell values and click events carry.
    ''' </summary>
    Friend WithEvents TaxClass As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SlabSystem As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents EditSlabRates As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents WithEffectFrom As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents EffectiveDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkDemo As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Defaults to False, so the form starts outside edit mode until code sets this flag.
    ''' </summary>
    Dim MblnEditMode As Boolean
    ''' <summary>
    ''' Each of these three sqlControl instances is created when the form is constructed, before
    ''' InitializeComponent runs in the constructor.
    ''' </summary>
    Dim cn As New sqlControl()
    Dim rs As New sqlControl()
    Dim rs1 As New sqlControl()
    ''' <summary>
    ''' Defaults to 0, which is the first row, until code assigns it.
    ''' </summary>
    Dim CurRowPos As Int32   'to set grid curposition
    ''' <summary>
    ''' Public and Nothing by default. A caller has to assign it before any code dereferences it.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS

    ''' <summary>
    ''' Field initializers such as the sqlControl instances run first, and InitializeComponent then
    ''' builds every control field.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
