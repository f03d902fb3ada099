<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmuserActivity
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
        Me.lblFrom = New DCSCustomControls.LabelDCS()
        Me.dtpFrom = New DCSCustomControls.DateTimePickerDCS()
        Me.lblTo = New DCSCustomControls.LabelDCS()
        Me.dtpTo = New DCSCustomControls.DateTimePickerDCS()
        Me.lblUser = New DCSCustomControls.LabelDCS()
        Me.cmbUser = New DCSCustomControls.ComboBoxDCS()
        Me.lblAction = New DCSCustomControls.LabelDCS()
        Me.cmbAction = New DCSCustomControls.ComboBoxDCS()
        Me.lblSearch = New DCSCustomControls.LabelDCS()
        Me.txtSearch = New DCSCustomControls.TextBoxDCS()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.dgvLog = New System.Windows.Forms.DataGridView()
        Me.tlpBottom = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblCount = New DCSCustomControls.LabelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tlpMain.SuspendLayout()
        Me.tlpFilter.SuspendLayout()
        Me.tlpBottom.SuspendLayout()
        CType(Me.dgvLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.tlpFilter, 0, 0)
        Me.tlpMain.Controls.Add(Me.dgvLog, 0, 1)
        Me.tlpMain.Controls.Add(Me.tlpBottom, 0, 2)
        Me.tlpMain.RowCount = 3
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.TabIndex = 0
        '
        'tlpFilter
        '
        Me.tlpFilter.ColumnCount = 6
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 24.0!))
        Me.tlpFilter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.tlpFilter.Controls.Add(Me.lblFrom, 0, 0)
        Me.tlpFilter.Controls.Add(Me.dtpFrom, 0, 1)
        Me.tlpFilter.Controls.Add(Me.lblTo, 1, 0)
        Me.tlpFilter.Controls.Add(Me.dtpTo, 1, 1)
        Me.tlpFilter.Controls.Add(Me.lblUser, 2, 0)
        Me.tlpFilter.Controls.Add(Me.cmbUser, 2, 1)
        Me.tlpFilter.Controls.Add(Me.lblAction, 3, 0)
        Me.tlpFilter.Controls.Add(Me.cmbAction, 3, 1)
        Me.tlpFilter.Controls.Add(Me.lblSearch, 4, 0)
        Me.tlpFilter.Controls.Add(Me.txtSearch, 4, 1)
        Me.tlpFilter.Controls.Add(Me.btnShow, 5, 1)
        Me.tlpFilter.RowCount = 2
        Me.tlpFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpFilter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpFilter.Name = "tlpFilter"
        Me.tlpFilter.TabIndex = 1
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
        Me.lblFrom.TabIndex = 2
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd/MMM/yyyy"
        Me.dtpFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFrom.FocusBackColor = System.Drawing.Color.White
        Me.dtpFrom.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.TabIndex = 3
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
        Me.lblTo.TabIndex = 4
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd/MMM/yyyy"
        Me.dtpTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpTo.FocusBackColor = System.Drawing.Color.White
        Me.dtpTo.FocusForeColor = System.Drawing.Color.Black
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.TabIndex = 5
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.DisableRightButtonSwap = False
        Me.lblUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUser.Name = "lblUser"
        Me.lblUser.SecondaryText = Nothing
        Me.lblUser.Text = "User"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUser.TabIndex = 6
        '
        'cmbUser
        '
        Me.cmbUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FocusBackColor = System.Drawing.Color.White
        Me.cmbUser.FocusForeColor = System.Drawing.Color.Black
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.StrictItemSelect = False
        Me.cmbUser.SuppressNavigation = False
        Me.cmbUser.TabIndex = 7
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.DisableRightButtonSwap = False
        Me.lblAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAction.Name = "lblAction"
        Me.lblAction.SecondaryText = Nothing
        Me.lblAction.Text = "Action"
        Me.lblAction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAction.TabIndex = 8
        '
        'cmbAction
        '
        Me.cmbAction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAction.FocusBackColor = System.Drawing.Color.White
        Me.cmbAction.FocusForeColor = System.Drawing.Color.Black
        Me.cmbAction.FormattingEnabled = True
        Me.cmbAction.Name = "cmbAction"
        Me.cmbAction.StrictItemSelect = False
        Me.cmbAction.SuppressNavigation = False
        Me.cmbAction.TabIndex = 9
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.DisableRightButtonSwap = False
        Me.lblSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.SecondaryText = Nothing
        Me.lblSearch.Text = "Description contains"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSearch.TabIndex = 10
        '
        'txtSearch
        '
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.TabIndex = 11
        '
        'btnShow
        '
        Me.btnShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Text = "&Show"
        Me.btnShow.UseVisualStyleBackColor = True
        Me.btnShow.TabIndex = 12
        '
        'dgvLog
        '
        Me.dgvLog.AllowUserToAddRows = False
        Me.dgvLog.AllowUserToDeleteRows = False
        Me.dgvLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLog.Name = "dgvLog"
        Me.dgvLog.ReadOnly = True
        Me.dgvLog.RowHeadersVisible = False
        Me.dgvLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvLog.TabIndex = 13
        '
        'tlpBottom
        '
        Me.tlpBottom.ColumnCount = 2
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBottom.Controls.Add(Me.lblCount, 0, 0)
        Me.tlpBottom.Controls.Add(Me.btnClose, 1, 0)
        Me.tlpBottom.RowCount = 1
        Me.tlpBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBottom.Name = "tlpBottom"
        Me.tlpBottom.TabIndex = 14
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.DisableRightButtonSwap = False
        Me.lblCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCount.Name = "lblCount"
        Me.lblCount.SecondaryText = Nothing
        Me.lblCount.Text = ""
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCount.TabIndex = 15
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 16
        '
        'frmuserActivity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 520)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmuserActivity"
        Me.Text = "Activity Monitor"
        CType(Me.dgvLog, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblFrom As DCSCustomControls.LabelDCS
    Friend WithEvents dtpFrom As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents lblTo As DCSCustomControls.LabelDCS
    Friend WithEvents dtpTo As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents lblUser As DCSCustomControls.LabelDCS
    Friend WithEvents cmbUser As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblAction As DCSCustomControls.LabelDCS
    Friend WithEvents cmbAction As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblSearch As DCSCustomControls.LabelDCS
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents dgvLog As System.Windows.Forms.DataGridView
    Friend WithEvents tlpBottom As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblCount As DCSCustomControls.LabelDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
