Partial Class frmDashBoard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 38)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Re Order Items"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'LabelDCS10
        '
        Me.LabelDCS10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS10.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS10.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS10.TabIndex = 1
        Me.LabelDCS10.Text = "0"
        Me.LabelDCS10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS11
        '
        Me.TableLayoutPanelDCS11.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelDCS11.ColumnCount = 2
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS11.Controls.Add(Me.btnComparisons, 0, 0)
        Me.TableLayoutPanelDCS11.Controls.Add(Me.LabelDCS8, 1, 0)
        Me.TableLayoutPanelDCS11.Location = New System.Drawing.Point(3, 803)
        Me.TableLayoutPanelDCS11.Name = "TableLayoutPanelDCS11"
        Me.TableLayoutPanelDCS11.RowCount = 1
        Me.TableLayoutPanelDCS11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS11.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS11.TabIndex = 14
        Me.TableLayoutPanelDCS11.Visible = False
        '
        'btnComparisons
        '
        Me.btnComparisons.BackColor = System.Drawing.Color.Transparent
        Me.btnComparisons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnComparisons.FlatAppearance.BorderSize = 0
        Me.btnComparisons.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComparisons.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComparisons.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnComparisons.Location = New System.Drawing.Point(3, 3)
        Me.btnComparisons.Name = "btnComparisons"
        Me.btnComparisons.Size = New System.Drawing.Size(154, 38)
        Me.btnComparisons.TabIndex = 0
        Me.btnComparisons.Text = "Comparisons"
        Me.btnComparisons.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnComparisons.UseVisualStyleBackColor = False
        '
        'LabelDCS8
        '
        Me.LabelDCS8.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCS8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS8.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS8.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS8.TabIndex = 1
        Me.LabelDCS8.Text = "0"
        Me.LabelDCS8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS10
        '
        Me.TableLayoutPanelDCS10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TableLayoutPanelDCS10.ColumnCount = 2
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS10.Controls.Add(Me.btnAnalyze, 0, 0)
        Me.TableLayoutPanelDCS10.Controls.Add(Me.LabelDCS7, 1, 0)
        Me.TableLayoutPanelDCS10.Location = New System.Drawing.Point(3, 303)
        Me.TableLayoutPanelDCS10.Name = "TableLayoutPanelDCS10"
        Me.TableLayoutPanelDCS10.RowCount = 1
        Me.TableLayoutPanelDCS10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS10.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS10.TabIndex = 13
        '
        'btnAnalyze
        '
        Me.btnAnalyze.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAnalyze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnAnalyze.FlatAppearance.BorderSize = 0
        Me.btnAnalyze.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAnalyze.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnalyze.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnalyze.Location = New System.Drawing.Point(3, 3)
        Me.btnAnalyze.Name = "btnAnalyze"
        Me.btnAnalyze.Size = New System.Drawing.Size(154, 38)
        Me.btnAnalyze.TabIndex = 0
        Me.btnAnalyze.Text = "Analysze Me"
        Me.btnAnalyze.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnalyze.UseVisualStyleBackColor = False
        '
        'LabelDCS7
        '
        Me.LabelDCS7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS7.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS7.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS7.TabIndex = 1
        Me.LabelDCS7.Text = "0"
        Me.LabelDCS7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS9
        '
        Me.TableLayoutPanelDCS9.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelDCS9.ColumnCount = 2
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS9.Controls.Add(Me.BtnBillsonHold, 0, 0)
        Me.TableLayoutPanelDCS9.Controls.Add(Me.LabelDCS6, 1, 0)
        Me.TableLayoutPanelDCS9.Location = New System.Drawing.Point(3, 253)
        Me.TableLayoutPanelDCS9.Name = "TableLayoutPanelDCS9"
        Me.TableLayoutPanelDCS9.RowCount = 1
        Me.TableLayoutPanelDCS9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS9.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS9.TabIndex = 12
        '
        'BtnBillsonHold
        '
        Me.BtnBillsonHold.BackColor = System.Drawing.Color.Transparent
        Me.BtnBillsonHold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnBillsonHold.FlatAppearance.BorderSize = 0
        Me.BtnBillsonHold.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBillsonHold.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBillsonHold.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBillsonHold.Location = New System.Drawing.Point(3, 3)
        Me.BtnBillsonHold.Name = "BtnBillsonHold"
        Me.BtnBillsonHold.Size = New System.Drawing.Size(154, 38)
        Me.BtnBillsonHold.TabIndex = 0
        Me.BtnBillsonHold.Text = "Bills On HOLD"
        Me.BtnBillsonHold.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBillsonHold.UseVisualStyleBackColor = False
        '
        'LabelDCS6
        '
        Me.LabelDCS6.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCS6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS6.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS6.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS6.TabIndex = 1
        Me.LabelDCS6.Text = "0"
        Me.LabelDCS6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelDCS7.ColumnCount = 2
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btnStockRequests, 0, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS5, 1, 0)
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(3, 653)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 1
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS7.TabIndex = 11
        Me.TableLayoutPanelDCS7.Visible = False
        '
        'btnStockRequests
        '
        Me.btnStockRequests.BackColor = System.Drawing.Color.Transparent
        Me.btnStockRequests.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStockRequests.FlatAppearance.BorderSize = 0
        Me.btnStockRequests.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStockRequests.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStockRequests.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStockRequests.Location = New System.Drawing.Point(3, 3)
        Me.btnStockRequests.Name = "btnStockRequests"
        Me.btnStockRequests.Size = New System.Drawing.Size(154, 38)
        Me.btnStockRequests.TabIndex = 0
        Me.btnStockRequests.Text = "Stock Requests"
        Me.btnStockRequests.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStockRequests.UseVisualStyleBackColor = False
        '
        'LabelDCS5
        '
        Me.LabelDCS5.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCS5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS5.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS5.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS5.TabIndex = 1
        Me.LabelDCS5.Text = "0"
        Me.LabelDCS5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TableLayoutPanelDCS6.ColumnCount = 2
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.btnOrders, 0, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LabelDCS4, 1, 0)
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 203)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 1
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS6.TabIndex = 10
        '
        'btnOrders
        '
        Me.btnOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOrders.FlatAppearance.BorderSize = 0
        Me.btnOrders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOrders.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrders.Location = New System.Drawing.Point(3, 3)
        Me.btnOrders.Name = "btnOrders"
        Me.btnOrders.Size = New System.Drawing.Size(154, 38)
        Me.btnOrders.TabIndex = 0
        Me.btnOrders.Text = "Pending Orders"
        Me.btnOrders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOrders.UseVisualStyleBackColor = False
        '
        'LabelDCS4
        '
        Me.LabelDCS4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS4.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS4.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS4.TabIndex = 1
        Me.LabelDCS4.Text = "0"
        Me.LabelDCS4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS5
        '
        Me.TableLayoutPanelDCS5.ColumnCount = 2
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS5.Controls.Add(Me.btnCheques, 0, 0)
        Me.TableLayoutPanelDCS5.Controls.Add(Me.LabelDCS3, 1, 0)
        Me.TableLayoutPanelDCS5.Location = New System.Drawing.Point(3, 153)
        Me.TableLayoutPanelDCS5.Name = "TableLayoutPanelDCS5"
        Me.TableLayoutPanelDCS5.RowCount = 1
        Me.TableLayoutPanelDCS5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS5.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS5.TabIndex = 9
        '
        'btnCheques
        '
        Me.btnCheques.BackColor = System.Drawing.Color.Transparent
        Me.btnCheques.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCheques.FlatAppearance.BorderSize = 0
        Me.btnCheques.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCheques.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheques.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCheques.Location = New System.Drawing.Point(3, 3)
        Me.btnCheques.Name = "btnCheques"
        Me.btnCheques.Size = New System.Drawing.Size(154, 38)
        Me.btnCheques.TabIndex = 0
        Me.btnCheques.Text = "Cheques"
        Me.btnCheques.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCheques.UseVisualStyleBackColor = False
        '
        'LabelDCS3
        '
        Me.LabelDCS3.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCS3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS3.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS3.TabIndex = 1
        Me.LabelDCS3.Text = "0"
        Me.LabelDCS3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 2
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.ButStatistics, 0, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.LabelDCS2, 1, 0)
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(3, 53)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 1
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS4.TabIndex = 8
        '
        'ButStatistics
        '
        Me.ButStatistics.BackColor = System.Drawing.Color.Transparent
        Me.ButStatistics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButStatistics.FlatAppearance.BorderSize = 0
        Me.ButStatistics.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButStatistics.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButStatistics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButStatistics.Location = New System.Drawing.Point(3, 3)
        Me.ButStatistics.Name = "ButStatistics"
        Me.ButStatistics.Size = New System.Drawing.Size(154, 38)
        Me.ButStatistics.TabIndex = 0
        Me.ButStatistics.Text = "Transaction Statistics"
        Me.ButStatistics.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButStatistics.UseVisualStyleBackColor = False
        '
        'LabelDCS2
        '
        Me.LabelDCS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS2.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS2.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS2.TabIndex = 1
        Me.LabelDCS2.Text = "0"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.10714!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.89286!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.btnHome, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.LabelDCS1, 1, 0)
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 1
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'btnHome
        '
        Me.btnHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnHome.FlatAppearance.BorderSize = 0
        Me.btnHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHome.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHome.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHome.Location = New System.Drawing.Point(3, 3)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(153, 38)
        Me.btnHome.TabIndex = 0
        Me.btnHome.Text = "Home"
        Me.btnHome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHome.UseVisualStyleBackColor = False
        '
        'LabelDCS1
        '
        Me.LabelDCS1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS1.Location = New System.Drawing.Point(162, 3)
        Me.LabelDCS1.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(50, 38)
        Me.LabelDCS1.TabIndex = 1
        Me.LabelDCS1.Text = "0"
        Me.LabelDCS1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS25
        '
        Me.TableLayoutPanelDCS25.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelDCS25.ColumnCount = 2
        Me.TableLayoutPanelDCS25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS25.Controls.Add(Me.btnCustomerAnalysis, 0, 0)
        Me.TableLayoutPanelDCS25.Controls.Add(Me.LabelDCS14, 1, 0)
        Me.TableLayoutPanelDCS25.Location = New System.Drawing.Point(3, 453)
        Me.TableLayoutPanelDCS25.Name = "TableLayoutPanelDCS25"
        Me.TableLayoutPanelDCS25.RowCount = 1
        Me.TableLayoutPanelDCS25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS25.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS25.TabIndex = 23
        '
        'btnCustomerAnalysis
        '
        Me.btnCustomerAnalysis.BackColor = System.Drawing.Color.Transparent
        Me.btnCustomerAnalysis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCustomerAnalysis.FlatAppearance.BorderSize = 0
        Me.btnCustomerAnalysis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCustomerAnalysis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustomerAnalysis.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustomerAnalysis.Location = New System.Drawing.Point(3, 3)
        Me.btnCustomerAnalysis.Name = "btnCustomerAnalysis"
        Me.btnCustomerAnalysis.Size = New System.Drawing.Size(154, 38)
        Me.btnCustomerAnalysis.TabIndex = 0
        Me.btnCustomerAnalysis.Text = "Customer Anaysis"
        Me.btnCustomerAnalysis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCustomerAnalysis.UseVisualStyleBackColor = False
        '
        'LabelDCS14
        '
        Me.LabelDCS14.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCS14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS14.DisableRightButtonSwap = False
        Me.LabelDCS14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS14.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS14.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS14.Name = "LabelDCS14"
        Me.LabelDCS14.SecondaryText = Nothing
        Me.LabelDCS14.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS14.TabIndex = 1
        Me.LabelDCS14.Text = "0"
        Me.LabelDCS14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS21
        '
        Me.TableLayoutPanelDCS21.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TableLayoutPanelDCS21.ColumnCount = 2
        Me.TableLayoutPanelDCS21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS21.Controls.Add(Me.btnSupplierAnalysis, 0, 0)
        Me.TableLayoutPanelDCS21.Controls.Add(Me.LabelDCS13, 1, 0)
        Me.TableLayoutPanelDCS21.Location = New System.Drawing.Point(3, 503)
        Me.TableLayoutPanelDCS21.Name = "TableLayoutPanelDCS21"
        Me.TableLayoutPanelDCS21.RowCount = 1
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS21.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS21.TabIndex = 18
        '
        'btnSupplierAnalysis
        '
        Me.btnSupplierAnalysis.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSupplierAnalysis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSupplierAnalysis.FlatAppearance.BorderSize = 0
        Me.btnSupplierAnalysis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSupplierAnalysis.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSupplierAnalysis.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSupplierAnalysis.Location = New System.Drawing.Point(3, 3)
        Me.btnSupplierAnalysis.Name = "btnSupplierAnalysis"
        Me.btnSupplierAnalysis.Size = New System.Drawing.Size(154, 38)
        Me.btnSupplierAnalysis.TabIndex = 0
        Me.btnSupplierAnalysis.Text = "Supplier Analysis"
        Me.btnSupplierAnalysis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSupplierAnalysis.UseVisualStyleBackColor = False
        '
        'LabelDCS13
        '
        Me.LabelDCS13.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS13.DisableRightButtonSwap = False
        Me.LabelDCS13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS13.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS13.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS13.Name = "LabelDCS13"
        Me.LabelDCS13.SecondaryText = Nothing
        Me.LabelDCS13.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS13.TabIndex = 1
        Me.LabelDCS13.Text = "0"
        Me.LabelDCS13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS23
        '
        Me.TableLayoutPanelDCS23.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TableLayoutPanelDCS23.ColumnCount = 2
        Me.TableLayoutPanelDCS23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS23.Controls.Add(Me.btnItemExpired, 0, 0)
        Me.TableLayoutPanelDCS23.Controls.Add(Me.lblItemexpired, 1, 0)
        Me.TableLayoutPanelDCS23.Location = New System.Drawing.Point(3, 403)
        Me.TableLayoutPanelDCS23.Name = "TableLayoutPanelDCS23"
        Me.TableLayoutPanelDCS23.RowCount = 1
        Me.TableLayoutPanelDCS23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS23.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS23.TabIndex = 21
        '
        'btnItemExpired
        '
        Me.btnItemExpired.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnItemExpired.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnItemExpired.FlatAppearance.BorderSize = 0
        Me.btnItemExpired.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnItemExpired.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemExpired.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnItemExpired.Location = New System.Drawing.Point(3, 3)
        Me.btnItemExpired.Name = "btnItemExpired"
        Me.btnItemExpired.Size = New System.Drawing.Size(154, 38)
        Me.btnItemExpired.TabIndex = 0
        Me.btnItemExpired.Text = "Expired Items"
        Me.btnItemExpired.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnItemExpired.UseVisualStyleBackColor = False
        '
        'lblItemexpired
        '
        Me.lblItemexpired.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblItemexpired.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItemexpired.DisableRightButtonSwap = False
        Me.lblItemexpired.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemexpired.Location = New System.Drawing.Point(163, 3)
        Me.lblItemexpired.Margin = New System.Windows.Forms.Padding(3)
        Me.lblItemexpired.Name = "lblItemexpired"
        Me.lblItemexpired.SecondaryText = Nothing
        Me.lblItemexpired.Size = New System.Drawing.Size(49, 38)
        Me.lblItemexpired.TabIndex = 1
        Me.lblItemexpired.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS22
        '
        Me.TableLayoutPanelDCS22.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TableLayoutPanelDCS22.ColumnCount = 2
        Me.TableLayoutPanelDCS22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS22.Controls.Add(Me.btnHighValueDebts, 0, 0)
        Me.TableLayoutPanelDCS22.Controls.Add(Me.LabelDCS11, 1, 0)
        Me.TableLayoutPanelDCS22.Location = New System.Drawing.Point(3, 753)
        Me.TableLayoutPanelDCS22.Name = "TableLayoutPanelDCS22"
        Me.TableLayoutPanelDCS22.RowCount = 1
        Me.TableLayoutPanelDCS22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS22.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS22.TabIndex = 20
        Me.TableLayoutPanelDCS22.Visible = False
        '
        'btnHighValueDebts
        '
        Me.btnHighValueDebts.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnHighValueDebts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnHighValueDebts.FlatAppearance.BorderSize = 0
        Me.btnHighValueDebts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHighValueDebts.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHighValueDebts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHighValueDebts.Location = New System.Drawing.Point(3, 3)
        Me.btnHighValueDebts.Name = "btnHighValueDebts"
        Me.btnHighValueDebts.Size = New System.Drawing.Size(154, 38)
        Me.btnHighValueDebts.TabIndex = 0
        Me.btnHighValueDebts.Text = "High Value Debts"
        Me.btnHighValueDebts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHighValueDebts.UseVisualStyleBackColor = False
        '
        'LabelDCS11
        '
        Me.LabelDCS11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS11.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS11.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS11.TabIndex = 1
        Me.LabelDCS11.Text = "0"
        Me.LabelDCS11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDashBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1076, 735)
        Me.Controls.Add(Me.Windowframe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDashBoard"
        Me.Text = "frmDashBoard"
        Me.Windowframe.ResumeLayout(False)
        Me.Windowframe.PerformLayout()
        Me.panelFrame.ResumeLayout(False)
        Me.panelFrame.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.TableLayoutPanelDCS15.ResumeLayout(False)
        Me.TableLayoutPanelDCS15.PerformLayout()
        CType(Me.picMelvoVan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.tbDataDisplay.ResumeLayout(False)
        Me.tabSalesPurchase.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        CType(Me.Chart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStatistics.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.PerformLayout()
        CType(Me.dgvtransStat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanelDCS14.ResumeLayout(False)
        Me.TableLayoutPanelDCS14.PerformLayout()
        Me.TableLayoutPanelDCS8.ResumeLayout(False)
        Me.TableLayoutPanelDCS8.PerformLayout()
        CType(Me.chartSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDisplay.ResumeLayout(False)
        Me.tlpGenDisplayOuter.ResumeLayout(False)
        Me.tlpGenDisplayOuter.PerformLayout()
        CType(Me.dgvDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpGenDisplayMain.ResumeLayout(False)
        Me.tabDisplayTotaling.ResumeLayout(False)
        Me.tabDisplayTotaling.PerformLayout()
        CType(Me.chartDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAnalyseMe.ResumeLayout(False)
        Me.TableLayoutPanelDCS17.ResumeLayout(False)
        Me.TableLayoutPanelDCS17.PerformLayout()
        Me.TableLayoutPanelDCS16.ResumeLayout(False)
        Me.TableLayoutPanelDCS16.PerformLayout()
        CType(Me.dgvDroppedCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTopCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvthisYearSalesVsLastYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartSales30Days, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chartRepeatcustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartnewCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabItemExpiry.ResumeLayout(False)
        CType(Me.dgvExpiryItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbVisitedSuppliers.ResumeLayout(False)
        CType(Me.dgvVisitedSuppliers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSalesVsPurchase.ResumeLayout(False)
        CType(Me.grSalesVsPurchase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpTopBoxes.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpUserZone.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpUnclearedBalance.ResumeLayout(False)
        Me.tlpUnclearedBalance.PerformLayout()
        Me.TableLayoutPanelDCS26.ResumeLayout(False)
        Me.TableLayoutPanelDCS26.PerformLayout()
        Me.tllpTodaysInflow.ResumeLayout(False)
        Me.tllpTodaysInflow.PerformLayout()
        Me.TableLayoutPanelDCS12.ResumeLayout(False)
        Me.TableLayoutPanelDCS12.PerformLayout()
        Me.TableLayoutPanelDCS13.ResumeLayout(False)
        Me.TableLayoutPanelDCS13.PerformLayout()
        Me.tlpLeftButton.ResumeLayout(False)
        Me.TableLayoutPanelDCS24.ResumeLayout(False)
        Me.TableLayoutPanelDCS19.ResumeLayout(False)
        Me.TableLayoutPanelDCS20.ResumeLayout(False)
        Me.TableLayoutPanelDCS18.ResumeLayout(False)
        Me.TableLayoutPanelDCS11.ResumeLayout(False)
        Me.TableLayoutPanelDCS10.ResumeLayout(False)
        Me.TableLayoutPanelDCS9.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS25.ResumeLayout(False)
        Me.TableLayoutPanelDCS21.ResumeLayout(False)
        Me.TableLayoutPanelDCS23.ResumeLayout(False)
        Me.TableLayoutPanelDCS22.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
