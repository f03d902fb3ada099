<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPricelist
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
        Me.lblMessage = New DCSCustomControls.LabelDCS()
        Me.dgvItem = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cmbmanufacturer = New DCSCustomControls.ComboBoxDCS()
        Me.cmbcategory = New DCSCustomControls.ComboBoxDCS()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.label = New DCSCustomControls.LabelDCS()
        Me.txtSearch = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.65823!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.34177!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS3, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblMessage, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dgvItem, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS2, 0, 0)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 4
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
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
        Me.LabelDCS3.Text = "Item table ( Instant Edit feature). Click on a cell and drag downwards to copy fir" & _
    "st row Srate Percentage to selected Columns. ( Multi select rows/ cells with mous" & _
    "e)"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblMessage, 2)
        Me.lblMessage.DisableRightButtonSwap = False
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.ForeColor = System.Drawing.Color.White
        Me.lblMessage.Location = New System.Drawing.Point(3, 514)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.SecondaryText = Nothing
        Me.lblMessage.Size = New System.Drawing.Size(784, 29)
        Me.lblMessage.TabIndex = 12
        Me.lblMessage.Text = "[ Item Rates and Percentages will save to database instatly. no seperate Save But" & _
    "ton is provided]"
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
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvItem.Size = New System.Drawing.Size(784, 424)
        Me.dgvItem.TabIndex = 0
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 5
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanelDCS2, 2)
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 165.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 192.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 109.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnClose, 5, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmbmanufacturer, 1, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmbcategory, 2, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.cmdShow, 3, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.label, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.txtSearch, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS1, 1, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS2, 2, 0)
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
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(712, 25)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(69, 27)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'cmbmanufacturer
        '
        Me.cmbmanufacturer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbmanufacturer.FocusBackColor = System.Drawing.Color.White
        Me.cmbmanufacturer.FocusForeColor = System.Drawing.Color.Black
        Me.cmbmanufacturer.FormattingEnabled = True
        Me.cmbmanufacturer.Items.AddRange(New Object() {"Tourists", "Families", "Seniors", "Business Traveler", "Deletgates", "Politicians", "Celebrities"})
        Me.cmbmanufacturer.Location = New System.Drawing.Point(246, 26)
        Me.cmbmanufacturer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbmanufacturer.MaxLength = 50
        Me.cmbmanufacturer.Name = "cmbmanufacturer"
        Me.cmbmanufacturer.Size = New System.Drawing.Size(159, 29)
        Me.cmbmanufacturer.StrictItemSelect = False
        Me.cmbmanufacturer.SuppressNavigation = False
        Me.cmbmanufacturer.TabIndex = 13
        '
        'cmbcategory
        '
        Me.cmbcategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbcategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbcategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbcategory.FocusBackColor = System.Drawing.Color.White
        Me.cmbcategory.FocusForeColor = System.Drawing.Color.Black
        Me.cmbcategory.FormattingEnabled = True
        Me.cmbcategory.Items.AddRange(New Object() {"Tourists", "Families", "Seniors", "Business Traveler", "Deletgates", "Politicians", "Celebrities"})
        Me.cmbcategory.Location = New System.Drawing.Point(411, 26)
        Me.cmbcategory.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmbcategory.MaxLength = 50
        Me.cmbcategory.Name = "cmbcategory"
        Me.cmbcategory.Size = New System.Drawing.Size(186, 29)
        Me.cmbcategory.StrictItemSelect = False
        Me.cmbcategory.SuppressNavigation = False
        Me.cmbcategory.TabIndex = 12
        '
        'cmdShow
        '
        Me.cmdShow.BackColor = System.Drawing.Color.Transparent
        Me.cmdShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdShow.FlatAppearance.BorderSize = 0
        Me.cmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShow.Image = My.Resources.Resources.show
        Me.cmdShow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdShow.Location = New System.Drawing.Point(603, 25)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(103, 27)
        Me.cmdShow.TabIndex = 11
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
        Me.label.Size = New System.Drawing.Size(237, 22)
        Me.label.TabIndex = 0
        Me.label.Text = "Search using Itemname,ItemCode,Batch [AnyWhere]  Click enter to start searching"
        '
        'txtSearch
        '
        Me.txtSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.strings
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
        Me.txtSearch.Size = New System.Drawing.Size(237, 30)
        Me.txtSearch.SuppressNavigation = False
        Me.txtSearch.TabIndex = 1
        Me.txtSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.InBox
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(246, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(159, 22)
        Me.LabelDCS1.TabIndex = 14
        Me.LabelDCS1.Text = "Manufacturer Wise"
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(411, 0)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(186, 22)
        Me.LabelDCS2.TabIndex = 15
        Me.LabelDCS2.Text = "Category Wise"
        '
        'frmPricelist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 543)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPricelist"
        Me.Text = "Pricelist"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents dgvItem As System.Windows.Forms.DataGridView
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents label As DCSCustomControls.LabelDCS
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents lblMessage As DCSCustomControls.LabelDCS
    Friend WithEvents cmbcategory As DCSCustomControls.ComboBoxDCS
    Friend WithEvents cmbmanufacturer As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
