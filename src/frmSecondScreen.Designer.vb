<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecondScreen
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
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblInwords = New DCSCustomControls.LabelDCS()
        Me.lblBalance = New DCSCustomControls.LabelDCS()
        Me.DGVItem = New System.Windows.Forms.DataGridView()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Discount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Total = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tlpBillSummary = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblItemTotal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDiscountTotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblCustomerPOints = New System.Windows.Forms.Label()
        Me.txtCustomerPoints = New System.Windows.Forms.Label()
        Me.lblQtyTotal = New System.Windows.Forms.Label()
        Me.PicOffers = New System.Windows.Forms.PictureBox()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.picOffersClose = New System.Windows.Forms.PictureBox()
        Me.lblClosed = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblOpen = New System.Windows.Forms.Label()
        Me.picOffersOPen = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpBillSummary.SuspendLayout()
        CType(Me.PicOffers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        CType(Me.picOffersClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        CType(Me.picOffersOPen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(967, 515)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(959, 479)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Billing"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.35467!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.64533!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblInwords, 0, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblBalance, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.DGVItem, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tlpBillSummary, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.PicOffers, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblCustomer, 1, 0)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 5
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.07143!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 88.92857!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(953, 473)
        Me.TableLayoutPanelDCS1.TabIndex = 1
        '
        'lblInwords
        '
        Me.lblInwords.BackColor = System.Drawing.Color.White
        Me.lblInwords.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblInwords, 2)
        Me.lblInwords.DisableRightButtonSwap = False
        Me.lblInwords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInwords.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblInwords.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInwords.ForeColor = System.Drawing.Color.Black
        Me.lblInwords.Location = New System.Drawing.Point(4, 432)
        Me.lblInwords.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInwords.Name = "lblInwords"
        Me.lblInwords.SecondaryText = Nothing
        Me.lblInwords.Size = New System.Drawing.Size(945, 41)
        Me.lblInwords.TabIndex = 57
        Me.lblInwords.Text = "00.00"
        Me.lblInwords.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.Black
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.DisableRightButtonSwap = False
        Me.lblBalance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.White
        Me.lblBalance.Location = New System.Drawing.Point(4, 395)
        Me.lblBalance.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.SecondaryText = Nothing
        Me.lblBalance.Size = New System.Drawing.Size(510, 37)
        Me.lblBalance.TabIndex = 53
        Me.lblBalance.Text = "00.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGVItem
        '
        Me.DGVItem.AllowUserToAddRows = False
        Me.DGVItem.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGVItem.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemName, Me.Qty, Me.Rate, Me.Discount, Me.Total})
        Me.DGVItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVItem.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DGVItem.Location = New System.Drawing.Point(4, 6)
        Me.DGVItem.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.DGVItem.Name = "DGVItem"
        Me.DGVItem.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.DGVItem, 2)
        Me.DGVItem.ShowEditingIcon = False
        Me.DGVItem.Size = New System.Drawing.Size(510, 268)
        Me.DGVItem.TabIndex = 52
        Me.DGVItem.TabStop = False
        '
        'ItemName
        '
        Me.ItemName.HeaderText = "ItemName"
        Me.ItemName.Name = "ItemName"
        Me.ItemName.Width = 104
        '
        'Qty
        '
        Me.Qty.HeaderText = "Qty"
        Me.Qty.Name = "Qty"
        Me.Qty.Width = 57
        '
        'Rate
        '
        Me.Rate.HeaderText = "Rate"
        Me.Rate.Name = "Rate"
        Me.Rate.Width = 64
        '
        'Discount
        '
        Me.Discount.HeaderText = "Disc"
        Me.Discount.Name = "Discount"
        Me.Discount.Width = 62
        '
        'Total
        '
        Me.Total.HeaderText = "Value"
        Me.Total.Name = "Total"
        Me.Total.Width = 70
        '
        'tlpBillSummary
        '
        Me.tlpBillSummary.ColumnCount = 2
        Me.tlpBillSummary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.32217!))
        Me.tlpBillSummary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.67783!))
        Me.tlpBillSummary.Controls.Add(Me.Label7, 0, 3)
        Me.tlpBillSummary.Controls.Add(Me.lblItemTotal, 1, 2)
        Me.tlpBillSummary.Controls.Add(Me.Label5, 0, 2)
        Me.tlpBillSummary.Controls.Add(Me.lblDiscountTotal, 1, 1)
        Me.tlpBillSummary.Controls.Add(Me.Label3, 0, 1)
        Me.tlpBillSummary.Controls.Add(Me.lblCustomerPOints, 0, 0)
        Me.tlpBillSummary.Controls.Add(Me.txtCustomerPoints, 1, 0)
        Me.tlpBillSummary.Controls.Add(Me.lblQtyTotal, 1, 3)
        Me.tlpBillSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBillSummary.Location = New System.Drawing.Point(3, 283)
        Me.tlpBillSummary.Name = "tlpBillSummary"
        Me.tlpBillSummary.RowCount = 4
        Me.tlpBillSummary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBillSummary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBillSummary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBillSummary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBillSummary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpBillSummary.Size = New System.Drawing.Size(512, 109)
        Me.tlpBillSummary.TabIndex = 55
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(287, 28)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Qty Total"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblItemTotal
        '
        Me.lblItemTotal.AutoSize = True
        Me.lblItemTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemTotal.Location = New System.Drawing.Point(296, 54)
        Me.lblItemTotal.Name = "lblItemTotal"
        Me.lblItemTotal.Size = New System.Drawing.Size(213, 27)
        Me.lblItemTotal.TabIndex = 6
        Me.lblItemTotal.Text = "00.00"
        Me.lblItemTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(287, 27)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Number Of Items"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDiscountTotal
        '
        Me.lblDiscountTotal.AutoSize = True
        Me.lblDiscountTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDiscountTotal.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscountTotal.Location = New System.Drawing.Point(296, 27)
        Me.lblDiscountTotal.Name = "lblDiscountTotal"
        Me.lblDiscountTotal.Size = New System.Drawing.Size(213, 27)
        Me.lblDiscountTotal.TabIndex = 4
        Me.lblDiscountTotal.Text = "00.00"
        Me.lblDiscountTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(287, 27)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Discount Total"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCustomerPOints
        '
        Me.lblCustomerPOints.AutoSize = True
        Me.lblCustomerPOints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCustomerPOints.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomerPOints.Location = New System.Drawing.Point(3, 0)
        Me.lblCustomerPOints.Name = "lblCustomerPOints"
        Me.lblCustomerPOints.Size = New System.Drawing.Size(287, 27)
        Me.lblCustomerPOints.TabIndex = 0
        Me.lblCustomerPOints.Text = "Previous Customer Points "
        Me.lblCustomerPOints.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCustomerPoints
        '
        Me.txtCustomerPoints.AutoSize = True
        Me.txtCustomerPoints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCustomerPoints.Location = New System.Drawing.Point(296, 0)
        Me.txtCustomerPoints.Name = "txtCustomerPoints"
        Me.txtCustomerPoints.Size = New System.Drawing.Size(213, 27)
        Me.txtCustomerPoints.TabIndex = 8
        Me.txtCustomerPoints.Text = "00.00"
        Me.txtCustomerPoints.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblQtyTotal
        '
        Me.lblQtyTotal.AutoSize = True
        Me.lblQtyTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblQtyTotal.Location = New System.Drawing.Point(296, 81)
        Me.lblQtyTotal.Name = "lblQtyTotal"
        Me.lblQtyTotal.Size = New System.Drawing.Size(213, 28)
        Me.lblQtyTotal.TabIndex = 9
        Me.lblQtyTotal.Text = "00.00"
        Me.lblQtyTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PicOffers
        '
        Me.PicOffers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicOffers.Location = New System.Drawing.Point(521, 34)
        Me.PicOffers.Name = "PicOffers"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.PicOffers, 3)
        Me.PicOffers.Size = New System.Drawing.Size(429, 395)
        Me.PicOffers.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicOffers.TabIndex = 58
        Me.PicOffers.TabStop = False
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.Location = New System.Drawing.Point(522, 0)
        Me.lblCustomer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(369, 20)
        Me.lblCustomer.TabIndex = 54
        Me.lblCustomer.Text = "HI' Welcome Back Dear . Here is your Invoice summary"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(959, 479)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Counter Closed"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.picOffersClose, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblClosed, 0, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 2
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(953, 473)
        Me.TableLayoutPanelDCS2.TabIndex = 1
        '
        'picOffersClose
        '
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.picOffersClose, 2)
        Me.picOffersClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picOffersClose.Location = New System.Drawing.Point(3, 35)
        Me.picOffersClose.Name = "picOffersClose"
        Me.picOffersClose.Size = New System.Drawing.Size(947, 435)
        Me.picOffersClose.TabIndex = 3
        Me.picOffersClose.TabStop = False
        '
        'lblClosed
        '
        Me.lblClosed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblClosed.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosed.Location = New System.Drawing.Point(3, 0)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(470, 32)
        Me.lblClosed.TabIndex = 0
        Me.lblClosed.Text = "Counter Closed "
        Me.lblClosed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanelDCS3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 32)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(959, 479)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Counter Open"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS3
        '
        Me.TableLayoutPanelDCS3.ColumnCount = 2
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS3.Controls.Add(Me.lblOpen, 0, 0)
        Me.TableLayoutPanelDCS3.Controls.Add(Me.picOffersOPen, 0, 1)
        Me.TableLayoutPanelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS3.Name = "TableLayoutPanelDCS3"
        Me.TableLayoutPanelDCS3.RowCount = 2
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanelDCS3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS3.Size = New System.Drawing.Size(959, 479)
        Me.TableLayoutPanelDCS3.TabIndex = 2
        '
        'lblOpen
        '
        Me.lblOpen.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpen.Location = New System.Drawing.Point(3, 0)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(473, 33)
        Me.lblOpen.TabIndex = 1
        Me.lblOpen.Text = "Counter Open Ready to Bill"
        Me.lblOpen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picOffersOPen
        '
        Me.TableLayoutPanelDCS3.SetColumnSpan(Me.picOffersOPen, 2)
        Me.picOffersOPen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picOffersOPen.Location = New System.Drawing.Point(3, 36)
        Me.picOffersOPen.Name = "picOffersOPen"
        Me.picOffersOPen.Size = New System.Drawing.Size(953, 440)
        Me.picOffersOPen.TabIndex = 2
        Me.picOffersOPen.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 2000
        '
        'frmSecondScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(967, 515)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSecondScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Inventorybiz Valnorio Nexera"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpBillSummary.ResumeLayout(False)
        Me.tlpBillSummary.PerformLayout()
        CType(Me.PicOffers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        CType(Me.picOffersClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        CType(Me.picOffersOPen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblBalance As DCSCustomControls.LabelDCS
    Friend WithEvents DGVItem As DataGridView
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents tlpBillSummary As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblItemTotal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblDiscountTotal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCustomerPOints As System.Windows.Forms.Label
    Friend WithEvents txtCustomerPoints As System.Windows.Forms.Label
    Friend WithEvents lblQtyTotal As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents lblClosed As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents lblOpen As Label
    Friend WithEvents lblInwords As DCSCustomControls.LabelDCS
    Friend WithEvents PicOffers As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents picOffersClose As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanelDCS3 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents picOffersOPen As System.Windows.Forms.PictureBox
    Friend WithEvents ItemName As DataGridViewTextBoxColumn
    Friend WithEvents Qty As DataGridViewTextBoxColumn
    Friend WithEvents Rate As DataGridViewTextBoxColumn
    Friend WithEvents Discount As DataGridViewTextBoxColumn
    Friend WithEvents Total As DataGridViewTextBoxColumn
End Class
