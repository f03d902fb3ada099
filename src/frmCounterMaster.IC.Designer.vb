Partial Class frmCounterMaster
    Inherits System.Windows.Forms.Form

    ' Creates and lays out the 63 controls declared in frmCounterMaster.Designer.vb:
    ' left the system tree; right, from top to bottom, the counter header (system, user, cost
    ' centre, counter ID, status), the issue (open) and receipt (close) panels side by side, the
    ' open counters beside the filtered history with its totals, and the printable summary with
    ' the printer and its buttons.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.trvMain = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.lblSystemName = New DCSCustomControls.LabelDCS()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.cbouserledger = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS20 = New DCSCustomControls.LabelDCS()
        Me.cmbCostCentre = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS21 = New DCSCustomControls.LabelDCS()
        Me.txtCounterID = New DCSCustomControls.LabelDCS()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.PANELISSUE = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.DtpIssueDate = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.dtpIssueTime = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.txtIssueamount = New DCSCustomControls.TextBoxDCS()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSaveIssue = New System.Windows.Forms.Button()
        Me.PANELRECEIPT = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.dtpreceiptdate = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.dtpReceiptTime = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.txtReceiptAmount = New DCSCustomControls.TextBoxDCS()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnSaveReceipt = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS26 = New DCSCustomControls.LabelDCS()
        Me.dgvOpenCounters = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS22 = New DCSCustomControls.LabelDCS()
        Me.dtpfrom = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS23 = New DCSCustomControls.LabelDCS()
        Me.dtpTo = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS24 = New DCSCustomControls.LabelDCS()
        Me.cboSystem = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS25 = New DCSCustomControls.LabelDCS()
        Me.cboUser = New DCSCustomControls.ComboBoxDCS()
        Me.dgvCounterHistory = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.txtTotalCashIssued = New DCSCustomControls.LabelDCS()
        Me.txtCollectionasPersoftware = New DCSCustomControls.LabelDCS()
        Me.txtActualCash = New DCSCustomControls.LabelDCS()
        Me.txtShortorExcess = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtPrintData = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.cboActivePrinter = New DCSCustomControls.ComboBoxDCS()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.buttonSMS = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        CType(Me.dgvOpenCounters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCounterHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1: system tree | counter work area
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanelDCS1.RowCount = 1
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.trvMain, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS2, 1, 0)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'trvMain
        '
        Me.trvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvMain.HideSelection = False
        Me.trvMain.ImageList = Me.ImageList1
        Me.trvMain.Name = "trvMain"
        Me.trvMain.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TableLayoutPanelDCS2: header, issue | receipt, open counters | history, summary
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TableLayoutPanelDCS2.RowCount = 4
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS3, 0, 0)
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.TableLayoutPanelDCS3, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.PANELISSUE, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.PANELRECEIPT, 1, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS4, 0, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS6, 1, 2)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS7, 0, 3)
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.TableLayoutPanelDCS7, 2)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.TabIndex = 1
        '
        'TableLayoutPanelDCS3: counter header
        '
        SetGrid(Me.TableLayoutPanelDCS3, "TableLayoutPanelDCS3", 9, 1)
        AddCell(Me.TableLayoutPanelDCS3, Me.LabelDCS1, "LabelDCS1", "System", 0, 0)
        AddCell(Me.TableLayoutPanelDCS3, Me.lblSystemName, "lblSystemName", "", 1, 0)
        AddCell(Me.TableLayoutPanelDCS3, Me.LabelDCS9, "LabelDCS9", "User", 2, 0)
        AddCell(Me.TableLayoutPanelDCS3, Me.cbouserledger, "cbouserledger", "", 3, 0)
        AddCell(Me.TableLayoutPanelDCS3, Me.LabelDCS20, "LabelDCS20", "Cost Centre", 4, 0)
        AddCell(Me.TableLayoutPanelDCS3, Me.cmbCostCentre, "cmbCostCentre", "", 5, 0)
        AddCell(Me.TableLayoutPanelDCS3, Me.LabelDCS21, "LabelDCS21", "Counter ID", 6, 0)
        AddCell(Me.TableLayoutPanelDCS3, Me.txtCounterID, "txtCounterID", "#?", 7, 0)
        AddCell(Me.TableLayoutPanelDCS3, Me.lblStatus, "lblStatus", "", 8, 0)
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        '
        'PANELISSUE: opening a counter with its cash
        '
        SetGrid(Me.PANELISSUE, "PANELISSUE", 2, 5)
        AddCell(Me.PANELISSUE, Me.LabelDCS2, "LabelDCS2", "Open Counter / Cash Issue", 0, 0, 2)
        AddCell(Me.PANELISSUE, Me.LabelDCS3, "LabelDCS3", "Issue Date", 0, 1)
        AddCell(Me.PANELISSUE, Me.DtpIssueDate, "DtpIssueDate", "", 1, 1)
        AddCell(Me.PANELISSUE, Me.LabelDCS4, "LabelDCS4", "Issue Time", 0, 2)
        AddCell(Me.PANELISSUE, Me.dtpIssueTime, "dtpIssueTime", "", 1, 2)
        AddCell(Me.PANELISSUE, Me.LabelDCS5, "LabelDCS5", "Opening Cash", 0, 3)
        AddCell(Me.PANELISSUE, Me.txtIssueamount, "txtIssueamount", "0", 1, 3)
        AddCell(Me.PANELISSUE, Me.Button1, "Button1", "Denomination", 0, 4)
        AddCell(Me.PANELISSUE, Me.btnSaveIssue, "btnSaveIssue", "Open Counter", 1, 4)
        '
        'PANELRECEIPT: closing a counter with the cash counted
        '
        SetGrid(Me.PANELRECEIPT, "PANELRECEIPT", 2, 5)
        AddCell(Me.PANELRECEIPT, Me.LabelDCS10, "LabelDCS10", "Close Counter / Cash Receipt", 0, 0, 2)
        AddCell(Me.PANELRECEIPT, Me.LabelDCS6, "LabelDCS6", "Receipt Date", 0, 1)
        AddCell(Me.PANELRECEIPT, Me.dtpreceiptdate, "dtpreceiptdate", "", 1, 1)
        AddCell(Me.PANELRECEIPT, Me.LabelDCS7, "LabelDCS7", "Receipt Time", 0, 2)
        AddCell(Me.PANELRECEIPT, Me.dtpReceiptTime, "dtpReceiptTime", "", 1, 2)
        AddCell(Me.PANELRECEIPT, Me.LabelDCS8, "LabelDCS8", "Cash Received", 0, 3)
        AddCell(Me.PANELRECEIPT, Me.txtReceiptAmount, "txtReceiptAmount", "0", 1, 3)
        AddCell(Me.PANELRECEIPT, Me.Button2, "Button2", "Denomination", 0, 4)
        AddCell(Me.PANELRECEIPT, Me.btnSaveReceipt, "btnSaveReceipt", "Close Counter", 1, 4)
        '
        'Dates and times
        '
        For Each dtp As DCSCustomControls.DateTimePickerDCS In New DCSCustomControls.DateTimePickerDCS() {Me.DtpIssueDate, Me.dtpreceiptdate, Me.dtpfrom, Me.dtpTo}
            dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            dtp.CustomFormat = "dd-MMM-yyyy"
        Next
        For Each dtp As DCSCustomControls.DateTimePickerDCS In New DCSCustomControls.DateTimePickerDCS() {Me.dtpIssueTime, Me.dtpReceiptTime}
            dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            dtp.CustomFormat = "hh:mm tt"
            dtp.ShowUpDown = True
        Next
        Me.txtIssueamount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtReceiptAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanelDCS4: counters open now
        '
        SetGrid(Me.TableLayoutPanelDCS4, "TableLayoutPanelDCS4", 1, 2)
        AddCell(Me.TableLayoutPanelDCS4, Me.LabelDCS26, "LabelDCS26", "Open Counters", 0, 0)
        AddCell(Me.TableLayoutPanelDCS4, Me.dgvOpenCounters, "dgvOpenCounters", "", 0, 1)
        Me.TableLayoutPanelDCS4.RowStyles(1).SizeType = System.Windows.Forms.SizeType.Percent
        Me.TableLayoutPanelDCS4.RowStyles(1).Height = 100.0!
        '
        'TableLayoutPanelDCS6: history filters, closed counters and their totals
        '
        SetGrid(Me.TableLayoutPanelDCS6, "TableLayoutPanelDCS6", 8, 3)
        AddCell(Me.TableLayoutPanelDCS6, Me.LabelDCS22, "LabelDCS22", "From", 0, 0)
        AddCell(Me.TableLayoutPanelDCS6, Me.dtpfrom, "dtpfrom", "", 1, 0)
        AddCell(Me.TableLayoutPanelDCS6, Me.LabelDCS23, "LabelDCS23", "To", 2, 0)
        AddCell(Me.TableLayoutPanelDCS6, Me.dtpTo, "dtpTo", "", 3, 0)
        AddCell(Me.TableLayoutPanelDCS6, Me.LabelDCS24, "LabelDCS24", "System", 4, 0)
        AddCell(Me.TableLayoutPanelDCS6, Me.cboSystem, "cboSystem", "", 5, 0)
        AddCell(Me.TableLayoutPanelDCS6, Me.LabelDCS25, "LabelDCS25", "User", 6, 0)
        AddCell(Me.TableLayoutPanelDCS6, Me.cboUser, "cboUser", "", 7, 0)
        AddCell(Me.TableLayoutPanelDCS6, Me.dgvCounterHistory, "dgvCounterHistory", "", 0, 1, 8)
        AddCell(Me.TableLayoutPanelDCS6, Me.TableLayoutPanelDCS5, "TableLayoutPanelDCS5", "", 0, 2, 8)
        Me.TableLayoutPanelDCS6.RowStyles(1).SizeType = System.Windows.Forms.SizeType.Percent
        Me.TableLayoutPanelDCS6.RowStyles(1).Height = 100.0!
        Me.TableLayoutPanelDCS6.RowStyles(2).Height = 60.0!
        '
        'TableLayoutPanelDCS5: totals of the history
        '
        SetGrid(Me.TableLayoutPanelDCS5, "TableLayoutPanelDCS5", 4, 2)
        AddCell(Me.TableLayoutPanelDCS5, Me.LabelDCS12, "LabelDCS12", "Total Cash Issued", 0, 0)
        AddCell(Me.TableLayoutPanelDCS5, Me.LabelDCS13, "LabelDCS13", "Collection as per Software", 1, 0)
        AddCell(Me.TableLayoutPanelDCS5, Me.LabelDCS14, "LabelDCS14", "Actual Cash", 2, 0)
        AddCell(Me.TableLayoutPanelDCS5, Me.LabelDCS15, "LabelDCS15", "Short / Excess", 3, 0)
        AddCell(Me.TableLayoutPanelDCS5, Me.txtTotalCashIssued, "txtTotalCashIssued", "0000", 0, 1)
        AddCell(Me.TableLayoutPanelDCS5, Me.txtCollectionasPersoftware, "txtCollectionasPersoftware", "0000", 1, 1)
        AddCell(Me.TableLayoutPanelDCS5, Me.txtActualCash, "txtActualCash", "0000", 2, 1)
        AddCell(Me.TableLayoutPanelDCS5, Me.txtShortorExcess, "txtShortorExcess", "0000", 3, 1)
        '
        'TableLayoutPanelDCS7: counter summary to print, printer and buttons
        '
        SetGrid(Me.TableLayoutPanelDCS7, "TableLayoutPanelDCS7", 5, 2)
        AddCell(Me.TableLayoutPanelDCS7, Me.txtPrintData, "txtPrintData", "", 0, 0, 5)
        AddCell(Me.TableLayoutPanelDCS7, Me.LabelDCS11, "LabelDCS11", "Printer", 0, 1)
        AddCell(Me.TableLayoutPanelDCS7, Me.cboActivePrinter, "cboActivePrinter", "", 1, 1)
        AddCell(Me.TableLayoutPanelDCS7, Me.btnPrint, "btnPrint", "Print", 2, 1)
        AddCell(Me.TableLayoutPanelDCS7, Me.buttonSMS, "buttonSMS", "SMS", 3, 1)
        AddCell(Me.TableLayoutPanelDCS7, Me.Button4, "Button4", "More", 4, 1)
        Me.TableLayoutPanelDCS7.RowStyles(0).SizeType = System.Windows.Forms.SizeType.Percent
        Me.TableLayoutPanelDCS7.RowStyles(0).Height = 100.0!
        Me.txtPrintData.Multiline = True
        Me.txtPrintData.ReadOnly = True
        Me.txtPrintData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPrintData.WordWrap = False
        '
        'Grids
        '
        For Each dgv As System.Windows.Forms.DataGridView In New System.Windows.Forms.DataGridView() {Me.dgvOpenCounters, Me.dgvCounterHistory}
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.ReadOnly = True
            dgv.RowHeadersVisible = False
            dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Next
        '
        'frmCounterMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 680)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.KeyPreview = True
        Me.Name = "frmCounterMaster"
        Me.Text = "Counter Management"
        CType(Me.dgvOpenCounters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCounterHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>A table panel of the given columns (equal widths) and rows (30 pixels each).</summary>
    Private Sub SetGrid(ByVal tlp As System.Windows.Forms.TableLayoutPanel, ByVal Name As String, ByVal Columns As Integer, ByVal Rows As Integer)
        tlp.Name = Name
        tlp.Dock = System.Windows.Forms.DockStyle.Fill
        tlp.ColumnCount = Columns
        For i As Integer = 1 To Columns
            tlp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0! / Columns))
        Next
        tlp.RowCount = Rows
        For i As Integer = 1 To Rows
            tlp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Next
    End Sub

    ''' <summary>Places a control, filling its cell, with its name, caption and tab order.</summary>
    Private Sub AddCell(ByVal tlp As System.Windows.Forms.TableLayoutPanel, ByVal ctl As System.Windows.Forms.Control, ByVal Name As String, ByVal Caption As String, ByVal Column As Integer, ByVal Row As Integer, Optional ByVal ColumnSpan As Integer = 1)
        ctl.Name = Name
        ctl.Dock = System.Windows.Forms.DockStyle.Fill
        If Caption <> "" Then ctl.Text = Caption
        ctl.TabIndex = tlp.Controls.Count
        If TypeOf ctl Is System.Windows.Forms.Label Then CType(ctl, System.Windows.Forms.Label).TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        tlp.Controls.Add(ctl, Column, Row)
        If ColumnSpan > 1 Then tlp.SetColumnSpan(ctl, ColumnSpan)
    End Sub
End Class
