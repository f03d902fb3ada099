Partial Class frmOffers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Forms Designer
    'It can be modified using the Windows Forms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOffers))
        Me.TextBoxDCS1.MaxValue = 0R
        Me.TextBoxDCS1.MinValue = 0R
        Me.TextBoxDCS1.Multiline = True
        Me.TextBoxDCS1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS1.Name = "TextBoxDCS1"
        Me.TableLayoutPanelDCS6.SetRowSpan(Me.TextBoxDCS1, 4)
        Me.TextBoxDCS1.ShowSearchButton = False
        Me.TextBoxDCS1.Size = New System.Drawing.Size(929, 258)
        Me.TextBoxDCS1.SuppressNavigation = False
        Me.TextBoxDCS1.TabIndex = 12
        Me.TextBoxDCS1.Text = resources.GetString("TextBoxDCS1.Text")
        Me.TextBoxDCS1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'ItemCateWise
        '
        Me.ItemCateWise.Controls.Add(Me.tblItemCategory)
        Me.ItemCateWise.Location = New System.Drawing.Point(4, 30)
        Me.ItemCateWise.Name = "ItemCateWise"
        Me.ItemCateWise.Padding = New System.Windows.Forms.Padding(3)
        Me.ItemCateWise.Size = New System.Drawing.Size(941, 331)
        Me.ItemCateWise.TabIndex = 1
        Me.ItemCateWise.Text = "Item Category"
        Me.ItemCateWise.UseVisualStyleBackColor = True
        '
        'tblItemCategory
        '
        Me.tblItemCategory.Controls.Add(Me.ItemWise)
        Me.tblItemCategory.Controls.Add(Me.CategoryWise)
        Me.tblItemCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblItemCategory.Location = New System.Drawing.Point(3, 3)
        Me.tblItemCategory.Name = "tblItemCategory"
        Me.tblItemCategory.SelectedIndex = 0
        Me.tblItemCategory.Size = New System.Drawing.Size(935, 325)
        Me.tblItemCategory.TabIndex = 20
        '
        'ItemWise
        '
        Me.ItemWise.Controls.Add(Me.TableLayoutPanelDCS7)
        Me.ItemWise.Location = New System.Drawing.Point(4, 30)
        Me.ItemWise.Name = "ItemWise"
        Me.ItemWise.Padding = New System.Windows.Forms.Padding(3)
        Me.ItemWise.Size = New System.Drawing.Size(927, 291)
        Me.ItemWise.TabIndex = 0
        Me.ItemWise.Text = "ItemWise"
        Me.ItemWise.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnCount = 7
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.31742!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.31743!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.31743!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.65039!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.8879023!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.192!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.31743!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btnAddCum, 6, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS47, 5, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS46, 4, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS45, 3, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS44, 2, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS39, 1, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.DGVItemWiseLaw, 0, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS36, 0, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtItem, 0, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtPrate, 1, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.TxtMrp, 2, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtsales, 3, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtsaleQty, 4, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.txtPointSales, 5, 1)
        Me.TableLayoutPanelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 3
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(921, 285)
        Me.TableLayoutPanelDCS7.TabIndex = 1
        '
        'btnAddCum
        '
        Me.btnAddCum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAddCum.Image = My.Resources.Resources.add
        Me.btnAddCum.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddCum.Location = New System.Drawing.Point(788, 23)
        Me.btnAddCum.Name = "btnAddCum"
        Me.btnAddCum.Size = New System.Drawing.Size(130, 25)
        Me.btnAddCum.TabIndex = 31
        Me.btnAddCum.Text = "Add"
        Me.btnAddCum.UseVisualStyleBackColor = True
        '
        'LabelDCS47
        '
        Me.LabelDCS47.AutoSize = True
        Me.LabelDCS47.DisableRightButtonSwap = False
        Me.LabelDCS47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS47.Location = New System.Drawing.Point(538, 0)
        Me.LabelDCS47.Name = "LabelDCS47"
        Me.LabelDCS47.SecondaryText = Nothing
        Me.LabelDCS47.Size = New System.Drawing.Size(244, 20)
        Me.LabelDCS47.TabIndex = 29
        Me.LabelDCS47.Text = "Points Per SaleValue/Qty"
        '
        'LabelDCS46
        '
        Me.LabelDCS46.AutoSize = True
        Me.LabelDCS46.DisableRightButtonSwap = False
        Me.LabelDCS46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS46.Location = New System.Drawing.Point(530, 0)
        Me.LabelDCS46.Name = "LabelDCS46"
        Me.LabelDCS46.SecondaryText = Nothing
        Me.LabelDCS46.Size = New System.Drawing.Size(2, 20)
        Me.LabelDCS46.TabIndex = 27
        Me.LabelDCS46.Text = "Sales Qty"
        Me.LabelDCS46.Visible = False
        '
        'LabelDCS45
        '
        Me.LabelDCS45.AutoSize = True
        Me.LabelDCS45.DisableRightButtonSwap = False
        Me.LabelDCS45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS45.Location = New System.Drawing.Point(396, 0)
        Me.LabelDCS45.Name = "LabelDCS45"
        Me.LabelDCS45.SecondaryText = Nothing
        Me.LabelDCS45.Size = New System.Drawing.Size(128, 20)
        Me.LabelDCS45.TabIndex = 25
        Me.LabelDCS45.Text = "Sales Value"
        '
        'LabelDCS44
        '
        Me.LabelDCS44.AutoSize = True
        Me.LabelDCS44.DisableRightButtonSwap = False
        Me.LabelDCS44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS44.Location = New System.Drawing.Point(265, 0)
        Me.LabelDCS44.Name = "LabelDCS44"
        Me.LabelDCS44.SecondaryText = Nothing
        Me.LabelDCS44.Size = New System.Drawing.Size(125, 20)
        Me.LabelDCS44.TabIndex = 23
        Me.LabelDCS44.Text = "MRP"
        '
        'LabelDCS39
        '
        Me.LabelDCS39.AutoSize = True
        Me.LabelDCS39.DisableRightButtonSwap = False
        Me.LabelDCS39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS39.Location = New System.Drawing.Point(134, 0)
        Me.LabelDCS39.Name = "LabelDCS39"
        Me.LabelDCS39.SecondaryText = Nothing
        Me.LabelDCS39.Size = New System.Drawing.Size(125, 20)
        Me.LabelDCS39.TabIndex = 21
        Me.LabelDCS39.Text = "Prate"
        '
        'DGVItemWiseLaw
        '
        Me.DGVItemWiseLaw.AllowUserToOrderColumns = True
        Me.DGVItemWiseLaw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVItemWiseLaw.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemName, Me.Prate, Me.MRP, Me.OnSalesValue, Me.OnQty, Me.Points, Me.DeleteRow})
        Me.TableLayoutPanelDCS7.SetColumnSpan(Me.DGVItemWiseLaw, 7)
        Me.DGVItemWiseLaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVItemWiseLaw.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVItemWiseLaw.Location = New System.Drawing.Point(3, 54)
        Me.DGVItemWiseLaw.Name = "DGVItemWiseLaw"
        Me.DGVItemWiseLaw.Size = New System.Drawing.Size(915, 228)
        Me.DGVItemWiseLaw.TabIndex = 1
        '
        'ItemName
        '
        Me.ItemName.HeaderText = "ItemName"
        Me.ItemName.Name = "ItemName"
        Me.ItemName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ItemName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Prate
        '
        Me.Prate.HeaderText = "PRate"
        Me.Prate.Name = "Prate"
        '
        'MRP
        '
        Me.MRP.HeaderText = "MRP"
        Me.MRP.Name = "MRP"
        '
        'OnSalesValue
        '
        Me.OnSalesValue.HeaderText = "SalesValue"
        Me.OnSalesValue.Name = "OnSalesValue"
        '
        'OnQty
        '
        Me.OnQty.HeaderText = "Sale Qty"
        Me.OnQty.Name = "OnQty"
        '
        'Points
        '
        Me.Points.HeaderText = "Points Per SaleValue/Qty"
        Me.Points.Name = "Points"
        '
        'DeleteRow
        '
        Me.DeleteRow.HeaderText = "Delete"
        Me.DeleteRow.Name = "DeleteRow"
        '
        'LabelDCS36
        '
        Me.LabelDCS36.AutoSize = True
        Me.LabelDCS36.DisableRightButtonSwap = False
        Me.LabelDCS36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS36.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS36.Name = "LabelDCS36"
        Me.LabelDCS36.SecondaryText = Nothing
        Me.LabelDCS36.Size = New System.Drawing.Size(125, 20)
        Me.LabelDCS36.TabIndex = 19
        Me.LabelDCS36.Text = "Item Name [F3 Search]"
        '
        'txtItem
        '
        Me.txtItem.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtItem.DecimalPlaces = 0
        Me.txtItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItem.FocusBackColor = System.Drawing.Color.White
        Me.txtItem.FocusForeColor = System.Drawing.Color.Black
        Me.txtItem.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtItem.ForeColor = System.Drawing.Color.Silver
        Me.txtItem.InlineText = Nothing
        Me.txtItem.IsNegativeAllowed = False
        Me.txtItem.Location = New System.Drawing.Point(3, 23)
        Me.txtItem.MaxLines = 0R
        Me.txtItem.MaxValue = 0R
        Me.txtItem.MinValue = 0R
        Me.txtItem.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.ShowSearchButton = False
        Me.txtItem.Size = New System.Drawing.Size(125, 30)
        Me.txtItem.SuppressNavigation = False
        Me.txtItem.TabIndex = 20
        Me.txtItem.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'txtPrate
        '
        Me.txtPrate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtPrate.DecimalPlaces = 0
        Me.txtPrate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPrate.Enabled = False
        Me.txtPrate.FocusBackColor = System.Drawing.Color.White
        Me.txtPrate.FocusForeColor = System.Drawing.Color.Black
        Me.txtPrate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPrate.ForeColor = System.Drawing.Color.Silver
        Me.txtPrate.InlineText = Nothing
        Me.txtPrate.IsNegativeAllowed = False
        Me.txtPrate.Location = New System.Drawing.Point(134, 23)
        Me.txtPrate.MaxLines = 0R
        Me.txtPrate.MaxValue = 0R
        Me.txtPrate.MinValue = 0R
        Me.txtPrate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPrate.Name = "txtPrate"
        Me.txtPrate.ShowSearchButton = False
        Me.txtPrate.Size = New System.Drawing.Size(125, 30)
        Me.txtPrate.SuppressNavigation = False
        Me.txtPrate.TabIndex = 22
        Me.txtPrate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'TxtMrp
        '
        Me.TxtMrp.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.TxtMrp.DecimalPlaces = 0
        Me.TxtMrp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtMrp.Enabled = False
        Me.TxtMrp.FocusBackColor = System.Drawing.Color.White
        Me.TxtMrp.FocusForeColor = System.Drawing.Color.Black
        Me.TxtMrp.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtMrp.ForeColor = System.Drawing.Color.Silver
        Me.TxtMrp.InlineText = Nothing
        Me.TxtMrp.IsNegativeAllowed = False
        Me.TxtMrp.Location = New System.Drawing.Point(265, 23)
        Me.TxtMrp.MaxLines = 0R
        Me.TxtMrp.MaxValue = 0R
        Me.TxtMrp.MinValue = 0R
        Me.TxtMrp.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtMrp.Name = "TxtMrp"
        Me.TxtMrp.ShowSearchButton = False
        Me.TxtMrp.Size = New System.Drawing.Size(125, 30)
        Me.TxtMrp.SuppressNavigation = False
        Me.TxtMrp.TabIndex = 24
        Me.TxtMrp.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'txtsales
        '
        Me.txtsales.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtsales.DecimalPlaces = 0
        Me.txtsales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsales.FocusBackColor = System.Drawing.Color.White
        Me.txtsales.FocusForeColor = System.Drawing.Color.Black
        Me.txtsales.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtsales.ForeColor = System.Drawing.Color.Silver
        Me.txtsales.InlineText = Nothing
        Me.txtsales.IsNegativeAllowed = False
        Me.txtsales.Location = New System.Drawing.Point(396, 23)
        Me.txtsales.MaxLines = 0R
        Me.txtsales.MaxValue = 0R
        Me.txtsales.MinValue = 0R
        Me.txtsales.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtsales.Name = "txtsales"
        Me.txtsales.ShowSearchButton = False
        Me.txtsales.Size = New System.Drawing.Size(128, 30)
        Me.txtsales.SuppressNavigation = False
        Me.txtsales.TabIndex = 26
        Me.txtsales.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'txtsaleQty
        '
        Me.txtsaleQty.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtsaleQty.DecimalPlaces = 0
        Me.txtsaleQty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsaleQty.FocusBackColor = System.Drawing.Color.White
        Me.txtsaleQty.FocusForeColor = System.Drawing.Color.Black
        Me.txtsaleQty.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtsaleQty.ForeColor = System.Drawing.Color.Silver
        Me.txtsaleQty.InlineText = Nothing
        Me.txtsaleQty.IsNegativeAllowed = False
        Me.txtsaleQty.Location = New System.Drawing.Point(530, 23)
        Me.txtsaleQty.MaxLines = 0R
        Me.txtsaleQty.MaxValue = 0R
        Me.txtsaleQty.MinValue = 0R
        Me.txtsaleQty.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtsaleQty.Name = "txtsaleQty"
        Me.txtsaleQty.ShowSearchButton = False
        Me.txtsaleQty.Size = New System.Drawing.Size(2, 30)
        Me.txtsaleQty.SuppressNavigation = False
        Me.txtsaleQty.TabIndex = 28
        Me.txtsaleQty.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        Me.txtsaleQty.Visible = False
        '
        'txtPointSales
        '
        Me.txtPointSales.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtPointSales.DecimalPlaces = 0
        Me.txtPointSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPointSales.FocusBackColor = System.Drawing.Color.White
        Me.txtPointSales.FocusForeColor = System.Drawing.Color.Black
        Me.txtPointSales.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPointSales.ForeColor = System.Drawing.Color.Silver
        Me.txtPointSales.InlineText = Nothing
        Me.txtPointSales.IsNegativeAllowed = False
        Me.txtPointSales.Location = New System.Drawing.Point(538, 23)
        Me.txtPointSales.MaxLines = 0R
        Me.txtPointSales.MaxValue = 0R
        Me.txtPointSales.MinValue = 0R
        Me.txtPointSales.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPointSales.Name = "txtPointSales"
        Me.txtPointSales.ShowSearchButton = False
        Me.txtPointSales.Size = New System.Drawing.Size(244, 30)
        Me.txtPointSales.SuppressNavigation = False
        Me.txtPointSales.TabIndex = 30
        Me.txtPointSales.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'CategoryWise
        '
        Me.CategoryWise.Controls.Add(Me.TableLayoutPanel1)
        Me.CategoryWise.Location = New System.Drawing.Point(4, 30)
        Me.CategoryWise.Name = "CategoryWise"
        Me.CategoryWise.Padding = New System.Windows.Forms.Padding(3)
        Me.CategoryWise.Size = New System.Drawing.Size(927, 296)
        Me.CategoryWise.TabIndex = 1
        Me.CategoryWise.Text = "CategoryWise"
        Me.CategoryWise.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.00786!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.70808!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 1.132431!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.15162!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 281.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.BtnAddCate, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPointsCate, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSaleQtyCate, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSalesValueCate, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DGVCategoryWiseLaw, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDCS48, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDCS49, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDCS50, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelDCS51, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cboCategory, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(921, 290)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'BtnAddCate
        '
        Me.BtnAddCate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnAddCate.Image = My.Resources.Resources.add
        Me.BtnAddCate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAddCate.Location = New System.Drawing.Point(641, 23)
        Me.BtnAddCate.Name = "BtnAddCate"
        Me.BtnAddCate.Size = New System.Drawing.Size(277, 25)
        Me.BtnAddCate.TabIndex = 48
        Me.BtnAddCate.Text = "Add"
        Me.BtnAddCate.UseVisualStyleBackColor = True
        '
        'txtPointsCate
        '
        Me.txtPointsCate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtPointsCate.DecimalPlaces = 0
        Me.txtPointsCate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPointsCate.FocusBackColor = System.Drawing.Color.White
        Me.txtPointsCate.FocusForeColor = System.Drawing.Color.Black
        Me.txtPointsCate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPointsCate.ForeColor = System.Drawing.Color.Silver
        Me.txtPointsCate.InlineText = Nothing
        Me.txtPointsCate.IsNegativeAllowed = False
        Me.txtPointsCate.Location = New System.Drawing.Point(372, 23)
        Me.txtPointsCate.MaxLines = 0R
        Me.txtPointsCate.MaxValue = 0R
        Me.txtPointsCate.MinValue = 0R
        Me.txtPointsCate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPointsCate.Name = "txtPointsCate"
        Me.txtPointsCate.ShowSearchButton = False
        Me.txtPointsCate.Size = New System.Drawing.Size(263, 30)
        Me.txtPointsCate.SuppressNavigation = False
        Me.txtPointsCate.TabIndex = 47
        Me.txtPointsCate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'txtSaleQtyCate
        '
        Me.txtSaleQtyCate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtSaleQtyCate.DecimalPlaces = 0
        Me.txtSaleQtyCate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSaleQtyCate.FocusBackColor = System.Drawing.Color.White
        Me.txtSaleQtyCate.FocusForeColor = System.Drawing.Color.Black
        Me.txtSaleQtyCate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSaleQtyCate.ForeColor = System.Drawing.Color.Silver
        Me.txtSaleQtyCate.InlineText = Nothing
        Me.txtSaleQtyCate.IsNegativeAllowed = False
        Me.txtSaleQtyCate.Location = New System.Drawing.Point(365, 23)
        Me.txtSaleQtyCate.MaxLines = 0R
        Me.txtSaleQtyCate.MaxValue = 0R
        Me.txtSaleQtyCate.MinValue = 0R
        Me.txtSaleQtyCate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSaleQtyCate.Name = "txtSaleQtyCate"
        Me.txtSaleQtyCate.ShowSearchButton = False
        Me.txtSaleQtyCate.Size = New System.Drawing.Size(1, 30)
        Me.txtSaleQtyCate.SuppressNavigation = False
        Me.txtSaleQtyCate.TabIndex = 45
        Me.txtSaleQtyCate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        Me.txtSaleQtyCate.Visible = False
        '
        'txtSalesValueCate
        '
        Me.txtSalesValueCate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtSalesValueCate.DecimalPlaces = 0
        Me.txtSalesValueCate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSalesValueCate.FocusBackColor = System.Drawing.Color.White
        Me.txtSalesValueCate.FocusForeColor = System.Drawing.Color.Black
        Me.txtSalesValueCate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSalesValueCate.ForeColor = System.Drawing.Color.Silver
        Me.txtSalesValueCate.InlineText = Nothing
        Me.txtSalesValueCate.IsNegativeAllowed = False
        Me.txtSalesValueCate.Location = New System.Drawing.Point(163, 23)
        Me.txtSalesValueCate.MaxLines = 0R
        Me.txtSalesValueCate.MaxValue = 0R
        Me.txtSalesValueCate.MinValue = 0R
        Me.txtSalesValueCate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSalesValueCate.Name = "txtSalesValueCate"
        Me.txtSalesValueCate.ShowSearchButton = False
        Me.txtSalesValueCate.Size = New System.Drawing.Size(196, 30)
        Me.txtSalesValueCate.SuppressNavigation = False
        Me.txtSalesValueCate.TabIndex = 43
        Me.txtSalesValueCate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'DGVCategoryWiseLaw
        '
        Me.DGVCategoryWiseLaw.AllowUserToOrderColumns = True
        Me.DGVCategoryWiseLaw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCategoryWiseLaw.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CateName, Me.CateSaleValue, Me.CateQty, Me.CatePoint, Me.DeleteCate})
        Me.TableLayoutPanel1.SetColumnSpan(Me.DGVCategoryWiseLaw, 4)
        Me.DGVCategoryWiseLaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVCategoryWiseLaw.Location = New System.Drawing.Point(3, 54)
        Me.DGVCategoryWiseLaw.Name = "DGVCategoryWiseLaw"
        Me.DGVCategoryWiseLaw.Size = New System.Drawing.Size(632, 233)
        Me.DGVCategoryWiseLaw.TabIndex = 2
        '
        'CateName
        '
        Me.CateName.HeaderText = "CategoryName"
        Me.CateName.Name = "CateName"
        Me.CateName.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CateName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CateSaleValue
        '
        Me.CateSaleValue.HeaderText = "SalesValue"
        Me.CateSaleValue.Name = "CateSaleValue"
        '
        'CateQty
        '
        Me.CateQty.HeaderText = "Sale Qty"
        Me.CateQty.Name = "CateQty"
        '
        'CatePoint
        '
        Me.CatePoint.HeaderText = "Points Per SaleValue/Qty"
        Me.CatePoint.Name = "CatePoint"
        '
        'DeleteCate
        '
        Me.DeleteCate.HeaderText = "Delete"
        Me.DeleteCate.Name = "DeleteCate"
        '
        'LabelDCS48
        '
        Me.LabelDCS48.AutoSize = True
        Me.LabelDCS48.DisableRightButtonSwap = False
        Me.LabelDCS48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS48.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS48.Name = "LabelDCS48"
        Me.LabelDCS48.SecondaryText = Nothing
        Me.LabelDCS48.Size = New System.Drawing.Size(154, 20)
        Me.LabelDCS48.TabIndex = 40
        Me.LabelDCS48.Text = "Category "
        '
        'LabelDCS49
        '
        Me.LabelDCS49.AutoSize = True
        Me.LabelDCS49.DisableRightButtonSwap = False
        Me.LabelDCS49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS49.Location = New System.Drawing.Point(163, 0)
        Me.LabelDCS49.Name = "LabelDCS49"
        Me.LabelDCS49.SecondaryText = Nothing
        Me.LabelDCS49.Size = New System.Drawing.Size(196, 20)
        Me.LabelDCS49.TabIndex = 42
        Me.LabelDCS49.Text = "Sales Value"
        '
        'LabelDCS50
        '
        Me.LabelDCS50.AutoSize = True
        Me.LabelDCS50.DisableRightButtonSwap = False
        Me.LabelDCS50.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS50.Location = New System.Drawing.Point(365, 0)
        Me.LabelDCS50.Name = "LabelDCS50"
        Me.LabelDCS50.SecondaryText = Nothing
        Me.LabelDCS50.Size = New System.Drawing.Size(1, 20)
        Me.LabelDCS50.TabIndex = 44
        Me.LabelDCS50.Text = "Sale Qty"
        Me.LabelDCS50.Visible = False
        '
        'LabelDCS51
        '
        Me.LabelDCS51.AutoSize = True
        Me.LabelDCS51.DisableRightButtonSwap = False
        Me.LabelDCS51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS51.Location = New System.Drawing.Point(372, 0)
        Me.LabelDCS51.Name = "LabelDCS51"
        Me.LabelDCS51.SecondaryText = Nothing
        Me.LabelDCS51.Size = New System.Drawing.Size(263, 20)
        Me.LabelDCS51.TabIndex = 46
        Me.LabelDCS51.Text = "Point Per Sales/Qty"
        '
        'cboCategory
        '
        Me.cboCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboCategory.FocusBackColor = System.Drawing.Color.White
        Me.cboCategory.FocusForeColor = System.Drawing.Color.Black
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(3, 23)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(154, 29)
        Me.cboCategory.StrictItemSelect = False
        Me.cboCategory.SuppressNavigation = False
        Me.cboCategory.TabIndex = 41
        '
        'TableLayoutPanelDCS9
        '
        Me.TableLayoutPanelDCS9.ColumnCount = 3
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanelDCS9.Controls.Add(Me.RbtnCategory, 0, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.RbtnItemCate, 1, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.RbtnSalesValue, 0, 0)
        Me.TableLayoutPanelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS9.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS9.Name = "TableLayoutPanelDCS9"
        Me.TableLayoutPanelDCS9.RowCount = 1
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanelDCS9.Size = New System.Drawing.Size(309, 130)
        Me.TableLayoutPanelDCS9.TabIndex = 5
        '
        'RbtnCategory
        '
        Me.RbtnCategory.AutoSize = True
        Me.RbtnCategory.Location = New System.Drawing.Point(121, 3)
        Me.RbtnCategory.Name = "RbtnCategory"
        Me.RbtnCategory.Size = New System.Drawing.Size(112, 27)
        Me.RbtnCategory.TabIndex = 2
        Me.RbtnCategory.TabStop = True
        Me.RbtnCategory.Text = "Category Wise"
        Me.RbtnCategory.UseVisualStyleBackColor = True
        '
        'RbtnItemCate
        '
        Me.RbtnItemCate.AutoSize = True
        Me.RbtnItemCate.Location = New System.Drawing.Point(239, 3)
        Me.RbtnItemCate.Name = "RbtnItemCate"
        Me.RbtnItemCate.Size = New System.Drawing.Size(66, 27)
        Me.RbtnItemCate.TabIndex = 1
        Me.RbtnItemCate.TabStop = True
        Me.RbtnItemCate.Text = "Item"
        Me.RbtnItemCate.UseVisualStyleBackColor = True
        '
        'RbtnSalesValue
        '
        Me.RbtnSalesValue.AutoSize = True
        Me.RbtnSalesValue.Location = New System.Drawing.Point(3, 3)
        Me.RbtnSalesValue.Name = "RbtnSalesValue"
        Me.RbtnSalesValue.Size = New System.Drawing.Size(112, 27)
        Me.RbtnSalesValue.TabIndex = 0
        Me.RbtnSalesValue.TabStop = True
        Me.RbtnSalesValue.Text = "Sales Value Wise"
        Me.RbtnSalesValue.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS10
        '
        Me.TableLayoutPanelDCS10.ColumnCount = 4
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtPointsValue, 1, 2)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS65, 0, 2)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS12, 0, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS13, 1, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS14, 2, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txttargetpoint, 0, 1)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtDiscount, 2, 1)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.cboreachingTarget, 1, 1)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS62, 3, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.txtDiscountPer, 3, 1)
        Me.TableLayoutPanelDCS10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS10.Location = New System.Drawing.Point(318, 3)
        Me.TableLayoutPanelDCS10.Name = "TableLayoutPanelDCS10"
        Me.TableLayoutPanelDCS10.RowCount = 3
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS10.Size = New System.Drawing.Size(634, 130)
        Me.TableLayoutPanelDCS10.TabIndex = 6
        '
        'txtPointsValue
        '
        Me.txtPointsValue.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Float
        Me.txtPointsValue.DecimalPlaces = 2
        Me.txtPointsValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPointsValue.FocusBackColor = System.Drawing.Color.White
        Me.txtPointsValue.FocusForeColor = System.Drawing.Color.Black
        Me.txtPointsValue.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPointsValue.ForeColor = System.Drawing.Color.Silver
        Me.txtPointsValue.InlineText = "Total Point to get Discount"
        Me.txtPointsValue.IsNegativeAllowed = False
        Me.txtPointsValue.Location = New System.Drawing.Point(161, 89)
        Me.txtPointsValue.MaxLines = 0R
        Me.txtPointsValue.MaxValue = 0R
        Me.txtPointsValue.MinValue = 0R
        Me.txtPointsValue.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPointsValue.Name = "txtPointsValue"
        Me.txtPointsValue.ShowSearchButton = False
        Me.txtPointsValue.Size = New System.Drawing.Size(152, 30)
        Me.txtPointsValue.SuppressNavigation = False
        Me.txtPointsValue.TabIndex = 22
        Me.txtPointsValue.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'LabelDCS65
        '
        Me.LabelDCS65.AutoSize = True
        Me.LabelDCS65.DisableRightButtonSwap = False
        Me.LabelDCS65.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS65.Location = New System.Drawing.Point(3, 86)
        Me.LabelDCS65.Name = "LabelDCS65"
        Me.LabelDCS65.SecondaryText = Nothing
        Me.LabelDCS65.Size = New System.Drawing.Size(152, 44)
        Me.LabelDCS65.TabIndex = 21
        Me.LabelDCS65.Text = "One point is equal to "
        '
        'LabelDCS12
        '
        Me.LabelDCS12.AutoSize = True
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS12.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(152, 43)
        Me.LabelDCS12.TabIndex = 12
        Me.LabelDCS12.Text = "Target Points Slab To Get Discount"
        '
        'LabelDCS13
        '
        Me.LabelDCS13.AutoSize = True
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS13.Location = New System.Drawing.Point(161, 0)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(152, 43)
        Me.LabelDCS13.TabIndex = 14
        Me.LabelDCS13.Text = "What to do after reaching Target"
        '
        'LabelDCS14
        '
        Me.LabelDCS14.AutoSize = True
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS14.Location = New System.Drawing.Point(319, 0)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(152, 43)
        Me.LabelDCS14.TabIndex = 16
        Me.LabelDCS14.Text = "Discount Amount "
        '
        'txttargetpoint
        '
        Me.txttargetpoint.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Float
        Me.txttargetpoint.DecimalPlaces = 2
        Me.txttargetpoint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txttargetpoint.FocusBackColor = System.Drawing.Color.White
        Me.txttargetpoint.FocusForeColor = System.Drawing.Color.Black
        Me.txttargetpoint.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txttargetpoint.ForeColor = System.Drawing.Color.Silver
        Me.txttargetpoint.InlineText = "Total Point to get Discount"
        Me.txttargetpoint.IsNegativeAllowed = False
        Me.txttargetpoint.Location = New System.Drawing.Point(3, 46)
        Me.txttargetpoint.MaxLines = 0R
        Me.txttargetpoint.MaxValue = 0R
        Me.txttargetpoint.MinValue = 0R
        Me.txttargetpoint.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txttargetpoint.Name = "txttargetpoint"
        Me.txttargetpoint.ShowSearchButton = False
        Me.txttargetpoint.Size = New System.Drawing.Size(152, 30)
        Me.txttargetpoint.SuppressNavigation = False
        Me.txttargetpoint.TabIndex = 13
        Me.txttargetpoint.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'txtDiscount
        '
        Me.txtDiscount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Float
        Me.txtDiscount.DecimalPlaces = 2
        Me.txtDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscount.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscount.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscount.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscount.InlineText = "Discount Amount"
        Me.txtDiscount.IsNegativeAllowed = False
        Me.txtDiscount.Location = New System.Drawing.Point(319, 46)
        Me.txtDiscount.MaxLines = 0R
        Me.txtDiscount.MaxValue = 0R
        Me.txtDiscount.MinValue = 0R
        Me.txtDiscount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.ShowSearchButton = False
        Me.txtDiscount.Size = New System.Drawing.Size(152, 30)
        Me.txtDiscount.SuppressNavigation = False
        Me.txtDiscount.TabIndex = 17
        Me.txtDiscount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'cboreachingTarget
        '
        Me.cboreachingTarget.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboreachingTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboreachingTarget.FocusBackColor = System.Drawing.Color.White
        Me.cboreachingTarget.FocusForeColor = System.Drawing.Color.Black
        Me.cboreachingTarget.FormattingEnabled = True
        Me.cboreachingTarget.Items.AddRange(New Object() {"Give An Alert", "Give a Discount Amount and Settle"})
        Me.cboreachingTarget.Location = New System.Drawing.Point(161, 46)
        Me.cboreachingTarget.Name = "cboreachingTarget"
        Me.cboreachingTarget.Size = New System.Drawing.Size(152, 29)
        Me.cboreachingTarget.StrictItemSelect = False
        Me.cboreachingTarget.SuppressNavigation = False
        Me.cboreachingTarget.TabIndex = 15
        '
        'LabelDCS62
        '
        Me.LabelDCS62.AutoSize = True
        Me.LabelDCS62.DisableRightButtonSwap = False
        Me.LabelDCS62.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS62.Location = New System.Drawing.Point(477, 0)
        Me.LabelDCS62.Name = "LabelDCS62"
        Me.LabelDCS62.SecondaryText = Nothing
        Me.LabelDCS62.Size = New System.Drawing.Size(154, 43)
        Me.LabelDCS62.TabIndex = 19
        Me.LabelDCS62.Text = "Discount %"
        '
        'txtDiscountPer
        '
        Me.txtDiscountPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.AllChar
        Me.txtDiscountPer.DecimalPlaces = 2
        Me.txtDiscountPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscountPer.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscountPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscountPer.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDiscountPer.ForeColor = System.Drawing.Color.Silver
        Me.txtDiscountPer.InlineText = Nothing
        Me.txtDiscountPer.IsNegativeAllowed = False
        Me.txtDiscountPer.Location = New System.Drawing.Point(477, 46)
        Me.txtDiscountPer.MaxLines = 0R
        Me.txtDiscountPer.MaxValue = 0R
        Me.txtDiscountPer.MinValue = 0R
        Me.txtDiscountPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscountPer.Name = "txtDiscountPer"
        Me.txtDiscountPer.ShowSearchButton = False
        Me.txtDiscountPer.Size = New System.Drawing.Size(154, 30)
        Me.txtDiscountPer.SuppressNavigation = False
        Me.txtDiscountPer.TabIndex = 20
        Me.txtDiscountPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Australian_Date_Time
        '
        'SingleBill
        '
        Me.SingleBill.Controls.Add(Me.tlpSearch)
        Me.SingleBill.Location = New System.Drawing.Point(4, 30)
        Me.SingleBill.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SingleBill.Name = "SingleBill"
        Me.SingleBill.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SingleBill.Size = New System.Drawing.Size(961, 515)
        Me.SingleBill.TabIndex = 1
        Me.SingleBill.Text = "Single Bill Offers"
        Me.SingleBill.UseVisualStyleBackColor = True
        '
        'tlpSearch
        '
        Me.tlpSearch.ColumnCount = 6
        Me.tlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.26436!))
        Me.tlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 230.0!))
        Me.tlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 36.05912!))
        Me.tlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.67652!))
        Me.tlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 91.0!))
        Me.tlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 234.0!))
        Me.tlpSearch.Controls.Add(Me.chkCategory, 5, 1)
        Me.tlpSearch.Controls.Add(Me.txtMaxRedeemablePoints, 4, 1)
        Me.tlpSearch.Controls.Add(Me.LabelDCS64, 4, 0)
        Me.tlpSearch.Controls.Add(Me.txtWhenBillAmtGreaterThan, 3, 1)
        Me.tlpSearch.Controls.Add(Me.txtofferitem, 2, 1)
        Me.tlpSearch.Controls.Add(Me.txtSellingitem, 0, 1)
        Me.tlpSearch.Controls.Add(Me.TableLayoutPanelDCS5, 0, 4)
        Me.tlpSearch.Controls.Add(Me.dvgData, 0, 5)
        Me.tlpSearch.Controls.Add(Me.cboTypeofoffer, 1, 1)
        Me.tlpSearch.Controls.Add(Me.lblitemoffer, 2, 2)
        Me.tlpSearch.Controls.Add(Me.LabelDCS4, 0, 0)
        Me.tlpSearch.Controls.Add(Me.LabelDCS7, 1, 0)
        Me.tlpSearch.Controls.Add(Me.LabelDCS15, 2, 0)
        Me.tlpSearch.Controls.Add(Me.lblDcsitemOffered, 0, 2)
        Me.tlpSearch.Controls.Add(Me.Batch, 3, 0)
        Me.tlpSearch.Controls.Add(Me.LabelDCS63, 5, 0)
        Me.tlpSearch.Controls.Add(Me.TableLayoutPanelDCS3, 0, 3)
        Me.tlpSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSearch.Location = New System.Drawing.Point(3, 4)
        Me.tlpSearch.Name = "tlpSearch"
        Me.tlpSearch.RowCount = 6
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSearch.Size = New System.Drawing.Size(955, 507)
        Me.tlpSearch.TabIndex = 1
        '
        'chkCategory
        '
        Me.chkCategory.CheckOnClick = True
        Me.chkCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkCategory.FocusBackColor = System.Drawing.Color.White
        Me.chkCategory.FocusForeColor = System.Drawing.Color.Black
        Me.chkCategory.FormattingEnabled = True
        Me.chkCategory.Location = New System.Drawing.Point(723, 23)
        Me.chkCategory.Name = "chkCategory"
        Me.tlpSearch.SetRowSpan(Me.chkCategory, 3)
        Me.chkCategory.Size = New System.Drawing.Size(229, 76)
        Me.chkCategory.StrictItemSelect = False
        Me.chkCategory.TabIndex = 51
    End Sub
End Class
