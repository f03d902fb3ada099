Partial Class frmOffers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS17 = New DCSCustomControls.LabelDCS()
        Me.dtpto = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.dtpFrom = New DCSCustomControls.DateTimePickerDCS()
        Me.TableLayoutPanel2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnsettings = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS4 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtOfferName = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS16 = New DCSCustomControls.LabelDCS()
        Me.txtvchNo = New DCSCustomControls.TextBoxDCS()
        Me.lstCostCentre = New DCSCustomControls.CheckedListBoxDCS()
        Me.tgsActive = New System.Windows.Forms.CheckBox()
        Me.TabOffer = New System.Windows.Forms.TabControl()
        Me.CumilativeSchemes = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tabItemSales = New System.Windows.Forms.TabControl()
        Me.SalesValue = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS6 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS11 = New DCSCustomControls.LabelDCS()
        Me.txtsalesvalue = New DCSCustomControls.TextBoxDCS()
        Me.txtpoints = New DCSCustomControls.TextBoxDCS()
        Me.TextBoxDCS1 = New DCSCustomControls.TextBoxDCS()
        Me.ItemCateWise = New System.Windows.Forms.TabPage()
        Me.tblItemCategory = New System.Windows.Forms.TabControl()
        Me.ItemWise = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS7 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnAddCum = New System.Windows.Forms.Button()
        Me.LabelDCS47 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS46 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS45 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS44 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS39 = New DCSCustomControls.LabelDCS()
        Me.DGVItemWiseLaw = New System.Windows.Forms.DataGridView()
        Me.ItemName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Prate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MRP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OnSalesValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OnQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Points = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteRow = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.LabelDCS36 = New DCSCustomControls.LabelDCS()
        Me.txtItem = New DCSCustomControls.TextBoxDCS()
        Me.txtPrate = New DCSCustomControls.TextBoxDCS()
        Me.TxtMrp = New DCSCustomControls.TextBoxDCS()
        Me.txtsales = New DCSCustomControls.TextBoxDCS()
        Me.txtsaleQty = New DCSCustomControls.TextBoxDCS()
        Me.txtPointSales = New DCSCustomControls.TextBoxDCS()
        Me.CategoryWise = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnAddCate = New System.Windows.Forms.Button()
        Me.txtPointsCate = New DCSCustomControls.TextBoxDCS()
        Me.txtSaleQtyCate = New DCSCustomControls.TextBoxDCS()
        Me.txtSalesValueCate = New DCSCustomControls.TextBoxDCS()
        Me.DGVCategoryWiseLaw = New System.Windows.Forms.DataGridView()
        Me.CateName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CateSaleValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CateQty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CatePoint = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteCate = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.LabelDCS48 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS49 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS50 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS51 = New DCSCustomControls.LabelDCS()
        Me.cboCategory = New DCSCustomControls.ComboBoxDCS()
        Me.TableLayoutPanelDCS9 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.RbtnCategory = New System.Windows.Forms.RadioButton()
        Me.RbtnItemCate = New System.Windows.Forms.RadioButton()
        Me.RbtnSalesValue = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanelDCS10 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtPointsValue = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS65 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS12 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS13 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS14 = New DCSCustomControls.LabelDCS()
        Me.txttargetpoint = New DCSCustomControls.TextBoxDCS()
        Me.txtDiscount = New DCSCustomControls.TextBoxDCS()
        Me.cboreachingTarget = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS62 = New DCSCustomControls.LabelDCS()
        Me.txtDiscountPer = New DCSCustomControls.TextBoxDCS()
        Me.SingleBill = New System.Windows.Forms.TabPage()
        Me.tlpSearch = New DCSCustomControls.TableLayoutPanelDCS()
        Me.chkCategory = New DCSCustomControls.CheckedListBoxDCS()
        Me.txtMaxRedeemablePoints = New System.Windows.Forms.TextBox()
        Me.LabelDCS64 = New DCSCustomControls.LabelDCS()
        Me.txtWhenBillAmtGreaterThan = New DCSCustomControls.TextBoxDCS()
        Me.txtofferitem = New System.Windows.Forms.TextBox()
        Me.txtSellingitem = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanelDCS5 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.txtNofreeQty = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.txtratediscount = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.txtrate = New DCSCustomControls.TextBoxDCS()
        Me.btnaddtoGrid = New System.Windows.Forms.Button()
        Me.LabelDCS18 = New DCSCustomControls.LabelDCS()
        Me.txtMaxRationing = New DCSCustomControls.TextBoxDCS()
        Me.txtnoqtyoffer = New DCSCustomControls.TextBoxDCS()
        Me.dvgData = New System.Windows.Forms.DataGridView()
        Me.SellingItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferedItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NoofQtyBuy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rationing = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeOfOffer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NoofFree = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RateDiscountPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RateAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.SellingItemId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferItemId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SellingItemStockId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferStockID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboTypeofoffer = New DCSCustomControls.ComboBoxDCS()
        Me.lblitemoffer = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS15 = New DCSCustomControls.LabelDCS()
        Me.lblDcsitemOffered = New DCSCustomControls.LabelDCS()
        Me.Batch = New DCSCustomControls.LabelDCS()
        Me.LabelDCS63 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS3 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnTimeBoundary = New System.Windows.Forms.Button()
        Me.LabelDCS20 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS19 = New DCSCustomControls.LabelDCS()
        Me.btnDayBoundary = New System.Windows.Forms.Button()
        Me.GiftVoucher = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS8 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtGiftVchPer = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS58 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS38 = New DCSCustomControls.LabelDCS()
        Me.DGVGiftVoucher = New System.Windows.Forms.DataGridView()
        Me.CategoryName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EligibilityBuyAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GiftVoucherDiscountAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GiftVoucherDiscountPer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfferGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DeleteGift = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.txtGiftVoucherName = New DCSCustomControls.TextBoxDCS()
        Me.chkGiftCategoryWise = New System.Windows.Forms.CheckBox()
        Me.LabelDCS41 = New DCSCustomControls.LabelDCS()
        Me.TxtGiftWhenBillAmtGreater = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS21 = New DCSCustomControls.LabelDCS()
        Me.txtGiftVchAmt = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS40 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS11 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS59 = New DCSCustomControls.LabelDCS()
        Me.txtGiftVoucherDiscountPer = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS54 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS55 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS56 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS53 = New DCSCustomControls.LabelDCS()
        Me.cboGiftCate = New DCSCustomControls.ComboBoxDCS()
        Me.txtGiftEligibilityBuyAmt = New DCSCustomControls.TextBoxDCS()
        Me.txtGiftVoucherDiscountAmt = New DCSCustomControls.TextBoxDCS()
        Me.btnGift = New System.Windows.Forms.Button()
        Me.cboOfferGroup = New DCSCustomControls.ComboBoxDCS()
        Me.txtEligibilityBillAmount = New DCSCustomControls.TextBoxDCS()
        Me.txtGiftDescription = New DCSCustomControls.TextBoxDCS()
        Me.dtpValidityEndDate = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS43 = New DCSCustomControls.LabelDCS()
        Me.dtpValidityStartDate = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS42 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS57 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS60 = New DCSCustomControls.LabelDCS()
        Me.txtOfferStartDaysFromInvdate = New DCSCustomControls.TextBoxDCS()
        Me.txtOfferEndDaysFromInvdate = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS61 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS52 = New DCSCustomControls.LabelDCS()
        Me.txtVchNoPrefix = New DCSCustomControls.TextBoxDCS()
        Me.Billwiseoffer = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanelDCS12 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtbillwiseamountgreaterthan = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanelDCS13 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS73 = New DCSCustomControls.LabelDCS()
        Me.txtbillwiseitem = New System.Windows.Forms.TextBox()
        Me.LabelDCS68 = New DCSCustomControls.LabelDCS()
        Me.txtbillwisefreeqty = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS70 = New DCSCustomControls.LabelDCS()
        Me.txtbillwiseitemratefixed = New DCSCustomControls.TextBoxDCS()
        Me.btnbillwiseadditemtogrid = New System.Windows.Forms.Button()
        Me.dgvbillwiseitem = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbobilltypeofoffer = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS74 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS77 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS14 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtbillwisecashdiscamt = New DCSCustomControls.TextBoxDCS()
        Me.txtbillwisecashdiscper = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS67 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS66 = New DCSCustomControls.LabelDCS()
        Me.ChkDefaultOffer = New System.Windows.Forms.CheckBox()
        Me.panelsearch = New System.Windows.Forms.Panel()
        Me.tlpitem = New DCSCustomControls.TableLayoutPanelDCS()
        Me.Label3 = New DCSCustomControls.LabelDCS()
        Me.dgvSubMenu = New System.Windows.Forms.DataGridView()
        Me.btnBatchCreate = New System.Windows.Forms.Button()
        Me.btnItemEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnView = New System.Windows.Forms.Button()
        Me.lblSelected = New DCSCustomControls.LabelDCS()
        Me.cboSearchType = New DCSCustomControls.ComboBoxDCS()
        Me.BTNrEFRESHsUBWINDOW = New System.Windows.Forms.Button()
        Me.btnPrintbarCode = New System.Windows.Forms.Button()
        Me.lblVirtuaSearch = New System.Windows.Forms.Label()
        Me.PanelBoundaries = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS22 = New DCSCustomControls.LabelDCS()
        Me.btnBoundary = New System.Windows.Forms.Button()
        Me.TabBoundary = New System.Windows.Forms.TabControl()
        Me.TimeBoundaries = New System.Windows.Forms.TabPage()
        Me.chkSetTimeBoundary = New System.Windows.Forms.CheckBox()
        Me.dtpBoundaryToTime = New DCSCustomControls.DateTimePickerDCS()
        Me.dtpBoundaryFromTime = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS24 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS23 = New DCSCustomControls.LabelDCS()
        Me.DayBoundaries = New System.Windows.Forms.TabPage()
        Me.Tlpdayboundary = New DCSCustomControls.TableLayoutPanelDCS()
        Me.LabelDCS37 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS25 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS26 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS27 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS28 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS29 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS30 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS31 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS32 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS33 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS34 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS35 = New DCSCustomControls.LabelDCS()
        Me.chkWeek1Sunday = New System.Windows.Forms.CheckBox()
        Me.chkWeek1Monday = New System.Windows.Forms.CheckBox()
        Me.chkWeek2Sunday = New System.Windows.Forms.CheckBox()
        Me.chkWeek3Sunday = New System.Windows.Forms.CheckBox()
        Me.chkWeek4Sunday = New System.Windows.Forms.CheckBox()
        Me.chkWeek5Sunday = New System.Windows.Forms.CheckBox()
        Me.chkWeek2Monday = New System.Windows.Forms.CheckBox()
        Me.chkWeek3Monday = New System.Windows.Forms.CheckBox()
        Me.chkWeek4Monday = New System.Windows.Forms.CheckBox()
        Me.chkWeek5Monday = New System.Windows.Forms.CheckBox()
        Me.chkWeek1Tuesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek2Tuesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek3Tuesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek4Tuesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek5Tuesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek1Wednesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek2Wednesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek3Wednesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek4Wednesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek5Wednesday = New System.Windows.Forms.CheckBox()
        Me.chkWeek1Thursday = New System.Windows.Forms.CheckBox()
        Me.chkWeek2Thursday = New System.Windows.Forms.CheckBox()
        Me.chkWeek3Thursday = New System.Windows.Forms.CheckBox()
        Me.chkWeek4Thursday = New System.Windows.Forms.CheckBox()
        Me.chkWeek5Thursday = New System.Windows.Forms.CheckBox()
        Me.chkWeek1Friday = New System.Windows.Forms.CheckBox()
        Me.chkWeek2Friday = New System.Windows.Forms.CheckBox()
        Me.chkWeek3Friday = New System.Windows.Forms.CheckBox()
        Me.chkWeek4Friday = New System.Windows.Forms.CheckBox()
        Me.chkWeek5Friday = New System.Windows.Forms.CheckBox()
        Me.chkWeek1Saturday = New System.Windows.Forms.CheckBox()
        Me.chkWeek2Saturday = New System.Windows.Forms.CheckBox()
        Me.chkWeek3Saturday = New System.Windows.Forms.CheckBox()
        Me.chkWeek4Saturday = New System.Windows.Forms.CheckBox()
        Me.chkWeek5Saturday = New System.Windows.Forms.CheckBox()
        Me.TextBoxDCS2 = New DCSCustomControls.TextBoxDCS()
        Me.IBizERPDemo36DataSet1 = New InventoryBiz.IBizERPDemo36DataSet()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanelDCS4.SuspendLayout()
        Me.TabOffer.SuspendLayout()
        Me.CumilativeSchemes.SuspendLayout()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.tabItemSales.SuspendLayout()
        Me.SalesValue.SuspendLayout()
        Me.TableLayoutPanelDCS6.SuspendLayout()
        Me.ItemCateWise.SuspendLayout()
        Me.tblItemCategory.SuspendLayout()
        Me.ItemWise.SuspendLayout()
        Me.TableLayoutPanelDCS7.SuspendLayout()
        CType(Me.DGVItemWiseLaw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CategoryWise.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DGVCategoryWiseLaw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS9.SuspendLayout()
        Me.TableLayoutPanelDCS10.SuspendLayout()
        Me.SingleBill.SuspendLayout()
        Me.tlpSearch.SuspendLayout()
        Me.TableLayoutPanelDCS5.SuspendLayout()
        CType(Me.dvgData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS3.SuspendLayout()
        Me.GiftVoucher.SuspendLayout()
        Me.TableLayoutPanelDCS8.SuspendLayout()
        CType(Me.DGVGiftVoucher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS11.SuspendLayout()
        Me.Billwiseoffer.SuspendLayout()
        Me.TableLayoutPanelDCS12.SuspendLayout()
        Me.TableLayoutPanelDCS13.SuspendLayout()
        CType(Me.dgvbillwiseitem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS14.SuspendLayout()
        Me.panelsearch.SuspendLayout()
        Me.tlpitem.SuspendLayout()
        CType(Me.dgvSubMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBoundaries.SuspendLayout()
        Me.TabBoundary.SuspendLayout()
        Me.TimeBoundaries.SuspendLayout()
        Me.DayBoundaries.SuspendLayout()
        Me.Tlpdayboundary.SuspendLayout()
        CType(Me.IBizERPDemo36DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 6
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.17843!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.23285!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.31557!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.24138!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.28202!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.70139!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS17, 4, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpto, 3, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS3, 3, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS2, 2, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dtpFrom, 2, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanel2, 5, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS4, 0, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtOfferName, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS1, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS16, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtvchNo, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lstCostCentre, 4, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tgsActive, 3, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TabOffer, 2, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.ChkDefaultOffer, 5, 5)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 6
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 42.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(975, 650)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'LabelDCS17
        '
        Me.LabelDCS17.AutoSize = True
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS17.Location = New System.Drawing.Point(557, 0)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(201, 20)
        Me.LabelDCS17.TabIndex = 6
        Me.LabelDCS17.Text = "Costcentre"
        '
        'dtpto
        '
        Me.dtpto.CalendarForeColor = System.Drawing.Color.Black
        Me.dtpto.CalendarMonthBackground = System.Drawing.Color.White
        Me.dtpto.CalendarTitleBackColor = System.Drawing.Color.White
        Me.dtpto.CalendarTitleForeColor = System.Drawing.Color.Black
        Me.dtpto.CalendarTrailingForeColor = System.Drawing.Color.Black
        Me.dtpto.CustomFormat = "dd-MMM-yyyy"
        Me.dtpto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpto.FocusBackColor = System.Drawing.Color.White
        Me.dtpto.FocusForeColor = System.Drawing.Color.Black
        Me.dtpto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpto.Location = New System.Drawing.Point(389, 23)
        Me.dtpto.Name = "dtpto"
        Me.dtpto.Size = New System.Drawing.Size(162, 29)
        Me.dtpto.TabIndex = 5
        Me.dtpto.Value = New Date(2018, 8, 9, 0, 0, 0, 0)
        Me.dtpto.ValueFormatted = New Date(2018, 8, 9, 0, 0, 0, 0)
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS3.Location = New System.Drawing.Point(389, 0)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(162, 20)
        Me.LabelDCS3.TabIndex = 4
        Me.LabelDCS3.Text = "Valid To:"
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS2.Location = New System.Drawing.Point(250, 0)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(133, 20)
        Me.LabelDCS2.TabIndex = 2
        Me.LabelDCS2.Text = "Valid From:"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFrom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpFrom.FocusBackColor = System.Drawing.Color.White
        Me.dtpFrom.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(250, 23)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(133, 29)
        Me.dtpFrom.TabIndex = 3
        Me.dtpFrom.Value = New Date(2018, 8, 9, 0, 0, 0, 0)
        Me.dtpFrom.ValueFormatted = New Date(2018, 8, 9, 0, 0, 0, 0)
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnEdit, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnNext, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnPrevious, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnsettings, 4, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(773, 24)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(199, 23)
        Me.TableLayoutPanel2.TabIndex = 16
        '
        'btnEdit
        '
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.edit_NW
        Me.btnEdit.Location = New System.Drawing.Point(120, 4)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(33, 15)
        Me.btnEdit.TabIndex = 46
        Me.btnEdit.TabStop = False
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = My.Resources.Resources.search_NW
        Me.btnSearch.Location = New System.Drawing.Point(81, 4)
        Me.btnSearch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(33, 15)
        Me.btnSearch.TabIndex = 45
        Me.btnSearch.TabStop = False
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Image = My.Resources.Resources.right_arrow_NW
        Me.btnNext.Location = New System.Drawing.Point(42, 4)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(33, 15)
        Me.btnNext.TabIndex = 44
        Me.btnNext.TabStop = False
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPrevious.FlatAppearance.BorderSize = 0
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.Image = My.Resources.Resources.left_arrow_NW
        Me.btnPrevious.Location = New System.Drawing.Point(3, 4)
        Me.btnPrevious.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(33, 15)
        Me.btnPrevious.TabIndex = 43
        Me.btnPrevious.TabStop = False
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnsettings
        '
        Me.btnsettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnsettings.FlatAppearance.BorderSize = 0
        Me.btnsettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsettings.Image = My.Resources.Resources.setting_NW
        Me.btnsettings.Location = New System.Drawing.Point(159, 4)
        Me.btnsettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(37, 15)
        Me.btnsettings.TabIndex = 49
        Me.btnsettings.TabStop = False
        Me.btnsettings.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS4
        '
        Me.TableLayoutPanelDCS4.ColumnCount = 2
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanelDCS4, 2)
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.30539!))
        Me.TableLayoutPanelDCS4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.69461!))
        Me.TableLayoutPanelDCS4.Controls.Add(Me.cmdClose, 0, 0)
        Me.TableLayoutPanelDCS4.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanelDCS4.Location = New System.Drawing.Point(3, 611)
        Me.TableLayoutPanelDCS4.Name = "TableLayoutPanelDCS4"
        Me.TableLayoutPanelDCS4.RowCount = 1
        Me.TableLayoutPanelDCS4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS4.Size = New System.Drawing.Size(241, 36)
        Me.TableLayoutPanelDCS4.TabIndex = 33
        '
        'cmdClose
        '
        Me.cmdClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Image = My.Resources.Resources.close21
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(117, 3)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(121, 30)
        Me.cmdClose.TabIndex = 33
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(108, 30)
        Me.btnSave.TabIndex = 32
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtOfferName
        '
        Me.txtOfferName.BackColor = System.Drawing.SystemColors.Window
        Me.txtOfferName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtOfferName.DecimalPlaces = 0
        Me.txtOfferName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOfferName.FocusBackColor = System.Drawing.Color.White
        Me.txtOfferName.FocusForeColor = System.Drawing.Color.Black
        Me.txtOfferName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOfferName.ForeColor = System.Drawing.Color.Silver
        Me.txtOfferName.InlineText = "Enter Offer Name"
        Me.txtOfferName.IsNegativeAllowed = False
        Me.txtOfferName.Location = New System.Drawing.Point(112, 23)
        Me.txtOfferName.MaxLines = 0R
        Me.txtOfferName.MaxValue = 0R
        Me.txtOfferName.MinValue = 0R
        Me.txtOfferName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOfferName.Name = "txtOfferName"
        Me.txtOfferName.ShowSearchButton = False
        Me.txtOfferName.Size = New System.Drawing.Size(132, 30)
        Me.txtOfferName.SuppressNavigation = False
        Me.txtOfferName.TabIndex = 1
        Me.txtOfferName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(112, 0)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(132, 20)
        Me.LabelDCS1.TabIndex = 0
        Me.LabelDCS1.Text = "Offer Name"
        '
        'LabelDCS16
        '
        Me.LabelDCS16.AutoSize = True
        Me.LabelDCS16.DisableRightButtonSwap = False
        Me.LabelDCS16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS16.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS16.Name = "LabelDCS16"
        Me.LabelDCS16.SecondaryText = Nothing
        Me.LabelDCS16.Size = New System.Drawing.Size(103, 20)
        Me.LabelDCS16.TabIndex = 35
        Me.LabelDCS16.Text = "Vch No."
        '
        'txtvchNo
        '
        Me.txtvchNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtvchNo.DecimalPlaces = 0
        Me.txtvchNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtvchNo.Enabled = False
        Me.txtvchNo.FocusBackColor = System.Drawing.Color.White
        Me.txtvchNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtvchNo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtvchNo.ForeColor = System.Drawing.Color.Silver
        Me.txtvchNo.InlineText = Nothing
        Me.txtvchNo.IsNegativeAllowed = False
        Me.txtvchNo.Location = New System.Drawing.Point(3, 23)
        Me.txtvchNo.MaxLines = 0R
        Me.txtvchNo.MaxValue = 0R
        Me.txtvchNo.MinValue = 0R
        Me.txtvchNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtvchNo.Name = "txtvchNo"
        Me.txtvchNo.ShowSearchButton = False
        Me.txtvchNo.Size = New System.Drawing.Size(103, 30)
        Me.txtvchNo.SuppressNavigation = False
        Me.txtvchNo.TabIndex = 36
        Me.txtvchNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        '
        'lstCostCentre
        '
        Me.lstCostCentre.CheckOnClick = True
        Me.lstCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.lstCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.lstCostCentre.FormattingEnabled = True
        Me.lstCostCentre.Location = New System.Drawing.Point(557, 23)
        Me.lstCostCentre.Name = "lstCostCentre"
        Me.lstCostCentre.Size = New System.Drawing.Size(201, 25)
        Me.lstCostCentre.StrictItemSelect = False
        Me.lstCostCentre.TabIndex = 7
        '
        'tgsActive
        '
        Me.tgsActive.AutoSize = True
        Me.tgsActive.Checked = True
        Me.tgsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tgsActive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsActive.Location = New System.Drawing.Point(389, 611)
        Me.tgsActive.Name = "tgsActive"
        Me.tgsActive.Size = New System.Drawing.Size(162, 36)
        Me.tgsActive.TabIndex = 37
        Me.tgsActive.Text = "Active Status"
        Me.tgsActive.UseVisualStyleBackColor = True
        '
        'TabOffer
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TabOffer, 6)
        Me.TabOffer.Controls.Add(Me.CumilativeSchemes)
        Me.TabOffer.Controls.Add(Me.SingleBill)
        Me.TabOffer.Controls.Add(Me.GiftVoucher)
        Me.TabOffer.Controls.Add(Me.Billwiseoffer)
        Me.TabOffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOffer.Location = New System.Drawing.Point(3, 55)
        Me.TabOffer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabOffer.Name = "TabOffer"
        Me.TabOffer.SelectedIndex = 0
        Me.TabOffer.Size = New System.Drawing.Size(969, 549)
        Me.TabOffer.TabIndex = 0
        '
        'CumilativeSchemes
        '
        Me.CumilativeSchemes.Controls.Add(Me.TableLayoutPanelDCS2)
        Me.CumilativeSchemes.Location = New System.Drawing.Point(4, 30)
        Me.CumilativeSchemes.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CumilativeSchemes.Name = "CumilativeSchemes"
        Me.CumilativeSchemes.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CumilativeSchemes.Size = New System.Drawing.Size(961, 515)
        Me.CumilativeSchemes.TabIndex = 0
        Me.CumilativeSchemes.Text = "Cumulative Offers"
        Me.CumilativeSchemes.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 2
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.08431!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 66.91569!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.tabItemSales, 0, 1)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS9, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.TableLayoutPanelDCS10, 1, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 4)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 2
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.93966!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 73.06035!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(955, 507)
        Me.TableLayoutPanelDCS2.TabIndex = 0
        '
        'tabItemSales
        '
        Me.TableLayoutPanelDCS2.SetColumnSpan(Me.tabItemSales, 2)
        Me.tabItemSales.Controls.Add(Me.SalesValue)
        Me.tabItemSales.Controls.Add(Me.ItemCateWise)
        Me.tabItemSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabItemSales.Location = New System.Drawing.Point(3, 139)
        Me.tabItemSales.Name = "tabItemSales"
        Me.tabItemSales.SelectedIndex = 0
        Me.tabItemSales.Size = New System.Drawing.Size(949, 365)
        Me.tabItemSales.TabIndex = 4
        '
        'SalesValue
        '
        Me.SalesValue.Controls.Add(Me.TableLayoutPanelDCS6)
        Me.SalesValue.Location = New System.Drawing.Point(4, 30)
        Me.SalesValue.Name = "SalesValue"
        Me.SalesValue.Padding = New System.Windows.Forms.Padding(3)
        Me.SalesValue.Size = New System.Drawing.Size(941, 331)
        Me.SalesValue.TabIndex = 0
        Me.SalesValue.Text = "Sales Value"
        Me.SalesValue.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 2
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LabelDCS10, 1, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LabelDCS11, 0, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.txtsalesvalue, 0, 1)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.txtpoints, 1, 1)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.TextBoxDCS1, 0, 2)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 6
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.977663!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.08174!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.06812!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.7526!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.09537!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.75521!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(935, 325)
        Me.TableLayoutPanelDCS6.TabIndex = 1
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS10.Location = New System.Drawing.Point(470, 6)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(462, 23)
        Me.LabelDCS10.TabIndex = 10
        Me.LabelDCS10.Text = "Points  Per Sales Value"
        '
        'LabelDCS11
        '
        Me.LabelDCS11.AutoSize = True
        Me.LabelDCS11.DisableRightButtonSwap = False
        Me.LabelDCS11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS11.Location = New System.Drawing.Point(3, 6)
        Me.LabelDCS11.Name = "LabelDCS11"
        Me.LabelDCS11.SecondaryText = Nothing
        Me.LabelDCS11.Size = New System.Drawing.Size(461, 23)
        Me.LabelDCS11.TabIndex = 8
        Me.LabelDCS11.Text = "Sales Value"
        '
        'txtsalesvalue
        '
        Me.txtsalesvalue.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtsalesvalue.DecimalPlaces = 2
        Me.txtsalesvalue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtsalesvalue.FocusBackColor = System.Drawing.Color.White
        Me.txtsalesvalue.FocusForeColor = System.Drawing.Color.Black
        Me.txtsalesvalue.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtsalesvalue.ForeColor = System.Drawing.Color.Silver
        Me.txtsalesvalue.InlineText = "Sales Amount"
        Me.txtsalesvalue.IsNegativeAllowed = False
        Me.txtsalesvalue.Location = New System.Drawing.Point(3, 32)
        Me.txtsalesvalue.MaxLines = 0R
        Me.txtsalesvalue.MaxValue = 0R
        Me.txtsalesvalue.MinValue = 0R
        Me.txtsalesvalue.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtsalesvalue.Name = "txtsalesvalue"
        Me.txtsalesvalue.ShowSearchButton = False
        Me.txtsalesvalue.Size = New System.Drawing.Size(461, 30)
        Me.txtsalesvalue.SuppressNavigation = False
        Me.txtsalesvalue.TabIndex = 9
        Me.txtsalesvalue.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        '
        'txtpoints
        '
        Me.txtpoints.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtpoints.DecimalPlaces = 2
        Me.txtpoints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpoints.FocusBackColor = System.Drawing.Color.White
        Me.txtpoints.FocusForeColor = System.Drawing.Color.Black
        Me.txtpoints.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtpoints.ForeColor = System.Drawing.Color.Silver
        Me.txtpoints.InlineText = "Getting Point as per Sales Amount"
        Me.txtpoints.IsNegativeAllowed = False
        Me.txtpoints.Location = New System.Drawing.Point(470, 32)
        Me.txtpoints.MaxLines = 0R
        Me.txtpoints.MaxValue = 0R
        Me.txtpoints.MinValue = 0R
        Me.txtpoints.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpoints.Name = "txtpoints"
        Me.txtpoints.ShowSearchButton = False
        Me.txtpoints.Size = New System.Drawing.Size(462, 30)
        Me.txtpoints.SuppressNavigation = False
        Me.txtpoints.TabIndex = 11
        Me.txtpoints.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Uppercase
        '
        'TextBoxDCS1
        '
        Me.TableLayoutPanelDCS6.SetColumnSpan(Me.TextBoxDCS1, 2)
        Me.TextBoxDCS1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.TextBoxDCS1.DecimalPlaces = 0
        Me.TextBoxDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS1.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS1.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS1.InlineText = Nothing
        Me.TextBoxDCS1.IsNegativeAllowed = False
        Me.TextBoxDCS1.Location = New System.Drawing.Point(3, 64)
        Me.TextBoxDCS1.MaxLines = 10.0R
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
