Partial Class frmDashBoard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmDashBoard))
        Me.txtSuppliers.Size = New System.Drawing.Size(82, 45)
        Me.txtSuppliers.TabIndex = 0
        Me.txtSuppliers.Text = "0000"
        Me.txtSuppliers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPyable.AutoSize = True
        Me.lblPyable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPyable.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPyable.Location = New System.Drawing.Point(51, 3)
        Me.lblPyable.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPyable.Name = "lblPyable"
        Me.lblPyable.Size = New System.Drawing.Size(86, 33)
        Me.lblPyable.TabIndex = 1
        Me.lblPyable.Text = "Payables"
        Me.lblPyable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.TableLayoutPanel5.SetRowSpan(Me.PictureBox5, 2)
        Me.PictureBox5.Size = New System.Drawing.Size(48, 94)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 2
        Me.PictureBox5.TabStop = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.89933!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.10067!))
        Me.TableLayoutPanel4.Controls.Add(Me.txtCustomers, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label17, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PictureBox4, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(292, 4)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.86047!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 58.13953!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(137, 94)
        Me.TableLayoutPanel4.TabIndex = 2
        '
        'txtCustomers
        '
        Me.txtCustomers.AutoSize = True
        Me.txtCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCustomers.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomers.Location = New System.Drawing.Point(52, 44)
        Me.txtCustomers.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCustomers.Name = "txtCustomers"
        Me.txtCustomers.Size = New System.Drawing.Size(80, 45)
        Me.txtCustomers.TabIndex = 0
        Me.txtCustomers.Text = "0000"
        Me.txtCustomers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(50, 3)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 33)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Receivables"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.TableLayoutPanel4.SetRowSpan(Me.PictureBox4, 2)
        Me.PictureBox4.Size = New System.Drawing.Size(47, 94)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.89933!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.10067!))
        Me.TableLayoutPanel3.Controls.Add(Me.txtBankBalance, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label15, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.PictureBox3, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(148, 4)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.86047!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 58.13953!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(137, 94)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'txtBankBalance
        '
        Me.txtBankBalance.AutoSize = True
        Me.txtBankBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBankBalance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBankBalance.Location = New System.Drawing.Point(52, 44)
        Me.txtBankBalance.Margin = New System.Windows.Forms.Padding(5)
        Me.txtBankBalance.Name = "txtBankBalance"
        Me.txtBankBalance.Size = New System.Drawing.Size(80, 45)
        Me.txtBankBalance.TabIndex = 0
        Me.txtBankBalance.Text = "0000"
        Me.txtBankBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(50, 3)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 33)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Bank"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.TableLayoutPanel3.SetRowSpan(Me.PictureBox3, 2)
        Me.PictureBox3.Size = New System.Drawing.Size(47, 94)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.89933!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.10067!))
        Me.TableLayoutPanel2.Controls.Add(Me.txtCashBalance, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox2, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.86047!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 58.13953!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(137, 94)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'txtCashBalance
        '
        Me.txtCashBalance.AutoSize = True
        Me.txtCashBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashBalance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashBalance.Location = New System.Drawing.Point(52, 44)
        Me.txtCashBalance.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCashBalance.Name = "txtCashBalance"
        Me.txtCashBalance.Size = New System.Drawing.Size(80, 45)
        Me.txtCashBalance.TabIndex = 0
        Me.txtCashBalance.Text = "0000"
        Me.txtCashBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(50, 3)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 33)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Cash"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.TableLayoutPanel2.SetRowSpan(Me.PictureBox2, 2)
        Me.PictureBox2.Size = New System.Drawing.Size(47, 94)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'tlpUserZone
        '
        Me.tlpUserZone.BackColor = System.Drawing.Color.Transparent
        Me.tlpUserZone.ColumnCount = 1
        Me.tlpUserZone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpUserZone.Controls.Add(Me.GroupBox1, 0, 1)
        Me.tlpUserZone.Controls.Add(Me.tlpUnclearedBalance, 0, 0)
        Me.tlpUserZone.Controls.Add(Me.tllpTodaysInflow, 0, 2)
        Me.tlpUserZone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpUserZone.Location = New System.Drawing.Point(832, 3)
        Me.tlpUserZone.Name = "tlpUserZone"
        Me.tlpUserZone.RowCount = 3
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.tlpUserZone, 2)
        Me.tlpUserZone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.tlpUserZone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 81.0!))
        Me.tlpUserZone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 213.0!))
        Me.tlpUserZone.Size = New System.Drawing.Size(225, 666)
        Me.tlpUserZone.TabIndex = 13
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbldate)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(3, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(219, 75)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'lbldate
        '
        Me.lbldate.AutoSize = True
        Me.lbldate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldate.Location = New System.Drawing.Point(25, 56)
        Me.lbldate.Margin = New System.Windows.Forms.Padding(15, 20, 15, 20)
        Me.lbldate.Name = "lbldate"
        Me.lbldate.Size = New System.Drawing.Size(124, 17)
        Me.lbldate.TabIndex = 7
        Me.lbldate.Text = "Todays Dash Board"
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(12, 7)
        Me.TrackBar1.Maximum = 3
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(175, 45)
        Me.TrackBar1.TabIndex = 6
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'tlpUnclearedBalance
        '
        Me.tlpUnclearedBalance.BackColor = System.Drawing.SystemColors.Control
        Me.tlpUnclearedBalance.ColumnCount = 2
        Me.tlpUnclearedBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpUnclearedBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpUnclearedBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUnclearedBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpUnclearedBalance.Controls.Add(Me.Label2, 0, 0)
        Me.tlpUnclearedBalance.Controls.Add(Me.TableLayoutPanelDCS26, 0, 1)
        Me.tlpUnclearedBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpUnclearedBalance.Location = New System.Drawing.Point(3, 3)
        Me.tlpUnclearedBalance.Name = "tlpUnclearedBalance"
        Me.tlpUnclearedBalance.RowCount = 3
        Me.tlpUnclearedBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 31.81818!))
        Me.tlpUnclearedBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 27.27273!))
        Me.tlpUnclearedBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.61135!))
        Me.tlpUnclearedBalance.Size = New System.Drawing.Size(219, 88)
        Me.tlpUnclearedBalance.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.tlpUnclearedBalance.SetColumnSpan(Me.Label2, 2)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 5)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(209, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Uncleared Balance"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS26
        '
        Me.TableLayoutPanelDCS26.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanelDCS26.ColumnCount = 2
        Me.tlpUnclearedBalance.SetColumnSpan(Me.TableLayoutPanelDCS26, 2)
        Me.TableLayoutPanelDCS26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS26.Controls.Add(Me.txtUnclearedReceivable, 0, 1)
        Me.TableLayoutPanelDCS26.Controls.Add(Me.txtUnclearedPayable, 0, 1)
        Me.TableLayoutPanelDCS26.Controls.Add(Me.Label4, 1, 0)
        Me.TableLayoutPanelDCS26.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanelDCS26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS26.Location = New System.Drawing.Point(3, 31)
        Me.TableLayoutPanelDCS26.Name = "TableLayoutPanelDCS26"
        Me.TableLayoutPanelDCS26.RowCount = 2
        Me.tlpUnclearedBalance.SetRowSpan(Me.TableLayoutPanelDCS26, 2)
        Me.TableLayoutPanelDCS26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 42.85714!))
        Me.TableLayoutPanelDCS26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 57.14286!))
        Me.TableLayoutPanelDCS26.Size = New System.Drawing.Size(213, 54)
        Me.TableLayoutPanelDCS26.TabIndex = 13
        '
        'txtUnclearedReceivable
        '
        Me.txtUnclearedReceivable.AutoSize = True
        Me.txtUnclearedReceivable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUnclearedReceivable.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnclearedReceivable.Location = New System.Drawing.Point(6, 28)
        Me.txtUnclearedReceivable.Margin = New System.Windows.Forms.Padding(5)
        Me.txtUnclearedReceivable.Name = "txtUnclearedReceivable"
        Me.txtUnclearedReceivable.Size = New System.Drawing.Size(95, 20)
        Me.txtUnclearedReceivable.TabIndex = 14
        Me.txtUnclearedReceivable.Text = "0000"
        '
        'txtUnclearedPayable
        '
        Me.txtUnclearedPayable.AutoSize = True
        Me.txtUnclearedPayable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUnclearedPayable.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnclearedPayable.Location = New System.Drawing.Point(112, 28)
        Me.txtUnclearedPayable.Margin = New System.Windows.Forms.Padding(5)
        Me.txtUnclearedPayable.Name = "txtUnclearedPayable"
        Me.txtUnclearedPayable.Size = New System.Drawing.Size(95, 20)
        Me.txtUnclearedPayable.TabIndex = 13
        Me.txtUnclearedPayable.Text = "0000"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(110, 4)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 15)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Payable"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 4)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 15)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Receivable"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tllpTodaysInflow
        '
        Me.tllpTodaysInflow.BackColor = System.Drawing.SystemColors.Control
        Me.tllpTodaysInflow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tllpTodaysInflow.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tllpTodaysInflow.ColumnCount = 2
        Me.tllpTodaysInflow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.54128!))
        Me.tllpTodaysInflow.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.45872!))
        Me.tllpTodaysInflow.Controls.Add(Me.TableLayoutPanelDCS12, 0, 0)
        Me.tllpTodaysInflow.Controls.Add(Me.txtProfitAmount, 0, 4)
        Me.tllpTodaysInflow.Controls.Add(Me.Label32, 0, 4)
        Me.tllpTodaysInflow.Controls.Add(Me.txtSaleValue, 1, 3)
        Me.tllpTodaysInflow.Controls.Add(Me.Label11, 0, 3)
        Me.tllpTodaysInflow.Controls.Add(Me.TableLayoutPanelDCS13, 0, 5)
        Me.tllpTodaysInflow.Controls.Add(Me.Label28, 0, 2)
        Me.tllpTodaysInflow.Controls.Add(Me.txtCashInflow, 1, 1)
        Me.tllpTodaysInflow.Controls.Add(Me.Label30, 0, 1)
        Me.tllpTodaysInflow.Controls.Add(Me.txtCashOutflow, 1, 2)
        Me.tllpTodaysInflow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tllpTodaysInflow.Location = New System.Drawing.Point(3, 178)
        Me.tllpTodaysInflow.Name = "tllpTodaysInflow"
        Me.tllpTodaysInflow.RowCount = 6
        Me.tllpTodaysInflow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tllpTodaysInflow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tllpTodaysInflow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tllpTodaysInflow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tllpTodaysInflow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tllpTodaysInflow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tllpTodaysInflow.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tllpTodaysInflow.Size = New System.Drawing.Size(219, 485)
        Me.tllpTodaysInflow.TabIndex = 57
        '
        'TableLayoutPanelDCS12
        '
        Me.TableLayoutPanelDCS12.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanelDCS12.ColumnCount = 2
        Me.tllpTodaysInflow.SetColumnSpan(Me.TableLayoutPanelDCS12, 2)
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanelDCS12.Controls.Add(Me.Label39, 0, 0)
        Me.TableLayoutPanelDCS12.Controls.Add(Me.txtCashOpBalance, 0, 1)
        Me.TableLayoutPanelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS12.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanelDCS12.Name = "TableLayoutPanelDCS12"
        Me.TableLayoutPanelDCS12.RowCount = 2
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.61404!))
        Me.TableLayoutPanelDCS12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 54.38596!))
        Me.TableLayoutPanelDCS12.Size = New System.Drawing.Size(211, 73)
        Me.TableLayoutPanelDCS12.TabIndex = 12
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanelDCS12.SetColumnSpan(Me.Label39, 2)
        Me.Label39.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(3, 3)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(205, 27)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "Opening Cash Balance"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCashOpBalance
        '
        Me.txtCashOpBalance.AutoSize = True
        Me.txtCashOpBalance.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanelDCS12.SetColumnSpan(Me.txtCashOpBalance, 2)
        Me.txtCashOpBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashOpBalance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashOpBalance.Location = New System.Drawing.Point(5, 38)
        Me.txtCashOpBalance.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCashOpBalance.Name = "txtCashOpBalance"
        Me.txtCashOpBalance.Size = New System.Drawing.Size(201, 30)
        Me.txtCashOpBalance.TabIndex = 4
        Me.txtCashOpBalance.Text = "0000"
        Me.txtCashOpBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtProfitAmount
        '
        Me.txtProfitAmount.AutoSize = True
        Me.txtProfitAmount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProfitAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProfitAmount.Location = New System.Drawing.Point(6, 326)
        Me.txtProfitAmount.Margin = New System.Windows.Forms.Padding(5)
        Me.txtProfitAmount.Name = "txtProfitAmount"
        Me.txtProfitAmount.Size = New System.Drawing.Size(97, 69)
        Me.txtProfitAmount.TabIndex = 17
        Me.txtProfitAmount.Text = "0000"
        Me.txtProfitAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(112, 324)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(103, 73)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "Profit Amount"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSaleValue
        '
        Me.txtSaleValue.AutoSize = True
        Me.txtSaleValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSaleValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaleValue.Location = New System.Drawing.Point(114, 246)
        Me.txtSaleValue.Margin = New System.Windows.Forms.Padding(5)
        Me.txtSaleValue.Name = "txtSaleValue"
        Me.txtSaleValue.Size = New System.Drawing.Size(99, 69)
        Me.txtSaleValue.TabIndex = 15
        Me.txtSaleValue.Text = "0000"
        Me.txtSaleValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 244)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 73)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Sale Value"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS13
        '
        Me.TableLayoutPanelDCS13.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelDCS13.ColumnCount = 2
        Me.tllpTodaysInflow.SetColumnSpan(Me.TableLayoutPanelDCS13, 2)
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS13.Controls.Add(Me.txtCashClosingBalance, 0, 1)
        Me.TableLayoutPanelDCS13.Controls.Add(Me.Label27, 0, 0)
        Me.TableLayoutPanelDCS13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS13.Location = New System.Drawing.Point(4, 404)
        Me.TableLayoutPanelDCS13.Name = "TableLayoutPanelDCS13"
        Me.TableLayoutPanelDCS13.RowCount = 2
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.61404!))
        Me.TableLayoutPanelDCS13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 54.38596!))
        Me.TableLayoutPanelDCS13.Size = New System.Drawing.Size(211, 77)
        Me.TableLayoutPanelDCS13.TabIndex = 13
        '
        'txtCashClosingBalance
        '
        Me.txtCashClosingBalance.AutoSize = True
        Me.txtCashClosingBalance.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelDCS13.SetColumnSpan(Me.txtCashClosingBalance, 2)
        Me.txtCashClosingBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashClosingBalance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashClosingBalance.Location = New System.Drawing.Point(5, 40)
        Me.txtCashClosingBalance.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCashClosingBalance.Name = "txtCashClosingBalance"
        Me.txtCashClosingBalance.Size = New System.Drawing.Size(201, 32)
        Me.txtCashClosingBalance.TabIndex = 4
        Me.txtCashClosingBalance.Text = "0000"
        Me.txtCashClosingBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanelDCS13.SetColumnSpan(Me.Label27, 2)
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 3)
        Me.Label27.Margin = New System.Windows.Forms.Padding(3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(205, 29)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "Closing Cash Balance"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 164)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 73)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Cash OutFlow"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCashInflow
        '
        Me.txtCashInflow.AutoSize = True
        Me.txtCashInflow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashInflow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashInflow.Location = New System.Drawing.Point(114, 86)
        Me.txtCashInflow.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCashInflow.Name = "txtCashInflow"
        Me.txtCashInflow.Size = New System.Drawing.Size(99, 69)
        Me.txtCashInflow.TabIndex = 3
        Me.txtCashInflow.Text = "0000"
        Me.txtCashInflow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(4, 84)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(101, 73)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Cash Inflow"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCashOutflow
        '
        Me.txtCashOutflow.AutoSize = True
        Me.txtCashOutflow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCashOutflow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCashOutflow.Location = New System.Drawing.Point(114, 166)
        Me.txtCashOutflow.Margin = New System.Windows.Forms.Padding(5)
        Me.txtCashOutflow.Name = "txtCashOutflow"
        Me.txtCashOutflow.Size = New System.Drawing.Size(99, 69)
        Me.txtCashOutflow.TabIndex = 6
        Me.txtCashOutflow.Text = "0000"
        Me.txtCashOutflow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpLeftButton
        '
        Me.tlpLeftButton.AutoScroll = True
        Me.tlpLeftButton.ColumnCount = 2
        Me.tlpLeftButton.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLeftButton.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS24, 0, 2)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS19, 0, 7)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS20, 0, 12)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS18, 0, 14)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS11, 0, 16)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS10, 0, 6)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS9, 0, 5)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS7, 0, 13)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS6, 0, 4)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS5, 0, 3)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS4, 0, 1)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS2, 0, 0)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS25, 0, 9)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS21, 0, 10)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS23, 0, 8)
        Me.tlpLeftButton.Controls.Add(Me.TableLayoutPanelDCS22, 0, 15)
        Me.tlpLeftButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpLeftButton.Location = New System.Drawing.Point(3, 3)
        Me.tlpLeftButton.Name = "tlpLeftButton"
        Me.tlpLeftButton.RowCount = 18
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.tlpLeftButton, 2)
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpLeftButton.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpLeftButton.Size = New System.Drawing.Size(237, 666)
        Me.tlpLeftButton.TabIndex = 14
        '
        'TableLayoutPanelDCS24
        '
        Me.TableLayoutPanelDCS24.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TableLayoutPanelDCS24.ColumnCount = 2
        Me.TableLayoutPanelDCS24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS24.Controls.Add(Me.btnSalesVsPurchase, 0, 0)
        Me.TableLayoutPanelDCS24.Controls.Add(Me.LabelDCS9, 1, 0)
        Me.TableLayoutPanelDCS24.Location = New System.Drawing.Point(3, 103)
        Me.TableLayoutPanelDCS24.Name = "TableLayoutPanelDCS24"
        Me.TableLayoutPanelDCS24.RowCount = 1
        Me.TableLayoutPanelDCS24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS24.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS24.TabIndex = 22
        '
        'btnSalesVsPurchase
        '
        Me.btnSalesVsPurchase.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSalesVsPurchase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSalesVsPurchase.FlatAppearance.BorderSize = 0
        Me.btnSalesVsPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalesVsPurchase.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalesVsPurchase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalesVsPurchase.Location = New System.Drawing.Point(3, 3)
        Me.btnSalesVsPurchase.Name = "btnSalesVsPurchase"
        Me.btnSalesVsPurchase.Size = New System.Drawing.Size(154, 38)
        Me.btnSalesVsPurchase.TabIndex = 0
        Me.btnSalesVsPurchase.Text = "Sales Vs Purchase"
        Me.btnSalesVsPurchase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalesVsPurchase.UseVisualStyleBackColor = False
        '
        'LabelDCS9
        '
        Me.LabelDCS9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelDCS9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS9.DisableRightButtonSwap = False
        Me.LabelDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS9.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS9.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.SecondaryText = Nothing
        Me.LabelDCS9.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS9.TabIndex = 1
        Me.LabelDCS9.Text = "0"
        Me.LabelDCS9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS19
        '
        Me.TableLayoutPanelDCS19.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelDCS19.ColumnCount = 2
        Me.TableLayoutPanelDCS19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.87437!))
        Me.TableLayoutPanelDCS19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.12563!))
        Me.TableLayoutPanelDCS19.Controls.Add(Me.btnSupplierVisited, 0, 0)
        Me.TableLayoutPanelDCS19.Controls.Add(Me.lblSuppliervisted, 1, 0)
        Me.TableLayoutPanelDCS19.Location = New System.Drawing.Point(3, 353)
        Me.TableLayoutPanelDCS19.Name = "TableLayoutPanelDCS19"
        Me.TableLayoutPanelDCS19.RowCount = 1
        Me.TableLayoutPanelDCS19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS19.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS19.TabIndex = 19
        '
        'btnSupplierVisited
        '
        Me.btnSupplierVisited.BackColor = System.Drawing.Color.Transparent
        Me.btnSupplierVisited.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSupplierVisited.FlatAppearance.BorderSize = 0
        Me.btnSupplierVisited.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSupplierVisited.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSupplierVisited.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSupplierVisited.Location = New System.Drawing.Point(3, 3)
        Me.btnSupplierVisited.Name = "btnSupplierVisited"
        Me.btnSupplierVisited.Size = New System.Drawing.Size(154, 38)
        Me.btnSupplierVisited.TabIndex = 0
        Me.btnSupplierVisited.Text = "Supplier Visited"
        Me.btnSupplierVisited.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSupplierVisited.UseVisualStyleBackColor = False
        '
        'lblSuppliervisted
        '
        Me.lblSuppliervisted.BackColor = System.Drawing.Color.Transparent
        Me.lblSuppliervisted.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSuppliervisted.DisableRightButtonSwap = False
        Me.lblSuppliervisted.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSuppliervisted.Location = New System.Drawing.Point(163, 3)
        Me.lblSuppliervisted.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSuppliervisted.Name = "lblSuppliervisted"
        Me.lblSuppliervisted.SecondaryText = Nothing
        Me.lblSuppliervisted.Size = New System.Drawing.Size(49, 38)
        Me.lblSuppliervisted.TabIndex = 1
        Me.lblSuppliervisted.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS20
        '
        Me.TableLayoutPanelDCS20.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanelDCS20.ColumnCount = 2
        Me.TableLayoutPanelDCS20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS20.Controls.Add(Me.btnFastDeadItems, 0, 0)
        Me.TableLayoutPanelDCS20.Controls.Add(Me.LabelDCS12, 1, 0)
        Me.TableLayoutPanelDCS20.Location = New System.Drawing.Point(3, 603)
        Me.TableLayoutPanelDCS20.Name = "TableLayoutPanelDCS20"
        Me.TableLayoutPanelDCS20.RowCount = 1
        Me.TableLayoutPanelDCS20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS20.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS20.TabIndex = 17
        Me.TableLayoutPanelDCS20.Visible = False
        '
        'btnFastDeadItems
        '
        Me.btnFastDeadItems.BackColor = System.Drawing.Color.Transparent
        Me.btnFastDeadItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFastDeadItems.FlatAppearance.BorderSize = 0
        Me.btnFastDeadItems.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFastDeadItems.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFastDeadItems.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFastDeadItems.Location = New System.Drawing.Point(3, 3)
        Me.btnFastDeadItems.Name = "btnFastDeadItems"
        Me.btnFastDeadItems.Size = New System.Drawing.Size(154, 38)
        Me.btnFastDeadItems.TabIndex = 0
        Me.btnFastDeadItems.Text = "Fast/Dead Items"
        Me.btnFastDeadItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFastDeadItems.UseVisualStyleBackColor = False
        '
        'LabelDCS12
        '
        Me.LabelDCS12.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCS12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDCS12.DisableRightButtonSwap = False
        Me.LabelDCS12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS12.Location = New System.Drawing.Point(163, 3)
        Me.LabelDCS12.Margin = New System.Windows.Forms.Padding(3)
        Me.LabelDCS12.Name = "LabelDCS12"
        Me.LabelDCS12.SecondaryText = Nothing
        Me.LabelDCS12.Size = New System.Drawing.Size(49, 38)
        Me.LabelDCS12.TabIndex = 1
        Me.LabelDCS12.Text = "0"
        Me.LabelDCS12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanelDCS18
        '
        Me.TableLayoutPanelDCS18.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TableLayoutPanelDCS18.ColumnCount = 2
        Me.TableLayoutPanelDCS18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 74.78261!))
        Me.TableLayoutPanelDCS18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.21739!))
        Me.TableLayoutPanelDCS18.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanelDCS18.Controls.Add(Me.LabelDCS10, 1, 0)
        Me.TableLayoutPanelDCS18.Location = New System.Drawing.Point(3, 703)
        Me.TableLayoutPanelDCS18.Name = "TableLayoutPanelDCS18"
        Me.TableLayoutPanelDCS18.RowCount = 1
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS18.Size = New System.Drawing.Size(215, 44)
        Me.TableLayoutPanelDCS18.TabIndex = 15
        Me.TableLayoutPanelDCS18.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
