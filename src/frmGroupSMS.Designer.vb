<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroupSMS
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
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.tlpMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.dgvCustomerSupplier = New System.Windows.Forms.DataGridView()
        Me.colSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colCustomer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.flpButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnSendSMS = New System.Windows.Forms.Button()
        Me.lblCharCount = New System.Windows.Forms.Label()
        Me.cboFilterAndFill = New DCSCustomControls.ComboBoxDCS()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtSMS = New DCSCustomControls.TextBoxDCS()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnSaveAPI = New System.Windows.Forms.Button()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.lstTags = New System.Windows.Forms.ListBox()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.txtSMSAPI = New DCSCustomControls.TextBoxDCS()
        Me.chkSelect = New System.Windows.Forms.CheckBox()
        Me.tlpMain.SuspendLayout()
        CType(Me.dgvCustomerSupplier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flpButtons.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtsearch
        '
        Me.txtsearch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.txtsearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsearch.Location = New System.Drawing.Point(3, 100)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(379, 29)
        Me.txtsearch.TabIndex = 1
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 74)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(379, 23)
        Me.LabelDCS1.TabIndex = 0
        Me.LabelDCS1.Text = "Search Customer / Supplier : "
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 385.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.LabelDCS7, 0, 1)
        Me.tlpMain.Controls.Add(Me.LabelDCS1, 0, 3)
        Me.tlpMain.Controls.Add(Me.dgvCustomerSupplier, 0, 6)
        Me.tlpMain.Controls.Add(Me.txtsearch, 0, 4)
        Me.tlpMain.Controls.Add(Me.flpButtons, 1, 7)
        Me.tlpMain.Controls.Add(Me.cboFilterAndFill, 0, 2)
        Me.tlpMain.Controls.Add(Me.TabControl1, 1, 0)
        Me.tlpMain.Controls.Add(Me.chkSelect, 0, 5)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 8
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 9.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 83.39257!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.60743!))
        Me.tlpMain.Size = New System.Drawing.Size(911, 582)
        Me.tlpMain.TabIndex = 0
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS7.Location = New System.Drawing.Point(3, 13)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(379, 23)
        Me.LabelDCS7.TabIndex = 29
        Me.LabelDCS7.Text = "Filter and Fill : "
        '
        'dgvCustomerSupplier
        '
        Me.dgvCustomerSupplier.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomerSupplier.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSelect, Me.colCustomer})
        Me.dgvCustomerSupplier.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCustomerSupplier.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCustomerSupplier.Location = New System.Drawing.Point(3, 167)
        Me.dgvCustomerSupplier.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvCustomerSupplier.Name = "dgvCustomerSupplier"
        Me.tlpMain.SetRowSpan(Me.dgvCustomerSupplier, 2)
        Me.dgvCustomerSupplier.Size = New System.Drawing.Size(379, 411)
        Me.dgvCustomerSupplier.TabIndex = 1
        '
        'colSelect
        '
        Me.colSelect.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.colSelect.HeaderText = "Select"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSelect.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSelect.Width = 84
        '
        'colCustomer
        '
        Me.colCustomer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCustomer.HeaderText = "Customer / Supplier"
        Me.colCustomer.Name = "colCustomer"
        Me.colCustomer.ReadOnly = True
        '
        'flpButtons
        '
        Me.flpButtons.Controls.Add(Me.Button3)
        Me.flpButtons.Controls.Add(Me.btnSendSMS)
        Me.flpButtons.Controls.Add(Me.lblCharCount)
        Me.flpButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpButtons.Location = New System.Drawing.Point(388, 515)
        Me.flpButtons.Name = "flpButtons"
        Me.flpButtons.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.flpButtons.Size = New System.Drawing.Size(520, 64)
        Me.flpButtons.TabIndex = 27
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.Location = New System.Drawing.Point(370, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(147, 58)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnSendSMS
        '
        Me.btnSendSMS.AutoSize = True
        Me.btnSendSMS.Location = New System.Drawing.Point(217, 3)
        Me.btnSendSMS.Name = "btnSendSMS"
        Me.btnSendSMS.Size = New System.Drawing.Size(147, 58)
        Me.btnSendSMS.TabIndex = 0
        Me.btnSendSMS.Text = "Send SMS"
        Me.btnSendSMS.UseVisualStyleBackColor = True
        '
        'lblCharCount
        '
        Me.lblCharCount.AutoSize = True
        Me.lblCharCount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCharCount.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblCharCount.Location = New System.Drawing.Point(75, 41)
        Me.lblCharCount.Name = "lblCharCount"
        Me.lblCharCount.Size = New System.Drawing.Size(136, 23)
        Me.lblCharCount.TabIndex = 3
        Me.lblCharCount.Text = "Character Count"
        '
        'cboFilterAndFill
        '
        Me.cboFilterAndFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboFilterAndFill.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterAndFill.FocusBackColor = System.Drawing.Color.White
        Me.cboFilterAndFill.FocusForeColor = System.Drawing.Color.Black
        Me.cboFilterAndFill.FormattingEnabled = True
        Me.cboFilterAndFill.Items.AddRange(New Object() {"All", "Customer", "Supplier"})
        Me.cboFilterAndFill.Location = New System.Drawing.Point(3, 39)
        Me.cboFilterAndFill.Name = "cboFilterAndFill"
        Me.cboFilterAndFill.Size = New System.Drawing.Size(379, 29)
        Me.cboFilterAndFill.StrictItemSelect = False
        Me.cboFilterAndFill.SuppressNavigation = False
        Me.cboFilterAndFill.TabIndex = 30
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(388, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.tlpMain.SetRowSpan(Me.TabControl1, 7)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(520, 506)
        Me.TabControl1.TabIndex = 31
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtSMS)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(512, 472)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "SMS"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtSMS
        '
        Me.txtSMS.BackColor = System.Drawing.SystemColors.Window
        Me.txtSMS.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[String]
        Me.txtSMS.DecimalPlaces = 0
        Me.txtSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSMS.FocusBackColor = System.Drawing.Color.White
        Me.txtSMS.FocusForeColor = System.Drawing.Color.Black
        Me.txtSMS.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSMS.ForeColor = System.Drawing.Color.Silver
        Me.txtSMS.InlineText = Nothing
        Me.txtSMS.IsNegativeAllowed = False
        Me.txtSMS.Location = New System.Drawing.Point(3, 3)
        Me.txtSMS.MaxLines = 0R
        Me.txtSMS.MaxValue = 0R
        Me.txtSMS.MinValue = 0R
        Me.txtSMS.Multiline = True
        Me.txtSMS.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.ShowSearchButton = False
        Me.txtSMS.Size = New System.Drawing.Size(506, 466)
        Me.txtSMS.SuppressNavigation = False
        Me.txtSMS.TabIndex = 27
        Me.txtSMS.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnSaveAPI)
        Me.TabPage2.Controls.Add(Me.LabelDCS6)
        Me.TabPage2.Controls.Add(Me.lstTags)
        Me.TabPage2.Controls.Add(Me.LabelDCS2)
        Me.TabPage2.Controls.Add(Me.txtSMSAPI)
        Me.TabPage2.Location = New System.Drawing.Point(4, 30)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(512, 472)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnSaveAPI
        '
        Me.btnSaveAPI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAPI.AutoSize = True
        Me.btnSaveAPI.Location = New System.Drawing.Point(344, 407)
        Me.btnSaveAPI.Name = "btnSaveAPI"
        Me.btnSaveAPI.Size = New System.Drawing.Size(161, 58)
        Me.btnSaveAPI.TabIndex = 8
        Me.btnSaveAPI.Text = "Save API"
        Me.btnSaveAPI.UseVisualStyleBackColor = True
        '
        'LabelDCS6
        '
        Me.LabelDCS6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Location = New System.Drawing.Point(341, 5)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(112, 23)
        Me.LabelDCS6.TabIndex = 7
        Me.LabelDCS6.Text = "SMS API Tags"
        '
        'lstTags
        '
        Me.lstTags.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTags.BackColor = System.Drawing.Color.White
        Me.lstTags.FormattingEnabled = True
        Me.lstTags.IntegralHeight = False
        Me.lstTags.ItemHeight = 21
        Me.lstTags.Items.AddRange(New Object() {"<TOMOBILENUMBERS>", "<MESSAGE>"})
        Me.lstTags.Location = New System.Drawing.Point(344, 28)
        Me.lstTags.Name = "lstTags"
        Me.lstTags.Size = New System.Drawing.Size(161, 377)
        Me.lstTags.TabIndex = 6
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Location = New System.Drawing.Point(9, 4)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(74, 23)
        Me.LabelDCS2.TabIndex = 3
        Me.LabelDCS2.Text = "SMS API"
        '
        'txtSMSAPI
        '
        Me.txtSMSAPI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSMSAPI.BackColor = System.Drawing.SystemColors.Window
        Me.txtSMSAPI.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[String]
        Me.txtSMSAPI.DecimalPlaces = 0
        Me.txtSMSAPI.FocusBackColor = System.Drawing.Color.White
        Me.txtSMSAPI.FocusForeColor = System.Drawing.Color.Black
        Me.txtSMSAPI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.txtSMSAPI.ForeColor = System.Drawing.Color.Silver
        Me.txtSMSAPI.InlineText = Nothing
        Me.txtSMSAPI.IsNegativeAllowed = False
        Me.txtSMSAPI.Location = New System.Drawing.Point(6, 28)
        Me.txtSMSAPI.MaxLines = 0R
        Me.txtSMSAPI.MaxValue = 0R
        Me.txtSMSAPI.MinValue = 0R
        Me.txtSMSAPI.Multiline = True
        Me.txtSMSAPI.MyFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMSAPI.Name = "txtSMSAPI"
        Me.txtSMSAPI.ShowSearchButton = False
        Me.txtSMSAPI.Size = New System.Drawing.Size(332, 434)
        Me.txtSMSAPI.SuppressNavigation = False
        Me.txtSMSAPI.TabIndex = 0
        Me.txtSMSAPI.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'chkSelect
        '
        Me.chkSelect.AutoSize = True
        Me.chkSelect.Location = New System.Drawing.Point(3, 137)
        Me.chkSelect.Name = "chkSelect"
        Me.chkSelect.Size = New System.Drawing.Size(182, 23)
        Me.chkSelect.TabIndex = 32
        Me.chkSelect.Text = "Select / Deselect All"
        Me.chkSelect.UseVisualStyleBackColor = True
        '
        'frmGroupSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(911, 582)
        Me.Controls.Add(Me.tlpMain)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmGroupSMS"
        Me.Text = "Group SMS"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        CType(Me.dgvCustomerSupplier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flpButtons.ResumeLayout(False)
        Me.flpButtons.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtsearch As TextBox
    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents dgvCustomerSupplier As DataGridView
    Friend WithEvents flpButtons As FlowLayoutPanel
    Friend WithEvents Button3 As Button
    Friend WithEvents btnSendSMS As Button
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents cboFilterAndFill As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblCharCount As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents txtSMS As DCSCustomControls.TextBoxDCS
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    Friend WithEvents lstTags As ListBox
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSMSAPI As DCSCustomControls.TextBoxDCS
    Friend WithEvents colSelect As DataGridViewCheckBoxColumn
    Friend WithEvents colCustomer As DataGridViewTextBoxColumn
    Friend WithEvents btnSaveAPI As Button
    Friend WithEvents chkSelect As CheckBox
End Class
