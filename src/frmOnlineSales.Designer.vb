<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmOnlineSales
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
        Me.tlpTop = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblFrom = New DCSCustomControls.LabelDCS()
        Me.dtpFrom = New DCSCustomControls.DateTimePickerDCS()
        Me.btnSyncOrders = New System.Windows.Forms.Button()
        Me.btnSyncStock = New System.Windows.Forms.Button()
        Me.btnOpenStore = New System.Windows.Forms.Button()
        Me.chkAutoSync = New System.Windows.Forms.CheckBox()
        Me.lblNextSync = New DCSCustomControls.LabelDCS()
        Me.dgvOrders = New System.Windows.Forms.DataGridView()
        Me.tlpDetail = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvLines = New System.Windows.Forms.DataGridView()
        Me.txtLog = New System.Windows.Forms.TextBox()
        Me.tlpBottom = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tlpMain.SuspendLayout()
        Me.tlpTop.SuspendLayout()
        Me.tlpDetail.SuspendLayout()
        Me.tlpBottom.SuspendLayout()
        CType(Me.dgvOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvLines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.tlpTop, 0, 0)
        Me.tlpMain.Controls.Add(Me.dgvOrders, 0, 1)
        Me.tlpMain.Controls.Add(Me.tlpDetail, 0, 2)
        Me.tlpMain.Controls.Add(Me.tlpBottom, 0, 3)
        Me.tlpMain.RowCount = 4
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.TabIndex = 0
        '
        'tlpTop
        '
        Me.tlpTop.ColumnCount = 6
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpTop.Controls.Add(Me.lblFrom, 0, 0)
        Me.tlpTop.Controls.Add(Me.dtpFrom, 0, 1)
        Me.tlpTop.Controls.Add(Me.btnSyncOrders, 1, 1)
        Me.tlpTop.Controls.Add(Me.btnSyncStock, 2, 1)
        Me.tlpTop.Controls.Add(Me.btnOpenStore, 3, 1)
        Me.tlpTop.Controls.Add(Me.chkAutoSync, 4, 1)
        Me.tlpTop.Controls.Add(Me.lblNextSync, 5, 1)
        Me.tlpTop.RowCount = 2
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTop.Name = "tlpTop"
        Me.tlpTop.TabIndex = 1
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.DisableRightButtonSwap = False
        Me.lblFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.SecondaryText = Nothing
        Me.lblFrom.Text = "Orders From"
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
        'btnSyncOrders
        '
        Me.btnSyncOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSyncOrders.Name = "btnSyncOrders"
        Me.btnSyncOrders.Text = "Sync &Orders"
        Me.btnSyncOrders.UseVisualStyleBackColor = True
        Me.btnSyncOrders.TabIndex = 4
        '
        'btnSyncStock
        '
        Me.btnSyncStock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSyncStock.Name = "btnSyncStock"
        Me.btnSyncStock.Text = "Sync &Stock"
        Me.btnSyncStock.UseVisualStyleBackColor = True
        Me.btnSyncStock.TabIndex = 5
        '
        'btnOpenStore
        '
        Me.btnOpenStore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOpenStore.Name = "btnOpenStore"
        Me.btnOpenStore.Text = "&E-Store"
        Me.btnOpenStore.UseVisualStyleBackColor = True
        Me.btnOpenStore.TabIndex = 6
        '
        'chkAutoSync
        '
        Me.chkAutoSync.AutoSize = True
        Me.chkAutoSync.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkAutoSync.Name = "chkAutoSync"
        Me.chkAutoSync.Text = "Automatic"
        Me.chkAutoSync.TabIndex = 7
        '
        'lblNextSync
        '
        Me.lblNextSync.AutoSize = True
        Me.lblNextSync.DisableRightButtonSwap = False
        Me.lblNextSync.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNextSync.Name = "lblNextSync"
        Me.lblNextSync.SecondaryText = Nothing
        Me.lblNextSync.Text = ""
        Me.lblNextSync.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNextSync.TabIndex = 8
        '
        'dgvOrders
        '
        Me.dgvOrders.AllowUserToAddRows = False
        Me.dgvOrders.AllowUserToDeleteRows = False
        Me.dgvOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvOrders.MultiSelect = False
        Me.dgvOrders.Name = "dgvOrders"
        Me.dgvOrders.ReadOnly = True
        Me.dgvOrders.RowHeadersVisible = False
        Me.dgvOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvOrders.TabIndex = 9
        '
        'tlpDetail
        '
        Me.tlpDetail.ColumnCount = 2
        Me.tlpDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpDetail.Controls.Add(Me.dgvLines, 0, 0)
        Me.tlpDetail.Controls.Add(Me.txtLog, 1, 0)
        Me.tlpDetail.RowCount = 1
        Me.tlpDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpDetail.Name = "tlpDetail"
        Me.tlpDetail.TabIndex = 10
        '
        'dgvLines
        '
        Me.dgvLines.AllowUserToAddRows = False
        Me.dgvLines.AllowUserToDeleteRows = False
        Me.dgvLines.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLines.Name = "dgvLines"
        Me.dgvLines.ReadOnly = True
        Me.dgvLines.RowHeadersVisible = False
        Me.dgvLines.TabIndex = 11
        '
        'txtLog
        '
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.TabIndex = 12
        '
        'tlpBottom
        '
        Me.tlpBottom.ColumnCount = 2
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.tlpBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBottom.Controls.Add(Me.lblStatus, 0, 0)
        Me.tlpBottom.Controls.Add(Me.btnClose, 1, 0)
        Me.tlpBottom.RowCount = 1
        Me.tlpBottom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBottom.Name = "tlpBottom"
        Me.tlpBottom.TabIndex = 13
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.DisableRightButtonSwap = False
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.Text = ""
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.TabIndex = 14
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 15
        '
        'frmOnlineSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmOnlineSales"
        Me.Text = "Ecommerce Synchronisation"
        CType(Me.dgvOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvLines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.tlpTop.ResumeLayout(False)
        Me.tlpTop.PerformLayout()
        Me.tlpDetail.ResumeLayout(False)
        Me.tlpDetail.PerformLayout()
        Me.tlpBottom.ResumeLayout(False)
        Me.tlpBottom.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents tlpTop As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblFrom As DCSCustomControls.LabelDCS
    Friend WithEvents dtpFrom As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents btnSyncOrders As System.Windows.Forms.Button
    Friend WithEvents btnSyncStock As System.Windows.Forms.Button
    Friend WithEvents btnOpenStore As System.Windows.Forms.Button
    Friend WithEvents chkAutoSync As System.Windows.Forms.CheckBox
    Friend WithEvents lblNextSync As DCSCustomControls.LabelDCS
    Friend WithEvents dgvOrders As System.Windows.Forms.DataGridView
    Friend WithEvents tlpDetail As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvLines As System.Windows.Forms.DataGridView
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents tlpBottom As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
