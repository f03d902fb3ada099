<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroupItem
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblFinished = New DCSCustomControls.LabelDCS()
        Me.txtFinishedItem = New DCSCustomControls.TextBoxDCS()
        Me.dvgFinishedItem = New System.Windows.Forms.DataGridView()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.lblItem = New DCSCustomControls.LabelDCS()
        Me.txtItemName = New DCSCustomControls.TextBoxDCS()
        Me.DvgRawMaterial = New System.Windows.Forms.DataGridView()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnDelete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnFill = New System.Windows.Forms.Button()
        Me.cboUnit = New DCSCustomControls.ComboBoxDCS()
        Me.lblUnit = New DCSCustomControls.LabelDCS()
        Me.txtQty = New DCSCustomControls.TextBoxDCS()
        Me.lblqty = New DCSCustomControls.LabelDCS()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dvgFinishedItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DvgRawMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 4
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.1207!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.29085!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.84021!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 9.853529!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanel1, 0, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblFinished, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtFinishedItem, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dvgFinishedItem, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS2, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblItem, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtItemName, 0, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DvgRawMaterial, 0, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnFill, 3, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cboUnit, 2, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblUnit, 2, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtQty, 1, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblqty, 1, 3)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 8
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.61157!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.04959!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.644628!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.785124!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.404959!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.09091!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(751, 484)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnSave, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 424)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(355, 45)
        Me.TableLayoutPanel1.TabIndex = 36
        '
        'BtnSave
        '
        Me.BtnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Image = My.Resources.Resources.save211
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(3, 3)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(171, 39)
        Me.BtnSave.TabIndex = 22
        Me.BtnSave.Text = "Save [F5]"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(180, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(172, 39)
        Me.btnClose.TabIndex = 23
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblFinished
        '
        Me.lblFinished.AutoSize = True
        Me.lblFinished.DisableRightButtonSwap = False
        Me.lblFinished.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFinished.Location = New System.Drawing.Point(3, 9)
        Me.lblFinished.Name = "lblFinished"
        Me.lblFinished.SecondaryText = Nothing
        Me.lblFinished.Size = New System.Drawing.Size(355, 23)
        Me.lblFinished.TabIndex = 0
        Me.lblFinished.Text = "Finished Product:"
        '
        'txtFinishedItem
        '
        Me.txtFinishedItem.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.MixAlphaNumeric
        Me.txtFinishedItem.DecimalPlaces = 0
        Me.txtFinishedItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFinishedItem.FocusBackColor = System.Drawing.Color.White
        Me.txtFinishedItem.FocusForeColor = System.Drawing.Color.Black
        Me.txtFinishedItem.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtFinishedItem.ForeColor = System.Drawing.Color.Silver
        Me.txtFinishedItem.InlineText = Nothing
        Me.txtFinishedItem.IsNegativeAllowed = False
        Me.txtFinishedItem.Location = New System.Drawing.Point(3, 36)
        Me.txtFinishedItem.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtFinishedItem.MaxLines = 0.0R
        Me.txtFinishedItem.MaxValue = 0.0R
        Me.txtFinishedItem.MinValue = 0.0R
        Me.txtFinishedItem.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFinishedItem.Name = "txtFinishedItem"
        Me.txtFinishedItem.ShowSearchButton = False
        Me.txtFinishedItem.Size = New System.Drawing.Size(355, 30)
        Me.txtFinishedItem.SuppressNavigation = False
        Me.txtFinishedItem.TabIndex = 1
        Me.txtFinishedItem.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'dvgFinishedItem
        '
        Me.dvgFinishedItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.dvgFinishedItem, 3)
        Me.dvgFinishedItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dvgFinishedItem.Location = New System.Drawing.Point(364, 3)
        Me.dvgFinishedItem.Name = "dvgFinishedItem"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.dvgFinishedItem, 2)
        Me.dvgFinishedItem.Size = New System.Drawing.Size(384, 94)
        Me.dvgFinishedItem.TabIndex = 2
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.BackColor = System.Drawing.Color.Gray
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.LabelDCS2, 4)
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 105)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(745, 32)
        Me.LabelDCS2.TabIndex = 3
        Me.LabelDCS2.Text = "RawMaterials"
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.DisableRightButtonSwap = False
        Me.lblItem.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblItem.Location = New System.Drawing.Point(3, 142)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.SecondaryText = Nothing
        Me.lblItem.Size = New System.Drawing.Size(355, 23)
        Me.lblItem.TabIndex = 2
        Me.lblItem.Text = "ItemName :"
        '
        'txtItemName
        '
        Me.txtItemName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.MixAlphaNumeric
        Me.txtItemName.DecimalPlaces = 0
        Me.txtItemName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemName.FocusBackColor = System.Drawing.Color.White
        Me.txtItemName.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItemName.ForeColor = System.Drawing.Color.Silver
        Me.txtItemName.InlineText = Nothing
        Me.txtItemName.IsNegativeAllowed = False
        Me.txtItemName.Location = New System.Drawing.Point(3, 168)
        Me.txtItemName.MaxLines = 0.0R
        Me.txtItemName.MaxValue = 0.0R
        Me.txtItemName.MinValue = 0.0R
        Me.txtItemName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.ShowSearchButton = False
        Me.txtItemName.Size = New System.Drawing.Size(355, 30)
        Me.txtItemName.SuppressNavigation = False
        Me.txtItemName.TabIndex = 3
        Me.txtItemName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'DvgRawMaterial
        '
        Me.DvgRawMaterial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DvgRawMaterial.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemName, Me.Unit, Me.Qty, Me.BtnDelete})
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.DvgRawMaterial, 4)
        Me.DvgRawMaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DvgRawMaterial.Location = New System.Drawing.Point(3, 199)
        Me.DvgRawMaterial.Name = "DvgRawMaterial"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.DvgRawMaterial, 2)
        Me.DvgRawMaterial.Size = New System.Drawing.Size(745, 219)
        Me.DvgRawMaterial.TabIndex = 9
        '
        'ItemName
        '
        Me.ItemName.HeaderText = "Item Name"
        Me.ItemName.Name = "ItemName"
        '
        'Unit
        '
        Me.Unit.HeaderText = "Unit"
        Me.Unit.Name = "Unit"
        '
        'Qty
        '
        Me.Qty.HeaderText = "Qty"
        Me.Qty.Name = "Qty"
        '
        'BtnDelete
        '
        Me.BtnDelete.HeaderText = "Delete"
        Me.BtnDelete.Name = "BtnDelete"
        '
        'btnFill
        '
        Me.btnFill.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFill.Image = My.Resources.Resources.add
        Me.btnFill.Location = New System.Drawing.Point(679, 168)
        Me.btnFill.Name = "btnFill"
        Me.btnFill.Size = New System.Drawing.Size(69, 25)
        Me.btnFill.TabIndex = 8
        Me.btnFill.UseVisualStyleBackColor = True
        '
        'cboUnit
        '
        Me.cboUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnit.FocusBackColor = System.Drawing.Color.White
        Me.cboUnit.FocusForeColor = System.Drawing.Color.Black
        Me.cboUnit.FormattingEnabled = True
        Me.cboUnit.Location = New System.Drawing.Point(531, 168)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(142, 29)
        Me.cboUnit.StrictItemSelect = False
        Me.cboUnit.SuppressNavigation = False
        Me.cboUnit.TabIndex = 7
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.DisableRightButtonSwap = False
        Me.lblUnit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUnit.Location = New System.Drawing.Point(531, 142)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.SecondaryText = Nothing
        Me.lblUnit.Size = New System.Drawing.Size(142, 23)
        Me.lblUnit.TabIndex = 6
        Me.lblUnit.Text = "Unit"
        '
        'txtQty
        '
        Me.txtQty.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.MixAlphaNumeric
        Me.txtQty.DecimalPlaces = 0
        Me.txtQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtQty.FocusBackColor = System.Drawing.Color.White
        Me.txtQty.FocusForeColor = System.Drawing.Color.Black
        Me.txtQty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtQty.ForeColor = System.Drawing.Color.Silver
        Me.txtQty.InlineText = Nothing
        Me.txtQty.IsNegativeAllowed = False
        Me.txtQty.Location = New System.Drawing.Point(364, 168)
        Me.txtQty.MaxLines = 0.0R
        Me.txtQty.MaxValue = 0.0R
        Me.txtQty.MinValue = 0.0R
        Me.txtQty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.ShowSearchButton = False
        Me.txtQty.Size = New System.Drawing.Size(161, 30)
        Me.txtQty.SuppressNavigation = False
        Me.txtQty.TabIndex = 5
        Me.txtQty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'lblqty
        '
        Me.lblqty.AutoSize = True
        Me.lblqty.DisableRightButtonSwap = False
        Me.lblqty.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblqty.Location = New System.Drawing.Point(364, 142)
        Me.lblqty.Name = "lblqty"
        Me.lblqty.SecondaryText = Nothing
        Me.lblqty.Size = New System.Drawing.Size(161, 23)
        Me.lblqty.TabIndex = 4
        Me.lblqty.Text = "Qty"
        '
        'frmGroupItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 484)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmGroupItem"
        Me.Text = "GroupItem"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dvgFinishedItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DvgRawMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblFinished As DCSCustomControls.LabelDCS
    Friend WithEvents txtFinishedItem As DCSCustomControls.TextBoxDCS
    Friend WithEvents dvgFinishedItem As System.Windows.Forms.DataGridView
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblItem As DCSCustomControls.LabelDCS
    Friend WithEvents txtItemName As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblUnit As DCSCustomControls.LabelDCS
    Friend WithEvents lblqty As DCSCustomControls.LabelDCS
    Friend WithEvents DvgRawMaterial As Windows.Forms.DataGridView
    Friend WithEvents cboUnit As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtQty As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnFill As Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents BtnSave As Windows.Forms.Button
    Friend WithEvents btnClose As Windows.Forms.Button
    Friend WithEvents ItemName As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Unit As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qty As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnDelete As Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
End Class
