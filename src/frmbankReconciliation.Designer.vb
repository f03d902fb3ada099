<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmbankReconciliation
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tlpMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlpFilter = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBank = New DCSCustomControls.LabelDCS()
        Me.cmbBank = New DCSCustomControls.ComboBoxDCS()
        Me.lblFrom = New DCSCustomControls.LabelDCS()
        Me.dtpFrom = New DCSCustomControls.DateTimePickerDCS()
        Me.lblTo = New DCSCustomControls.LabelDCS()
        Me.dtpTo = New DCSCustomControls.DateTimePickerDCS()
        Me.chkUnreconciledOnly = New System.Windows.Forms.CheckBox()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.dgvEntries = New System.Windows.Forms.DataGridView()
        Me.tlpBottom = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblBooksCaption = New DCSCustomControls.LabelDCS()
        Me.lblBooks = New DCSCustomControls.LabelDCS()
        Me.lblDepositsCaption = New DCSCustomControls.LabelDCS()
        Me.lblDeposits = New DCSCustomControls.LabelDCS()
        Me.lblWithdrawalsCaption = New DCSCustomControls.LabelDCS()
        Me.lblWithdrawals = New DCSCustomControls.LabelDCS()
        Me.lblBankBalanceCaption = New DCSCustomControls.LabelDCS()
        Me.lblBankBalance = New DCSCustomControls.LabelDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tlpMain.SuspendLayout()
        Me.tlpFilter.SuspendLayout()
        Me.tlpBottom.SuspendLayout()
        CType(Me.dgvEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.tlpFilter, 0, 0)
        Me.tlpMain.Controls.Add(Me.dgvEntries, 0, 1)
        Me.tlpMain.Controls.Add(Me.tlpBottom, 0, 2)
        Me.tlpMain.RowCount = 3
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.TabIndex = 0
        '
        'tlpFilter
        '
        Me.tlpFilter.ColumnCount = 5
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpFilter.Controls.Add(Me.lblBank, 0, 0)
        Me.tlpFilter.Controls.Add(Me.cmbBank, 0, 1)
        Me.tlpFilter.Controls.Add(Me.lblFrom, 1, 0)
        Me.tlpFilter.Controls.Add(Me.dtpFrom, 1, 1)
        Me.tlpFilter.Controls.Add(Me.lblTo, 2, 0)
        Me.tlpFilter.Controls.Add(Me.dtpTo, 2, 1)
        Me.tlpFilter.Controls.Add(Me.chkUnreconciledOnly, 3, 1)
        Me.tlpFilter.Controls.Add(Me.btnShow, 4, 1)
        Me.tlpFilter.RowCount = 2
        Me.tlpFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFilter.Name = "tlpFilter"
        Me.tlpFilter.TabIndex = 1
        '
        'lblBank
        '
        Me.lblBank.AutoSize = True
        Me.lblBank.DisableRightButtonSwap = False
        Me.lblBank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBank.Name = "lblBank"
        Me.lblBank.SecondaryText = Nothing
        Me.lblBank.Text = "Bank"
        Me.lblBank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBank.TabIndex = 2
        '
        'cmbBank
        '
        Me.cmbBank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBank.FocusBackColor = System.Drawing.Color.White
        Me.cmbBank.FocusForeColor = System.Drawing.Color.Black
        Me.cmbBank.FormattingEnabled = True
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.StrictItemSelect = False
        Me.cmbBank.SuppressNavigation = False
        Me.cmbBank.TabIndex = 3
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.DisableRightButtonSwap = False
        Me.lblFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.SecondaryText = Nothing
        Me.lblFrom.Text = "From"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFrom.TabIndex = 4
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MMM/yyyy"
        Me.dtpFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFrom.FocusBackColor = System.Drawing.Color.White
        Me.dtpFrom.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.TabIndex = 5
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.DisableRightButtonSwap = False
        Me.lblTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTo.Name = "lblTo"
        Me.lblTo.SecondaryText = Nothing
        Me.lblTo.Text = "To"
        Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTo.TabIndex = 6
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MMM/yyyy"
        Me.dtpTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpTo.FocusBackColor = System.Drawing.Color.White
        Me.dtpTo.FocusForeColor = System.Drawing.Color.Black
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.TabIndex = 7
        '
        'chkUnreconciledOnly
        '
        Me.chkUnreconciledOnly.AutoSize = True
        Me.chkUnreconciledOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnreconciledOnly.Checked = True
        Me.chkUnreconciledOnly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkUnreconciledOnly.Name = "chkUnreconciledOnly"
        Me.chkUnreconciledOnly.Text = "Unreconciled entries only"
        Me.chkUnreconciledOnly.TabIndex = 8
        '
        'btnShow
        '
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Text = "&Show"
        Me.btnShow.UseVisualStyleBackColor = True
        Me.btnShow.TabIndex = 9
        '
        'dgvEntries
        '
        Me.dgvEntries.AllowUserToAddRows = False
        Me.dgvEntries.AllowUserToDeleteRows = False
        Me.dgvEntries.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEntries.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEntries.Name = "dgvEntries"
        Me.dgvEntries.RowHeadersVisible = False
        Me.dgvEntries.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvEntries.TabIndex = 10
        '
        'tlpBottom
        '
        Me.tlpBottom.ColumnCount = 6
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.tlpBottom.Controls.Add(Me.lblBooksCaption, 0, 0)
        Me.tlpBottom.Controls.Add(Me.lblBooks, 0, 1)
        Me.tlpBottom.Controls.Add(Me.lblDepositsCaption, 1, 0)
        Me.tlpBottom.Controls.Add(Me.lblDeposits, 1, 1)
        Me.tlpBottom.Controls.Add(Me.lblWithdrawalsCaption, 2, 0)
        Me.tlpBottom.Controls.Add(Me.lblWithdrawals, 2, 1)
        Me.tlpBottom.Controls.Add(Me.lblBankBalanceCaption, 3, 0)
        Me.tlpBottom.Controls.Add(Me.lblBankBalance, 3, 1)
        Me.tlpBottom.Controls.Add(Me.btnSave, 4, 1)
        Me.tlpBottom.Controls.Add(Me.btnClose, 5, 1)
        Me.tlpBottom.RowCount = 2
        Me.tlpBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBottom.Name = "tlpBottom"
        Me.tlpBottom.TabIndex = 11
        '
        'lblBooksCaption
        '
        Me.lblBooksCaption.AutoSize = True
        Me.lblBooksCaption.DisableRightButtonSwap = False
        Me.lblBooksCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBooksCaption.Name = "lblBooksCaption"
        Me.lblBooksCaption.SecondaryText = Nothing
        Me.lblBooksCaption.Text = "Balance as per Books"
        Me.lblBooksCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBooksCaption.TabIndex = 12
        '
        'lblBooks
        '
        Me.lblBooks.AutoSize = True
        Me.lblBooks.DisableRightButtonSwap = False
        Me.lblBooks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBooks.Name = "lblBooks"
        Me.lblBooks.SecondaryText = Nothing
        Me.lblBooks.Text = "0.00"
        Me.lblBooks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBooks.TabIndex = 13
        '
        'lblDepositsCaption
        '
        Me.lblDepositsCaption.AutoSize = True
        Me.lblDepositsCaption.DisableRightButtonSwap = False
        Me.lblDepositsCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDepositsCaption.Name = "lblDepositsCaption"
        Me.lblDepositsCaption.SecondaryText = Nothing
        Me.lblDepositsCaption.Text = "Deposits not in Bank"
        Me.lblDepositsCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDepositsCaption.TabIndex = 14
        '
        'lblDeposits
        '
        Me.lblDeposits.AutoSize = True
        Me.lblDeposits.DisableRightButtonSwap = False
        Me.lblDeposits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeposits.Name = "lblDeposits"
        Me.lblDeposits.SecondaryText = Nothing
        Me.lblDeposits.Text = "0.00"
        Me.lblDeposits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDeposits.TabIndex = 15
        '
        'lblWithdrawalsCaption
        '
        Me.lblWithdrawalsCaption.AutoSize = True
        Me.lblWithdrawalsCaption.DisableRightButtonSwap = False
        Me.lblWithdrawalsCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWithdrawalsCaption.Name = "lblWithdrawalsCaption"
        Me.lblWithdrawalsCaption.SecondaryText = Nothing
        Me.lblWithdrawalsCaption.Text = "Withdrawals not in Bank"
        Me.lblWithdrawalsCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWithdrawalsCaption.TabIndex = 16
        '
        'lblWithdrawals
        '
        Me.lblWithdrawals.AutoSize = True
        Me.lblWithdrawals.DisableRightButtonSwap = False
        Me.lblWithdrawals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblWithdrawals.Name = "lblWithdrawals"
        Me.lblWithdrawals.SecondaryText = Nothing
        Me.lblWithdrawals.Text = "0.00"
        Me.lblWithdrawals.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblWithdrawals.TabIndex = 17
        '
        'lblBankBalanceCaption
        '
        Me.lblBankBalanceCaption.AutoSize = True
        Me.lblBankBalanceCaption.DisableRightButtonSwap = False
        Me.lblBankBalanceCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBankBalanceCaption.Name = "lblBankBalanceCaption"
        Me.lblBankBalanceCaption.SecondaryText = Nothing
        Me.lblBankBalanceCaption.Text = "Balance as per Bank"
        Me.lblBankBalanceCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBankBalanceCaption.TabIndex = 18
        '
        'lblBankBalance
        '
        Me.lblBankBalance.AutoSize = True
        Me.lblBankBalance.DisableRightButtonSwap = False
        Me.lblBankBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBankBalance.Name = "lblBankBalance"
        Me.lblBankBalance.SecondaryText = Nothing
        Me.lblBankBalance.Text = "0.00"
        Me.lblBankBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBankBalance.TabIndex = 19
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.TabIndex = 20
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 21
        '
        'frmbankReconciliation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmbankReconciliation"
        Me.Text = "Bank Reconciliation"
        CType(Me.dgvEntries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.tlpFilter.ResumeLayout(False)
        Me.tlpFilter.PerformLayout()
        Me.tlpBottom.ResumeLayout(False)
        Me.tlpBottom.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents tlpFilter As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblBank As DCSCustomControls.LabelDCS
    Friend WithEvents cmbBank As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblFrom As DCSCustomControls.LabelDCS
    Friend WithEvents dtpFrom As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents lblTo As DCSCustomControls.LabelDCS
    Friend WithEvents dtpTo As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents chkUnreconciledOnly As System.Windows.Forms.CheckBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents dgvEntries As System.Windows.Forms.DataGridView
    Friend WithEvents tlpBottom As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblBooksCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblBooks As DCSCustomControls.LabelDCS
    Friend WithEvents lblDepositsCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblDeposits As DCSCustomControls.LabelDCS
    Friend WithEvents lblWithdrawalsCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblWithdrawals As DCSCustomControls.LabelDCS
    Friend WithEvents lblBankBalanceCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblBankBalance As DCSCustomControls.LabelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
