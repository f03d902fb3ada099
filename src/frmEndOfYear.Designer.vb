<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEndOfYear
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
        Me.lblCurrentYearCaption = New DCSCustomControls.LabelDCS()
        Me.lblCurrentYear = New DCSCustomControls.LabelDCS()
        Me.lblNewStart = New DCSCustomControls.LabelDCS()
        Me.dtpNewStart = New DCSCustomControls.DateTimePickerDCS()
        Me.lblNewEnd = New DCSCustomControls.LabelDCS()
        Me.dtpNewEnd = New DCSCustomControls.DateTimePickerDCS()
        Me.lblNewCompany = New DCSCustomControls.LabelDCS()
        Me.txtNewCompany = New DCSCustomControls.TextBoxDCS()
        Me.chkLedgers = New System.Windows.Forms.CheckBox()
        Me.lblProfitLedger = New DCSCustomControls.LabelDCS()
        Me.cmbProfitLedger = New DCSCustomControls.ComboBoxDCS()
        Me.chkStock = New System.Windows.Forms.CheckBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.prgStatus = New System.Windows.Forms.ProgressBar()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tlpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpMain.Controls.Add(Me.lblCurrentYearCaption, 0, 0)
        Me.tlpMain.Controls.Add(Me.lblCurrentYear, 1, 0)
        Me.tlpMain.Controls.Add(Me.lblNewStart, 0, 1)
        Me.tlpMain.Controls.Add(Me.dtpNewStart, 1, 1)
        Me.tlpMain.Controls.Add(Me.lblNewEnd, 0, 2)
        Me.tlpMain.Controls.Add(Me.dtpNewEnd, 1, 2)
        Me.tlpMain.Controls.Add(Me.lblNewCompany, 0, 3)
        Me.tlpMain.Controls.Add(Me.txtNewCompany, 1, 3)
        Me.tlpMain.Controls.Add(Me.chkLedgers, 1, 4)
        Me.tlpMain.Controls.Add(Me.lblProfitLedger, 0, 5)
        Me.tlpMain.Controls.Add(Me.cmbProfitLedger, 1, 5)
        Me.tlpMain.Controls.Add(Me.chkStock, 1, 6)
        Me.tlpMain.Controls.Add(Me.btnStart, 1, 7)
        Me.tlpMain.Controls.Add(Me.lblStatus, 0, 8)
        Me.tlpMain.SetColumnSpan(Me.lblStatus, 2)
        Me.tlpMain.Controls.Add(Me.prgStatus, 0, 9)
        Me.tlpMain.SetColumnSpan(Me.prgStatus, 2)
        Me.tlpMain.Controls.Add(Me.btnClose, 1, 10)
        Me.tlpMain.RowCount = 11
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.TabIndex = 0
        '
        'lblCurrentYearCaption
        '
        Me.lblCurrentYearCaption.AutoSize = True
        Me.lblCurrentYearCaption.DisableRightButtonSwap = False
        Me.lblCurrentYearCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCurrentYearCaption.Name = "lblCurrentYearCaption"
        Me.lblCurrentYearCaption.SecondaryText = Nothing
        Me.lblCurrentYearCaption.Text = "Current Financial Year"
        Me.lblCurrentYearCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentYearCaption.TabIndex = 1
        '
        'lblCurrentYear
        '
        Me.lblCurrentYear.AutoSize = True
        Me.lblCurrentYear.DisableRightButtonSwap = False
        Me.lblCurrentYear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCurrentYear.Name = "lblCurrentYear"
        Me.lblCurrentYear.SecondaryText = Nothing
        Me.lblCurrentYear.Text = ""
        Me.lblCurrentYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentYear.TabIndex = 2
        '
        'lblNewStart
        '
        Me.lblNewStart.AutoSize = True
        Me.lblNewStart.DisableRightButtonSwap = False
        Me.lblNewStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNewStart.Name = "lblNewStart"
        Me.lblNewStart.SecondaryText = Nothing
        Me.lblNewStart.Text = "New Year Starts On"
        Me.lblNewStart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewStart.TabIndex = 3
        '
        'dtpNewStart
        '
        Me.dtpNewStart.CustomFormat = "dd/MMM/yyyy"
        Me.dtpNewStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpNewStart.FocusBackColor = System.Drawing.Color.White
        Me.dtpNewStart.FocusForeColor = System.Drawing.Color.Black
        Me.dtpNewStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNewStart.Name = "dtpNewStart"
        Me.dtpNewStart.TabIndex = 4
        '
        'lblNewEnd
        '
        Me.lblNewEnd.AutoSize = True
        Me.lblNewEnd.DisableRightButtonSwap = False
        Me.lblNewEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNewEnd.Name = "lblNewEnd"
        Me.lblNewEnd.SecondaryText = Nothing
        Me.lblNewEnd.Text = "New Year Ends On"
        Me.lblNewEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewEnd.TabIndex = 5
        '
        'dtpNewEnd
        '
        Me.dtpNewEnd.CustomFormat = "dd/MMM/yyyy"
        Me.dtpNewEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpNewEnd.FocusBackColor = System.Drawing.Color.White
        Me.dtpNewEnd.FocusForeColor = System.Drawing.Color.Black
        Me.dtpNewEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNewEnd.Name = "dtpNewEnd"
        Me.dtpNewEnd.TabIndex = 6
        '
        'lblNewCompany
        '
        Me.lblNewCompany.AutoSize = True
        Me.lblNewCompany.DisableRightButtonSwap = False
        Me.lblNewCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNewCompany.Name = "lblNewCompany"
        Me.lblNewCompany.SecondaryText = Nothing
        Me.lblNewCompany.Text = "New Year Company Code"
        Me.lblNewCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewCompany.TabIndex = 7
        '
        'txtNewCompany
        '
        Me.txtNewCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNewCompany.FocusBackColor = System.Drawing.Color.White
        Me.txtNewCompany.FocusForeColor = System.Drawing.Color.Black
        Me.txtNewCompany.Name = "txtNewCompany"
        Me.txtNewCompany.TabIndex = 8
        '
        'chkLedgers
        '
        Me.chkLedgers.AutoSize = True
        Me.chkLedgers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLedgers.Checked = True
        Me.chkLedgers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLedgers.Name = "chkLedgers"
        Me.chkLedgers.Text = "Carry ledger balances"
        Me.chkLedgers.TabIndex = 9
        '
        'lblProfitLedger
        '
        Me.lblProfitLedger.AutoSize = True
        Me.lblProfitLedger.DisableRightButtonSwap = False
        Me.lblProfitLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProfitLedger.Name = "lblProfitLedger"
        Me.lblProfitLedger.SecondaryText = Nothing
        Me.lblProfitLedger.Text = "Profit / Loss Carried To"
        Me.lblProfitLedger.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProfitLedger.TabIndex = 10
        '
        'cmbProfitLedger
        '
        Me.cmbProfitLedger.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbProfitLedger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfitLedger.FocusBackColor = System.Drawing.Color.White
        Me.cmbProfitLedger.FocusForeColor = System.Drawing.Color.Black
        Me.cmbProfitLedger.FormattingEnabled = True
        Me.cmbProfitLedger.Name = "cmbProfitLedger"
        Me.cmbProfitLedger.StrictItemSelect = False
        Me.cmbProfitLedger.SuppressNavigation = False
        Me.cmbProfitLedger.TabIndex = 11
        '
        'chkStock
        '
        Me.chkStock.AutoSize = True
        Me.chkStock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStock.Checked = True
        Me.chkStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkStock.Name = "chkStock"
        Me.chkStock.Text = "Carry closing stock"
        Me.chkStock.TabIndex = 12
        '
        'btnStart
        '
        Me.btnStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Text = "&Start End Of Year"
        Me.btnStart.UseVisualStyleBackColor = True
        Me.btnStart.TabIndex = 13
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.DisableRightButtonSwap = False
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.Text = ""
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStatus.TabIndex = 14
        '
        'prgStatus
        '
        Me.prgStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prgStatus.Name = "prgStatus"
        Me.prgStatus.TabIndex = 15
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 16
        '
        'frmEndOfYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 460)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmEndOfYear"
        Me.Text = "End Of Year"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblCurrentYearCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblCurrentYear As DCSCustomControls.LabelDCS
    Friend WithEvents lblNewStart As DCSCustomControls.LabelDCS
    Friend WithEvents dtpNewStart As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents lblNewEnd As DCSCustomControls.LabelDCS
    Friend WithEvents dtpNewEnd As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents lblNewCompany As DCSCustomControls.LabelDCS
    Friend WithEvents txtNewCompany As DCSCustomControls.TextBoxDCS
    Friend WithEvents chkLedgers As System.Windows.Forms.CheckBox
    Friend WithEvents lblProfitLedger As DCSCustomControls.LabelDCS
    Friend WithEvents cmbProfitLedger As DCSCustomControls.ComboBoxDCS
    Friend WithEvents chkStock As System.Windows.Forms.CheckBox
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
    Friend WithEvents prgStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
