' Reads one voucher (sales, purchase, stock journal or order, chosen by parent voucher type) from
' its header and item tables into an object graph: header fields, a full ledger, and one line
' object per item carrying its item master, up to three stock objects, category, manufacturer,
' unit, HSN and tax class. The loading constructor then serialises the whole object with Json.NET
' and records success in the attached settings snapshot. PrepareClassMapIDSandCreateMasters maps
' that graph onto local master tables, resolving or inserting tax classes, HSN codes, units,
' manufacturers, categories, item masters, stock rows and finally the ledger, in that order. Each
' step rewrites ids inside transItems or Ledger in place, so later steps read the local ids that
' earlier steps wrote. Every mapping function returns an empty string on success or an error text,
' and the first non-empty text stops the chain.
Imports System.Web
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Public Class clstransactionStockJournal

    Public Property InvId As Decimal

    Public Property InvNo As String

    Public Property AutoNum As Long

    Public Property Prefix As String

    Public Property EInvoiceIRN As String

    Public Property InvDate As Date

    Public Property VchType As String

    Public Property MOP As String

    Public Property TaxModeID As Decimal

    ''' <summary>
    ''' Full ledger record for the party. The loading constructor fills it from its own tblLedger
    ''' query on LedgerID and leaves it Nothing when that query finds no row. getLedgerID reads and
    ''' rewrites its fields, so it needs this object set whenever LedgerID is above 101.
    ''' </summary>
    Public Property Ledger As clsLedger

    Public Property Party As String

    Public Property Discount As Single

    Public Property TaxAmt As Single

    Public Property GrossAmt As Single

    Public Property BillAmt As Single

    Public Property Cancelled As Decimal

    Public Property OtherExpense As Single

    Public Property intransit As Integer

    Public Property SalesManID As Decimal

    Public Property Taxable As Single

    Public Property NonTaxable As Single

    Public Property ItemDiscountTotal As Single

    Public Property RoundOff As Single

    Public Property UserNarration As String

    Public Property SortNumber As Decimal

    Public Property DiscPer As Single

    Public Property VchTypeID As Decimal

    Public Property CCID As Decimal

    Public Property CurrencyID As Decimal

    Public Property PartyAddress As String

    Public Property UserID As Integer

    Public Property AgentID As Decimal

    Public Property CashDiscount As Single

    Public Property DPerTypeManualCalcCustomer As Decimal

    Public Property NetAmount As Single

    Public Property RefNo As String

    Public Property CashPaid As Decimal

    Public Property CardPaid As Decimal

    Public Property blnWaitforAuthorisation As Decimal

    Public Property UserIDAuth As Decimal

    Public Property BillTime As Date

    Public Property StateID As Decimal

    Public Property ImplementingStateCode As String

    Public Property GSTType As String

    Public Property CGSTTotal As Single

    Public Property SGSTTotal As Single

    Public Property IGSTTotal As Single

    Public Property PartyGSTIN As String

    Public Property BillType As String

    Public Property blnHold As Decimal

    Public Property PriceListID As Decimal

    Public Property EffectiveDate As Date

    ''' <summary>
    ''' Held as a String, but getLedgerID compares it with 101 and the loading constructor
    ''' concatenates it unquoted into a WHERE clause. VB converts the text to a number for the
    ''' comparison, so "250" counts as above 101 and "57" does not.
    ''' </summary>
    Public Property LedgerID As String

    Public Property partyCode As String

    Public Property MobileNo As String

    Public Property Email As String

    Public Property TaxType As String

    Public Property QtyTotal As Single

    Public Property DestCCID As Decimal

    Public Property AgentCommMode As String

    Public Property AgentCommAmount As Single

    Public Property AgentLID As Decimal

    Public Property BlnStockInsert As Decimal

    Public Property BlnConverted As Decimal

    Public Property ConvertedParentVchTypeID As Decimal

    Public Property ConvertedVchTypeID As Decimal

    Public Property ConvertedVchNo As String

    Public Property ConvertedVchID As Decimal

    Public Property DeliveryNoteDetails As String

    Public Property OrderDetails As String

    Public Property IntegrityStatus As String

    ''' <summary>
    ''' Always 0 after loading, because the header query selects the literal 0 AS BalQty instead of
    ''' a table column.
    ''' </summary>
    Public Property BalQty As Single

    Public Property CustomerpointsSettled As Single

    Public Property blnCashPaid As Decimal

    Public Property originalsalesinvid As Decimal

    Public Property retuninvid As Decimal

    Public Property returnamount As Single

    Public Property SystemName As String

    Public Property LastUpdateDate As Date

    Public Property LastUpdateTime As Date

    Public Property DeliveryDetails As String

    Public Property DespatchDetails As String

    Public Property TermsOfDelivery As String

    Public Property FloodCessTot As Single

    Public Property ExtraCharges As Single

    Public Property processed As Decimal

    Public Property CessAmountTot As Single

    Public Property QtyCompCessAmount As Single

    Public Property GiftVoucherNo As String

    Public Property GiftVoucherAmount As Single

    Public Property CounterID As Decimal

    ''' <summary>
    ''' One entry per voucher line, in the order the item query returns the rows. The item-side
    ''' mapping functions walk it by index and overwrite ids on the nested item, stock, unit, HSN,
    ''' tax class, manufacturer and category objects in place, so each step sees the ids written by
    ''' the steps before it.
    ''' </summary>
    Public transItems As New List(Of clsStcokJournalItem)

    ''' <summary>
    ''' Settings snapshot built by the loading constructor from DCSApp values and the chosen voucher
    ''' type. It is the same object whose JsonCreatedSuccess flag is set once serialisation
    ''' completes. The parameterless and field-wise constructors leave it Nothing.
    ''' </summary>
    Public Mysettings As clssourcesettings

    ''' <summary>
    ''' Leaves every property at its default, transItems empty and Mysettings Nothing; the caller
    ''' fills in the object itself.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Loads voucher InvID from the tables chosen by ParentVchtypeID. The header query runs first.
    ''' For each header row the ledger is read again from tblLedger, and then the item query adds
    ''' one transItems entry per line. For items with more than one unit, a further tblItemStock
    ''' query decides whether the second and third stock objects are filled. Any exception is caught
    ''' and shown in a message box, so the caller gets whatever was loaded before the failure.
    ''' </summary>
    Public Sub New(InvID As Long, VchtypeID As Long, ParentVchtypeID As Long)
        Try
            Dim vchTable As String = ""
            Dim vchItemTable As String = ""
            Dim ImportVoucherType As String = ""
            ' Maps the parent voucher type to its header table, item table and the import type
            ' name stored in settings.VoucherType. For example 4 picks tblPurchase/tblPurchaseItem
            ' with "PURCHASE", and 1005 picks the stock-journal tables. Any other value leaves all
            ' three strings empty, so both queries below are built without a table name.
            Select Case ParentVchtypeID
                Case 1, 3, 18
                    vchTable = "tblSales"
                    vchItemTable = "tblSalesItem"
                    ImportVoucherType = "SALES"
                Case 2, 4
                    vchTable = "tblPurchase"
                    vchItemTable = "tblPurchaseItem"
                    ImportVoucherType = "PURCHASE"
                Case 5, 6, 16, 17, 1005
                    vchTable = "tblStockJournal"
                    vchItemTable = "tblStockJournalItem"
                    ImportVoucherType = "DELIVERYNOTERECEIPTNOTE"
                Case 14, 15, 90
                    vchTable = "tblOrder"
                    vchItemTable = "tblOrderItem"
                    ImportVoucherType = "ORDER"
            End Select
            ' Two readers are used. Sqlc walks the header rows. SqlItem is reused, first for the
            ' ledger row and then for the item rows of the current header, so the ledger must be
            ' fully read before the item query replaces it.
            Dim Sqlc As New sqlControl
            Dim SqlItem As New sqlControl
            ' Whichever header table was chosen is aliased as tblStockJournal, so one column list
            ' serves all four voucher families, and each of those tables must carry every column
            ' named here. The INNER JOIN to tblLedger means a voucher whose LedgerId has no ledger
            ' row returns no header row, and then nothing at all is loaded. InvID is concatenated
            ' directly into the text.
            Dim sql As String = "SELECT        tblStockJournal.InvId, tblStockJournal.InvNo, tblStockJournal.AutoNum, tblStockJournal.Prefix, tblStockJournal.InvDate, tblStockJournal.VchType, tblStockJournal.MOP, 
                         tblStockJournal.TaxModeID, tblStockJournal.LedgerId, tblStockJournal.Party, tblStockJournal.Discount, tblStockJournal.TaxAmt, tblStockJournal.GrossAmt, tblStockJournal.BillAmt, 
                         tblStockJournal.Cancelled, tblStockJournal.OtherExpense, tblStockJournal.SalesManID, tblStockJournal.Taxable, tblStockJournal.NonTaxable, tblStockJournal.ItemDiscountTotal, 
                         tblStockJournal.RoundOff, tblStockJournal.UserNarration, tblStockJournal.SortNumber, tblStockJournal.DiscPer, tblStockJournal.VchTypeID, tblStockJournal.CCID, tblStockJournal.CurrencyID, 
                         tblStockJournal.PartyAddress, tblStockJournal.UserID, tblStockJournal.AgentID, tblStockJournal.CashDiscount, tblStockJournal.DPerType_ManualCalc_Customer as DPerTypeManualCalcCustomer, tblStockJournal.NetAmount, 
                         tblStockJournal.RefNo, tblStockJournal.CashPaid, tblStockJournal.CardPaid, tblStockJournal.blnWaitforAuthorisation, tblStockJournal.UserIDAuth, tblStockJournal.BillTime, tblStockJournal.StateID, 
                         tblStockJournal.ImplementingStateCode, tblStockJournal.GSTType, tblStockJournal.CGSTTotal, tblStockJournal.SGSTTotal, tblStockJournal.IGSTTotal, tblStockJournal.PartyGSTIN, 
                         tblStockJournal.BillType, tblStockJournal.blnHold, tblStockJournal.PriceListID, tblStockJournal.EffectiveDate, tblStockJournal.partyCode, tblStockJournal.MobileNo, tblStockJournal.Email, 
                         tblStockJournal.TaxType, tblStockJournal.QtyTotal, tblStockJournal.DestCCID, tblStockJournal.AgentCommMode, tblStockJournal.AgentCommAmount, tblStockJournal.AgentLID, 
                         tblStockJournal.BlnStockInsert, tblStockJournal.BlnConverted, tblStockJournal.ConvertedParentVchTypeID, tblStockJournal.ConvertedVchTypeID, tblStockJournal.ConvertedVchNo, 
                         tblStockJournal.ConvertedVchID, tblStockJournal.DeliveryNoteDetails, tblStockJournal.OrderDetails, tblStockJournal.IntegrityStatus, 0 as BalQty, tblStockJournal.CustomerpointsSettled, 
                         tblStockJournal.blnCashPaid, tblStockJournal.originalsalesinvid, tblStockJournal.retuninvid, tblStockJournal.returnamount, tblStockJournal.SystemName, tblStockJournal.LastUpdateDate, 
                         tblStockJournal.LastUpdateTime, tblStockJournal.DeliveryDetails, tblStockJournal.DespatchDetails, tblStockJournal.TermsOfDelivery, tblStockJournal.FloodCessTot, tblStockJournal.ExtraCharges, 
                         tblStockJournal.processed, tblStockJournal.CessAmountTot, tblStockJournal.QtyCompCessAmount, tblStockJournal.GiftVoucherNo, tblStockJournal.GiftVoucherAmount, tblStockJournal.CounterID, 
                         tblLedger.LID, tblLedger.LName, tblLedger.LAliasName, tblLedger.GroupName, tblLedger.Type, tblLedger.OpBalance, tblLedger.AppearIn, tblLedger.Address, tblLedger.CreditDays, 
                         tblLedger.Phone, tblLedger.Fax, tblLedger.AccountGroupID, tblLedger.RouteID, tblLedger.Area, tblLedger.Notes, tblLedger.TargetAmt, tblLedger.SMSSchID, tblLedger.InterestPer, 
                         tblLedger.DummyLName, tblLedger.BlnBank, tblLedger.AreaID, tblLedger.PLID, tblLedger.ActiveStatus, tblLedger.EmailAddress, tblLedger.EntryDate, tblLedger.blnBillWise, 
                         tblLedger.CustomerCardID, tblLedger.TDSPer, tblLedger.DOB, tblLedger.CCIDS, tblLedger.CurrentBalance, tblLedger.LedgerName, tblLedger.LedgerCode, tblLedger.BlnWallet, 
                         tblLedger.blnCoupon, tblLedger.TransComn, tblLedger.BlnSmsWelcome, tblLedger.DLNO, tblLedger.TDS, tblLedger.LedgerNameUnicode, tblLedger.LedgerAliasNameUnicode, 
                         tblLedger.ContactPerson, tblLedger.TaxParameter, tblLedger.TaxParameterType, tblLedger.HSNCODE, tblLedger.CGSTTaxPer, tblLedger.SGSTTaxPer, tblLedger.IGSTTaxPer, tblLedger.HSNID, 
                         tblLedger.BankAccountNo, tblLedger.BankIFSCCode, tblLedger.BankNote, tblLedger.WhatsAppNo
FROM      " & vchTable & "  as     tblStockJournal INNER JOIN
                         tblLedger ON tblStockJournal.LedgerId = tblLedger.LID where tblStockJournal.invID=" & InvID

            Sqlc.Open(sql)
            ' Captures the application-wide flags (area, cost centre, price list, expiry, unit,
            ' batch code, tax mode, financial year, company code and name) at load time, together
            ' with the voucher type chosen above. JsonCreatedSuccess starts False and IMPORTSTATUS
            ' starts as the waiting marker. Only the end of the try block sets the success flag.
            Dim settings As clsSourceSettings = New clsSourceSettings
            settings.Blnarea = DCSApp.Blnarea
            settings.VersionNumber = DCSApp.VersionNumber
            settings.Blnarea = DCSApp.Blnarea
            settings.BlnCostCentre = DCSApp.BlnCostCentre
            settings.BlnPriceList = DCSApp.BlnPriceList
            settings.BlnExpiry = DCSApp.BlnExpiry
            settings.IntTaxmodeNONEVATGST = DCSApp.IntTaxmodeNONEVATGST
            settings.blnunit = DCSApp.blnunit
            settings.FyStartDate = DCSApp.FyStartDate
            settings.FyEndDate = DCSApp.FyEndDate
            settings.JsonCreatedSuccess = False
            settings.IMPORTSTATUS = "//WAITING//"
            settings.blnBatchCode = DCSApp.blnBatchCode
            settings.VoucherType = ImportVoucherType
            settings.CompanyCode = DCSApp.CompanyCode
            settings.CompanyName = DCSApp.CompanyName
            ' Attached before the header loop, so the snapshot is present on the object even when
            ' loading fails partway through.
            Mysettings = settings
            ' Normally runs once, because the query filters on a single invoice id. Each pass
            ' overwrites the header properties and appends that row's lines to transItems.
            While Not Sqlc.eof


                'Header Row 
                Me.InvId = Sqlc("InvID")
                Me.InvId = Sqlc("InvId")
                InvNo = Sqlc("InvNo")
                AutoNum = Sqlc("AutoNum")
                Prefix = Sqlc("Prefix")
                InvDate = Sqlc("InvDate")
                VchType = Sqlc("VchType")
                MOP = Sqlc("MOP")
                TaxModeID = Sqlc("TaxModeID")
                Party = Sqlc("Party")
                ' Numeric columns go through Val, which reads the leading number from the value's
                ' text. "12.50" becomes 12.5, and an empty value becomes 0. Text and date columns
                ' such as Party, InvDate or BillTime are assigned directly, without that
                ' conversion.
                Discount = Val(Sqlc("Discount"))
                TaxAmt = Val(Sqlc("TaxAmt"))
                GrossAmt = Val(Sqlc("GrossAmt"))
                BillAmt = Val(Sqlc("BillAmt"))
                Cancelled = Val(Sqlc("Cancelled"))
                OtherExpense = Val(Sqlc("OtherExpense"))
                SalesManID = Val(Sqlc("SalesManID"))
                Taxable = Val(Sqlc("Taxable"))
                NonTaxable = Val(Sqlc("NonTaxable"))
                ItemDiscountTotal = Val(Sqlc("ItemDiscountTotal"))
                RoundOff = Val(Sqlc("RoundOff"))
                UserNarration = Sqlc("UserNarration")
                SortNumber = Val(Sqlc("SortNumber"))
                DiscPer = Val(Sqlc("DiscPer"))
                Me.VchTypeID = Val(Sqlc("VchTypeID"))
                CCID = Val(Sqlc("CCID"))
                PartyAddress = Sqlc("PartyAddress")
                UserID = Val(Sqlc("UserID"))
                AgentID = Val(Sqlc("AgentID"))
                CashDiscount = Val(Sqlc("CashDiscount"))
                DPerTypeManualCalcCustomer = Val(Sqlc("DPerTypeManualCalcCustomer"))
                NetAmount = Val(Sqlc("NetAmount"))
                RefNo = Sqlc("RefNo")
                CashPaid = Val(Sqlc("CashPaid"))
                CardPaid = Val(Sqlc("CardPaid"))
                blnWaitforAuthorisation = Val(Sqlc("blnWaitforAuthorisation"))
                UserIDAuth = Val(Sqlc("UserIDAuth"))
                BillTime = Sqlc("BillTime")
                StateID = Val(Sqlc("StateID"))
                ImplementingStateCode = Val(Sqlc("ImplementingStateCode"))
                GSTType = Sqlc("GSTType")
                CGSTTotal = Val(Sqlc("CGSTTotal"))
                SGSTTotal = Val(Sqlc("SGSTTotal"))
                IGSTTotal = Val(Sqlc("IGSTTotal"))
                PartyGSTIN = Sqlc("PartyGSTIN")
                BillType = Sqlc("BillType")
                blnHold = Sqlc("blnHold")
                PriceListID = Val(Sqlc("PriceListID"))
                EffectiveDate = Sqlc("EffectiveDate")
                partyCode = Sqlc("partyCode")
                ' LedgerID is read here because the ledger query just below puts it unquoted into
                ' its WHERE clause.
                LedgerID = Sqlc("LedgerID")
                MobileNo = Sqlc("MobileNo")
                Email = Sqlc("Email")
                TaxType = Sqlc("TaxType")
                QtyTotal = Val(Sqlc("QtyTotal"))
                DestCCID = Val(Sqlc("DestCCID"))
                AgentCommMode = Sqlc("AgentCommMode")
                AgentCommAmount = Sqlc("AgentCommAmount")
                AgentLID = Val(Sqlc("AgentLID"))
                BlnStockInsert = Val(Sqlc("BlnStockInsert"))
                BlnConverted = Val(Sqlc("BlnConverted"))
                ConvertedParentVchTypeID = Val(Sqlc("ConvertedParentVchTypeID"))
                ConvertedVchTypeID = Val(Sqlc("ConvertedVchTypeID"))
                ConvertedVchNo = Sqlc("ConvertedVchNo")
                ConvertedVchID = Val(Sqlc("ConvertedVchID"))
                DeliveryNoteDetails = Sqlc("DeliveryNoteDetails")
                OrderDetails = Sqlc("OrderDetails")
                IntegrityStatus = Val(Sqlc("IntegrityStatus"))
                BalQty = Val(Sqlc("BalQty"))
                CustomerpointsSettled = Val(Sqlc("CustomerpointsSettled"))
                blnCashPaid = Val(Sqlc("blnCashPaid"))
                originalsalesinvid = Val(Sqlc("originalsalesinvid"))
                retuninvid = Val(Sqlc("retuninvid"))
                returnamount = Val(Sqlc("returnamount"))
                SystemName = Sqlc("SystemName")
                LastUpdateDate = Sqlc("LastUpdateDate")
                LastUpdateTime = Sqlc("LastUpdateTime")
                DeliveryDetails = Sqlc("DeliveryDetails")
                DespatchDetails = Sqlc("DespatchDetails")
                TermsOfDelivery = Sqlc("TermsOfDelivery")
                FloodCessTot = Val(Sqlc("FloodCessTot"))
                ExtraCharges = Val(Sqlc("ExtraCharges"))
                processed = Val(Sqlc("processed"))
                CessAmountTot = Val(Sqlc("CessAmountTot"))
                QtyCompCessAmount = Val(Sqlc("QtyCompCessAmount"))
                GiftVoucherNo = Sqlc("GiftVoucherNo")
                GiftVoucherAmount = Val(Sqlc("GiftVoucherAmount"))
                CounterID = Val(Sqlc("CounterID"))
                ' The ledger is read again in full from tblLedger by the header's LedgerID,
                ' instead of from the ledger columns already joined into the header query. If no
                ' row comes back, Ledger stays unset.
                SqlItem.Open("select * from tblledger where lid=" & LedgerID)
                If Not SqlItem.eof Then
                    Ledger = New clsLedger

                    ' Text columns get & "" appended, so a null column becomes an empty string.
                    ' Numeric ones written as Val(x & "") become 0 in that case. For example, a
                    ' null CGSTTaxPer ends up as 0 and a null DLNO as an empty string.
                    With Ledger
                        .AccountGroupID = Val(SqlItem.Item("AccountGroupID"))
                        .ActiveStatus = Val(SqlItem.Item("ActiveStatus"))
                        .Address = SqlItem.Item("Address") & ""
                        .AppearIn = SqlItem.Item("AppearIn") & ""
                        .Area = SqlItem.Item("Area") & ""
                        .AreaID = Val(SqlItem.Item("AreaID"))
                        .BankAccountNo = Val(SqlItem.Item("BankAccountNo") & "")
                        .BankIFSCCode = SqlItem.Item("BankIFSCCode") & ""
                        .BankNote = SqlItem.Item("BankNote") & ""
                        .BlnBank = Val(SqlItem.Item("BlnBank") & "")
                        .blnBillWise = Val(SqlItem.Item("blnBillWise") & "")
                        .blnCoupon = Val(SqlItem.Item("blnCoupon") & "")
                        .BlnSmsWelcome = Val(SqlItem.Item("BlnSmsWelcome") & "")
                        .BlnWallet = Val(SqlItem.Item("BlnWallet") & "")
                        .CCIDS = SqlItem.Item("CCIDS") & ""
                        .CGSTTaxPer = Val(SqlItem.Item("CGSTTaxPer") & "")
                        .ContactPerson = SqlItem.Item("ContactPerson") & ""
                        .CreditDays = SqlItem.Item("CreditDays") & ""
                        .CurrencyID = Val(SqlItem.Item("CurrencyID"))
                        .CurrentBalance = Val(SqlItem.Item("CurrentBalance"))
                        .CustomerCardID = Val(SqlItem.Item("CustomerCardID") & "")
                        .DiscPer = Val(SqlItem.Item("DiscPer") & "")
                        .DLNO = SqlItem.Item("DLNO") & ""
                        ' A date column is copied only when IsDate accepts its text; otherwise DOB
                        ' is set to 01-Jan-1900. getLedgerID later writes DOB back as dd-MMM-yyyy
                        ' text when it inserts a new ledger.
                        If IsDate(SqlItem.Item("DOB") & "") Then
                            .DOB = SqlItem.Item("DOB") & ""
                        Else
                            .DOB = "01-Jan-1900"
                        End If


                        .DummyLName = SqlItem.Item("DummyLName") & ""
                        .Email = SqlItem.Item("Email") & ""
                        .EmailAddress = SqlItem.Item("EmailAddress") & ""
                        ' EntryDate and LastUpdateDate fall back to DCSApp.AppDate instead, and
                        ' LastUpdateTime below falls back to the current TimeOfDay, so unparsable
                        ' date text is never assigned to these members.
                        If IsDate(SqlItem.Item("EntryDate") & "") Then
                            .EntryDate = SqlItem.Item("EntryDate") & ""
                        Else
                            .EntryDate = DCSApp.AppDate
                        End If
                        .Fax = SqlItem.Item("Fax") & ""
                        .GroupName = SqlItem.Item("GroupName") & ""
                        .HSNCODE = SqlItem.Item("HSNCODE") & ""
                        .HSNID = Val(SqlItem.Item("HSNID") & "")
                        .IGSTTaxPer = Val(SqlItem.Item("IGSTTaxPer") & "")
                        .InterestPer = Val(SqlItem.Item("InterestPer"))
                        .LAliasName = SqlItem.Item("LAliasName") & ""
                        If IsDate(SqlItem.Item("LastUpdateDate") & "") Then
                            .LastUpdateDate = SqlItem.Item("LastUpdateDate") & ""
                        Else
                            .LastUpdateDate = DCSApp.AppDate
                        End If
                        If IsDate(SqlItem.Item("LastUpdateTime") & "") Then
                            .LastUpdateTime = SqlItem.Item("LastUpdateTime") & ""
                        Else
                            .LastUpdateTime = TimeOfDay
                        End If

                        .LedgerAliasNameUnicode = SqlItem.Item("LedgerAliasNameUnicode") & ""
                        .LedgerNameUnicode = SqlItem.Item("LedgerNameUnicode") & ""
                        .LID = Val(SqlItem.Item("LID") & "")
                        .LName = SqlItem.Item("Lname") & ""
                        .MobileNo = SqlItem.Item("MobileNo") & ""
                        .Notes = SqlItem.Item("Notes") & ""
                        .OpBalance = Val(SqlItem.Item("OpBalance") & "")
                        .Phone = SqlItem.Item("Phone") & ""
                        .PLID = Val(SqlItem.Item("PLID") & "")
                        .RouteID = Val(SqlItem.Item("RouteID"))
                        .SGSTTaxPer = Val(SqlItem.Item("SGSTTaxPer") & "")
                        .SMSSchID = Val(SqlItem.Item("SMSSchID"))
                        .StateID = Val(SqlItem.Item("StateID"))
                        .SystemName = SqlItem.Item("SystemName") & ""
                        .TargetAmt = Val(SqlItem.Item("TargetAmt") & "")
                        .TaxParameter = SqlItem.Item("TaxParameter") & ""
                        .TaxParameterType = SqlItem.Item("TaxParameterType") & ""
                        .TDS = Val(SqlItem.Item("TDS") & "")
                        .TDSPer = Val(SqlItem.Item("TDSPer"))
                        .TransComn = Val(SqlItem.Item("TransComn"))
                        .Type = SqlItem.Item("Type") & ""
                        .UserID = Val(SqlItem.Item("UserID") & "")
                        .WhatsAppNo = Val(SqlItem.Item("WhatsAppNo") & "")
                    End With
                End If

                ' The chosen item table is aliased as tblStockJournalItem and joined to item
                ' master, category, stock, manufacturer, HSN, tax class and unit. All the joins
                ' are INNER, so a line with any of these rows missing does not appear. The stock
                ' join matches both ItemID and BatchUnique, which pairs each line with the stock
                ' row of its own batch. Stock and tax-class columns carry prefixed aliases so they
                ' do not clash with the line's own MRP, rate and tax columns.
                SqlItem.Open("SELECT     tblStockJournalItem.InvID, tblStockJournalItem.ItemId, tblStockJournalItem.Qty, tblStockJournalItem.Rate, tblStockJournalItem.UnitId, tblStockJournalItem.TaxPer, tblStockJournalItem.TaxAmount, 
                         tblStockJournalItem.Discount, tblStockJournalItem.MRP, tblStockJournalItem.SlNo, tblStockJournalItem.Prate, tblStockJournalItem.Free, tblStockJournalItem.SerialNos, 
                         tblStockJournalItem.ItemDiscount, tblStockJournalItem.BatchCode, tblStockJournalItem.iCessOnTax, tblStockJournalItem.blnCessOnTax, tblStockJournalItem.Expiry, 
                         tblStockJournalItem.ItemDiscountPer, tblStockJournalItem.RateInclusive, tblStockJournalItem.ITaxableAmount, tblStockJournalItem.INetAmount, tblStockJournalItem.CGSTTaxPer, 
                         tblStockJournalItem.CGSTTaxAmt, tblStockJournalItem.SGSTTaxPer, tblStockJournalItem.SGSTTaxAmt, tblStockJournalItem.IGSTTaxPer, tblStockJournalItem.IGSTTaxAmt, 
                         tblStockJournalItem.iRateDiscPer, tblStockJournalItem.iRateDiscount, tblStockJournalItem.BatchUnique, tblStockJournalItem.blnQtyIN, tblStockJournalItem.CRate,tblStockJournalItem.CRateTaxInclusive , tblStockJournalItem.Unit, 
                         tblStockJournalItem.ItemStockID, tblStockJournalItem.IcessPercent, tblStockJournalItem.IcessAmt, tblStockJournalItem.IQtyCompCessPer, tblStockJournalItem.IQtyCompCessAmt, 
                         tblStockJournalItem.StockMRP, tblStockJournalItem.BaseCRate,tblStockJournalItem.BaseCrateTaxInclusive, tblStockJournalItem.InonTaxableAmount, tblStockJournalItem.IAgentCommPercent, tblStockJournalItem.BlnDelete, tblStockJournalItem.Id, 
                         tblStockJournalItem.StrOfferDetails, tblStockJournalItem.BlnOfferItem, tblStockJournalItem.BalQty,  tblStockJournalItem.GrossAmount, 
                         tblStockJournalItem.iFloodCessPer, tblStockJournalItem.iFloodCessAmt, tblStockJournalItem.DiscMode, tblStockJournalItem.Srate1Per, tblStockJournalItem.Srate2Per, tblStockJournalItem.Srate3Per, 
                         tblStockJournalItem.Srate4Per, tblStockJournalItem.Srate5Per, tblStockJournalItem.Srate1, tblStockJournalItem.Srate2, tblStockJournalItem.Srate3, tblStockJournalItem.Srate4, 
                         tblStockJournalItem.Srate5, tblStockJournalItem.Costrate, tblStockJournalItem.CostValue, tblStockJournalItem.Profit, tblStockJournalItem.ProfitPer, tblItemMaster.ItemID AS Expr1, 
                         tblItemMaster.ItemCode, tblItemMaster.ItemName, tblItemMaster.CategoryID, tblItemMaster.Description, tblItemMaster.ROL, tblItemMaster.Rack, tblItemMaster.Manufacturer, 
                         tblItemMaster.ActiveStatus, tblItemMaster.IntLocal, tblItemMaster.ProductType, tblItemMaster.ProductTypeID, tblItemMaster.LedgerID, tblItemMaster.Notes, tblItemMaster.agentCommPer, 
                         tblItemMaster.BlnExpiry, tblItemMaster.Coolie, tblItemMaster.FinishedGoodID, tblItemMaster.MinRate, tblItemMaster.MaxRate, tblItemMaster.PLUNo, tblItemMaster.HSNID, 
                         tblItemMaster.iCatDiscPer, tblItemMaster.IPGDiscPer, tblItemMaster.ImanDiscPer, tblItemMaster.ItemNameUniCode, tblItemMaster.Minqty, tblItemMaster.MNFID, tblItemMaster.PGID, 
                         tblItemMaster.ItemCodeUniCode, tblItemMaster.UPC, tblItemMaster.BatchMode, tblItemMaster.BlnExpiry, tblItemMaster.MaxQty, tblItemMaster.IntNoOrWeight, tblCategories.Category, 
                         tblCategories.Remarks, tblCategories.ParentID, tblCategories.HID, tblCategories.CatDiscPer, tblCategories.onlineCategoryID, tblItemStock.ItemStockID AS tblItemStockItemstockID, 
                         tblItemStock.BatchUnique AS tblItemStockbatchUnique, tblItemStock.BatchCode AS tblItemStockbatchCode, tblItemStock.MRP AS tblItemStockMRP, tblItemStock.Prate AS tblItemStockPrate, 
                         tblItemStock.Crate AS tblItemStockCrate,tblItemStock.CRateTaxInclusive as tblItemStockCRateTaxInclusive , tblItemStock.Srate1 AS tblItemStockSrate1, tblItemStock.Srate2 AS tblItemStockSrate2, tblItemStock.Srate3 AS tblItemStockSrate3, 
                         tblItemStock.Srate4 AS tblItemStockSrate4, tblItemStock.Srate5 AS tblItemStockSrate5, tblItemStock.Srate1Per AS tblItemStocksrate1per, tblItemStock.Srate2Per AS tblItemStocksrate2per, 
                         tblItemStock.Srate3Per AS tblItemStocksrate3per, tblItemStock.Srate4Per AS tblItemStocksrate4per, tblItemStock.Srate5Per AS tblItemStocksrate5per, tblItemStock.Expirydate AS tblItemStockExpiryDate, 
                         tblItemStock.MRPPER AS tblItemStockMRPPER, tblItemStock.BatchID as tblitemstockbatchID, tblItemStock.DiscMode AS temStockDiscMode, tblItemStock.UnitConvID as tblitemstockUnitConvID, 
                         tblItemStock.UnitConversion as tblitemstockUnitConversion, tblItemStock.Unit1Conv, tblItemStock.Unit2Conv, tblItemStock.Unit3Conv, tblItemStock.Unit2BatchUnique, tblItemStock.Unit3BatchUnique, 
                         tblItemStock.Unit3, tblItemStock.Unit2, tblItemStock.Unit1, tblItemStock.ItemStockGroupId, tblManufacturer.MnfName, tblManufacturer.DiscPer, tblManufacturer.onlineMnfID, 
                         tblHSNCode.HSNCODE, tblHSNCode.HSNDECRIPTION, tblHSNCode.TaxClassID, tblHSNCode.StockOrService, tblHSNCode.TaxClassID1, tblHSNCode.TaxClassID2, tblHSNCode.TaxClassID3, 
                         tblHSNCode.TaxClassID4, tblHSNCode.ValueStartSB1, tblHSNCode.ValueStartSB2, tblHSNCode.ValueStartSB3, tblHSNCode.ValueStartSB4, tblHSNCode.ValueEndSB1, tblHSNCode.ValueEndSB2, 
                         tblHSNCode.ValueEndSB3, tblHSNCode.ValueEndSB4, tblHSNCode.blnSlabSystem, tblHSNCode.slabtaxString, tblHSNCode.HSNCODEUnique, tblHSNCode.NoofTaxClass, tblTaxClass.TaxName, 
                         tblTaxClass.RateInclusive AS tblTaxClassrateinclusive, tblTaxClass.RateInclusivePurchase as tblTaxClassRateInclusivePurchase, tblTaxClass.blnCessOnTax AS tblTaxClassblnCessonTax, tblTaxClass.ActiveStatus AS tblTaxClassactivestatus, 
                         tblTaxClass.CompCessQty as tblTaxClassCompCessQty, tblTaxClass.CGSTTaxPer AS tblTaxClassCGSTTaxPer, tblTaxClass.SGSTTaxPer AS tblTaxClassSGSTTaxPer, tblTaxClass.IGSTTaxPer AS tblTaxClassigsttaxper, 
                         tblTaxClass.CessPer as tblTaxClassCessPer, tblTaxClass.VAT as tblTaxClassvat, tblTaxClass.FloodCessPer as tblTaxClassFloodCessPer, tblTaxClass.ExciseDutyPer as tblTaxClassExciseDutyPer, tblUnit.UnitName, tblUnit.DefaultUnitName, tblUnit.DefaultUnitConv, 
                         tblUnit.AlterUnitName, tblUnit.AlterUnitConv, tblUnit.Alter2UnitName, tblUnit.Alter2UnitConv, tblUnit.NoOfUnit
                    FROM       " & vchItemTable & "  as   tblStockJournalItem INNER JOIN
                         tblItemMaster ON tblStockJournalItem.ItemId = tblItemMaster.ItemID INNER JOIN
                         tblCategories ON tblItemMaster.CategoryID = tblCategories.CategoryID INNER JOIN
                         tblItemStock ON tblItemMaster.ItemID = tblItemStock.ItemID AND tblStockJournalItem.BatchUnique = dbo.tblItemStock.BatchUnique INNER JOIN
                         tblManufacturer ON tblItemMaster.MNFID = tblManufacturer.MnfID INNER JOIN
                         tblHSNCode ON tblItemMaster.HSNID = tblHSNCode.HSNID INNER JOIN
                         tblTaxClass ON tblHSNCode.TaxClassID = tblTaxClass.TaxClassID INNER JOIN
                         tblUnit ON tblItemMaster.UNITID = tblUnit.UnitID where INvID=" & Val(Sqlc("InvID")))
                ' Builds one clsStcokJournalItem per row in this order: item master, stock
                ' objects, category, manufacturer, unit, HSN with tax class, and finally the
                ' line's own quantities, rates and tax amounts.
                While Not SqlItem.eof
                    Dim _Trans As New clsStcokJournalItem

                    Dim SalesItem As New clsItemMaster

                    _Trans = New clsStcokJournalItem()


                    With SalesItem


                        ' The item query selects no MRP or Qty from tblItemMaster, so the
                        ' unprefixed MRP and Qty read here are the line's values. ItemID matches
                        ' the line's ItemId because of the join.
                        .ItemID = Val(SqlItem("ItemID"))
                        .ItemCode = SqlItem("ItemCode")
                        .ItemName = SqlItem("ItemName")
                        .Description = SqlItem("Description")
                        .MRP = Val(SqlItem("MRP"))
                        .ROL = Val(SqlItem("ROL"))
                        .Rack = SqlItem("Rack")
                        .ActiveStatus = SqlItem("ActiveStatus")
                        .IntLocal = Val(SqlItem("IntLocal"))
                        .ProductType = SqlItem("ProductType")
                        .ProductTypeID = Val(SqlItem("ProductTypeID"))
                        .LedgerID = Val(SqlItem("LedgerID"))
                        .Notes = SqlItem("Notes")
                        .agentCommPer = Val(SqlItem("agentCommPer"))
                        .BlnExpiry = Val(SqlItem("BlnExpiry"))
                        .Coolie = Val(SqlItem("Coolie"))
                        .FinishedGoodID = Val(SqlItem("FinishedGoodID"))
                        .MinRate = Val(SqlItem("MinRate"))
                        .MaxRate = Val(SqlItem("MaxRate"))
                        .PLUNo = SqlItem("PLUNo")
                        .HSNID = Val(SqlItem("HSNID"))
                        .iCatDiscPer = Val(SqlItem("iCatDiscPer"))
                        .IPGDiscPer = Val(SqlItem("IPGDiscPer"))
                        .ImanDiscPer = Val(SqlItem("ImanDiscPer"))
                        .ItemNameUniCode = SqlItem("ItemNameUniCode")
                        .Minqty = Val(SqlItem("Minqty"))
                        .MNFID = Val(SqlItem("MNFID"))
                        .PGID = Val(SqlItem("PGID"))
                        .ItemCodeUniCode = SqlItem("ItemCodeUniCode")
                        .UPC = SqlItem("UPC")
                        ' BatchMode and BlnExpiry matter later. getitemmasterID compares them with
                        ' an existing local item and aborts the import on a mismatch, and
                        ' BatchMode also chooses how the stock rows are inserted.
                        .BatchMode = SqlItem("BatchMode")
                        .BlnExpiry = Val(SqlItem("BlnExpiry"))
                        .Qty = Val(SqlItem("Qty"))
                        .MaxQty = Val(SqlItem("MaxQty"))
                        .IntNoOrWeight = Val(SqlItem("IntNoOrWeight"))

                    End With

                    _Trans.Item = SalesItem
                    ' All three stock objects are always created, so ItemStock2 and ItemStock3 are
                    ' never Nothing, even for single-unit items. getitemmasterID inserts the extra
                    ' two only when their BatchUnique is set and non-empty.
                    Dim ItemStock1 As clsItemStock = New clsItemStock()
                    ItemStock1 = New clsItemStock()
                    Dim ItemStock2 As clsItemStock = New clsItemStock()
                    ItemStock2 = New clsItemStock()
                    Dim ItemStock3 As clsItemStock = New clsItemStock()
                    ItemStock3 = New clsItemStock()

                    With ItemStock1

                        ' ItemStock1 describes the line's own batch, read through the prefixed
                        ' tblItemStock aliases. The unprefixed DiscMode is the line's column,
                        ' because the stock table's DiscMode is selected under a different alias.
                        .ItemStockID = Val(SqlItem("itemstockID"))
                        .BatchUnique = SqlItem("tblitemstockBatchUnique")
                        .BatchCode = SqlItem("tblitemstockBatchCode")
                        .MRP = Val(SqlItem("tblitemstockMRP"))
                        .Prate = Val(SqlItem("tblitemstockPrate"))
                        .Crate = Val(SqlItem("tblitemstockCrate"))
                        .CRateTaxInclusive = Val(SqlItem("tblitemstockCRateTaxInclusive"))
                        .Srate1 = Val(SqlItem("tblitemstockSrate1"))
                        .Srate2 = Val(SqlItem("tblitemstockSrate2"))
                        .Srate3 = Val(SqlItem("tblitemstockSrate3"))
                        .Srate4 = Val(SqlItem("tblitemstockSrate4"))
                        .Srate5 = Val(SqlItem("tblitemstockSrate5"))
                        .Srate1Per = Val(SqlItem("tblitemstockSrate1Per"))
                        .Srate2Per = Val(SqlItem("tblitemstockSrate2Per"))
                        .Srate3Per = Val(SqlItem("tblitemstockSrate3Per"))
                        .Srate4Per = Val(SqlItem("tblitemstockSrate4Per"))
                        .Srate5Per = Val(SqlItem("tblitemstockSrate5Per"))
                        .DiscMode = Val(SqlItem("DiscMode"))
                        .UnitConvID = Val(SqlItem("tblitemstockUnitConvID"))
                        .UnitConversion = Val(SqlItem("tblitemstockUnitConversion"))
                        .Expirydate = SqlItem("tblitemstockExpirydate")
                        .ItemID = Val(SqlItem("ItemID"))
                        .UnitID = Val(SqlItem("UnitID"))
                        .Unit1Conv = Val(SqlItem("Unit1Conv"))
                        .Unit2Conv = Val(SqlItem("Unit2Conv"))
                        .Unit3Conv = Val(SqlItem("Unit3Conv"))
                        .Unit2BatchUnique = SqlItem("Unit2BatchUnique")
                        .Unit3BatchUnique = SqlItem("Unit3BatchUnique")
                        .Unit3 = SqlItem("Unit3")
                        .Unit2 = SqlItem("Unit2")
                        .Unit1 = SqlItem("Unit1")
                        .ItemStockGroupId = Val(SqlItem("ItemStockGroupId"))
                        .MRPPER = Val(SqlItem("tblItemStockMRPPER"))
                        .BatchID = Val(SqlItem("tblItemStockbatchID"))
                    End With

                    ' When the item's unit defines more than one unit, this looks up the other
                    ' stock rows of the same ItemStockGroupId that have a different UnitID. At
                    ' most two are used: a first row enables ItemStock2, a second enables
                    ' ItemStock3, and any further rows are ignored. For example, a three-unit item
                    ' whose group holds rows for units 1, 2 and 3, with the line on unit 1, fills
                    ' both extra objects.
                    If Val(SqlItem("NoOfUnit")) > 1 Then
                        Dim SqlCStock As sqlControl = New sqlControl()


                        SqlCStock.Open("SELECT ItemStockID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,DiscMode,UnitConvID,UnitConversion,Expirydate,SerialNo1,SerialNo2,SerialNo3,ItemID,Qty,ActiveStatus,UnitID,Unit1Conv,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,PieceQty,PackQty,CartonQty,Unit3,Unit2,Unit1,ItemStockGroupId,MRPPER,BatchID,LastSupplierID,lastInvDate,lastInvNo  FROM  tblItemStock  WHERE  ItemStockGroupId = " & Val(SqlItem("ItemStockGroupId")) & " AND UNITID <> " & Val(SqlItem("UnitID")))
                        If Not SqlCStock.eof Then


                            With ItemStock2

                                .ItemStockID = Val(SqlItem("itemstockID"))
                                .BatchUnique = SqlItem("tblitemstockBatchUnique")
                                .BatchCode = SqlItem("tblitemstockBatchCode")
                                .MRP = Val(SqlItem("tblitemstockMRP"))
                                .Prate = Val(SqlItem("tblitemstockPrate"))
                                .Crate = Val(SqlItem("tblitemstockCrate"))
                                .CRateTaxInclusive = Val(SqlItem("tblitemstockCRateTaxInclusive"))
                                .Srate1 = Val(SqlItem("tblitemstockSrate1"))
                                .Srate2 = Val(SqlItem("tblitemstockSrate2"))
                                .Srate3 = Val(SqlItem("tblitemstockSrate3"))
                                .Srate4 = Val(SqlItem("tblitemstockSrate4"))
                                .Srate5 = Val(SqlItem("tblitemstockSrate5"))
                                .Srate1Per = Val(SqlItem("tblitemstockSrate1Per"))
                                .Srate2Per = Val(SqlItem("tblitemstockSrate2Per"))
                                .Srate3Per = Val(SqlItem("tblitemstockSrate3Per"))
                                .Srate4Per = Val(SqlItem("tblitemstockSrate4Per"))
                                .Srate5Per = Val(SqlItem("tblitemstockSrate5Per"))
                                .DiscMode = Val(SqlItem("DiscMode"))
                                .UnitConvID = Val(SqlItem("tblitemstockUnitConvID"))
                                .UnitConversion = Val(SqlItem("tblitemstockUnitConversion"))
                                .Expirydate = SqlItem("tblitemstockExpirydate")
                                .ItemID = Val(SqlItem("ItemID"))
                                .UnitID = Val(SqlItem("UnitID"))
                                .Unit1Conv = Val(SqlItem("Unit1Conv"))
                                .Unit2Conv = Val(SqlItem("Unit2Conv"))
                                .Unit3Conv = Val(SqlItem("Unit3Conv"))
                                .Unit2BatchUnique = SqlItem("Unit2BatchUnique")
                                .Unit3BatchUnique = SqlItem("Unit3BatchUnique")
                                .Unit3 = SqlItem("Unit3")
                                .Unit2 = SqlItem("Unit2")
                                .Unit1 = SqlItem("Unit1")
                                .ItemStockGroupId = Val(SqlItem("ItemStockGroupId"))
                                .MRPPER = Val(SqlItem("tblItemStockMRPPER"))
                                .BatchID = Val(SqlItem("tblItemStockbatchID"))

                            End With

                            ' Advances the group lookup so that the check below fills ItemStock3
                            ' only when a second row exists.
                            SqlCStock.MoveNext()
                        End If

                        If Not SqlCStock.eof Then


                            With ItemStock3

                                .ItemStockID = Val(SqlItem("itemstockID"))
                                .BatchUnique = SqlItem("tblitemstockBatchUnique")
                                .BatchCode = SqlItem("tblitemstockBatchCode")
                                .MRP = Val(SqlItem("tblitemstockMRP"))
                                .Prate = Val(SqlItem("tblitemstockPrate"))
                                .Crate = Val(SqlItem("tblitemstockCrate"))
                                .CRateTaxInclusive = Val(SqlItem("tblitemstockCRateTaxInclusive"))
                                .Srate1 = Val(SqlItem("tblitemstockSrate1"))
                                .Srate2 = Val(SqlItem("tblitemstockSrate2"))
                                .Srate3 = Val(SqlItem("tblitemstockSrate3"))
                                .Srate4 = Val(SqlItem("tblitemstockSrate4"))
                                .Srate5 = Val(SqlItem("tblitemstockSrate5"))
                                .Srate1Per = Val(SqlItem("tblitemstockSrate1Per"))
                                .Srate2Per = Val(SqlItem("tblitemstockSrate2Per"))
                                .Srate3Per = Val(SqlItem("tblitemstockSrate3Per"))
                                .Srate4Per = Val(SqlItem("tblitemstockSrate4Per"))
                                .Srate5Per = Val(SqlItem("tblitemstockSrate5Per"))
                                .DiscMode = Val(SqlItem("DiscMode"))
                                .UnitConvID = Val(SqlItem("tblitemstockUnitConvID"))
                                .UnitConversion = Val(SqlItem("tblitemstockUnitConversion"))
                                .Expirydate = SqlItem("tblitemstockExpirydate")
                                .ItemID = Val(SqlItem("ItemID"))
                                .UnitID = Val(SqlItem("UnitID"))
                                .Unit1Conv = Val(SqlItem("Unit1Conv"))
                                .Unit2Conv = Val(SqlItem("Unit2Conv"))
                                .Unit3Conv = Val(SqlItem("Unit3Conv"))
                                .Unit2BatchUnique = SqlItem("Unit2BatchUnique")
                                .Unit3BatchUnique = SqlItem("Unit3BatchUnique")
                                .Unit3 = SqlItem("Unit3")
                                .Unit2 = SqlItem("Unit2")
                                .Unit1 = SqlItem("Unit1")

                                .ItemStockGroupId = Val(SqlItem("ItemStockGroupId"))
                                .MRPPER = Val(SqlItem("tblItemStockMRPPER"))
                                .BatchID = Val(SqlItem("tblItemStockbatchID"))

                            End With
                            SqlCStock.MoveNext()

                        End If

                    End If

                    ' All three stock objects are attached, including extra ones that were never
                    ' filled.
                    SalesItem.ItemStock = ItemStock1
                    SalesItem.ItemStock2 = ItemStock2
                    SalesItem.ItemStock3 = ItemStock3


                    Dim _Category As clsCategories = New clsCategories()
                    _Category = New clsCategories()
                    With _Category

                        ' getcategoryID later matches categories by the Category text, not by this
                        ' id, and replaces the id read here with the local one.
                        .CategoryID = Val(SqlItem("CategoryID"))
                        .Category = SqlItem("Category")
                        .Remarks = Trim(SqlItem("Remarks"))
                        .CatDiscPer = Val(SqlItem("CatDiscPer"))

                    End With

                    SalesItem.Category = _Category

                    Dim _Manufacturer As clsManufacturer = New clsManufacturer()
                    _Manufacturer = New clsManufacturer()
                    With _Manufacturer

                        ' The unprefixed DiscPer resolves to tblManufacturer.DiscPer, the only
                        ' column of that name in the item query.
                        .MnfID = Val(SqlItem("MnfID"))
                        .MnfName = SqlItem("MnfName")
                        .DiscPer = Val(SqlItem("DiscPer"))

                    End With

                    SalesItem.Manufacturer = _Manufacturer

                    Dim _Unit As clsUnit = New clsUnit()
                    _Unit = New clsUnit()
                    With _Unit

                        ' getUnitID matches local units by UnitName alone. The default and
                        ' alternate names, their conversions and NoOfUnit are used only when a new
                        ' unit row has to be inserted.
                        .UnitID = Val(SqlItem("UnitID"))
                        .UnitName = SqlItem("UnitName")
                        .DefaultUnitName = SqlItem("DefaultUnitName")
                        .DefaultUnitConv = Val(SqlItem("DefaultUnitConv"))
                        .AlterUnitName = SqlItem("AlterUnitName")
                        .AlterUnitConv = Val(SqlItem("AlterUnitConv"))
                        .Alter2UnitName = SqlItem("Alter2UnitName")
                        .Alter2UnitConv = Val(SqlItem("Alter2UnitConv"))
                        .NoOfUnit = Val(SqlItem("NoOfUnit"))

                    End With

                    SalesItem.UNIT = _Unit


                    Dim _Hsn As clsHSnCode = New clsHSnCode()
                    _Hsn = New clsHSnCode()
                    With _Hsn

                        ' The source HSNID and TaxClassID are only provisional. getHSNID matches
                        ' HSN rows by HSNCODE, and getTaxClassID matches tax classes by their
                        ' rates, so both ids are replaced before any insert writes them.
                        .HSNID = SqlItem("HSNID")
                        .HSNCODE = SqlItem("HSNCODE")
                        .HSNDECRIPTION = SqlItem("HSNDECRIPTION")
                        .TaxClassID = Val(SqlItem("TaxClassID"))
                        .StockOrService = Val(SqlItem("StockOrService"))
                        .TaxClassID1 = Val(SqlItem("TaxClassID1"))
                        .TaxClassID2 = Val(SqlItem("TaxClassID2"))
                        .TaxClassID3 = Val(SqlItem("TaxClassID3"))
                        .TaxClassID4 = Val(SqlItem("TaxClassID4"))
                        .ValueStartSB1 = Val(SqlItem("ValueStartSB1"))
                        .ValueStartSB2 = Val(SqlItem("ValueStartSB2"))
                        .ValueStartSB3 = Val(SqlItem("ValueStartSB3"))
                        .ValueStartSB4 = Val(SqlItem("ValueStartSB4"))
                        .ValueEndSB1 = Val(SqlItem("ValueEndSB1"))
                        .ValueEndSB2 = Val(SqlItem("ValueEndSB2"))
                        .ValueEndSB3 = Val(SqlItem("ValueEndSB3"))
                        .ValueEndSB4 = Val(SqlItem("ValueEndSB4"))
                        .blnSlabSystem = Val(SqlItem("blnSlabSystem"))
                        .slabtaxString = SqlItem("slabtaxString")
                        .HSNCODEUnique = SqlItem("HSNCODEUnique")
                        .NoofTaxClass = Val(SqlItem("NoofTaxClass"))

                    End With

                    Dim _TaxClass As clstaxClass = New clstaxClass()
                    _TaxClass = New clstaxClass()

                    With _TaxClass
                        .TaxClassID = Val(SqlItem("TaxClassID"))
                        .TaxName = SqlItem("TaxName")
                        .RateInclusive = Val(SqlItem("tblTaxClassRateInclusive"))
                        .RateInclusivePurchase = Val(SqlItem("tblTaxClassRateInclusivePurchase"))
                        .blnCessOnTax = Val(SqlItem("tblTaxClassblnCessOnTax"))
                        ' ActiveStatus is set to 1 here rather than read from the row, and
                        ' getTaxClassID's insert also writes 1.
                        .ActiveStatus = 1
                        .CompCessQty = Val(SqlItem("tblTaxClassCompCessQty"))
                        .CGSTTaxPer = Val(SqlItem("tblTaxClasscgsttaxper"))
                        .SGSTTaxPer = Val(SqlItem("tblTaxClassSgsttaxper"))
                        .IGSTTaxPer = Val(SqlItem("tblTaxClassigsttaxper"))
                        .CessPer = Val(SqlItem("tblTaxClassCessPer"))
                        .VAT = Val(SqlItem("tblTaxClassVAT"))
                        .FloodCessPer = Val(SqlItem("tblTaxClassFloodCessPer"))
                        .ExciseDutyPer = Val(SqlItem("tblTaxClassExciseDutyPer"))
                    End With


                    ' The tax class is reached only through the HSN, so every tax-class lookup and
                    ' insert in the mapping functions goes through Item.HSN.TaxClass.
                    _Hsn.TaxClass = _TaxClass
                    SalesItem.HSN = _Hsn

                    'Sales Items 

                    _Trans.InvID = Sqlc("InvID")
                    ' InvID is taken from the item row; the query's filter makes it equal to the
                    ' header's InvID.
                    _Trans.InvID = SqlItem("InvID")
                    _Trans.Qty = Val(SqlItem("Qty"))
                    _Trans.Rate = Val(SqlItem("Rate"))
                    _Trans.UnitId = Val(SqlItem("UnitId"))
                    ' Batch and BatchUnique both receive the line's BatchUnique column.
                    ' getitemmasterID's first lookup uses the line's BatchCode, and its
                    ' duplicate-barcode check uses BatchUnique.
                    _Trans.Batch = SqlItem("BatchuNIQUE")
                    _Trans.TaxPer = Val(SqlItem("TaxPer"))
                    _Trans.TaxAmount = Val(SqlItem("TaxAmount"))
                    _Trans.Discount = Val(SqlItem("Discount"))
                    _Trans.MRP = Val(SqlItem("MRP"))
                    _Trans.SlNo = Val(SqlItem("SlNo"))
                    _Trans.Prate = Val(SqlItem("Prate"))
                    _Trans.Free = Val(SqlItem("Free"))
                    _Trans.SerialNos = SqlItem("SerialNos")
                    _Trans.ItemDiscount = Val(SqlItem("ItemDiscount"))
                    _Trans.BatchCode = SqlItem("BatchCode")
                    _Trans.iCessOnTax = Val(SqlItem("iCessOnTax"))
                    _Trans.blnCessOnTax = Val(SqlItem("blnCessOnTax"))
                    _Trans.Expiry = SqlItem("Expiry")
                    _Trans.ItemDiscountPer = Val(SqlItem("ItemDiscountPer"))
                    _Trans.RateInclusive = Val(SqlItem("RateInclusive"))
                    _Trans.ITaxableAmount = Val(SqlItem("ITaxableAmount"))
                    _Trans.INetAmount = Val(SqlItem("INetAmount"))
                    _Trans.CGSTTaxPer = Val(SqlItem("CGSTTaxPer"))
                    _Trans.CGSTTaxAmt = Val(SqlItem("CGSTTaxAmt"))
                    _Trans.SGSTTaxPer = Val(SqlItem("SGSTTaxPer"))
                    _Trans.SGSTTaxAmt = Val(SqlItem("SGSTTaxAmt"))
                    _Trans.IGSTTaxPer = Val(SqlItem("IGSTTaxPer"))
                    _Trans.IGSTTaxAmt = Val(SqlItem("IGSTTaxAmt"))
                    _Trans.iRateDiscPer = Val(SqlItem("iRateDiscPer"))
                    _Trans.iRateDiscount = Val(SqlItem("iRateDiscount"))
                    _Trans.BatchUnique = SqlItem("BatchUnique")
                    _Trans.blnQtyIN = Val(SqlItem("blnQtyIN"))
                    _Trans.CRate = Val(SqlItem("CRate"))
                    _Trans.CRateTaxInclusive = Val(SqlItem("CRateTaxInclusive"))
                    _Trans.Unit = SqlItem("Unit")
                    _Trans.ItemStockID = Val(SqlItem("ItemStockID"))
                    _Trans.IcessPercent = Val(SqlItem("IcessPercent"))
                    _Trans.IcessAmt = Val(SqlItem("IcessAmt"))
                    _Trans.IQtyCompCessPer = Val(SqlItem("IQtyCompCessPer"))
                    _Trans.IQtyCompCessAmt = Val(SqlItem("IQtyCompCessAmt"))
                    _Trans.StockMRP = Val(SqlItem("StockMRP"))
                    _Trans.BaseCRate = Val(SqlItem("BaseCRate"))
                    _Trans.BaseCrateTaxInclusive = Val(SqlItem("BaseCrateTaxInclusive"))
                    _Trans.InonTaxableAmount = Val(SqlItem("InonTaxableAmount"))
                    _Trans.IAgentCommPercent = Val(SqlItem("IAgentCommPercent"))
                    _Trans.BlnDelete = Val(SqlItem("BlnDelete"))
                    _Trans.Id = Val(SqlItem("Id"))
                    _Trans.StrOfferDetails = Val(SqlItem("StrOfferDetails"))
                    _Trans.BlnOfferItem = Val(SqlItem("BlnOfferItem"))
                    _Trans.BalQty = Val(SqlItem("BalQty"))
                    _Trans.GrossAmount = Val(SqlItem("GrossAmount"))
                    _Trans.iFloodCessPer = Val(SqlItem("iFloodCessPer"))
                    _Trans.iFloodCessAmt = Val(SqlItem("iFloodCessAmt"))
                    _Trans.DiscMode = Val(SqlItem("DiscMode"))
                    _Trans.Srate1Per = Val(SqlItem("Srate1Per"))
                    _Trans.Srate2Per = Val(SqlItem("Srate2Per"))
                    _Trans.Srate3Per = Val(SqlItem("Srate3Per"))
                    _Trans.Srate4Per = Val(SqlItem("Srate4Per"))
                    _Trans.Srate5Per = Val(SqlItem("Srate5Per"))
                    _Trans.Srate1 = Val(SqlItem("Srate1"))
                    _Trans.Srate2 = Val(SqlItem("Srate2"))
                    _Trans.Srate3 = Val(SqlItem("Srate3"))
                    _Trans.Srate4 = Val(SqlItem("Srate4"))
                    _Trans.Srate5 = Val(SqlItem("Srate5"))
                    _Trans.Costrate = Val(SqlItem("Costrate"))
                    _Trans.CostValue = Val(SqlItem("CostValue"))
                    _Trans.Profit = Val(SqlItem("Profit"))
                    _Trans.ProfitPer = Val(SqlItem("ProfitPer"))


                    ' The line is added only after every nested object is attached, so an
                    ' exception in this block keeps the half-built line out of transItems.
                    transItems.Add(_Trans)
                    SqlItem.MoveNext()
                End While
                ' Moves to the next header row; with one invoice id this ends the loop.
                Sqlc.MoveNext()

            End While
            ' Serialises the whole object with Json.NET, including transItems and Mysettings.
            ' JsonCreatedSuccess is set only when this call returns without throwing, and the flag
            ' is visible through Mysettings because both refer to the same settings object.
            Dim x = JsonConvert.SerializeObject(Me)
            settings.JsonCreatedSuccess = True


        Catch ex As Exception
            ' Any failure in the queries, the conversions or the serialisation ends up here. The
            ' message is shown to the user and nothing is rethrown, so the caller receives a
            ' partly filled object with JsonCreatedSuccess still False.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies every header value from its parameters, including the ledger object and LedgerID,
    ''' whose Long value is stored in the String property. transItems stays empty and Mysettings
    ''' stays Nothing, so the item-side mapping functions have nothing to process until lines are
    ''' added.
    ''' </summary>
    Public Sub New(ByVal InvId As Decimal, ByVal InvNo As String, ByVal AutoNum As Decimal, ByVal Prefix As String, ByVal InvDate As Date, ByVal VchType As String, ByVal MOP As String, ByVal TaxModeID As Decimal, ByVal Ledger As clsLedger, ByVal Party As String, ByVal Discount As Single, ByVal TaxAmt As Single, ByVal GrossAmt As Single, ByVal BillAmt As Single, ByVal Cancelled As Decimal, ByVal OtherExpense As Single, ByVal SalesManID As Decimal, ByVal Taxable As Single, ByVal NonTaxable As Single, ByVal ItemDiscountTotal As Single, ByVal RoundOff As Single, ByVal UserNarration As String, ByVal SortNumber As Decimal, ByVal DiscPer As Single, ByVal VchTypeID As Decimal, ByVal CCID As Decimal, ByVal CurrencyID As Decimal, ByVal PartyAddress As String, ByVal UserID As Integer, ByVal AgentID As Decimal, ByVal CashDiscount As Single, ByVal DPerTypeManualCalcCustomer As Decimal, ByVal NetAmount As Single, ByVal RefNo As String, ByVal CashPaid As Decimal, ByVal CardPaid As Decimal, ByVal blnWaitforAuthorisation As Decimal, ByVal UserIDAuth As Decimal, ByVal BillTime As Date, ByVal StateID As Decimal, ByVal ImplementingStateCode As String, ByVal GSTType As String, ByVal CGSTTotal As Single, ByVal SGSTTotal As Single, ByVal IGSTTotal As Single, ByVal PartyGSTIN As String, ByVal BillType As String, ByVal blnHold As Decimal, ByVal PriceListID As Decimal, ByVal EffectiveDate As Date, ByVal partyCode As String, ByVal MobileNo As String, ByVal Email As String, ByVal TaxType As String, ByVal QtyTotal As Single, ByVal DestCCID As Decimal, ByVal AgentCommMode As String, ByVal AgentCommAmount As Single, ByVal AgentLID As Decimal, ByVal BlnStockInsert As Decimal, ByVal BlnConverted As Decimal, ByVal ConvertedParentVchTypeID As Decimal, ByVal ConvertedVchTypeID As Decimal, ByVal ConvertedVchNo As String, ByVal ConvertedVchID As Decimal, ByVal DeliveryNoteDetails As String, ByVal OrderDetails As String, ByVal IntegrityStatus As String, ByVal BalQty As Single, ByVal CustomerpointsSettled As Single, ByVal blnCashPaid As Decimal, ByVal originalsalesinvid As Decimal, ByVal retuninvid As Decimal, ByVal returnamount As Single, ByVal SystemName As String, ByVal LastUpdateDate As Date, ByVal LastUpdateTime As Date, ByVal DeliveryDetails As String, ByVal DespatchDetails As String, ByVal TermsOfDelivery As String, ByVal FloodCessTot As Single, ByVal ExtraCharges As Single, ByVal processed As Decimal, ByVal CessAmountTot As Single, ByVal QtyCompCessAmount As Single, ByVal GiftVoucherNo As String, ByVal GiftVoucherAmount As Single, ByVal CounterID As Decimal, ByVal LedgerID As Long)

        Me.InvId = InvId
        Me.InvNo = InvNo
        Me.AutoNum = AutoNum
        Me.Prefix = Prefix
        Me.InvDate = InvDate
        Me.VchType = VchType
        Me.MOP = MOP
        Me.TaxModeID = TaxModeID
        Me.Ledger = Ledger
        Me.Party = Party
        Me.Discount = Discount
        Me.TaxAmt = TaxAmt
        Me.GrossAmt = GrossAmt
        Me.BillAmt = BillAmt
        Me.Cancelled = Cancelled
        Me.OtherExpense = OtherExpense
        Me.SalesManID = SalesManID
        Me.Taxable = Taxable
        Me.NonTaxable = NonTaxable
        Me.ItemDiscountTotal = ItemDiscountTotal
        Me.RoundOff = RoundOff
        Me.UserNarration = UserNarration
        Me.SortNumber = SortNumber
        Me.DiscPer = DiscPer
        Me.VchTypeID = VchTypeID
        Me.CCID = CCID
        Me.CurrencyID = CurrencyID
        Me.PartyAddress = PartyAddress
        Me.UserID = UserID
        Me.AgentID = AgentID
        Me.CashDiscount = CashDiscount
        Me.DPerTypeManualCalcCustomer = DPerTypeManualCalcCustomer
        Me.NetAmount = NetAmount
        Me.RefNo = RefNo
        Me.CashPaid = CashPaid
        Me.CardPaid = CardPaid
        Me.blnWaitforAuthorisation = blnWaitforAuthorisation
        Me.UserIDAuth = UserIDAuth
        Me.BillTime = BillTime
        Me.StateID = StateID
        Me.ImplementingStateCode = ImplementingStateCode
        Me.GSTType = GSTType
        Me.CGSTTotal = CGSTTotal
        Me.SGSTTotal = SGSTTotal
        Me.IGSTTotal = IGSTTotal
        Me.PartyGSTIN = PartyGSTIN
        Me.BillType = BillType
        Me.blnHold = blnHold
        Me.PriceListID = PriceListID
        Me.EffectiveDate = EffectiveDate
        Me.LedgerID = LedgerID
        Me.partyCode = partyCode
        Me.MobileNo = MobileNo
        Me.Email = Email
        Me.TaxType = TaxType
        Me.QtyTotal = QtyTotal
        Me.DestCCID = DestCCID
        Me.AgentCommMode = AgentCommMode
        Me.AgentCommAmount = AgentCommAmount
        Me.AgentLID = AgentLID
        Me.BlnStockInsert = BlnStockInsert
        Me.BlnConverted = BlnConverted
        Me.ConvertedParentVchTypeID = ConvertedParentVchTypeID
        Me.ConvertedVchTypeID = ConvertedVchTypeID
        Me.ConvertedVchNo = ConvertedVchNo
        Me.ConvertedVchID = ConvertedVchID
        Me.DeliveryNoteDetails = DeliveryNoteDetails
        Me.OrderDetails = OrderDetails
        Me.IntegrityStatus = IntegrityStatus
        Me.BalQty = BalQty
        Me.CustomerpointsSettled = CustomerpointsSettled
        Me.blnCashPaid = blnCashPaid
        Me.originalsalesinvid = originalsalesinvid
        Me.retuninvid = retuninvid
        Me.returnamount = returnamount
        Me.SystemName = SystemName
        Me.LastUpdateDate = LastUpdateDate
        Me.LastUpdateTime = LastUpdateTime
        Me.DeliveryDetails = DeliveryDetails
        Me.DespatchDetails = DespatchDetails
        Me.TermsOfDelivery = TermsOfDelivery
        Me.FloodCessTot = FloodCessTot
        Me.ExtraCharges = ExtraCharges
        Me.processed = processed
        Me.CessAmountTot = CessAmountTot
        Me.QtyCompCessAmount = QtyCompCessAmount
        Me.GiftVoucherNo = GiftVoucherNo
        Me.GiftVoucherAmount = GiftVoucherAmount
        Me.CounterID = CounterID


    End Sub
    ''' <summary>
    ''' Entry point for mapping onto local masters. Items and their masters are resolved first, then
    ''' the ledger. The first non-empty error string is returned at once, and in that case the
    ''' ledger step is skipped. An empty result means every step reported success, and the ids in
    ''' transItems and Ledger then point at local rows.
    ''' </summary>
    Public Function PrepareClassMapIDSandCreateMasters() As String
        Dim Res As String = ""
        Res = getitemmasterID()
        If Res <> "" Then
            Return Res
        End If
        Res = getLedgerID()
        If Res <> "" Then
            Return Res
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Maps Ledger onto a local tblLedger row by LAliasName, inserting a new row when none matches.
    ''' Returns an empty string on success, otherwise the database or exception message. On a failed
    ''' insert, Exit Try jumps past the reset to empty, so that message reaches the caller.
    ''' </summary>
    Private Function getLedgerID() As String
        Dim Error1 As String = ""
        Try
            Dim sqlCLedger As New sqlControl
            Dim SqlC As New sqlControl
            ' Only ledger ids above 101 are mapped. Smaller ids are kept exactly as loaded, and no
            ' ledger row is looked up or created for them. For example, LedgerID 57 returns
            ' success without any query, while 250 is looked up by alias.
            If LedgerID > 101 Then
                ' Matching is by alias name only. Single quotes are doubled, so a name containing
                ' an apostrophe stays inside the SQL literal. A match rewrites both LedgerID and
                ' Ledger.LID to the local id.
                sqlCLedger.Open("Select LID From tblLedger Where LALiasName='" & Replace(Ledger.LAliasName, "'", "''") & "'")
                If Not sqlCLedger.eof Then
                    LedgerID = sqlCLedger("LID")
                    Ledger.LID = sqlCLedger("LID")
                Else
                    ' The new LID comes from GetMaxID for tblLedger and is written explicitly by
                    ' the insert, then copied to LedgerID and Ledger.LID once the insert reports a
                    ' row.
                    Dim MaxId As Double = GetMaxID("tblLedger", "LID", "", "")
                    ' Writes the ledger's own fields, with text quote-doubled and numbers passed
                    ' through Val. The row is stamped with DCSApp's application date, user id and
                    ' computer name, plus the current date as dd/MMM/yyyy and time as HH:mm:ss.
                    ' DOB goes in as dd-MMM-yyyy text, and the Unicode names use N'' literals.
                    Dim sqlladd As String = " Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter,TaxParameterType,HSNID,BankAccountNo,BankIFSCCode,BankNote,WhatsAppNo,Entrydate,CustomerCardID,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (" & MaxId & ",'" & Replace(Ledger.LName, "'", "''") & "','" & Replace(Ledger.LAliasName, "'", "''") & "'," & Val(Ledger.CreditDays) & "," & Val(Ledger.TargetAmt) & ",'" & Replace(Ledger.Email, "'", "''") & "','" & Replace(Ledger.Phone, "'", "''") & "','" & Replace(Ledger.MobileNo, "'", "''") & "'," & Val(Ledger.OpBalance) & "," & Val(Ledger.DiscPer) & " ,'" & Replace(Ledger.Fax, "'", "''") & "','" & Replace(Ledger.Address, "'", "''") & "'," & Ledger.BlnBank & ",'" & Replace(Ledger.Type, "'", "''") & "'," & Ledger.ActiveStatus & ",'" & Format(Ledger.DOB, "dd-MMM-yyyy") & "'," & Ledger.BlnWallet & "," & Ledger.blnCoupon & "," & Val(Ledger.TransComn) & "," & Ledger.BlnSmsWelcome & ",'" & Replace(Ledger.DLNO, "'", "''") & "','" & Ledger.TDSPer & "'," & Val(Ledger.AreaID) & "," & Val(Ledger.PLID) & ",'" & Replace(Ledger.GroupName, "'", "''") & "','" & Ledger.AccountGroupID & "'," & Ledger.blnBillWise & ",N'" & Replace(Ledger.LedgerNameUnicode, "'", "''") & "',N'" & Replace(Ledger.LedgerAliasNameUnicode, "'", "''") & "','" & Replace(Ledger.ContactPerson, "'", "''") & "'," & Ledger.StateID & ",'" & Replace(Ledger.HSNCODE, "'", "''") & "'," & Val(Ledger.CGSTTaxPer) & "," & Val(Ledger.SGSTTaxPer) & "," & Val(Ledger.IGSTTaxPer) & ",'" & Replace(Ledger.TaxParameter, "'", "''") & "','" & Replace(Ledger.TaxParameterType, "'", "''") & "'," & Ledger.HSNID & " , " & Val(Ledger.BankAccountNo) & " , '" & Replace(Ledger.BankIFSCCode, "'", "''") & "', '" & Replace(Ledger.BankNote, "'", "''") & "'," & Val(Ledger.WhatsAppNo) & ",'" & DCSApp.AppDate & "'," & Ledger.CustomerCardID & "," & DCSApp.strUserID & " , '" & Replace(DCSApp.StrComputerName, "'", "''") & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')"
                    SqlC.Execute(sqlladd)
                    ' Execute signals failure through its Exception string rather than by
                    ' throwing. A non-empty string becomes the returned error, and the ledger ids
                    ' stay as they were.
                    If SqlC.Exception <> "" Then
                        Error1 = SqlC.Exception.ToString
                        Exit Try
                    End If
                    ' A RecordCount of zero or less after the insert means no row was created; the
                    ' fixed error text is returned.
                    If SqlC.RecordCount > 0 Then
                        LedgerID = MaxId
                        Ledger.LID = MaxId
                    Else
                        Error1 = "Ledger creation failed. Reason unknown"
                        Exit Try
                    End If
                End If
            End If
            ' Reached only when no Exit Try was taken. The two readers are disposed only on this
            ' path, and Error1 is cleared so that success returns an empty string.
            sqlCLedger.Dispose()
            SqlC.Dispose()
            Error1 = ""
        Catch ex As Exception
            Error1 = ex.Message
        End Try
        Return Error1
    End Function
    ''' <summary>
    ''' Resolves each line's item master and stock row to local rows. The four master steps run
    ''' first, because a new item master is written with the Category.CategoryID, UNIT.UnitID,
    ''' HSN.HSNID and Manufacturer.MnfID values those steps set. For each line the item is then
    ''' searched by batch code, by item code with stock, and by item code alone. A missing item
    ''' master is inserted, a missing stock row is inserted according to the batch mode, and the
    ''' resulting ids are read back. The first failure stops the loop and is returned.
    ''' </summary>
    Private Function getitemmasterID() As String
        Dim Error1 As String = ""
        Try


            ' getHSNID resolves tax classes before HSN codes, so any new HSN row carries a local
            ' TaxClassID.
            Error1 = getHSNID()
            If Error1 <> "" Then Return Error1

            Error1 = getUnitID()
            If Error1 <> "" Then Return Error1

            Error1 = getmnfID()
            If Error1 <> "" Then Return Error1

            Error1 = getcategoryID()
            If Error1 <> "" Then Return Error1


        Catch ex As Exception

        End Try
        Try
            Dim ik As Long = 0
            ' Lines are processed one at a time, so a row inserted for one line is visible to the
            ' lookups of the next. Two lines with the same new item code therefore create the item
            ' master only once.
            For ik = 0 To transItems.Count - 1
                ' Source ids are cleared before the lookups, so a line that is not found locally
                ' cannot keep an id from the source database.
                transItems(ik).Item.ItemStock.ItemStockID = 0
                transItems(ik).Item.ItemID = 0
                Dim sqlC As New sqlControl
                ' First lookup: any local stock row with the line's BatchCode. A hit supplies both
                ' ItemID and ItemStockID, so nothing is inserted for that line.
                sqlC.Open("SELECT        dbo.tblItemStock.BatchCode, dbo.tblItemMaster.BlnExpiry, dbo.tblItemMaster.BatchMode, dbo.tblItemStock.ItemStockID, dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode
                        FROM            dbo.tblItemStock INNER JOIN                          dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID WHERE        dbo.tblItemStock.BatchCode = '" & transItems(ik).BatchCode.Replace("'", "''") & "'")
                If sqlC.eof Then
                    ' Second lookup, used only when no stock row has that batch code: the stock
                    ' rows of an item with the same ItemCode. A hit reuses that item together with
                    ' the stock row the reader is positioned on.
                    sqlC.Open("SELECT        dbo.tblItemStock.BatchCode, dbo.tblItemMaster.BlnExpiry, dbo.tblItemMaster.BatchMode, dbo.tblItemStock.ItemStockID, dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode
                        FROM            dbo.tblItemStock INNER JOIN                          dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID WHERE        dbo.tblItemMaster.itemCode = '" & transItems(ik).Item.ItemCode.Replace("'", "''") & "'")
                    If sqlC.eof Then
                        ' Third lookup: the item master alone. It returns ItemstockID as 0, so the
                        ' item is reused and a new stock row is created below.
                        sqlC.Open("SELECT        BlnExpiry, BatchMode, ItemID, ItemCode , 0 as ItemstockID  FROM            dbo.tblItemMaster WHERE        (ItemCode = '" & transItems(ik).Item.ItemCode.Replace("'", "''") & "')")

                    End If
                End If
                ' When a local item was found, its expiry flag and batch mode must equal the
                ' incoming item's. Otherwise the user sees a message and the same text is
                ' returned, stopping the import. Batch mode is compared after upper-casing both
                ' sides, so "abc" locally and "ABC" incoming count as equal.
                If Not sqlC.eof Then
                    If Val(sqlC("BlnExpiry")) <> transItems(ik).Item.BlnExpiry Then
                        MsgBox("Item " & sqlC("ItemCode") & " created local system with different expiry settings. import aborted")
                        Error1 = "Item " & sqlC("ItemCode") & " created local system with different expiry settings. import aborted"
                        Exit Try

                    End If
                    If UCase(sqlC("BatchMode")) <> transItems(ik).Item.BatchMode.ToUpper Then
                        MsgBox("Item " & sqlC("ItemCode") & " created local system with different batch mode settings. import aborted")
                        Error1 = "Item " & sqlC("ItemCode") & " created local system with different batch mode settings. import aborted"
                        Exit Try

                    End If
                End If
                ' Adopts the local ids. When the hit came from the item-master-only query,
                ' ItemstockID is 0, which triggers stock creation below.
                If Not sqlC.eof Then
                    transItems(ik).Item.ItemID = sqlC("ItemID")
                    transItems(ik).ItemStockID = sqlC("ItemstockID")
                    transItems(ik).Item.ItemStock.ItemStockID = sqlC("ItemstockID")
                    transItems(ik).Item.ItemStock.ItemID = sqlC("ItemID")
                Else
                    ' No local item has this code. A new ItemID comes from GetMaxID and is copied
                    ' to the stock object, whose ItemID is the value the insert below writes.
                    transItems(ik).Item.ItemID = GetMaxID("tblItemMaster", "ItemID", "", "")
                    transItems(ik).Item.ItemStock.ItemID = Val(transItems(ik).Item.ItemID)
                    ' An ItemStockID of 0 on both the line and its stock object is the condition
                    ' tested below that creates a stock row.
                    transItems(ik).ItemStockID = 0
                    transItems(ik).Item.ItemStock.ItemStockID = 0
                    Dim SqlC2 As New sqlControl
                    ' The new item master takes its category, unit, HSN and manufacturer ids from
                    ' the nested objects, which the earlier mapping steps have already set to
                    ' local ids. ActiveStatus is written as 1, IntLocal and Qty as 0, and the
                    ' Unicode name and code use N'' literals.
                    SqlC2.Execute("INSERT INTO [dbo].[tblItemMaster]            ([ItemID]
                                   ,[ItemCode]
                                   ,[ItemName]
                                   ,[CategoryID]
                                   ,[Description]
                                   ,[Unit]
                                   ,[MRP]
                                   ,[ROL]
                                   ,[Rack]
                                   ,[Manufacturer]
                                   ,[ActiveStatus]
                                   ,[IntLocal]
                                   ,[ProductType]
                                   ,[ProductTypeID]
                                   ,[LedgerID]
                                   ,[UNITID]
                                   ,[Notes]
                                   ,[agentCommPer]
                                   ,[Coolie]
                                   ,[FinishedGoodID]
                                   ,[MinRate]
                                   ,[MaxRate]
                                   ,[PLUNo]
                                   ,[HSNID]
                                   ,[iCatDiscPer]
                                   ,[IPGDiscPer]
                                   ,[ImanDiscPer]
                                   ,[ItemNameUniCode]
                                   ,[Minqty]
                                   ,[MNFID]
                                   ,[PGID]
                                   ,[ItemCodeUniCode]
                                   ,[UPC]
                                   ,[BatchMode]
                                   ,[BlnExpiry]
                                   ,[Qty]
                                   ,[MaxQty]
                                   ,[IntNoOrWeight]
                                   )
                             VALUES
                                   (" & transItems(ik).Item.ItemStock.ItemID & "
                                   ,'" & transItems(ik).Item.ItemCode.Replace("'", "''") & "'
                                   ,'" & transItems(ik).Item.ItemName.Replace("'", "''") & "'
                                   ," & transItems(ik).Item.Category.CategoryID & "
                                   ,'" & transItems(ik).Item.Description.Replace("'", "''") & "'
                                   ,'" & transItems(ik).Item.UNIT.UnitName.Replace("'", "''") & "'
                                   ," & transItems(ik).Item.MRP & "
                                   ," & transItems(ik).Item.ROL & "
                                   ,'" & transItems(ik).Item.Rack.Replace("'", "''") & "'
                                   ,'" & transItems(ik).Item.Manufacturer.MnfName.Replace("'", "''") & "'
                                   ,1
                                   ,0
                                   ,'" & Replace(transItems(ik).Item.ProductType, "'", "''") & "'
                                   ," & transItems(ik).Item.ProductTypeID & "
                                   ," & transItems(ik).Item.LedgerID & "
                                   ," & transItems(ik).Item.UNIT.UnitID & "
                                   ,'" & transItems(ik).Item.Notes.Replace("'", "''") & "'
                                   ," & transItems(ik).Item.agentCommPer & "
                                   ," & transItems(ik).Item.Coolie & "
                                   ," & transItems(ik).Item.FinishedGoodID & "
                                   ," & transItems(ik).Item.MinRate & "
                                   ," & transItems(ik).Item.MaxRate & "
                                   ,'" & Replace(transItems(ik).Item.PLUNo, "'", "''") & "'
                                   ," & transItems(ik).Item.HSN.HSNID & "
                                   ," & transItems(ik).Item.iCatDiscPer & "
                                   ," & transItems(ik).Item.IPGDiscPer & "
                                   ," & transItems(ik).Item.ImanDiscPer & "
                                   ,N'" & transItems(ik).Item.ItemNameUniCode.Replace("'", "''") & "'
                                   ," & transItems(ik).Item.Minqty & "
                                   ," & transItems(ik).Item.Manufacturer.MnfID & "
                                   ," & transItems(ik).Item.PGID & "
                                   ,N'" & transItems(ik).Item.ItemCodeUniCode.Replace("'", "''") & "'
                                   ,'" & transItems(ik).Item.UPC.Replace("'", "''") & "'
                                   ,'" & Replace(transItems(ik).Item.BatchMode, "'", "''") & "'
                                   ," & transItems(ik).Item.BlnExpiry & "
                                   ,0
                                   ," & transItems(ik).Item.MaxQty & "
                                   ," & transItems(ik).Item.IntNoOrWeight & ")")
                    ' A non-empty Exception or a RecordCount of zero or less stops processing of
                    ' all remaining lines and returns the error. Lines handled before this one
                    ' keep the rows and ids already created for them.
                    If SqlC2.Exception <> "" Then
                        Error1 = SqlC2.Exception
                        Exit Try
                    End If
                    If SqlC2.RecordCount <= 0 Then
                        Error1 = "Item creation failed. Reason unknown"
                        Exit Try
                    End If
                End If
                ' A stock row is created only when no existing one was adopted. That covers both a
                ' brand-new item and a reused item master without a matching stock row.
                If transItems(ik).ItemStockID = 0 Then
                    Dim sqlCitemstock As New sqlControl
                    Dim _T As New clsBatchModes
                    Dim SqltemCreated As New sqlControl
                    ' Refuses to create a stock row whose barcode is already taken. The line's
                    ' BatchUnique is compared with existing BatchCode values, and any match aborts
                    ' with the code of the item that owns it.
                    SqltemCreated.Open("Select ItemCode from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  tblitemStock.BatchCode = '" & Replace(transItems(ik).BatchUnique, "'", "''") & "'")
                    If Not SqltemCreated.eof Then
                        Error1 = "Barcode already exist for " & SqltemCreated("ItemCode") & ". So can't create again."
                        Exit Try
                    End If

                    Dim SqlCItemstock1 As New sqlControl
                    Dim ItemGroupID As Long = 0
                    ' The insert path depends on the incoming batch mode, upper-cased and compared
                    ' with the clsBatchModes values. Normal and single-barcode board-rate items
                    ' with exactly one unit take the first branch. The same modes with more units
                    ' jump into the general branch, and so does every other mode.
                    Select Case transItems(ik).Item.BatchMode.ToUpper

                        Case _T.NormalItem, _T.BoardRateProductSingleBarcode
                            If Val(transItems(ik).Item.UNIT.NoOfUnit) = 1 Then


                                ItemGroupID = GetMaxID("tblItemStock", "ItemStockGroupId", "", "")
                                ' Inserts the line's first stock object as an active row, with the
                                ' item's MRP, the batch's purchase, cost and five sale rates and
                                ' percentages, its unit conversions and names, and its expiry
                                ' formatted as dd-MMM-yyyy.
                                Dim cmd As String = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)            VALUES( " & Val(transItems(ik).Item.ItemID) & ",'" & Replace(transItems(ik).Item.ItemStock.BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.BatchCode, "'", "''") & "'," & Val(transItems(ik).Item.MRP) & "," & Val(transItems(ik).Item.ItemStock.Prate) & " ," & Val(transItems(ik).Item.ItemStock.Crate) & "," & Val(transItems(ik).Item.ItemStock.CRateTaxInclusive) & "," & Val(transItems(ik).Item.ItemStock.Srate1) & "," & Val(transItems(ik).Item.ItemStock.Srate2) & "," & Val(transItems(ik).Item.ItemStock.Srate3) & "," & Val(transItems(ik).Item.ItemStock.Srate4) & "," & Val(transItems(ik).Item.ItemStock.Srate5) & "," & Val(transItems(ik).Item.ItemStock.Srate1Per) & "," & Val(transItems(ik).Item.ItemStock.Srate2Per) & "," & Val(transItems(ik).Item.ItemStock.Srate3Per) & "," & Val(transItems(ik).Item.ItemStock.Srate4Per) & "," & Val(transItems(ik).Item.ItemStock.Srate5Per) & "," & Val(transItems(ik).Item.ItemStock.MRPPER) & "," & Val(transItems(ik).Item.ItemStock.Unit1Conv) & ",'" & Format(transItems(ik).Item.ItemStock.Expirydate, "dd-MMM-yyyy") & "','" & Replace(transItems(ik).Item.ItemStock.SerialNo1, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.SerialNo2, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.SerialNo3, "'", "''") & "'," & Val(transItems(ik).Item.ItemStock.UnitID) & "," & Val(transItems(ik).Item.ItemStock.DiscMode) & "," & Val(transItems(ik).Item.ItemStock.Unit2Conv) & "," & Val(transItems(ik).Item.ItemStock.Unit3Conv) & ",'" & Replace(transItems(ik).Item.ItemStock.Unit2BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.Unit3BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.Unit1, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.Unit2, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.Unit3, "'", "''") & "'," & 1 & "," & transItems(ik).Item.ItemStock.ItemStockGroupId & "," & transItems(ik).Item.ItemStock.BatchID & ")"
                                ' Each stock insert reports failure through the Exception text or
                                ' a non-positive RecordCount, and either one stops processing of
                                ' every remaining line.
                                sqlCitemstock.Execute(cmd)
                                If sqlCitemstock.Exception <> "" Then
                                    Error1 = sqlCitemstock.Exception
                                    Exit Try
                                End If
                                If sqlCitemstock.RecordCount <= 0 Then
                                    Error1 = "Item creation failed. Reason unknown"
                                    Exit Try

                                End If
                            Else
                                ' More than one unit: the general branch handles it, so the extra
                                ' unit stock rows below are also written.
                                GoTo NormalItem
                            End If
                            ' After a single-unit insert, the ItemStock2 and ItemStock3 inserts
                            ' are skipped and control goes straight to reading back the ids.
                            GoTo NextStockBalance
                        Case Else
NormalItem:

                            ' The general branch writes the ItemGroupID from GetMaxID as the group
                            ' id of the first stock row.
                            ItemGroupID = GetMaxID("tblItemStock", "ItemStockGroupId", "", "")

                            ' The first stock row is inserted only when its BatchUnique is
                            ' non-empty. Doubling quotes cannot turn a non-empty value into an
                            ' empty one, so this is a plain emptiness test.
                            If Replace(transItems(ik).Item.ItemStock.BatchUnique, "'", "''") <> "" Then
                                Dim cmd As String = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)            VALUES( " & Val(transItems(ik).Item.ItemID) & ",'" & Replace(transItems(ik).Item.ItemStock.BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.BatchCode, "'", "''") & "'," & Val(transItems(ik).Item.MRP) & "," & Val(transItems(ik).Item.ItemStock.Prate) & " ," & Val(transItems(ik).Item.ItemStock.Crate) & "," & Val(transItems(ik).Item.ItemStock.CRateTaxInclusive) & "," & Val(transItems(ik).Item.ItemStock.Srate1) & "," & Val(transItems(ik).Item.ItemStock.Srate2) & "," & Val(transItems(ik).Item.ItemStock.Srate3) & "," & Val(transItems(ik).Item.ItemStock.Srate4) & "," & Val(transItems(ik).Item.ItemStock.Srate5) & "," & Val(transItems(ik).Item.ItemStock.Srate1Per) & "," & Val(transItems(ik).Item.ItemStock.Srate2Per) & "," & Val(transItems(ik).Item.ItemStock.Srate3Per) & "," & Val(transItems(ik).Item.ItemStock.Srate4Per) & "," & Val(transItems(ik).Item.ItemStock.Srate5Per) & "," & Val(transItems(ik).Item.ItemStock.MRPPER) & "," & Val(transItems(ik).Item.ItemStock.Unit1Conv) & ",'" & Format(transItems(ik).Item.ItemStock.Expirydate, "dd-MMM-yyyy") & "','" & Replace(transItems(ik).Item.ItemStock.SerialNo1, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.SerialNo2, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.SerialNo3, "'", "''") & "'," & Val(transItems(ik).Item.ItemStock.UnitID) & "," & Val(transItems(ik).Item.ItemStock.DiscMode) & "," & Val(transItems(ik).Item.ItemStock.Unit2Conv) & "," & Val(transItems(ik).Item.ItemStock.Unit3Conv) & ",'" & Replace(transItems(ik).Item.ItemStock.Unit2BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.Unit3BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.Unit1, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.Unit2, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock.Unit3, "'", "''") & "'," & 1 & "," & ItemGroupID & "," & transItems(ik).Item.ItemStock.BatchID & ")"
                                sqlCitemstock.Execute(cmd)
                                If sqlCitemstock.Exception <> "" Then
                                    Error1 = sqlCitemstock.Exception
                                    Exit Try
                                End If
                                If sqlCitemstock.RecordCount <= 0 Then
                                    Error1 = "Item creation failed. Reason unknown"
                                    Exit Try

                                End If
                            End If

                    End Select
                    ' The second unit's stock row is inserted only when ItemStock2 has a
                    ' BatchUnique that is neither Nothing, DBNull nor empty. That is the case when
                    ' the loading constructor found another unit row in the item's stock group.
                    ' The row is written with the group id and BatchID held on ItemStock2.
                    If Not transItems(ik).Item.ItemStock2.BatchUnique Is Nothing Then
                        If Not IsDBNull(transItems(ik).Item.ItemStock2.BatchUnique) Then
                            If Replace(transItems(ik).Item.ItemStock2.BatchUnique, "'", "''") <> "" Then
                                Dim cmd As String = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)            VALUES( " & Val(transItems(ik).Item.ItemID) & ",'" & Replace(transItems(ik).Item.ItemStock2.BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock2.BatchCode, "'", "''") & "'," & Val(transItems(ik).Item.MRP) & "," & Val(transItems(ik).Item.ItemStock2.Prate) & " ," & Val(transItems(ik).Item.ItemStock2.Crate) & "," & Val(transItems(ik).Item.ItemStock2.CRateTaxInclusive) & "," & Val(transItems(ik).Item.ItemStock2.Srate1) & "," & Val(transItems(ik).Item.ItemStock2.Srate2) & "," & Val(transItems(ik).Item.ItemStock2.Srate3) & "," & Val(transItems(ik).Item.ItemStock2.Srate4) & "," & Val(transItems(ik).Item.ItemStock2.Srate5) & "," & Val(transItems(ik).Item.ItemStock2.Srate1Per) & "," & Val(transItems(ik).Item.ItemStock2.Srate2Per) & "," & Val(transItems(ik).Item.ItemStock2.Srate3Per) & "," & Val(transItems(ik).Item.ItemStock2.Srate4Per) & "," & Val(transItems(ik).Item.ItemStock2.Srate5Per) & "," & Val(transItems(ik).Item.ItemStock2.MRPPER) & "," & Val(transItems(ik).Item.ItemStock2.Unit1Conv) & ",'" & Format(transItems(ik).Item.ItemStock2.Expirydate, "dd-MMM-yyyy") & "','" & Replace(transItems(ik).Item.ItemStock2.SerialNo1, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock2.SerialNo2, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock2.SerialNo3, "'", "''") & "'," & Val(transItems(ik).Item.ItemStock2.UnitID) & "," & Val(transItems(ik).Item.ItemStock2.DiscMode) & "," & Val(transItems(ik).Item.ItemStock2.Unit2Conv) & "," & Val(transItems(ik).Item.ItemStock2.Unit3Conv) & ",'" & Replace(transItems(ik).Item.ItemStock2.Unit2BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock2.Unit3BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock2.Unit1, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock2.Unit2, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock2.Unit3, "'", "''") & "'," & 1 & "," & transItems(ik).Item.ItemStock2.ItemStockGroupId & "," & transItems(ik).Item.ItemStock2.BatchID & ")"
                                sqlCitemstock.Execute(cmd)
                                If sqlCitemstock.Exception <> "" Then
                                    Error1 = sqlCitemstock.Exception
                                    Exit Try
                                End If
                                If sqlCitemstock.RecordCount <= 0 Then
                                    Error1 = "Item creation failed. Reason unknown"
                                    Exit Try

                                End If
                            End If
                        End If
                    End If

                    ' The third unit's stock row follows the same three checks as the second and
                    ' is written with ItemStock3's own group id and BatchID.
                    If Not transItems(ik).Item.ItemStock3.BatchUnique Is Nothing Then
                        If Not IsDBNull(transItems(ik).Item.ItemStock3.BatchUnique) Then
                            If Replace(transItems(ik).Item.ItemStock3.BatchUnique, "'", "''") <> "" Then
                                Dim cmd As String = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)            VALUES( " & Val(transItems(ik).Item.ItemID) & ",'" & Replace(transItems(ik).Item.ItemStock3.BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock3.BatchCode, "'", "''") & "'," & Val(transItems(ik).Item.MRP) & "," & Val(transItems(ik).Item.ItemStock3.Prate) & " ," & Val(transItems(ik).Item.ItemStock3.Crate) & "," & Val(transItems(ik).Item.ItemStock3.CRateTaxInclusive) & "," & Val(transItems(ik).Item.ItemStock3.Srate1) & "," & Val(transItems(ik).Item.ItemStock3.Srate2) & "," & Val(transItems(ik).Item.ItemStock3.Srate3) & "," & Val(transItems(ik).Item.ItemStock3.Srate4) & "," & Val(transItems(ik).Item.ItemStock3.Srate5) & "," & Val(transItems(ik).Item.ItemStock3.Srate1Per) & "," & Val(transItems(ik).Item.ItemStock3.Srate2Per) & "," & Val(transItems(ik).Item.ItemStock3.Srate3Per) & "," & Val(transItems(ik).Item.ItemStock3.Srate4Per) & "," & Val(transItems(ik).Item.ItemStock3.Srate5Per) & "," & Val(transItems(ik).Item.ItemStock3.MRPPER) & "," & Val(transItems(ik).Item.ItemStock3.Unit1Conv) & ",'" & Format(transItems(ik).Item.ItemStock3.Expirydate, "dd-MMM-yyyy") & "','" & Replace(transItems(ik).Item.ItemStock3.SerialNo1, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock3.SerialNo2, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock3.SerialNo3, "'", "''") & "'," & Val(transItems(ik).Item.ItemStock3.UnitID) & "," & Val(transItems(ik).Item.ItemStock3.DiscMode) & "," & Val(transItems(ik).Item.ItemStock3.Unit2Conv) & "," & Val(transItems(ik).Item.ItemStock3.Unit3Conv) & ",'" & Replace(transItems(ik).Item.ItemStock3.Unit2BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock3.Unit3BatchUnique, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock3.Unit1, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock3.Unit2, "'", "''") & "','" & Replace(transItems(ik).Item.ItemStock3.Unit3, "'", "''") & "'," & 1 & "," & transItems(ik).Item.ItemStock3.ItemStockGroupId & "," & transItems(ik).Item.ItemStock3.BatchID & ")"
                                sqlCitemstock.Execute(cmd)
                                If sqlCitemstock.Exception <> "" Then
                                    Error1 = sqlCitemstock.Exception
                                    Exit Try
                                End If
                                If sqlCitemstock.RecordCount <= 0 Then
                                    Error1 = "Item creation failed. Reason unknown"
                                    Exit Try

                                End If
                            End If
                        End If
                    End If


' Every line that needed a stock row ends here. The stock row is looked up again by the line's
' BatchCode to read back the new ItemStockID and ItemID. If nothing matches that code, the ids set
' earlier on this line stay as they are.
NextStockBalance:
                    sqlC.Open("SELECT        dbo.tblItemStock.BatchCode, dbo.tblItemMaster.BlnExpiry, dbo.tblItemMaster.BatchMode, dbo.tblItemStock.ItemStockID, dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode
                                        FROM            dbo.tblItemStock INNER JOIN                          dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID WHERE        dbo.tblItemStock.BatchCode = '" & transItems(ik).BatchCode.Replace("'", "''") & "'")
                    ' Both the line and its stock object receive the read-back ItemStockID, so
                    ' either one can be used after mapping.
                    If Not sqlC.eof Then
                        transItems(ik).Item.ItemID = sqlC("ItemID")
                        transItems(ik).ItemStockID = sqlC("ItemstockID")
                        transItems(ik).Item.ItemStock.ItemStockID = sqlC("ItemstockID")
                        transItems(ik).Item.ItemStock.ItemID = sqlC("ItemID")

                    End If


                End If
            Next
            ' Cleared only when every line was processed without an Exit Try.
            Error1 = ""
        Catch ex As Exception
            ' An exception is shown with "Item" appended, and the bare exception text is returned
            ' to the caller.
            MsgBox(ex.Message & "Item")
            Error1 = ex.Message
        End Try
        Return Error1
    End Function
    ''' <summary>
    ''' Replaces each line's UNIT.UnitID with the id of the local unit that has the same UnitName,
    ''' inserting a new unit with a GetMaxID id when none exists. The lookup runs again for every
    ''' line, so a later line with the same new unit name finds the row an earlier line inserted.
    ''' For example, two lines on a missing unit "Box" create one row, not two.
    ''' </summary>
    Private Function getUnitID() As String

        Dim Errorstr As String = ""
        Try
            Dim ik As Long = 0
            For ik = 0 To transItems.Count - 1
                Dim sqlc As New sqlControl
                sqlc.Open("Select unitID from tblUnit where UnitName='" & transItems(ik).Item.UNIT.UnitName.Replace("'", "''") & "'")
                If Not sqlc.eof Then
                    transItems(ik).Item.UNIT.UnitID = Val(sqlc("Unitid"))
                Else
                    ' The new id is set on the object first, so the insert writes it and
                    ' getitemmasterID later reads it as the item's UNITID.
                    transItems(ik).Item.UNIT.UnitID = GetMaxID("tblUnit", "UnitID", "", "")
                    Dim SqlCUnit As New sqlControl
                    ' The new unit copies the default and alternate unit names, their conversion
                    ' factors and NoOfUnit, so the local unit keeps the same multi-unit layout as
                    ' the source.
                    SqlCUnit.Execute("INSERT INTO [dbo].[tblUnit]
                               ([UnitID]
                               ,[UnitName]
                               ,[DefaultUnitName]
                               ,[DefaultUnitConv]
                               ,[AlterUnitName]
                               ,[AlterUnitConv]
                               ,[Alter2UnitName]
                               ,[Alter2UnitConv]
                               ,[NoOfUnit]           )
                         VALUES
                               (" & transItems(ik).Item.UNIT.UnitID & "
                               ,'" & transItems(ik).Item.UNIT.UnitName.Replace("'", "''") & "'
                               ,'" & transItems(ik).Item.UNIT.DefaultUnitName.Replace("'", "''") & "'
                               ," & transItems(ik).Item.UNIT.DefaultUnitConv & "
                               ,'" & transItems(ik).Item.UNIT.AlterUnitName.Replace("'", "''") & "'
                               ," & transItems(ik).Item.UNIT.AlterUnitConv & "
                               ,'" & transItems(ik).Item.UNIT.Alter2UnitName.Replace("'", "''") & "'
                               ," & transItems(ik).Item.UNIT.Alter2UnitConv & "
                               ," & transItems(ik).Item.UNIT.NoOfUnit & ")")
                    ' An insert failure ends the loop at that line. Earlier lines keep the local
                    ' unit ids already assigned to them.
                    If SqlCUnit.Exception <> "" Then
                        Errorstr = SqlCUnit.Exception
                        Exit Try
                    End If
                    If SqlCUnit.RecordCount <= 0 Then
                        Errorstr = "Unit creation failed. Reason unknown"
                        Exit Try
                    End If

                End If
            Next

            Errorstr = ""

        Catch ex As Exception
            ' The exception text is returned with "UNITID" appended and is also shown to the user.
            MsgBox(ex.Message & "UNITID")
            Errorstr = ex.Message & "UNITID"
        End Try

        Return Errorstr
    End Function

    ''' <summary>
    ''' Maps each line's manufacturer by name and inserts a missing one with a GetMaxID id and the
    ''' source DiscPer. Because the lookup repeats for every line, lines with the same new
    ''' manufacturer name share the single row inserted for the first of them. Its MnfID is what a
    ''' new item master is written with.
    ''' </summary>
    Private Function getmnfID() As String
        Dim Errorstr As String = ""
        Try
            Dim ik As Long = 0
            For ik = 0 To transItems.Count - 1
                Dim sqlc As New sqlControl
                ' The name is trimmed and quote-doubled for the lookup, so " ABC" from the source
                ' matches a local "ABC".
                sqlc.Open("Select mnfID from tblmanufacturer where mnfName='" & Trim(transItems(ik).Item.Manufacturer.MnfName.Replace("'", "''")) & "'")
                If Not sqlc.eof Then
                    transItems(ik).Item.Manufacturer.MnfID = Val(sqlc("mnfID"))
                Else
                    transItems(ik).Item.Manufacturer.MnfID = GetMaxID("tblmanufacturer", "mnfID", "", "")
                    Dim SqlCmanufacture As New sqlControl
                    SqlCmanufacture.Execute("INSERT INTO [dbo].[tblManufacturer]
                           ([MnfID]
                           ,[MnfName]
                           ,[DiscPer]  )
                     VALUES
                           (" & Val(transItems(ik).Item.Manufacturer.MnfID) & "
                           ,'" & transItems(ik).Item.Manufacturer.MnfName.Replace("'", "''") & "'
                           ," & Val(transItems(ik).Item.Manufacturer.DiscPer) & ")")
                    ' A non-empty Exception, or no affected row, stops the loop and returns the
                    ' error text.
                    If SqlCmanufacture.Exception <> "" Then
                        Errorstr = SqlCmanufacture.Exception
                        Exit Try
                    End If
                    If SqlCmanufacture.RecordCount <= 0 Then
                        Errorstr = "Manufacturer creation failed. Reason unknown"
                        Exit Try
                    End If


                End If
            Next

            Errorstr = ""

        Catch ex As Exception
            MsgBox(ex.Message & "manufacturer")
            Errorstr = ex.Message & "manufacturer"
        End Try

        Return Errorstr

    End Function

    ''' <summary>
    ''' Maps each line's category by its Category text and inserts a missing one with a GetMaxID id,
    ''' trimmed name, remarks, parent id, HID and discount percentage. The resulting CategoryID is
    ''' the value getitemmasterID writes into a new item master. Repeated new names across lines
    ''' resolve to one inserted row, because the lookup runs again for every line.
    ''' </summary>
    Private Function getcategoryID() As String
        Dim Errorstr As String = ""
        Try


            Dim ik As Long = 0
            For ik = 0 To transItems.Count - 1

                Dim sqlc As New sqlControl
                ' Exact match on the quote-doubled Category text; a hit replaces the id read from
                ' the source.
                sqlc.Open("Select categoryID from tblcategories where category='" & transItems(ik).Item.Category.Category.Replace("'", "''") & "'")
                If Not sqlc.eof Then
                    transItems(ik).Item.Category.CategoryID = Val(sqlc("categoryID"))
                Else
                    transItems(ik).Item.Category.CategoryID = GetMaxID("tblcategories", "categoryID", "", "")
                    Dim SqlCategory As New sqlControl
                    SqlCategory.Execute("INSERT INTO [dbo].[tblCategories]
                               ([CategoryID]
                               ,[Category]
                               ,[Remarks]
                               ,[ParentID]
                               ,[HID]
                               ,[CatDiscPer])
                         VALUES
                               (" & Val(transItems(ik).Item.Category.CategoryID) & "
                               ,'" & Trim(transItems(ik).Item.Category.Category.Replace("'", "''")) & "'
                               ,'" & transItems(ik).Item.Category.Remarks.Replace("'", "''") & "'
                               ," & Val(transItems(ik).Item.Category.ParentID) & "
                               ,'" & Val(transItems(ik).Item.Category.HID) & "'
                               ," & Val(transItems(ik).Item.Category.CatDiscPer) & ")")
                    If SqlCategory.Exception <> "" Then
                        Errorstr = SqlCategory.Exception
                        Exit Try
                    End If
                    If SqlCategory.RecordCount <= 0 Then
                        Errorstr = "Category creation failed. Reason unknown"
                        Exit Try
                    End If


                End If
            Next

            Errorstr = ""

        Catch ex As Exception
            ' The exception text is returned with "categoryD" appended and is also shown to the
            ' user.
            MsgBox(ex.Message & "categoryD")
            Errorstr = ex.Message & "categoryD"

        End Try

        Return Errorstr
    End Function

    ''' <summary>
    ''' Resolves tax classes first, then maps each line's HSN by HSNCODE. A missing HSN is inserted
    ''' with a GetMaxID id and the local TaxClassID that getTaxClassID has just set. TaxClassID1 to
    ''' TaxClassID4 and the ValueStart and ValueEnd figures are copied exactly as they arrived.
    ''' </summary>
    Private Function getHSNID() As String
        Dim Error1 As String = ""
        Dim Errorstr As String = ""

        Try
            ' This must run before the HSN loop, because the HSN insert below writes
            ' HSN.TaxClassID, which getTaxClassID replaces with a local id.
            Error1 = getTaxClassID()
            Dim ik As Long = 0
            For ik = 0 To transItems.Count - 1
                Dim sqlc As New sqlControl
                ' Exact HSNCODE match. A hit replaces only the HSN id on the object; the existing
                ' local HSN row is not updated.
                sqlc.Open("Select HSNID from tblHSNCode where HSNCODE='" & transItems(ik).Item.HSN.HSNCODE.Replace("'", "''") & "'")
                If Not sqlc.eof Then
                    transItems(ik).Item.HSN.HSNID = Val(sqlc("HSNID"))

                Else
                    ' The new HSN id comes from GetMaxID and is set on the object before the
                    ' insert writes it, so getitemmasterID later stores it on a new item master.
                    transItems(ik).Item.HSN.HSNID = GetMaxID("tblHSNCode", "HSNID", "", "")
                    Dim SqlCHSN As New sqlControl
                    SqlCHSN.Execute("INSERT INTO [dbo].[tblHSNCode]
                            ([HSNID]
                                      ,[HSNCODE]
                                      ,[HSNDECRIPTION]
                                      ,[TaxClassID]
                                      ,[StockOrService]
                                      ,[TaxClassID1]
                                      ,[TaxClassID2]
                                      ,[TaxClassID3]
                                      ,[TaxClassID4]
                                      ,[ValueStartSB1]
                                      ,[ValueStartSB2]
                                      ,[ValueStartSB3]
                                      ,[ValueStartSB4]
                                      ,[ValueEndSB1]
                                      ,[ValueEndSB2]
                                      ,[ValueEndSB3]
                                      ,[ValueEndSB4]
                                      ,[blnSlabSystem]
                                      ,[slabtaxString]
                                      ,[HSNCODEUnique]
                                      ,[NoofTaxClass]
                            )
                                VALUES
                                      (" & transItems(ik).Item.HSN.HSNID & "
                                      ,'" & transItems(ik).Item.HSN.HSNCODE.Replace("'", "''") & "'
                                      ,'" & transItems(ik).Item.HSN.HSNDECRIPTION.Replace("'", "''") & "'
                                      ," & transItems(ik).Item.HSN.TaxClassID & "
                                      ,'" & Replace(transItems(ik).Item.HSN.StockOrService, "'", "''") & "'
                                      ," & transItems(ik).Item.HSN.TaxClassID1 & "
                                      ," & transItems(ik).Item.HSN.TaxClassID2 & "
                                      ," & transItems(ik).Item.HSN.TaxClassID3 & "
                                      ," & transItems(ik).Item.HSN.TaxClassID4 & "
                                      ," & transItems(ik).Item.HSN.ValueStartSB1 & "
                                      ," & transItems(ik).Item.HSN.ValueStartSB2 & "
                                      ," & transItems(ik).Item.HSN.ValueStartSB3 & "
                                      ," & transItems(ik).Item.HSN.ValueStartSB4 & "
                                      ," & transItems(ik).Item.HSN.ValueEndSB1 & "
                                      ," & transItems(ik).Item.HSN.ValueEndSB2 & "
                                      ," & transItems(ik).Item.HSN.ValueEndSB3 & "
                                      ," & transItems(ik).Item.HSN.ValueEndSB4 & "
                                      ," & transItems(ik).Item.HSN.blnSlabSystem & "
                                      ,'" & Replace(transItems(ik).Item.HSN.slabtaxString, "'", "''") & "'
                                      ,N'" & Replace(transItems(ik).Item.HSN.HSNCODEUnique, "'", "''") & "'
                                      ," & transItems(ik).Item.HSN.NoofTaxClass & ")")
                    If SqlCHSN.Exception <> "" Then
                        Errorstr = SqlCHSN.Exception
                        Exit Try
                    End If
                    If SqlCHSN.RecordCount <= 0 Then
                        Errorstr = "HSN creation failed. Reason unknown"
                        Exit Try
                    End If


                End If
            Next


            Errorstr = ""

        Catch ex As Exception
            ' Exceptions in the HSN loop return their text with "TaxClasID" appended and are shown
            ' to the user.
            MsgBox(ex.Message & "TaxClasID")
            Errorstr = ex.Message & "TaxClasID"


        End Try

        Return (Errorstr)
    End Function

    ''' <summary>
    ''' Maps each line's tax class to a local one with the same RateInclusive,
    ''' RateInclusivePurchase, blnCessOnTax, CompCessQty, CGST, SGST, IGST, cess and VAT values.
    ''' FloodCessPer and ExciseDutyPer take no part in the match, so classes that differ only in
    ''' those share one local id. A missing class is inserted with a GetMaxID id.
    ''' </summary>
    Private Function getTaxClassID() As String
        Dim Errorstr As String = ""
        Dim Error1 As String = ""
        Try

            Dim ik As Long = 0
            For ik = 0 To transItems.Count - 1

                Dim sqlc As New sqlControl
                ' Each value goes through Val and is written unquoted. A class with 9 percent CGST
                ' and 9 percent SGST matches a stored row with those figures, whatever either
                ' class is named.
                sqlc.Open("Select taxClassID from tbltaxclass where RateInclusive=" & Val(transItems(ik).Item.HSN.TaxClass.RateInclusive) & "
                       and RateInclusivePurchase=" & Val(transItems(ik).Item.HSN.TaxClass.RateInclusivePurchase) & "
                       and blnCessOnTax=" & Val(transItems(ik).Item.HSN.TaxClass.blnCessOnTax) & "
                       and CompCessQty=" & Val(transItems(ik).Item.HSN.TaxClass.CompCessQty) & "
                       and CGSTTaxPer=" & Val(transItems(ik).Item.HSN.TaxClass.CGSTTaxPer) & "
                       and SGSTTaxPer=" & Val(transItems(ik).Item.HSN.TaxClass.SGSTTaxPer) & "
                       and IGSTTaxPer=" & Val(transItems(ik).Item.HSN.TaxClass.IGSTTaxPer) & "
                       and CessPer=" & Val(transItems(ik).Item.HSN.TaxClass.CessPer) & "
                       and VAT=" & Val(transItems(ik).Item.HSN.TaxClass.VAT))
                If Not sqlc.eof Then
                    ' An existing class with matching rates is reused whatever its name, and its
                    ' id replaces the source id on the HSN.
                    transItems(ik).Item.HSN.TaxClassID = Val(sqlc("TaxClassID"))

                Else
                    ' The new id is written to HSN.TaxClassID, which is where getHSNID's insert
                    ' reads it from.
                    transItems(ik).Item.HSN.TaxClassID = GetMaxID("tbltaxClass", "TaxClassID", "", "")
                    Dim SqlCtaxclass As New sqlControl
                    ' The new class is named after the source TaxName with the new id appended, so
                    ' "GST 18" with id 7 becomes "GST 187". ActiveStatus and UserID are written as
                    ' 1, SystemName as empty, and the date and time as the current short date and
                    ' time strings.
                    SqlCtaxclass.Execute("INSERT INTO [dbo].[tblTaxClass]
                       ([TaxClassID]
                       ,[TaxName]
                       ,[RateInclusive]
                       ,[RateInclusivePurchase]
                       ,[blnCessOnTax]
                       ,[ActiveStatus]
                       ,[CompCessQty]
                       ,[CGSTTaxPer]
                       ,[SGSTTaxPer]
                       ,[IGSTTaxPer]
                       ,[CessPer]
                       ,[VAT]
                       ,[SystemName]
                       ,[UserID]
                       ,[LastUpdateDate]
                       ,[LastUpdateTime]
                       ,[FloodCessPer]
                       ,[ExciseDutyPer])
                 VALUES
                       (" & Val(transItems(ik).Item.HSN.TaxClassID) & " 
                       ,'" & transItems(ik).Item.HSN.TaxClass.TaxName.Replace("'", "''") & transItems(ik).Item.HSN.TaxClassID & "'
                       ," & transItems(ik).Item.HSN.TaxClass.RateInclusive & "
                       ," & transItems(ik).Item.HSN.TaxClass.RateInclusivePurchase & "
                       ," & transItems(ik).Item.HSN.TaxClass.blnCessOnTax & "
                       ,1
                       ," & transItems(ik).Item.HSN.TaxClass.CompCessQty & "
                       ," & transItems(ik).Item.HSN.TaxClass.CGSTTaxPer & "
                       ," & transItems(ik).Item.HSN.TaxClass.SGSTTaxPer & "
                       ," & transItems(ik).Item.HSN.TaxClass.IGSTTaxPer & "
                       ," & transItems(ik).Item.HSN.TaxClass.CessPer & "
                       ," & transItems(ik).Item.HSN.TaxClass.VAT & "
                       ,''
                       ,1
                       ,'" & Now.ToShortDateString & "'
                       ,'" & Now.ToShortTimeString & "'
                       ," & transItems(ik).Item.HSN.TaxClass.FloodCessPer & "
                       ," & transItems(ik).Item.HSN.TaxClass.ExciseDutyPer & ")")
                    ' Returns the database error, or a fixed message when no row was affected, and
                    ' stops at the failing line.
                    If SqlCtaxclass.Exception <> "" Then
                        Errorstr = SqlCtaxclass.Exception
                        Exit Try
                    End If
                    If SqlCtaxclass.RecordCount <= 0 Then
                        Errorstr = "Tax class creation failed. Reason unknown"
                        Exit Try
                    End If

                End If
            Next
            ' Empty on success, so callers test the result with <> "".
            Errorstr = ""


        Catch ex As Exception
            MsgBox(ex.Message & "TaxClasID")
            Errorstr = ex.Message & "TaxClasID"
        End Try
        Return Errorstr
    End Function

End Class
