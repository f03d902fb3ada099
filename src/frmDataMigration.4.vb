' Sets up a data-migration screen and starts an Excel-based import into SQL Server staging tables.
' On load the form creates its three sqlControl connections, clears mMigrationType, opens the
' migration log, fills dgvMigrationType with six selectable source rows, and checks whether the
' migratedata table still holds rows from an earlier run. The multiple-Excel button is enabled
' only while ChkAddExcel is checked. Its click handler acts only when mMigrationType is
' "ExcelMigration": it then creates three staging tables through cn and calls
' ImportToTempTableExcelMultiple. Load must run first, because it is where cn is created and
' mMigrationType is reset to an empty string.
Partial Public Class frmDataMigration
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' Starts the multiple-Excel import. Two conditions must both hold: mMigrationType must equal
    ''' "ExcelMigration", and ChkAddExcel must be checked. If the type matches but the box is
    ''' unchecked, the click does nothing and shows no message.
    ''' </summary>
    Private Sub btnMultipleExcel_Click(sender As Object, e As EventArgs) Handles btnMultipleExcel.Click
        ' Load sets mMigrationType to an empty string, so a click before any source has been
        ' chosen falls through to Case Else and shows the prompt.
        Select Case mMigrationType
            Case "ExcelMigration"
                ' The box is checked again here even though ChkAddExcel_CheckedChanged already
                ' disables the button when it is cleared. With the box unchecked, no table is
                ' created.
                If Me.ChkAddExcel.Checked = True Then
                    ' The three staging tables are created in order: ledger, then stock, then the
                    ' wide data table. There is no IF NOT EXISTS guard, and SQL Server rejects
                    ' CREATE TABLE for a name already used in dbo, so these statements expect all
                    ' three tables to be absent before the click. None of the tables has a primary
                    ' key or identity column, and every column accepts NULL. Duplicate rows and
                    ' blank cells can therefore be stored as they come.
                    cn.Execute("CREATE TABLE [dbo].[MigrateDataLedgerTmp](" & vbCrLf &
                            "	[LName] [nvarchar](max) NULL," & vbCrLf &
                            "	[LAliasName] [nvarchar](max) NULL," & vbCrLf &
                            "	[GroupName] [varchar](50) NULL," & vbCrLf &
                            "	[OpBalance] [float] NULL," & vbCrLf &
                            "	[Address] [varchar](500) NULL," & vbCrLf &
                            "	[Phone] [varchar](50) NULL," & vbCrLf &
                            "	[Email] [varchar](100) NULL," & vbCrLf &
                            "	[MobileNo] [varchar](100) NULL," & vbCrLf &
                            "	[StateID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[CurrentBalance] [float] NULL," & vbCrLf &
                            "	[LedgerNameUnicode] [nvarchar](max) NULL," & vbCrLf &
                            "	[LedgerAliasNameUnicode] [nvarchar](max) NULL," & vbCrLf &
                            "	[BankAccountNo] [numeric](18, 0) NULL," & vbCrLf &
                            "	[BankIFSCCode] [varchar](50) NULL," & vbCrLf &
                            "	[StateCode] [varchar](50) NULL," & vbCrLf &
                            "	[GSTNo] [nvarchar](max) NULL" & vbCrLf &
                            ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf)

                    ' Batch-level stock rows. Each row holds an item reference (ItemID, ItemCode),
                    ' the batch identifiers Batchcode and BatchUnique, a quantity, and the MRP,
                    ' PRATE, CRATE and SRATE rates, all stored as float.
                    cn.Execute("CREATE TABLE [dbo].[MigrateStkTmp](" & vbCrLf &
                        "	[ItemID] [int] NULL," & vbCrLf &
                        "	[ItemCode] [nvarchar](max) NULL," & vbCrLf &
                        "	[Batchcode] [nvarchar](max) NULL," & vbCrLf &
                        "	[BatchUnique] [nvarchar](max) NULL," & vbCrLf &
                        "	[Qty] [float] NULL," & vbCrLf &
                        "	[MRP] [float] NULL," & vbCrLf &
                        "	[PRATE] [float] NULL," & vbCrLf &
                        "	[CRATE] [float] NULL," & vbCrLf &
                        "	[SRATE] [float] NULL" & vbCrLf &
                        ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]" & vbCrLf)

                    ' One wide row shape carries item, tax, ledger, stock, invoice and voucher
                    ' columns side by side, so a given row fills only the columns that apply to
                    ' it. Several text columns are capped at 50 characters, among them ItemName,
                    ' Lname and LaliasName. Values longer than that exceed the column size,
                    ' whereas MigrateDataLedgerTmp keeps names as nvarchar(max).
                    cn.Execute("CREATE TABLE [dbo].[MigrateDataTmp](" & vbCrLf &
                            "	[ItemCode] [varchar](50) NULL," & vbCrLf &
                            "	[ItemName] [varchar](50) NULL," & vbCrLf &
                            "	[Category] [varchar](50) NULL," & vbCrLf &
                            "	[MnfName] [varchar](50) NULL," & vbCrLf &
                            "	[Description] [varchar](50) NULL," & vbCrLf &
                            "	[BlnExpiryItem] [numeric](18, 0) NULL," & vbCrLf &
                            "	[PLUNo] [numeric](18, 0) NULL," & vbCrLf &
                            "	[HSNCODE] [varchar](50) NULL," & vbCrLf &
                            "	[VAT] [float] NULL," & vbCrLf &
                            "	[CGSTTaxPer] [float] NULL," & vbCrLf &
                            "	[SGSTTaxPer] [float] NULL," & vbCrLf &
                            "	[IGSTTaxPer] [float] NULL," & vbCrLf &
                            "	[CessPer] [float] NULL," & vbCrLf &
                            "	[BatchCode] [varchar](50) NULL," & vbCrLf &
                            "	[Expirydate] [datetime] NULL," & vbCrLf &
                            "	[RateInclusive] [numeric](18, 0) NULL," & vbCrLf &
                            "	[RateInclusivePurchase] [numeric](18, 0) NULL," & vbCrLf &
                            "	[QOH] [float] NULL," & vbCrLf &
                            "	[MRP] [float] NULL," & vbCrLf &
                            "	[Prate] [float] NULL," & vbCrLf &
                            "	[Crate] [float] NULL," & vbCrLf &
                            "	[Srate1] [float] NULL," & vbCrLf &
                            "	[Srate2] [float] NULL," & vbCrLf &
                            "	[Srate3] [float] NULL," & vbCrLf &
                            "	[Srate4] [float] NULL," & vbCrLf &
                            "	[Srate5] [float] NULL," & vbCrLf &
                            "	[MnfID] [float] NULL," & vbCrLf &
                            "	[ItemID] [float] NULL," & vbCrLf &
                            "	[HSNID] [float] NULL," & vbCrLf &
                            "	[CategoryID] [float] NULL," & vbCrLf &
                            "	[TaxClassID] [float] NULL," & vbCrLf &
                            "	[batchcodepiece] [varchar](500) NULL," & vbCrLf &
                            "	[WindowType] [varchar](100) NULL," & vbCrLf &
                            "	[AreaID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[Area] [varchar](50) NULL," & vbCrLf &
                            "	[Remarks] [varchar](50) NULL," & vbCrLf &
                            "	[ParentID] [varchar](50) NULL," & vbCrLf &
                            "	[TaxName] [varchar](500) NULL," & vbCrLf &
                            "	[blnCessOnTax] [numeric](18, 0) NULL," & vbCrLf &
                            "	[ActiveStatus] [numeric](18, 0) NULL," & vbCrLf &
                            "	[CompCessQty] [float] NULL," & vbCrLf &
                            "	[ExciseDutyPer] [float] NULL," & vbCrLf &
                            "	[HSNDECRIPTION] [varchar](max) NULL," & vbCrLf &
                            "	[StockOrService] [varchar](50) NULL," & vbCrLf &
                            "	[slabtaxString] [varchar](500) NULL," & vbCrLf &
                            "	[HSNCODEUnique] [varchar](max) NULL," & vbCrLf &
                            "	[AccountGroupID] [int] NULL," & vbCrLf &
                            "	[AccountGroup] [varchar](50) NULL," & vbCrLf &
                            "	[MaintainBudget] [numeric](18, 0) NULL," & vbCrLf &
                            "	[Nature] [varchar](50) NULL," & vbCrLf &
                            "	[SortOrder] [numeric](18, 0) NULL," & vbCrLf &
                            "	[HID] [varchar](100) NULL," & vbCrLf &
                            "	[lid] [decimal](18, 0) NULL," & vbCrLf &
                            "	[Lname] [varchar](50) NULL," & vbCrLf &
                            "	[LaliasName] [varchar](50) NULL," & vbCrLf &
                            "	[GroupName] [varchar](50) NULL," & vbCrLf &
                            "	[Type] [varchar](50) NULL," & vbCrLf &
                            "	[OpBalance] [float] NULL," & vbCrLf &
                            "	[address] [varchar](500) NULL," & vbCrLf &
                            "	[CreditDays] [varchar](50) NULL," & vbCrLf &
                            "	[PHONE] [varchar](50) NULL," & vbCrLf &
                            "	[Fax] [varchar](50) NULL," & vbCrLf &
                            "	[targetAmt] [float] NULL," & vbCrLf &
                            "	[eMAILaDDRESS] [varchar](100) NULL," & vbCrLf &
                            "	[Mobileno] [varchar](100) NULL," & vbCrLf &
                            "	[DiscPer] [float] NULL," & vbCrLf &
                            "	[Blnbank] [numeric](18, 0) NULL," & vbCrLf &
                            "	[PLId] [numeric](18, 0) NULL," & vbCrLf &
                            "	[BlnBillwise] [numeric](18, 0) NULL," & vbCrLf &
                            "	[DOB] [datetime] NULL," & vbCrLf &
                            "	[StateId] [numeric](18, 0) NULL," & vbCrLf &
                            "	[BlnWallet] [numeric](18, 0) NULL," & vbCrLf &
                            "	[blnCoupon] [numeric](18, 0) NULL," & vbCrLf &
                            "	[TransComn] [numeric](18, 0) NULL," & vbCrLf &
                            "	[blnSMSWelcome] [numeric](18, 0) NULL," & vbCrLf &
                            "	[DLNO] [varchar](50) NULL," & vbCrLf &
                            "	[TDS] [float] NULL," & vbCrLf &
                            "	[LedgerNameUnicode] [nvarchar](50) NULL," & vbCrLf &
                            "	[LedgerAliasNameUnicode] [nvarchar](50) NULL," & vbCrLf &
                            "	[ContactPerson] [varchar](50) NULL," & vbCrLf &
                            "	[TaxParameter] [varchar](50) NULL," & vbCrLf &
                            "	[CatDiscPer] [float] NULL," & vbCrLf &
                            "	[Manufacturer] [varchar](100) NULL," & vbCrLf &
                            "	[PGID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[Unit] [varchar](100) NULL," & vbCrLf &
                            "	[UNITID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[ROL] [float] NULL," & vbCrLf &
                            "	[MinQty] [float] NULL," & vbCrLf &
                            "	[MaxQty] [float] NULL," & vbCrLf &
                            "	[MinRate] [float] NULL," & vbCrLf &
                            "	[MaxRate] [float] NULL," & vbCrLf &
                            "	[Rack] [varchar](100) NULL," & vbCrLf &
                            "	[AgentCommPer] [float] NULL," & vbCrLf &
                            "	[Coolie] [int] NULL," & vbCrLf &
                            "	[ProductType] [varchar](50) NULL," & vbCrLf &
                            "	[ProductTypeID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[ItemNameUniCode] [nvarchar](500) NULL," & vbCrLf &
                            "	[ItemCodeUniCode] [nvarchar](50) NULL," & vbCrLf &
                            "	[Notes] [varchar](1000) NULL," & vbCrLf &
                            "	[UPC] [varchar](50) NULL," & vbCrLf &
                            "	[BatchMode] [varchar](50) NULL," & vbCrLf &
                            "	[blnExpiry] [numeric](18, 0) NULL," & vbCrLf &
                            "	[UnitName] [varchar](50) NULL," & vbCrLf &
                            "	[DefaultUnitName] [varchar](50) NULL," & vbCrLf &
                            "	[DefaultUnitConv] [float] NULL," & vbCrLf &
                            "	[AlterUnitName] [varchar](50) NULL," & vbCrLf &
                            "	[AlterUnitConv] [float] NULL," & vbCrLf &
                            "	[Alter2UnitName] [varchar](50) NULL," & vbCrLf &
                            "	[Alter2UnitConv] [float] NULL," & vbCrLf &
                            "	[NoOfUnit] [numeric](18, 0) NULL," & vbCrLf &
                            "	[TaxClassID1] [numeric](18, 0) NULL," & vbCrLf &
                            "	[TaxClassID2] [numeric](18, 0) NULL," & vbCrLf &
                            "	[TaxClassID3] [numeric](18, 0) NULL," & vbCrLf &
                            "	[TaxClassID4] [numeric](18, 0) NULL," & vbCrLf &
                            "	[ValueStartSB1] [decimal](18, 2) NULL," & vbCrLf &
                            "	[ValueStartSB2] [decimal](18, 2) NULL," & vbCrLf &
                            "	[ValueStartSB3] [decimal](18, 2) NULL," & vbCrLf &
                            "	[ValueStartSB4] [decimal](18, 2) NULL," & vbCrLf &
                            "	[ValueEndSB1] [decimal](18, 2) NULL," & vbCrLf &
                            "	[ValueEndSB2] [decimal](18, 2) NULL," & vbCrLf &
                            "	[ValueEndSB3] [decimal](18, 2) NULL," & vbCrLf &
                            "	[ValueEndSB4] [decimal](18, 2) NULL," & vbCrLf &
                            "	[blnSlabSystem] [numeric](18, 2) NULL," & vbCrLf &
                            "	[ItemStockID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[BatchUnique] [varchar](150) NULL," & vbCrLf &
                            "	[Srate1Per] [float] NULL," & vbCrLf &
                            "	[Srate2Per] [float] NULL," & vbCrLf &
                            "	[Srate3Per] [float] NULL," & vbCrLf &
                            "	[Srate4Per] [float] NULL," & vbCrLf &
                            "	[Srate5Per] [float] NULL," & vbCrLf &
                            "	[DiscMode] [numeric](18, 0) NULL," & vbCrLf &
                            "	[UnitConvID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[UnitConversion] [float] NULL," & vbCrLf &
                            "	[SerialNo1] [varchar](50) NULL," & vbCrLf &
                            "	[SerialNo2] [varchar](50) NULL," & vbCrLf &
                            "	[SerialNo3] [varchar](50) NULL," & vbCrLf &
                            "	[Qty] [float] NULL," & vbCrLf &
                            "	[Unit1Conv] [float] NULL," & vbCrLf &
                            "	[Unit2Conv] [float] NULL," & vbCrLf &
                            "	[Unit3Conv] [float] NULL," & vbCrLf &
                            "	[Unit2BatchUnique] [varchar](150) NULL," & vbCrLf &
                            "	[Unit3BatchUnique] [varchar](150) NULL," & vbCrLf &
                            "	[PieceQty] [float] NULL," & vbCrLf &
                            "	[PackQty] [float] NULL," & vbCrLf &
                            "	[CartonQty] [float] NULL," & vbCrLf &
                            "	[Unit3] [varchar](50) NULL," & vbCrLf &
                            "	[Unit2] [varchar](50) NULL," & vbCrLf &
                            "	[Unit1] [varchar](50) NULL," & vbCrLf &
                            "	[ItemStockGroupId] [numeric](18, 0) NULL," & vbCrLf &
                            "	[MRPPER] [float] NULL," & vbCrLf &
                            "	[BatchID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[InvId] [numeric](18, 0) NULL," & vbCrLf &
                            "	[InvNo] [varchar](100) NULL," & vbCrLf &
                            "	[AutoNum] [numeric](18, 0) NULL," & vbCrLf &
                            "	[Prefix] [varchar](50) NULL," & vbCrLf &
                            "	[InvDate] [datetime] NULL," & vbCrLf &
                            "	[VchType] [varchar](100) NULL," & vbCrLf &
                            "	[MOP] [varchar](100) NULL," & vbCrLf &
                            "	[TaxModeID] [varchar](100) NULL," & vbCrLf &
                            "	[LedgerId] [decimal](18, 0) NULL," & vbCrLf &
                            "	[Party] [varchar](100) NULL," & vbCrLf &
                            "	[Discount] [money] NULL," & vbCrLf &
                            "	[TaxAmt] [money] NULL," & vbCrLf &
                            "	[GrossAmt] [money] NULL," & vbCrLf &
                            "	[BillAmt] [money] NULL," & vbCrLf &
                            "	[Cancelled] [numeric](18, 0) NULL," & vbCrLf &
                            "	[OtherExpense] [float] NULL," & vbCrLf &
                            "	[SalesManID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[Taxable] [float] NULL," & vbCrLf &
                            "	[NonTaxable] [float] NULL," & vbCrLf &
                            "	[ItemDiscountTotal] [float] NULL," & vbCrLf &
                            "	[RoundOff] [float] NULL," & vbCrLf &
                            "	[UserNarration] [varchar](500) NULL," & vbCrLf &
                            "	[SortNumber] [numeric](18, 0) NULL," & vbCrLf &
                            "	[VchTypeID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[CCID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[CurrencyID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[PartyAddress] [varchar](500) NULL," & vbCrLf &
                            "	[UserID] [int] NULL," & vbCrLf &
                            "	[AgentID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[CashDiscount] [float] NULL," & vbCrLf &
                            "	[DPerType_ManualCalc_Customer] [numeric](18, 0) NULL," & vbCrLf &
                            "	[NetAmount] [float] NULL," & vbCrLf &
                            "	[RefNo] [varchar](100) NULL," & vbCrLf &
                            "	[CashPaid] [numeric](18, 0) NULL," & vbCrLf &
                            "	[CardPaid] [numeric](18, 0) NULL," & vbCrLf &
                            "	[blnWaitforAuthorisation] [numeric](18, 0) NULL," & vbCrLf &
                            "	[UserIDAuth] [numeric](18, 0) NULL," & vbCrLf &
                            "	[BillTime] [datetime] NULL," & vbCrLf &
                            "	[ImplementingStateCode] [varchar](50) NULL," & vbCrLf &
                            "	[GSTType] [varchar](50) NULL," & vbCrLf &
                            "	[CGSTTotal] [float] NULL," & vbCrLf &
                            "	[SGSTTotal] [float] NULL," & vbCrLf &
                            "	[IGSTTotal] [float] NULL," & vbCrLf &
                            "	[PartyGSTIN] [varchar](50) NULL," & vbCrLf &
                            "	[BillType] [varchar](50) NULL," & vbCrLf &
                            "	[blnHold] [numeric](18, 0) NULL," & vbCrLf &
                            "	[PriceListID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[EffectiveDate] [datetime] NULL," & vbCrLf &
                            "	[partyCode] [varchar](150) NULL," & vbCrLf &
                            "	[Email] [varchar](100) NULL," & vbCrLf &
                            "	[TaxType] [varchar](50) NULL," & vbCrLf &
                            "	[QtyTotal] [float] NULL," & vbCrLf &
                            "	[Rate] [float] NULL," & vbCrLf &
                            "	[Batch] [varchar](50) NULL," & vbCrLf &
                            "	[TaxPer] [float] NULL," & vbCrLf &
                            "	[TaxAmount] [float] NULL," & vbCrLf &
                            "	[SlNo] [numeric](18, 0) NULL," & vbCrLf &
                            "	[Free] [float] NULL," & vbCrLf &
                            "	[SerialNos] [varchar](5000) NULL," & vbCrLf &
                            "	[ItemDiscount] [float] NULL," & vbCrLf &
                            "	[iCessOnTax] [float] NULL," & vbCrLf &
                            "	[Expiry] [datetime] NULL," & vbCrLf &
                            "	[ItemDiscountPer] [float] NULL," & vbCrLf &
                            "	[ITaxableAmount] [float] NULL," & vbCrLf &
                            "	[INetAmount] [float] NULL," & vbCrLf &
                            "	[CGSTTaxAmt] [float] NULL," & vbCrLf &
                            "	[SGSTTaxAmt] [float] NULL," & vbCrLf &
                            "	[IGSTTaxAmt] [float] NULL," & vbCrLf &
                            "	[iRateDiscPer] [float] NULL," & vbCrLf &
                            "	[iRateDiscount] [float] NULL," & vbCrLf &
                            "	[blnQtyIN] [numeric](18, 0) NULL," & vbCrLf &
                            "	[IcessPercent] [float] NULL," & vbCrLf &
                            "	[IcessAmt] [float] NULL," & vbCrLf &
                            "	[IQtyCompCessPer] [float] NULL," & vbCrLf &
                            "	[IQtyCompCessAmt] [float] NULL," & vbCrLf &
                            "	[StockMRP] [float] NULL," & vbCrLf &
                            "	[BaseCRate] [float] NULL," & vbCrLf &
                            "	[ExcelQOH] [float] NULL," & vbCrLf &
                            "	[ccName] [varchar](50) NULL," & vbCrLf &
                            "	[Description1] [varchar](500) NULL," & vbCrLf &
                            "	[Description2] [varchar](500) NULL," & vbCrLf &
                            "	[Description3] [varchar](500) NULL," & vbCrLf &
                            "	[VchID] [float] NULL," & vbCrLf &
                            "	[VchDate] [datetime] NULL," & vbCrLf &
                            "	[vchTime] [datetime] NULL," & vbCrLf &
                            "	[DrLID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[CrLID] [numeric](18, 0) NULL," & vbCrLf &
                            "	[RefID] [varchar](100) NULL," & vbCrLf &
                            "	[VCHNO] [varchar](100) NULL," & vbCrLf &
                            "	[AmountD] [float] NULL," & vbCrLf &
                            "	[AmountC] [float] NULL," & vbCrLf &
                            "	[Optional] [numeric](18, 0) NULL," & vbCrLf &
                            "	[Reconciled] [numeric](18, 0) NULL," & vbCrLf &
                            "	[ReconcileDate] [datetime] NULL," & vbCrLf &
                            "	[Conversion] [float] NULL" & vbCrLf &
                            ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]")
                    ' Called only after all three CREATE TABLE statements have run through cn, so
                    ' the import starts with the staging tables in place.
                    ImportToTempTableExcelMultiple()
                End If
            ' Covers the empty value set in Load and every other source picked in the grid. For
            ' these, the button does nothing beyond showing this prompt.
            Case Else
                MessageBox.Show("Please Select Excel Migration")
        End Select
    End Sub
    ''' <summary>
    ''' Keeps btnMultipleExcel usable only while ChkAddExcel is ticked. Because the click handler
    ''' checks the same box again, both guards must agree before any table is created.
    ''' </summary>
    Private Sub ChkAddExcel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAddExcel.CheckedChanged
        If Me.ChkAddExcel.Checked = True Then
            Me.btnMultipleExcel.Enabled = True
        Else
            Me.btnMultipleExcel.Enabled = False
        End If
    End Sub
    Private Sub LabelDCS2_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Declared Async Sub so the log write can be awaited without blocking the UI thread. At the
    ''' first Await that does not finish at once, control returns to the caller. The rest of the
    ''' setup (grid rows, server name, temp-table check) then resumes on the UI thread once the log
    ''' write completes.
    ''' </summary>
    Private Async Sub frmDataMigration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This outer Try ends in an empty Catch. Any exception after this point stops the
        ' remaining setup without a message, and the form still opens with whatever setup had
        ' finished by then.
        Try
            ' New wrappers are assigned to cn, OldCn and cn1 each time the form loads.
            ' btnMultipleExcel_Click runs its CREATE TABLE statements through cn, so it depends on
            ' this line having run.
            cn = New sqlControl
            OldCn = New sqlControl
            cn1 = New sqlControl
            Dim row As New DataGridViewRow
            Dim cell As New DataGridViewTextBoxCell
            Dim objLanguage As New mylanguage
            Dim obj As New mdlMain.WindowStyles
            ' This inner Try means a failure while applying the language or window colours is
            ' shown to the user but does not stop the rest of the load.
            Try
                objLanguage.SetLanguageinForm(Me)
                obj.changewindowColor(Me, tlpWelcome)

            Catch ex As Exception
                ' Only the exception text is shown; execution then continues with the
                ' migration-type reset below.
                MsgBox(ex.Message)
            End Try
            'migration type set to empty
            mMigrationType = ""

            ' These fonts are set after SetLanguageinForm and changewindowColor, so these sizes
            ' override anything those calls assigned to the two banner labels.
            lblbanner1.Font = New Font("Segoe UI", 14.0F, FontStyle.Regular)
            lblbanner0.Font = New Font("Segoe UI", 16.0F, FontStyle.Regular)
            'start log 
            CreateLogFile()

            ' Awaited after CreateLogFile, so the start entry is written to the log just created.
            Await AddLog("Migration Log Started", False)
            'indent datagridview 
            dgvMigrationType.BackgroundColor = My.Settings.MyContrastColor
            ' A single column holds each source name. The column header is set to 4 pixels high,
            ' so it is barely visible above the rows.
            dgvMigrationType.ColumnCount = 1
            dgvMigrationType.ColumnHeadersHeight = 4

            ' Splits the grid height, less a 20-pixel margin, evenly across the six rows added
            ' below. For example, Height 320 gives (320 - 20) / 6 = 50, while Height 325 gives 305
            ' / 6 = 50.83, which Int truncates to 50 before CInt.
            Dim RowHeightInt = CInt(Int(Val(dgvMigrationType.Height - 20) / 6))

            ' Rows.Add returns the index of the new row, which is used here to colour its only
            ' cell. The next two lines reach the same row through Rows.Count - 2, because the
            ' trailing new-row placeholder is still shown at this point. After this first add,
            ' Count is 2 (row 0 plus the placeholder), so Count - 2 = 0.
            dgvMigrationType.Rows(dgvMigrationType.Rows.Add("ExcelMigration")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
            ' Each source row gets a code, stored as a string in the Tag of its cell.
            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).Cells(0).Tag = "0"

            ' MinimumHeight is used, so each row is at least RowHeightInt tall and the six rows
            ' together roughly fill the grid height.
            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).MinimumHeight = RowHeightInt

            dgvMigrationType.Rows(dgvMigrationType.Rows.Add("IBIZ STD 5.4")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).Cells(0).Tag = "1"
            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).MinimumHeight = RowHeightInt

            ' The tags assigned across the six rows are "0", "1", "3", "31", "33" and "1", stored
            ' exactly as written.
            dgvMigrationType.Rows(dgvMigrationType.Rows.Add("IBIZ ERP 2.7")).Cells(0).Style.BackColor = My.Settings.MyContrastColor

            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).Cells(0).Tag = "3"

            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).MinimumHeight = RowHeightInt

            dgvMigrationType.Rows(dgvMigrationType.Rows.Add("IBIZ PRO")).Cells(0).Style.BackColor = My.Settings.MyContrastColor

            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).Cells(0).Tag = "31"

            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).MinimumHeight = RowHeightInt

            dgvMigrationType.Rows(dgvMigrationType.Rows.Add("IBIZ ERP 4.5")).Cells(0).Style.BackColor = My.Settings.MyContrastColor

            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).Cells(0).Tag = "33"

            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).MinimumHeight = RowHeightInt

            ' This sixth row reuses the second row's tag "1". Code that reads the Tag alone cannot
            ' tell these two rows apart; only their text differs.
            dgvMigrationType.Rows(dgvMigrationType.Rows.Add("IBIZ STD 5.4 Dubai")).Cells(0).Style.BackColor = My.Settings.MyContrastColor

            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).Cells(0).Tag = "1"

            dgvMigrationType.Rows(dgvMigrationType.Rows.Count - 2).MinimumHeight = RowHeightInt

            ' With row headers hidden, the single column can take the grid width minus the same
            ' 20-pixel margin used for the row heights.
            dgvMigrationType.RowHeadersVisible = False

            dgvMigrationType.Columns(0).Width = dgvMigrationType.Width - 20

            ' Turned off only after every row has been added. The Count - 2 addressing above
            ' relies on the placeholder being the last row. If it were turned off earlier, Count -
            ' 2 would point at the row before the one just added, and at -1 after the first add.
            dgvMigrationType.AllowUserToAddRows = False

            dgvMigrationType.BackColor = My.Settings.MyContrastColor
            dgvMigrationType.BackgroundColor = My.Settings.MyContrastColor

            dgvMigrationType.RowHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor

            ' BackgroundColor is assigned three times during the load, and this last assignment is
            ' the one that stays. The empty area below the rows therefore matches the form's
            ' background rather than the contrast colour.
            dgvMigrationType.BackgroundColor = Me.BackColor


            ' Needed for the header colour on the next line to take effect. While header visual
            ' styles are enabled, the system theme draws the column header and ignores
            ' ColumnHeadersDefaultCellStyle.BackColor.
            dgvMigrationType.EnableHeadersVisualStyles = False
            dgvMigrationType.ColumnHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor

            ' Unselected cells use the contrast colour and the selected source turns WhiteSmoke,
            ' with black text in both states, so the current choice stands out from the other
            ' rows.
            With dgvMigrationType.DefaultCellStyle
                .ForeColor = Color.Black
                .BackColor = My.Settings.MyContrastColor
                .SelectionForeColor = Color.Black
                .SelectionBackColor = Color.WhiteSmoke
            End With

            ' Sets only the displayed text, not a chosen item, so no entry of the combo box is
            ' selected by this line.
            ComboBoxDCS1.Text = "Select"
            ' The server box starts from the SQL Server name held by DCSApp.
            cmbServer.Text = DCSApp.SqlServerName

            ' The defaults assume the staging table is empty: the label says so and
            ' btnOpenMigration stays disabled. Only the count check below can change both.
            lblTempMigration.Text = "No data found in temporary table. Please do fresh migration."
            btnOpenMigration.Enabled = False
            'check whether existing data remain in temp table
            Dim cnNew As New sqlControl
            ' This count uses its own sqlControl rather than cn. If this call throws, for example
            ' because migratedata does not exist, the outer empty Catch takes the exception and
            ' the defaults set above stay as they are.
            cnNew.Open("Select count(*) as RecCount From migratedata")
            ' SELECT COUNT(*) returns exactly one row even when the table is empty, so this check
            ' only guards the read of RecCount.
            If Not cnNew.eof Then
                ' Any positive count, even 1, switches the label and enables reopening the
                ' leftover rows. A count of 0 keeps the defaults.
                If CDbl(cnNew("RecCount")) > 0 Then
                    lblTempMigration.Text = "Data found in temporary table. Open temporary table and fill imported data."
                    btnOpenMigration.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
