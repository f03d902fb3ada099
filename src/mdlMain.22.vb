' Declares the enumerations and structures that the rest of the program uses to hold settings,
' licensing state, printable documents, voucher type tables and stock batch rates. Nothing here
' runs on its own. The enums give named integer codes for sync direction, working role, user
' activity and text alignment, and the structures are plain containers whose fields are Public by
' default. Because they are Structures, assigning one variable to another or passing one ByVal
' copies every scalar field, but array fields are references, so both copies share the same array
' contents. Array fields start as Nothing and must be sized with ReDim before use.
Partial Module mdlMain

#Region "-- Global Declarations --"

    ''' <summary>
    ''' LocalToWeb is set to 1 and WebToLocal follows implicitly at 2, so a default field of this
    ''' type, which holds 0, matches neither member.
    ''' </summary>
    Enum SyncDirection
        LocalToWeb = 1
        WebToLocal
    End Enum

    ''' <summary>
    ''' Only two roles exist, valued 1 and 5, with nothing between them. An integer such as 2
    ''' converts to this type without error but names no member, so Select Case blocks on this enum
    ''' need a Case Else to catch such values.
    ''' </summary>
    Enum WorkingRoles
        SERVER_WITH_LIMITEDCLIENTS = 1
        CLIENT_WITH_REGN = 5 '5 Licensing Plan -General
    End Enum
    ''' <summary>
    ''' Members count up from 1 without gaps, so new_Entry is 1, DisplayWindow 5 and Loggedout 10.
    ''' Inserting a member in the middle shifts every later value and changes the meaning of any
    ''' codes already stored.
    ''' </summary>
    Enum UserActivity
        new_Entry = 1
        UpdateEntry
        Delete_Entry
        CancelEntry
        DisplayWindow
        Printinvoice
        DateChange
        WaitForAuthorisation
        LoggedIn
        Loggedout
    End Enum
    ''' <summary>
    ''' The values 0, 1 and 2 are set explicitly, so vbleft is also what an uninitialised field of
    ''' this type holds.
    ''' </summary>
    Enum vbAlignConstants
        vbleft = 0
        vbRight = 1
        vbCentre = 2
    End Enum
    ''' <summary>
    ''' Every flag is False in a new instance, so each feature counts as off until code sets it.
    ''' MyApplication has its own BlnCostCentre field, and setting one does not change the other.
    ''' </summary>
    Public Structure MySoftwareFeatures
        Dim BlnCostCentre As Boolean
        Dim ExtraVoucherCreation As Boolean
        Dim UnitConversion As Boolean
        Dim CustomerOffer As Boolean
        Dim WhatsappEmailSMS As Boolean
        Dim Multilanguage As Boolean
        Dim BarCode As Boolean
        Dim FinancialAccounts As Boolean
        Dim CustomerSupplierBalance As Boolean
        Dim TeamViewerSupport As Boolean
        Dim RepackingGroupItem As Boolean
        Dim cashCounter As Boolean
        Dim OrderDeliveryNoteproces As Boolean
        Dim BoardRateUpdator As Boolean
        Dim WeighingMachineDeviceIn As Boolean
        Dim MobileAppSolbedexConnect As Boolean
        Dim Agent As Boolean
        Dim Area As Boolean
        Dim pricelist As Boolean
        Dim CurrencyExchange As Boolean
        Dim MultiUser As Boolean
        Dim Estorebiz As Boolean
        Dim MobileAppNexeraConnect As Boolean
    End Structure
    ''' <summary>
    ''' Groups session, user, licensing, company profile, server, backup, mail and e-invoice values
    ''' in one Structure. Changes made through a ByVal parameter or an assigned copy do not reach
    ''' the original variable.
    ''' </summary>
    Public Structure MyApplication
        Dim SERVERNAME As String
        Dim CsViewType As enumCsViewType
        Dim KeralabizAuthorizationToken As String
        Dim KeralabizUserID As String
        Dim jsonGlobalFileName As String
        Dim VersionNumber As String
        Dim blnoptimiseforheavyDB As Boolean
        Dim blnServer As Boolean

        Dim StrproductName As String
        ''' <summary>
        ''' Two-dimensional String array that stays Nothing until sized with ReDim. ReDim Preserve
        ''' can only change the last dimension, so growing the first one means reallocating without
        ''' Preserve.
        ''' </summary>
        Dim Pricelist(,) As String
        Dim blnCurrency As Boolean
        Dim BlnMessaging As Boolean
        Dim blnCustomerOffers As Boolean
        Dim Denomination As String
        Dim Blnarea As Boolean
        Dim BlnMiddleEastCurrency As Boolean
        Dim stateID As Integer
        Dim intBackupInterval As Integer
        Dim blnBackupOnexit As Boolean
        Dim StrBackupPath As String
        Dim FormatText As String
        Dim strUserID As Integer
        Dim strusergroupid As Integer
        Dim UserLedgerID As Integer
        Dim CounterID As Integer
        Dim counterDet As String
        Dim BlnCostCentre As Boolean
        Dim BlnPriceList As Boolean
        Dim SalePvchtype As Integer
        Dim CheckUserPermissionsales As Boolean
        Dim BLNUnicodeAutoConvert As Boolean
        Dim blnManuUnit As Boolean
        Dim BlnExpiry As Boolean
        ''' <summary>
        ''' Date fields such as this hold Date.MinValue until assigned, so an unset value can be
        ''' detected by comparing against Date.MinValue.
        ''' </summary>
        Dim InstallationDate As Date
        ''' <summary>
        ''' AMCStartDate and AMCENDDate are Strings rather than Date values. Comparing them with
        ''' AppDate or other Date fields needs a parse first, and a blank or malformed text fails
        ''' that parse.
        ''' </summary>
        Dim AMCStartDate As String
        Dim AMCENDDate As String
        Dim CustCode As String
        Dim DealerID As String
        Dim ExVersion As String ' To Manage Version no in WEbDatabase
        Dim newVersion As String ' To Manage Version no in WEbDatabase
        Dim UniqueKey As Integer
        Dim AMCKey As String
        Dim ActiveVersionNo As String

        Dim ReportUploadExpiryDate As Date
        Dim ReportUploadPaidDate As Date
        Dim ReportUploadPaidStatus As Integer

        Dim IntTaxmodeNONEVATGST As Integer
        Dim blnunit As Boolean
        Dim gBlnIsAdmin As Boolean
        Dim blnIsAdmin As Boolean
        Dim blnTrialExpired As Boolean
        Dim AppDate As Date
        Dim FyStartDate As Date
        Dim FyEndDate As Date
        Dim DblCessPer As Double
        Dim VersionAmt As Double

        Dim blnBatchCode As Boolean
        Dim StrbatchcodePrefix As String


        Dim MajorCurrency As String
        Dim MinorCurrency As String

        Dim Strlanguage As String
        Dim StrAlternatelanguage As String
        Dim blnlanguagerightToLeft As Boolean

        Dim BlnSerialNo As Boolean

        Dim ClientID As String
        Dim CompanyName As String
        Dim Address As String
        Dim City As String
        Dim StateOrProvince As String
        Dim PostalCode As String
        Dim CountryID As Integer
        ''' <summary>
        ''' Declared as Integer rather than Boolean, so it can carry more than two states. A test
        ''' for a specific number behaves differently from a truth test.
        ''' </summary>
        Dim blnVSDate As Integer
        Dim WhatsupPaidAmt As Double
        Dim WhatsupPaidAmtOld As Double
        Dim blnAgent As Boolean

        Dim PhoneNumber As String
        Dim MobileNumber As String
        Dim ExcelSeltype As String
        Dim FaxNumber As String
        Dim cst As String
        Dim kgst As String
        Dim blnTouchScreen As Boolean
        Dim CompanyCode As String
        Dim ApiClientID As String
        Dim Secretkey As String
        Dim Email As String
        Dim CDKEytype As String
        Dim CDKEyUpdate As String
        Dim CDAuthCode As String
        Dim AmcDuration As String
        Dim AmcSerStatus As String
        Dim AmcSerAmt As String
        Dim LIcenseNo As String
        Dim MelvovanUserID As Integer
        Dim MelvovanAuthorizationToken As String
        Dim BlockPreviousDateLogin As Boolean
        Dim blnAllowCompanyForSync As Boolean
        Dim GetMobileRptAmt As String
        Dim SqlServerName As String
        Dim SqlServerName2 As String
        Dim SqlServerComputerName As String
        Dim Password As String
        Dim AccessPermissions As String
        Dim CashDeskSettings As String
        Dim blnOptimiseForOnline As Boolean
        Dim GBizQty As String
        Dim SoftwareTypeDB As String

        Dim GBizAmt As String
        Dim MobileSyncEnabled As String
        Dim Gdecimal As String
        Dim TCustPoints As String
        Dim GQtydecimal As String
        Dim GdecString As String
        Dim GBizAmtClc As String
        Dim MstrAccessString As String
        Dim UserName As String
        Dim VersionPaidStatus As String
        Dim BlnRegistered As Boolean
        Dim OutstandingDetails As String
        Dim OutstandingAmt As String
        Dim OutstandingVerAmt As String
        ''' <summary>
        ''' Typed as Object, so any member called on it is resolved at run time by late binding. A
        ''' wrong member name or argument therefore fails only when that call is reached, and then
        ''' as an exception.
        ''' </summary>
        Dim RegDll As Object
        Dim INTBILLINGTYPE As Integer
        Dim StrAMCKey As String
        Dim strAuthCode As String
        Dim strRegCode As String
        Dim strDbPwd As String
        Dim commandline As String
        Dim featuresList As String
        ''' <summary>
        ''' Starts at 0, which is neither SERVER_WITH_LIMITEDCLIENTS nor CLIENT_WITH_REGN, until
        ''' code assigns a role.
        ''' </summary>
        Dim MyWorkingRole As WorkingRoles
        Dim LockDate As String
        Dim ExistMobileno As String
        Dim GetRptMobileNo As String
        Dim GetDeviceStatus As String
        Dim StrComputerName As String
        Dim StrComputerNameForReports As String
        Dim SoftwareType As String
        Dim CDKEY As String
        Dim serverCDKEY As String
        Dim DeviceCreatedDate As Date
        Dim FromMailTosend As String
        Dim passwordmail As String
        Dim RegdMobileNo As String
        Dim WarningMessage As String
        Dim BlockMessage As String
        Dim WarningStartDate As Date
        Dim BlockStartDate As Date
        Dim GetCatDisAmt As Double
        Dim einvoiceuploadtype As String
        Dim einvoiceurl As String
        Dim einvoiceusername As String
        Dim einvoicepassword As String
        Dim einvoicecredential As String

    End Structure

    ''' <summary>
    ''' Holds one printable document: scalar fields for header, party, tax, payment and footer text,
    ''' plus array fields for per-line values. Nearly all amounts are Strings, so they carry
    ''' already-formatted text, and arithmetic on them needs a numeric conversion first.
    ''' </summary>
    Public Structure objPrint
        ''' <summary>
        ''' A Long count kept separately from the arrays below. Nothing in the structure ties it to
        ''' their lengths, so code that fills the arrays must keep it in step.
        ''' </summary>
        Dim NoOfItems As Long
        ''' <summary>
        ''' Each array field is Nothing in a new instance. Writing an element before a ReDim raises
        ''' NullReferenceException, and copying the structure copies only the array reference.
        ''' </summary>
        Dim SlNo() As String
        Dim ScheduleNo() As String

        Dim ItemName() As String
        Dim ItemCode() As String
        Dim MnfName() As String
        Dim PartNo() As String
        Dim LineNo() As String
        Dim HSNCode() As String

        Dim ItemNameUnicode() As String
        Dim ItemCodeunicode() As String

        Dim ISavings() As String

        Dim BatchCode() As String
        Dim SerialNumber() As String

        Dim Description() As String
        Dim Mnf() As String
        Dim category() As String
        Dim Expiry() As String
        Dim MRP() As String
        Dim UNIT() As String
        Dim TaxPer() As String

        Dim Rate() As String
        Dim SRate() As String
        Dim PRate() As String
        Dim ARate() As String

        Dim SGSTPer() As String
        Dim CGSTPer() As String
        Dim IGSTPer() As String
        Dim SGSTAmt() As String
        Dim CGSTAmt() As String
        Dim IGSTAmt() As String

        Dim RateINC() As String


        Dim Qty() As String
        Dim FreeQty() As String
        Dim GrossVal() As String

        Dim GrossINC() As String

        Dim DiscAmt() As String
        Dim ItemDiscAmt() As String
        Dim ItemDiscPer() As String
        Dim NetVal() As String

        Dim Total1() As String

        Dim BillNos() As String
        Dim TaxAmt() As String
        Dim Total() As String
        Dim KFC() As String
        Dim icessper() As String
        Dim icessamt() As String
        Dim icompcessper() As String
        Dim icompcessamt() As String

        Dim NetvalExclKFC() As String
        Dim TotalN2() As String

        Dim SRateN1() As String
        Dim SRateN2() As String
        Dim SRate1() As String


        Dim CashBill As String
        Dim InvDate As String
        Dim VsInvDate As String
        Dim EffectiveDate As String
        Dim SlNoTot As String
        Dim invno As String
        Dim TaxSplit As String
        Dim username As String
        Dim InvTime As String
        Dim SrateTotal1 As String
        Dim SrateTotal2 As String
        Dim SrateTotal3 As String
        Dim SrateTotal4 As String
        Dim SrateTotal5 As String
        Dim BillTime As String
        Dim PriceList As String
        Dim BillType As String
        Dim StateCode As String
        Dim MOP As String
        Dim GiftVchNoRedeem As String
        Dim GiftVchAmtRedeem As String
        Dim TaxMode As String
        Dim InvNoBarcodeH As String
        Dim InvNoQRcodeH As String
        Dim IRNQRcodeH As String
        Dim SoudiQRCode As String
        Dim GiftVoucherNo As String
        Dim GiftVoucherAmount As String
        Dim VoucherValidity As String
        Dim GiftVchConditionsText As String
        Dim TaxableAmount As String
        Dim NonTaxableAmount As String
        Dim PageHeader As String
        Dim RefNO As String
        Dim EInvoiceIRN As String
        Dim AckNo As String
        Dim AckDt As String
        Dim SignedInvoice As String
        Dim SignedQRCode As String
        Dim Status As String
        Dim EwbNo As String
        Dim EwbDt As String
        Dim EwbValidTill As String
        Dim Remarks As String

        Dim PrintCopy As String
        Dim PageNo As String
        Dim PartyName As String
        Dim PartyAddress As String
        Dim TinNo As String
        Dim PhoneNo As String
        Dim OrderDetails As String
        Dim DespatchDetails As String
        Dim DeliveryNote As String
        Dim DeliveryDetails As String
        Dim CustomerPoints As String
        Dim Termsofdelivery As String

        Dim blnSecondgridAvailable As Boolean
        Dim GrossAmountInc As String
        Dim DisPer As String
        Dim CashDiscount As String
        Dim ReturnAmt As String
        Dim Agent As String
        Dim CostCentre As String
        Dim CashPaid As String
        Dim CardPaid As String
        Dim SGSTTotal As String
        Dim CGSTTotal As String
        Dim IGSTTotal As String
        Dim floodcesstot As String
        Dim cesstot As String
        Dim qtycesstot As String

        Dim emailID As String
        Dim MachineNo As String
        Dim LineNumber As String
        Dim PartyCode As String
        Dim TAXTYPE As String
        Dim PlaceOfSale As String
        Dim PartyGSTIN As String
        Dim PartyUnicode As String
        Dim DrLedger As String
        Dim DrLedgerCode As String
        Dim ChequeNo As String
        Dim ChequeDate As String
        Dim IssuingBank As String
        Dim LedgerAddress As String
        Dim PartyAddress3 As String
        Dim PartyAddress2 As String
        Dim PartyAddress1 As String
        Dim BillAmount As String
        Dim PrateValue As String
        Dim SRateValue As String
        Dim NetAmtWOKFC As String
        Dim Discount As String
        Dim Discount2 As String
        Dim ItemDiscount As String
        Dim OtherExpense As String
        Dim OtherExpense2 As String
        Dim GrossAmount As String
        Dim QtyTotal As String
        ''' <summary>
        ''' iQtyTotal and iFreeTotal are Double, unlike the String QtyTotal, so running totals can
        ''' be added to them directly without parsing.
        ''' </summary>
        Dim iQtyTotal As Double
        Dim iFreeTotal As Double
        Dim RateTotal As String
        Dim NetValAmt As String
        Dim OtherPayments As String
        Dim taxamount As String

        Dim ITotAmount As String
        Dim ASTAmount As String
        Dim ServiceTax As String
        ''' <summary>
        ''' DblServiceTax and DblCess keep numeric Double values alongside the String ServiceTax, so
        ''' calculations and display text can differ if only one of them is updated.
        ''' </summary>
        Dim DblServiceTax As Double
        Dim DblCess As Double
        Dim TotalAmount As String
        Dim TotalAmount2 As String
        Dim RoundOff As String
        Dim PaymentType As String
        Dim Inwords As String
        Dim AuthorisedSignature As String
        Dim SalesMan As String
        Dim RateXQtyTot As String


        Dim OutstandingAmt As String
        Dim OutstandingOnly As String

        Dim TaxDeclaration As String
        Dim footer1 As String
        Dim footer2 As String

        Dim Footer3 As String
        Dim InvConditions As String
        Dim Narration As String
        Dim CardAmount As String
        Dim Savings As String
        Dim CardNotes As String
        Dim CreditAmount As String
        Dim BankTransferAmount As String
        Dim ChequeAmount As String
        Dim WalletsAmount As String
        Dim CouponsAmount As String
        Dim Cash As String
        Dim BalanceAmount As String
        Dim MRPvalue As String


    End Structure
    ''' <summary>
    ''' Pairs a denomination breakdown text with its total, both held as Strings.
    ''' </summary>
    Public Structure StrucDenomination
        Dim DenominationString As String
        Dim TotalAmount As String
    End Structure
    ''' <summary>
    ''' Stores voucher types column by column: each field is its own array. Element i across all the
    ''' arrays describes one voucher type only if every array is sized and filled together. A
    ''' shorter array raises IndexOutOfRangeException when indexed past its end.
    ''' </summary>
    Public Structure tblVchtype
        Dim VchTypeID() As Integer
        Dim VchType() As String
        Dim ShortKey() As String
        Dim EasyKey() As String
        Dim ActiveStatus() As String
        Dim ParentID() As Integer
        ''' <summary>
        ''' Held as a String per element rather than Boolean, so callers compare text instead of
        ''' testing a truth value.
        ''' </summary>
        Dim BlnTouchScreen() As String
    End Structure
    ''' <summary>
    ''' Describes one stock batch with prices for up to three units. The first block has no prefix,
    ''' and the Unit2 and Unit3 blocks repeat MRP, Prate, Crate and Srate1 to Srate5 in the same
    ''' order. All rates are Decimal, which keeps money values free of binary floating-point
    ''' rounding.
    ''' </summary>
    Public Structure StockDetails
        Dim ItemStockID As Long
        Dim BatchUnique As String
        Dim BatchCode As String
        Dim Unit2BatchUnique As String
        Dim Unit3BatchUnique As String
        Dim MRP As Decimal
        Dim Prate As Decimal
        Dim Crate As Decimal
        Dim Srate1 As Decimal

        Dim Srate2 As Decimal
        Dim Srate3 As Decimal
        Dim Srate4 As Decimal
        Dim Srate5 As Decimal

        ''' <summary>
        ''' The Unit2 and Unit3 rate sets mirror the first block field for field, so adding a rate
        ''' kind means adding it in all three blocks to keep them aligned.
        ''' </summary>
        Dim Unit2MRP As Decimal
        Dim Unit2Prate As Decimal
        Dim Unit2Crate As Decimal
        Dim Unit2Srate1 As Decimal
        Dim Unit2Srate2 As Decimal
        Dim Unit2Srate3 As Decimal
        Dim Unit2Srate4 As Decimal
        Dim Unit2Srate5 As Decimal

        Dim Unit3MRP As Decimal
        Dim Unit3Prate As Decimal
        Dim Unit3Crate As Decimal
        Dim Unit3Srate1 As Decimal
        Dim Unit3Srate2 As Decimal
        Dim Unit3Srate3 As Decimal
        Dim Unit3Srate4 As Decimal
        Dim Unit3Srate5 As Decimal

        ''' <summary>
        ''' UnitConvID is Integer while UnitID below is Decimal. Every numeric field here starts at
        ''' 0 in a new instance, so a zero conversion factor left unset would cause division errors
        ''' if used as a divisor.
        ''' </summary>
        Dim UnitConvID As Integer
        Dim UnitConversion As Decimal
        ''' <summary>
        ''' Defaults to Date.MinValue when no expiry has been assigned.
        ''' </summary>
        Dim Expirydate As Date

        Dim ItemID As Long
        Dim UnitID As Decimal
        ''' <summary>
        ''' Unit1Conv, Unit2Conv and Unit3Conv are kept separately from the UnitConversion field
        ''' above, so each must be set on its own.
        ''' </summary>
        Dim Unit1Conv As Decimal
        Dim Unit2Conv As Decimal
        Dim Unit3Conv As Decimal
        Dim Unit1 As Decimal
        Dim Unit2 As Decimal
        Dim Unit3 As Decimal
        Dim BatchID As Integer
        ''' <summary>
        ''' PieceQty, PackQty and CartonQty are Decimal, so fractional quantities are stored without
        ''' rounding to whole units.
        ''' </summary>
        Dim PieceQty As Decimal
        Dim PackQty As Decimal
        Dim CartonQty As Decimal
        ''' <summary>
        ''' Integer group identifier for the stock record, 0 until assigned.
        ''' </summary>
        Dim ItemStockGroupId As Integer
    End Structure

#End Region

End Module
