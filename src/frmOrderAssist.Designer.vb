<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmOrderAssist
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tlpMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvPrevRates = New System.Windows.Forms.DataGridView()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.cmbParty = New DCSCustomControls.LabelDCS()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.dtpFrom = New DCSCustomControls.DateTimePickerDCS()
        Me.DtpTo = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.chkROL = New System.Windows.Forms.CheckBox()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.txtDays = New DCSCustomControls.TextBoxDCS()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.tlpGrids = New DCSCustomControls.TableLayoutPanelDCS()
        Me.dgvSales = New System.Windows.Forms.DataGridView()
        Me.Month = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sales = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblSalesCaption = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.dgvItem = New System.Windows.Forms.DataGridView()
        Me.tlpMain.SuspendLayout()
        CType(Me.dgvPrevRates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.tlpGrids.SuspendLayout()
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 591.0!))
        Me.tlpMain.Controls.Add(Me.dgvPrevRates, 0, 3)
        Me.tlpMain.Controls.Add(Me.LabelDCS7, 0, 2)
        Me.tlpMain.Controls.Add(Me.TableLayoutPanelDCS1, 0, 0)
        Me.tlpMain.Controls.Add(Me.tlpGrids, 0, 1)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 4
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 71.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 104.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpMain.Size = New System.Drawing.Size(993, 531)
        Me.tlpMain.TabIndex = 0
        '
        'dgvPrevRates
        '
        Me.dgvPrevRates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlpMain.SetColumnSpan(Me.dgvPrevRates, 2)
        Me.dgvPrevRates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPrevRates.Location = New System.Drawing.Point(3, 430)
        Me.dgvPrevRates.Name = "dgvPrevRates"
        Me.dgvPrevRates.Size = New System.Drawing.Size(987, 98)
        Me.dgvPrevRates.TabIndex = 2
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Location = New System.Drawing.Point(3, 407)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(120, 20)
        Me.LabelDCS7.TabIndex = 3
        Me.LabelDCS7.Text = "Previous Rates"
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 1
        Me.tlpMain.SetColumnSpan(Me.TableLayoutPanelDCS1, 2)
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS3, 0, 0)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 1
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(987, 65)
        Me.TableLayoutPanelDCS1.TabIndex = 5
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 9
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanelDCS3, 2)
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.964758!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.01762!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.01762!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 124.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.cmbParty, 0, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.btnLoad, 8, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.dtpFrom, 1, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.DtpTo, 2, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.LabelDCS3, 1, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.LabelDCS4, 2, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.chkROL, 3, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.LabelDCS5, 3, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.txtDays, 6, 1)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.btnApply, 7, 0)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 2
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 43.63636!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 56.36364!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(981, 57)
        Me.TableLayoutPanelDCS3.TabIndex = 1
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 1)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(294, 23)
        Me.LabelDCS1.TabIndex = 0
        Me.LabelDCS1.Text = "Party"
        '
        'cmbParty
        '
        Me.cmbParty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmbParty.DisableRightButtonSwap = False
        Me.cmbParty.Location = New System.Drawing.Point(4, 28)
        Me.cmbParty.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbParty.Name = "cmbParty"
        Me.cmbParty.SecondaryText = Nothing
        Me.cmbParty.Size = New System.Drawing.Size(292, 24)
        Me.cmbParty.TabIndex = 3
        Me.cmbParty.Text = "..."
        '
        'btnLoad
        '
        Me.btnLoad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoad.Location = New System.Drawing.Point(858, 3)
        Me.btnLoad.Name = "btnLoad"
        Me.TableLayoutPanelDCS3.SetRowSpan(Me.btnLoad, 2)
        Me.btnLoad.Size = New System.Drawing.Size(120, 51)
        Me.btnLoad.TabIndex = 8
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFrom.FocusBackColor = System.Drawing.Color.White
        Me.dtpFrom.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(303, 27)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(91, 29)
        Me.dtpFrom.TabIndex = 0
        Me.dtpFrom.Value = New Date(2019, 11, 25, 0, 0, 0, 0)
        Me.dtpFrom.ValueFormatted = New Date(2019, 11, 25, 0, 0, 0, 0)
        '
        'DtpTo
        '
        Me.DtpTo.CustomFormat = "dd-MMM-yyyy"
        Me.DtpTo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DtpTo.FocusBackColor = System.Drawing.Color.White
        Me.DtpTo.FocusForeColor = System.Drawing.Color.Black
        Me.DtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpTo.Location = New System.Drawing.Point(400, 27)
        Me.DtpTo.Name = "DtpTo"
        Me.DtpTo.Size = New System.Drawing.Size(94, 29)
        Me.DtpTo.TabIndex = 1
        Me.DtpTo.Value = New Date(2019, 11, 25, 0, 0, 0, 0)
        Me.DtpTo.ValueFormatted = New Date(2019, 11, 25, 0, 0, 0, 0)
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(303, 1)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(91, 23)
        Me.LabelDCS3.TabIndex = 3
        Me.LabelDCS3.Text = "FromDate"
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(400, 1)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(94, 23)
        Me.LabelDCS4.TabIndex = 4
        Me.LabelDCS4.Text = "ToDate"
        '
        'chkROL
        '
        Me.chkROL.AutoSize = True
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.chkROL, 4)
        Me.chkROL.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.chkROL.Location = New System.Drawing.Point(500, 3)
        Me.chkROL.Name = "chkROL"
        Me.chkROL.Size = New System.Drawing.Size(252, 18)
        Me.chkROL.TabIndex = 2
        Me.chkROL.Text = "ROL based Stock Order Method"
        Me.chkROL.UseVisualStyleBackColor = True
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.LabelDCS5, 3)
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS5.Location = New System.Drawing.Point(500, 24)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(152, 33)
        Me.LabelDCS5.TabIndex = 5
        Me.LabelDCS5.Text = "Maintain Stock for days"
        Me.LabelDCS5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDays
        '
        Me.txtDays.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DATA_NUMERIC
        Me.txtDays.DecimalPlaces = 0
        Me.txtDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDays.FocusBackColor = System.Drawing.Color.White
        Me.txtDays.FocusForeColor = System.Drawing.Color.Black
        Me.txtDays.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDays.ForeColor = System.Drawing.Color.Silver
        Me.txtDays.InlineText = Nothing
        Me.txtDays.IsNegativeAllowed = False
        Me.txtDays.Location = New System.Drawing.Point(658, 27)
        Me.txtDays.MaxLines = 0.0R
        Me.txtDays.MaxValue = 0.0R
        Me.txtDays.MinValue = 0.0R
        Me.txtDays.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.ShowSearchButton = False
        Me.txtDays.Size = New System.Drawing.Size(94, 30)
        Me.txtDays.SuppressNavigation = False
        Me.txtDays.TabIndex = 6
        Me.txtDays.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NONE
        '
        'btnApply
        '
        Me.btnApply.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnApply.Location = New System.Drawing.Point(758, 3)
        Me.btnApply.Name = "btnApply"
        Me.TableLayoutPanelDCS3.SetRowSpan(Me.btnApply, 2)
        Me.btnApply.Size = New System.Drawing.Size(94, 51)
        Me.btnApply.TabIndex = 7
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'tlpGrids
        '
        Me.tlpGrids.ColumnCount = 2
        Me.tlpMain.SetColumnSpan(Me.tlpGrids, 2)
        Me.tlpGrids.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGrids.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 271.0!))
        Me.tlpGrids.Controls.Add(Me.dgvSales, 1, 1)
        Me.tlpGrids.Controls.Add(Me.lblSalesCaption, 1, 0)
        Me.tlpGrids.Controls.Add(Me.LabelDCS6, 0, 0)
        Me.tlpGrids.Controls.Add(Me.dgvItem, 0, 1)
        Me.tlpGrids.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpGrids.Location = New System.Drawing.Point(3, 74)
        Me.tlpGrids.Name = "tlpGrids"
        Me.tlpGrids.RowCount = 2
        Me.tlpGrids.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.878788!))
        Me.tlpGrids.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 92.12122!))
        Me.tlpGrids.Size = New System.Drawing.Size(987, 330)
        Me.tlpGrids.TabIndex = 3
        '
        'dgvSales
        '
        Me.dgvSales.AllowUserToAddRows = False
        Me.dgvSales.AllowUserToDeleteRows = False
        Me.dgvSales.AllowUserToOrderColumns = True
        Me.dgvSales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Month, Me.Sales})
        Me.dgvSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSales.Location = New System.Drawing.Point(719, 28)
        Me.dgvSales.Name = "dgvSales"
        Me.dgvSales.RowHeadersVisible = False
        Me.dgvSales.Size = New System.Drawing.Size(265, 299)
        Me.dgvSales.TabIndex = 0
        '
        'Month
        '
        Me.Month.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Month.HeaderText = "Month"
        Me.Month.Name = "Month"
        Me.Month.ReadOnly = True
        '
        'Sales
        '
        Me.Sales.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Sales.HeaderText = "Sales"
        Me.Sales.Name = "Sales"
        Me.Sales.ReadOnly = True
        '
        'lblSalesCaption
        '
        Me.lblSalesCaption.AutoSize = True
        Me.lblSalesCaption.DisableRightButtonSwap = False
        Me.lblSalesCaption.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSalesCaption.Location = New System.Drawing.Point(719, 2)
        Me.lblSalesCaption.Name = "lblSalesCaption"
        Me.lblSalesCaption.SecondaryText = Nothing
        Me.lblSalesCaption.Size = New System.Drawing.Size(265, 23)
        Me.lblSalesCaption.TabIndex = 1
        Me.lblSalesCaption.Text = "MonthlySales"
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS6.Location = New System.Drawing.Point(3, 2)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(710, 23)
        Me.LabelDCS6.TabIndex = 4
        Me.LabelDCS6.Text = "Items to reorder"
        '
        'dgvItem
        '
        Me.dgvItem.AllowUserToAddRows = False
        Me.dgvItem.AllowUserToDeleteRows = False
        Me.dgvItem.AllowUserToResizeRows = False
        Me.dgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItem.Location = New System.Drawing.Point(3, 28)
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.Size = New System.Drawing.Size(710, 299)
        Me.dgvItem.TabIndex = 2
        '
        'frmOrderAssist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 531)
        Me.Controls.Add(Me.tlpMain)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmOrderAssist"
        Me.Text = "Order Assistant"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        CType(Me.dgvPrevRates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.PerformLayout()
        Me.tlpGrids.ResumeLayout(False)
        Me.tlpGrids.PerformLayout()
        CType(Me.dgvSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS3 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dtpFrom As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents DtpTo As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents chkROL As CheckBox
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents txtDays As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnApply As Button
    Friend WithEvents dgvItem As DataGridView
    Friend WithEvents tlpGrids As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvSales As DataGridView
    Friend WithEvents lblSalesCaption As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    Friend WithEvents dgvPrevRates As DataGridView
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents btnLoad As Button
    Friend WithEvents cmbParty As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents Month As DataGridViewTextBoxColumn
    Friend WithEvents Sales As DataGridViewTextBoxColumn
End Class
