<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchDeactivator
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
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.dgvItem = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.cmbDisplayStyle = New DCSCustomControls.ComboBoxDCS()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.label = New DCSCustomControls.LabelDCS()
        Me.txtSearch = New DCSCustomControls.TextBoxDCS()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS3, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dgvItem, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS2, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.FlowLayoutPanel1, 1, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblHelp, 0, 3)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 4
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(790, 543)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.LabelDCS3, 2)
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 63)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(784, 19)
        Me.LabelDCS3.TabIndex = 13
        Me.LabelDCS3.Text = "Item List. You can Activate Individual Items / group of items "
        '
        'dgvItem
        '
        Me.dgvItem.AllowUserToAddRows = False
        Me.dgvItem.AllowUserToDeleteRows = False
        Me.dgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.dgvItem, 2)
        Me.dgvItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvItem.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.dgvItem.Location = New System.Drawing.Point(3, 86)
        Me.dgvItem.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgvItem.MultiSelect = False
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvItem.Size = New System.Drawing.Size(784, 404)
        Me.dgvItem.TabIndex = 5
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 3
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanelDCS2, 2)
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 165.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS1, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmbDisplayStyle, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmdShow, 2, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.label, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtSearch, 0, 1)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 2
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.74074!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 59.25926!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(784, 55)
        Me.TableLayoutPanelDCS2.TabIndex = 1
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(513, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(159, 22)
        Me.LabelDCS1.TabIndex = 2
        Me.LabelDCS1.Text = "Display Type"
        '
        'cmbDisplayStyle
        '
        Me.cmbDisplayStyle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDisplayStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayStyle.FocusBackColor = System.Drawing.Color.White
        Me.cmbDisplayStyle.FocusForeColor = System.Drawing.Color.Black
        Me.cmbDisplayStyle.FormattingEnabled = True
        Me.cmbDisplayStyle.Items.AddRange(New Object() {"<ALL ITEMS>", "Orphan Batches", "Negative /Zero Qty Batches", "Active Batches", "Deactive Batches"})
        Me.cmbDisplayStyle.Location = New System.Drawing.Point(513, 26)
        Me.cmbDisplayStyle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbDisplayStyle.MaxLength = 50
        Me.cmbDisplayStyle.Name = "cmbDisplayStyle"
        Me.cmbDisplayStyle.Size = New System.Drawing.Size(159, 29)
        Me.cmbDisplayStyle.StrictItemSelect = False
        Me.cmbDisplayStyle.SuppressNavigation = False
        Me.cmbDisplayStyle.TabIndex = 3
        '
        'cmdShow
        '
        Me.cmdShow.BackColor = System.Drawing.Color.Transparent
        Me.cmdShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdShow.FlatAppearance.BorderSize = 0
        Me.cmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShow.Image = My.Resources.Resources.show
        Me.cmdShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdShow.Location = New System.Drawing.Point(678, 25)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(103, 27)
        Me.cmdShow.TabIndex = 4
        Me.cmdShow.Text = " Show"
        Me.cmdShow.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdShow.UseVisualStyleBackColor = False
        '
        'label
        '
        Me.label.AutoSize = True
        Me.label.DisableRightButtonSwap = False
        Me.label.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.label.Location = New System.Drawing.Point(3, 0)
        Me.label.Name = "label"
        Me.label.SecondaryText = Nothing
        Me.label.Size = New System.Drawing.Size(504, 22)
        Me.label.TabIndex = 0
        Me.label.Text = "Search using Itemname,ItemCode,Batch [AnyWhere]  Click enter to start searching"
        '
        'txtSearch
        '
        Me.txtSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric_Value
        Me.txtSearch.DecimalPlaces = 0
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtSearch.InlineText = Nothing
        Me.txtSearch.IsNegativeAllowed = False
        Me.txtSearch.Location = New System.Drawing.Point(3, 25)
        Me.txtSearch.MaxLines = 0R
        Me.txtSearch.MaxValue = 0R
        Me.txtSearch.MinValue = 0R
        Me.txtSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.ShowSearchButton = False
        Me.txtSearch.Size = New System.Drawing.Size(504, 30)
        Me.txtSearch.SuppressNavigation = False
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.NormalText
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnClose)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSave)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Button1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(161, 497)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(626, 43)
        Me.FlowLayoutPanel1.TabIndex = 14
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(523, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 30)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(310, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(207, 30)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Update To Selected Status"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(181, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(123, 30)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Activate All"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(52, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 30)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Deactivate All"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp.Location = New System.Drawing.Point(3, 494)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(152, 49)
        Me.lblHelp.TabIndex = 15
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmBatchDeactivator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 543)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchDeactivator"
        Me.Text = "Batch Deactivator"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvItem As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents label As DCSCustomControls.LabelDCS
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbDisplayStyle As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
