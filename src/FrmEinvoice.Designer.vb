<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinvoice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()

        Me.TableLayoutPanelMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.tabIRN = New System.Windows.Forms.TabPage()
        Me.tabQRCode = New System.Windows.Forms.TabPage()
        Me.tabEwayBill = New System.Windows.Forms.TabPage()
        Me.tlpIRN = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblIrn = New DCSCustomControls.LabelDCS()
        Me.txtIrn = New DCSCustomControls.TextBoxDCS()
        Me.lblInvNo = New DCSCustomControls.LabelDCS()
        Me.txtInvNo = New DCSCustomControls.TextBoxDCS()
        Me.lblInvDate = New DCSCustomControls.LabelDCS()
        Me.txtInvDate = New DCSCustomControls.TextBoxDCS()
        Me.lblParty = New DCSCustomControls.LabelDCS()
        Me.txtParty = New DCSCustomControls.TextBoxDCS()
        Me.lblBillAmt = New DCSCustomControls.LabelDCS()
        Me.txtBillAmt = New DCSCustomControls.TextBoxDCS()
        Me.lblAckNo = New DCSCustomControls.LabelDCS()
        Me.txtAckNo = New DCSCustomControls.TextBoxDCS()
        Me.lblAckDt = New DCSCustomControls.LabelDCS()
        Me.txtAckDt = New DCSCustomControls.TextBoxDCS()
        Me.lblStatusIrn = New DCSCustomControls.LabelDCS()
        Me.txtIrnStatus = New DCSCustomControls.TextBoxDCS()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.txtSignedQRCode = New DCSCustomControls.TextBoxDCS()
        Me.tlpEwb = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblEwbIrn = New DCSCustomControls.LabelDCS()
        Me.txtewbirn = New DCSCustomControls.TextBoxDCS()
        Me.lblTransId = New DCSCustomControls.LabelDCS()
        Me.txtTransId = New DCSCustomControls.TextBoxDCS()
        Me.lblTransName = New DCSCustomControls.LabelDCS()
        Me.txtTransName = New DCSCustomControls.TextBoxDCS()
        Me.lblTransMode = New DCSCustomControls.LabelDCS()
        Me.cboTransMode = New DCSCustomControls.ComboBoxDCS()
        Me.lblDistance = New DCSCustomControls.LabelDCS()
        Me.txtDistance = New DCSCustomControls.TextBoxDCS()
        Me.lblTransDocNo = New DCSCustomControls.LabelDCS()
        Me.txtTransDocNo = New DCSCustomControls.TextBoxDCS()
        Me.lblVehNo = New DCSCustomControls.LabelDCS()
        Me.txtVehNo = New DCSCustomControls.TextBoxDCS()
        Me.lblEwbNo = New DCSCustomControls.LabelDCS()
        Me.txtEwbNo = New DCSCustomControls.TextBoxDCS()
        Me.lblEwbValidTill = New DCSCustomControls.LabelDCS()
        Me.txtEwbValidTill = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnGenerateEwb = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TableLayoutPanelMain.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tabIRN.SuspendLayout()
        Me.tabQRCode.SuspendLayout()
        Me.tabEwayBill.SuspendLayout()
        Me.tlpIRN.SuspendLayout()
        Me.tlpEwb.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelMain
        '
        Me.TableLayoutPanelMain.ColumnCount = 1
        Me.TableLayoutPanelMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.RowCount = 2
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelMain.Controls.Add(Me.TabControl2, 0, 0)
        Me.TableLayoutPanelMain.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.TableLayoutPanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelMain.Name = "TableLayoutPanelMain"
        Me.TableLayoutPanelMain.TabIndex = 0
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabIRN)
        Me.TabControl2.Controls.Add(Me.tabQRCode)
        Me.TabControl2.Controls.Add(Me.tabEwayBill)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.TabIndex = 1
        '
        'tabIRN
        '
        Me.tabIRN.Controls.Add(Me.tlpIRN)
        Me.tabIRN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabIRN.Text = "E-Invoice (IRN)"
        Me.tabIRN.UseVisualStyleBackColor = True
        Me.tabIRN.Name = "tabIRN"
        '
        'tabQRCode
        '
        Me.tabQRCode.Controls.Add(Me.txtSignedQRCode)
        Me.tabQRCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabQRCode.Text = "Signed QR Code"
        Me.tabQRCode.UseVisualStyleBackColor = True
        Me.tabQRCode.Name = "tabQRCode"
        '
        'tabEwayBill
        '
        Me.tabEwayBill.Controls.Add(Me.tlpEwb)
        Me.tabEwayBill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabEwayBill.Text = "E-Way Bill by IRN"
        Me.tabEwayBill.UseVisualStyleBackColor = True
        Me.tabEwayBill.Name = "tabEwayBill"
        '
        'tlpIRN
        '
        Me.tlpIRN.ColumnCount = 3
        Me.tlpIRN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.tlpIRN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpIRN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpIRN.RowCount = 9
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpIRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpIRN.Controls.Add(Me.lblIrn, 0, 0)
        Me.tlpIRN.Controls.Add(Me.txtIrn, 1, 0)
        Me.tlpIRN.Controls.Add(Me.lblInvNo, 0, 1)
        Me.tlpIRN.Controls.Add(Me.txtInvNo, 1, 1)
        Me.tlpIRN.Controls.Add(Me.lblInvDate, 0, 2)
        Me.tlpIRN.Controls.Add(Me.txtInvDate, 1, 2)
        Me.tlpIRN.Controls.Add(Me.lblParty, 0, 3)
        Me.tlpIRN.Controls.Add(Me.txtParty, 1, 3)
        Me.tlpIRN.Controls.Add(Me.lblBillAmt, 0, 4)
        Me.tlpIRN.Controls.Add(Me.txtBillAmt, 1, 4)
        Me.tlpIRN.Controls.Add(Me.lblAckNo, 0, 5)
        Me.tlpIRN.Controls.Add(Me.txtAckNo, 1, 5)
        Me.tlpIRN.Controls.Add(Me.lblAckDt, 0, 6)
        Me.tlpIRN.Controls.Add(Me.txtAckDt, 1, 6)
        Me.tlpIRN.Controls.Add(Me.lblStatusIrn, 0, 7)
        Me.tlpIRN.Controls.Add(Me.txtIrnStatus, 1, 7)
        Me.tlpIRN.Controls.Add(Me.btnFind, 2, 0)
        Me.tlpIRN.SetColumnSpan(Me.txtInvNo, 2)
        Me.tlpIRN.SetColumnSpan(Me.txtInvDate, 2)
        Me.tlpIRN.SetColumnSpan(Me.txtParty, 2)
        Me.tlpIRN.SetColumnSpan(Me.txtBillAmt, 2)
        Me.tlpIRN.SetColumnSpan(Me.txtAckNo, 2)
        Me.tlpIRN.SetColumnSpan(Me.txtAckDt, 2)
        Me.tlpIRN.SetColumnSpan(Me.txtIrnStatus, 2)
        Me.tlpIRN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpIRN.Name = "tlpIRN"
        Me.tlpIRN.TabIndex = 10
        '
        'lblIrn
        '
        Me.lblIrn.AutoSize = False
        Me.lblIrn.DisableRightButtonSwap = False
        Me.lblIrn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblIrn.SecondaryText = Nothing
        Me.lblIrn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIrn.Text = "IRN"
        Me.lblIrn.Name = "lblIrn"
        '
        'txtIrn
        '
        Me.txtIrn.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtIrn.DecimalPlaces = 0
        Me.txtIrn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIrn.FocusBackColor = System.Drawing.Color.White
        Me.txtIrn.FocusForeColor = System.Drawing.Color.Black
        Me.txtIrn.InlineText = ""
        Me.txtIrn.IsNegativeAllowed = False
        Me.txtIrn.MaxLength = 100
        Me.txtIrn.MaxLines = 0.0R
        Me.txtIrn.MaxValue = 0.0R
        Me.txtIrn.MinValue = 0.0R
        Me.txtIrn.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIrn.ShowSearchButton = False
        Me.txtIrn.SuppressNavigation = False
        Me.txtIrn.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtIrn.Name = "txtIrn"
        Me.txtIrn.TabIndex = 11
        '
        'lblInvNo
        '
        Me.lblInvNo.AutoSize = False
        Me.lblInvNo.DisableRightButtonSwap = False
        Me.lblInvNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInvNo.SecondaryText = Nothing
        Me.lblInvNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInvNo.Text = "Invoice No"
        Me.lblInvNo.Name = "lblInvNo"
        '
        'txtInvNo
        '
        Me.txtInvNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtInvNo.DecimalPlaces = 0
        Me.txtInvNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInvNo.FocusBackColor = System.Drawing.Color.White
        Me.txtInvNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtInvNo.InlineText = ""
        Me.txtInvNo.IsNegativeAllowed = False
        Me.txtInvNo.MaxLength = 50
        Me.txtInvNo.MaxLines = 0.0R
        Me.txtInvNo.MaxValue = 0.0R
        Me.txtInvNo.MinValue = 0.0R
        Me.txtInvNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtInvNo.ShowSearchButton = False
        Me.txtInvNo.SuppressNavigation = False
        Me.txtInvNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtInvNo.ReadOnly = True
        Me.txtInvNo.Name = "txtInvNo"
        Me.txtInvNo.TabIndex = 12
        '
        'lblInvDate
        '
        Me.lblInvDate.AutoSize = False
        Me.lblInvDate.DisableRightButtonSwap = False
        Me.lblInvDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInvDate.SecondaryText = Nothing
        Me.lblInvDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblInvDate.Text = "Invoice Date"
        Me.lblInvDate.Name = "lblInvDate"
        '
        'txtInvDate
        '
        Me.txtInvDate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtInvDate.DecimalPlaces = 0
        Me.txtInvDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInvDate.FocusBackColor = System.Drawing.Color.White
        Me.txtInvDate.FocusForeColor = System.Drawing.Color.Black
        Me.txtInvDate.InlineText = ""
        Me.txtInvDate.IsNegativeAllowed = False
        Me.txtInvDate.MaxLength = 50
        Me.txtInvDate.MaxLines = 0.0R
        Me.txtInvDate.MaxValue = 0.0R
        Me.txtInvDate.MinValue = 0.0R
        Me.txtInvDate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtInvDate.ShowSearchButton = False
        Me.txtInvDate.SuppressNavigation = False
        Me.txtInvDate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtInvDate.ReadOnly = True
        Me.txtInvDate.Name = "txtInvDate"
        Me.txtInvDate.TabIndex = 13
        '
        'lblParty
        '
        Me.lblParty.AutoSize = False
        Me.lblParty.DisableRightButtonSwap = False
        Me.lblParty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblParty.SecondaryText = Nothing
        Me.lblParty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblParty.Text = "Party"
        Me.lblParty.Name = "lblParty"
        '
        'txtParty
        '
        Me.txtParty.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtParty.DecimalPlaces = 0
        Me.txtParty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtParty.FocusBackColor = System.Drawing.Color.White
        Me.txtParty.FocusForeColor = System.Drawing.Color.Black
        Me.txtParty.InlineText = ""
        Me.txtParty.IsNegativeAllowed = False
        Me.txtParty.MaxLength = 200
        Me.txtParty.MaxLines = 0.0R
        Me.txtParty.MaxValue = 0.0R
        Me.txtParty.MinValue = 0.0R
        Me.txtParty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtParty.ShowSearchButton = False
        Me.txtParty.SuppressNavigation = False
        Me.txtParty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtParty.ReadOnly = True
        Me.txtParty.Name = "txtParty"
        Me.txtParty.TabIndex = 14
        '
        'lblBillAmt
        '
        Me.lblBillAmt.AutoSize = False
        Me.lblBillAmt.DisableRightButtonSwap = False
        Me.lblBillAmt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBillAmt.SecondaryText = Nothing
        Me.lblBillAmt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBillAmt.Text = "Bill Amount"
        Me.lblBillAmt.Name = "lblBillAmt"
        '
        'txtBillAmt
        '
        Me.txtBillAmt.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtBillAmt.DecimalPlaces = 0
        Me.txtBillAmt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBillAmt.FocusBackColor = System.Drawing.Color.White
        Me.txtBillAmt.FocusForeColor = System.Drawing.Color.Black
        Me.txtBillAmt.InlineText = ""
        Me.txtBillAmt.IsNegativeAllowed = False
        Me.txtBillAmt.MaxLength = 50
        Me.txtBillAmt.MaxLines = 0.0R
        Me.txtBillAmt.MaxValue = 0.0R
        Me.txtBillAmt.MinValue = 0.0R
        Me.txtBillAmt.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBillAmt.ShowSearchButton = False
        Me.txtBillAmt.SuppressNavigation = False
        Me.txtBillAmt.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtBillAmt.ReadOnly = True
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.TabIndex = 15
        '
        'lblAckNo
        '
        Me.lblAckNo.AutoSize = False
        Me.lblAckNo.DisableRightButtonSwap = False
        Me.lblAckNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAckNo.SecondaryText = Nothing
        Me.lblAckNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAckNo.Text = "Ack No"
        Me.lblAckNo.Name = "lblAckNo"
        '
        'txtAckNo
        '
        Me.txtAckNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtAckNo.DecimalPlaces = 0
        Me.txtAckNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAckNo.FocusBackColor = System.Drawing.Color.White
        Me.txtAckNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtAckNo.InlineText = ""
        Me.txtAckNo.IsNegativeAllowed = False
        Me.txtAckNo.MaxLength = 50
        Me.txtAckNo.MaxLines = 0.0R
        Me.txtAckNo.MaxValue = 0.0R
        Me.txtAckNo.MinValue = 0.0R
        Me.txtAckNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAckNo.ShowSearchButton = False
        Me.txtAckNo.SuppressNavigation = False
        Me.txtAckNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtAckNo.ReadOnly = True
        Me.txtAckNo.Name = "txtAckNo"
        Me.txtAckNo.TabIndex = 16
        '
        'lblAckDt
        '
        Me.lblAckDt.AutoSize = False
        Me.lblAckDt.DisableRightButtonSwap = False
        Me.lblAckDt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAckDt.SecondaryText = Nothing
        Me.lblAckDt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAckDt.Text = "Ack Date"
        Me.lblAckDt.Name = "lblAckDt"
        '
        'txtAckDt
        '
        Me.txtAckDt.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtAckDt.DecimalPlaces = 0
        Me.txtAckDt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAckDt.FocusBackColor = System.Drawing.Color.White
        Me.txtAckDt.FocusForeColor = System.Drawing.Color.Black
        Me.txtAckDt.InlineText = ""
        Me.txtAckDt.IsNegativeAllowed = False
        Me.txtAckDt.MaxLength = 50
        Me.txtAckDt.MaxLines = 0.0R
        Me.txtAckDt.MaxValue = 0.0R
        Me.txtAckDt.MinValue = 0.0R
        Me.txtAckDt.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAckDt.ShowSearchButton = False
        Me.txtAckDt.SuppressNavigation = False
        Me.txtAckDt.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtAckDt.ReadOnly = True
        Me.txtAckDt.Name = "txtAckDt"
        Me.txtAckDt.TabIndex = 17
        '
        'lblStatusIrn
        '
        Me.lblStatusIrn.AutoSize = False
        Me.lblStatusIrn.DisableRightButtonSwap = False
        Me.lblStatusIrn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatusIrn.SecondaryText = Nothing
        Me.lblStatusIrn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatusIrn.Text = "Status"
        Me.lblStatusIrn.Name = "lblStatusIrn"
        '
        'txtIrnStatus
        '
        Me.txtIrnStatus.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtIrnStatus.DecimalPlaces = 0
        Me.txtIrnStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtIrnStatus.FocusBackColor = System.Drawing.Color.White
        Me.txtIrnStatus.FocusForeColor = System.Drawing.Color.Black
        Me.txtIrnStatus.InlineText = ""
        Me.txtIrnStatus.IsNegativeAllowed = False
        Me.txtIrnStatus.MaxLength = 50
        Me.txtIrnStatus.MaxLines = 0.0R
        Me.txtIrnStatus.MaxValue = 0.0R
        Me.txtIrnStatus.MinValue = 0.0R
        Me.txtIrnStatus.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtIrnStatus.ShowSearchButton = False
        Me.txtIrnStatus.SuppressNavigation = False
        Me.txtIrnStatus.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtIrnStatus.ReadOnly = True
        Me.txtIrnStatus.Name = "txtIrnStatus"
        Me.txtIrnStatus.TabIndex = 18
        '
        'btnFind
        '
        Me.btnFind.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFind.FlatAppearance.BorderSize = 0
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFind.Text = "&Find"
        Me.btnFind.UseVisualStyleBackColor = False
        Me.btnFind.Name = "btnFind"
        Me.btnFind.TabIndex = 30
        '
        'txtSignedQRCode
        '
        Me.txtSignedQRCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtSignedQRCode.DecimalPlaces = 0
        Me.txtSignedQRCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSignedQRCode.FocusBackColor = System.Drawing.Color.White
        Me.txtSignedQRCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtSignedQRCode.InlineText = ""
        Me.txtSignedQRCode.IsNegativeAllowed = False
        Me.txtSignedQRCode.MaxLength = 32000
        Me.txtSignedQRCode.MaxLines = 0.0R
        Me.txtSignedQRCode.MaxValue = 0.0R
        Me.txtSignedQRCode.MinValue = 0.0R
        Me.txtSignedQRCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSignedQRCode.ShowSearchButton = False
        Me.txtSignedQRCode.SuppressNavigation = False
        Me.txtSignedQRCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtSignedQRCode.Multiline = True
        Me.txtSignedQRCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSignedQRCode.ReadOnly = True
        Me.txtSignedQRCode.Name = "txtSignedQRCode"
        Me.txtSignedQRCode.TabIndex = 40
        '
        'tlpEwb
        '
        Me.tlpEwb.ColumnCount = 3
        Me.tlpEwb.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.tlpEwb.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEwb.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.tlpEwb.RowCount = 10
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpEwb.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpEwb.Controls.Add(Me.lblEwbIrn, 0, 0)
        Me.tlpEwb.Controls.Add(Me.txtewbirn, 1, 0)
        Me.tlpEwb.Controls.Add(Me.lblTransId, 0, 1)
        Me.tlpEwb.Controls.Add(Me.txtTransId, 1, 1)
        Me.tlpEwb.Controls.Add(Me.lblTransName, 0, 2)
        Me.tlpEwb.Controls.Add(Me.txtTransName, 1, 2)
        Me.tlpEwb.Controls.Add(Me.lblTransMode, 0, 3)
        Me.tlpEwb.Controls.Add(Me.cboTransMode, 1, 3)
        Me.tlpEwb.Controls.Add(Me.lblDistance, 0, 4)
        Me.tlpEwb.Controls.Add(Me.txtDistance, 1, 4)
        Me.tlpEwb.Controls.Add(Me.lblTransDocNo, 0, 5)
        Me.tlpEwb.Controls.Add(Me.txtTransDocNo, 1, 5)
        Me.tlpEwb.Controls.Add(Me.lblVehNo, 0, 6)
        Me.tlpEwb.Controls.Add(Me.txtVehNo, 1, 6)
        Me.tlpEwb.Controls.Add(Me.lblEwbNo, 0, 7)
        Me.tlpEwb.Controls.Add(Me.txtEwbNo, 1, 7)
        Me.tlpEwb.Controls.Add(Me.lblEwbValidTill, 0, 8)
        Me.tlpEwb.Controls.Add(Me.txtEwbValidTill, 1, 8)
        Me.tlpEwb.SetColumnSpan(Me.txtewbirn, 2)
        Me.tlpEwb.SetColumnSpan(Me.txtTransId, 2)
        Me.tlpEwb.SetColumnSpan(Me.txtTransName, 2)
        Me.tlpEwb.SetColumnSpan(Me.cboTransMode, 2)
        Me.tlpEwb.SetColumnSpan(Me.txtDistance, 2)
        Me.tlpEwb.SetColumnSpan(Me.txtTransDocNo, 2)
        Me.tlpEwb.SetColumnSpan(Me.txtVehNo, 2)
        Me.tlpEwb.SetColumnSpan(Me.txtEwbNo, 2)
        Me.tlpEwb.SetColumnSpan(Me.txtEwbValidTill, 2)
        Me.tlpEwb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpEwb.Name = "tlpEwb"
        Me.tlpEwb.TabIndex = 50
        '
        'lblEwbIrn
        '
        Me.lblEwbIrn.AutoSize = False
        Me.lblEwbIrn.DisableRightButtonSwap = False
        Me.lblEwbIrn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEwbIrn.SecondaryText = Nothing
        Me.lblEwbIrn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEwbIrn.Text = "IRN"
        Me.lblEwbIrn.Name = "lblEwbIrn"
        '
        'txtewbirn
        '
        Me.txtewbirn.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtewbirn.DecimalPlaces = 0
        Me.txtewbirn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtewbirn.FocusBackColor = System.Drawing.Color.White
        Me.txtewbirn.FocusForeColor = System.Drawing.Color.Black
        Me.txtewbirn.InlineText = ""
        Me.txtewbirn.IsNegativeAllowed = False
        Me.txtewbirn.MaxLength = 100
        Me.txtewbirn.MaxLines = 0.0R
        Me.txtewbirn.MaxValue = 0.0R
        Me.txtewbirn.MinValue = 0.0R
        Me.txtewbirn.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtewbirn.ShowSearchButton = False
        Me.txtewbirn.SuppressNavigation = False
        Me.txtewbirn.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtewbirn.Name = "txtewbirn"
        Me.txtewbirn.TabIndex = 51
        '
        'lblTransId
        '
        Me.lblTransId.AutoSize = False
        Me.lblTransId.DisableRightButtonSwap = False
        Me.lblTransId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTransId.SecondaryText = Nothing
        Me.lblTransId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTransId.Text = "Transporter ID"
        Me.lblTransId.Name = "lblTransId"
        '
        'txtTransId
        '
        Me.txtTransId.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtTransId.DecimalPlaces = 0
        Me.txtTransId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTransId.FocusBackColor = System.Drawing.Color.White
        Me.txtTransId.FocusForeColor = System.Drawing.Color.Black
        Me.txtTransId.InlineText = ""
        Me.txtTransId.IsNegativeAllowed = False
        Me.txtTransId.MaxLength = 20
        Me.txtTransId.MaxLines = 0.0R
        Me.txtTransId.MaxValue = 0.0R
        Me.txtTransId.MinValue = 0.0R
        Me.txtTransId.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTransId.ShowSearchButton = False
        Me.txtTransId.SuppressNavigation = False
        Me.txtTransId.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtTransId.Name = "txtTransId"
        Me.txtTransId.TabIndex = 52
        '
        'lblTransName
        '
        Me.lblTransName.AutoSize = False
        Me.lblTransName.DisableRightButtonSwap = False
        Me.lblTransName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTransName.SecondaryText = Nothing
        Me.lblTransName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTransName.Text = "Transporter Name"
        Me.lblTransName.Name = "lblTransName"
        '
        'txtTransName
        '
        Me.txtTransName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtTransName.DecimalPlaces = 0
        Me.txtTransName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTransName.FocusBackColor = System.Drawing.Color.White
        Me.txtTransName.FocusForeColor = System.Drawing.Color.Black
        Me.txtTransName.InlineText = ""
        Me.txtTransName.IsNegativeAllowed = False
        Me.txtTransName.MaxLength = 100
        Me.txtTransName.MaxLines = 0.0R
        Me.txtTransName.MaxValue = 0.0R
        Me.txtTransName.MinValue = 0.0R
        Me.txtTransName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTransName.ShowSearchButton = False
        Me.txtTransName.SuppressNavigation = False
        Me.txtTransName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtTransName.Name = "txtTransName"
        Me.txtTransName.TabIndex = 53
        '
        'lblTransMode
        '
        Me.lblTransMode.AutoSize = False
        Me.lblTransMode.DisableRightButtonSwap = False
        Me.lblTransMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTransMode.SecondaryText = Nothing
        Me.lblTransMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTransMode.Text = "Transport Mode"
        Me.lblTransMode.Name = "lblTransMode"
        '
        'cboTransMode
        '
        Me.cboTransMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTransMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTransMode.FocusBackColor = System.Drawing.Color.White
        Me.cboTransMode.FocusForeColor = System.Drawing.Color.Black
        Me.cboTransMode.FormattingEnabled = True
        Me.cboTransMode.StrictItemSelect = False
        Me.cboTransMode.SuppressNavigation = False
        Me.cboTransMode.Name = "cboTransMode"
        Me.cboTransMode.TabIndex = 54
        '
        'lblDistance
        '
        Me.lblDistance.AutoSize = False
        Me.lblDistance.DisableRightButtonSwap = False
        Me.lblDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDistance.SecondaryText = Nothing
        Me.lblDistance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDistance.Text = "Distance (KM)"
        Me.lblDistance.Name = "lblDistance"
        '
        'txtDistance
        '
        Me.txtDistance.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtDistance.DecimalPlaces = 0
        Me.txtDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDistance.FocusBackColor = System.Drawing.Color.White
        Me.txtDistance.FocusForeColor = System.Drawing.Color.Black
        Me.txtDistance.InlineText = ""
        Me.txtDistance.IsNegativeAllowed = False
        Me.txtDistance.MaxLength = 50
        Me.txtDistance.MaxLines = 0.0R
        Me.txtDistance.MaxValue = 0.0R
        Me.txtDistance.MinValue = 0.0R
        Me.txtDistance.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDistance.ShowSearchButton = False
        Me.txtDistance.SuppressNavigation = False
        Me.txtDistance.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDistance.Name = "txtDistance"
        Me.txtDistance.TabIndex = 55
        '
        'lblTransDocNo
        '
        Me.lblTransDocNo.AutoSize = False
        Me.lblTransDocNo.DisableRightButtonSwap = False
        Me.lblTransDocNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTransDocNo.SecondaryText = Nothing
        Me.lblTransDocNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTransDocNo.Text = "Transport Doc No"
        Me.lblTransDocNo.Name = "lblTransDocNo"
        '
        'txtTransDocNo
        '
        Me.txtTransDocNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtTransDocNo.DecimalPlaces = 0
        Me.txtTransDocNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTransDocNo.FocusBackColor = System.Drawing.Color.White
        Me.txtTransDocNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtTransDocNo.InlineText = ""
        Me.txtTransDocNo.IsNegativeAllowed = False
        Me.txtTransDocNo.MaxLength = 20
        Me.txtTransDocNo.MaxLines = 0.0R
        Me.txtTransDocNo.MaxValue = 0.0R
        Me.txtTransDocNo.MinValue = 0.0R
        Me.txtTransDocNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTransDocNo.ShowSearchButton = False
        Me.txtTransDocNo.SuppressNavigation = False
        Me.txtTransDocNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtTransDocNo.Name = "txtTransDocNo"
        Me.txtTransDocNo.TabIndex = 56
        '
        'lblVehNo
        '
        Me.lblVehNo.AutoSize = False
        Me.lblVehNo.DisableRightButtonSwap = False
        Me.lblVehNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVehNo.SecondaryText = Nothing
        Me.lblVehNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVehNo.Text = "Vehicle No"
        Me.lblVehNo.Name = "lblVehNo"
        '
        'txtVehNo
        '
        Me.txtVehNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtVehNo.DecimalPlaces = 0
        Me.txtVehNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVehNo.FocusBackColor = System.Drawing.Color.White
        Me.txtVehNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtVehNo.InlineText = ""
        Me.txtVehNo.IsNegativeAllowed = False
        Me.txtVehNo.MaxLength = 20
        Me.txtVehNo.MaxLines = 0.0R
        Me.txtVehNo.MaxValue = 0.0R
        Me.txtVehNo.MinValue = 0.0R
        Me.txtVehNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVehNo.ShowSearchButton = False
        Me.txtVehNo.SuppressNavigation = False
        Me.txtVehNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtVehNo.Name = "txtVehNo"
        Me.txtVehNo.TabIndex = 57
        '
        'lblEwbNo
        '
        Me.lblEwbNo.AutoSize = False
        Me.lblEwbNo.DisableRightButtonSwap = False
        Me.lblEwbNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEwbNo.SecondaryText = Nothing
        Me.lblEwbNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEwbNo.Text = "E-Way Bill No"
        Me.lblEwbNo.Name = "lblEwbNo"
        '
        'txtEwbNo
        '
        Me.txtEwbNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtEwbNo.DecimalPlaces = 0
        Me.txtEwbNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEwbNo.FocusBackColor = System.Drawing.Color.White
        Me.txtEwbNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtEwbNo.InlineText = ""
        Me.txtEwbNo.IsNegativeAllowed = False
        Me.txtEwbNo.MaxLength = 50
        Me.txtEwbNo.MaxLines = 0.0R
        Me.txtEwbNo.MaxValue = 0.0R
        Me.txtEwbNo.MinValue = 0.0R
        Me.txtEwbNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEwbNo.ShowSearchButton = False
        Me.txtEwbNo.SuppressNavigation = False
        Me.txtEwbNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtEwbNo.ReadOnly = True
        Me.txtEwbNo.Name = "txtEwbNo"
        Me.txtEwbNo.TabIndex = 58
        '
        'lblEwbValidTill
        '
        Me.lblEwbValidTill.AutoSize = False
        Me.lblEwbValidTill.DisableRightButtonSwap = False
        Me.lblEwbValidTill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEwbValidTill.SecondaryText = Nothing
        Me.lblEwbValidTill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEwbValidTill.Text = "Valid Till"
        Me.lblEwbValidTill.Name = "lblEwbValidTill"
        '
        'txtEwbValidTill
        '
        Me.txtEwbValidTill.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtEwbValidTill.DecimalPlaces = 0
        Me.txtEwbValidTill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEwbValidTill.FocusBackColor = System.Drawing.Color.White
        Me.txtEwbValidTill.FocusForeColor = System.Drawing.Color.Black
        Me.txtEwbValidTill.InlineText = ""
        Me.txtEwbValidTill.IsNegativeAllowed = False
        Me.txtEwbValidTill.MaxLength = 50
        Me.txtEwbValidTill.MaxLines = 0.0R
        Me.txtEwbValidTill.MaxValue = 0.0R
        Me.txtEwbValidTill.MinValue = 0.0R
        Me.txtEwbValidTill.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEwbValidTill.ShowSearchButton = False
        Me.txtEwbValidTill.SuppressNavigation = False
        Me.txtEwbValidTill.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtEwbValidTill.ReadOnly = True
        Me.txtEwbValidTill.Name = "txtEwbValidTill"
        Me.txtEwbValidTill.TabIndex = 59
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnGenerateEwb, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.TabIndex = 80
        '
        'btnGenerateEwb
        '
        Me.btnGenerateEwb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGenerateEwb.FlatAppearance.BorderSize = 0
        Me.btnGenerateEwb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateEwb.Text = "&Generate E-Way Bill"
        Me.btnGenerateEwb.UseVisualStyleBackColor = False
        Me.btnGenerateEwb.Name = "btnGenerateEwb"
        Me.btnGenerateEwb.TabIndex = 81
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 82
        '
        'FrmEinvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.Controls.Add(Me.TableLayoutPanelMain)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "FrmEinvoice"
        Me.Text = "E-Invoice"
        Me.CancelButton = Me.btnClose
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tlpEwb.ResumeLayout(False)
        Me.tlpIRN.ResumeLayout(False)
        Me.tabEwayBill.ResumeLayout(False)
        Me.tabQRCode.ResumeLayout(False)
        Me.tabIRN.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TableLayoutPanelMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabIRN As System.Windows.Forms.TabPage
    Friend WithEvents tabQRCode As System.Windows.Forms.TabPage
    Friend WithEvents tabEwayBill As System.Windows.Forms.TabPage
    Friend WithEvents tlpIRN As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblIrn As DCSCustomControls.LabelDCS
    Friend WithEvents txtIrn As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblInvNo As DCSCustomControls.LabelDCS
    Friend WithEvents txtInvNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblInvDate As DCSCustomControls.LabelDCS
    Friend WithEvents txtInvDate As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblParty As DCSCustomControls.LabelDCS
    Friend WithEvents txtParty As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblBillAmt As DCSCustomControls.LabelDCS
    Friend WithEvents txtBillAmt As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblAckNo As DCSCustomControls.LabelDCS
    Friend WithEvents txtAckNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblAckDt As DCSCustomControls.LabelDCS
    Friend WithEvents txtAckDt As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblStatusIrn As DCSCustomControls.LabelDCS
    Friend WithEvents txtIrnStatus As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtSignedQRCode As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpEwb As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblEwbIrn As DCSCustomControls.LabelDCS
    Friend WithEvents txtewbirn As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblTransId As DCSCustomControls.LabelDCS
    Friend WithEvents txtTransId As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblTransName As DCSCustomControls.LabelDCS
    Friend WithEvents txtTransName As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblTransMode As DCSCustomControls.LabelDCS
    Friend WithEvents cboTransMode As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblDistance As DCSCustomControls.LabelDCS
    Friend WithEvents txtDistance As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblTransDocNo As DCSCustomControls.LabelDCS
    Friend WithEvents txtTransDocNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblVehNo As DCSCustomControls.LabelDCS
    Friend WithEvents txtVehNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblEwbNo As DCSCustomControls.LabelDCS
    Friend WithEvents txtEwbNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblEwbValidTill As DCSCustomControls.LabelDCS
    Friend WithEvents txtEwbValidTill As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnGenerateEwb As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
