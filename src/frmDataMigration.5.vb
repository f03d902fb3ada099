' Adds to the migratedata table the columns that every kind of imported record may need:
' quantities, cost centres, areas, tax classes, HSN codes, account groups, ledgers, manufacturers,
' categories, items, units, batches, invoices and voucher lines. Everything runs inside the one
' asynchronous method. It issues one ALTER TABLE statement per column through the shared cn
' connection and wraps each statement in its own empty Try/Catch, so a column that already exists
' is skipped and the run goes on to the next statement. Between groups it awaits a progress
' message from AddLog and pumps the message loop so the form can repaint. Because a name that
' already exists makes the add fail, the first statement that succeeds for a name fixes that
' column's type. Later repeats of the name leave it as it is.
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Can run again and again: on a table that already has every column, each add fails, is
    ''' swallowed, and the schema stays the same. The statements themselves run one after another on
    ''' the calling thread. Only the AddLog calls are awaited, so callers must await the returned
    ''' Task to know that every column check has run before they use migratedata. No exception
    ''' leaves this method from an Execute call. Errors reach the caller only if AddLog or the flag
    ''' assignment throws.
    ''' </summary>
    Private Async Function AddMigrateDataColumns() As Task
        ' The flag is turned off before the first statement, and this method never turns it back
        ' on. It is still False for any later use of cn after the method returns.
        cn.ShowExceptionAutomatically = False
        ' The second argument is False on every AddLog call in this method. The message is logged
        ' before the group's statements run, so on a failure or hang the last message shows which
        ' group was in progress.
        Await AddLog("Checking QOH fields in migration table", False)
        ' Execute runs synchronously, so this DoEvents call lets the form process pending paint
        ' and input messages. Without it, the log entry may not show until the whole column run
        ' has finished.
        Application.DoEvents()
        ' Each statement gets its own Try with an empty Catch. One failing add, for example
        ' because the column is already present, then does not skip the columns after it. A single
        ' Try around the whole block would stop at the first existing column.
        Try
            ' Adds a floating-point quantity column. A failure here means the column is already in
            ' the table, or the statement was rejected for another reason; both cases are ignored
            ' in the same way.
            cn.Execute("alter table migratedata add ExcelQOH float")
        Catch ex As Exception
        End Try

        ' The cost centre group has an identifier and a name, and these two names come back in
        ' other groups.
        Await AddLog("Checking cost centre fields in migration table", False)
        Application.DoEvents()
        Try
            ' numeric without precision or scale uses the SQL Server default of numeric(18,0), so
            ' this column stores whole numbers only. The same applies to every bare numeric below.
            cn.Execute("alter table migratedata add ccid numeric")
        Catch ex As Exception
        End Try

        ' varchar(50) limits a cost centre name to fifty characters. A later group tries to add
        ' CCname as varchar(100), so this earlier declaration decides the width if it succeeds
        ' first.
        Try
            cn.Execute("alter table migratedata add ccName varchar(50)")
        Catch ex As Exception
        End Try
        Try
            ' The three description columns share the same varchar(500) width. Code that fills
            ' them in parallel can rely on the same limit for each.
            cn.Execute("alter table migratedata add Description1 varchar(500)")
        Catch ex As Exception
        End Try

        Try
            cn.Execute("alter table migratedata add Description2 varchar(500)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Description3 varchar(500)")
        Catch ex As Exception
        End Try
        Try
            ' WindowType is added outside any logged group, so a failure here shows in the log as
            ' part of the cost centre step.
            cn.Execute("alter table migratedata add WindowType varchar(100)")
        Catch ex As Exception
        End Try


        Try
            ' Runs before the tax class group adds CGSTTaxPer. On a table that does not have the
            ' column yet, this statement fails and is ignored, and the add further down creates it
            ' as float. On a table that already holds the column with another type, this statement
            ' converts it to float. Moving this line after the add would leave the result the same
            ' on new tables.
            cn.Execute("alter table migratedata alter column cgsttaxper float ")
        Catch ex As Exception
        End Try


        'Area
        Await AddLog("Checking area fields in migration table", False)
        ' Area columns come next. They are plain adds, so existing area data in migratedata is
        ' left as it is.
        Application.DoEvents()
        Try
            cn.Execute("alter table migratedata add AreaID numeric")
        Catch ex As Exception
        End Try
        Try
            ' The area name is capped at fifty characters, the same as the cost centre name.
            cn.Execute("alter table migratedata add Area Varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Remarks Varchar(50)")
        Catch ex As Exception
        End Try
        Try
            ' ParentID is added here as varchar(50). The account group section tries to add it
            ' again as numeric, and that later add fails whenever this one has already created the
            ' column. The column therefore keeps its text type, and account group parent values
            ' are stored as strings.
            cn.Execute("alter table migratedata add ParentID Varchar(50)")
        Catch ex As Exception
        End Try


        'Tax Class fields
        Await AddLog("Checking tax class fields in migration table", False)
        ' Tax class columns. Several of these names are tried again in the HSN, ledger and voucher
        ' detail groups, and the type given here wins wherever this add succeeds first.
        Application.DoEvents()
        Try
            cn.Execute("alter table migratedata add TaxClassID numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxName varchar(500)")
        Catch ex As Exception
        End Try
        Try
            ' RateInclusive and RateInclusivePurchase are bare numeric, so they hold whole numbers
            ' such as 0 or 1 and not fractions.
            cn.Execute("alter table migratedata add RateInclusive numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add RateInclusivePurchase numeric")
        Catch ex As Exception
        End Try
        Try
            ' blnCessOnTax is tried again in the voucher detail group as numeric(18, 0), which is
            ' the same type the bare numeric here produces.
            cn.Execute("alter table migratedata add blnCessOnTax numeric")
        Catch ex As Exception
        End Try
        Try
            ' ActiveStatus is tried again in the account group, ledger, item master and batch
            ' groups. Each repeat is absorbed by its Catch once the column exists.
            cn.Execute("alter table migratedata add ActiveStatus numeric")
        Catch ex As Exception
        End Try

        Try
            ' CompCessQty is float, so fractional quantity values are kept and not rounded.
            cn.Execute("alter table migratedata add CompCessQty float")
        Catch ex As Exception
        End Try

        Try
            ' This is the add that the earlier alter column statement depends on. After it,
            ' CGSTTaxPer exists as float, and the ledger and voucher detail repeats of this name
            ' have no effect.
            cn.Execute("alter table migratedata add CGSTTaxPer float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SGSTTaxPer float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IGSTTaxPer float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CessPer float")
        Catch ex As Exception
        End Try
        Try
            ' VAT and ExciseDutyPer are float percentages kept alongside the GST percentage
            ' columns.
            cn.Execute("alter table migratedata add VAT float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ExciseDutyPer float")
        Catch ex As Exception
        End Try

        'HSN code fields
        Await AddLog("Checking hsn code fields in migration table", False)
        ' The HSN code group. Its column list matches the separate hsn group further down, so on a
        ' fresh table the first statement that succeeds for each name decides its type, and the
        ' second group's repeats are absorbed.
        Application.DoEvents()
        Try
            ' The item master group tries HSNID again as bare numeric, and the hsn group tries it
            ' as numeric(18, 0). The column ends up with whichever of these statements runs first
            ' without error.
            cn.Execute("alter table migratedata add HSNID numeric(18 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add HSNCODE varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            ' varchar(max) lets HSN descriptions of any length be stored without being cut short.
            cn.Execute("alter table migratedata add HSNDECRIPTION varchar(max) ")
        Catch ex As Exception
        End Try
        Try
            ' TaxClassID was first tried in the tax class group as bare numeric. This repeat only
            ' matters if that earlier add did not create the column.
            cn.Execute("alter table migratedata add TaxClassID numeric(18 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add StockOrService varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            ' TaxClassID1 to TaxClassID4 line up by number with ValueStartSB1 to ValueStartSB4 and
            ' ValueEndSB1 to ValueEndSB4. Code that reads one numbered set must use the same
            ' suffix across all three.
            cn.Execute("alter table migratedata add TaxClassID1 numeric(18 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxClassID2 numeric(18 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxClassID3 numeric(18 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxClassID4 numeric(18 0) ")
        Catch ex As Exception
        End Try
        Try
            ' The ValueStart and ValueEnd columns aim at decimal with two decimal places, so
            ' amounts keep cents exactly rather than being stored as binary floats.
            cn.Execute("alter table migratedata add ValueStartSB1 decimal(18 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ValueStartSB2 decimal(18 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ValueStartSB3 decimal(18 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ValueStartSB4 decimal(18 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ValueEndSB1 decimal(18 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ValueEndSB2 decimal(18 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ValueEndSB3 decimal(18 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ValueEndSB4 decimal(18 2) ")
        Catch ex As Exception
        End Try
        Try
            ' blnSlabSystem targets a scale-2 decimal even though it holds a flag. Values such as
            ' 1 are stored as 1.00, and comparisons with whole numbers still match.
            cn.Execute("alter table migratedata add blnSlabSystem numeric(18 2) ")
        Catch ex As Exception
        End Try
        Try
            ' slabtaxString is text of up to five hundred characters, kept next to the numeric
            ' slab columns.
            cn.Execute("alter table migratedata add slabtaxString varchar(500) ")
        Catch ex As Exception
        End Try
        Try
            ' The three HSNCODEUnique statements together ensure the column ends up as
            ' varchar(max). On a fresh table, this add creates varchar(100). The next add then
            ' fails because the name exists. The alter column after it widens the column to max.
            ' On a table where the column already exists, both adds fail and the alter widens it.
            cn.Execute("alter table migratedata add HSNCODEUnique varchar(100) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add HSNCODEUnique varchar(max) ")
        Catch ex As Exception
        End Try
        Try
            ' Widening from varchar(100) to varchar(max) keeps existing values. The separate hsn
            ' group later tries to add varchar(100) again, and that fails because the column
            ' exists, so the width stays at max.
            cn.Execute("alter table migratedata alter column HSNCODEUnique varchar(max) ")
        Catch ex As Exception
        End Try

        'Account Group fields
        Await AddLog("Checking account group fields in migration table", False)
        ' Account group columns. AccountGroupID is int here, while the ledger group asks for
        ' AccountGroupId as decimal. Whether those two names refer to the same column depends on
        ' the database collation's case sensitivity.
        Application.DoEvents()
        Try
            cn.Execute("alter table migratedata add AccountGroupID int")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add AccountGroup varchar(50)")
        Catch ex As Exception
        End Try
        Try
            ' MaintainBudget and SortOrder are bare numeric, so they hold whole numbers only.
            cn.Execute("alter table migratedata add MaintainBudget numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Nature varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SortOrder numeric")
        Catch ex As Exception
        End Try
        Try
            ' By this point ParentID has normally been created as varchar(50) by the area group,
            ' so this numeric add fails and the column type stays text.
            cn.Execute("alter table migratedata add ParentID numeric")
        Catch ex As Exception
        End Try
        Try
            ' ACTIVESTATUS differs from the earlier ActiveStatus only in letter case. Whether it
            ' counts as the same column depends on the database collation.
            cn.Execute("alter table migratedata add ACTIVESTATUS int")
        Catch ex As Exception
        End Try
        Try
            ' HID is stored as text up to one hundred characters.
            cn.Execute("alter table migratedata add HID varchar(100)")
        Catch ex As Exception
        End Try


        'Ledger fields
        Await AddLog("Checking ledger fields in migration table", False)
        ' Ledger columns. This is the longest master group, and it repeats several names from
        ' earlier groups: AreaID, ActiveStatus, HSNCODE and the GST percentages.
        Application.DoEvents()
        Try
            ' decimal without precision defaults to decimal(18,0), so lid holds whole-number
            ' ledger identifiers.
            cn.Execute("alter table migratedata add lid decimal")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Lname varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add LaliasName varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add GroupName varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Type varchar(50)")
        Catch ex As Exception
        End Try
        Try
            ' OpBalance is float, so opening balances keep fractional values but are approximate
            ' binary numbers, not exact decimals.
            cn.Execute("alter table migratedata add OpBalance float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add address varchar(500)")
        Catch ex As Exception
        End Try
        Try
            ' CreditDays is text, not a number, so code reading it must convert it before doing
            ' any arithmetic.
            cn.Execute("alter table migratedata add CreditDays varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add PHONE varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Fax varchar(50)")
        Catch ex As Exception
        End Try
        Try
            ' Asks for decimal where the account group section used int. If the collation treats
            ' the names as equal, this add fails and the int type remains.
            cn.Execute("alter table migratedata add AccountGroupId decimal")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add targetAmt float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add eMAILaDDRESS varchar(100)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Mobileno varchar(100)")
        Catch ex As Exception
        End Try
        Try
            ' DiscPer appears again in the manufacturer and invoice groups. Only the first
            ' successful float add creates it, so all three record kinds share one discount
            ' column.
            cn.Execute("alter table migratedata add DiscPer float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Blnbank numeric")
        Catch ex As Exception
        End Try


        Try
            ' AreaID and ActiveStatus were already added by earlier groups. These repeats only act
            ' on a table where those earlier adds failed.
            cn.Execute("alter table migratedata add AreaID numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add PLId numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ActiveStatus numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BlnBillwise numeric")
        Catch ex As Exception
        End Try
        Try
            ' DOB is datetime, so a date of birth imported without a time part is stored at
            ' midnight.
            cn.Execute("alter table migratedata add DOB datetime")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add StateId numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BlnWallet numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add blnCoupon numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TransComn numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add blnSMSWelcome numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add DLNO varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TDS float")
        Catch ex As Exception
        End Try
        Try
            ' The two Unicode ledger name columns use nvarchar so that non-Latin names survive.
            ' The plain Lname and LaliasName columns are varchar and may not hold such characters.
            cn.Execute("alter table migratedata add LedgerNameUnicode nvarchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add LedgerAliasNameUnicode nvarchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ContactPerson varchar(50)")
        Catch ex As Exception
        End Try

        Try
            ' HSNCODE and the three GST percentages were already tried in the tax class and HSN
            ' groups. Here they are attempted again for ledger data, and once the columns exist
            ' these statements change nothing.
            cn.Execute("alter table migratedata add HSNCODE varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CGSTTaxPer float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SGSTTaxPer float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IGSTTaxPer float")
        Catch ex As Exception
        End Try
        Try
            ' TaxParameter is new in this group: text up to fifty characters.
            cn.Execute("alter table migratedata add TaxParameter varchar(50)")
        Catch ex As Exception
        End Try



        'manufacturer
        Await AddLog("Checking manufacturer fields in migration table", False)
        ' Manufacturer columns: identifier, name and a discount percentage shared with other
        ' groups.
        Application.DoEvents()
        Try
            cn.Execute("alter table migratedata add mnfID numeric")
        Catch ex As Exception
        End Try
        Try
            ' mnfName has a fifty-character limit, while the item master's Manufacturer text
            ' column allows one hundred characters.
            cn.Execute("alter table migratedata add mnfName varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add DiscPer float")
        Catch ex As Exception
        End Try


        'Category
        Await AddLog("Checking category fields in migration table", False)
        ' Category columns. CatDiscPer is a separate column from the shared DiscPer, so category
        ' discounts do not overwrite manufacturer or ledger discounts.
        Application.DoEvents()
        Try
            cn.Execute("alter table migratedata add CategoryID numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Category varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CatDiscPer float")
        Catch ex As Exception
        End Try


        'Item Master
        Await AddLog("Checking itemmaster fields in migration table", False)
        ' Item master columns. Several identifiers here (CategoryID, HSNID, UNITID, MnfID) were
        ' already tried by their own groups, so these repeats only matter when those adds failed.
        Application.DoEvents()
        Try
            cn.Execute("alter table migratedata add ItemID numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemCode varchar(100)")
        Catch ex As Exception
        End Try
        Try
            ' ItemCode and ItemName allow one hundred characters. The Unicode name allows five
            ' hundred, but the Unicode code only fifty.
            cn.Execute("alter table migratedata add ItemName varchar(100)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Manufacturer varchar(100)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CategoryID numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add PGID numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add HSNID numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Unit varchar(100)")
        Catch ex As Exception
        End Try
        Try
            ' The unit group tries UnitID as numeric(18, 0), and the batch group tries it as
            ' float. This bare numeric add runs first, so on a fresh table it fixes the type at
            ' numeric(18,0).
            cn.Execute("alter table migratedata add UNITID numeric")
        Catch ex As Exception
        End Try
        Try
            ' ROL, the minimum and maximum quantities and the minimum and maximum rates are float,
            ' so fractional stock levels and prices are kept.
            cn.Execute("alter table migratedata add ROL float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add MinQty float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add MaxQty float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add MinRate float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add MaxRate float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Rack varchar(100)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add AgentCommPer float")
        Catch ex As Exception
        End Try
        Try
            ' Coolie is int, so only whole numbers fit here.
            cn.Execute("alter table migratedata add Coolie int")
        Catch ex As Exception
        End Try
        Try
            ' PLUNO is nvarchar(max), so it accepts any length and Unicode characters.
            cn.Execute("alter table migratedata add PLUNO nvarchar(max)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ProductType varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ProductTypeID numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Description varchar(1000)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemNameUniCode nvarchar(500)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemCodeUniCode nvarchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ActiveStatus numeric")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Notes varchar(1000)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add UPC varchar(50)")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BatchMode varchar(50)")
        Catch ex As Exception
        End Try
        Try
            ' BlnExpiry is a whole-number flag, while BatchMode is stored as text.
            cn.Execute("alter table migratedata add BlnExpiry numeric")
        Catch ex As Exception
        End Try
        Try
            ' mnfID was created by the manufacturer group. MnfID differs only in case, and the
            ' collation decides whether this is a repeat.
            cn.Execute("alter table migratedata add MnfID numeric")
        Catch ex As Exception
        End Try
        ' Unit columns. Unlike the earlier statements, these put a tab after add, which SQL Server
        ' treats as ordinary whitespace.
        Await AddLog("Checking unit fields in migration table", False)
        Application.DoEvents()
        Try
            cn.Execute("alter table migratedata add	UnitID numeric(18, 0) ")
        Catch ex As Exception
        End Try

        Try
            ' UnitName, DefaultUnitName, AlterUnitName and Alter2UnitName each pair with a float
            ' conversion column holding that unit's factor.
            cn.Execute("alter table migratedata add	UnitName varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	DefaultUnitName varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            ' The conversion factors are float, so ratios such as 0.5 or 12.5 are stored as given.
            cn.Execute("alter table migratedata add	DefaultUnitConv float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	AlterUnitName varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	AlterUnitConv float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	Alter2UnitName varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	Alter2UnitConv float ")
        Catch ex As Exception
        End Try
        Try
            ' NoOfUnit has scale 0, so only whole counts fit.
            cn.Execute("alter table migratedata add	NoOfUnit numeric(18, 0) ")
        Catch ex As Exception
        End Try


        'hsn
        Await AddLog("Checking hsn fields in migration table", False)
        ' This hsn group repeats every column of the earlier HSN code group with the
        ' comma-separated precision form. On a table where the earlier group already created these
        ' columns, every statement here fails and is ignored.
        Application.DoEvents()

        Try
            cn.Execute("alter table migratedata add	HSNID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	HSNCODE varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	HSNDECRIPTION varchar(max) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	TaxClassID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	StockOrService varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	TaxClassID1 numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	TaxClassID2 numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	TaxClassID3 numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	TaxClassID4 numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	ValueStartSB1 decimal(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	ValueStartSB2 decimal(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	ValueStartSB3 decimal(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	ValueStartSB4 decimal(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	ValueEndSB1 decimal(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	ValueEndSB2 decimal(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	ValueEndSB3 decimal(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	ValueEndSB4 decimal(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	blnSlabSystem numeric(18, 2) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add	slabtaxString varchar(500) ")
        Catch ex As Exception
        End Try
        Try
            ' HSNCODEUnique already exists as varchar(max) after the earlier add and alter pair,
            ' so this varchar(100) add fails and does not shrink the column.
            cn.Execute("alter table migratedata add	HSNCODEUnique varchar(100) ")
        Catch ex As Exception
        End Try


        'Batch code
        Await AddLog("Checking batch code fields in migration table", False)
        ' Batch code columns: stock identifiers, batch keys, prices, rate percentages, expiry,
        ' serial numbers and multi-unit quantities.
        Application.DoEvents()
        Try
            cn.Execute("alter table migratedata add ItemStockID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            ' BatchUnique is varchar(150). The voucher detail group repeats it with the same
            ' width, so batch keys can be matched between the two kinds of record without being
            ' cut short.
            cn.Execute("alter table migratedata add BatchUnique varchar(150) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BatchCode varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            ' MRP, Prate and Crate are first created here. The voucher detail group repeats MRP
            ' and Prate, and its CRate matches Crate where the collation is case-insensitive.
            cn.Execute("alter table migratedata add MRP float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Prate float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Crate float ")
        Catch ex As Exception
        End Try
        Try
            ' Srate1 to Srate5 pair by number with Srate1Per to Srate5Per, giving five parallel
            ' rate and percentage slots.
            cn.Execute("alter table migratedata add Srate1 float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate2 float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate3 float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate4 float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate5 float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate1Per float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate2Per float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate3Per float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate4Per float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Srate5Per float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add DiscMode numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add UnitConvID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add UnitConversion float ")
        Catch ex As Exception
        End Try
        Try
            ' Expirydate belongs to the batch record. The voucher detail group adds a separate
            ' Expiry column, so the two are different columns.
            cn.Execute("alter table migratedata add Expirydate datetime ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SerialNo1 varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SerialNo2 varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SerialNo3 varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Qty float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ActiveStatus numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            ' The bare numeric add in the item master group creates UnitID first, so this float
            ' add fails and the column stays numeric(18,0).
            cn.Execute("alter table migratedata add UnitID float ")
        Catch ex As Exception
        End Try

        Try
            ' Unit1Conv to Unit3Conv pair by number with Unit1 to Unit3 and with PieceQty, PackQty
            ' and CartonQty. Unit2BatchUnique and Unit3BatchUnique extend the same numbering.
            cn.Execute("alter table migratedata add Unit1Conv float")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Unit2Conv float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Unit3Conv float ")
        Catch ex As Exception
        End Try
        Try
            ' The extra batch keys use the same 150-character width as BatchUnique, so a key
            ' copied from one to another always fits.
            cn.Execute("alter table migratedata add Unit2BatchUnique varchar(150) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Unit3BatchUnique varchar(150) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add PieceQty float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add PackQty float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CartonQty float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Unit3 varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Unit2 varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Unit1 varchar(50) ")
        Catch ex As Exception
        End Try

        Try
            ' ItemStockGroupId and BatchID are whole-number identifiers with scale 0.
            cn.Execute("alter table migratedata add ItemStockGroupId numeric(18, 0) ")
        Catch ex As Exception
        End Try


        Try
            ' MRPPER is a float percentage kept next to the MRP price.
            cn.Execute("alter table migratedata add MRPPER float ")
        Catch ex As Exception
        End Try

        Try
            cn.Execute("alter table migratedata add BatchID numeric(18, 0) ")
        Catch ex As Exception
        End Try

        'INvoice 
        Await AddLog("Checking invoice fields in migration table", False)
        ' Invoice header columns: numbering, dates, party details, totals, payment split, GST
        ' totals and flags.
        Application.DoEvents()

        Try
            cn.Execute("alter table migratedata add InvId numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add InvNo varchar(100) ")
        Catch ex As Exception
        End Try
        Try
            ' AutoNum and Prefix are stored apart from InvNo, so code that builds or parses
            ' invoice numbers must keep all three consistent.
            cn.Execute("alter table migratedata add AutoNum numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Prefix varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add InvDate datetime ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add VchType varchar(100) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add MOP varchar(100) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxModeID varchar(100) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add LedgerId decimal(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Party varchar(100) ")
        Catch ex As Exception
        End Try
        Try
            ' Discount, TaxAmt, GrossAmt and BillAmt are money, a fixed four-decimal type. The
            ' voucher detail group later asks for Discount as float, and that add fails once this
            ' one has succeeded.
            cn.Execute("alter table migratedata add Discount money ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxAmt money ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add GrossAmt money ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BillAmt money ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Cancelled numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add OtherExpense float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SalesManID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Taxable float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add NonTaxable float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemDiscountTotal float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add RoundOff float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add UserNarration varchar(500) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SortNumber numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add DiscPer float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add VchTypeID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CCID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CurrencyID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add PartyAddress varchar(500) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add UserID int ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add AgentID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CashDiscount float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add DPerType_ManualCalc_Customer numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add NetAmount float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add RefNo varchar(100) ")
        Catch ex As Exception
        End Try
        Try
            ' CashPaid and CardPaid have scale 0, so paid amounts are stored as whole numbers. SQL
            ' Server rounds a value such as 12.5 when it converts it into this column.
            cn.Execute("alter table migratedata add CashPaid numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CardPaid numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add blnWaitforAuthorisation numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add UserIDAuth numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            ' BillTime and InvDate are both datetime. Date and time of day can come from separate
            ' columns or be combined into one.
            cn.Execute("alter table migratedata add BillTime datetime ")
        Catch ex As Exception
        End Try
        Try
            ' StateID may already exist from the ledger group's StateId, depending on collation.
            ' In that case this add changes nothing.
            cn.Execute("alter table migratedata add StateID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ImplementingStateCode varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add GSTType varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            ' CGSTTotal, SGSTTotal and IGSTTotal hold invoice-level totals, separate from the
            ' per-line tax amounts added in the voucher detail group.
            cn.Execute("alter table migratedata add CGSTTotal float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SGSTTotal float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IGSTTotal float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add PartyGSTIN varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BillType varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add blnHold numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add PriceListID numeric(18, 0) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add EffectiveDate datetime ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add partyCode varchar(150) ")
        Catch ex As Exception
        End Try
        Try
            ' MobileNo here is varchar(20), while the ledger group asks for Mobileno as
            ' varchar(100). Under a case-insensitive collation the first add wins and this one
            ' fails.
            cn.Execute("alter table migratedata add MobileNo varchar(20) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Email varchar(100) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxType varchar(50) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add QtyTotal float ")
        Catch ex As Exception
        End Try


        'voucher detail
        Await AddLog("Checking voucher detail fields in migration table", False)
        ' Voucher detail columns cover item lines and ledger voucher rows. Most names that repeat
        ' earlier columns (InvID, ItemId, Qty, MRP, Prate, BatchCode, BatchUnique, ItemStockID,
        ' the GST percentages) are absorbed here.
        Application.DoEvents()

        Try
            cn.Execute("alter table migratedata add InvID numeric(18, 0)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemId numeric(18, 0)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Qty float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Rate float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add UnitId numeric(18, 0)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Batch varchar(50)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxPer float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add TaxAmount float  ")
        Catch ex As Exception
        End Try
        Try
            ' Discount normally exists as money from the invoice group, so this float add fails
            ' and line discounts are stored in the money column.
            cn.Execute("alter table migratedata add Discount float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add MRP float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SlNo numeric(18, 0)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Prate float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Free float  ")
        Catch ex As Exception
        End Try
        Try
            ' SerialNos allows five thousand characters, so a whole list of serial numbers can be
            ' stored in one text value.
            cn.Execute("alter table migratedata add SerialNos varchar(5000)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemDiscount float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BatchCode varchar(50)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add iCessOnTax float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add blnCessOnTax numeric(18, 0)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Expiry datetime  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemDiscountPer float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add RateInclusive numeric(18, 0)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ITaxableAmount float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add INetAmount float  ")
        Catch ex As Exception
        End Try
        Try
            ' The GST percentages repeat earlier adds. The matching tax amount columns
            ' (CGSTTaxAmt, SGSTTaxAmt, IGSTTaxAmt) are new here and are float.
            cn.Execute("alter table migratedata add CGSTTaxPer float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CGSTTaxAmt float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SGSTTaxPer float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add SGSTTaxAmt float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IGSTTaxPer float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IGSTTaxAmt float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add iRateDiscPer float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add iRateDiscount float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BatchUnique varchar(150)  ")
        Catch ex As Exception
        End Try
        Try
            ' blnQtyIN has scale 0, so it stores the direction flag as a whole number.
            cn.Execute("alter table migratedata add blnQtyIN numeric(18, 0)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CRate float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Unit varchar(50)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ItemStockID numeric(18, 0)  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IcessPercent float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IcessAmt float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IQtyCompCessPer float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add IQtyCompCessAmt float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add StockMRP float  ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add BaseCRate float ")
        Catch ex As Exception
        End Try
        Try
            ' VchID is float. Large identifiers stored this way can lose exact integer precision
            ' beyond about fifteen significant digits.
            cn.Execute("alter table migratedata add VchID float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add VchDate DATETIME ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add vchTime DATETIME ")
        Catch ex As Exception
        End Try
        Try
            ' DrLID and CrLID hold the debit and credit ledger identifiers for a voucher row.
            ' AmountD and AmountC hold the matching amounts.
            cn.Execute("alter table migratedata add DrLID NUMERIC ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add CrLID NUMERIC ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add RefID VARCHAR(100) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add VCHNO VARCHAR(100) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add AmountD float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add AmountC float ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Optional NUMERIC ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add Reconciled NUMERIC ")
        Catch ex As Exception
        End Try
        Try
            ' CCname differs only in case from the cost centre group's ccName, so with a
            ' case-insensitive collation this varchar(100) add fails and the earlier varchar(50)
            ' width remains.
            cn.Execute("alter table migratedata add CCname VARCHAR(100) ")
        Catch ex As Exception
        End Try
        Try
            cn.Execute("alter table migratedata add ReconcileDate DATETIME ")
        Catch ex As Exception
        End Try
        Try
            ' This is the last column in the list. Any column added to migratedata should get its
            ' own Try block above this point, so it is in place before the completion message.
            cn.Execute("alter table migratedata add Conversion float ")
        Catch ex As Exception
        End Try

        ' This message is logged after every statement has run, whether or not each one succeeded,
        ' so it marks the end of the checks, not proof that every column exists.
        Await AddLog("Fields check in migration table completed", False)
        ' A final pump lets the completion message appear before control returns to the awaiting
        ' caller.
        Application.DoEvents()
    End Function

End Class
