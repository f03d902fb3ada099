<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEwaybill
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
        Me.pnlApiSettings = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.dgvInvdata = New System.Windows.Forms.DataGridView
        Me.chkGenerate = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.txttoPinCode = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtFromPincode = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtTranDistance = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtVehNumber = New System.Windows.Forms.TextBox
        Me.cmbVehicleType = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtToPlace = New System.Windows.Forms.TextBox
        Me.btnGetDistance = New System.Windows.Forms.Button
        Me.txtshiptotradename = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtshiptogstin = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnGenerate = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.dtpTodate = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.DtpFrmDate = New System.Windows.Forms.DateTimePicker
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.pnlSettings = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtClientSecret = New System.Windows.Forms.TextBox
        Me.txtClientId = New System.Windows.Forms.TextBox
        Me.txtUrl = New System.Windows.Forms.TextBox
        Me.lblUrl = New System.Windows.Forms.Label
        Me.lblClientId = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtClientGSTIN = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.txttransportername = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txttransporterid = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSubType = New System.Windows.Forms.Label
        Me.cmbSubType = New System.Windows.Forms.ComboBox
        Me.cmbTransMode = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbDocType = New System.Windows.Forms.ComboBox
        Me.cmbTransType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlApiSettings.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvInvdata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.pnlSettings.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlApiSettings
        '
        Me.pnlApiSettings.AutoScroll = True
        Me.pnlApiSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlApiSettings.Controls.Add(Me.Panel2)
        Me.pnlApiSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlApiSettings.Location = New System.Drawing.Point(0, 0)
        Me.pnlApiSettings.Name = "pnlApiSettings"
        Me.pnlApiSettings.Size = New System.Drawing.Size(762, 609)
        Me.pnlApiSettings.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dgvInvdata)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel2.Controls.Add(Me.btnGenerate)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.pnlSettings)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(760, 607)
        Me.Panel2.TabIndex = 6
        '
        'dgvInvdata
        '
        Me.dgvInvdata.AllowUserToAddRows = False
        Me.dgvInvdata.AllowUserToDeleteRows = False
        Me.dgvInvdata.BackgroundColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.dgvInvdata.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInvdata.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.chkGenerate})
        Me.dgvInvdata.Location = New System.Drawing.Point(7, 455)
        Me.dgvInvdata.Name = "dgvInvdata"
        Me.dgvInvdata.Size = New System.Drawing.Size(752, 152)
        Me.dgvInvdata.TabIndex = 1
        '
        'chkGenerate
        '
        Me.chkGenerate.DataPropertyName = "select"
        Me.chkGenerate.FalseValue = ""
        Me.chkGenerate.HeaderText = "select"
        Me.chkGenerate.Name = "chkGenerate"
        Me.chkGenerate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.chkGenerate.TrueValue = "true"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TableLayoutPanel5.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.OutsetDouble
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.Label13, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(2, 7)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(756, 34)
        Me.TableLayoutPanel5.TabIndex = 48
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label13.Location = New System.Drawing.Point(6, 3)
        Me.Label13.MaximumSize = New System.Drawing.Size(600, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(201, 24)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "EWayBill Generation"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label16.Location = New System.Drawing.Point(1, 258)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(236, 29)
        Me.Label16.TabIndex = 47
        Me.Label16.Text = "Transportation Details"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 5
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.70466!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.29534!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 137.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 133.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.txttoPinCode, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label9, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtFromPincode, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label6, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtTranDistance, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.txtVehNumber, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbVehicleType, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label3, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.txtToPlace, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.btnGetDistance, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.txtshiptotradename, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label19, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.txtshiptogstin, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.Label20, 2, 3)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 303)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 48.33333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.66667!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(758, 100)
        Me.TableLayoutPanel4.TabIndex = 46
        '
        'txttoPinCode
        '
        Me.txttoPinCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txttoPinCode.Location = New System.Drawing.Point(490, 3)
        Me.txttoPinCode.Name = "txttoPinCode"
        Me.txttoPinCode.Size = New System.Drawing.Size(131, 20)
        Me.txttoPinCode.TabIndex = 27
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 25)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Origin pincode"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtFromPincode
        '
        Me.txtFromPincode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFromPincode.Location = New System.Drawing.Point(175, 3)
        Me.txtFromPincode.Name = "txtFromPincode"
        Me.txtFromPincode.Size = New System.Drawing.Size(176, 20)
        Me.txtFromPincode.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(357, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 25)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Destination Pincode"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 26)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Distance"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTranDistance
        '
        Me.txtTranDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTranDistance.Location = New System.Drawing.Point(175, 28)
        Me.txtTranDistance.MaxLength = 40000
        Me.txtTranDistance.Name = "txtTranDistance"
        Me.txtTranDistance.Size = New System.Drawing.Size(176, 20)
        Me.txtTranDistance.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(357, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 26)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Vehicle Number"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVehNumber
        '
        Me.txtVehNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtVehNumber.Location = New System.Drawing.Point(490, 28)
        Me.txtVehNumber.Name = "txtVehNumber"
        Me.txtVehNumber.Size = New System.Drawing.Size(131, 20)
        Me.txtVehNumber.TabIndex = 22
        '
        'cmbVehicleType
        '
        Me.cmbVehicleType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbVehicleType.FormattingEnabled = True
        Me.cmbVehicleType.Items.AddRange(New Object() {"[Select]", "Regular", "ODC"})
        Me.cmbVehicleType.Location = New System.Drawing.Point(490, 54)
        Me.cmbVehicleType.Name = "cmbVehicleType"
        Me.cmbVehicleType.Size = New System.Drawing.Size(131, 21)
        Me.cmbVehicleType.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 24)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Enter  To Place"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(357, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 24)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Vehicle Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtToPlace
        '
        Me.txtToPlace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtToPlace.Location = New System.Drawing.Point(175, 54)
        Me.txtToPlace.Name = "txtToPlace"
        Me.txtToPlace.Size = New System.Drawing.Size(176, 20)
        Me.txtToPlace.TabIndex = 18
        '
        'btnGetDistance
        '
        Me.btnGetDistance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnGetDistance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGetDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetDistance.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnGetDistance.Location = New System.Drawing.Point(627, 3)
        Me.btnGetDistance.Name = "btnGetDistance"
        Me.btnGetDistance.Size = New System.Drawing.Size(128, 19)
        Me.btnGetDistance.TabIndex = 28
        Me.btnGetDistance.Text = "Get Distance"
        Me.btnGetDistance.UseVisualStyleBackColor = False
        '
        'txtshiptotradename
        '
        Me.txtshiptotradename.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtshiptotradename.Location = New System.Drawing.Point(175, 78)
        Me.txtshiptotradename.Name = "txtshiptotradename"
        Me.txtshiptotradename.Size = New System.Drawing.Size(176, 20)
        Me.txtshiptotradename.TabIndex = 29
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 25)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Ship To Trade Name"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtshiptogstin
        '
        Me.txtshiptogstin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtshiptogstin.Location = New System.Drawing.Point(490, 78)
        Me.txtshiptogstin.Name = "txtshiptogstin"
        Me.txtshiptogstin.Size = New System.Drawing.Size(131, 20)
        Me.txtshiptogstin.TabIndex = 32
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(357, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 25)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "Ship To Gstin"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnGenerate
        '
        Me.btnGenerate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnGenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnGenerate.Location = New System.Drawing.Point(508, 408)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(123, 40)
        Me.btnGenerate.TabIndex = 41
        Me.btnGenerate.Text = "Generate Ewaybill"
        Me.btnGenerate.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label14.Location = New System.Drawing.Point(3, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(203, 29)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "Transaction Details"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 163.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 203.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.dtpTodate, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.DtpFrmDate, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSearch, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 2, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(7, 64)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(751, 38)
        Me.TableLayoutPanel2.TabIndex = 43
        '
        'dtpTodate
        '
        Me.dtpTodate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpTodate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTodate.Location = New System.Drawing.Point(406, 3)
        Me.dtpTodate.Name = "dtpTodate"
        Me.dtpTodate.Size = New System.Drawing.Size(173, 20)
        Me.dtpTodate.TabIndex = 37
        Me.dtpTodate.Value = New Date(2021, 1, 1, 0, 0, 0, 0)
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 38)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "FromDate"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DtpFrmDate
        '
        Me.DtpFrmDate.CustomFormat = "dd-MMM-yyyy"
        Me.DtpFrmDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFrmDate.Location = New System.Drawing.Point(147, 3)
        Me.DtpFrmDate.Name = "DtpFrmDate"
        Me.DtpFrmDate.Size = New System.Drawing.Size(157, 20)
        Me.DtpFrmDate.TabIndex = 32
        Me.DtpFrmDate.Value = New Date(2021, 1, 1, 0, 0, 0, 0)
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.SystemColors.HotTrack
        Me.btnSearch.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.btnSearch.Location = New System.Drawing.Point(609, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(99, 32)
        Me.btnSearch.TabIndex = 41
        Me.btnSearch.Text = "SEARCH"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(310, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 38)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "ToDate"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnClose.Location = New System.Drawing.Point(632, 409)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(127, 40)
        Me.btnClose.TabIndex = 42
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Red
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(811, 28)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(45, 13)
        Me.LinkLabel1.TabIndex = 36
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Settings"
        Me.LinkLabel1.Visible = False
        '
        'pnlSettings
        '
        Me.pnlSettings.AutoSize = True
        Me.pnlSettings.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pnlSettings.Controls.Add(Me.Label17)
        Me.pnlSettings.Controls.Add(Me.btnSave)
        Me.pnlSettings.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlSettings.Location = New System.Drawing.Point(779, 58)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(311, 338)
        Me.pnlSettings.TabIndex = 37
        Me.pnlSettings.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Gray
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(97, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(147, 24)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "API Credientials "
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnSave.Location = New System.Drawing.Point(101, 240)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(133, 38)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtClientSecret, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtClientId, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtUrl, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblUrl, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblClientId, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtClientGSTIN, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox1, 1, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(11, 53)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(297, 152)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label18.Location = New System.Drawing.Point(3, 120)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 32)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Enter JSON Path"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtClientSecret
        '
        Me.txtClientSecret.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtClientSecret.Location = New System.Drawing.Point(151, 63)
        Me.txtClientSecret.Name = "txtClientSecret"
        Me.txtClientSecret.Size = New System.Drawing.Size(143, 20)
        Me.txtClientSecret.TabIndex = 4
        '
        'txtClientId
        '
        Me.txtClientId.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtClientId.Location = New System.Drawing.Point(151, 33)
        Me.txtClientId.Name = "txtClientId"
        Me.txtClientId.Size = New System.Drawing.Size(143, 20)
        Me.txtClientId.TabIndex = 3
        '
        'txtUrl
        '
        Me.txtUrl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUrl.Location = New System.Drawing.Point(151, 3)
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.Size = New System.Drawing.Size(143, 20)
        Me.txtUrl.TabIndex = 2
        '
        'lblUrl
        '
        Me.lblUrl.AutoSize = True
        Me.lblUrl.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUrl.Location = New System.Drawing.Point(3, 0)
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Size = New System.Drawing.Size(48, 30)
        Me.lblUrl.TabIndex = 0
        Me.lblUrl.Text = "Enter Url"
        Me.lblUrl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblClientId
        '
        Me.lblClientId.AutoSize = True
        Me.lblClientId.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblClientId.Location = New System.Drawing.Point(3, 30)
        Me.lblClientId.Name = "lblClientId"
        Me.lblClientId.Size = New System.Drawing.Size(73, 30)
        Me.lblClientId.TabIndex = 1
        Me.lblClientId.Text = "Enter Client Id"
        Me.lblClientId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label15.Location = New System.Drawing.Point(3, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 30)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Enter AuthorizationKey"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label12.Location = New System.Drawing.Point(3, 90)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 30)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Enter  GSTIN"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtClientGSTIN
        '
        Me.txtClientGSTIN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtClientGSTIN.Location = New System.Drawing.Point(151, 93)
        Me.txtClientGSTIN.Name = "txtClientGSTIN"
        Me.txtClientGSTIN.Size = New System.Drawing.Size(143, 20)
        Me.txtClientGSTIN.TabIndex = 6
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(151, 123)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(143, 20)
        Me.TextBox1.TabIndex = 8
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 216.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 189.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.txttransportername, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label22, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.txttransporterid, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label21, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSubType, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbSubType, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbTransMode, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbDocType, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbTransType, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label4, 2, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(4, 159)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(754, 93)
        Me.TableLayoutPanel3.TabIndex = 44
        '
        'txttransportername
        '
        Me.txttransportername.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txttransportername.Location = New System.Drawing.Point(582, 67)
        Me.txttransportername.Name = "txttransportername"
        Me.txttransportername.Size = New System.Drawing.Size(169, 20)
        Me.txttransportername.TabIndex = 51
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(393, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(92, 29)
        Me.Label22.TabIndex = 50
        Me.Label22.Text = "Transporter Name"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txttransporterid
        '
        Me.txttransporterid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txttransporterid.Location = New System.Drawing.Point(177, 67)
        Me.txttransporterid.Name = "txttransporterid"
        Me.txttransporterid.Size = New System.Drawing.Size(210, 20)
        Me.txttransporterid.TabIndex = 49
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 29)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Transporter ID"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(393, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 35)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Trans Mode"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSubType
        '
        Me.lblSubType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSubType.AutoSize = True
        Me.lblSubType.Location = New System.Drawing.Point(3, 0)
        Me.lblSubType.Name = "lblSubType"
        Me.lblSubType.Size = New System.Drawing.Size(83, 35)
        Me.lblSubType.TabIndex = 7
        Me.lblSubType.Text = "Select SubType"
        Me.lblSubType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSubType
        '
        Me.cmbSubType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSubType.FormattingEnabled = True
        Me.cmbSubType.Items.AddRange(New Object() {"[Select]", "supply", "Import", "Export", "Job Work", "For Own Use", "Job Work returns", "Sales Return", "Others", "SKD/CKD/Lots", "Line Sales", "Receipt not know", "Exhibition of fairs"})
        Me.cmbSubType.Location = New System.Drawing.Point(177, 3)
        Me.cmbSubType.Name = "cmbSubType"
        Me.cmbSubType.Size = New System.Drawing.Size(210, 21)
        Me.cmbSubType.TabIndex = 8
        '
        'cmbTransMode
        '
        Me.cmbTransMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbTransMode.FormattingEnabled = True
        Me.cmbTransMode.Items.AddRange(New Object() {"[Select]", "Road", "Rail", "Air", "Ship"})
        Me.cmbTransMode.Location = New System.Drawing.Point(582, 3)
        Me.cmbTransMode.Name = "cmbTransMode"
        Me.cmbTransMode.Size = New System.Drawing.Size(169, 21)
        Me.cmbTransMode.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 29)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Select DocType"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbDocType
        '
        Me.cmbDocType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDocType.FormattingEnabled = True
        Me.cmbDocType.Items.AddRange(New Object() {"[Select]", "Tax Invoice", "Bill of Supply", "Bill of Entry", "Delivery Chellan", "Others"})
        Me.cmbDocType.Location = New System.Drawing.Point(177, 38)
        Me.cmbDocType.Name = "cmbDocType"
        Me.cmbDocType.Size = New System.Drawing.Size(210, 21)
        Me.cmbDocType.TabIndex = 10
        '
        'cmbTransType
        '
        Me.cmbTransType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbTransType.FormattingEnabled = True
        Me.cmbTransType.Items.AddRange(New Object() {"[Select]", "Regular", "Bill To-Ship-To", "Bill From-dispatch-from", "Combination of 2 and 3"})
        Me.cmbTransType.Location = New System.Drawing.Point(582, 38)
        Me.cmbTransType.Name = "cmbTransType"
        Me.cmbTransType.Size = New System.Drawing.Size(169, 21)
        Me.cmbTransType.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(393, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 29)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Select Transaction Type"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmEwaybill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 609)
        Me.Controls.Add(Me.pnlApiSettings)
        Me.Name = "frmEwaybill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmEwaybill"
        Me.pnlApiSettings.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgvInvdata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.pnlSettings.ResumeLayout(False)
        Me.pnlSettings.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvInvdata As System.Windows.Forms.DataGridView
    Friend WithEvents chkGenerate As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cmbDocType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSubType As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubType As System.Windows.Forms.Label
    Friend WithEvents cmbVehicleType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTransMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTransType As System.Windows.Forms.ComboBox
    Friend WithEvents txtToPlace As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtVehNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTranDistance As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFromPincode As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlApiSettings As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtClientSecret As System.Windows.Forms.TextBox
    Friend WithEvents txtClientId As System.Windows.Forms.TextBox
    Friend WithEvents txtUrl As System.Windows.Forms.TextBox
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Friend WithEvents lblClientId As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtClientGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtpTodate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DtpFrmDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txttoPinCode As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnGetDistance As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtshiptotradename As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtshiptogstin As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txttransportername As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txttransporterid As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
