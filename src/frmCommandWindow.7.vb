' Upgrades an existing SQL Server schema in one click by running a fixed sequence of DDL
' statements through a single sqlControl instance. The statements add unique indexes, change
' column types, create primary keys and default constraints, add foreign keys and build lookup
' indexes. Order matters: columns are retyped and blocking keys are dropped before the constraints
' that depend on them are added, and a primary key is created before foreign keys point at it.
' Errors are never raised, because each failing statement is skipped and the next one runs, so the
' handler can be clicked again on a database that already has some of these objects. A wait cursor
' is shown during the run and a notification is raised at the end.
Partial Public Class frmCommandWindow
    Inherits Form


    Private Sub btnSetforeignkeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetforeignkeys.Click

        ' Every Execute below continues past its own failure, such as creating a constraint that
        ' already exists. A failed prerequisite, such as a column change, also lets the constraint
        ' that depends on it fail quietly, and no result is checked.
        On Error Resume Next


        ' One object runs every statement in sequence; its ShowExceptionAutomatically flag is
        ' cleared before the first call.
        Dim cn As New sqlControl

        cn.ShowExceptionAutomatically = False
        Me.Cursor = Cursors.WaitCursor


        ' A unique index on MnfName rejects a second manufacturer with the same name; if
        ' duplicates already exist, the creation fails and is skipped.
        cn.Execute(" CREATE UNIQUE NONCLUSTERED INDEX IX_tblManufacturer ON dbo.tblManufacturer	(	MnfName	) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")
        cn.Execute("ALTER TABLE dbo.tblManufacturer SET (LOCK_ESCALATION = TABLE)")
        ' Uniqueness covers the pair, so one HSNCODE may appear with TaxClassID 1 and with 2, but
        ' not twice with 1.
        cn.Execute("  ALTER TABLE dbo.tblHSNCode ADD CONSTRAINT     IX_tblHSNCode UNIQUE NONCLUSTERED 	(	HSNCODE,    TaxClassID	) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] ")
        cn.Execute("ALTER TABLE dbo.tblHSNCode SET (LOCK_ESCALATION = TABLE)")

        ' Both voucher ledger columns are changed to Decimal before the foreign keys to
        ' tblLedger.LID are added, since SQL Server requires a foreign key column to match the
        ' referenced column's type.
        cn.Execute(" alter table tblVoucher Alter COLUMN  CrLID Decimal")
        cn.Execute(" alter table tblVoucher Alter COLUMN  DrLID Decimal")
        cn.Execute(" ALTER TABLE [dbo].[tblVoucher]  WITH CHECK ADD  CONSTRAINT [FK_tblVoucher_tblLedgerDR] FOREIGN KEY([DrLID]) REFERENCES [dbo].[tblLedger] ([LID])")
        ' Only the credit-side key cascades updates; the debit-side key added just before it uses
        ' the default behaviour.
        cn.Execute("ALTER TABLE [dbo].[tblVoucher]  WITH CHECK ADD  CONSTRAINT [FK_tblVoucher_tblLegder] FOREIGN KEY([CrLID]) REFERENCES [dbo].[tblLedger] ([LID]) ON UPDATE CASCADE")
        ' Same type alignment as the voucher columns, done before the agent foreign key is added.
        cn.Execute("alter table tblAgent Alter COLUMN  LID Decimal")
        cn.Execute("ALTER TABLE dbo.tblAgent ADD CONSTRAINT 	FK_tblAgent_tblLedger FOREIGN KEY(	LID	) REFERENCES dbo.tblLedger	(	LID	) ON UPDATE  NO ACTION 	 ON DELETE  NO ACTION ")
        cn.Execute("drop index CIDX_tblSales on tblSales ")
        cn.Execute("drop index PK_tblUserMaster on tbluserMaster")
        cn.Execute("drop index PK_tblStates on tblStates")
        ' This index is recreated further down over InvDate, InvId, InvNo, CCID and UserID, after
        ' CCID and UserID have been retyped; SQL Server will not alter a column that an index
        ' still uses.
        cn.Execute("DROP INDEX IX_tblSales_InvDate_ClIndex ON tblSales")
        ' A primary key column must be NOT NULL, so ID is altered first. The key then has to exist
        ' before the four foreign keys that reference tblOffer(ID) can be added.
        cn.Execute("alter table dbo.tblOffer ALTER COLUMN ID Numeric Not NULL")
        cn.Execute("ALTER TABLE dbo.tblOffer ADD CONSTRAINT	PK_tblOffer PRIMARY KEY CLUSTERED 	(	ID	) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")
        cn.Execute("ALTER TABLE dbo.tblGiftVoucher ADD CONSTRAINT	FK_tblGiftVoucher_tblOffer FOREIGN KEY	(	OfferID	) REFERENCES dbo.tblOffer	(	ID	) ON UPDATE  CASCADE 	 ON DELETE  NO ACTION ")
        ' Ledger rows point at an offer through CustomerCardID. Updating an offer ID cascades here
        ' and in the other offer-linked tables, while deleting a referenced offer is refused.
        cn.Execute("ALTER TABLE dbo.tblLedger ADD CONSTRAINT	FK_tblLedger_tblOffer FOREIGN KEY	(	CustomerCardID	) REFERENCES dbo.tblOffer	(	ID	) ON UPDATE  CASCADE 	 ON DELETE  NO ACTION ")
        cn.Execute("ALTER TABLE dbo.tblOfferCumilativeItems ADD CONSTRAINT	FK_tblOfferCumilativeItems_tblOffer FOREIGN KEY	(	ID	) REFERENCES dbo.tblOffer	(	ID	) ON UPDATE  CASCADE	 ON DELETE  NO ACTION ")
        cn.Execute("ALTER TABLE dbo.tblOfferGift ADD CONSTRAINT	FK_tblOfferGift_tblOffer FOREIGN KEY	(	ID	) REFERENCES dbo.tblOffer	(	ID	) ON UPDATE  CASCADE 	 ON DELETE  NO ACTION ")
        ' The sales key columns are retyped before the foreign keys that reference the cost
        ' centre, currency, employee, ledger, state, voucher type and user tables are added.
        cn.Execute(" ALTER TABLE [dbo].[tblSales] alter column [LedgerId] Decimal(18,0) ")
        cn.Execute(" ALTER TABLE [dbo].[tblSales] alter column [SalesManID] numeric(18,0) ")
        cn.Execute("ALTER TABLE tblItemMaster add  ItemCodeUniCode nvarchar(50)")


        cn.Execute(" ALTER TABLE [dbo].[tblSales] alter column [VchTypeID] numeric(18,0) ")
        cn.Execute(" ALTER TABLE [dbo].[tblSales] alter column CCID numeric(18,0) ")
        cn.Execute(" ALTER TABLE [dbo].[tblSales] alter column [CurrencyID] numeric(18,0) ")
        cn.Execute(" ALTER TABLE [dbo].[tblSales] alter column [UserID] int")
        ' The user master column is retyped to int alongside the sales column, so the
        ' sales-to-user foreign key joins matching types.
        cn.Execute(" ALTER TABLE [dbo].[tbluserMaster] alter column [UserID] int")
        cn.Execute(" ALTER TABLE [dbo].[tblSales] alter column [StateID] numeric(18,0) ")

        ' Default constraints apply only when an insert omits the column, and existing rows keep
        ' their values; for example, a new sale inserted without SortNumber gets 1.
        cn.Execute("ALTER TABLE [dbo].[tblSales] ADD  CONSTRAINT [DF__tblSales__ItemDi__03BB8E22]  DEFAULT ((0)) FOR [ItemDiscountTotal]")
        cn.Execute("ALTER TABLE [dbo].[tblSales] ADD  CONSTRAINT [DF__tblSales__Credit__0F2D40CE]  DEFAULT ((0)) FOR [CreditCardAmt]")
        cn.Execute("ALTER TABLE [dbo].[tblSales] ADD  CONSTRAINT [DF__tblSales__Credit__10216507]  DEFAULT ('') FOR [CreditCardNo]")
        cn.Execute("ALTER TABLE [dbo].[tblSales] ADD  CONSTRAINT [DF__tblSales__SortNu__6C6E1476]  DEFAULT ((1)) FOR [SortNumber]")
        cn.Execute("ALTER TABLE [dbo].[tblSales] ADD  CONSTRAINT [DF__tblSales__jobCar__5649C92D]  DEFAULT ((0)) FOR [jobCardID]")
        cn.Execute("ALTER TABLE [dbo].[tblSales] ADD  CONSTRAINT [DF__tblSales__Quickc__5832119F]  DEFAULT ((0)) FOR [QuickcashReceipt]")

        ' Each key is added WITH CHECK, which validates existing rows, so a sale with an unmatched
        ' AgentID makes the add fail. The CHECK CONSTRAINT that follows enables the key, and ON
        ' UPDATE CASCADE rewrites the sales column when the referenced key changes.
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblAgent] FOREIGN KEY([AgentID]) REFERENCES [dbo].[tblAgent]([AgentID]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSales] CHECK CONSTRAINT [FK_tblSales_tblAgent]")
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblCCID] FOREIGN KEY([CCID]) REFERENCES [dbo].[tblCostCentre]([CCID]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSales] CHECK CONSTRAINT [FK_tblSales_tblCCID]")
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblCurrency] FOREIGN KEY([CurrencyID]) REFERENCES [dbo].[tblCurrency]([CurrencyID]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSales] CHECK CONSTRAINT [FK_tblSales_tblCurrency]")
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblEmployee] FOREIGN KEY([SalesManID]) REFERENCES [dbo].[tblEmployee]([EmpID]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSales] CHECK CONSTRAINT [FK_tblSales_tblEmployee]")
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblLedgerID] FOREIGN KEY([LedgerId]) REFERENCES [dbo].[tblLedger]([LID]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSales] CHECK CONSTRAINT [FK_tblSales_tblLedgerID]")
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblState] FOREIGN KEY([StateID]) REFERENCES [dbo].[tblStates]([StateId]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSales] CHECK CONSTRAINT [FK_tblSales_tblState]")
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblVchTypeid] FOREIGN KEY([VchTypeID]) REFERENCES [dbo].[tblVchType]([VchTypeID]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSales] CHECK CONSTRAINT [FK_tblSales_tblVchTypeid]")
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblUSERid] FOREIGN KEY([USERID]) REFERENCES [dbo].[tblUserMaster]([USERID]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSales] CHECK CONSTRAINT [FK_tblSales_tblUSERid]")

        cn.Execute(" CREATE NONCLUSTERED INDEX IX_tblSales_InvDate_ClIndex ON tblSales	(InvDate,InvId,InvNo,CCID,UserID()) WITH( STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")

        ' Sales lines are tied to their header and to the item master, and both keys cascade
        ' updates down to tblSalesItem.
        cn.Execute("ALTER TABLE [dbo].[tblSalesItem]  WITH CHECK ADD  CONSTRAINT [FK_tblSalesItem_tblSales] FOREIGN KEY([InvID]) REFERENCES [dbo].[tblSales]([InvId]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSalesItem] CHECK CONSTRAINT [FK_tblSalesItem_tblSales]")
        cn.Execute("ALTER TABLE [dbo].[tblSalesItem]  WITH CHECK ADD  CONSTRAINT [FK_tblSalesItem_tblitenmaster] FOREIGN KEY([ItemId]) REFERENCES [dbo].[tblItemMaster]([ItemID]) ON UPDATE CASCADE")
        cn.Execute("ALTER TABLE [dbo].[tblSalesItem] CHECK CONSTRAINT [FK_tblSalesItem_tblitenmaster]")

        cn.Execute("ALTER TABLE [dbo].[tbluserMaster]  WITH CHECK ADD  CONSTRAINT [PK_tblStates] PRIMARY KEY CLUSTERED ( [StateId] Asc)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")
        ' Puts PK_tblUserMaster back over UserID, as a nonclustered key, after that column was
        ' retyped.
        cn.Execute("ALTER TABLE [dbo].[tbluserMaster]  WITH CHECK ADD  CONSTRAINT [PK_tblUserMaster] PRIMARY KEY NONCLUSTERED ([UserID] Asc)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")

        ' Adding a column fails once it already exists, so on a repeat run these two statements
        ' are simply skipped.
        cn.Execute("alter table tblitemmaster add Qty float")
        cn.Execute("alter table tblItemStock add Qty float")


        ' The item-to-unit foreign key is removed first, because SQL Server will not drop a
        ' primary key that a foreign key still references. The key and the unique name constraint
        ' are then dropped so that both columns can be altered.
        cn.Execute(" ALTER TABLE [dbo].[tblItemMaster]  WITH CHECK drop  CONSTRAINT [FK_tblItemMaster_tblUnit]")
        cn.Execute(" ALTER TABLE [dbo].[tblUnit] Drop CONSTRAINT [PK_tblUnit]")
        cn.Execute(" ALTER TABLE [dbo].[tblUnit] Drop CONSTRAINT [IX_tblUnit] ")

        cn.Execute(" ALTER TABLE [dbo].[tblUnit] alter column [UnitID] numeric(18,0) NOT NULL")
        cn.Execute(" ALTER TABLE [dbo].[tblUnit] alter column [UnitName] [varchar](50)  NULL")

        ' The key and the unique constraint are re-created on the retyped columns; SQL Server's
        ' unique constraint admits only one NULL UnitName.
        cn.Execute(" ALTER TABLE [dbo].[tblUnit] ADD CONSTRAINT [PK_tblUnit] PRIMARY KEY CLUSTERED ( [UnitID ] Asc )WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")
        cn.Execute(" ALTER TABLE [dbo].[tblUnit] ADD  CONSTRAINT [IX_tblUnit] UNIQUE NONCLUSTERED (  [UnitName] Asc) WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")
        ' Dropping and re-adding the item-to-unit key binds it to the new primary key, and the tax
        ' class key on the HSN detail table is rebuilt the same way.
        cn.Execute(" ALTER TABLE [dbo].[tblItemMaster]   drop  CONSTRAINT [FK_tblItemMaster_tblUnit] ")
        cn.Execute("ALTER TABLE [dbo].[tblHSNCodeDetail]  drop  CONSTRAINT [FK_tblHSNCodeDetail_tblTaxclass] ")
        cn.Execute(" ALTER TABLE [dbo].[tblItemMaster]   ADD  CONSTRAINT [FK_tblItemMaster_tblUnit] FOREIGN KEY([UNITID]) REFERENCES [dbo].[tblUnit]([UnitID]) ")
        cn.Execute("ALTER TABLE [dbo].[tblHSNCodeDetail]  ADD  CONSTRAINT [FK_tblHSNCodeDetail_tblTaxclass] FOREIGN KEY([TaxClassID]) REFERENCES [dbo].[tblTaxClass]([TaxClassID]) ")

        ' The self-referencing item key is removed, and a manufacturer key on MNFID is added.
        cn.Execute(" ALTER TABLE [dbo].[tblItemMaster]   drop  CONSTRAINT [FK_tblItemMaster_tblItemMaster] ")
        cn.Execute("ALTER TABLE [dbo].[tblItemMaster]   ADD  CONSTRAINT [FK_tblItemMaster_tblManufacturer] FOREIGN KEY([MNFID]) REFERENCES [dbo].[tblManufacturer]([MnfID]) ")

        ' A group item row references the item master twice, once for the finished item and once
        ' for the raw material, so both IDs must exist in tblItemMaster.
        cn.Execute(" ALTER TABLE [dbo].[tblGroupItemMaster]  WITH CHECK ADD  CONSTRAINT [FK_tblGroupItemMaster_tblItemMaster] FOREIGN KEY([FinishedItemID]) REFERENCES [dbo].[tblItemMaster]([ItemID])")
        cn.Execute("ALTER TABLE [dbo].[tblGroupItemMaster] CHECK CONSTRAINT [FK_tblGroupItemMaster_tblItemMaster]")
        cn.Execute("ALTER TABLE [dbo].[tblGroupItemMaster]  WITH CHECK ADD  CONSTRAINT [FK_tblGroupItemMaster_tblItemMasterRaw] FOREIGN KEY([RawMaterialItemID]) REFERENCES [dbo].[tblItemMaster]([ItemID])")
        cn.Execute("ALTER TABLE [dbo].[tblGroupItemMaster] CHECK CONSTRAINT [FK_tblGroupItemMaster_tblItemMasterRaw]")

        ' This index is non-unique, so the same INVNO may repeat across voucher types.
        cn.Execute("CREATE INDEX IX_tblSales ON tblsales (INVNO , VchTypeID)")

        ' Fails, and is skipped, if two offers already share an OfferName.
        cn.Execute("CREATE UNIQUE NONCLUSTERED INDEX [IX_tblOffer] ON [dbo].[tblOffer](        [OfferName] Asc)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, SORT_IN_TEMPDB = OFF, IGNORE_DUP_KEY = OFF, DROP_EXISTING = OFF, ONLINE = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]")

        ' Six transaction tables are tied to tblTaxMode. None of these keys cascades, so changing
        ' a referenced TaxModeID is refused while rows use it.
        cn.Execute("ALTER TABLE [dbo].[tblSales]  WITH CHECK ADD  CONSTRAINT [FK_tblSales_tblTaxMode] FOREIGN KEY([TaxModeID]) REFERENCES [dbo].[tblTaxMode]([TaxModeID]) ")
        cn.Execute("ALTER TABLE [dbo].[tblPurchase]  WITH CHECK ADD  CONSTRAINT [FK_tblPurchase_tblTaxMode] FOREIGN KEY([TaxModeID]) REFERENCES [dbo].[tblTaxMode]([TaxModeID]) ")
        cn.Execute("ALTER TABLE [dbo].[tblStockJournal]  WITH CHECK ADD  CONSTRAINT [FK_tblStockJournal_tblTaxMode] FOREIGN KEY([TaxModeID]) REFERENCES [dbo].[tblTaxMode]([TaxModeID]) ")
        cn.Execute("ALTER TABLE [dbo].[tblOrder]  WITH CHECK ADD  CONSTRAINT [FK_tblOrder_tblTaxMode] FOREIGN KEY([TaxModeID]) REFERENCES [dbo].[tblTaxMode]([TaxModeID]) ")
        cn.Execute("ALTER TABLE [dbo].[tblAccVoucher]  WITH CHECK ADD  CONSTRAINT [FK_tblAccVoucher_tblTaxMode] FOREIGN KEY([TaxModeID]) REFERENCES [dbo].[tblTaxMode]([TaxModeID]) ")
        cn.Execute("ALTER TABLE [dbo].[tblRepacking]  WITH CHECK ADD  CONSTRAINT [FK_tblRepacking_tblTaxMode] FOREIGN KEY([TaxModeID]) REFERENCES [dbo].[tblTaxMode]([TaxModeID]) ")
        ' Plain nonclustered lookup indexes on the history and sales keys.
        cn.Execute("CREATE INDEX IX_tblItemHistory_1 ON tblItemHistory (RefId)")
        cn.Execute("CREATE INDEX IX_tblSales_1 ON tblsales (VchTypeID) ")
        cn.Execute("CREATE INDEX IX_tblSalesItem_1 ON tblSalesItem (InvID)")
        cn.Execute("CREATE INDEX IX_tblSalesItem_2 ON tblSalesItem (ItemId)")
        cn.Execute("CREATE INDEX IX_tblSalesItem ON tblSalesItem (Id)")
        cn.Execute("CREATE INDEX IX_tblItemHistory_2 ON tblItemHistory (UniqueID )")

        ' Widens the ledger name and alias to 200 characters.
        cn.Execute("alter table tblledger alter column LName varchar(200) ")
        cn.Execute("alter table tblledger alter column LAliasName varchar(200) ")

        ' This line is reached even when statements have failed, so the cursor is always restored
        ' and the notification always reports the upgrade, whatever actually succeeded.
        Me.Cursor = Cursors.Default
        NotifyIcon("Foreign Keys Settings", "Database is Upgraded for Foregin Keys", 5000)


    End Sub

End Class
