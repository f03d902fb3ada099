-- IBizNexeraModel: the company template database. Create Company copies it (BACKUP/RESTORE,
-- mdlMain.12) and 03_IBizNexeraDemo.sql makes the demo company from it the same way.
-- It holds every table, view, procedure and function the program uses but never creates, and
-- the seed rows of a new installation. Tables and columns follow the SQL of the program
-- (../../shared/gaps/schema-inventory.txt); flags are numeric(18,0), amounts float, ids
-- numeric(18,0) taken from GetMaxID (MAX+1) except where the program relies on IDENTITY.
-- Views, procedures, functions and triggers that the program creates itself are not here: the
-- command window's maintenance routines add them (frmCommandWindow: Update database, Views,
-- Critical update, Voucher), except GetMaxID, CheckIntegrity* and OpeningStock below.
CREATE DATABASE IBizNexeraModel
GO
USE IBizNexeraModel
GO

-- ---------------------------------------------------------------------------------------------
-- Tables
-- ---------------------------------------------------------------------------------------------

CREATE TABLE dbo.tblLedger (
    LID numeric(18,0) NOT NULL PRIMARY KEY,
    LAliasName varchar(200) NULL,
    LName varchar(200) NULL,
    AccountGroupID numeric(18,0) NULL,
    MobileNo varchar(200) NULL,
    Fax varchar(200) NULL,
    Address varchar(max) NULL,
    Phone varchar(200) NULL,
    IGSTTaxPer float NULL,
    TaxParameter varchar(200) NULL,
    GroupName varchar(200) NULL,
    activestatus numeric(18,0) NULL DEFAULT 1,
    EmailAddress varchar(200) NULL,
    LedgerAliasNameUnicode nvarchar(300) NULL,
    AreaID numeric(18,0) NULL,
    LedgerName AS (LName),
    LedgerNameUnicode nvarchar(300) NULL,
    StateID numeric(18,0) NULL,
    LedgerCode AS (LAliasName),
    LedgerID AS (LID),
    CurrentBalance float NULL,
    OpBalance float NULL,
    TaxParameterType varchar(200) NULL,
    CreditDays numeric(18,0) NULL,
    targetAmt float NULL,
    PLId numeric(18,0) NULL,
    Blnbank numeric(18,0) NULL,
    BlnWallet numeric(18,0) NULL,
    ContactPerson varchar(200) NULL,
    blnCoupon numeric(18,0) NULL,
    EntryDate datetime NULL,
    HSNCODE varchar(200) NULL,
    CGSTTaxPer float NULL,
    SGSTTaxPer float NULL,
    Email varchar(200) NULL,
    [Type] varchar(50) NULL,
    DOB datetime NULL,
    TransComn numeric(18,0) NULL,
    blnSMSWelcome numeric(18,0) NULL,
    DLNO varchar(200) NULL,
    BlnBillwise numeric(18,0) NULL,
    DiscPer float NULL,
    TDS float NULL,
    BankAccountNo varchar(200) NULL,
    BankIFSCCode varchar(200) NULL,
    CustomerCardID numeric(18,0) NULL,
    HSNID numeric(18,0) NULL,
    BankNote varchar(200) NULL,
    WhatsAppNo varchar(200) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    Area varchar(200) NULL,
    Notes varchar(max) NULL,
    PinCode varchar(500) NULL,
    MessagingType varchar(50) NULL,
    AppearIn varchar(200) NULL,
    RouteID numeric(18,0) NULL,
    SMSSchID numeric(18,0) NULL,
    InterestPer float NULL,
    DummyLName varchar(200) NULL,
    TDSPer float NULL,
    CCIDS varchar(2000) NULL,
    KeralaBizLID numeric(18,0) NULL,
    CurrencyID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblVchType (
    VchTypeID numeric(18,0) NOT NULL PRIMARY KEY,
    ParentID numeric(18,0) NULL,
    VchType varchar(200) NULL,
    SortOrder numeric(18,0) NULL,
    ActiveStatus numeric(18,0) NULL DEFAULT 1,
    ShortKey varchar(50) NULL,
    blndateformatter numeric(18,0) NULL,
    CounterOpen varchar(200) NULL,
    CounterClosed varchar(200) NULL,
    CounterBilling varchar(200) NULL,
    DEFCARDBANKID numeric(18,0) NULL,
    BillOnLoss numeric(18,0) NULL,
    GeneralSettings varchar(max) NULL,
    BlnTouchScreen numeric(18,0) NULL,
    prefix varchar(50) NULL,
    DEFTAXINCLU int NOT NULL DEFAULT 0,
    blnMRPRATE numeric(18,0) NULL,
    NegativeBalance numeric(18,0) NULL,
    RoundOffBlock numeric(18,0) NULL,
    SecondaryCCIDS varchar(2000) NULL,
    PrimaryCCIDS varchar(2000) NULL,
    DEFMOPID numeric(18,0) NULL,
    BLNLOCKMOP numeric(18,0) NULL,
    DEFTAXMODEID numeric(18,0) NULL,
    BLNLOCKTAXMODE numeric(18,0) NULL,
    DEFAGENTID numeric(18,0) NULL,
    BLNLOCKAGENT numeric(18,0) NULL,
    DEFPRICELISTID numeric(18,0) NULL,
    BLNLOCKPRICELIST numeric(18,0) NULL,
    DEFSALESMANID numeric(18,0) NULL,
    BLNLOCKSALESMAN numeric(18,0) NULL,
    DEFPRINTID numeric(18,0) NULL,
    BLNLOCKPRINT numeric(18,0) NULL,
    ColwidthStr varchar(max) NULL,
    gridColor varchar(200) NULL,
    DefaultGodownID numeric(18,0) NULL,
    gridHeaderColor varchar(200) NULL,
    DefaultCriteria varchar(200) NULL,
    EasyKey varchar(200) NULL,
    Description varchar(max) NULL,
    ActCFasCostLedger numeric(18,0) NULL,
    ActCFasCostLedger4 varchar(200) NULL,
    BLNUseForClientSync numeric(18,0) NULL,
    Metatag varchar(max) NULL,
    criteriaconfig varchar(max) NULL,
    numberingCode numeric(18,0) NULL,
    Sufix varchar(50) NULL,
    DebitGroupIDs varchar(2000) NULL,
    CreditGroupIDs varchar(2000) NULL,
    ItemClassIDS varchar(2000) NULL,
    BlnBillWiseDisc varchar(50) NULL,
    BlnItemWisePerDisc varchar(50) NULL,
    BlnItemWiseAmtDisc varchar(50) NULL,
    RoundOffMode numeric(18,0) NULL,
    ItemClassIDS2 varchar(200) NULL,
    DEFPRINTID2 varchar(50) NULL,
    gridselectedRow varchar(200) NULL,
    GridHeaderFont varchar(200) NULL,
    GridBackColor varchar(200) NULL,
    GridAlternatCellColor varchar(200) NULL,
    GridCellColor varchar(200) NULL,
    GridFontColor varchar(200) NULL,
    SearchSQLSettings varchar(max) NULL,
    SearchSql varchar(max) NULL,
    SmartSearchBehavourMode numeric(18,0) NULL,
    BlnBillDiscAmtEntry varchar(50) NULL,
    intEnterKeyBehavourMode varchar(50) NULL,
    blnRateDiscount varchar(50) NULL,
    intDefaultFocusColumnID varchar(50) NULL,
    StrTouchSetting varchar(max) NULL,
    StrCalculationFields varchar(max) NULL,
    CRateCalMethod numeric(18,0) NULL,
    MMRPSortOrder varchar(50) NULL,
    ItemDiscountFrom varchar(50) NULL,
    BLNLOCKPRINT2 numeric(18,0) NULL,
    OrderVchTypeIds varchar(2000) NULL,
    NoteVchTypeIds varchar(2000) NULL,
    QuotationVchTypeIds varchar(2000) NULL,
    BillDiscountFrom varchar(50) NULL,
    Windowbackcolor varchar(200) NULL,
    contrastbackcolor varchar(200) NULL,
    printcopies numeric(18,0) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    BlnEnableCustomFormColor numeric(18,0) NULL,
    blnMobileVoucher numeric(18,0) NULL,
    AdvancedSearchSQLEnabled numeric(18,0) NULL,
    BlnHideZeroQtyFromVirtuaSearch numeric(18,0) NULL,
    ReturnVchtypeID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.MigrateData (
    CGSTTaxPer float NULL,
    TaxClassID numeric(18,0) NULL,
    RateInclusive numeric(18,0) NULL,
    SGSTTaxPer float NULL,
    IGSTTaxPer float NULL,
    CessPer float NULL,
    RateInclusivePurchase numeric(18,0) NULL,
    Category varchar(50) NULL,
    VAT float NULL,
    MnfName varchar(50) NULL,
    HSNCODE varchar(50) NULL,
    ItemCode varchar(100) NULL,
    BatchCode varchar(50) NULL,
    HSNID numeric(18,0) NULL,
    ItemName varchar(100) NULL,
    MRP float NULL,
    Prate float NULL,
    Crate float NULL,
    UnitID numeric(18,0) NULL,
    CategoryID numeric(18,0) NULL,
    MnfID numeric(18,0) NULL,
    Expirydate datetime NULL,
    Srate2 float NULL,
    Srate3 float NULL,
    Srate4 float NULL,
    Srate5 float NULL,
    ItemID numeric(18,0) NULL,
    ActiveStatus numeric(18,0) NULL,
    Unit varchar(100) NULL,
    Description varchar(1000) NULL,
    PLUNo nvarchar(max) NULL,
    QOH float NULL,
    HSNCODEUnique varchar(max) NULL,
    DiscPer float NULL,
    BlnExpiry numeric(18,0) NULL,
    AreaID numeric(18,0) NULL,
    ParentID numeric(18,0) NULL,
    blnCessOnTax numeric(18,0) NULL,
    HSNDECRIPTION varchar(max) NULL,
    StockOrService varchar(50) NULL,
    slabtaxString varchar(500) NULL,
    AccountGroupID decimal(18,0) NULL,
    Mobileno varchar(100) NULL,
    StateId numeric(18,0) NULL,
    WindowType varchar(100) NULL,
    Area varchar(50) NULL,
    Remarks varchar(50) NULL,
    TaxName varchar(500) NULL,
    CompCessQty float NULL,
    ExciseDutyPer float NULL,
    AccountGroup varchar(50) NULL,
    MaintainBudget numeric(18,0) NULL,
    Nature varchar(50) NULL,
    SortOrder numeric(18,0) NULL,
    HID varchar(100) NULL,
    lid decimal(18,0) NULL,
    Lname varchar(50) NULL,
    LaliasName varchar(50) NULL,
    GroupName varchar(50) NULL,
    [Type] varchar(50) NULL,
    OpBalance float NULL,
    address varchar(500) NULL,
    CreditDays varchar(50) NULL,
    PHONE varchar(50) NULL,
    Fax varchar(50) NULL,
    targetAmt float NULL,
    eMAILaDDRESS varchar(100) NULL,
    Blnbank numeric(18,0) NULL,
    PLId numeric(18,0) NULL,
    BlnBillwise numeric(18,0) NULL,
    DOB datetime NULL,
    BlnWallet numeric(18,0) NULL,
    blnCoupon numeric(18,0) NULL,
    TransComn numeric(18,0) NULL,
    blnSMSWelcome numeric(18,0) NULL,
    DLNO varchar(50) NULL,
    TDS float NULL,
    LedgerNameUnicode nvarchar(50) NULL,
    LedgerAliasNameUnicode nvarchar(50) NULL,
    ContactPerson varchar(50) NULL,
    TaxParameter varchar(50) NULL,
    CatDiscPer float NULL,
    Manufacturer varchar(100) NULL,
    PGID numeric(18,0) NULL,
    ROL float NULL,
    MinQty float NULL,
    MaxQty float NULL,
    MinRate float NULL,
    MaxRate float NULL,
    Rack varchar(100) NULL,
    AgentCommPer float NULL,
    Coolie int NULL,
    ProductType varchar(50) NULL,
    BlnExpiryItem numeric(18,0) NULL,
    batchcodepiece varchar(200) NULL,
    ccid numeric(18,0) NULL,
    ccName varchar(100) NULL,
    TaxClassID1 numeric(18,0) NULL,
    TaxClassID2 numeric(18,0) NULL,
    TaxClassID3 numeric(18,0) NULL,
    TaxClassID4 numeric(18,0) NULL,
    ValueStartSB1 decimal(18,2) NULL,
    ValueStartSB2 decimal(18,2) NULL,
    ValueStartSB3 decimal(18,2) NULL,
    ValueStartSB4 decimal(18,2) NULL,
    ValueEndSB1 decimal(18,2) NULL,
    ValueEndSB2 decimal(18,2) NULL,
    ValueEndSB3 decimal(18,2) NULL,
    ValueEndSB4 decimal(18,2) NULL,
    blnSlabSystem numeric(18,0) NULL,
    ItemStockID numeric(18,0) NULL,
    BatchUnique varchar(150) NULL,
    Qty float NULL,
    InvId numeric(18,0) NULL,
    Discount float NULL,
    ExcelQOH float NULL,
    Description1 varchar(500) NULL,
    Description2 varchar(500) NULL,
    Description3 varchar(500) NULL,
    ProductTypeID numeric(18,0) NULL,
    ItemNameUniCode nvarchar(500) NULL,
    ItemCodeUniCode nvarchar(50) NULL,
    Notes varchar(1000) NULL,
    UPC varchar(50) NULL,
    BatchMode varchar(50) NULL,
    UnitName varchar(50) NULL,
    DefaultUnitName varchar(50) NULL,
    DefaultUnitConv float NULL,
    AlterUnitName varchar(50) NULL,
    AlterUnitConv float NULL,
    Alter2UnitName varchar(50) NULL,
    Alter2UnitConv float NULL,
    NoOfUnit numeric(18,0) NULL,
    Srate1Per float NULL,
    Srate2Per float NULL,
    Srate3Per float NULL,
    Srate4Per float NULL,
    Srate5Per float NULL,
    DiscMode numeric(18,0) NULL,
    UnitConvID numeric(18,0) NULL,
    UnitConversion float NULL,
    SerialNo1 varchar(50) NULL,
    SerialNo2 varchar(50) NULL,
    SerialNo3 varchar(50) NULL,
    Unit1Conv float NULL,
    Unit2Conv float NULL,
    Unit3Conv float NULL,
    Unit2BatchUnique varchar(150) NULL,
    Unit3BatchUnique varchar(150) NULL,
    PieceQty float NULL,
    PackQty float NULL,
    CartonQty float NULL,
    Unit3 varchar(50) NULL,
    Unit2 varchar(50) NULL,
    Unit1 varchar(50) NULL,
    ItemStockGroupId numeric(18,0) NULL,
    MRPPER float NULL,
    BatchID numeric(18,0) NULL,
    InvNo varchar(100) NULL,
    AutoNum numeric(18,0) NULL,
    Prefix varchar(50) NULL,
    InvDate datetime NULL,
    VchType varchar(100) NULL,
    MOP varchar(100) NULL,
    TaxModeID varchar(100) NULL,
    LedgerId decimal(18,0) NULL,
    Party varchar(100) NULL,
    TaxAmt money NULL,
    GrossAmt money NULL,
    BillAmt money NULL,
    Cancelled numeric(18,0) NULL DEFAULT 0,
    OtherExpense float NULL,
    SalesManID numeric(18,0) NULL,
    Taxable float NULL,
    NonTaxable float NULL,
    ItemDiscountTotal float NULL,
    RoundOff float NULL,
    UserNarration varchar(500) NULL,
    SortNumber numeric(18,0) NULL,
    VchTypeID numeric(18,0) NULL,
    CurrencyID numeric(18,0) NULL,
    PartyAddress varchar(500) NULL,
    UserID int NULL,
    AgentID numeric(18,0) NULL,
    CashDiscount float NULL,
    DPerType_ManualCalc_Customer numeric(18,0) NULL,
    NetAmount float NULL,
    RefNo varchar(100) NULL,
    CashPaid numeric(18,0) NULL,
    CardPaid numeric(18,0) NULL,
    blnWaitforAuthorisation numeric(18,0) NULL,
    UserIDAuth numeric(18,0) NULL,
    BillTime datetime NULL,
    ImplementingStateCode varchar(50) NULL,
    GSTType varchar(50) NULL,
    CGSTTotal float NULL,
    SGSTTotal float NULL,
    IGSTTotal float NULL,
    PartyGSTIN varchar(50) NULL,
    BillType varchar(50) NULL,
    blnHold numeric(18,0) NULL DEFAULT 0,
    PriceListID numeric(18,0) NULL,
    EffectiveDate datetime NULL,
    partyCode varchar(150) NULL,
    Email varchar(100) NULL,
    TaxType varchar(50) NULL,
    QtyTotal float NULL,
    Rate float NULL,
    Batch varchar(50) NULL,
    TaxPer float NULL,
    TaxAmount float NULL,
    SlNo numeric(18,0) NULL,
    Free float NULL,
    SerialNos varchar(5000) NULL,
    ItemDiscount float NULL,
    iCessOnTax float NULL,
    Expiry datetime NULL,
    ItemDiscountPer float NULL,
    ITaxableAmount float NULL,
    INetAmount float NULL,
    CGSTTaxAmt float NULL,
    SGSTTaxAmt float NULL,
    IGSTTaxAmt float NULL,
    iRateDiscPer float NULL,
    iRateDiscount float NULL,
    blnQtyIN numeric(18,0) NULL,
    IcessPercent float NULL,
    IcessAmt float NULL,
    IQtyCompCessPer float NULL,
    IQtyCompCessAmt float NULL,
    StockMRP float NULL,
    BaseCRate float NULL,
    VchID float NULL,
    VchDate datetime NULL,
    vchTime datetime NULL,
    DrLID numeric(18,0) NULL,
    CrLID numeric(18,0) NULL,
    RefID varchar(100) NULL,
    VCHNO varchar(100) NULL,
    AmountD float NULL,
    AmountC float NULL,
    Optional numeric(18,0) NULL DEFAULT 0,
    Reconciled numeric(18,0) NULL DEFAULT 0,
    ReconcileDate datetime NULL,
    Conversion float NULL,
    Srate1 float NULL
)
GO

CREATE TABLE dbo.tblSales (
    InvId numeric(18,0) NOT NULL PRIMARY KEY,
    vchtypeid numeric(18,0) NULL,
    InvDate datetime NULL,
    Cancelled numeric(18,0) NULL DEFAULT 0,
    BillAmt float NULL,
    BillType varchar(50) NULL,
    InvNo varchar(100) NULL,
    LedgerId decimal(18,0) NULL,
    blnHold numeric(18,0) NULL DEFAULT 0,
    stateid numeric(18,0) NULL,
    Party varchar(200) NULL,
    MOP varchar(50) NULL,
    TaxmodeId numeric(18,0) NULL,
    blnconverted numeric(18,0) NULL DEFAULT 0,
    gsttype varchar(50) NULL,
    Sortnumber numeric(18,0) NULL,
    PartyGSTIN varchar(200) NULL,
    CCID numeric(18,0) NULL,
    BillTime datetime NULL,
    MobileNo varchar(200) NULL,
    UserID int NULL,
    partyCode varchar(200) NULL,
    SystemName varchar(200) NULL,
    AutoNum numeric(18,0) NULL,
    PartyAddress varchar(max) NULL,
    Email varchar(200) NULL,
    VchType varchar(200) NULL,
    SalesManID numeric(18,0) NULL,
    VsInvDate nvarchar(max) NULL,
    RefNo varchar(100) NULL,
    AgentID numeric(18,0) NULL,
    Discount float NULL,
    TaxAmt float NULL,
    CGSTTotal float NULL,
    SGSTTotal float NULL,
    IGSTTotal float NULL,
    NetAmount float NULL,
    OtherExpense float NULL,
    CashDiscount float NULL,
    RoundOff float NULL,
    CessAmountTot float NULL,
    ExtraCharges float NULL,
    Prefix varchar(50) NULL,
    PriceListID numeric(18,0) NULL,
    GrossAmt float NULL,
    ItemDiscountTotal float NULL,
    Taxable float NULL,
    NonTaxable float NULL,
    UserNarration varchar(max) NULL,
    DiscPer float NULL,
    EffectiveDate datetime NULL,
    AgentCommAmount float NULL,
    DeliveryNoteDetails varchar(max) NULL,
    OrderDetails varchar(max) NULL,
    ConvertedVchNo varchar(100) NULL,
    ConvertedVchTypeID numeric(18,0) NULL,
    ConvertedParentVchTypeID numeric(18,0) NULL,
    FloodCessTot float NULL,
    CounterID numeric(18,0) NULL,
    GiftVoucherAmount float NULL,
    QtyCompCessAmount float NULL,
    DeliveryDetails varchar(max) NULL,
    CustomerpointsSettled varchar(200) NULL,
    DespatchDetails varchar(max) NULL,
    TermsOfDelivery varchar(200) NULL,
    QtyTotal float NULL,
    GiftVoucherNo varchar(100) NULL,
    irn varchar(5000) NULL,
    IntegrityStatus varchar(200) NULL,
    EwbNo varchar(2000) NULL,
    EwbDt varchar(50) NULL,
    EwbValidTill varchar(500) NULL,
    EInvoiceIRN varchar(500) NULL,
    StockEffectiveDate datetime NULL,
    InTransit numeric(18,0) NULL DEFAULT 0,
    ImplementingStateCode varchar(200) NULL,
    ConvertedVchID numeric(18,0) NULL,
    DestCCID numeric(18,0) NULL,
    AgentCommMode varchar(200) NULL,
    AgentLID numeric(18,0) NULL,
    BlnStockInsert numeric(18,0) NULL DEFAULT 0,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    originalsalesinvid numeric(18,0) NULL,
    retuninvid numeric(18,0) NULL,
    returnamount float NULL,
    blnCashpaid numeric(18,0) NULL,
    AppStatus int NOT NULL DEFAULT 0,
    VsEffectiveDate nvarchar(max) NULL,
    AutoNumRefNo numeric(18,0) NULL,
    AckNo varchar(2000) NULL,
    AckDt varchar(50) NULL,
    SignedInvoice varchar(max) NULL,
    SignedQRCode varchar(max) NULL,
    Remarks varchar(max) NULL,
    CurrencyID numeric(18,0) NULL,
    Transferred numeric(18,0) NULL,
    [Status] varchar(max) NULL,
    Address varchar(max) NULL,
    VsStockEffectiveDate nvarchar(max) NULL,
    GSTTotal float NULL,
    VsChequeDate datetime NULL,
    LedgerCode varchar(200) NULL,
    Processed numeric(18,0) NULL,
    CardPaid numeric(18,0) NULL,
    CashPaid numeric(18,0) NULL,
    DPerType_ManualCalc_Customer numeric(18,0) NULL,
    TaxType varchar(50) NULL,
    UserIDAuth numeric(18,0) NULL,
    blnWaitforAuthorisation numeric(18,0) NULL,
    KeralaBizID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblItemMaster (
    ItemID numeric(18,0) NOT NULL PRIMARY KEY,
    ItemCode varchar(200) NULL,
    CategoryID numeric(18,0) NULL,
    ItemName varchar(200) NULL,
    MNFID numeric(18,0) NULL,
    PGID numeric(18,0) NULL,
    HSNID numeric(18,0) NULL,
    ProductType varchar(200) NULL,
    ActiveStatus numeric(18,0) NULL DEFAULT 1,
    Rack varchar(200) NULL,
    ItemNameUniCode nvarchar(300) NULL,
    ItemCodeUniCode nvarchar(50) NULL,
    PLUNo varchar(200) NULL,
    Description varchar(max) NULL,
    Unit varchar(200) NULL,
    BatchMode varchar(200) NULL,
    Manufacturer varchar(200) NULL,
    BlnExpiry numeric(18,0) NULL,
    UPC varchar(200) NULL,
    Notes varchar(max) NULL,
    Qty float NULL,
    departmentid numeric(18,0) NULL,
    ProductTypeID numeric(18,0) NULL,
    unitid numeric(18,0) NULL,
    MRP float NULL,
    ROL float NULL,
    MinRate float NULL,
    MaxRate float NULL,
    BLNbOARDrATE numeric(18,0) NULL,
    agentcommper float NULL,
    Coolie float NULL,
    icatdiscper float NULL,
    ipgdiscper float NULL,
    imandiscper float NULL,
    Minqty float NULL,
    MaxQty float NULL,
    LedgerID numeric(18,0) NULL,
    IntNoOrWeight numeric(18,0) NULL,
    IntLocal numeric(18,0) NULL,
    FinishedGoodID numeric(18,0) NULL,
    WebItemID numeric(18,0) NULL,
    onlinemrp float NULL,
    onlineprice float NULL,
    onlinewholesalePrice float NULL,
    onlineofferPrice float NULL,
    onlineofferStartOn datetime NULL,
    onlineofferExpOn datetime NULL,
    onlineminimumQuantity float NULL,
    onlinerating numeric(18,0) NULL,
    onlinewarrantyterms varchar(max) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblItemStock (
    ItemStockID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    BatchUnique varchar(200) NULL,
    ItemID numeric(18,0) NULL,
    BatchCode varchar(200) NULL,
    ActiveStatus numeric(18,0) NULL DEFAULT 1,
    Prate float NULL,
    UnitID numeric(18,0) NULL,
    MRP float NULL,
    qty float NULL,
    Crate float NULL,
    Unit1 varchar(200) NULL,
    Expirydate datetime NULL,
    itemStockGroupId numeric(18,0) NULL,
    unit2 varchar(200) NULL,
    Unit3 varchar(200) NULL,
    Srate2 float NULL,
    Srate3 float NULL,
    Srate4 float NULL,
    Srate5 float NULL,
    BatchID numeric(18,0) NULL,
    Unit2Conv float NULL,
    Unit3Conv float NULL,
    CRateTaxInclusive float NULL,
    Srate1Per float NULL,
    Srate2Per float NULL,
    Srate3Per float NULL,
    Srate4Per float NULL,
    Srate5Per float NULL,
    DiscMode float NULL,
    SerialNo2 varchar(200) NULL,
    SerialNo3 varchar(200) NULL,
    mrpper float NULL,
    SerialNo1 varchar(200) NULL,
    Unit1Conv float NULL,
    Unit2BatchUnique varchar(200) NULL,
    Unit3BatchUnique varchar(200) NULL,
    PieceQty float NULL,
    packqty float NULL,
    cartonqty float NULL,
    lastsupplierid numeric(18,0) NULL,
    lastInvDate datetime NULL,
    lastInvNo varchar(200) NULL,
    UnitConvID numeric(18,0) NULL,
    UnitConversion float NULL,
    mycount numeric(18,0) NULL,
    Srate1 float NULL
)
GO

CREATE TABLE dbo.tblVoucher (
    MainID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    drlid decimal(18,0) NULL,
    AmountD float NULL,
    AmountC float NULL,
    vchtypeid numeric(8,0) NULL,
    crlid decimal(18,0) NULL,
    VchDate datetime NULL,
    optional numeric(18,0) NULL DEFAULT 0,
    RefID numeric(18,0) NULL,
    VchNo varchar(500) NULL,
    CCID numeric(8,0) NULL,
    mynarration varchar(5000) NULL,
    usernarration varchar(200) NULL DEFAULT '',
    SalesmanID numeric(9,0) NULL,
    vchtime datetime NULL,
    vchid numeric(18,0) NULL,
    AgentID numeric(18,0) NULL,
    currencyID numeric(18,0) NULL,
    Conversion float NULL,
    Narration varchar(500) NULL,
    SortOrder numeric(18,0) NULL DEFAULT 1,
    Reconciled numeric(18,0) NULL DEFAULT 0,
    ReconcileDate datetime NULL
)
GO

CREATE TABLE dbo.tblMobileSyncStatus (
    UniqueId numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ActionDate datetime NULL,
    ActionTime datetime NULL,
    SyncStatus numeric(18,0) NULL,
    TableName varchar(50) NULL,
    [Action] nvarchar(50) NULL,
    logindetailsid_sync_done varchar(max) NULL,
    billapplogindetailsid_sync_done varchar(max) NULL,
    RefId numeric(18,0) NULL,
    VchTypeId numeric(18,0) NULL,
    billingAppSyncStatus int NOT NULL DEFAULT 0,
    Itemid numeric(18,0) NULL,
    billingAppStatus varchar(50) NULL,
    CompanyCode varchar(50) NULL,
    [Status] varchar(50) NULL
)
GO

CREATE TABLE dbo.tblPurchase (
    InvId numeric(18,0) NOT NULL PRIMARY KEY,
    InvDate datetime NULL,
    vchtypeid numeric(18,0) NULL,
    LedgerId decimal(18,0) NULL,
    BillType varchar(50) NULL,
    Cancelled numeric(18,0) NULL DEFAULT 0,
    BillAmt float NULL,
    InvNo varchar(100) NULL,
    Party varchar(200) NULL,
    MOP varchar(50) NULL,
    stateid numeric(18,0) NULL,
    blnHold numeric(18,0) NULL DEFAULT 0,
    TaxmodeId numeric(18,0) NULL,
    PartyGSTIN varchar(200) NULL,
    CCID numeric(18,0) NULL,
    sortnumber numeric(18,0) NULL,
    BillTime datetime NULL,
    PartyAddress varchar(max) NULL,
    partyCode varchar(200) NULL,
    blnconverted numeric(18,0) NULL DEFAULT 0,
    SalesManID numeric(18,0) NULL,
    RefNo varchar(100) NULL,
    MobileNo varchar(200) NULL,
    Email varchar(200) NULL,
    CGSTTotal float NULL,
    SGSTTotal float NULL,
    IGSTTotal float NULL,
    Discount float NULL,
    GSTType varchar(50) NULL,
    AgentID numeric(18,0) NULL,
    AutoNum numeric(18,0) NULL,
    VsInvDate nvarchar(max) NULL,
    SystemName varchar(200) NULL,
    GrossAmt float NULL,
    TaxAmt float NULL,
    CashDiscount float NULL,
    EffectiveDate datetime NULL,
    Taxable float NULL,
    NonTaxable float NULL,
    DiscPer float NULL,
    ItemDiscountTotal float NULL,
    RoundOff float NULL,
    OtherExpense float NULL,
    NetAmount float NULL,
    UserID int NULL,
    IntegrityStatus varchar(200) NULL,
    AutoNumRefNo numeric(18,0) NULL,
    EInvoiceIRN varchar(500) NULL,
    StockEffectiveDate datetime NULL,
    InTransit numeric(18,0) NULL DEFAULT 0,
    CounterID numeric(18,0) NULL,
    CessAmountTot float NULL,
    QtyCompCessAmount float NULL,
    FloodCessTot float NULL,
    ExtraCharges float NULL,
    GiftVoucherAmount float NULL,
    DeliveryDetails varchar(max) NULL,
    DespatchDetails varchar(max) NULL,
    TermsOfDelivery varchar(200) NULL,
    OrderDetails varchar(max) NULL,
    DeliveryNoteDetails varchar(max) NULL,
    AgentCommAmount float NULL,
    UserNarration varchar(max) NULL,
    pricelistID numeric(18,0) NULL,
    VsEffectiveDate nvarchar(max) NULL,
    VsStockEffectiveDate nvarchar(max) NULL,
    Address varchar(max) NULL,
    LedgerCode varchar(200) NULL,
    AckNo varchar(2000) NULL,
    AckDt varchar(50) NULL,
    Irn varchar(5000) NULL,
    SignedInvoice varchar(max) NULL,
    SignedQRCode varchar(max) NULL,
    EwbNo varchar(2000) NULL,
    EwbDt varchar(50) NULL,
    EwbValidTill varchar(500) NULL,
    Remarks varchar(max) NULL,
    Transferred numeric(18,0) NULL,
    Prefix varchar(50) NULL,
    GiftVoucherNo varchar(100) NULL,
    QtyTotal float NULL,
    ImplementingStateCode varchar(200) NULL,
    CustomerpointsSettled varchar(200) NULL,
    [Status] varchar(max) NULL,
    AgentCommMode varchar(200) NULL,
    AgentLID numeric(18,0) NULL,
    BlnStockInsert numeric(18,0) NULL DEFAULT 0,
    ConvertedParentVchTypeID numeric(18,0) NULL,
    ConvertedVchNo varchar(100) NULL,
    ConvertedVchTypeID numeric(18,0) NULL,
    DestCCID numeric(18,0) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    GSTTotal float NULL,
    VsChequeDate datetime NULL,
    VchType varchar(200) NULL,
    ConvertedVchID numeric(18,0) NULL,
    originalsalesinvid numeric(18,0) NULL,
    retuninvid numeric(18,0) NULL,
    returnamount float NULL,
    blnCashpaid numeric(18,0) NULL,
    AppStatus int NULL,
    CurrencyID numeric(18,0) NULL,
    Processed numeric(18,0) NULL,
    CardPaid numeric(18,0) NULL,
    CashPaid numeric(18,0) NULL,
    DPerType_ManualCalc_Customer numeric(18,0) NULL,
    TaxType varchar(50) NULL,
    UserIDAuth numeric(18,0) NULL,
    blnWaitforAuthorisation numeric(18,0) NULL,
    KeralaBizID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblSalesItem (
    Id numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    invid numeric(18,0) NULL,
    ITaxableAmount float NULL,
    igsttaxamt float NULL,
    sgsttaxamt float NULL,
    cgsttaxamt float NULL,
    IGSTTaxPer float NULL,
    CGSTTaxPer float NULL,
    SGSTTaxPer float NULL,
    ItemId numeric(18,0) NULL,
    iCessOnTax float NULL,
    iCessAmt float NULL,
    InonTaxableAmount float NULL,
    BatchUnique varchar(200) NULL,
    Qty float NULL,
    TaxPer float NULL,
    INetAmount float NULL,
    Rate float NULL,
    TaxAmount float NULL,
    Free float NULL,
    ItemDiscount float NULL,
    Discount float NULL,
    Unit varchar(200) NULL,
    IcessPercent float NULL,
    SlNo numeric(18,0) NULL,
    Expiry datetime NULL,
    MRP float NULL,
    iRateDiscPer float NULL,
    ItemDiscountPer float NULL,
    prate float NULL,
    IQtyCompCessAmt float NULL,
    blndelete numeric(18,0) NULL DEFAULT 0,
    GrossAmount float NULL,
    iFloodCessPer float NULL,
    iFloodCessAmt float NULL,
    BaseCrateTaxInclusive float NULL,
    iRateDiscount float NULL,
    BatchCode varchar(200) NULL,
    UnitId numeric(18,0) NULL,
    SerialNos varchar(max) NULL,
    RateInclusive numeric(18,0) NULL,
    CRate float NULL,
    blnQtyIN numeric(18,0) NULL,
    ItemStockID numeric(18,0) NULL,
    IQtyCompCessPer float NULL,
    StockMRP float NULL,
    BaseCRate float NULL,
    IAgentCommPercent float NULL,
    StrOfferDetails varchar(max) NULL,
    BlnOfferItem numeric(18,0) NULL,
    AppStatus int NOT NULL DEFAULT 0,
    APRATE float NULL,
    DiscMode float NULL,
    HSNCode varchar(100) NULL,
    srate1per float NULL,
    srate2per float NULL,
    srate3per float NULL,
    srate4per float NULL,
    srate5per float NULL,
    srate2 float NULL,
    srate3 float NULL,
    srate4 float NULL,
    srate5 float NULL,
    srate1 float NULL,
    GSTTaxAmt float NULL,
    GSTTaxPer float NULL,
    BalQty float NULL,
    CRateTaxInclusive float NULL,
    FinishedItemID numeric(18,0) NULL,
    FinishedItemStockID numeric(18,0) NULL,
    GroupItemID numeric(18,0) NULL,
    RestrictRate numeric(18,0) NULL,
    Batch varchar(200) NULL,
    CostValue float NULL,
    Costrate float NULL,
    Profit varchar(200) NULL,
    ProfitPer float NULL,
    blnCessOnTax numeric(18,0) NULL,
    intItemType numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblItemHistory (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ItemId numeric(18,0) NULL,
    BaseBatchUnique varchar(200) NULL,
    VchDate datetime NULL,
    CCID numeric(18,0) NULL,
    batchunique varchar(200) NULL,
    vchtypeid numeric(18,0) NULL,
    blncancel numeric(18,0) NULL DEFAULT 0,
    refid numeric(18,0) NULL,
    slno numeric(18,0) NULL,
    basebatchcratetaxinclusive float NULL,
    cratetaxinclusive float NULL,
    totalpieceqtyin float NULL,
    totalpieceqtyout float NULL,
    prate float NULL,
    srate float NULL,
    blnUpdateForMobileSync numeric(18,0) NULL,
    batchcode varchar(200) NULL,
    crate float NULL,
    cartonqtyin float NULL,
    packqtyin float NULL,
    pieceqtyin float NULL,
    cartonqtyout float NULL,
    packqtyout float NULL,
    pieceqtyout float NULL,
    basebatchcrate float NULL,
    vchtype varchar(200) NULL,
    qtyout float NULL,
    qtyin float NULL,
    expiry datetime NULL,
    mrp float NULL,
    stockhisid numeric(18,0) NULL,
    uniqueid numeric(18,0) NULL,
    BaseWACrate float NULL,
    BaseWACrateTaxInclusive float NULL,
    BASEMRP float NULL,
    SupplierID numeric(18,0) NULL,
    GodownID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblUserMaster (
    UserID numeric(18,0) NOT NULL PRIMARY KEY,
    UserName varchar(200) NULL,
    PWD varchar(500) NULL,
    GroupID numeric(18,0) NULL,
    AppPwd nvarchar(max) NULL,
    UserLedgerID numeric(18,0) NULL,
    HintQuestion varchar(200) NULL,
    costcentre varchar(200) NULL,
    godown varchar(200) NULL,
    ID numeric(18,0) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SystemName varchar(200) NULL,
    [status] varchar(200) NULL,
    WorkingDays varchar(200) NULL,
    WorkFrom datetime NULL,
    WorkTo datetime NULL
)
GO

CREATE TABLE dbo.tblHSNCode (
    HSNID numeric(18,0) NOT NULL PRIMARY KEY,
    HSNCODE varchar(200) NULL,
    TaxClassID numeric(18,0) NULL,
    HSNDECRIPTION varchar(1000) NULL,
    StockOrService varchar(50) NULL,
    blnslabsystem numeric(18,0) NULL,
    slabtaxstring varchar(max) NULL,
    nooftaxclass numeric(18,0) NULL,
    demohsnid numeric(18,0) NULL,
    HSNCODEUnique varchar(200) NULL,
    TaxClassID1 numeric(18,0) NULL,
    TaxClassID2 numeric(18,0) NULL,
    TaxClassID3 numeric(18,0) NULL,
    TaxClassID4 numeric(18,0) NULL,
    ValueStartSB1 decimal(18,2) NULL,
    ValueStartSB2 decimal(18,2) NULL,
    ValueStartSB3 decimal(18,2) NULL,
    ValueStartSB4 decimal(18,2) NULL,
    ValueEndSB1 decimal(18,2) NULL,
    ValueEndSB2 decimal(18,2) NULL,
    ValueEndSB3 decimal(18,2) NULL,
    ValueEndSB4 decimal(18,2) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblCostCentre (
    CCID numeric(18,0) NOT NULL PRIMARY KEY,
    CCName varchar(200) NULL,
    Description1 varchar(200) NULL,
    Description2 varchar(200) NULL,
    Description3 varchar(200) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblCategories (
    CategoryID numeric(18,0) NOT NULL PRIMARY KEY,
    Category varchar(200) NULL,
    CatDiscPer float NULL,
    Remarks varchar(max) NULL,
    onlinecategoryID numeric(18,0) NULL,
    ParentID numeric(18,0) NULL,
    HID varchar(2000) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblUserLog (
    [Action] varchar(200) NULL,
    ActionDescription varchar(5000) NULL,
    UniqueFiledValue varchar(50) NULL,
    Username varchar(50) NULL,
    NewData varchar(max) NULL,
    DateOf datetime NULL,
    Timeof datetime NULL,
    VchtypeId numeric(18,0) NULL,
    parentVchtypeId numeric(18,0) NULL,
    RefId numeric(18,0) NULL,
    UserId numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    WindowName varchar(200) NULL,
    OldData varchar(max) NULL
)
GO

CREATE TABLE dbo.tblStates (
    StateID numeric(18,0) NOT NULL PRIMARY KEY,
    State varchar(200) NULL,
    StateCode varchar(50) NULL,
    CountryID numeric(18,0) NULL,
    Country varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SystemName varchar(200) NULL,
    UserID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblTaxClass (
    TaxClassID numeric(18,0) NOT NULL PRIMARY KEY,
    TaxName varchar(50) NULL,
    IGSTTaxPer float NULL,
    RateInclusive numeric(18,0) NULL,
    ActiveStatus numeric(18,0) NULL DEFAULT 1,
    CGSTTaxPer float NULL,
    SGSTTaxPer float NULL,
    RateInclusivePurchase numeric(18,0) NULL,
    VAT float NULL,
    CessPer float NULL,
    blnCessOntax numeric(18,0) NULL,
    CompCessQty float NULL,
    FloodCessPer float NULL,
    ExciseDutyPer float NULL,
    SystemName varchar(50) NULL,
    UserID numeric(18,0) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    TaxClass varchar(200) NULL,
    PSTPer float NULL
)
GO

CREATE TABLE dbo.tblOrder (
    InvId numeric(18,0) NOT NULL PRIMARY KEY,
    blnconverted numeric(18,0) NULL DEFAULT 0,
    Cancelled numeric(18,0) NULL DEFAULT 0,
    blnHold numeric(18,0) NULL DEFAULT 0,
    InvDate datetime NULL,
    InvNo varchar(100) NULL,
    BillAmt float NULL,
    Party varchar(200) NULL,
    VchTypeID numeric(18,0) NULL,
    Sortnumber numeric(18,0) NULL,
    EffectiveDate datetime NULL,
    LedgerId decimal(18,0) NULL,
    MOP varchar(50) NULL,
    CCID numeric(18,0) NULL,
    billtype varchar(50) NULL,
    AutoNum numeric(18,0) NULL,
    BillTime datetime NULL,
    SalesManID numeric(18,0) NULL,
    TaxModeID numeric(18,0) NULL,
    VsInvDate nvarchar(max) NULL,
    ExtraCharges float NULL,
    RefNo varchar(100) NULL,
    partyCode varchar(200) NULL,
    PartyAddress varchar(max) NULL,
    MobileNo varchar(200) NULL,
    Email varchar(200) NULL,
    PartyGSTIN varchar(200) NULL,
    StateID numeric(18,0) NULL,
    AgentID numeric(18,0) NULL,
    EInvoiceIRN varchar(500) NULL,
    KeralaBizID numeric(18,0) NULL,
    StockEffectiveDate datetime NULL,
    InTransit numeric(18,0) NULL DEFAULT 0,
    Prefix varchar(50) NULL,
    SystemName varchar(200) NULL,
    TaxAmt float NULL,
    GrossAmt float NULL,
    GSTType varchar(50) NULL,
    CashDiscount float NULL,
    CGSTTotal float NULL,
    SGSTTotal float NULL,
    IGSTTotal float NULL,
    Taxable float NULL,
    Discount float NULL,
    NonTaxable float NULL,
    DiscPer float NULL,
    ItemDiscountTotal float NULL,
    RoundOff float NULL,
    OtherExpense float NULL,
    NetAmount float NULL,
    CounterID numeric(18,0) NULL,
    CessAmountTot float NULL,
    QtyCompCessAmount float NULL,
    FloodCessTot float NULL,
    GiftVoucherAmount float NULL,
    DeliveryDetails varchar(max) NULL,
    DespatchDetails varchar(max) NULL,
    TermsOfDelivery varchar(200) NULL,
    OrderDetails varchar(max) NULL,
    DeliveryNoteDetails varchar(max) NULL,
    AgentCommAmount float NULL,
    UserNarration varchar(max) NULL,
    pricelistID numeric(18,0) NULL,
    UserID int NULL,
    VsEffectiveDate nvarchar(max) NULL,
    AutoNumRefNo numeric(18,0) NULL,
    AckNo varchar(2000) NULL,
    AckDt varchar(50) NULL,
    Irn varchar(5000) NULL,
    SignedInvoice varchar(max) NULL,
    SignedQRCode varchar(max) NULL,
    EwbNo varchar(2000) NULL,
    EwbDt varchar(50) NULL,
    EwbValidTill varchar(500) NULL,
    Remarks varchar(max) NULL,
    IntegrityStatus varchar(200) NULL,
    GiftVoucherNo varchar(100) NULL,
    QtyTotal float NULL,
    ImplementingStateCode varchar(200) NULL,
    CustomerpointsSettled varchar(200) NULL,
    [Status] varchar(max) NULL,
    AgentCommMode varchar(200) NULL,
    AgentLID numeric(18,0) NULL,
    BlnStockInsert numeric(18,0) NULL DEFAULT 0,
    ConvertedParentVchTypeID numeric(18,0) NULL,
    ConvertedVchNo varchar(100) NULL,
    ConvertedVchTypeID numeric(18,0) NULL,
    DestCCID numeric(18,0) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    VsStockEffectiveDate nvarchar(max) NULL,
    GSTTotal float NULL,
    VsChequeDate datetime NULL,
    VchType varchar(200) NULL,
    ConvertedVchID numeric(18,0) NULL,
    originalsalesinvid numeric(18,0) NULL,
    retuninvid numeric(18,0) NULL,
    returnamount float NULL,
    blnCashpaid numeric(18,0) NULL,
    AppStatus int NULL,
    CurrencyID numeric(18,0) NULL,
    Transferred numeric(18,0) NULL,
    Address varchar(max) NULL,
    LedgerCode varchar(200) NULL,
    Processed numeric(18,0) NULL,
    CardPaid numeric(18,0) NULL,
    CashPaid numeric(18,0) NULL,
    DPerType_ManualCalc_Customer numeric(18,0) NULL,
    TaxType varchar(50) NULL,
    UserIDAuth numeric(18,0) NULL,
    blnWaitforAuthorisation numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblStockJournal (
    InvId numeric(18,0) NOT NULL PRIMARY KEY,
    InvDate datetime NULL,
    VchTypeID numeric(18,0) NULL,
    InvNo varchar(100) NULL,
    Cancelled numeric(18,0) NULL DEFAULT 0,
    CCID numeric(18,0) NULL,
    blnHold numeric(18,0) NULL DEFAULT 0,
    MOP varchar(50) NULL,
    BillAmt float NULL,
    RefNo varchar(100) NULL,
    BillTime datetime NULL,
    blnconverted numeric(18,0) NULL DEFAULT 0,
    ConvertedVchTypeID numeric(18,0) NULL,
    LedgerId decimal(18,0) NULL,
    Party varchar(200) NULL,
    SalesManID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    TaxModeID numeric(18,0) NULL,
    TaxAmt float NULL,
    GrossAmt float NULL,
    UserID int NULL,
    Taxable float NULL,
    NonTaxable float NULL,
    RoundOff float NULL,
    billtype varchar(50) NULL,
    ConvertedParentVchTypeID numeric(18,0) NULL,
    ConvertedVchNo varchar(100) NULL,
    AutoNum numeric(18,0) NULL,
    StateID numeric(18,0) NULL,
    Sortnumber numeric(18,0) NULL,
    Processed numeric(18,0) NULL,
    EInvoiceIRN varchar(500) NULL,
    StockEffectiveDate datetime NULL,
    InTransit numeric(18,0) NULL DEFAULT 0,
    NetAmount float NULL,
    DestCCID numeric(18,0) NULL,
    GSTTYPE varchar(50) NULL,
    partyCode varchar(200) NULL,
    PartyAddress varchar(max) NULL,
    MobileNo varchar(200) NULL,
    Email varchar(200) NULL,
    PartyGSTIN varchar(200) NULL,
    CGSTTotal float NULL,
    SGSTTotal float NULL,
    IGSTTotal float NULL,
    DiscPer float NULL,
    OtherExpense float NULL,
    ConvertedVchID numeric(18,0) NULL,
    QtyTotal float NULL,
    VsInvDate nvarchar(max) NULL,
    VsEffectiveDate nvarchar(max) NULL,
    AutoNumRefNo numeric(18,0) NULL,
    AckNo varchar(2000) NULL,
    AckDt varchar(50) NULL,
    Irn varchar(5000) NULL,
    SignedInvoice varchar(max) NULL,
    SignedQRCode varchar(max) NULL,
    EwbNo varchar(2000) NULL,
    EwbDt varchar(50) NULL,
    EwbValidTill varchar(500) NULL,
    Remarks varchar(max) NULL,
    Prefix varchar(50) NULL,
    FloodCessTot float NULL,
    CashDiscount float NULL,
    EffectiveDate datetime NULL,
    Discount float NULL,
    ItemDiscountTotal float NULL,
    AgentID numeric(18,0) NULL,
    IntegrityStatus varchar(200) NULL,
    [Status] varchar(max) NULL,
    AgentCommAmount float NULL,
    AgentCommMode varchar(200) NULL,
    AgentLID numeric(18,0) NULL,
    BlnStockInsert numeric(18,0) NULL DEFAULT 0,
    CardPaid numeric(18,0) NULL,
    CashPaid numeric(18,0) NULL,
    CessAmountTot float NULL,
    CounterID numeric(18,0) NULL,
    CurrencyID numeric(18,0) NULL,
    CustomerpointsSettled varchar(200) NULL,
    DPerType_ManualCalc_Customer numeric(18,0) NULL,
    DeliveryDetails varchar(max) NULL,
    DeliveryNoteDetails varchar(max) NULL,
    DespatchDetails varchar(max) NULL,
    ExtraCharges float NULL,
    GiftVoucherAmount float NULL,
    GiftVoucherNo varchar(100) NULL,
    ImplementingStateCode varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    OrderDetails varchar(max) NULL,
    PriceListID numeric(18,0) NULL,
    QtyCompCessAmount float NULL,
    TaxType varchar(50) NULL,
    TermsOfDelivery varchar(200) NULL,
    UserIDAuth numeric(18,0) NULL,
    UserNarration varchar(max) NULL,
    VchType varchar(200) NULL,
    blnCashPaid numeric(18,0) NULL,
    blnWaitforAuthorisation numeric(18,0) NULL,
    originalsalesinvid numeric(18,0) NULL,
    retuninvid numeric(18,0) NULL,
    returnamount float NULL,
    VsStockEffectiveDate nvarchar(max) NULL,
    GSTTotal float NULL,
    VsChequeDate datetime NULL,
    AppStatus int NULL,
    Transferred numeric(18,0) NULL,
    Address varchar(max) NULL,
    LedgerCode varchar(200) NULL,
    KeralaBizID numeric(18,0) NULL,
    GrossAmtraw float NULL,
    Taxableraw float NULL,
    NonTaxableraw float NULL,
    GSTTotalraw float NULL,
    NetAmountraw float NULL,
    GrossAmtScrap float NULL,
    TaxableScrap float NULL,
    NonTaxableScrap float NULL,
    GSTTotalScrap float NULL,
    NetAmountScrap float NULL
)
GO

CREATE TABLE dbo.tblManufacturer (
    MnfID numeric(18,0) NOT NULL PRIMARY KEY,
    MnfName varchar(200) NULL,
    DiscPer float NULL,
    onlineMnfID numeric(18,0) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SystemName varchar(200) NULL,
    UserID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblAccountGroup (
    AccountGroupID numeric(18,0) NOT NULL PRIMARY KEY,
    accountgroup varchar(200) NULL,
    activestatus numeric(18,0) NULL DEFAULT 1,
    HID varchar(2000) NULL,
    ParentID numeric(18,0) NULL,
    Nature varchar(200) NULL,
    SortOrder numeric(18,0) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SystemName varchar(200) NULL,
    UserID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblPurchaseItem (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    invid numeric(18,0) NULL,
    itemid numeric(18,0) NULL,
    CGSTTaxPer float NULL,
    SGSTTaxPer float NULL,
    IGSTTaxPer float NULL,
    igsttaxamt float NULL,
    ITaxableAmount float NULL,
    iCessOnTax float NULL,
    cgsttaxamt float NULL,
    sgsttaxamt float NULL,
    Prate float NULL,
    BatchUnique varchar(200) NULL,
    Qty float NULL,
    MRP float NULL,
    TaxPer float NULL,
    ItemDiscount float NULL,
    Free float NULL,
    CRate float NULL,
    TaxAmount float NULL,
    InonTaxableAmount float NULL,
    CrateTaxInclusive float NULL,
    Discount float NULL,
    Rate float NULL,
    BaseCrateTaxInclusive float NULL,
    blndelete numeric(18,0) NULL DEFAULT 0,
    INetAmount float NULL,
    RestrictRate numeric(18,0) NULL,
    DiscMode float NULL,
    HSNCode varchar(100) NULL,
    srate1per float NULL,
    srate2per float NULL,
    srate3per float NULL,
    srate4per float NULL,
    srate5per float NULL,
    srate2 float NULL,
    srate3 float NULL,
    srate4 float NULL,
    srate5 float NULL,
    slno numeric(18,0) NULL,
    Expiry datetime NULL,
    ItemDiscountPer float NULL,
    iRateDiscPer float NULL,
    iRateDiscount float NULL,
    IQtyCompCessAmt float NULL,
    IcessAmt float NULL,
    IcessPercent float NULL,
    GrossAmount float NULL,
    iFloodCessPer float NULL,
    iFloodCessAmt float NULL,
    srate1 float NULL,
    BalQty float NULL,
    BaseCRate float NULL,
    BatchCode varchar(200) NULL,
    BlnOfferItem numeric(18,0) NULL,
    IAgentCommPercent float NULL,
    IQtyCompCessPer float NULL,
    ItemStockID numeric(18,0) NULL,
    RateInclusive numeric(18,0) NULL,
    SerialNos varchar(max) NULL,
    StockMRP float NULL,
    StrOfferDetails varchar(max) NULL,
    Unit varchar(200) NULL,
    UnitId numeric(18,0) NULL,
    blnQtyIN numeric(18,0) NULL,
    FinishedItemID numeric(18,0) NULL,
    FinishedItemStockID numeric(18,0) NULL,
    GroupItemID numeric(18,0) NULL,
    AppStatus int NULL,
    APRATE float NULL,
    GSTTaxAmt float NULL,
    GSTTaxPer float NULL,
    Batch varchar(200) NULL,
    CostValue float NULL,
    Costrate float NULL,
    Profit varchar(200) NULL,
    ProfitPer float NULL,
    blnCessOnTax numeric(18,0) NULL,
    intItemType numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblTaxMode (
    TaxModeID numeric(18,0) NOT NULL PRIMARY KEY,
    TaxMode varchar(200) NULL,
    ActiveStatus numeric(18,0) NULL DEFAULT 1,
    SortNo numeric(18,0) NULL,
    CalculationID numeric(18,0) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SystemName varchar(200) NULL,
    UserID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblEmployee (
    EmpID numeric(18,0) NOT NULL PRIMARY KEY,
    Name varchar(200) NULL,
    blnSalesStaff numeric(18,0) NULL,
    CostCentreID nvarchar(max) NULL,
    Address varchar(max) NULL,
    PhNo varchar(200) NULL,
    Active numeric(18,0) NULL,
    NameOfFather varchar(200) NULL,
    MaritialStatus varchar(200) NULL,
    NoOfFamilyMembers varchar(200) NULL,
    NameOFNominee varchar(200) NULL,
    Spouse varchar(200) NULL,
    SpouseEmployed varchar(200) NULL,
    OwnerOfResidence varchar(200) NULL,
    PANNo varchar(200) NULL,
    BloodGroup varchar(200) NULL,
    Designation varchar(200) NULL,
    Qualification varchar(200) NULL,
    Sex varchar(200) NULL,
    DOB datetime NULL,
    DOJ datetime NULL,
    DOI datetime NULL,
    PensionAccNo varchar(200) NULL,
    GPFAccNo varchar(200) NULL,
    GSLIAccNo varchar(200) NULL,
    LICPolicyNo varchar(200) NULL,
    LICMonthlyPremium float NULL,
    LICDateofMaturity varchar(200) NULL,
    CategoryID numeric(18,0) NULL,
    DateofPromotion varchar(200) NULL,
    DateofRetirement varchar(200) NULL,
    GISAccNo varchar(200) NULL,
    BankAccNo varchar(200) NULL,
    Commission float NULL,
    CommissionAmt float NULL,
    PhotoPath varchar(200) NULL,
    InsCompany varchar(200) NULL,
    EmpCode varchar(200) NULL,
    DrivingLicenceNo varchar(200) NULL,
    DrivingLicenceExpiry varchar(200) NULL,
    PassportNo varchar(200) NULL,
    PassportExpiry varchar(200) NULL,
    TargetAmount float NULL,
    IncentivePer float NULL,
    SortOrder numeric(18,0) NULL,
    PWD varchar(200) NULL,
    EnrollNo varchar(200) NULL,
    blnStatus numeric(18,0) NULL,
    Holidays float NULL,
    salarypermonth varchar(200) NULL,
    LID numeric(18,0) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblCashDeskDetails (
    vchtypeid numeric(18,0) NULL,
    invid numeric(18,0) NULL,
    CardAmount float NULL,
    Cash float NULL,
    CreditAmount float NULL,
    WalletsAmount float NULL,
    ChequeAmount float NULL,
    BankTransferAmount float NULL,
    BankTransferLID numeric(18,0) NULL,
    CouponsAmount float NULL,
    BillAmount float NULL,
    CardNotes varchar(max) NULL,
    BalanceAmount float NULL,
    CreditLID numeric(18,0) NULL,
    CardLID numeric(18,0) NULL,
    WalletsLID numeric(18,0) NULL,
    CouponsLID numeric(18,0) NULL,
    ChequeLID numeric(18,0) NULL,
    ID numeric(18,0) NULL,
    CashAmount float NULL,
    ExchangeShort float NULL,
    CouponsNotes varchar(max) NULL,
    mobileno varchar(200) NULL,
    CardCommision float NULL,
    CreditNotes varchar(max) NULL,
    WalletsNotes varchar(max) NULL,
    WalletsCommision float NULL,
    ChequeNotes varchar(max) NULL,
    ChequeDate datetime NULL,
    BankTransfernotes varchar(max) NULL,
    BanktransferCommision float NULL,
    Exchangebalance float NULL,
    USDAmount float NULL,
    SARamount float NULL,
    bhdAmount float NULL,
    AEDAmount float NULL,
    KWDAmount float NULL,
    OMRAmount float NULL,
    CurrencyTotal float NULL
)
GO

CREATE TABLE dbo.tblReportXML (
    ReportID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ReportName varchar(200) NULL,
    vchtypeID numeric(18,0) NULL,
    isBarcode numeric(18,0) NULL,
    CharWidthSerialNo varchar(200) NULL,
    BlnShowSerialNo numeric(18,0) NULL,
    blnShowDescription numeric(18,0) NULL,
    ReportData varchar(max) NULL,
    blnDontSplitItemToNextLine numeric(18,0) NULL,
    DesignData varchar(max) NULL,
    NoOfItems varchar(200) NULL,
    PaperHeight varchar(200) NULL,
    PaperWidth varchar(50) NULL,
    LeftMargin varchar(50) NULL,
    RightMargin varchar(50) NULL,
    TopMargin varchar(50) NULL,
    BottomMargin varchar(50) NULL,
    DesignerHeight varchar(50) NULL,
    ItemCaptionSize varchar(50) NULL,
    ItemCaptionBold varchar(50) NULL,
    blnItemLeftBorder varchar(50) NULL,
    blnItemRightBorder varchar(50) NULL,
    blnItemTopBorder varchar(50) NULL,
    blnItemBottomBorder varchar(50) NULL,
    TopBorder varchar(50) NULL,
    BottomBorder varchar(50) NULL,
    RightBorder varchar(50) NULL,
    LeftBorder varchar(50) NULL,
    HeaderHeight varchar(50) NULL,
    FooterHeight varchar(50) NULL,
    ItemHeight varchar(50) NULL
)
GO

CREATE TABLE dbo.tblAccVoucher (
    VchTypeID numeric(18,0) NULL,
    InvDate datetime NULL,
    ACCLedgerID numeric(18,0) NULL,
    InvId numeric(18,0) NULL,
    billtype varchar(50) NULL,
    BillAmt float NULL,
    Cancelled numeric(18,0) NULL DEFAULT 0,
    InvNo varchar(100) NULL,
    StateID numeric(18,0) NULL,
    CGSTTotal float NULL,
    SGSTTotal float NULL,
    IGSTTotal float NULL,
    LedgerId numeric(18,0) NULL,
    TaxAmt float NULL,
    blnHold numeric(18,0) NULL DEFAULT 0,
    CCID numeric(18,0) NULL,
    DebitCredit varchar(50) NULL,
    AdavancedMode varchar(50) NULL,
    SalesTaxtype varchar(50) NULL,
    GrossAmt float NULL,
    BillTime datetime NULL,
    GSTType varchar(50) NULL,
    Party varchar(200) NULL,
    Taxable float NULL,
    SalesManID numeric(18,0) NULL,
    NonTaxable float NULL,
    PartyAddress varchar(max) NULL,
    MobileNo varchar(200) NULL,
    Email varchar(200) NULL,
    PartyGSTIN varchar(200) NULL,
    TaxModeID numeric(18,0) NULL,
    CashDiscount float NULL,
    transType varchar(50) NULL,
    Prefix varchar(50) NULL,
    EffectiveDate datetime NULL,
    UserID numeric(18,0) NULL,
    CounterID numeric(18,0) NULL,
    NetAmount float NULL,
    SystemName varchar(200) NULL,
    QtyTotal float NULL,
    ChequeNo varchar(100) NULL,
    BankName varchar(200) NULL,
    RefNo varchar(100) NULL,
    partyCode varchar(200) NULL,
    UserNarration varchar(max) NULL,
    Id numeric(18,0) NULL,
    VsInvDate nvarchar(max) NULL,
    VsChequeDate nvarchar(max) NULL,
    VchType varchar(200) NULL,
    TaxType varchar(50) NULL,
    REconciled numeric(18,0) NULL DEFAULT 0,
    AutoNum numeric(18,0) NULL,
    [Status] varchar(200) NULL,
    ChequeDate datetime NULL
)
GO

CREATE TABLE dbo.tblStockAvgPerDay (
    VchDate datetime NULL,
    itemId numeric(18,0) NULL,
    BatchUnique varchar(200) NULL,
    CCID numeric(18,0) NULL,
    WACrateTaxInclusive float NULL,
    WACrate float NULL
)
GO

CREATE TABLE dbo.tblOffer (
    ID numeric(18,0) NULL,
    ActiveStatus numeric(18,0) NULL DEFAULT 1,
    OfferStartDate datetime NULL,
    OfferEndDate datetime NULL,
    OfferName varchar(200) NULL,
    TargetPoints float NULL,
    DiscountAmount float NULL,
    WhatToDoOntarget varchar(200) NULL,
    blnSaleCateWise numeric(18,0) NULL,
    PointsValue float NULL,
    MaxRedeemablePoints float NULL,
    CCID numeric(18,0) NULL,
    Salesvalue float NULL,
    POintsperSalesValue float NULL,
    RedeemableCategoryID varchar(2000) NULL,
    SetTimeBoundary varchar(200) NULL,
    DayBoundary varchar(200) NULL,
    BlnDefaultOffer numeric(18,0) NULL,
    vchno varchar(100) NULL,
    blnPoints numeric(18,0) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    BoundaryFromTime datetime NULL,
    BoundaryToTime datetime NULL,
    Discountpercentage float NULL
)
GO

CREATE TABLE dbo.tblProductGroup (
    PGID numeric(18,0) NOT NULL PRIMARY KEY,
    PGName varchar(200) NULL,
    PGDiscPer float NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblRepacking (
    InvId numeric(18,0) NOT NULL PRIMARY KEY,
    InvDate datetime NULL,
    VchTypeID numeric(18,0) NULL,
    InvNo varchar(100) NULL,
    BillTime datetime NULL,
    BillAmt float NULL,
    CCID numeric(18,0) NULL,
    MOP varchar(50) NULL,
    Cancelled numeric(18,0) NULL DEFAULT 0,
    EInvoiceIRN varchar(500) NULL,
    RefNo varchar(100) NULL,
    Systemname varchar(200) NULL,
    TaxAmt float NULL,
    blnHold numeric(18,0) NULL DEFAULT 0,
    TaxModeID numeric(18,0) NULL,
    SalesManID numeric(18,0) NULL,
    UserID int NULL,
    AutoNum numeric(18,0) NULL,
    AutoNumRefNo numeric(18,0) NULL,
    AckNo varchar(2000) NULL,
    AckDt varchar(50) NULL,
    Irn varchar(5000) NULL,
    SignedInvoice varchar(max) NULL,
    SignedQRCode varchar(max) NULL,
    EwbNo varchar(2000) NULL,
    EwbDt varchar(50) NULL,
    EwbValidTill varchar(500) NULL,
    Remarks varchar(max) NULL,
    Prefix varchar(50) NULL,
    GrossAmt float NULL,
    Taxable float NULL,
    NonTaxable float NULL,
    RoundOff float NULL,
    NetAmount float NULL,
    [Status] varchar(max) NULL,
    AGENTID numeric(18,0) NULL,
    AgentCommAmount float NULL,
    AgentCommMode varchar(200) NULL,
    AgentLID numeric(18,0) NULL,
    BillType varchar(50) NULL,
    BlnStockInsert numeric(18,0) NULL DEFAULT 0,
    CGSTTotal float NULL,
    CashDiscount float NULL,
    CessAmountTot float NULL,
    ConvertedParentVchTypeID numeric(18,0) NULL,
    ConvertedVchNo varchar(100) NULL,
    ConvertedVchTypeID numeric(18,0) NULL,
    CounterID numeric(18,0) NULL,
    CustomerpointsSettled varchar(200) NULL,
    DeliveryDetails varchar(max) NULL,
    DeliveryNoteDetails varchar(max) NULL,
    DespatchDetails varchar(max) NULL,
    DestCCID numeric(18,0) NULL,
    DiscPer float NULL,
    Discount float NULL,
    EffectiveDate datetime NULL,
    ExtraCharges float NULL,
    FloodCessTot float NULL,
    GStType varchar(50) NULL,
    GiftVoucherAmount float NULL,
    GiftVoucherNo varchar(100) NULL,
    IGSTTotal float NULL,
    InTransit numeric(18,0) NULL DEFAULT 0,
    ItemDiscountTotal float NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    LedgerId decimal(18,0) NULL,
    MobileNo varchar(200) NULL,
    OrderDetails varchar(max) NULL,
    OtherExpense float NULL,
    PARTYGSTIN varchar(200) NULL,
    Party varchar(200) NULL,
    PartyAddress varchar(max) NULL,
    PartyCode varchar(200) NULL,
    PriceListID numeric(18,0) NULL,
    QtyCompCessAmount float NULL,
    SGSTTotal float NULL,
    StateID numeric(18,0) NULL,
    StockEffectiveDate datetime NULL,
    TermsOfDelivery varchar(200) NULL,
    UserNarration varchar(max) NULL,
    VsEffectiveDate nvarchar(max) NULL,
    VsInvDate nvarchar(max) NULL,
    VsStockEffectiveDate nvarchar(max) NULL,
    email varchar(200) NULL,
    sortNUmber numeric(18,0) NULL,
    GSTTotal float NULL,
    VsChequeDate datetime NULL,
    blnconverted numeric(18,0) NULL DEFAULT 0,
    VchType varchar(200) NULL,
    QtyTotal float NULL,
    IntegrityStatus varchar(200) NULL,
    ImplementingStateCode varchar(200) NULL,
    ConvertedVchID numeric(18,0) NULL,
    originalsalesinvid numeric(18,0) NULL,
    retuninvid numeric(18,0) NULL,
    returnamount float NULL,
    blnCashpaid numeric(18,0) NULL,
    AppStatus int NULL,
    CurrencyID numeric(18,0) NULL,
    Transferred numeric(18,0) NULL,
    Address varchar(max) NULL,
    LedgerCode varchar(200) NULL,
    Processed numeric(18,0) NULL,
    CardPaid numeric(18,0) NULL,
    CashPaid numeric(18,0) NULL,
    DPerType_ManualCalc_Customer numeric(18,0) NULL,
    TaxType varchar(50) NULL,
    UserIDAuth numeric(18,0) NULL,
    blnWaitforAuthorisation numeric(18,0) NULL,
    KeralaBizID numeric(18,0) NULL,
    GrossAmtraw float NULL,
    Taxableraw float NULL,
    NonTaxableraw float NULL,
    GSTTotalraw float NULL,
    NetAmountraw float NULL,
    GrossAmtScrap float NULL,
    TaxableScrap float NULL,
    NonTaxableScrap float NULL,
    GSTTotalScrap float NULL,
    NetAmountScrap float NULL
)
GO

CREATE TABLE dbo.tblAgent (
    AgentID numeric(18,0) NOT NULL PRIMARY KEY,
    AgentName varchar(200) NULL,
    AgentCode varchar(200) NULL,
    LID decimal(18,0) NULL,
    Area varchar(200) NULL,
    Commission float NULL,
    AgentDiscount float NULL,
    blnItemwiseCommission numeric(18,0) NULL,
    ADDRESS varchar(max) NULL,
    LOCATION varchar(200) NULL,
    EMAIL varchar(200) NULL,
    PHONE varchar(200) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblOrderItem (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    BalQty float NULL,
    CrateTaxInclusive float NULL,
    BaseCrateTaxInclusive float NULL,
    ItemId numeric(18,0) NULL,
    srate1per float NULL,
    srate2per float NULL,
    srate3per float NULL,
    srate4per float NULL,
    srate5per float NULL,
    srate2 float NULL,
    srate3 float NULL,
    srate4 float NULL,
    srate5 float NULL,
    prate float NULL,
    Qty float NULL,
    Rate float NULL,
    BatchUnique varchar(200) NULL,
    Expiry datetime NULL,
    TaxPer float NULL,
    Free float NULL,
    Discount float NULL,
    ItemDiscount float NULL,
    iCessOnTax float NULL,
    ItemDiscountPer float NULL,
    ITaxableAmount float NULL,
    INetAmount float NULL,
    CGSTTaxPer float NULL,
    CGSTTaxAmt float NULL,
    SGSTTaxPer float NULL,
    SGSTTaxAmt float NULL,
    IGSTTaxPer float NULL,
    iRateDiscPer float NULL,
    iRateDiscount float NULL,
    IGSTTaxAmt float NULL,
    IQtyCompCessAmt float NULL,
    IcessAmt float NULL,
    IcessPercent float NULL,
    InonTaxableAmount float NULL,
    GrossAmount float NULL,
    iFloodCessPer float NULL,
    iFloodCessAmt float NULL,
    TaxAmount float NULL,
    InvID numeric(18,0) NULL,
    srate1 float NULL,
    BaseCRate float NULL,
    BatchCode varchar(200) NULL,
    BlnOfferItem numeric(18,0) NULL,
    CRate float NULL,
    HSNCode varchar(100) NULL,
    IAgentCommPercent float NULL,
    IQtyCompCessPer float NULL,
    ItemStockID numeric(18,0) NULL,
    MRP float NULL,
    RateInclusive numeric(18,0) NULL,
    SerialNos varchar(max) NULL,
    SlNo numeric(18,0) NULL,
    StockMRP float NULL,
    StrOfferDetails varchar(max) NULL,
    Unit varchar(200) NULL,
    UnitId numeric(18,0) NULL,
    blnQtyIN numeric(18,0) NULL,
    blndelete numeric(18,0) NULL DEFAULT 0,
    FinishedItemID numeric(18,0) NULL,
    FinishedItemStockID numeric(18,0) NULL,
    GroupItemID numeric(18,0) NULL,
    AppStatus int NULL,
    APRATE float NULL,
    DiscMode float NULL,
    GSTTaxAmt float NULL,
    GSTTaxPer float NULL,
    RestrictRate numeric(18,0) NULL,
    Batch varchar(200) NULL,
    CostValue float NULL,
    Costrate float NULL,
    Profit varchar(200) NULL,
    ProfitPer float NULL,
    blnCessOnTax numeric(18,0) NULL,
    intItemType numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblStockJournalItem (
    Id numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    InvID numeric(18,0) NULL,
    TaxAmount float NULL,
    ItemId numeric(18,0) NULL,
    Qty float NULL,
    TaxPer float NULL,
    INetAmount float NULL,
    prate float NULL,
    IcessAmt float NULL,
    IQtyCompCessAmt float NULL,
    BaseCrateTaxInclusive float NULL,
    Rate float NULL,
    ITaxableAmount float NULL,
    Unit varchar(200) NULL,
    IcessPercent float NULL,
    iFloodCessAmt float NULL,
    slno numeric(18,0) NULL,
    blndelete numeric(18,0) NULL DEFAULT 0,
    DiscMode float NULL,
    HSNCode varchar(100) NULL,
    srate1per float NULL,
    srate2per float NULL,
    srate3per float NULL,
    srate4per float NULL,
    srate5per float NULL,
    srate2 float NULL,
    srate3 float NULL,
    srate4 float NULL,
    srate5 float NULL,
    BatchUnique varchar(200) NULL,
    Batch varchar(200) NULL,
    Discount float NULL,
    MRP float NULL,
    Free float NULL,
    ItemDiscount float NULL,
    BatchCode varchar(200) NULL,
    iCessOnTax float NULL,
    CGSTTaxPer float NULL,
    CGSTTaxAmt float NULL,
    SGSTTaxPer float NULL,
    SGSTTaxAmt float NULL,
    IGSTTaxPer float NULL,
    IGSTTaxAmt float NULL,
    srate1 float NULL,
    BalQty float NULL,
    BaseCRate float NULL,
    BlnOfferItem numeric(18,0) NULL,
    CRate float NULL,
    CRateTaxInclusive float NULL,
    CostValue float NULL,
    Costrate float NULL,
    Expiry datetime NULL,
    GrossAmount float NULL,
    IAgentCommPercent float NULL,
    IQtyCompCessPer float NULL,
    InonTaxableAmount float NULL,
    ItemDiscountPer float NULL,
    ItemStockID numeric(18,0) NULL,
    Profit varchar(200) NULL,
    ProfitPer float NULL,
    RateInclusive numeric(18,0) NULL,
    SerialNos varchar(max) NULL,
    StockMRP float NULL,
    StrOfferDetails varchar(max) NULL,
    UnitId numeric(18,0) NULL,
    blnCessOnTax numeric(18,0) NULL,
    blnQtyIN numeric(18,0) NULL,
    iFloodCessPer float NULL,
    iRateDiscPer float NULL,
    iRateDiscount float NULL,
    FinishedItemID numeric(18,0) NULL,
    FinishedItemStockID numeric(18,0) NULL,
    GroupItemID numeric(18,0) NULL,
    AppStatus int NULL,
    APRATE float NULL,
    GSTTaxAmt float NULL,
    GSTTaxPer float NULL,
    RestrictRate numeric(18,0) NULL,
    intItemType numeric(18,0) NULL,
    EnteredQty float NULL,
    StockQty float NULL
)
GO

CREATE TABLE dbo.tblUnit (
    UnitID numeric(18,0) NOT NULL PRIMARY KEY,
    UnitName varchar(50) NULL,
    DefaultUnitName varchar(200) NULL,
    NoOfUnit numeric(18,0) NULL,
    AlterUnitName varchar(200) NULL,
    Alter2UnitName varchar(200) NULL,
    DefaultUnitConv float NULL,
    AlterUnitConv float NULL,
    Alter2UnitConv float NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SystemName varchar(200) NULL,
    UserID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblDepartment (
    DepartmentID numeric(18,0) NOT NULL PRIMARY KEY,
    Department varchar(50) NULL,
    Description varchar(100) NULL,
    SystemName varchar(50) NULL,
    UserID numeric(18,0) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblAppSettings (
    KeyName varchar(1000) NULL,
    ValueName varchar(max) NULL
)
GO

CREATE TABLE dbo.tblHSNCodeDetail (
    EffectiveDate datetime NULL,
    HSNID numeric(18,0) NULL,
    TaxClassID numeric(18,0) NULL,
    blnSlabSystem numeric(18,0) NULL,
    slabtaxstring varchar(max) NULL,
    TaxClass varchar(200) NULL,
    ValueStartSB1 decimal(18,2) NULL,
    ValueStartSB2 decimal(18,2) NULL,
    ValueStartSB3 decimal(18,2) NULL,
    ValueStartSB4 decimal(18,2) NULL,
    ValueENDSB1 decimal(18,2) NULL,
    ValueENDSB2 decimal(18,2) NULL,
    ValueENDSB3 decimal(18,2) NULL,
    ValueENDSB4 decimal(18,2) NULL,
    TaxClassID1 numeric(18,0) NULL,
    TaxClassID2 numeric(18,0) NULL,
    TaxClassID3 numeric(18,0) NULL,
    TaxClassID4 numeric(18,0) NULL,
    BlnEffectiveDate numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblMessagingMaster (
    UniQueID numeric(18,0) NOT NULL PRIMARY KEY,
    MessageBody varchar(1000) NULL,
    MessagingAppName varchar(200) NULL,
    UserName varchar(200) NULL,
    Password varchar(200) NULL,
    vchtypeids varchar(2000) NULL,
    API varchar(max) NULL,
    SendingScenarios varchar(200) NULL,
    MessageSubject varchar(200) NULL,
    ActiveStatus numeric(18,0) NULL DEFAULT 1,
    ExportFileType varchar(200) NULL
)
GO

CREATE TABLE dbo.tblAccVoucherItem (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LID numeric(18,0) NULL,
    InvID numeric(18,0) NULL,
    CGSTTaxPer float NULL,
    SGSTTaxPer float NULL,
    IGSTTaxPer float NULL,
    TaxPer float NULL,
    TaxAmount float NULL,
    INetAmount float NULL,
    CGSTTaxAmt float NULL,
    SGSTTaxAmt float NULL,
    IGSTTaxAmt float NULL,
    ITaxableAmount float NULL,
    Qty float NULL,
    SlNo numeric(18,0) NULL,
    Amount float NULL
)
GO

CREATE TABLE dbo.tblRepackingItem (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    intItemType numeric(18,0) NULL,
    invid numeric(18,0) NULL,
    BaseCrateTaxInclusive float NULL,
    Qty float NULL,
    Rate float NULL,
    TaxAmount float NULL,
    ItemId numeric(18,0) NULL,
    blndelete numeric(18,0) NULL DEFAULT 0,
    DiscMode float NULL,
    HSNCode varchar(100) NULL,
    srate1per float NULL,
    srate2per float NULL,
    srate3per float NULL,
    srate4per float NULL,
    srate5per float NULL,
    srate2 float NULL,
    srate3 float NULL,
    srate4 float NULL,
    srate5 float NULL,
    TaxPer float NULL,
    ITaxableAmount float NULL,
    INetAmount float NULL,
    IcessAmt float NULL,
    IQtyCompCessAmt float NULL,
    slno numeric(18,0) NULL,
    BatchUnique varchar(200) NULL,
    srate1 float NULL,
    BalQty float NULL,
    BaseCRate float NULL,
    BatchCode varchar(200) NULL,
    BlnOfferItem numeric(18,0) NULL,
    CGSTTaxAmt float NULL,
    CGSTTaxPer float NULL,
    CRate float NULL,
    CRateTaxInclusive float NULL,
    Discount float NULL,
    Expiry datetime NULL,
    Free float NULL,
    GrossAmount float NULL,
    IAgentCommPercent float NULL,
    IFloodCessPer float NULL,
    IGSTTaxAmt float NULL,
    IGSTTaxPer float NULL,
    IQtyCompCessPer float NULL,
    IRateDiscount float NULL,
    IcessPercent float NULL,
    InonTaxableAmount float NULL,
    IrateDiscPer float NULL,
    ItemDiscount float NULL,
    ItemDiscountPer float NULL,
    ItemStockID numeric(18,0) NULL,
    MRP float NULL,
    Prate float NULL,
    RateInclusive numeric(18,0) NULL,
    SGSTTaxAmt float NULL,
    SGSTTaxPer float NULL,
    SerialNos varchar(max) NULL,
    StockMRP float NULL,
    StrOfferDetails varchar(max) NULL,
    Unit varchar(200) NULL,
    UnitId numeric(18,0) NULL,
    blnQtyIN numeric(18,0) NULL,
    iFloodCessAmt float NULL,
    FinishedItemID numeric(18,0) NULL,
    FinishedItemStockID numeric(18,0) NULL,
    GroupItemID numeric(18,0) NULL,
    iCessOnTax float NULL,
    AppStatus int NULL,
    APRATE float NULL,
    GSTTaxAmt float NULL,
    GSTTaxPer float NULL,
    RestrictRate numeric(18,0) NULL,
    Batch varchar(200) NULL,
    CostValue float NULL,
    Costrate float NULL,
    Profit varchar(200) NULL,
    ProfitPer float NULL,
    blnCessOnTax numeric(18,0) NULL,
    EnteredQty float NULL,
    StockQty float NULL
)
GO

CREATE TABLE dbo.tblCCardLedger (
    OfferID numeric(18,0) NULL,
    CustomerID numeric(18,0) NULL,
    DrPoint float NULL,
    CrPoint float NULL,
    BillAmount float NULL,
    InvID numeric(18,0) NULL,
    Invdate datetime NULL,
    CCID numeric(18,0) NULL,
    VchTypeID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblDeviceConfig (
    TerminalConfigID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    LED8BPS varchar(50) NULL,
    vchtypeID numeric(18,0) NULL,
    BlnBarcode numeric(18,0) NULL,
    BCQtyFieldVal varchar(200) NULL,
    ComputerName varchar(200) NULL,
    BlnQRcode numeric(18,0) NULL,
    QRCodeIdentify varchar(200) NULL,
    LED8databits varchar(50) NULL,
    LED8Parity varchar(50) NULL,
    LED8FlowControl varchar(50) NULL,
    LED8StopBits varchar(50) NULL,
    LED8PORT varchar(50) NULL,
    blnled8 numeric(18,0) NULL,
    BCWeightFieldVal varchar(200) NULL,
    SecondFieldVal varchar(200) NULL,
    ThirdFieldVal varchar(200) NULL,
    FourthFieldVal varchar(200) NULL,
    ConversionFactor varchar(200) NULL,
    SecondFieldLen varchar(200) NULL,
    ThirdFieldLen varchar(200) NULL,
    FourthFieldLen varchar(200) NULL,
    QueryForCSV varchar(200) NULL,
    BCString varchar(max) NULL,
    INcheckDigit varchar(200) NULL,
    INSecondFieldVal varchar(200) NULL,
    INThirdFieldVal varchar(200) NULL,
    INSecondFieldLen varchar(200) NULL,
    INThirdFieldLen varchar(200) NULL,
    BDeviceModelNo varchar(200) NULL,
    INDeviceModelNo varchar(200) NULL,
    blnInvoice numeric(18,0) NULL,
    InString varchar(max) NULL,
    SixthFieldVal varchar(200) NULL,
    SixthFieldLen varchar(200) NULL,
    INFirstFieldlen varchar(200) NULL,
    INFirstFieldVal varchar(200) NULL,
    BCQtyFieldValQR varchar(200) NULL,
    BCWeightFieldValQR varchar(200) NULL,
    SecondFieldValQR varchar(200) NULL,
    ThirdFieldValQR varchar(200) NULL,
    FourthFieldValQR varchar(200) NULL,
    ConversionFactorQR varchar(200) NULL,
    SecondFieldLenQR varchar(200) NULL,
    ThirdFieldLenQR varchar(200) NULL,
    FourthFieldLenQR varchar(200) NULL,
    SixthFieldValQR varchar(200) NULL,
    SixthFieldLenQR varchar(200) NULL,
    QRCODEString varchar(max) NULL,
    QRDeviceModel varchar(200) NULL,
    blnWM numeric(18,0) NULL,
    WMPort varchar(50) NULL,
    WMBPS varchar(50) NULL,
    WMDataBits varchar(50) NULL,
    WMParity varchar(50) NULL,
    WMStopBits varchar(50) NULL,
    WMFlowControl varchar(50) NULL,
    blnPoleDisplay numeric(18,0) NULL,
    PolePort varchar(50) NULL,
    PoleBPS varchar(50) NULL,
    PoleDataBits varchar(50) NULL,
    PoleParity varchar(50) NULL,
    PoleStopBits varchar(50) NULL,
    PoleFlowControl varchar(50) NULL,
    PoleDisplayLines varchar(50) NULL,
    PoleCharacterWidth varchar(50) NULL,
    PoleTestMessage varchar(200) NULL
)
GO

CREATE TABLE dbo.tblBoardRateMaster (
    InvID numeric(18,0) NOT NULL PRIMARY KEY,
    InvDate datetime NULL,
    CCID numeric(18,0) NULL,
    VchTypeID numeric(18,0) NULL,
    InvTime datetime NULL,
    InvNo varchar(100) NULL,
    MachineModelID numeric(18,0) NULL,
    MachineModel varchar(200) NULL,
    MachinModel varchar(200) NULL,
    DisplayRate float NULL
)
GO

CREATE TABLE dbo.tblCompanyMaster (
    StateOrProvince varchar(200) NULL,
    CompanyName varchar(200) NULL,
    SoftwareType varchar(50) NULL,
    kgst varchar(200) NULL,
    Address varchar(max) NULL,
    City varchar(200) NULL,
    PostalCode varchar(200) NULL,
    Einvoiceuploadtype nvarchar(50) NULL,
    einvoiceurl nvarchar(100) NULL,
    einvoiceusername nvarchar(100) NULL,
    einvoicepassword nvarchar(100) NULL,
    einvoicecredential nvarchar(700) NULL,
    StateCode varchar(50) NULL,
    CompanyId numeric(18,0) NULL,
    Country varchar(200) NULL,
    PhoneNumber varchar(200) NULL,
    MobileNumber varchar(200) NULL,
    FaxNumber varchar(200) NULL,
    Email_id varchar(200) NULL,
    cst varchar(200) NULL,
    CompanyCode varchar(200) NULL,
    FystartDate datetime NULL,
    FyEndDate datetime NULL,
    RegNo varchar(200) NULL,
    ContactPersonName varchar(200) NULL,
    ContactPersonUnicodeName varchar(200) NULL,
    CDKEY varchar(50) NULL,
    ClientID varchar(50) NULL
)
GO

CREATE TABLE dbo.tblCounterMaster (
    CounterID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    IssueDate datetime NULL,
    IssueTime datetime NULL,
    IssueAmount float NULL,
    BLNOpen numeric(18,0) NULL,
    ReceiptDate datetime NULL,
    ReceiptTime datetime NULL,
    ReceiptAmount float NULL,
    IssueDenominations varchar(200) NULL,
    CCID numeric(18,0) NULL,
    VchtypeID numeric(18,0) NULL,
    ExcessShort float NULL,
    SwCash float NULL,
    ReceiptDenominations varchar(200) NULL
)
GO

CREATE TABLE dbo.tblGiftVoucher (
    GIftVoucherID numeric(18,0) NOT NULL PRIMARY KEY,
    GiftVoucherNo varchar(100) NULL,
    GiftVchAmount float NULL,
    GiftVchStartDate datetime NULL,
    GiftVchEndDate datetime NULL,
    GiftVchConditionsText varchar(200) NULL,
    OfferGiftID numeric(18,0) NULL,
    RedeemSalesID numeric(18,0) NULL,
    VchDate datetime NULL,
    SaleRefID numeric(18,0) NULL,
    OfferID numeric(18,0) NULL,
    LedgerID numeric(18,0) NULL,
    SaleVchTypeID numeric(18,0) NULL,
    SaleDate datetime NULL,
    MobileNo varchar(200) NULL,
    [STATUS] varchar(200) NULL
)
GO

CREATE TABLE dbo.tblStock (
    ItemID numeric(18,0) NULL,
    MRP float NULL,
    SRate float NULL,
    Prate float NULL,
    Crate float NULL,
    BatchCode varchar(200) NULL,
    Qty float NULL
)
GO

CREATE TABLE dbo.tblOfferGift (
    ID numeric(18,0) NULL,
    GiftWhenBillAmtGreater varchar(200) NULL,
    GiftVchAmt float NULL,
    GiftVoucherName varchar(200) NULL,
    EligibilityBillAmount float NULL,
    GiftCategoryWise varchar(200) NULL,
    GiftDescription varchar(max) NULL,
    GiftCategoryID numeric(18,0) NULL,
    ValidityStartDate datetime NULL,
    ValidityEndDate datetime NULL,
    OfferstartDaysFromInvdate datetime NULL,
    OfferEndDaysFromInvdate datetime NULL,
    OfferGroup varchar(200) NULL,
    GiftEligibilityBuyAmt float NULL,
    GiftVoucherDiscountAmt float NULL,
    GiftVoucherDiscountPer float NULL,
    VchNoPrefix varchar(200) NULL,
    GiftVoucherDiscPer float NULL,
    OfferGiftID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblGroupItemMaster (
    FinishedItemID numeric(18,0) NULL,
    RawMaterialItemID numeric(18,0) NULL,
    ID numeric(18,0) NULL,
    UnitID numeric(18,0) NULL,
    Unit varchar(200) NULL,
    Qty float NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblArea (
    AreaId numeric(18,0) NOT NULL PRIMARY KEY,
    Area varchar(200) NULL,
    Remarks varchar(max) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SystemName varchar(200) NULL,
    UserID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblCurrency (
    CurrencyID numeric(18,0) NOT NULL PRIMARY KEY,
    FormalName varchar(200) NULL,
    MajorSymbol varchar(200) NULL,
    MinirSymbol varchar(200) NULL,
    CurrencySymbol varchar(200) NULL,
    blnMillion numeric(18,0) NULL,
    Conversion float NULL,
    Description varchar(max) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblBoardRateDetail (
    ItemID numeric(18,0) NULL,
    BatchUnique varchar(200) NULL,
    invid numeric(18,0) NULL,
    MRP float NULL,
    Srate2 float NULL,
    Srate3 float NULL,
    Srate4 float NULL,
    Srate5 float NULL,
    Srate1 float NULL
)
GO

CREATE TABLE dbo.tblOfferCumilativeItems (
    ID numeric(18,0) NULL,
    SalesValue float NULL,
    TypeID varchar(50) NULL,
    SaleQty float NULL,
    PointPerSaleValueQty float NULL,
    ItemCategoryID numeric(18,0) NULL,
    Prate float NULL,
    MRP float NULL
)
GO

CREATE TABLE dbo.tblCurrencyDetail (
    CurrencyDetailID numeric(18,0) NOT NULL PRIMARY KEY,
    VchDate datetime NULL,
    Conversion float NULL,
    CurrencyID numeric(18,0) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblUserGroupMaster (
    ID numeric(18,0) NOT NULL PRIMARY KEY,
    GroupName varchar(200) NULL,
    accesslevel varchar(max) NULL,
    UserID numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL
)
GO

CREATE TABLE dbo.tblLedgerCustBalance (
    LID numeric(18,0) NULL,
    CurrentBalance float NULL
)
GO

CREATE TABLE dbo.tblVoucherMaster (
    VchID numeric(18,0) NULL,
    VchDate datetime NULL,
    vchTime datetime NULL,
    DrLID numeric(18,0) NULL,
    CrLID numeric(18,0) NULL,
    RefID numeric(18,0) NULL,
    VCHNO varchar(100) NULL,
    userNarration varchar(max) NULL,
    AmountD float NULL,
    AmountC float NULL,
    AgentID numeric(18,0) NULL,
    SalesManID numeric(18,0) NULL,
    Optional numeric(18,0) NULL DEFAULT 0,
    Reconciled numeric(18,0) NULL DEFAULT 0,
    ReconcileDate datetime NULL,
    CurrencyID numeric(18,0) NULL,
    Conversion float NULL,
    VchTypeID numeric(18,0) NULL,
    CCID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblCashPaymentCounter (
    InvId numeric(18,0) NULL,
    InVNo varchar(100) NULL,
    InVDate datetime NULL,
    InvIds varchar(2000) NULL,
    INvNos varchar(200) NULL,
    SalesTotal float NULL,
    ReturnTotal float NULL,
    TotalAmount float NULL,
    CCID numeric(18,0) NULL,
    StaffID numeric(18,0) NULL,
    RefNo varchar(100) NULL,
    CashAmount float NULL,
    CardAmount float NULL,
    CreditAmount float NULL,
    WalletAmount float NULL,
    DiscountAmount float NULL,
    OtherPayments float NULL
)
GO

CREATE TABLE dbo.tblVchTypeGenSettings (
    VchTypeID numeric(18,0) NULL,
    changeData numeric(18,0) NULL,
    blnEnabled numeric(18,0) NULL,
    SettingsDescription varchar(max) NULL,
    UserID numeric(18,0) NULL,
    UserID1 numeric(18,0) NULL,
    SystemName varchar(200) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SettingsName varchar(200) NULL
)
GO

CREATE TABLE dbo.tblPriceList (
    PLID numeric(18,0) NOT NULL PRIMARY KEY,
    ActiveStatus numeric(18,0) NULL DEFAULT 1,
    PriceListName varchar(200) NULL,
    PriceList varchar(200) NULL
)
GO

CREATE TABLE dbo.tblItemStockCostCentre (
    ItemID numeric(18,0) NULL,
    QtyUnitWise varchar(200) NULL,
    ItemStockID numeric(18,0) NULL,
    ItemCode varchar(200) NULL,
    ItemName varchar(200) NULL,
    Srate1 float NULL,
    Srate2 float NULL,
    Srate3 float NULL,
    Srate4 float NULL,
    Srate5 float NULL,
    BatchUnique varchar(200) NULL,
    Expirydate datetime NULL,
    UnitID numeric(18,0) NULL,
    CCID numeric(18,0) NULL,
    QOHNos varchar(200) NULL,
    MRP float NULL,
    Prate float NULL,
    Crate float NULL,
    ActiveStatus numeric(18,0) NULL,
    ActiveStatusbatch varchar(200) NULL
)
GO

CREATE TABLE dbo.tblExtraCharges (
    ECID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    RefNo varchar(100) NULL,
    DocumentNo varchar(100) NULL,
    TaxMode varchar(200) NULL,
    Taxable float NULL,
    Tax float NULL,
    Total float NULL,
    CrLID numeric(18,0) NULL,
    DrLID numeric(18,0) NULL,
    InvID numeric(18,0) NULL,
    vchTypeID numeric(18,0) NULL,
    CCID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblWMDetails (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ModelName varchar(200) NULL,
    BlnSkipHeader numeric(18,0) NULL,
    SqlQuery varchar(max) NULL,
    CSVPath varchar(200) NULL,
    ExportFileType varchar(200) NULL,
    ExportFileFormat varchar(200) NULL
)
GO

CREATE TABLE dbo.tblOfferItems (
    SellingStockID numeric(18,0) NULL,
    ID numeric(18,0) NULL,
    BuyQty float NULL,
    MaxRationing varchar(200) NULL,
    OfferType varchar(200) NULL,
    FreeQty float NULL,
    RateDisPer float NULL,
    FixedRate float NULL,
    OfferStockID numeric(18,0) NULL,
    WhenBillAmtGreaterThan float NULL,
    SellingItemId numeric(18,0) NULL,
    OfferItemId numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblItemStockBaseRate (
    BASEbatchunique varchar(200) NULL,
    ItemID numeric(18,0) NULL,
    BASEMRP float NULL
)
GO

CREATE TABLE dbo.tblStockHistory (
    ItemID numeric(18,0) NULL,
    Qty float NULL,
    MRP float NULL,
    Prate float NULL,
    Crate float NULL,
    SRate float NULL,
    BatchCode varchar(200) NULL
)
GO

CREATE TABLE dbo.tblTempAnywhere (
    FieldName nvarchar(2000) NULL,
    SearchString nvarchar(50) NULL,
    UniqueID numeric(18,0) NULL,
    VchTypeID numeric(18,0) NULL,
    tablename nvarchar(50) NULL,
    WindowName nvarchar(100) NULL
)
GO

CREATE TABLE dbo.tblIssueReceiptTracking (
    TrackingID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IssueDate datetime NULL,
    IssueLedgerID numeric(18,0) NULL,
    SourceCCID numeric(18,0) NULL,
    DestCCID numeric(18,0) NULL,
    IssueTime datetime NULL,
    ReceiptVchtypeID numeric(18,0) NULL,
    TrackingNo varchar(100) NULL,
    IssueVchTYpeID numeric(18,0) NULL,
    ReceiptLedgerID numeric(18,0) NULL,
    IssueInvID numeric(18,0) NULL,
    ReceiptInvID numeric(18,0) NULL,
    ReceiptDate datetime NULL,
    ReceiptTime datetime NULL,
    IssueNetQty float NULL,
    ReceiptNetQty float NULL
)
GO

CREATE TABLE dbo.tblOfferBillWiseDisc (
    id numeric(18,0) NULL,
    whenbillamtgreaterthan float NULL,
    CashDiscPer float NULL,
    CashDiscAmount float NULL
)
GO

CREATE TABLE dbo.tblItemRates (
    ItemID numeric(18,0) NULL,
    MRP float NULL,
    Prate float NULL,
    Crate float NULL,
    SRate float NULL
)
GO

CREATE TABLE dbo.tblOfferBillWiseItem (
    ID numeric(18,0) NULL,
    SellingStockID numeric(18,0) NULL,
    FreeQty float NULL,
    FixedRate float NULL,
    SellingItemId numeric(18,0) NULL,
    WhenBillAmtGreaterThan float NULL
)
GO

CREATE TABLE dbo.tblEinvoiceID (
    Einvoiceid bigint NULL
)
GO

CREATE TABLE dbo.tblCashCustomerData (
    CustomerName varchar(200) NULL,
    customercode varchar(200) NULL,
    Email varchar(200) NULL,
    Address varchar(max) NULL,
    TaxNo varchar(200) NULL,
    MobileNo varchar(200) NULL
)
GO

CREATE TABLE dbo.tblReportViewSetting (
    SettingsString varchar(max) NULL,
    ReportUniqueName varchar(200) NULL
)
GO

CREATE TABLE dbo.tblPayCategories (
    CategoryID numeric(18,0) NOT NULL PRIMARY KEY,
    Category varchar(200) NULL,
    Remarks varchar(max) NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    SystemName varchar(200) NULL,
    UserID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblCustMnfDisc (
    MnfID numeric(18,0) NULL,
    Discper float NULL,
    LID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblBatchShift (
    InvId numeric(18,0) NOT NULL PRIMARY KEY,
    AutoNum numeric(18,0) NULL,
    Prefix varchar(50) NULL,
    InvNo varchar(100) NULL,
    InvDate datetime NULL,
    BillTime datetime NULL,
    VchTYpeID numeric(18,0) NULL,
    CCID numeric(18,0) NULL,
    SalesManID numeric(18,0) NULL,
    RefNo varchar(100) NULL,
    UserNarration varchar(500) NULL,
    EffectiveDate datetime NULL,
    BlnHold numeric(18,0) NULL,
    Cancelled numeric(18,0) NULL,
    PriceListID numeric(18,0) NULL,
    ItemStockID numeric(18,0) NULL,
    ItemID numeric(18,0) NULL,
    Unit varchar(50) NULL,
    ItemStockGroupId numeric(18,0) NULL,
    BatchID numeric(18,0) NULL,
    BatchUnique varchar(150) NULL,
    BatchCode varchar(50) NULL,
    MRP float NULL,
    Prate float NULL,
    Crate float NULL,
    Srate1 float NULL,
    Srate2 float NULL,
    Srate3 float NULL,
    Srate4 float NULL,
    Srate5 float NULL,
    Expirydate datetime NULL,
    OldBatchUnique varchar(150) NULL,
    OldBatchCode varchar(50) NULL,
    OldMRP float NULL,
    OldPrate float NULL,
    OldCrate float NULL,
    OldSrate1 float NULL,
    OldSrate2 float NULL,
    OldSrate3 float NULL,
    OldSrate4 float NULL,
    OldSrate5 float NULL,
    OldExpirydate datetime NULL,
    UserID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblSalesPrv (
    AGENTID numeric(18,0) NULL,
    AgentCommAmount float NULL,
    AgentCommMode varchar(200) NULL,
    AgentLID numeric(18,0) NULL,
    AutoNum numeric(18,0) NULL,
    AutoNumRefNo numeric(18,0) NULL,
    BillAmt float NULL,
    BillTime datetime NULL,
    BillType varchar(50) NULL,
    BlnStockInsert numeric(18,0) NULL DEFAULT 0,
    CCID numeric(18,0) NULL,
    CGSTTotal float NULL,
    CashDiscount float NULL,
    CessAmountTot float NULL,
    ConvertedParentVchTypeID numeric(18,0) NULL,
    ConvertedVchNo varchar(100) NULL,
    ConvertedVchTypeID numeric(18,0) NULL,
    CounterID numeric(18,0) NULL,
    CustomerpointsSettled varchar(200) NULL,
    DeliveryDetails varchar(max) NULL,
    DeliveryNoteDetails varchar(max) NULL,
    DespatchDetails varchar(max) NULL,
    DestCCID numeric(18,0) NULL,
    DiscPer float NULL,
    Discount float NULL,
    EffectiveDate datetime NULL,
    ExtraCharges float NULL,
    FloodCessTot float NULL,
    GStType varchar(50) NULL,
    GiftVoucherAmount float NULL,
    GiftVoucherNo varchar(100) NULL,
    GrossAmt float NULL,
    IGSTTotal float NULL,
    InTransit numeric(18,0) NULL DEFAULT 0,
    InvDate datetime NULL,
    InvId numeric(18,0) NULL,
    InvNo varchar(100) NULL,
    ItemDiscountTotal float NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    LedgerId decimal(18,0) NULL,
    MOP varchar(50) NULL,
    MobileNo varchar(200) NULL,
    NetAmount float NULL,
    NonTaxable float NULL,
    OrderDetails varchar(max) NULL,
    OtherExpense float NULL,
    PARTYGSTIN varchar(200) NULL,
    Party varchar(200) NULL,
    PartyAddress varchar(max) NULL,
    PartyCode varchar(200) NULL,
    Prefix varchar(50) NULL,
    PriceListID numeric(18,0) NULL,
    QtyCompCessAmount float NULL,
    RefNo varchar(100) NULL,
    RoundOFF float NULL,
    SGSTTotal float NULL,
    SalesManID numeric(18,0) NULL,
    StateID numeric(18,0) NULL,
    StockEffectiveDate datetime NULL,
    SystemName varchar(200) NULL,
    TaxAmt float NULL,
    Taxable float NULL,
    TermsOfDelivery varchar(200) NULL,
    UserNarration varchar(max) NULL,
    VsEffectiveDate nvarchar(max) NULL,
    VsInvDate nvarchar(max) NULL,
    VsStockEffectiveDate nvarchar(max) NULL,
    blnHold numeric(18,0) NULL DEFAULT 0,
    cancelled numeric(18,0) NULL DEFAULT 0,
    email varchar(200) NULL,
    sortNUmber numeric(18,0) NULL,
    taxmodeID numeric(18,0) NULL,
    userID int NULL,
    vchtypeID numeric(18,0) NULL,
    AckDt varchar(50) NULL,
    AckNo varchar(2000) NULL,
    EInvoiceIRN varchar(500) NULL,
    EwbDt varchar(50) NULL,
    EwbNo varchar(2000) NULL,
    EwbValidTill varchar(500) NULL,
    GSTTotal float NULL,
    Irn varchar(5000) NULL,
    Remarks varchar(max) NULL,
    SignedInvoice varchar(max) NULL,
    SignedQRCode varchar(max) NULL,
    [Status] varchar(max) NULL,
    VsChequeDate datetime NULL,
    blnconverted numeric(18,0) NULL DEFAULT 0,
    VchType varchar(200) NULL,
    QtyTotal float NULL,
    IntegrityStatus varchar(200) NULL,
    ImplementingStateCode varchar(200) NULL,
    ConvertedVchID numeric(18,0) NULL,
    originalsalesinvid numeric(18,0) NULL,
    retuninvid numeric(18,0) NULL,
    returnamount float NULL,
    blnCashpaid numeric(18,0) NULL,
    AppStatus int NULL,
    CurrencyID numeric(18,0) NULL,
    Transferred numeric(18,0) NULL,
    Address varchar(max) NULL,
    LedgerCode varchar(200) NULL,
    Processed numeric(18,0) NULL,
    CardPaid numeric(18,0) NULL,
    CashPaid numeric(18,0) NULL,
    DPerType_ManualCalc_Customer numeric(18,0) NULL,
    TaxType varchar(50) NULL,
    UserIDAuth numeric(18,0) NULL,
    blnWaitforAuthorisation numeric(18,0) NULL,
    KeralaBizID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblCountry (
    CountryID numeric(18,0) NOT NULL PRIMARY KEY,
    country varchar(200) NULL
)
GO

CREATE TABLE dbo.tblNextInvID (
    InvID numeric(18,0) NULL,
    TableName varchar(200) NULL
)
GO

CREATE TABLE dbo.tblSalesVsPurchase (
    vchdate datetime NULL,
    SalesAmt float NULL,
    PurchaseAmt float NULL,
    [Month] varchar(50) NULL
)
GO

CREATE TABLE dbo.tblEwayBill (
    EWAYBILLID numeric(18,0) NOT NULL PRIMARY KEY,
    InvID numeric(18,0) NULL,
    VchtypeID numeric(18,0) NULL,
    supplyType varchar(200) NULL,
    subSupplyType varchar(200) NULL,
    subSypplyDesc varchar(200) NULL,
    docType varchar(200) NULL,
    docNo varchar(200) NULL,
    docDate datetime NULL,
    fromGstin varchar(200) NULL,
    LegalNameofconsignor varchar(200) NULL,
    fromAddr1 varchar(200) NULL,
    fromAddr2 varchar(200) NULL,
    fromPlace varchar(200) NULL,
    fromPincode varchar(200) NULL,
    fromStateCode varchar(200) NULL,
    actFromStateCode varchar(200) NULL,
    toGstin varchar(200) NULL,
    toTrdname varchar(200) NULL,
    toAddr1 varchar(200) NULL,
    toAddr2 varchar(200) NULL,
    Placeofconsignee varchar(200) NULL,
    transMode varchar(200) NULL,
    vehicleType varchar(200) NULL,
    transDistance varchar(200) NULL,
    transporterId varchar(200) NULL,
    transporterName varchar(200) NULL,
    transDocNo varchar(200) NULL,
    transDocDate datetime NULL,
    vehicleNo varchar(200) NULL,
    SubSupplyTypeText varchar(200) NULL,
    SupplyTypeText varchar(200) NULL
)
GO

CREATE TABLE dbo.tblImageData (
    TemplateID numeric(18,0) NULL,
    ImageName varchar(500) NULL,
    SourceWindow varchar(200) NULL,
    Picture varbinary(max) NULL
)
GO

CREATE TABLE dbo.tblICICIPayment (
    UTRNO varchar(200) NULL,
    InvID numeric(18,0) NULL,
    PartyName varchar(200) NULL,
    PartyAccountNumber varchar(200) NULL,
    PartyBankName varchar(200) NULL,
    PartyIFSC varchar(200) NULL,
    Amount float NULL,
    ReqID numeric(18,0) NULL,
    DrAccNo varchar(200) NULL
)
GO

CREATE TABLE dbo.tblCurrencyConversion (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CurrencyName varchar(200) NULL,
    Exchangerate float NULL,
    CurrencyValue float NULL
)
GO

CREATE TABLE dbo.tblTransSMSScheme (
    SMSSchID numeric(18,0) NOT NULL PRIMARY KEY,
    SMSName varchar(200) NULL,
    APIString varchar(max) NULL
)
GO

CREATE TABLE dbo.JHMA_Logs (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PluNo varchar(200) NULL,
    MachineNo varchar(200) NULL,
    BillNo varchar(200) NULL,
    BillDate datetime NULL,
    BarCodeInLabel varchar(200) NULL,
    Itemcode varchar(200) NULL,
    BarCode varchar(200) NULL,
    Qty float NULL,
    Price float NULL,
    Total float NULL,
    InvNo varchar(100) NULL
)
GO

CREATE TABLE dbo.tblAndroidSales (
    InvID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblAndroidSalesItem (
    InvID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblOrderAndTest (
    ID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblSalesItemPrv (
    BalQty float NULL,
    BaseCRate float NULL,
    BaseCrateTaxInclusive float NULL,
    BatchCode varchar(200) NULL,
    BatchUnique varchar(200) NULL,
    BlnOfferItem numeric(18,0) NULL,
    CGSTTaxAmt float NULL,
    CGSTTaxPer float NULL,
    CRate float NULL,
    CRateTaxInclusive float NULL,
    Discount float NULL,
    Expiry datetime NULL,
    Free float NULL,
    GrossAmount float NULL,
    HSNCode varchar(100) NULL,
    IAgentCommPercent float NULL,
    IFloodCessPer float NULL,
    IGSTTaxAmt float NULL,
    IGSTTaxPer float NULL,
    INetAmount float NULL,
    IQtyCompCessAmt float NULL,
    IQtyCompCessPer float NULL,
    IRateDiscount float NULL,
    ITaxableAmount float NULL,
    IcessAmt float NULL,
    IcessPercent float NULL,
    InonTaxableAmount float NULL,
    InvID numeric(18,0) NULL,
    IrateDiscPer float NULL,
    ItemDiscount float NULL,
    ItemDiscountPer float NULL,
    ItemId numeric(18,0) NULL,
    ItemStockID numeric(18,0) NULL,
    MRP float NULL,
    Prate float NULL,
    Qty float NULL,
    Rate float NULL,
    RateInclusive numeric(18,0) NULL,
    SGSTTaxAmt float NULL,
    SGSTTaxPer float NULL,
    SRate1 float NULL,
    SerialNos varchar(max) NULL,
    SlNo numeric(18,0) NULL,
    StockMRP float NULL,
    StrOfferDetails varchar(max) NULL,
    TaxAmount float NULL,
    TaxPer float NULL,
    Unit varchar(200) NULL,
    UnitId numeric(18,0) NULL,
    blnQtyIN numeric(18,0) NULL,
    blndelete numeric(18,0) NULL DEFAULT 0,
    iFloodCessAmt float NULL,
    srate2 float NULL,
    srate3 float NULL,
    srate4 float NULL,
    srate5 float NULL,
    FinishedItemID numeric(18,0) NULL,
    FinishedItemStockID numeric(18,0) NULL,
    GroupItemID numeric(18,0) NULL,
    ID numeric(18,0) NULL,
    iCessOnTax float NULL,
    AppStatus int NULL,
    APRATE float NULL,
    DiscMode float NULL,
    srate1per float NULL,
    srate2per float NULL,
    srate3per float NULL,
    srate4per float NULL,
    srate5per float NULL,
    GSTTaxAmt float NULL,
    GSTTaxPer float NULL,
    RestrictRate numeric(18,0) NULL,
    Batch varchar(200) NULL,
    CostValue float NULL,
    Costrate float NULL,
    Profit varchar(200) NULL,
    ProfitPer float NULL,
    blnCessOnTax numeric(18,0) NULL,
    intItemType numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblPurchaseItemPrv (
    BalQty float NULL,
    BaseCRate float NULL,
    BaseCrateTaxInclusive float NULL,
    BatchCode varchar(200) NULL,
    BatchUnique varchar(200) NULL,
    BlnOfferItem numeric(18,0) NULL,
    CGSTTaxAmt float NULL,
    CGSTTaxPer float NULL,
    CRate float NULL,
    CRateTaxInclusive float NULL,
    Discount float NULL,
    Expiry datetime NULL,
    Free float NULL,
    GrossAmount float NULL,
    HSNCode varchar(100) NULL,
    IAgentCommPercent float NULL,
    IFloodCessPer float NULL,
    IGSTTaxAmt float NULL,
    IGSTTaxPer float NULL,
    INetAmount float NULL,
    IQtyCompCessAmt float NULL,
    IQtyCompCessPer float NULL,
    IRateDiscount float NULL,
    ITaxableAmount float NULL,
    IcessAmt float NULL,
    IcessPercent float NULL,
    InonTaxableAmount float NULL,
    InvID numeric(18,0) NULL,
    IrateDiscPer float NULL,
    ItemDiscount float NULL,
    ItemDiscountPer float NULL,
    ItemId numeric(18,0) NULL,
    ItemStockID numeric(18,0) NULL,
    MRP float NULL,
    Prate float NULL,
    Qty float NULL,
    Rate float NULL,
    RateInclusive numeric(18,0) NULL,
    SGSTTaxAmt float NULL,
    SGSTTaxPer float NULL,
    SRate1 float NULL,
    SerialNos varchar(max) NULL,
    SlNo numeric(18,0) NULL,
    StockMRP float NULL,
    StrOfferDetails varchar(max) NULL,
    TaxAmount float NULL,
    TaxPer float NULL,
    Unit varchar(200) NULL,
    UnitId numeric(18,0) NULL,
    blnQtyIN numeric(18,0) NULL,
    blndelete numeric(18,0) NULL DEFAULT 0,
    iFloodCessAmt float NULL,
    srate2 float NULL,
    srate3 float NULL,
    srate4 float NULL,
    srate5 float NULL,
    FinishedItemID numeric(18,0) NULL,
    FinishedItemStockID numeric(18,0) NULL,
    GroupItemID numeric(18,0) NULL,
    ID numeric(18,0) NULL,
    iCessOnTax float NULL,
    AppStatus int NULL,
    APRATE float NULL,
    DiscMode float NULL,
    srate1per float NULL,
    srate2per float NULL,
    srate3per float NULL,
    srate4per float NULL,
    srate5per float NULL,
    GSTTaxAmt float NULL,
    GSTTaxPer float NULL,
    RestrictRate numeric(18,0) NULL,
    Batch varchar(200) NULL,
    CostValue float NULL,
    Costrate float NULL,
    Profit varchar(200) NULL,
    ProfitPer float NULL,
    blnCessOnTax numeric(18,0) NULL,
    intItemType numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblPurchasePrv (
    AGENTID numeric(18,0) NULL,
    AgentCommAmount float NULL,
    AgentCommMode varchar(200) NULL,
    AgentLID numeric(18,0) NULL,
    AutoNum numeric(18,0) NULL,
    AutoNumRefNo numeric(18,0) NULL,
    BillAmt float NULL,
    BillTime datetime NULL,
    BillType varchar(50) NULL,
    BlnStockInsert numeric(18,0) NULL DEFAULT 0,
    CCID numeric(18,0) NULL,
    CGSTTotal float NULL,
    CashDiscount float NULL,
    CessAmountTot float NULL,
    ConvertedParentVchTypeID numeric(18,0) NULL,
    ConvertedVchNo varchar(100) NULL,
    ConvertedVchTypeID numeric(18,0) NULL,
    CounterID numeric(18,0) NULL,
    CustomerpointsSettled varchar(200) NULL,
    DeliveryDetails varchar(max) NULL,
    DeliveryNoteDetails varchar(max) NULL,
    DespatchDetails varchar(max) NULL,
    DestCCID numeric(18,0) NULL,
    DiscPer float NULL,
    Discount float NULL,
    EffectiveDate datetime NULL,
    ExtraCharges float NULL,
    FloodCessTot float NULL,
    GStType varchar(50) NULL,
    GiftVoucherAmount float NULL,
    GiftVoucherNo varchar(100) NULL,
    GrossAmt float NULL,
    IGSTTotal float NULL,
    InTransit numeric(18,0) NULL DEFAULT 0,
    InvDate datetime NULL,
    InvId numeric(18,0) NULL,
    InvNo varchar(100) NULL,
    ItemDiscountTotal float NULL,
    LastUpdateDate datetime NULL,
    LastUpdateTime datetime NULL,
    LedgerId decimal(18,0) NULL,
    MOP varchar(50) NULL,
    MobileNo varchar(200) NULL,
    NetAmount float NULL,
    NonTaxable float NULL,
    OrderDetails varchar(max) NULL,
    OtherExpense float NULL,
    PARTYGSTIN varchar(200) NULL,
    Party varchar(200) NULL,
    PartyAddress varchar(max) NULL,
    PartyCode varchar(200) NULL,
    Prefix varchar(50) NULL,
    PriceListID numeric(18,0) NULL,
    QtyCompCessAmount float NULL,
    RefNo varchar(100) NULL,
    RoundOFF float NULL,
    SGSTTotal float NULL,
    SalesManID numeric(18,0) NULL,
    StateID numeric(18,0) NULL,
    StockEffectiveDate datetime NULL,
    SystemName varchar(200) NULL,
    TaxAmt float NULL,
    Taxable float NULL,
    TermsOfDelivery varchar(200) NULL,
    UserNarration varchar(max) NULL,
    VsEffectiveDate nvarchar(max) NULL,
    VsInvDate nvarchar(max) NULL,
    VsStockEffectiveDate nvarchar(max) NULL,
    blnHold numeric(18,0) NULL DEFAULT 0,
    cancelled numeric(18,0) NULL DEFAULT 0,
    email varchar(200) NULL,
    sortNUmber numeric(18,0) NULL,
    taxmodeID numeric(18,0) NULL,
    userID int NULL,
    vchtypeID numeric(18,0) NULL,
    AckDt varchar(50) NULL,
    AckNo varchar(2000) NULL,
    EInvoiceIRN varchar(500) NULL,
    EwbDt varchar(50) NULL,
    EwbNo varchar(2000) NULL,
    EwbValidTill varchar(500) NULL,
    GSTTotal float NULL,
    Irn varchar(5000) NULL,
    Remarks varchar(max) NULL,
    SignedInvoice varchar(max) NULL,
    SignedQRCode varchar(max) NULL,
    [Status] varchar(max) NULL,
    VsChequeDate datetime NULL,
    blnconverted numeric(18,0) NULL DEFAULT 0,
    VchType varchar(200) NULL,
    QtyTotal float NULL,
    IntegrityStatus varchar(200) NULL,
    ImplementingStateCode varchar(200) NULL,
    ConvertedVchID numeric(18,0) NULL,
    originalsalesinvid numeric(18,0) NULL,
    retuninvid numeric(18,0) NULL,
    returnamount float NULL,
    blnCashpaid numeric(18,0) NULL,
    AppStatus int NULL,
    CurrencyID numeric(18,0) NULL,
    Transferred numeric(18,0) NULL,
    Address varchar(max) NULL,
    LedgerCode varchar(200) NULL,
    Processed numeric(18,0) NULL,
    CardPaid numeric(18,0) NULL,
    CashPaid numeric(18,0) NULL,
    DPerType_ManualCalc_Customer numeric(18,0) NULL,
    TaxType varchar(50) NULL,
    UserIDAuth numeric(18,0) NULL,
    blnWaitforAuthorisation numeric(18,0) NULL,
    KeralaBizID numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblItemBatch (
    BatchID numeric(18,0) NULL,
    ItemID numeric(18,0) NULL,
    BatchCode varchar(200) NULL
)
GO

CREATE TABLE dbo.tblICICIRegistation (
    ID numeric(18,0) NULL,
    [Status] varchar(200) NULL
)
GO

CREATE TABLE dbo.tblGuest (
    GUESTID numeric(18,0) NOT NULL PRIMARY KEY,
    GuestCode varchar(200) NULL,
    GuestName varchar(200) NULL,
    HomeAddress varchar(max) NULL,
    OfficialAddress varchar(max) NULL,
    Place varchar(200) NULL,
    MemberType varchar(200) NULL,
    Phone1 varchar(200) NULL,
    phone2 varchar(200) NULL,
    Email varchar(200) NULL,
    JobTitle varchar(200) NULL,
    Department varchar(200) NULL,
    Office varchar(200) NULL,
    Nationality varchar(200) NULL,
    Fax varchar(200) NULL,
    PanNo varchar(200) NULL,
    BloodGroup varchar(200) NULL,
    Age varchar(200) NULL,
    MemberRating varchar(200) NULL,
    PassportNo varchar(200) NULL,
    BankAccountNo varchar(200) NULL,
    MaritalStatus varchar(200) NULL,
    Sex varchar(200) NULL,
    SpouseDetails varchar(max) NULL,
    FamilyDetails varchar(max) NULL,
    FoodType varchar(200) NULL,
    Description varchar(max) NULL,
    PhotoPath varchar(200) NULL,
    blnForeigner numeric(18,0) NULL,
    blnCompany numeric(18,0) NULL,
    PassportExpiry varchar(200) NULL,
    VisaNo varchar(200) NULL,
    VisaExpiry varchar(200) NULL,
    DOB datetime NULL
)
GO

CREATE TABLE dbo.tblSeason (
    SeasonID numeric(18,0) NOT NULL PRIMARY KEY,
    SeasonName varchar(200) NULL,
    StartDate datetime NULL,
    EndDate datetime NULL
)
GO

CREATE TABLE dbo.tblRoomCategory (
    CategoryID numeric(18,0) NOT NULL PRIMARY KEY,
    Category varchar(200) NULL,
    Remarks varchar(max) NULL,
    Visible numeric(18,0) NULL,
    RoomType varchar(200) NULL,
    Amenities varchar(200) NULL
)
GO

-- The online store tables as frmOnlineIntegration2 creates them on its load (with the columns
-- it adds there); the online sales window reads them without that window having been opened.
CREATE TABLE dbo.tblOnlineProducts (
    UniqueID numeric(18,0) IDENTITY(1,1) NOT NULL,
    ProductName varchar(max) NULL,
    ProductType varchar(50) NULL,
    VariationIDS varchar(max) NULL,
    OnlineresponseID numeric(18,0) NULL,
    SoftwareItemID numeric(18,0) NULL,
    BlnUploaded numeric(18,0) NULL,
    blnStoreRate numeric(18,0) NULL,
    blninventory numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblOnlineOrder (
    Orderid numeric(18,0) NOT NULL PRIMARY KEY,
    Number varchar(100) NULL,
    order_key varchar(50) NULL,
    date_created datetime NULL,
    date_created_gmt datetime NULL,
    total float NULL,
    payment_method varchar(50) NULL,
    payment_method_title varchar(50) NULL,
    billing_first_name varchar(500) NULL,
    billing_last_name varchar(500) NULL,
    billing_company varchar(500) NULL,
    billing_address_1 varchar(500) NULL,
    billing_address_2 varchar(500) NULL,
    billing_city varchar(50) NULL,
    billing_state varchar(50) NULL,
    billing_postcode varchar(50) NULL,
    billing_country varchar(50) NULL,
    billing_email varchar(50) NULL,
    billing_phone varchar(50) NULL,
    shipping_first_name varchar(500) NULL,
    shipping_last_name varchar(500) NULL,
    shipping_company varchar(500) NULL,
    shipping_address_1 varchar(500) NULL,
    shipping_address_2 varchar(500) NULL,
    shipping_city varchar(500) NULL,
    shipping_state varchar(50) NULL,
    shipping_postcode varchar(50) NULL,
    shipping_country varchar(50) NULL,
    blnprocessedToOrder numeric(18,0) NULL,
    blnprocessedToSales numeric(18,0) NULL,
    ShippingTitle varchar(100) NULL,
    Shippingcharge float NULL
)
GO

CREATE TABLE dbo.tblOnlineOrderItem (
    Orderid numeric(18,0) NULL,
    ProductName varchar(200) NULL,
    product_id numeric(18,0) NULL,
    variation_id numeric(18,0) NULL,
    quantity float NULL,
    sku varchar(200) NULL,
    price float NULL
)
GO

-- ---------------------------------------------------------------------------------------------
-- Views the code reads but never creates
-- ---------------------------------------------------------------------------------------------

-- Ledgers with their group, area and state, for the receipt and payment ledger search
-- (frmReceiptGST.7). LedgerCode is the alias the user types, LedgerName the full name.
CREATE VIEW dbo.VwLedgerBalanceNew AS
SELECT l.LID AS LedgerID, l.LAliasName AS LedgerCode, l.LName AS LedgerName, l.LedgerAliasNameUnicode,
       l.LedgerNameUnicode, l.ContactPerson, g.AccountGroup, l.Address, l.Phone, l.Fax, a.Area,
       l.AccountGroupID, l.MobileNo, l.EmailAddress, l.ActiveStatus, s.StateCode, s.State, l.StateID,
       l.IGSTTaxPer, l.CurrentBalance,
       ISNULL(l.LAliasName, '') + ISNULL(l.LName, '') + ISNULL(l.Address, '') + ISNULL(l.Phone, '')
         + ISNULL(l.MobileNo, '') AS AnyWhere
FROM dbo.tblLedger l
LEFT JOIN dbo.tblAccountGroup g ON g.AccountGroupID = l.AccountGroupID
LEFT JOIN dbo.tblArea a ON a.AreaID = l.AreaID
LEFT JOIN dbo.tblStates s ON s.StateID = l.StateID
GO

-- The account group tree for the tree views (mdlMain.21 FillTree): one row per group, CH1 holding
-- its root and CHn the group itself, each as "ID*Name"; levels below the group are NULL.
CREATE VIEW dbo.VWLEDGERTREE AS
SELECT g1.AccountGroupID,
       CAST(g1.AccountGroupID AS varchar(20)) + '*' + g1.AccountGroup AS CH1,
       CAST(NULL AS varchar(250)) AS CH2, CAST(NULL AS varchar(250)) AS CH3, CAST(NULL AS varchar(250)) AS CH4,
       CAST(NULL AS varchar(250)) AS CH5, CAST(NULL AS varchar(250)) AS CH6, CAST(NULL AS varchar(250)) AS CH7
FROM dbo.tblAccountGroup g1
WHERE ISNULL(g1.ParentID, 0) = 0
UNION ALL
SELECT g2.AccountGroupID,
       CAST(g1.AccountGroupID AS varchar(20)) + '*' + g1.AccountGroup,
       CAST(g2.AccountGroupID AS varchar(20)) + '*' + g2.AccountGroup,
       NULL, NULL, NULL, NULL, NULL
FROM dbo.tblAccountGroup g2
INNER JOIN dbo.tblAccountGroup g1 ON g1.AccountGroupID = g2.ParentID
WHERE ISNULL(g1.ParentID, 0) = 0
UNION ALL
SELECT g3.AccountGroupID,
       CAST(g1.AccountGroupID AS varchar(20)) + '*' + g1.AccountGroup,
       CAST(g2.AccountGroupID AS varchar(20)) + '*' + g2.AccountGroup,
       CAST(g3.AccountGroupID AS varchar(20)) + '*' + g3.AccountGroup,
       NULL, NULL, NULL, NULL
FROM dbo.tblAccountGroup g3
INNER JOIN dbo.tblAccountGroup g2 ON g2.AccountGroupID = g3.ParentID
INNER JOIN dbo.tblAccountGroup g1 ON g1.AccountGroupID = g2.ParentID
WHERE ISNULL(g1.ParentID, 0) = 0
UNION ALL
SELECT g4.AccountGroupID,
       CAST(g1.AccountGroupID AS varchar(20)) + '*' + g1.AccountGroup,
       CAST(g2.AccountGroupID AS varchar(20)) + '*' + g2.AccountGroup,
       CAST(g3.AccountGroupID AS varchar(20)) + '*' + g3.AccountGroup,
       CAST(g4.AccountGroupID AS varchar(20)) + '*' + g4.AccountGroup,
       NULL, NULL, NULL
FROM dbo.tblAccountGroup g4
INNER JOIN dbo.tblAccountGroup g3 ON g3.AccountGroupID = g4.ParentID
INNER JOIN dbo.tblAccountGroup g2 ON g2.AccountGroupID = g3.ParentID
INNER JOIN dbo.tblAccountGroup g1 ON g1.AccountGroupID = g2.ParentID
WHERE ISNULL(g1.ParentID, 0) = 0
UNION ALL
SELECT g5.AccountGroupID,
       CAST(g1.AccountGroupID AS varchar(20)) + '*' + g1.AccountGroup,
       CAST(g2.AccountGroupID AS varchar(20)) + '*' + g2.AccountGroup,
       CAST(g3.AccountGroupID AS varchar(20)) + '*' + g3.AccountGroup,
       CAST(g4.AccountGroupID AS varchar(20)) + '*' + g4.AccountGroup,
       CAST(g5.AccountGroupID AS varchar(20)) + '*' + g5.AccountGroup,
       NULL, NULL
FROM dbo.tblAccountGroup g5
INNER JOIN dbo.tblAccountGroup g4 ON g4.AccountGroupID = g5.ParentID
INNER JOIN dbo.tblAccountGroup g3 ON g3.AccountGroupID = g4.ParentID
INNER JOIN dbo.tblAccountGroup g2 ON g2.AccountGroupID = g3.ParentID
INNER JOIN dbo.tblAccountGroup g1 ON g1.AccountGroupID = g2.ParentID
WHERE ISNULL(g1.ParentID, 0) = 0
UNION ALL
SELECT g6.AccountGroupID,
       CAST(g1.AccountGroupID AS varchar(20)) + '*' + g1.AccountGroup,
       CAST(g2.AccountGroupID AS varchar(20)) + '*' + g2.AccountGroup,
       CAST(g3.AccountGroupID AS varchar(20)) + '*' + g3.AccountGroup,
       CAST(g4.AccountGroupID AS varchar(20)) + '*' + g4.AccountGroup,
       CAST(g5.AccountGroupID AS varchar(20)) + '*' + g5.AccountGroup,
       CAST(g6.AccountGroupID AS varchar(20)) + '*' + g6.AccountGroup,
       NULL
FROM dbo.tblAccountGroup g6
INNER JOIN dbo.tblAccountGroup g5 ON g5.AccountGroupID = g6.ParentID
INNER JOIN dbo.tblAccountGroup g4 ON g4.AccountGroupID = g5.ParentID
INNER JOIN dbo.tblAccountGroup g3 ON g3.AccountGroupID = g4.ParentID
INNER JOIN dbo.tblAccountGroup g2 ON g2.AccountGroupID = g3.ParentID
INNER JOIN dbo.tblAccountGroup g1 ON g1.AccountGroupID = g2.ParentID
WHERE ISNULL(g1.ParentID, 0) = 0
UNION ALL
SELECT g7.AccountGroupID,
       CAST(g1.AccountGroupID AS varchar(20)) + '*' + g1.AccountGroup,
       CAST(g2.AccountGroupID AS varchar(20)) + '*' + g2.AccountGroup,
       CAST(g3.AccountGroupID AS varchar(20)) + '*' + g3.AccountGroup,
       CAST(g4.AccountGroupID AS varchar(20)) + '*' + g4.AccountGroup,
       CAST(g5.AccountGroupID AS varchar(20)) + '*' + g5.AccountGroup,
       CAST(g6.AccountGroupID AS varchar(20)) + '*' + g6.AccountGroup,
       CAST(g7.AccountGroupID AS varchar(20)) + '*' + g7.AccountGroup
FROM dbo.tblAccountGroup g7
INNER JOIN dbo.tblAccountGroup g6 ON g6.AccountGroupID = g7.ParentID
INNER JOIN dbo.tblAccountGroup g5 ON g5.AccountGroupID = g6.ParentID
INNER JOIN dbo.tblAccountGroup g4 ON g4.AccountGroupID = g5.ParentID
INNER JOIN dbo.tblAccountGroup g3 ON g3.AccountGroupID = g4.ParentID
INNER JOIN dbo.tblAccountGroup g2 ON g2.AccountGroupID = g3.ParentID
INNER JOIN dbo.tblAccountGroup g1 ON g1.AccountGroupID = g2.ParentID
WHERE ISNULL(g1.ParentID, 0) = 0
GO

-- Voucher rows with the ledger's group, in the shape of the view mdlReports.2 rebuilds for the
-- customer ledger report; getCurrentBalanceCust sums it per DrLID.
CREATE VIEW dbo.VWLedgerWithOpeningCust AS
SELECT 'Ledger' AS OpenType, l.AccountGroupID, l.ActiveStatus, v.SalesManID AS EMPID, v.RefID, v.CCID,
       v.MainID, v.DrLID, v.CrLID, v.VchTypeID, 0 AS column5, v.VchNo, v.VchDate, g.AccountGroup,
       l.LAliasName AS LedgerName, t.VchType, v.UserNarration, e.Name,
       ISNULL(v.AmountD, 0) AS AmountD, ISNULL(v.AmountC, 0) AS AMOUNTC
FROM dbo.tblVoucher v
INNER JOIN dbo.tblLedger l ON l.LID = v.DrLID
LEFT JOIN dbo.tblAccountGroup g ON g.AccountGroupID = l.AccountGroupID
LEFT JOIN dbo.tblVchType t ON t.VchTypeID = v.VchTypeID
LEFT JOIN dbo.tblEmployee e ON e.EmpID = v.SalesManID
WHERE ISNULL(v.Optional, 0) = 0
GO

-- Voucher types reachable by their easy key from the explorer search box (frmExplorer.5):
-- VchtypeID is the voucher type to open, ParentID its parent.
CREATE VIEW dbo.VwMainSearch AS
SELECT EasyKey, CAST(VchTypeID AS varchar(50)) AS VchtypeID, ParentID, VchType
FROM dbo.tblVchType
WHERE ISNULL(EasyKey, '') <> '' AND ActiveStatus = 1
GO

-- Payment voucher lines with the party's bank account and the paying bank ledger's account
-- (frmReceiptGST.4, ICICI payment).
CREATE VIEW dbo.vwPaymentForICICI AS
SELECT d.InvID, h.VchTypeID, l.LID, l.AccountGroupID, l.BankAccountNo, l.BankIFSCCode,
       b.BankAccountNo AS ICICIAccNo, d.Amount
FROM dbo.tblAccVoucherItem d
INNER JOIN dbo.tblLedger l ON l.LID = d.LID
LEFT JOIN dbo.tblAccVoucher h ON h.InvId = d.InvID
LEFT JOIN dbo.tblLedger b ON b.LID = h.ACCLedgerID
GO

-- Last purchase and sale rates of a batch (the rate history popup of the voucher windows).
CREATE VIEW dbo.PurchaseRates AS
SELECT h.InvId, h.InvDate, h.Party, h.LedgerId AS LedgerID, d.ItemId, d.ItemStockID, d.BatchUnique,
       d.Qty, d.Free, d.Prate, d.CRate, d.Discount, d.ItemDiscount, d.Rate, d.MRP
FROM dbo.tblPurchase h
INNER JOIN dbo.tblPurchaseItem d ON d.InvID = h.InvId
INNER JOIN dbo.tblVchType t ON t.VchTypeID = h.VchTypeID
WHERE t.ParentID = 2 AND ISNULL(h.Cancelled, 0) = 0
GO

CREATE VIEW dbo.SaleRates AS
SELECT h.InvId, h.InvDate, h.Party, h.LedgerId AS LedgerID, d.ItemId, d.ItemStockID, d.BatchUnique,
       d.Qty, d.Free, d.Prate, d.CRate, d.Discount, d.ItemDiscount, d.Rate, d.MRP
FROM dbo.tblSales h
INNER JOIN dbo.tblSalesItem d ON d.InvID = h.InvId
INNER JOIN dbo.tblVchType t ON t.VchTypeID = h.VchTypeID
WHERE t.ParentID = 1 AND ISNULL(h.Cancelled, 0) = 0
GO

-- ---------------------------------------------------------------------------------------------
-- Procedures and functions the code calls
-- ---------------------------------------------------------------------------------------------

-- Next id: MAX(@Field)+1 of @TableName, 1 when empty; @condition is a WHERE predicate or ''.
-- Same contract as the definition the update routine (frmCommandWindow.5) recreates.
CREATE PROCEDURE dbo.GetMaxID @TableName varchar(100), @Field varchar(100), @condition varchar(500)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Sql nvarchar(max)
    IF @condition = ''
        SET @Sql = N'SELECT ISNULL(MAX(' + QUOTENAME(@Field) + N'), 0) + 1 FROM ' + QUOTENAME(@TableName)
    ELSE
        SET @Sql = N'SELECT ISNULL(MAX(' + QUOTENAME(@Field) + N'), 0) + 1 FROM ' + QUOTENAME(@TableName) + N' WHERE ' + @condition
    EXEC sp_executesql @Sql
END
GO

-- Recomputes a ledger's balance (debits less credits of its non-optional vouchers) into
-- tblLedger.CurrentBalance and tblLedgerCustBalance.
CREATE PROCEDURE dbo.Sp_UpdateLedgerBalance @LID numeric(18,0)
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Balance float
    SELECT @Balance = ISNULL(SUM(ISNULL(AmountD, 0)) - SUM(ISNULL(AmountC, 0)), 0)
    FROM dbo.tblVoucher
    WHERE DrLID = @LID AND ISNULL(Optional, 0) = 0
    UPDATE dbo.tblLedger SET CurrentBalance = @Balance WHERE LID = @LID
    DELETE FROM dbo.tblLedgerCustBalance WHERE LID = @LID
    INSERT INTO dbo.tblLedgerCustBalance (LID, CurrentBalance) VALUES (@LID, @Balance)
END
GO

-- Active ledgers for the party search lists (readbind: LaliasName, MobileNo ...).
CREATE PROCEDURE dbo.sp_readledger
AS
BEGIN
    SET NOCOUNT ON
    SELECT LID, LAliasName AS LaliasName, LName, LAliasName AS LedgerCode, MobileNo, AccountGroupID
    FROM dbo.tblLedger
    WHERE ActiveStatus = 1
    ORDER BY LAliasName
END
GO

-- Customers only (the offers window's customer list).
CREATE PROCEDURE dbo.spq_readledger
AS
BEGIN
    SET NOCOUNT ON
    SELECT LID, LAliasName AS LaliasName, LName, MobileNo
    FROM dbo.tblLedger
    WHERE ActiveStatus = 1 AND AccountGroupID = 10
    ORDER BY LAliasName
END
GO

-- Codes for the search boxes: item codes (voucher windows read ItemCode) and ledger codes
-- (the receipt window reads LedgerCode), one row each.
CREATE PROCEDURE dbo.sp_read
AS
BEGIN
    SET NOCOUNT ON
    SELECT ItemID, ItemCode, ItemName, CAST(NULL AS varchar(200)) AS LedgerCode
    FROM dbo.tblItemMaster
    WHERE ActiveStatus = 1
    UNION ALL
    SELECT NULL, NULL, NULL, LAliasName
    FROM dbo.tblLedger
    WHERE ActiveStatus = 1
END
GO

-- Stores a report's field list under its name and key (frmmyreports.3 insertreportfield).
CREATE PROCEDURE dbo.sp_readReportFields @name varchar(200), @keyname varchar(200), @liststring varchar(max)
AS
BEGIN
    SET NOCOUNT ON
    DELETE FROM dbo.tblReportViewSetting WHERE ReportUniqueName = @name + '.' + @keyname
    INSERT INTO dbo.tblReportViewSetting (ReportUniqueName, SettingsString) VALUES (@name + '.' + @keyname, @liststring)
END
GO

-- Base-unit (piece) rate of a rate given for the unit of stock row @ItemStockID, using the
-- conversion factors of the base row (UnitID 0) of its stock group.
CREATE FUNCTION dbo.getbaseCrate (@ItemStockID numeric(18,0), @Rate float)
RETURNS float
AS
BEGIN
    DECLARE @ItemID numeric(18,0)
    DECLARE @GroupID numeric(18,0)
    DECLARE @UnitID numeric(18,0)
    DECLARE @Conv1 float
    DECLARE @Conv2 float
    DECLARE @Conv3 float
    DECLARE @Result float
    SELECT @ItemID = ItemID, @GroupID = ItemStockGroupId, @UnitID = ISNULL(UnitID, 0)
    FROM dbo.tblItemStock WHERE ItemStockID = @ItemStockID
    SELECT @Conv1 = ISNULL(NULLIF(Unit1Conv, 0), 1), @Conv2 = ISNULL(NULLIF(Unit2Conv, 0), 1), @Conv3 = ISNULL(NULLIF(Unit3Conv, 0), 1)
    FROM dbo.tblItemStock WHERE ItemID = @ItemID AND ItemStockGroupId = @GroupID AND UnitID = 0
    SET @Conv1 = ISNULL(@Conv1, 1)
    SET @Conv2 = ISNULL(@Conv2, 1)
    SET @Conv3 = ISNULL(@Conv3, 1)
    SET @Result = @Rate
    IF @UnitID = 1 SET @Result = @Rate / (@Conv2 * @Conv1)
    IF @UnitID = 2 SET @Result = @Rate / (@Conv3 * @Conv2 * @Conv1)
    RETURN @Result
END
GO

-- Converts a piece quantity of a batch to unit level @Level (0 piece, 1 pack, 2 carton) with
-- the factors of the base row of the batch's stock group.
CREATE FUNCTION dbo.Fnqtyconversion (@ItemID numeric(18,0), @BatchUnique varchar(200), @Qty float, @Level numeric(18,0))
RETURNS float
AS
BEGIN
    DECLARE @GroupID numeric(18,0)
    DECLARE @Conv1 float
    DECLARE @Conv2 float
    DECLARE @Conv3 float
    DECLARE @Result float
    SELECT @GroupID = ItemStockGroupId FROM dbo.tblItemStock WHERE ItemID = @ItemID AND BatchUnique = @BatchUnique
    SELECT @Conv1 = ISNULL(NULLIF(Unit1Conv, 0), 1), @Conv2 = ISNULL(NULLIF(Unit2Conv, 0), 1), @Conv3 = ISNULL(NULLIF(Unit3Conv, 0), 1)
    FROM dbo.tblItemStock WHERE ItemID = @ItemID AND ItemStockGroupId = @GroupID AND UnitID = 0
    SET @Conv1 = ISNULL(@Conv1, 1)
    SET @Conv2 = ISNULL(@Conv2, 1)
    SET @Conv3 = ISNULL(@Conv3, 1)
    SET @Result = @Qty
    IF @Level = 1 SET @Result = @Qty / (@Conv2 * @Conv1)
    IF @Level = 2 SET @Result = @Qty / (@Conv3 * @Conv2 * @Conv1)
    RETURN @Result
END
GO

-- @Correct = 1 when a voucher's item total agrees with its header (and, for 'Accounts' or
-- 'Both', with its cash/party postings; for 'Stock' or 'Both', its quantity with the stock
-- history) within 1; 0 otherwise. @TableName is Sale, Purchase, Order or Notes.
CREATE PROCEDURE dbo.CheckIntegrityofInvAmount @InvID int, @VchTypeID int, @TableName varchar(50), @CheckType varchar(50), @Correct int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @ItemTotal float
    DECLARE @NetAmount float
    DECLARE @InvQty float
    DECLARE @AccAmount float
    DECLARE @StockQty float
    SET @Correct = 1
    SET @ItemTotal = 0
    SET @NetAmount = 0
    SET @InvQty = 0
    IF @TableName = 'Sale'
    BEGIN
        SELECT @ItemTotal = ISNULL(ROUND(ABS(SUM(INetAmount)), 2), 0), @InvQty = ISNULL(ROUND(SUM(ABS(ISNULL(Qty, 0)) + ABS(ISNULL(Free, 0))), 3), 0) FROM dbo.tblSalesItem WHERE InvID = @InvID
        SELECT @NetAmount = ISNULL(ROUND(SUM(ABS(NetAmount)), 2), 0) FROM dbo.tblSales WHERE InvId = @InvID AND VchTypeID = @VchTypeID
    END
    IF @TableName = 'Purchase'
    BEGIN
        SELECT @ItemTotal = ISNULL(ROUND(ABS(SUM(INetAmount)), 2), 0), @InvQty = ISNULL(ROUND(SUM(ISNULL(Qty, 0) + ISNULL(Free, 0)), 3), 0) FROM dbo.tblPurchaseItem WHERE InvID = @InvID
        SELECT @NetAmount = ISNULL(ROUND(SUM(NetAmount), 2), 0) FROM dbo.tblPurchase WHERE InvId = @InvID AND VchTypeID = @VchTypeID
    END
    IF @TableName = 'Order'
    BEGIN
        SELECT @ItemTotal = ISNULL(ROUND(ABS(SUM(INetAmount)), 2), 0), @InvQty = ISNULL(ROUND(SUM(ISNULL(Qty, 0) + ISNULL(Free, 0)), 3), 0) FROM dbo.tblOrderItem WHERE InvID = @InvID
        SELECT @NetAmount = ISNULL(ROUND(SUM(NetAmount), 2), 0) FROM dbo.tblOrder WHERE InvId = @InvID AND VchTypeID = @VchTypeID
    END
    IF @TableName = 'Notes'
    BEGIN
        SELECT @ItemTotal = ISNULL(ROUND(ABS(SUM(INetAmount)), 2), 0), @InvQty = ISNULL(ROUND(SUM(ISNULL(Qty, 0) + ISNULL(Free, 0)), 3), 0) FROM dbo.tblStockJournalItem WHERE InvID = @InvID
        SELECT @NetAmount = ISNULL(ROUND(SUM(NetAmount), 2), 0) FROM dbo.tblStockJournal WHERE InvId = @InvID AND VchTypeID = @VchTypeID
    END
    IF ABS(ABS(@ItemTotal) - ABS(@NetAmount)) > 1
        SET @Correct = 0
    IF @Correct = 1 AND (@CheckType = 'Accounts' OR @CheckType = 'Both')
    BEGIN
        SELECT @AccAmount = ISNULL(ROUND(SUM(v.AmountD) - SUM(v.AmountC), 2), 0)
        FROM dbo.tblVoucher v INNER JOIN dbo.tblLedger l ON l.LID = v.DrLID
        WHERE v.RefID = @InvID AND v.VchTypeID = @VchTypeID
          AND (l.LID IN (3, 4, 100, 101) OR ISNULL(l.Blnbank, 0) = 1 OR ISNULL(l.BlnWallet, 0) = 1 OR ISNULL(l.blnCoupon, 0) = 1 OR l.AccountGroupID IN (10, 11))
          AND ISNULL(v.UserNarration, '') NOT IN ('CREDITPAYMENT', 'CARDPAYMENT', 'ROUNDOFF', 'QUICKRECEIPT', 'AGENTCOMMISSION', 'CASHDISCOUNT', 'OTHEREXPENSE', 'EXTRA COST')
        IF ABS(ABS(@AccAmount) - ABS(@ItemTotal)) > 1
            SET @Correct = 0
    END
    IF @Correct = 1 AND (@CheckType = 'Stock' OR @CheckType = 'Both')
    BEGIN
        SELECT @StockQty = ISNULL(ROUND(SUM(ABS(ISNULL(QtyIn, 0))) + SUM(ABS(ISNULL(QtyOut, 0))), 3), 0)
        FROM dbo.tblItemHistory WHERE RefID = @InvID AND ISNULL(blnCancel, 0) = 0 AND VchTypeID = @VchTypeID
        IF ABS(ABS(@StockQty) - ABS(@InvQty)) >= 1
            SET @Correct = 0
    END
    SELECT @Correct AS Correct
END
GO

-- @Correct = 1 when nothing of a deleted voucher is left (header, items, stock history,
-- postings); 0 otherwise.
CREATE PROCEDURE dbo.CheckIntegrityonDelete @InvID int, @VchTypeID int, @TableName varchar(50), @Correct int OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    DECLARE @Left int
    SET @Left = 0
    IF @TableName = 'Sale'
        SELECT @Left = (SELECT COUNT(*) FROM dbo.tblSalesItem WHERE InvID = @InvID) + (SELECT COUNT(*) FROM dbo.tblSales WHERE InvId = @InvID AND VchTypeID = @VchTypeID)
    IF @TableName = 'Purchase'
        SELECT @Left = (SELECT COUNT(*) FROM dbo.tblPurchaseItem WHERE InvID = @InvID) + (SELECT COUNT(*) FROM dbo.tblPurchase WHERE InvId = @InvID AND VchTypeID = @VchTypeID)
    IF @TableName = 'Order'
        SELECT @Left = (SELECT COUNT(*) FROM dbo.tblOrderItem WHERE InvID = @InvID) + (SELECT COUNT(*) FROM dbo.tblOrder WHERE InvId = @InvID AND VchTypeID = @VchTypeID)
    IF @TableName = 'Notes'
        SELECT @Left = (SELECT COUNT(*) FROM dbo.tblStockJournalItem WHERE InvID = @InvID) + (SELECT COUNT(*) FROM dbo.tblStockJournal WHERE InvId = @InvID AND VchTypeID = @VchTypeID)
    SELECT @Left = @Left
        + (SELECT COUNT(*) FROM dbo.tblItemHistory WHERE RefID = @InvID AND VchTypeID = @VchTypeID AND ISNULL(blnCancel, 0) = 0)
        + (SELECT COUNT(*) FROM dbo.tblVoucher WHERE RefID = @InvID AND VchTypeID = @VchTypeID)
        + (SELECT COUNT(*) FROM dbo.tblVoucherMaster WHERE RefID = @InvID AND VchTypeID = @VchTypeID)
    IF @Left > 0
        SET @Correct = 0
    ELSE
        SET @Correct = 1
    SELECT @Correct AS Correct
END
GO

-- Stock value of stock items: base quantity in less out times the base weighted-average cost
-- (the batch cost when none), before @VchDate plus opening stock (1005) when @blnisOpening is
-- 1, up to and including @VchDate otherwise; @CCIDs is one cost centre id or '' for all.
CREATE PROCEDURE dbo.OpeningStock @blnisOpening int, @CCIDs varchar(50), @VchDate datetime, @TotalStockValue float OUTPUT
AS
BEGIN
    SET NOCOUNT ON
    IF @blnisOpening = 1
        SELECT @TotalStockValue = ROUND(ISNULL(SUM((ISNULL(h.TotalPieceQtyIn, 0) - ISNULL(h.TotalPieceQtyOut, 0))
                                   * ISNULL(NULLIF(h.BaseWACrate, 0), ISNULL(h.BaseBatchCrate, 0))), 0), 3)
        FROM dbo.tblItemHistory h INNER JOIN dbo.tblItemMaster i ON i.ItemID = h.ItemId
        WHERE ISNULL(h.blnCancel, 0) = 0 AND (h.VchDate < @VchDate OR h.VchTypeID = 1005)
          AND i.ProductType IN ('StockItem', 'STOCK ITEM', 'STOCKITEM')
          AND (@CCIDs = '' OR CAST(h.CCID AS varchar(50)) = @CCIDs)
    ELSE
        SELECT @TotalStockValue = ROUND(ISNULL(SUM((ISNULL(h.TotalPieceQtyIn, 0) - ISNULL(h.TotalPieceQtyOut, 0))
                                   * ISNULL(NULLIF(h.BaseWACrate, 0), ISNULL(h.BaseBatchCrate, 0))), 0), 3)
        FROM dbo.tblItemHistory h INNER JOIN dbo.tblItemMaster i ON i.ItemID = h.ItemId
        WHERE ISNULL(h.blnCancel, 0) = 0 AND h.VchDate <= @VchDate
          AND i.ProductType IN ('StockItem', 'STOCK ITEM', 'STOCKITEM')
          AND (@CCIDs = '' OR CAST(h.CCID AS varchar(50)) = @CCIDs)
END
GO

-- ---------------------------------------------------------------------------------------------
-- Seed rows of a new installation
-- ---------------------------------------------------------------------------------------------

-- The company this database belongs to; 03_IBizNexeraDemo.sql and Create Company rename it.
INSERT INTO dbo.tblCompanyMaster (CompanyId, CompanyName, CompanyCode, Address, City, StateOrProvince, PostalCode, Country,
    PhoneNumber, MobileNumber, FaxNumber, Email_id, cst, kgst, RegNo, ContactPersonName, ContactPersonUnicodeName,
    FystartDate, FyEndDate, SoftwareType, CDKEY, ClientID)
VALUES (1, 'IBizNexeraModel', 'IBizNexeraModel', '', '', 'Kerala-32', '', 'India', '', '', '', '', '', '', '', '', '',
    '20250401', '20260331', '', '', '')
-- The financial year (April to March) is the one that holds the day the database is made, so the
-- voucher windows' date range takes today's date.
UPDATE dbo.tblCompanyMaster SET FystartDate = DATEADD(month, 3, DATEADD(year, YEAR(DATEADD(month, -3, GETDATE())) - 1900, CAST('19000101' AS datetime)))
UPDATE dbo.tblCompanyMaster SET FyEndDate = DATEADD(day, -1, DATEADD(year, 1, FystartDate))
GO

-- The administrator: user group 1 and user 1 pass every permission check (CheckUserPermission).
-- PWD 'ADMIN' is the factory password as the code treats it (frmChangePassword, the update
-- routine): it stands for "admin" and is replaced by its encrypted form once changed.
INSERT INTO dbo.tblUserGroupMaster (ID, GroupName, AccessLevel, UserID, SystemName) VALUES (1, 'ADMIN', '', 1, '')
GO
INSERT INTO dbo.tblUserMaster (UserID, UserName, PWD, GroupID, HintQuestion, ID, UserLedgerID, Status, SystemName)
VALUES (1, 'ADMIN', 'ADMIN', 1, '', 1, 0, 1, '')
GO

-- Voucher types: each base type is its own parent (ParentID = VchTypeID), the ids LoadForm
-- (mdlMain.16) and the explorer route on. Types the user adds get ids from 50 up.

INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (1, 'Sales', 1, 1, 1, '', '', '', '', 0, 'Sales', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 3, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (2, 'Purchase', 2, 2, 1, '', '', '', '', 0, 'Purchase', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 4, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (3, 'Sales Return', 3, 3, 1, '', '', '', '', 0, 'Sales Return', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (4, 'Purchase Return', 4, 4, 1, '', '', '', '', 0, 'Purchase Return', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (5, 'Delivery Note', 5, 5, 1, '', '', '', '', 0, 'Delivery Note', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (6, 'Receipt Note', 6, 6, 1, '', '', '', '', 0, 'Receipt Note', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (7, 'Receipt', 7, 7, 1, '', '', '', '', 0, 'Receipt', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 2, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (8, 'Payment', 8, 8, 1, '', '', '', '', 0, 'Payment', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (9, 'Contra', 9, 9, 1, '', '', '', '', 0, 'Contra', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (10, 'Journal', 10, 10, 1, '', '', '', '', 0, 'Journal', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (14, 'Sales Order', 14, 14, 1, '', '', '', '', 0, 'Sales Order', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (15, 'Purchase Order', 15, 15, 1, '', '', '', '', 0, 'Purchase Order', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (16, 'Stock Transfer', 16, 16, 1, '', '', '', '', 0, 'Stock Transfer', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (18, 'Quotation', 18, 18, 1, '', '', '', '', 0, 'Quotation', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (20, 'Repacking', 20, 20, 1, '', '', '', '', 0, 'Repacking', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (40, 'Board Rate', 40, 40, 1, '', '', '', '', 0, 'Board Rate', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (41, 'Physical Stock', 41, 41, 1, '', '', '', '', 0, 'Physical Stock', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (77, 'Offers', 77, 77, 1, '', '', '', '', 0, 'Offers', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (88, 'Batch Shifting', 88, 88, 1, '', '', '', '', 0, 'Batch Shifting', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (89, 'Counter', 89, 89, 1, '', '', '', '', 0, 'Counter', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (90, 'Stock Request', 90, 90, 1, '', '', '', '', 0, 'Stock Request', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (102, 'Cash Counter', 102, 102, 1, '', '', '', '', 0, 'Cash Counter', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (1005, 'Opening Stock', 1005, 1005, 1, '', '', '', '', 0, 'Opening Stock', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblVchType (VchTypeID, VchType, ParentID, SortOrder, ActiveStatus, ShortKey, EasyKey, Prefix, Sufix, numberingCode, Description, NegativeBalance, BillOnLoss, RoundOffBlock, RoundOffMode, PrimaryCCIDS, SecondaryCCIDS, DEFMOPID, BLNLOCKMOP, DEFTAXMODEID, BLNLOCKTAXMODE, DEFAGENTID, BLNLOCKAGENT, DEFPRICELISTID, BLNLOCKPRICELIST, DEFSALESMANID, BLNLOCKSALESMAN, DEFPRINTID, DEFPRINTID2, BLNLOCKPRINT, BLNLOCKPRINT2, DEFCARDBANKID, DefaultGodownID, ActCFasCostLedger, ActCFasCostLedger4, BLNUseForClientSync, DefaultCriteria, SmartSearchBehavourMode, intEnterKeyBehavourMode, intDefaultFocusColumnID, BlnTouchScreen, BlnBillWiseDisc, BlnItemWisePerDisc, BlnItemWiseAmtDisc, BlnBillDiscAmtEntry, blnRateDiscount, ItemDiscountFrom, BillDiscountFrom, printcopies, blnMobileVoucher, BlnEnableCustomFormColor, BlnHideZeroQtyFromVirtuaSearch, CounterOpen, CounterClosed, CounterBilling, blndateformatter, DEFTAXINCLU, blnMRPRATE, ReturnVchtypeID, UserID, SystemName) VALUES (1500, 'EwayBill', 1500, 1500, 1, '', '', '', '', 0, 'EwayBill', 0, 0, 0, 0, '', '', 0, 0, 2, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 'Anywhere', 0, 0, 0, 0, 1, 1, 1, 0, 0, 0, 0, 1, 0, 0, 0, 'Counter Open Ready to Bill', 'Counter Closed', 'HI, Welcome Back Dear . Here is your Invoice summary', 0, 0, 0, 0, 1, '')
-- The voucher-type window reads these as text ("" = not set): the lists' first entries (enter key
-- and cursor focus start at 1), salesman 1 (ADMIN, tblEmployee) as Save needs one, empty texts
-- elsewhere (an empty StrCalculationFields / StrTouchSetting means every item on).
UPDATE dbo.tblVchType SET intEnterKeyBehavourMode = '1', intDefaultFocusColumnID = '1', MMRPSortOrder = '0',
    DEFSALESMANID = 1, StrCalculationFields = '', StrTouchSetting = '', SearchSql = '', SearchSQLSettings = '',
    ColwidthStr = '', gridColor = '', gridHeaderColor = '', gridselectedRow = '', GridHeaderFont = '',
    GridBackColor = '', GridAlternatCellColor = '', GridCellColor = '', GridFontColor = '',
    Windowbackcolor = '', contrastbackcolor = '', OrderVchTypeIds = '', NoteVchTypeIds = '', QuotationVchTypeIds = ''
GO

-- Print layouts (tblReportXML). A voucher prints its chosen scheme (DEFPRINTID) through the report
-- viewer when the row for the scheme name and voucher type holds a report definition (RDLC) in
-- ReportData; an empty one opens the report designer instead (frmtransaction.33, frmReceiptGST,
-- frmReportViewer). The page settings are the report designer's (frmReportDesigner.4): inches,
-- 'True'/'False' flags and 'None' borders. 1 the sales invoice and 2 the receipt ('Windows',
-- isBarcode 0, the name createDeaultPrint gives); 3 the barcode label of the barcode manager,
-- which works on purchase (voucher type 2, isBarcode 1, frmBarCode); its one data row per label
-- holds the DSSales fields below.
SET IDENTITY_INSERT dbo.tblReportXML ON
GO
INSERT INTO dbo.tblReportXML (ReportID, ReportName, vchtypeID, isBarcode, CharWidthSerialNo, BlnShowSerialNo, blnShowDescription, blnDontSplitItemToNextLine, NoOfItems, PaperHeight, PaperWidth, LeftMargin, RightMargin, TopMargin, BottomMargin, DesignerHeight, ItemCaptionSize, ItemCaptionBold, blnItemLeftBorder, blnItemRightBorder, blnItemTopBorder, blnItemBottomBorder, TopBorder, BottomBorder, RightBorder, LeftBorder, HeaderHeight, FooterHeight, ItemHeight, DesignData, ReportData)
VALUES (1, 'Windows', 1, 0, '0', 0, 0, 0, '10', '11.69', '8.27', '0.5', '0.5', '0.5', '0.5', '10', '10', 'False', 'False', 'False', 'False', 'False', 'None', 'None', 'None', 'None', '', '', '', '',
'<?xml version="1.0" encoding="utf-8"?>
<Report xmlns="http://schemas.microsoft.com/sqlserver/reporting/2008/01/reportdefinition" xmlns:rd="http://schemas.microsoft.com/SQLServer/reporting/reportdesigner">
<DataSources><DataSource Name="DS"><ConnectionProperties><DataProvider>System.Data.DataSet</DataProvider><ConnectString>/* Local Connection */</ConnectString></ConnectionProperties></DataSource></DataSources>
<DataSets><DataSet Name="DSSales"><Query><DataSourceName>DS</DataSourceName><CommandText>/* Local Query */</CommandText></Query><Fields><Field Name="SlNo"><DataField>SlNo</DataField></Field><Field Name="ItemCode"><DataField>ItemCode</DataField></Field><Field Name="ItemName"><DataField>ItemName</DataField></Field><Field Name="Qty"><DataField>Qty</DataField></Field><Field Name="Unit"><DataField>Unit</DataField></Field><Field Name="Rate"><DataField>Rate</DataField></Field><Field Name="TaxPer"><DataField>TaxPer</DataField></Field><Field Name="TaxAmount"><DataField>TaxAmount</DataField></Field><Field Name="INetAmount"><DataField>INetAmount</DataField></Field></Fields></DataSet></DataSets>
<Body><ReportItems>
<Textbox Name="H0"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Parameters!CompanyName.Value</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.00in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H1"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Parameters!CompanyAddress.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.25in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H2"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Parameters!ReportName.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.50in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H3"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Invoice No " &amp; Parameters!InvNo.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.75in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H4"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Date " &amp; Parameters!InvDate.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>1.00in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H5"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Party " &amp; Parameters!Party.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>1.25in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H6"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="GSTIN " &amp; Parameters!PARTYGSTIN.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>1.50in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Tablix Name="Lines"><TablixBody><TablixColumns><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn></TablixColumns><TablixRows>
<TablixRow><Height>0.25in</Height><TablixCells><TablixCell><CellContents><Textbox Name="CSlNo"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Sl</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CItemName"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Item</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CQty"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Qty</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CUnit"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Unit</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CRate"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Rate</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CTaxPer"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Tax %</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CINetAmount"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Amount</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell></TablixCells></TablixRow>
<TablixRow><Height>0.25in</Height><TablixCells><TablixCell><CellContents><Textbox Name="SlNo"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!SlNo.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="ItemName"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!ItemName.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="Qty"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!Qty.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="Unit"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!Unit.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="Rate"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!Rate.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="TaxPer"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!TaxPer.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="INetAmount"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!INetAmount.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell></TablixCells></TablixRow>
</TablixRows></TablixBody><TablixColumnHierarchy><TablixMembers><TablixMember /><TablixMember /><TablixMember /><TablixMember /><TablixMember /><TablixMember /><TablixMember /></TablixMembers></TablixColumnHierarchy><TablixRowHierarchy><TablixMembers><TablixMember><KeepWithGroup>After</KeepWithGroup></TablixMember><TablixMember><Group Name="Details" /></TablixMember></TablixMembers></TablixRowHierarchy><DataSetName>DSSales</DataSetName><Top>1.85in</Top><Height>0.5in</Height><Width>7.00in</Width></Tablix>
<Textbox Name="F0"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Gross " &amp; Parameters!GrossAmt.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>2.45in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="F1"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Tax " &amp; Parameters!TaxAmt.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>2.70in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="F2"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Bill Amount " &amp; Parameters!BillAmt.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>2.95in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="F3"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="In words " &amp; Parameters!InWords.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>3.20in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
</ReportItems><Height>3.45in</Height></Body>
<ReportParameters><ReportParameter Name="CompanyName"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>CompanyName</Prompt></ReportParameter><ReportParameter Name="CompanyAddress"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>CompanyAddress</Prompt></ReportParameter><ReportParameter Name="ReportName"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>ReportName</Prompt></ReportParameter><ReportParameter Name="InvNo"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>InvNo</Prompt></ReportParameter><ReportParameter Name="InvDate"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>InvDate</Prompt></ReportParameter><ReportParameter Name="Party"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>Party</Prompt></ReportParameter><ReportParameter Name="PARTYGSTIN"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>PARTYGSTIN</Prompt></ReportParameter><ReportParameter Name="GrossAmt"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>GrossAmt</Prompt></ReportParameter><ReportParameter Name="TaxAmt"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>TaxAmt</Prompt></ReportParameter><ReportParameter Name="BillAmt"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>BillAmt</Prompt></ReportParameter><ReportParameter Name="InWords"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>InWords</Prompt></ReportParameter></ReportParameters>
<Width>7.00in</Width><Page><PageHeight>11.69in</PageHeight><PageWidth>8.27in</PageWidth><LeftMargin>0.5in</LeftMargin><RightMargin>0.5in</RightMargin><TopMargin>0.5in</TopMargin><BottomMargin>0.5in</BottomMargin></Page>
</Report>')
GO
INSERT INTO dbo.tblReportXML (ReportID, ReportName, vchtypeID, isBarcode, CharWidthSerialNo, BlnShowSerialNo, blnShowDescription, blnDontSplitItemToNextLine, NoOfItems, PaperHeight, PaperWidth, LeftMargin, RightMargin, TopMargin, BottomMargin, DesignerHeight, ItemCaptionSize, ItemCaptionBold, blnItemLeftBorder, blnItemRightBorder, blnItemTopBorder, blnItemBottomBorder, TopBorder, BottomBorder, RightBorder, LeftBorder, HeaderHeight, FooterHeight, ItemHeight, DesignData, ReportData)
VALUES (2, 'Windows', 7, 0, '0', 0, 0, 0, '10', '11.69', '8.27', '0.5', '0.5', '0.5', '0.5', '10', '10', 'False', 'False', 'False', 'False', 'False', 'None', 'None', 'None', 'None', '', '', '', '',
'<?xml version="1.0" encoding="utf-8"?>
<Report xmlns="http://schemas.microsoft.com/sqlserver/reporting/2008/01/reportdefinition" xmlns:rd="http://schemas.microsoft.com/SQLServer/reporting/reportdesigner">
<DataSources><DataSource Name="DS"><ConnectionProperties><DataProvider>System.Data.DataSet</DataProvider><ConnectString>/* Local Connection */</ConnectString></ConnectionProperties></DataSource></DataSources>
<DataSets><DataSet Name="DSSales"><Query><DataSourceName>DS</DataSourceName><CommandText>/* Local Query */</CommandText></Query><Fields><Field Name="SlNo"><DataField>SlNo</DataField></Field><Field Name="LedgerCode"><DataField>LedgerCode</DataField></Field><Field Name="LedgerName"><DataField>LedgerName</DataField></Field><Field Name="Amount"><DataField>Amount</DataField></Field><Field Name="TaxAmount"><DataField>TaxAmount</DataField></Field><Field Name="INetAmount"><DataField>INetAmount</DataField></Field></Fields></DataSet></DataSets>
<Body><ReportItems>
<Textbox Name="H0"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Parameters!CompanyName.Value</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.00in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H1"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Parameters!VoucherType.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.25in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H2"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="No " &amp; Parameters!InvNo.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.50in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H3"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Date " &amp; Parameters!InvDate.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.75in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H4"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Party " &amp; Parameters!Party.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>1.00in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="H5"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Account " &amp; Parameters!Ledger.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>1.25in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Tablix Name="Lines"><TablixBody><TablixColumns><TablixColumn><Width>1.40in</Width></TablixColumn><TablixColumn><Width>1.40in</Width></TablixColumn><TablixColumn><Width>1.40in</Width></TablixColumn><TablixColumn><Width>1.40in</Width></TablixColumn><TablixColumn><Width>1.40in</Width></TablixColumn></TablixColumns><TablixRows>
<TablixRow><Height>0.25in</Height><TablixCells><TablixCell><CellContents><Textbox Name="CSlNo"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Sl</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CLedgerName"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Ledger</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CAmount"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Amount</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CTaxAmount"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Tax</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CINetAmount"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Net</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell></TablixCells></TablixRow>
<TablixRow><Height>0.25in</Height><TablixCells><TablixCell><CellContents><Textbox Name="SlNo"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!SlNo.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="LedgerName"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!LedgerName.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="Amount"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!Amount.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="TaxAmount"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!TaxAmount.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="INetAmount"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!INetAmount.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell></TablixCells></TablixRow>
</TablixRows></TablixBody><TablixColumnHierarchy><TablixMembers><TablixMember /><TablixMember /><TablixMember /><TablixMember /><TablixMember /></TablixMembers></TablixColumnHierarchy><TablixRowHierarchy><TablixMembers><TablixMember><KeepWithGroup>After</KeepWithGroup></TablixMember><TablixMember><Group Name="Details" /></TablixMember></TablixMembers></TablixRowHierarchy><DataSetName>DSSales</DataSetName><Top>1.60in</Top><Height>0.5in</Height><Width>7.00in</Width></Tablix>
<Textbox Name="F0"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Cheque " &amp; Parameters!ChequeNo.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>2.20in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="F1"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Narration " &amp; Parameters!Narration.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>2.45in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="F2"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Amount " &amp; Parameters!NetAmount.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>2.70in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
<Textbox Name="F3"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="In words " &amp; Parameters!InWords.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>2.95in</Top><Left>0in</Left><Height>0.25in</Height><Width>7.0in</Width></Textbox>
</ReportItems><Height>3.20in</Height></Body>
<ReportParameters><ReportParameter Name="CompanyName"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>CompanyName</Prompt></ReportParameter><ReportParameter Name="VoucherType"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>VoucherType</Prompt></ReportParameter><ReportParameter Name="InvNo"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>InvNo</Prompt></ReportParameter><ReportParameter Name="InvDate"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>InvDate</Prompt></ReportParameter><ReportParameter Name="Party"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>Party</Prompt></ReportParameter><ReportParameter Name="Ledger"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>Ledger</Prompt></ReportParameter><ReportParameter Name="ChequeNo"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>ChequeNo</Prompt></ReportParameter><ReportParameter Name="Narration"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>Narration</Prompt></ReportParameter><ReportParameter Name="NetAmount"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>NetAmount</Prompt></ReportParameter><ReportParameter Name="InWords"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>InWords</Prompt></ReportParameter></ReportParameters>
<Width>7.00in</Width><Page><PageHeight>11.69in</PageHeight><PageWidth>8.27in</PageWidth><LeftMargin>0.5in</LeftMargin><RightMargin>0.5in</RightMargin><TopMargin>0.5in</TopMargin><BottomMargin>0.5in</BottomMargin></Page>
</Report>')
GO
INSERT INTO dbo.tblReportXML (ReportID, ReportName, vchtypeID, isBarcode, CharWidthSerialNo, BlnShowSerialNo, blnShowDescription, blnDontSplitItemToNextLine, NoOfItems, PaperHeight, PaperWidth, LeftMargin, RightMargin, TopMargin, BottomMargin, DesignerHeight, ItemCaptionSize, ItemCaptionBold, blnItemLeftBorder, blnItemRightBorder, blnItemTopBorder, blnItemBottomBorder, TopBorder, BottomBorder, RightBorder, LeftBorder, HeaderHeight, FooterHeight, ItemHeight, DesignData, ReportData)
VALUES (3, 'BarCode', 2, 1, '0', 0, 0, 0, '0', '0', '4', '0.5', '0.5', '0.5', '0.5', '10', '10', 'False', 'False', 'False', 'False', 'False', 'None', 'None', 'None', 'None', '', '', '', '',
'<?xml version="1.0" encoding="utf-8"?>
<Report xmlns="http://schemas.microsoft.com/sqlserver/reporting/2008/01/reportdefinition" xmlns:rd="http://schemas.microsoft.com/SQLServer/reporting/reportdesigner">
<DataSources><DataSource Name="DS"><ConnectionProperties><DataProvider>System.Data.DataSet</DataProvider><ConnectString>/* Local Connection */</ConnectString></ConnectionProperties></DataSource></DataSources>
<DataSets><DataSet Name="DSSales"><Query><DataSourceName>DS</DataSourceName><CommandText>/* Local Query */</CommandText></Query><Fields><Field Name="ItemCode"><DataField>ItemCode</DataField></Field><Field Name="ItemName"><DataField>ItemName</DataField></Field><Field Name="BatchCode"><DataField>BatchCode</DataField></Field><Field Name="MRP"><DataField>MRP</DataField></Field><Field Name="Rate"><DataField>Rate</DataField></Field><Field Name="Barcode"><DataField>Barcode</DataField></Field></Fields></DataSet></DataSets>
<Body><ReportItems>
<Textbox Name="H0"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Parameters!CompanyName.Value</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.00in</Top><Left>0in</Left><Height>0.25in</Height><Width>4.0in</Width></Textbox>
<Textbox Name="H1"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Parameters!ReportName.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>0.25in</Top><Left>0in</Left><Height>0.25in</Height><Width>4.0in</Width></Textbox>
<Tablix Name="Lines"><TablixBody><TablixColumns><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn><TablixColumn><Width>1.00in</Width></TablixColumn></TablixColumns><TablixRows>
<TablixRow><Height>0.25in</Height><TablixCells><TablixCell><CellContents><Textbox Name="CItemName"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Item</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CMRP"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>MRP</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CRate"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Rate</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="CBarcode"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>Barcode</Value><Style><FontWeight>Bold</FontWeight></Style></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell></TablixCells></TablixRow>
<TablixRow><Height>0.25in</Height><TablixCells><TablixCell><CellContents><Textbox Name="ItemName"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!ItemName.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="MRP"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!MRP.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="Rate"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!Rate.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell><TablixCell><CellContents><Textbox Name="Barcode"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>=Fields!Barcode.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs></Textbox></CellContents></TablixCell></TablixCells></TablixRow>
</TablixRows></TablixBody><TablixColumnHierarchy><TablixMembers><TablixMember /><TablixMember /><TablixMember /><TablixMember /></TablixMembers></TablixColumnHierarchy><TablixRowHierarchy><TablixMembers><TablixMember><KeepWithGroup>After</KeepWithGroup></TablixMember><TablixMember><Group Name="Details" /></TablixMember></TablixMembers></TablixRowHierarchy><DataSetName>DSSales</DataSetName><Top>0.60in</Top><Height>0.5in</Height><Width>4.00in</Width></Tablix>
<Textbox Name="F0"><CanGrow>true</CanGrow><Paragraphs><Paragraph><TextRuns><TextRun><Value>="Voucher " &amp; Parameters!InvNo.Value</Value></TextRun></TextRuns></Paragraph></Paragraphs><Top>1.20in</Top><Left>0in</Left><Height>0.25in</Height><Width>4.0in</Width></Textbox>
</ReportItems><Height>1.45in</Height></Body>
<ReportParameters><ReportParameter Name="CompanyName"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>CompanyName</Prompt></ReportParameter><ReportParameter Name="ReportName"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>ReportName</Prompt></ReportParameter><ReportParameter Name="InvNo"><DataType>String</DataType><Nullable>true</Nullable><AllowBlank>true</AllowBlank><Prompt>InvNo</Prompt></ReportParameter></ReportParameters>
<Width>4.00in</Width><Page><PageHeight>11.69in</PageHeight><PageWidth>8.27in</PageWidth><LeftMargin>0.5in</LeftMargin><RightMargin>0.5in</RightMargin><TopMargin>0.5in</TopMargin><BottomMargin>0.5in</BottomMargin></Page>
</Report>')
GO
SET IDENTITY_INSERT dbo.tblReportXML OFF
GO

-- General settings of each voucher type for user group 1 (tblvchtypeGenSettings, UserID = group
-- id): one row per setting name FillVchTypeClass reads (mdlVouchertype GeneralSettingNames);
-- frmVouchertype lists the rows of group 1 and shows every group's value. Only the print
-- preview is on, so a saved voucher prints to the report viewer.
INSERT INTO dbo.tblvchtypeGenSettings (VchTypeID, SettingsName, SettingsDescription, BlnEnabled, UserID, UserID1, SystemName, changeData)
SELECT v.VchTypeID, s.SettingsName, s.SettingsDescription, s.BlnEnabled, 1, 1, '', 0
FROM dbo.tblVchType v CROSS JOIN (
    SELECT 'BLNCASHDESK' AS SettingsName, 'Cash desk for payment' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNEDITSALERATE' AS SettingsName, 'Edit sale rate' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnShowItemCalcGrid' AS SettingsName, 'Show item calculation grid' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNSHOWPREVIEW' AS SettingsName, 'Show print preview' AS SettingsDescription, 1 AS BlnEnabled
    UNION ALL SELECT 'BLNPRINTIMMEDIATELY' AS SettingsName, 'Print immediately on save' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNPRINTCONFIRMATION' AS SettingsName, 'Ask before printing' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnshowscrap' AS SettingsName, 'Show scrap' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnShowEfectiveDate' AS SettingsName, 'Show effective date' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNPARTYDETAILS' AS SettingsName, 'Show party details' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnShowSecondScreen' AS SettingsName, 'Show second screen' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNSHOWBILLNARRATION' AS SettingsName, 'Show bill narration' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNAPPLYOFFER' AS SettingsName, 'Apply offers' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNENABLECASHDISCOUNT' AS SettingsName, 'Enable cash discount' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNSHOWOTHEREXPENSE' AS SettingsName, 'Show other expense' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnDontCloseSalesWithItems' AS SettingsName, 'Do not close the window with items entered' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNAPPLYGIFTVOUCHER' AS SettingsName, 'Apply gift voucher' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNSHOWFREEQUANTITY' AS SettingsName, 'Show free quantity' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnSearchButtonDisplayTodaysEntryOnly' AS SettingsName, 'Search shows today''s entries only' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnEditTaxPer' AS SettingsName, 'Edit tax percentage' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BlnEnableTracking' AS SettingsName, 'Enable tracking' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNSQFTFORQTY' AS SettingsName, 'Square feet for quantity' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnSummariseDuplicateItemsInPrint' AS SettingsName, 'Summarise duplicate items in print' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnshowQty' AS SettingsName, 'Show quantity' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNSHOWPRICELIST' AS SettingsName, 'Show price list' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnShowRateFixer' AS SettingsName, 'Show rate fixer' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnShowReferenceNo' AS SettingsName, 'Show reference number' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNSHOWCUSTOMERPOINTS' AS SettingsName, 'Show customer points' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BlnEnableEInvoice' AS SettingsName, 'Enable e-invoice' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnAutoReferenceNo' AS SettingsName, 'Automatic reference number' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnRejectZeroValueBill' AS SettingsName, 'Reject zero value bill' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnButtonDeleteColumn' AS SettingsName, 'Delete button column' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnKFCEExclusiveOfTax' AS SettingsName, 'Flood cess exclusive of tax' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnSummariseItemsWhileEntering' AS SettingsName, 'Summarise items while entering' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNRECALCULATESalesRatesOnPercentage' AS SettingsName, 'Recalculate sales rates on percentage' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnShowItemProfitPer' AS SettingsName, 'Show item profit percentage' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNAUTOCHANGERATEONPRICELIST' AS SettingsName, 'Change rate on price list' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnShowOfferinPopup' AS SettingsName, 'Show offers in a popup' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BlnDisablePrateCheck' AS SettingsName, 'Disable purchase rate check' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnAutoSendSMS' AS SettingsName, 'Send SMS automatically' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BLNPOSTONEFFECTIVEDATE' AS SettingsName, 'Post on effective date' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnAutoFillRawMaterial' AS SettingsName, 'Fill raw materials automatically' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BlnDisableMRPCheck' AS SettingsName, 'Disable MRP check' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BlnDisableMinMaxCheck' AS SettingsName, 'Disable minimum and maximum rate check' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnRejectZeroValueItem' AS SettingsName, 'Reject zero value item' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnNameandMObilenoMandatory' AS SettingsName, 'Name and mobile number mandatory' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'blnWarnDuplicateItem' AS SettingsName, 'Warn on duplicate item' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BlnPrateAsRate' AS SettingsName, 'Purchase rate as rate' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BlnAllowExpiredStock' AS SettingsName, 'Allow expired stock' AS SettingsDescription, 0 AS BlnEnabled
    UNION ALL SELECT 'BlnPreserveOriginalInvNo' AS SettingsName, 'Preserve the original invoice number' AS SettingsDescription, 0 AS BlnEnabled
) s
GO

-- Tax modes. TaxModeID is what the accounts vouchers compare (mdlMain TaxMode): 1 the amount
-- includes the tax, 2 the tax is added, 3 the tax is added as IGST. CalculationID is what the
-- inventory vouchers compare (clsSalesDetails.5): 0 no tax, 1 single tax (VAT), 2 GST. The
-- first by SortNo is the receipt window's no-tax entry (frmReceiptGST.8).
INSERT INTO dbo.tblTaxMode (TaxModeID, TaxMode, ActiveStatus, SortNo, CalculationID) VALUES (1, 'GST INCLUSIVE', 1, 3, 2)
INSERT INTO dbo.tblTaxMode (TaxModeID, TaxMode, ActiveStatus, SortNo, CalculationID) VALUES (2, 'GST EXTRA', 1, 2, 2)
INSERT INTO dbo.tblTaxMode (TaxModeID, TaxMode, ActiveStatus, SortNo, CalculationID) VALUES (3, 'IGST EXTRA', 1, 4, 2)
INSERT INTO dbo.tblTaxMode (TaxModeID, TaxMode, ActiveStatus, SortNo, CalculationID) VALUES (4, 'NONE', 1, 1, 0)
INSERT INTO dbo.tblTaxMode (TaxModeID, TaxMode, ActiveStatus, SortNo, CalculationID) VALUES (5, 'VAT', 1, 5, 1)
GO

-- GST tax classes and one HSN code for each.
INSERT INTO dbo.tblTaxClass (TaxClassID, TaxName, RateInclusive, RateInclusivePurchase, blnCessOnTax, ActiveStatus, CompCessQty, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, CessPer, VAT, FloodCessPer, ExciseDutyPer, UserID, SystemName) VALUES (1, 'GST 0%', 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 1, '')
INSERT INTO dbo.tblTaxClass (TaxClassID, TaxName, RateInclusive, RateInclusivePurchase, blnCessOnTax, ActiveStatus, CompCessQty, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, CessPer, VAT, FloodCessPer, ExciseDutyPer, UserID, SystemName) VALUES (2, 'GST 5%', 0, 0, 0, 1, 0, 2.5, 2.5, 5, 0, 5, 0, 0, 1, '')
INSERT INTO dbo.tblTaxClass (TaxClassID, TaxName, RateInclusive, RateInclusivePurchase, blnCessOnTax, ActiveStatus, CompCessQty, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, CessPer, VAT, FloodCessPer, ExciseDutyPer, UserID, SystemName) VALUES (3, 'GST 12%', 0, 0, 0, 1, 0, 6, 6, 12, 0, 12, 0, 0, 1, '')
INSERT INTO dbo.tblTaxClass (TaxClassID, TaxName, RateInclusive, RateInclusivePurchase, blnCessOnTax, ActiveStatus, CompCessQty, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, CessPer, VAT, FloodCessPer, ExciseDutyPer, UserID, SystemName) VALUES (4, 'GST 18%', 0, 0, 0, 1, 0, 9, 9, 18, 0, 18, 0, 0, 1, '')
INSERT INTO dbo.tblTaxClass (TaxClassID, TaxName, RateInclusive, RateInclusivePurchase, blnCessOnTax, ActiveStatus, CompCessQty, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, CessPer, VAT, FloodCessPer, ExciseDutyPer, UserID, SystemName) VALUES (5, 'GST 28%', 0, 0, 0, 1, 0, 14, 14, 28, 0, 28, 0, 0, 1, '')
INSERT INTO dbo.tblHSNCode (HSNID, HSNCODE, HSNDECRIPTION, HSNCODEUnique, StockOrService, TaxClassID, blnSlabSystem, slabtaxstring, nooftaxclass, demohsnid, UserID, SystemName) VALUES (1, 'GST0', 'GENERAL 0%', 'GST0 - GENERAL 0%', 'GOODS', 1, 0, '', 1, 0, 1, '')
INSERT INTO dbo.tblHSNCode (HSNID, HSNCODE, HSNDECRIPTION, HSNCODEUnique, StockOrService, TaxClassID, blnSlabSystem, slabtaxstring, nooftaxclass, demohsnid, UserID, SystemName) VALUES (2, 'GST5', 'GENERAL 5%', 'GST5 - GENERAL 5%', 'GOODS', 2, 0, '', 1, 0, 1, '')
INSERT INTO dbo.tblHSNCode (HSNID, HSNCODE, HSNDECRIPTION, HSNCODEUnique, StockOrService, TaxClassID, blnSlabSystem, slabtaxstring, nooftaxclass, demohsnid, UserID, SystemName) VALUES (3, 'GST12', 'GENERAL 12%', 'GST12 - GENERAL 12%', 'GOODS', 3, 0, '', 1, 0, 1, '')
INSERT INTO dbo.tblHSNCode (HSNID, HSNCODE, HSNDECRIPTION, HSNCODEUnique, StockOrService, TaxClassID, blnSlabSystem, slabtaxstring, nooftaxclass, demohsnid, UserID, SystemName) VALUES (4, 'GST18', 'GENERAL 18%', 'GST18 - GENERAL 18%', 'GOODS', 4, 0, '', 1, 0, 1, '')
INSERT INTO dbo.tblHSNCode (HSNID, HSNCODE, HSNDECRIPTION, HSNCODEUnique, StockOrService, TaxClassID, blnSlabSystem, slabtaxstring, nooftaxclass, demohsnid, UserID, SystemName) VALUES (5, 'GST28', 'GENERAL 28%', 'GST28 - GENERAL 28%', 'GOODS', 5, 0, '', 1, 0, 1, '')
INSERT INTO dbo.tblHSNCodeDetail (HSNID, EffectiveDate, TaxClassID, TaxClass, blnSlabSystem, slabtaxstring, BlnEffectiveDate) VALUES (1, '20170701', 1, 'GST 0%', 0, '', 0)
INSERT INTO dbo.tblHSNCodeDetail (HSNID, EffectiveDate, TaxClassID, TaxClass, blnSlabSystem, slabtaxstring, BlnEffectiveDate) VALUES (2, '20170701', 2, 'GST 5%', 0, '', 0)
INSERT INTO dbo.tblHSNCodeDetail (HSNID, EffectiveDate, TaxClassID, TaxClass, blnSlabSystem, slabtaxstring, BlnEffectiveDate) VALUES (3, '20170701', 3, 'GST 12%', 0, '', 0)
INSERT INTO dbo.tblHSNCodeDetail (HSNID, EffectiveDate, TaxClassID, TaxClass, blnSlabSystem, slabtaxstring, BlnEffectiveDate) VALUES (4, '20170701', 4, 'GST 18%', 0, '', 0)
INSERT INTO dbo.tblHSNCodeDetail (HSNID, EffectiveDate, TaxClassID, TaxClass, blnSlabSystem, slabtaxstring, BlnEffectiveDate) VALUES (5, '20170701', 5, 'GST 28%', 0, '', 0)
GO

-- Account groups: roots have ParentID 0 and HID ',0,'; a child of group 2 has HID ',2,0,'
-- (the layout cmdAccRestructure in frmCommandWindow.13 sets). 10 customers, 11 suppliers,
-- 16 bank, 17 cash, 12/13 purchase and sales accounts, 27/28 their returns, 15 taxes; the
-- income and expenditure account (frmAccountsDisplay.5) reads 7 direct income, 6 direct
-- expense, 9 indirect expense and 1 indirect income.
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (1, 'INDIRECT INCOMES', 'Income', 0, ',0,', 1, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (2, 'CURRENT ASSETS', 'Assets', 0, ',0,', 2, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (3, 'CURRENT LIABILITIES', 'Liabilities', 0, ',0,', 3, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (4, 'LOANS (LIABILITY)', 'Liabilities', 0, ',0,', 4, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (5, 'OTHER LIABILITIES', 'Liabilities', 0, ',0,', 5, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (6, 'DIRECT EXPENSES', 'Expenses', 0, ',0,', 6, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (7, 'DIRECT INCOMES', 'Income', 0, ',0,', 7, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (8, 'FIXED ASSETS', 'Assets', 0, ',0,', 8, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (9, 'INDIRECT EXPENSES', 'Expenses', 0, ',0,', 9, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (24, 'CAPITAL ACCOUNT', 'Liabilities', 0, ',0,', 24, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (10, 'CUSTOMER', 'Assets', 2, ',2,0,', 10, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (16, 'BANK ACCOUNTS', 'Assets', 2, ',2,0,', 16, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (17, 'CASH IN HAND', 'Assets', 2, ',2,0,', 17, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (11, 'SUPPLIER', 'Liabilities', 3, ',3,0,', 11, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (15, 'DUTIES AND TAXES', 'Liabilities', 3, ',3,0,', 15, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (30, 'PROVISIONS', 'Liabilities', 5, ',5,0,', 30, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (12, 'PURCHASE ACCOUNTS', 'Expenses', 6, ',6,0,', 12, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (28, 'PURCHASE RETURN', 'Expenses', 6, ',6,0,', 28, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (31, 'FREIGHT INWARD', 'Expenses', 6, ',6,0,', 31, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (32, 'OTHER DIRECT EXPENSES', 'Expenses', 6, ',6,0,', 32, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (13, 'SALES ACCOUNTS', 'Income', 7, ',7,0,', 13, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (27, 'SALES RETURN', 'Income', 7, ',7,0,', 27, 1, 1, '')
INSERT INTO dbo.tblAccountGroup (AccountGroupID, AccountGroup, Nature, ParentID, HID, SortOrder, ActiveStatus, UserID, SystemName) VALUES (20, 'ADMINISTRATIVE EXPENSES', 'Expenses', 9, ',9,0,', 20, 1, 1, '')
GO

INSERT INTO dbo.tblCountry (CountryID, Country) VALUES (1, 'India')
GO
-- States with their GST state codes as ids (32 Kerala is the code's default state).
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (1, 'Jammu and Kashmir', '01', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (2, 'Himachal Pradesh', '02', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (3, 'Punjab', '03', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (4, 'Chandigarh', '04', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (5, 'Uttarakhand', '05', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (6, 'Haryana', '06', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (7, 'Delhi', '07', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (8, 'Rajasthan', '08', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (9, 'Uttar Pradesh', '09', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (10, 'Bihar', '10', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (11, 'Sikkim', '11', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (12, 'Arunachal Pradesh', '12', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (13, 'Nagaland', '13', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (14, 'Manipur', '14', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (15, 'Mizoram', '15', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (16, 'Tripura', '16', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (17, 'Meghalaya', '17', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (18, 'Assam', '18', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (19, 'West Bengal', '19', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (20, 'Jharkhand', '20', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (21, 'Odisha', '21', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (22, 'Chhattisgarh', '22', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (23, 'Madhya Pradesh', '23', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (24, 'Gujarat', '24', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (26, 'Dadra and Nagar Haveli and Daman and Diu', '26', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (27, 'Maharashtra', '27', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (29, 'Karnataka', '29', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (30, 'Goa', '30', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (31, 'Lakshadweep', '31', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (32, 'Kerala', '32', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (33, 'Tamil Nadu', '33', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (34, 'Puducherry', '34', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (35, 'Andaman and Nicobar Islands', '35', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (36, 'Telangana', '36', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (37, 'Andhra Pradesh', '37', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (38, 'Ladakh', '38', 1, 'India')
INSERT INTO dbo.tblStates (StateID, State, StateCode, CountryID, Country) VALUES (97, 'Other Territory', '97', 1, 'India')
GO

-- Company settings as the settings window saves them (AppSettingsManage): an Indian GST company
-- in Kerala (state 32), India (country 1), 2 currency and 3 quantity decimals.
INSERT INTO dbo.tblAppSettings (KeyName, ValueName) VALUES ('TaxAndDutiesSettings', 'GST')
INSERT INTO dbo.tblAppSettings (KeyName, ValueName) VALUES ('ImplimentingStateCode', '32')
INSERT INTO dbo.tblAppSettings (KeyName, ValueName) VALUES ('countryID', '1')
INSERT INTO dbo.tblAppSettings (KeyName, ValueName) VALUES ('CurrencyDecimals', '2')
INSERT INTO dbo.tblAppSettings (KeyName, ValueName) VALUES ('QtyDecimalFormat', '3')
GO

-- Masters a new item, party and voucher refer to.
INSERT INTO dbo.tblCostCentre (CCID, CCName, Description1, Description2, Description3, UserID, SystemName) VALUES (1, 'MAIN', '', '', '', 1, '')
INSERT INTO dbo.tblArea (AreaID, Area, Remarks, UserID, SystemName) VALUES (1, 'GENERAL', '', 1, '')
INSERT INTO dbo.tblCategories (CategoryID, Category, CatDiscPer, Remarks, ParentID, HID, UserID, SystemName) VALUES (1, 'GENERAL', 0, '', 0, ',0,', 1, '')
INSERT INTO dbo.tblManufacturer (MnfID, MnfName, DiscPer, UserID, SystemName) VALUES (1, 'GENERAL', 0, 1, '')
INSERT INTO dbo.tblProductGroup (PGID, PGName, PGDiscPer, UserID, SystemName) VALUES (1, 'GENERAL', 0, 1, '')
INSERT INTO dbo.tblDepartment (DepartmentID, Department, Description, UserID, SystemName) VALUES (1, 'GENERAL', '', 1, '')
-- Agent 0 is the no-agent default (tblVchType.DEFAGENTID 0); a voucher is refused without an agent.
INSERT INTO dbo.tblAgent (AgentID, AgentName, AgentCode, LID, Area, Commission, AgentDiscount, blnItemwiseCommission, UserID, SystemName) VALUES (0, 'NONE', 'NONE', 0, '', 0, 0, 0, 1, '')
INSERT INTO dbo.tblUnit (UnitID, UnitName, DefaultUnitName, NoOfUnit, DefaultUnitConv, AlterUnitName, AlterUnitConv, Alter2UnitName, Alter2UnitConv, UserID, SystemName) VALUES (1, 'NOS', 'NOS', 1, 1, '', 0, '', 0, 1, '')
INSERT INTO dbo.tblUnit (UnitID, UnitName, DefaultUnitName, NoOfUnit, DefaultUnitConv, AlterUnitName, AlterUnitConv, Alter2UnitName, Alter2UnitConv, UserID, SystemName) VALUES (2, 'PCS', 'PCS', 1, 1, '', 0, '', 0, 1, '')
INSERT INTO dbo.tblUnit (UnitID, UnitName, DefaultUnitName, NoOfUnit, DefaultUnitConv, AlterUnitName, AlterUnitConv, Alter2UnitName, Alter2UnitConv, UserID, SystemName) VALUES (3, 'KG', 'KG', 1, 1, '', 0, '', 0, 1, '')
INSERT INTO dbo.tblUnit (UnitID, UnitName, DefaultUnitName, NoOfUnit, DefaultUnitConv, AlterUnitName, AlterUnitConv, Alter2UnitName, Alter2UnitConv, UserID, SystemName) VALUES (4, 'LTR', 'LTR', 1, 1, '', 0, '', 0, 1, '')
INSERT INTO dbo.tblUnit (UnitID, UnitName, DefaultUnitName, NoOfUnit, DefaultUnitConv, AlterUnitName, AlterUnitConv, Alter2UnitName, Alter2UnitConv, UserID, SystemName) VALUES (5, 'BOX', 'BOX', 1, 1, '', 0, '', 0, 1, '')
GO
-- Price lists 1-5 are the five selling rates (frmSettings.3 names PLID 1 'SRate1').
INSERT INTO dbo.tblPriceList (PLID, PriceList, PriceListName, ActiveStatus) VALUES (1, 'Srate1', 'SRate1', 1)
INSERT INTO dbo.tblPriceList (PLID, PriceList, PriceListName, ActiveStatus) VALUES (2, 'Srate2', 'SRate2', 1)
INSERT INTO dbo.tblPriceList (PLID, PriceList, PriceListName, ActiveStatus) VALUES (3, 'Srate3', 'SRate3', 1)
INSERT INTO dbo.tblPriceList (PLID, PriceList, PriceListName, ActiveStatus) VALUES (4, 'Srate4', 'SRate4', 1)
INSERT INTO dbo.tblPriceList (PLID, PriceList, PriceListName, ActiveStatus) VALUES (5, 'Srate5', 'SRate5', 1)
INSERT INTO dbo.tblPriceList (PLID, PriceList, PriceListName, ActiveStatus) VALUES (6, 'MRP', 'MRP', 1)
INSERT INTO dbo.tblCurrency (CurrencyID, FormalName, CurrencySymbol, MajorSymbol, MinirSymbol, blnMillion, Conversion, Description, UserID, SystemName) VALUES (1, 'Indian Rupee', 'Rs', 'Rupees', 'Paise', 0, 1, '', 1, '')
INSERT INTO dbo.tblEmployee (EmpID, Name, EmpCode, blnSalesStaff, Active, blnStatus, CostCentreID, LID, UserID, SystemName) VALUES (1, 'ADMIN', 'ADMIN', 1, 1, 1, '1', 0, 1, '')
GO

-- Standard ledgers the code posts to by id: 3 cash (MOP CASH), 4 bank, 20 round off, 22 other
-- income, 23 other expense, 38/39 cash discount paid/received, 40-43 exempted sales/purchase and
-- their returns, 44 agent commission, 100/101 the cash supplier/customer used when a voucher has
-- no party (clsSalesDetails.7), 1 and 2 the sales and purchase accounts.
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (1, 'SALES ACCOUNT', 'SALES ACCOUNT', 13, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (2, 'PURCHASE ACCOUNT', 'PURCHASE ACCOUNT', 12, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (3, 'CASH', 'CASH', 17, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (4, 'BANK', 'BANK', 16, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 1, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (20, 'ROUND OFF', 'ROUND OFF', 9, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (22, 'OTHER INCOME', 'OTHER INCOME', 1, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (23, 'OTHER EXPENSE', 'OTHER EXPENSE', 9, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (38, 'CashDiscount Paid', 'CashDiscount Paid', 9, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (39, 'CashDiscount Received', 'CashDiscount Received', 7, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (40, 'EXCEMPTED SALES', 'EXCEMPTED SALES', 13, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'EXCEMPTED', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (41, 'EXCEMPTED SALES RETURN', 'EXCEMPTED SALES RETURN', 27, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'EXCEMPTED', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (42, 'EXCEMPTED PURCHASE', 'EXCEMPTED PURCHASE', 12, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'EXCEMPTED', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (43, 'EXCEMPTED PURCHASE RETURN', 'EXCEMPTED PURCHASE RETURN', 28, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'EXCEMPTED', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (44, 'AGENT COMMISSION', 'AGENT COMMISSION', 9, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (100, 'CASH SUPPLIER', 'CASH SUPPLIER', 11, 'SUPPLIER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (101, 'CASH CUSTOMER', 'CASH CUSTOMER', 10, 'CUSTOMER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'DEFAULT', '', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
GO
-- Tax ledgers, found by TaxParameter + rate and TaxParameterType (clsSalesDetails.7): TAXABLE
-- holds the taxable value per GST rate, TAXCGST/TAXSGST the halves and TAXIGST the whole tax.
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (201, 'SALES 0%', 'SALES 0%', 13, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALES', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (202, 'SALES 5%', 'SALES 5%', 13, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALES', 2.5, 2.5, 5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (203, 'CGST SALES 2.5%', 'CGST SALES 2.5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'SALES', 0, 0, 2.5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (204, 'SGST SALES 2.5%', 'SGST SALES 2.5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'SALES', 0, 0, 2.5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (205, 'IGST SALES 5%', 'IGST SALES 5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'SALES', 0, 0, 5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (206, 'SALES 12%', 'SALES 12%', 13, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALES', 6, 6, 12, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (207, 'CGST SALES 6%', 'CGST SALES 6%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'SALES', 0, 0, 6, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (208, 'SGST SALES 6%', 'SGST SALES 6%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'SALES', 0, 0, 6, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (209, 'IGST SALES 12%', 'IGST SALES 12%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'SALES', 0, 0, 12, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (210, 'SALES 18%', 'SALES 18%', 13, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALES', 9, 9, 18, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (211, 'CGST SALES 9%', 'CGST SALES 9%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'SALES', 0, 0, 9, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (212, 'SGST SALES 9%', 'SGST SALES 9%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'SALES', 0, 0, 9, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (213, 'IGST SALES 18%', 'IGST SALES 18%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'SALES', 0, 0, 18, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (214, 'SALES 28%', 'SALES 28%', 13, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALES', 14, 14, 28, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (215, 'CGST SALES 14%', 'CGST SALES 14%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'SALES', 0, 0, 14, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (216, 'SGST SALES 14%', 'SGST SALES 14%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'SALES', 0, 0, 14, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (217, 'IGST SALES 28%', 'IGST SALES 28%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'SALES', 0, 0, 28, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (218, 'PURCHASE 0%', 'PURCHASE 0%', 12, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASE', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (219, 'PURCHASE 5%', 'PURCHASE 5%', 12, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASE', 2.5, 2.5, 5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (220, 'CGST PURCHASE 2.5%', 'CGST PURCHASE 2.5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'PURCHASE', 0, 0, 2.5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (221, 'SGST PURCHASE 2.5%', 'SGST PURCHASE 2.5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'PURCHASE', 0, 0, 2.5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (222, 'IGST PURCHASE 5%', 'IGST PURCHASE 5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'PURCHASE', 0, 0, 5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (223, 'PURCHASE 12%', 'PURCHASE 12%', 12, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASE', 6, 6, 12, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (224, 'CGST PURCHASE 6%', 'CGST PURCHASE 6%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'PURCHASE', 0, 0, 6, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (225, 'SGST PURCHASE 6%', 'SGST PURCHASE 6%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'PURCHASE', 0, 0, 6, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (226, 'IGST PURCHASE 12%', 'IGST PURCHASE 12%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'PURCHASE', 0, 0, 12, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (227, 'PURCHASE 18%', 'PURCHASE 18%', 12, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASE', 9, 9, 18, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (228, 'CGST PURCHASE 9%', 'CGST PURCHASE 9%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'PURCHASE', 0, 0, 9, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (229, 'SGST PURCHASE 9%', 'SGST PURCHASE 9%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'PURCHASE', 0, 0, 9, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (230, 'IGST PURCHASE 18%', 'IGST PURCHASE 18%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'PURCHASE', 0, 0, 18, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (231, 'PURCHASE 28%', 'PURCHASE 28%', 12, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASE', 14, 14, 28, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (232, 'CGST PURCHASE 14%', 'CGST PURCHASE 14%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'PURCHASE', 0, 0, 14, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (233, 'SGST PURCHASE 14%', 'SGST PURCHASE 14%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'PURCHASE', 0, 0, 14, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (234, 'IGST PURCHASE 28%', 'IGST PURCHASE 28%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'PURCHASE', 0, 0, 28, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (235, 'SALESRETURN 0%', 'SALESRETURN 0%', 27, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALESRETURN', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (236, 'SALESRETURN 5%', 'SALESRETURN 5%', 27, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALESRETURN', 2.5, 2.5, 5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (237, 'CGST SALESRETURN 2.5%', 'CGST SALESRETURN 2.5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'SALESRETURN', 0, 0, 2.5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (238, 'SGST SALESRETURN 2.5%', 'SGST SALESRETURN 2.5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'SALESRETURN', 0, 0, 2.5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (239, 'IGST SALESRETURN 5%', 'IGST SALESRETURN 5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'SALESRETURN', 0, 0, 5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (240, 'SALESRETURN 12%', 'SALESRETURN 12%', 27, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALESRETURN', 6, 6, 12, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (241, 'CGST SALESRETURN 6%', 'CGST SALESRETURN 6%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'SALESRETURN', 0, 0, 6, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (242, 'SGST SALESRETURN 6%', 'SGST SALESRETURN 6%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'SALESRETURN', 0, 0, 6, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (243, 'IGST SALESRETURN 12%', 'IGST SALESRETURN 12%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'SALESRETURN', 0, 0, 12, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (244, 'SALESRETURN 18%', 'SALESRETURN 18%', 27, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALESRETURN', 9, 9, 18, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (245, 'CGST SALESRETURN 9%', 'CGST SALESRETURN 9%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'SALESRETURN', 0, 0, 9, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (246, 'SGST SALESRETURN 9%', 'SGST SALESRETURN 9%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'SALESRETURN', 0, 0, 9, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (247, 'IGST SALESRETURN 18%', 'IGST SALESRETURN 18%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'SALESRETURN', 0, 0, 18, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (248, 'SALESRETURN 28%', 'SALESRETURN 28%', 27, 'LEDGER', 'Debit (Customers, Assets)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'SALESRETURN', 14, 14, 28, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (249, 'CGST SALESRETURN 14%', 'CGST SALESRETURN 14%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'SALESRETURN', 0, 0, 14, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (250, 'SGST SALESRETURN 14%', 'SGST SALESRETURN 14%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'SALESRETURN', 0, 0, 14, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (251, 'IGST SALESRETURN 28%', 'IGST SALESRETURN 28%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'SALESRETURN', 0, 0, 28, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (252, 'PURCHASERETURN 0%', 'PURCHASERETURN 0%', 28, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASERETURN', 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (253, 'PURCHASERETURN 5%', 'PURCHASERETURN 5%', 28, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASERETURN', 2.5, 2.5, 5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (254, 'CGST PURCHASERETURN 2.5%', 'CGST PURCHASERETURN 2.5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'PURCHASERETURN', 0, 0, 2.5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (255, 'SGST PURCHASERETURN 2.5%', 'SGST PURCHASERETURN 2.5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'PURCHASERETURN', 0, 0, 2.5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (256, 'IGST PURCHASERETURN 5%', 'IGST PURCHASERETURN 5%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'PURCHASERETURN', 0, 0, 5, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (257, 'PURCHASERETURN 12%', 'PURCHASERETURN 12%', 28, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASERETURN', 6, 6, 12, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (258, 'CGST PURCHASERETURN 6%', 'CGST PURCHASERETURN 6%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'PURCHASERETURN', 0, 0, 6, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (259, 'SGST PURCHASERETURN 6%', 'SGST PURCHASERETURN 6%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'PURCHASERETURN', 0, 0, 6, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (260, 'IGST PURCHASERETURN 12%', 'IGST PURCHASERETURN 12%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'PURCHASERETURN', 0, 0, 12, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (261, 'PURCHASERETURN 18%', 'PURCHASERETURN 18%', 28, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASERETURN', 9, 9, 18, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (262, 'CGST PURCHASERETURN 9%', 'CGST PURCHASERETURN 9%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'PURCHASERETURN', 0, 0, 9, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (263, 'SGST PURCHASERETURN 9%', 'SGST PURCHASERETURN 9%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'PURCHASERETURN', 0, 0, 9, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (264, 'IGST PURCHASERETURN 18%', 'IGST PURCHASERETURN 18%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'PURCHASERETURN', 0, 0, 18, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (265, 'PURCHASERETURN 28%', 'PURCHASERETURN 28%', 28, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXABLE', 'PURCHASERETURN', 14, 14, 28, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (266, 'CGST PURCHASERETURN 14%', 'CGST PURCHASERETURN 14%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXCGST', 'PURCHASERETURN', 0, 0, 14, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (267, 'SGST PURCHASERETURN 14%', 'SGST PURCHASERETURN 14%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXSGST', 'PURCHASERETURN', 0, 0, 14, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
INSERT INTO dbo.tblLedger (LID, LName, LAliasName, AccountGroupID, GroupName, Type, ActiveStatus, OpBalance, CurrentBalance, CreditDays, targetAmt, DiscPer, AreaID, PLId, StateID, Blnbank, BlnWallet, blnCoupon, BlnBillwise, TransComn, blnSMSWelcome, TDS, TaxParameter, TaxParameterType, CGSTTaxPer, SGSTTaxPer, IGSTTaxPer, HSNID, LedgerNameUnicode, LedgerAliasNameUnicode, Address, Phone, MobileNo, EmailAddress, Fax, ContactPerson, DLNO, HSNCODE, UserID, SystemName) VALUES (268, 'IGST PURCHASERETURN 28%', 'IGST PURCHASERETURN 28%', 15, 'LEDGER', 'Credit (Suppliers, Liabilities)', 1, 0, 0, 0, 0, 0, 1, 1, 32, 0, 0, 0, 0, 0, 0, 0, 'TAXIGST', 'PURCHASERETURN', 0, 0, 28, 0, '', '', '', '', '', '', '', '', '', '', 1, '')
GO

