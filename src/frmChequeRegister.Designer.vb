<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChequeRegister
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChequeRegister))
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.dtpToDate = New DCSCustomControls.DateTimePickerDCS()
        Me.dtpFromDate = New DCSCustomControls.DateTimePickerDCS()
        Me.CboVchType = New DCSCustomControls.ComboBoxDCS()
        Me.cboCostCenter = New DCSCustomControls.ComboBoxDCS()
        Me.lblToDate = New DCSCustomControls.LabelDCS()
        Me.lblFromDate = New DCSCustomControls.LabelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblVoucherType = New DCSCustomControls.LabelDCS()
        Me.lblChequeNo = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.CboStatus = New DCSCustomControls.ComboBoxDCS()
        Me.tlpChequeReg = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvChequeDetails = New System.Windows.Forms.DataGridView()
        Me.lblGridDetails = New DCSCustomControls.LabelDCS()
        Me.lblCostCenter = New DCSCustomControls.LabelDCS()
        Me.txtChequeNumber = New DCSCustomControls.TextBoxDCS()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.tlpChequeReg.SuspendLayout()
        CType(Me.dgvChequeDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdShow
        '
        Me.cmdShow.BackColor = System.Drawing.Color.Transparent
        Me.cmdShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdShow.FlatAppearance.BorderSize = 0
        Me.cmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShow.Image = CType(resources.GetObject("cmdShow.Image"), System.Drawing.Image)
        Me.cmdShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdShow.Location = New System.Drawing.Point(3, 4)
        Me.cmdShow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShow.Size = New System.Drawing.Size(114, 44)
        Me.cmdShow.TabIndex = 12
        Me.cmdShow.Text = "Show"
        Me.cmdShow.UseVisualStyleBackColor = False
        '
        'dtpToDate
        '
        Me.dtpToDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpToDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpToDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpToDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(646, 34)
        Me.dtpToDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(127, 25)
        Me.dtpToDate.TabIndex = 9
        Me.dtpToDate.Value = New Date(2017, 12, 2, 0, 0, 0, 0)
        Me.dtpToDate.ValueFormatted = New Date(2017, 12, 2, 0, 0, 0, 0)
        '
        'dtpFromDate
        '
        Me.dtpFromDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFromDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFromDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpFromDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(520, 34)
        Me.dtpFromDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(120, 25)
        Me.dtpFromDate.TabIndex = 7
        Me.dtpFromDate.Value = New Date(2017, 12, 5, 0, 0, 0, 0)
        Me.dtpFromDate.ValueFormatted = New Date(2017, 12, 5, 0, 0, 0, 0)
        '
        'CboVchType
        '
        Me.CboVchType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CboVchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboVchType.FocusBackColor = System.Drawing.Color.White
        Me.CboVchType.FocusForeColor = System.Drawing.Color.Black
        Me.CboVchType.FormattingEnabled = True
        Me.CboVchType.Location = New System.Drawing.Point(393, 34)
        Me.CboVchType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CboVchType.Name = "CboVchType"
        Me.CboVchType.Size = New System.Drawing.Size(121, 25)
        Me.CboVchType.StrictItemSelect = False
        Me.CboVchType.SuppressNavigation = False
        Me.CboVchType.TabIndex = 5
        '
        'cboCostCenter
        '
        Me.cboCostCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCostCenter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCostCenter.FocusBackColor = System.Drawing.Color.White
        Me.cboCostCenter.FocusForeColor = System.Drawing.Color.Black
        Me.cboCostCenter.FormattingEnabled = True
        Me.cboCostCenter.Location = New System.Drawing.Point(252, 34)
        Me.cboCostCenter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboCostCenter.Name = "cboCostCenter"
        Me.cboCostCenter.Size = New System.Drawing.Size(135, 25)
        Me.cboCostCenter.StrictItemSelect = False
        Me.cboCostCenter.SuppressNavigation = False
        Me.cboCostCenter.TabIndex = 3
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.DisableRightButtonSwap = False
        Me.lblToDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblToDate.Location = New System.Drawing.Point(646, 13)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.SecondaryText = Nothing
        Me.lblToDate.Size = New System.Drawing.Size(127, 17)
        Me.lblToDate.TabIndex = 8
        Me.lblToDate.Text = "To"
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.DisableRightButtonSwap = False
        Me.lblFromDate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFromDate.Location = New System.Drawing.Point(520, 13)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.SecondaryText = Nothing
        Me.lblFromDate.Size = New System.Drawing.Size(120, 17)
        Me.lblFromDate.TabIndex = 6
        Me.lblFromDate.Text = "From"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(123, 7)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 38)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblVoucherType
        '
        Me.lblVoucherType.AutoSize = True
        Me.lblVoucherType.DisableRightButtonSwap = False
        Me.lblVoucherType.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblVoucherType.Location = New System.Drawing.Point(393, 13)
        Me.lblVoucherType.Name = "lblVoucherType"
        Me.lblVoucherType.SecondaryText = Nothing
        Me.lblVoucherType.Size = New System.Drawing.Size(121, 17)
        Me.lblVoucherType.TabIndex = 4
        Me.lblVoucherType.Text = "Voucher Type"
        '
        'lblChequeNo
        '
        Me.lblChequeNo.AutoSize = True
        Me.lblChequeNo.DisableRightButtonSwap = False
        Me.lblChequeNo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblChequeNo.Location = New System.Drawing.Point(3, 0)
        Me.lblChequeNo.Name = "lblChequeNo"
        Me.lblChequeNo.SecondaryText = Nothing
        Me.lblChequeNo.Size = New System.Drawing.Size(243, 30)
        Me.lblChequeNo.TabIndex = 0
        Me.lblChequeNo.Text = "Cheque No, Ledger Name / Bank Name / Inv No "
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.88235!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.11765!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnClose, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmdShow, 0, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(922, 4)
        Me.TableLayoutPanelDCS2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 1
        Me.tlpChequeReg.SetRowSpan(Me.TableLayoutPanelDCS2, 2)
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(216, 52)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'CboStatus
        '
        Me.CboStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboStatus.FocusBackColor = System.Drawing.Color.White
        Me.CboStatus.FocusForeColor = System.Drawing.Color.Black
        Me.CboStatus.FormattingEnabled = True
        Me.CboStatus.Location = New System.Drawing.Point(779, 34)
        Me.CboStatus.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CboStatus.Name = "CboStatus"
        Me.CboStatus.Size = New System.Drawing.Size(137, 25)
        Me.CboStatus.StrictItemSelect = False
        Me.CboStatus.SuppressNavigation = False
        Me.CboStatus.TabIndex = 11
        '
        'tlpChequeReg
        '
        Me.tlpChequeReg.ColumnCount = 7
        Me.tlpChequeReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpChequeReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 141.0!))
        Me.tlpChequeReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 127.0!))
        Me.tlpChequeReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 126.0!))
        Me.tlpChequeReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.tlpChequeReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 143.0!))
        Me.tlpChequeReg.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 222.0!))
        Me.tlpChequeReg.Controls.Add(Me.dgvChequeDetails, 0, 3)
        Me.tlpChequeReg.Controls.Add(Me.lblGridDetails, 0, 2)
        Me.tlpChequeReg.Controls.Add(Me.dtpToDate, 4, 1)
        Me.tlpChequeReg.Controls.Add(Me.dtpFromDate, 3, 1)
        Me.tlpChequeReg.Controls.Add(Me.CboVchType, 2, 1)
        Me.tlpChequeReg.Controls.Add(Me.cboCostCenter, 1, 1)
        Me.tlpChequeReg.Controls.Add(Me.lblToDate, 4, 0)
        Me.tlpChequeReg.Controls.Add(Me.lblFromDate, 3, 0)
        Me.tlpChequeReg.Controls.Add(Me.lblVoucherType, 2, 0)
        Me.tlpChequeReg.Controls.Add(Me.lblCostCenter, 1, 0)
        Me.tlpChequeReg.Controls.Add(Me.lblChequeNo, 0, 0)
        Me.tlpChequeReg.Controls.Add(Me.TableLayoutPanelDCS2, 6, 0)
        Me.tlpChequeReg.Controls.Add(Me.txtChequeNumber, 0, 1)
        Me.tlpChequeReg.Controls.Add(Me.lblStatus, 5, 0)
        Me.tlpChequeReg.Controls.Add(Me.CboStatus, 5, 1)
        Me.tlpChequeReg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpChequeReg.Location = New System.Drawing.Point(0, 0)
        Me.tlpChequeReg.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpChequeReg.Name = "tlpChequeReg"
        Me.tlpChequeReg.RowCount = 2
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpChequeReg.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpChequeReg.Size = New System.Drawing.Size(1141, 694)
        Me.tlpChequeReg.TabIndex = 1
        '
        'dgvChequeDetails
        '
        Me.dgvChequeDetails.AllowUserToAddRows = False
        Me.dgvChequeDetails.AllowUserToDeleteRows = False
        Me.dgvChequeDetails.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvChequeDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.dgvChequeDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlpChequeReg.SetColumnSpan(Me.dgvChequeDetails, 7)
        Me.dgvChequeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvChequeDetails.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvChequeDetails.Location = New System.Drawing.Point(3, 94)
        Me.dgvChequeDetails.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvChequeDetails.MultiSelect = False
        Me.dgvChequeDetails.Name = "dgvChequeDetails"
        Me.dgvChequeDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvChequeDetails.Size = New System.Drawing.Size(1135, 596)
        Me.dgvChequeDetails.TabIndex = 16
        '
        'lblGridDetails
        '
        Me.lblGridDetails.AutoSize = True
        Me.lblGridDetails.DisableRightButtonSwap = False
        Me.lblGridDetails.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblGridDetails.Location = New System.Drawing.Point(3, 73)
        Me.lblGridDetails.Name = "lblGridDetails"
        Me.lblGridDetails.SecondaryText = Nothing
        Me.lblGridDetails.Size = New System.Drawing.Size(243, 17)
        Me.lblGridDetails.TabIndex = 15
        Me.lblGridDetails.Text = "Cheque Register Details"
        '
        'lblCostCenter
        '
        Me.lblCostCenter.AutoSize = True
        Me.lblCostCenter.DisableRightButtonSwap = False
        Me.lblCostCenter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostCenter.Location = New System.Drawing.Point(252, 13)
        Me.lblCostCenter.Name = "lblCostCenter"
        Me.lblCostCenter.SecondaryText = Nothing
        Me.lblCostCenter.Size = New System.Drawing.Size(135, 17)
        Me.lblCostCenter.TabIndex = 2
        Me.lblCostCenter.Text = "Cost Center"
        '
        'txtChequeNumber
        '
        Me.txtChequeNumber.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DT_String
        Me.txtChequeNumber.DecimalPlaces = 0
        Me.txtChequeNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtChequeNumber.FocusBackColor = System.Drawing.Color.White
        Me.txtChequeNumber.FocusForeColor = System.Drawing.Color.Black
        Me.txtChequeNumber.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtChequeNumber.ForeColor = System.Drawing.Color.Silver
        Me.txtChequeNumber.InlineText = "Cheque No, Ledger Names / Bank Name / Inv No/ Ledger Name"
        Me.txtChequeNumber.IsNegativeAllowed = False
        Me.txtChequeNumber.Location = New System.Drawing.Point(3, 34)
        Me.txtChequeNumber.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtChequeNumber.MaxLines = 0R
        Me.txtChequeNumber.MaxValue = 0R
        Me.txtChequeNumber.MinValue = 0R
        Me.txtChequeNumber.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtChequeNumber.Name = "txtChequeNumber"
        Me.txtChequeNumber.ShowSearchButton = False
        Me.txtChequeNumber.Size = New System.Drawing.Size(243, 25)
        Me.txtChequeNumber.SuppressNavigation = False
        Me.txtChequeNumber.TabIndex = 1
        Me.txtChequeNumber.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.TF_Normal
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.DisableRightButtonSwap = False
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Location = New System.Drawing.Point(779, 13)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.Size = New System.Drawing.Size(137, 17)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = "Status"
        '
        'frmChequeRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1141, 694)
        Me.Controls.Add(Me.tlpChequeReg)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChequeRegister"
        Me.Text = "Cheque Register"
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.tlpChequeReg.ResumeLayout(False)
        Me.tlpChequeReg.PerformLayout()
        CType(Me.dgvChequeDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpChequeReg As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dtpToDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents dtpFromDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents CboVchType As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cboCostCenter As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblToDate As DCSCustomControls.LabelDCS
    Friend WithEvents lblFromDate As DCSCustomControls.LabelDCS
    Friend WithEvents lblVoucherType As DCSCustomControls.LabelDCS
    Friend WithEvents lblCostCenter As DCSCustomControls.LabelDCS
    Friend WithEvents lblChequeNo As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnClose As Button
    Friend WithEvents cmdShow As Button
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
    Friend WithEvents CboStatus As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtChequeNumber As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblGridDetails As DCSCustomControls.LabelDCS
    Friend WithEvents dgvChequeDetails As DataGridView
End Class
