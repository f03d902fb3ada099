' Turns a saved sales or purchase invoice into accounting vouchers. AccountsPosting reads the
' invoice's item totals grouped by tax rate and picks the party ledger from the payment mode. It
' stages every posting line (round-off, other expense, cash discount, agent commission, taxable,
' tax and cess) in an in-memory grid. It then walks that grid and calls VoucherInsert for each
' non-zero line, followed by one voucher per payment tender from the cash desk record and one per
' extra-charge row. It depends on class state set before the call, such as ParentVchtypeID, MOP,
' LedgerID, INTERSTATE, CalculationID and mytrans, and on the invoice already being saved under
' MaxID.
Partial Public Class clsSalesDetails

    ''' <summary>
    ''' Returns True once all vouchers have been passed to VoucherInsert and False if any step
    ''' throws; rs is reused first for the grouped item totals and later for the cash desk split.
    ''' </summary>
    Private Function AccountsPosting(ByVal rs As sqlControl, ByVal MaxID As Long) As Boolean
        Dim DrLedgerPosting As Long
        ' The grid is never shown; it only serves as a scratch table. Rows.Add fills cells by
        ' position in this column order, so a staged row reads as description, rate, amount,
        ' DRLID, its label, CrLID, its label.
        Dim PostingDataGridView As New System.Windows.Forms.DataGridView
        PostingDataGridView.Columns.Add("DESC", "DESC")
        PostingDataGridView.Columns.Add("TaxPer", "TaxPer")
        PostingDataGridView.Columns.Add("Amount", "Amount")
        PostingDataGridView.Columns.Add("DRLID", "DRLID")
        PostingDataGridView.Columns.Add("DrLedger", "DrLedger")
        PostingDataGridView.Columns.Add("CrLID", "CrLID")
        PostingDataGridView.Columns.Add("CrLedger", "CrLedger")
        ' Only these four voucher types are posted; any other type leaves the function before any
        ' query with its default result of False.
        If Not (ParentVchtypeID = vbEnum.ModuleTypeEnum.TAXSALES Or ParentVchtypeID = vbEnum.ModuleTypeEnum.TAXPURCHASE Or ParentVchtypeID = vbEnum.ModuleTypeEnum.RETAILSALERETURN Or ParentVchtypeID = vbEnum.ModuleTypeEnum.TAXPURCHASERETURN) Then Exit Function


        Try

            ' One result row comes back per distinct mix of GST, cess and flood-cess rates. Master
            ' fields such as RoundOff, OtherExpense and CashDiscount repeat on every row, so the
            ' current row supplies them below. The table names are substituted at run time, so the
            ' same query serves whichever master and detail tables the class is set to.
            rs.Open("SELECT        TOP (100) PERCENT tblSalesItem.TaxPer, SUM(tblSalesItem.TaxAmount) AS TaxAmount, SUM(tblSalesItem.ITaxableAmount) AS ITaxableAmount, " _
                       & "SUM(tblSalesItem.INetAmount) AS INetAmount, tblSalesItem.CGSTTaxPer, SUM(tblSalesItem.CGSTTaxAmt) AS CGSTTaxAmt, tblSalesItem.SGSTTaxPer, " _
                       & "SUM(tblSalesItem.SGSTTaxAmt) AS SGSTTaxAmt, tblSalesItem.IGSTTaxPer, SUM(tblSalesItem.IGSTTaxAmt) AS IGSTTaxAmt, tblSalesItem.IcessPercent, SUM(tblSalesItem.IcessAmt) AS IcessAmt," _
                       & "tblSalesItem.IFloodcessPer, SUM(tblSalesItem.IfloodcessAmt) AS IfloodcessAmt, tblSalesItem.IQtyCompCessPer, SUM(tblSalesItem.IQtyCompCessAmt) AS IQtyCompCessAmt, RoundOff, OtherExpense, TBLSALES.Discount, ItemDiscountTotal, CashDiscount " _
                       & " FROM  " & strDetailTableName & " as  tblSalesItem INNER JOIN  " & strMasterTableName & " as tblSales ON tblSalesItem.InvID = TBLSALES.InvId " _
                       & " WHERE(tblSalesItem.InvID = " & Val(MaxID) & ") GROUP BY tblSalesItem.TaxPer, tblSalesItem.SGSTTaxPer, tblSalesItem.IGSTTaxPer, tblSalesItem.IcessPercent, tblSalesItem.IQtyCompCessPer, IFloodcessPer,tblSalesItem.CGSTTaxPer, " _
                       & "RoundOff,OtherExpense, TBLSALES.Discount, ItemDiscountTotal, CashDiscount ORDER BY IGSTTaxAmt ")
            PostingDataGridView.Rows.Clear()

            ' Picks the party ledger for this invoice. CASH uses fixed ledger 3, CREDIT or MIXED
            ' use LedgerID, and COUNTER uses 100 or 101. Any other MOP text leaves DrLedgerPosting
            ' at 0.
            Select Case ParentVchtypeID
                Case vbEnum.ModuleTypeEnum.TAXSALES, vbEnum.ModuleTypeEnum.TAXPURCHASERETURN

                    ' An empty or zero LedgerID falls back to 101 on the sales side and, below, to
                    ' 100 on the purchase side. The assignment changes the class field, so later
                    ' code (the payment split) sees the default too.
                    If Val(LedgerID) = 0 Then LedgerID = 101
                    If MOP.ToUpper = "CASH" Then
                        DrLedgerPosting = 3
                    ElseIf MOP.ToUpper = "CREDIT" Or MOP.ToUpper = "MIXED" Then
                        DrLedgerPosting = Val(LedgerID)
                    ElseIf MOP.ToUpper = "COUNTER" Then
                        Select Case ParentVchtypeID
                            Case vbEnum.ModuleTypeEnum.TAXPURCHASE, vbEnum.ModuleTypeEnum.RETAILSALERETURN
                                DrLedgerPosting = 100
                            Case Else
                                DrLedgerPosting = 101
                        End Select
                    End If
                Case vbEnum.ModuleTypeEnum.TAXPURCHASE, vbEnum.ModuleTypeEnum.RETAILSALERETURN, vbEnum.ModuleTypeEnum.ImpPurchase
                    If Val(LedgerID) = 0 Then LedgerID = 100
                    If MOP.ToUpper = "CASH" Then
                        DrLedgerPosting = 3
                    ElseIf MOP.ToUpper = "CREDIT" Or MOP.ToUpper = "MIXED" Then
                        DrLedgerPosting = Val(LedgerID)
                    ElseIf MOP.ToUpper = "COUNTER" Then
                        Select Case ParentVchtypeID
                            Case vbEnum.ModuleTypeEnum.TAXPURCHASE, vbEnum.ModuleTypeEnum.RETAILSALERETURN
                                DrLedgerPosting = 100
                            Case Else
                                DrLedgerPosting = 101
                        End Select
                    End If
            End Select

            ' Round-off is staged as an absolute value, and its sign is kept by which column holds
            ' the party. For example, with RoundOff -0.40 on a TAXSALES invoice, the party is in
            ' DRLID and ledger 20 in CrLID. The sales branch of the posting loop then debits 20
            ' and credits the party 0.40. With +0.40 the columns swap, so the party is debited.
            If Val(rs!RoundOff) < 0 Then
                PostingDataGridView.Rows.Add("RoundOff", 0, Format(Math.Abs(Val(rs!RoundOff)), DCSApp.GBizAmtClc), DrLedgerPosting, "DrLID", 20, "RoundOff")
            Else
                PostingDataGridView.Rows.Add("RoundOff", 0, Format(Math.Abs(Val(rs!RoundOff)), DCSApp.GBizAmtClc), 20, "RoundOff", DrLedgerPosting, "DrLID")
            End If

            ' Purchase-side invoices send other expense to ledger 23 and cash discount to 38.
            ' Sales-side ones use 22 and 39. The party sits in the opposite column so the posting
            ' loop can orient both the same way.
            Select Case ParentVchtypeID
                Case vbEnum.ModuleTypeEnum.TAXPURCHASE, vbEnum.ModuleTypeEnum.RETAILSALERETURN, vbEnum.ModuleTypeEnum.ImpPurchase
                    PostingDataGridView.Rows.Add("OtherExpense", 0, Format(Val(rs!OtherExpense & ""), DCSApp.GBizAmtClc), 23, "OtherExpense", DrLedgerPosting, "DRLID")
                    PostingDataGridView.Rows.Add("CashDiscount", 0, Format(Val(rs!CashDiscount & ""), DCSApp.GBizAmtClc), DrLedgerPosting, "dRLID", 38, "cashDiscount Paid")
                Case vbEnum.ModuleTypeEnum.TAXSALES, vbEnum.ModuleTypeEnum.TAXPURCHASERETURN
                    PostingDataGridView.Rows.Add("OtherExpense", 0, Format(Val(rs!OtherExpense & ""), DCSApp.GBizAmtClc), 22, "Otherincome", DrLedgerPosting, "DRLID")
                    PostingDataGridView.Rows.Add("CashDiscount", 0, Format(Val(rs!CashDiscount & ""), DCSApp.GBizAmtClc), DrLedgerPosting, "dRLID", 39, "cashDiscount Received")
                    Select Case ParentVchtypeID
                        Case vbEnum.ModuleTypeEnum.TAXSALES, vbEnum.ModuleTypeEnum.RETAILSALERETURN
                            ' Commission is staged only when the transaction enables it and the
                            ' amount is non-zero. For TAXSALES the agent ledger goes in DRLID;
                            ' otherwise ledger 44 and the agent ledger swap columns.
                            If mytrans.blnCalcAgentCommission = True And Val(AgentCommAmount) <> 0 Then
                                If ParentVchtypeID = vbEnum.ModuleTypeEnum.TAXSALES Then
                                    PostingDataGridView.Rows.Add("AgentCommission", 0, Format(Val(AgentCommAmount), DCSApp.GBizAmtClc), Val(AgentLID), "DRLID", 44, "AgentCommission")
                                Else
                                    PostingDataGridView.Rows.Add("AgentCommission", 0, Format(Val(AgentCommAmount), DCSApp.GBizAmtClc), 44, "AgentCommission", Val(AgentLID), "DRLID")
                                End If
                            End If
                    End Select
            End Select
            ' Loads the tax ledgers for this voucher type on the destination connection. Each one
            ' carries a TaxParameter key formed from its parameter text followed by its
            ' IGSTTaxPer, which the Find calls below match against strings such as "TAXABLE" plus
            ' the item rate. Both sides must render the rate the same way for a match.
            Dim rsp As New sqlControl(DestinationConnectionString, True)
            Dim Lid As Long = 0
            Dim CrLidNam As String = ""
            Select Case ParentVchtypeID
                Case vbEnum.ModuleTypeEnum.TAXSALES
                    rsp.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALES'   ORDER BY LID DESC")

                Case vbEnum.ModuleTypeEnum.TAXPURCHASE
                    rsp.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASE'   ORDER BY LID DESC")

                Case vbEnum.ModuleTypeEnum.RETAILSALERETURN
                    rsp.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALESRETURN'   ORDER BY LID DESC")

                Case vbEnum.ModuleTypeEnum.TAXPURCHASERETURN
                    rsp.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASERETURN'   ORDER BY LID DESC")

            End Select
            ' Each grouped row adds its own set of staged lines. Lid and CrLidNam carry over
            ' between lookups, so a lookup that finds nothing reuses whatever the previous one
            ' left, except where Lid is reset to 0 first.
            Do While Not rs.eof
                ' A zero-rate group posts its net amount to a fixed exempted ledger chosen by
                ' voucher type: 40, 42, 41 or 43. Its cess and compensation cess rows still
                ' follow.
                If rs!taxper = 0 Then
                    Select Case ParentVchtypeID
                        Case vbEnum.ModuleTypeEnum.TAXSALES
                            Lid = 40
                            CrLidNam = "EXCEMPTED SALES"
                        Case vbEnum.ModuleTypeEnum.TAXPURCHASE
                            Lid = 42
                            CrLidNam = "EXCEMPTED Purchase"
                        Case vbEnum.ModuleTypeEnum.RETAILSALERETURN
                            Lid = 41
                            CrLidNam = "EXCEMPTED SALES return"
                        Case vbEnum.ModuleTypeEnum.TAXPURCHASERETURN
                            Lid = 43
                            CrLidNam = "EXCEMPTED Purchase return"
                    End Select

                    PostingDataGridView.Rows.Add("NonTaxable", 0, Format(Val(rs!INetAmount & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")
                    rsp.Find("TaxParameter", "TAXCESS" & rs!icessPercent, True, False, -1)
                    If Not rsp.eof Then
                        CrLidNam = rsp!LaliasName
                        Lid = rsp!lid
                    End If
                    PostingDataGridView.Rows.Add("TAXCESS", rs!icessPercent, Format(Val(rs!ICESSAmt & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")
                    rsp.Find("TaxParameter", "TAXCOMPCESS" & rs!IQTYCompCessPer, True, False, -1)
                    If Not rsp.eof Then
                        CrLidNam = rsp!LaliasName
                        Lid = rsp!lid
                    End If
                    PostingDataGridView.Rows.Add("TAXCOMPCESS", rs!IQTYCompCessPer, Format(Val(rs!IQTYCompCessAmt & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")
                Else

                    ' Each search is preceded by MoveFirst so it begins at the top of the ledger
                    ' list instead of where the previous Find stopped.
                    rsp.MoveFirst()
                    rsp.Find("TaxParameter", "TAXABLE" & rs!taxper, True, False, -1)
                    If Not rsp.eof Then
                        CrLidNam = rsp!LaliasName
                        Lid = rsp!lid
                    End If
                    PostingDataGridView.Rows.Add("Taxable", rs!taxper, Format(Val(rs!ITaxableAmount & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")

                    rsp.MoveFirst()
                    Dim strtaxper As String = ""
                    ' When CalculationID is 1, the whole tax amount goes to one "TAX" plus rate
                    ' ledger as VAT. Any other value takes the GST path, which splits by the
                    ' INTERSTATE flag.
                    If CalculationID = 1 Then
                        strtaxper = Val(rs!Taxper)
                        rsp.MoveFirst()

                        rsp.Find("TaxParameter", "TAX" & strtaxper, True, False, -1)
                        If Not rsp.eof() Then
                            CrLidNam = rsp!LaliasName
                            Lid = rsp!lid
                        End If

                        PostingDataGridView.Rows.Add("VATTax", strtaxper, Format(Val(rs!TaxAmount & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")
                    Else
                        ' Interstate invoices use the IGST rate. Local invoices use the SGST rate
                        ' for both halves, so the CGST ledger is also looked up by the SGST rate.
                        If INTERSTATE = "INTERSTATE" Then
                            strtaxper = Val(rs!IGSTTaxPer)
                        Else
                            strtaxper = Val(rs!SGSTTaxPer)
                        End If
                        If INTERSTATE = "INTERSTATE" Then
                            rsp.MoveFirst()
                            rsp.Find("TaxParameter", "TAXIGST" & strtaxper, True, False, -1)
                            If Not rsp.eof() Then
                                CrLidNam = rsp!LaliasName
                                Lid = rsp!lid
                            End If
                            PostingDataGridView.Rows.Add("IGSTTax", strtaxper, Format(Val(rs!TaxAmount & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")
                        Else
                            ' For local supply, TaxAmount is split evenly. For example, TaxAmount
                            ' 180 at SGSTTaxPer 9 stages 90 to the TAXSGST9 ledger and 90 to the
                            ' TAXCGST9 ledger.
                            rsp.MoveFirst()
                            rsp.Find("TaxParameter", "TAXSGST" & strtaxper, True, False, -1)
                            If Not rsp.eof() Then
                                CrLidNam = rsp!LaliasName
                                Lid = rsp!lid
                            End If
                            '*****SGST
                            PostingDataGridView.Rows.Add("SGSTTax", strtaxper, Format(Val(rs!TaxAmount & "") * 0.5, DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")
                            rsp.MoveFirst()
                            rsp.Find("TaxParameter", "TAXCGST" & strtaxper, True, False, -1)
                            If Not rsp.eof() Then
                                CrLidNam = rsp!LaliasName
                                Lid = rsp!lid
                            End If
                            '*****CGST
                            PostingDataGridView.Rows.Add("CGSTTax", strtaxper, Format(Val(rs!TaxAmount & "") * 0.5, DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")

                        End If
                    End If
                    rsp.MoveFirst()
                    rsp.Find("TaxParameter", "TAXCESS" & rs!icessPercent, True, False, -1)
                    ' Lid is cleared before the cess lookup, so an unmatched cess rate is staged
                    ' against ledger 0 while CrLidNam keeps the last label found.
                    Lid = 0
                    If Not rsp.eof Then
                        CrLidNam = rsp!LaliasName
                        Lid = rsp!lid
                    End If
                    PostingDataGridView.Rows.Add("TAXCESS", rs!icessPercent, Format(Val(rs!ICESSAmt & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")


                    rsp.MoveFirst()
                    rsp.Find("TaxParameter", "TAXCOMPCESS" & rs!IQTYCompCessPer, True, False, -1)
                    Lid = 0
                    If Not rsp.eof Then
                        CrLidNam = rsp!LaliasName
                        Lid = rsp!lid
                    End If
                    PostingDataGridView.Rows.Add("TAXCOMPCESS", rs!IQTYCompCessPer, Format(Val(rs!IQTYCompCessAmt & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")


                    ' Flood cess follows the same reset-then-lookup pattern, keyed by
                    ' "TAXFLOODCESS" plus the flood cess rate.
                    Lid = 0
                    rsp.MoveFirst()
                    rsp.Find("TaxParameter", "TAXFLOODCESS" & rs!iFloodCessPer, True, False, -1)
                    If Not rsp.eof Then
                        CrLidNam = rsp!LaliasName
                        Lid = rsp!lid
                    End If
                    PostingDataGridView.Rows.Add("TAXFLOODCESS", rs!iFloodCessPer, Format(Val(rs!iFloodCessAmt & ""), DCSApp.GBizAmtClc), Lid, CrLidNam, DrLedgerPosting, "DRLID")


                End If
                rs.MoveNext()
            Loop

            ' CID and DrLedgerPosting are reused as the credit and debit ledgers for each voucher.
            ' NetAmt and ChkDebit are the two amounts passed to VoucherInsert.
            Dim CID As Integer = 0, NetAmt As Double = 0, ChkDebit As Double = 0
            Dim dtCurrentDate As Date = Date.Now.ToLongTimeString.ToString
            ' In edit mode, all vouchers already stored for this invoice and voucher type are
            ' deleted first. Without this step, re-saving would post every line a second time.
            If mytrans.BlnEditMode Then rs.Execute(" Delete from tblvoucher where refID=" & Val(MaxID) & " and vchtypeID =" & mytrans.MVchTypeID)
            ' Rows whose amount is zero are skipped, so empty cess, discount or expense lines
            ' create no voucher.
            For i As Integer = 0 To (PostingDataGridView.RowCount - 1)
                If Not Val(PostingDataGridView("Amount", i).Value) = 0 Then
                    ' The two voucher families read the staged columns in opposite directions. For
                    ' TAXPURCHASE and RETAILSALERETURN, DRLID is debited and CrLID credited. For
                    ' TAXSALES and TAXPURCHASERETURN, CrLID becomes the debit side and DRLID the
                    ' credit side.
                    Select Case ParentVchtypeID
                        Case vbEnum.ModuleTypeEnum.TAXPURCHASE, vbEnum.ModuleTypeEnum.RETAILSALERETURN
                            CID = Val(PostingDataGridView("CrLID", i).Value)
                            DrLedgerPosting = Val(PostingDataGridView("DRLID", i).Value)
                            ' A negative purchase-side amount swaps the ledgers and moves the
                            ' absolute value into ChkDebit with NetAmt 0. A positive amount keeps
                            ' NetAmt.
                            If Val(Val(PostingDataGridView("Amount", i).Value)) > 0 Then
                                NetAmt = Format(Val(PostingDataGridView("Amount", i).Value & ""), DCSApp.GBizAmtClc)
                                ChkDebit = 0
                            Else
                                DrLedgerPosting = Val(PostingDataGridView("CrLID", i).Value)
                                CID = Val(PostingDataGridView("DRLID", i).Value)
                                ChkDebit = Format(Math.Abs(Val(PostingDataGridView("Amount", i).Value & "")), DCSApp.GBizAmtClc)
                                NetAmt = 0
                            End If

                        Case vbEnum.ModuleTypeEnum.TAXSALES, vbEnum.ModuleTypeEnum.TAXPURCHASERETURN
                            CID = Val(PostingDataGridView("DRLID", i).Value)
                            DrLedgerPosting = Val(PostingDataGridView("CrLID", i).Value)
                            ' On the sales side, a negative amount swaps the ledgers back but
                            ' still passes its absolute value as NetAmt, leaving ChkDebit at 0.
                            If Val(Val(PostingDataGridView("Amount", i).Value)) > 0 Then
                                NetAmt = Format(Math.Abs(Val(PostingDataGridView("Amount", i).Value & "")), DCSApp.GBizAmtClc)
                                ChkDebit = 0
                            Else
                                DrLedgerPosting = Val(PostingDataGridView("DRLID", i).Value)
                                CID = Val(PostingDataGridView("CrLID", i).Value)
                                NetAmt = Format(Math.Abs(Val(PostingDataGridView("Amount", i).Value)), DCSApp.GBizAmtClc)
                                ChkDebit = 0
                            End If
                    End Select


                    ' Only the staged descriptions below get a narration; taxable, tax and cess
                    ' lines are posted with an empty narration.
                    If Not ChkDebit = 0 Or Not NetAmt = 0 Then
                        Dim StrNar As String = ""
                        If PostingDataGridView("Desc", i).Value = "CashDiscount" Then StrNar = "CASHDISCOUNT"
                        If PostingDataGridView("Desc", i).Value = "OtherExpense" Then StrNar = "OtherExpense".ToUpper()
                        If PostingDataGridView("Desc", i).Value = "RoundOff" Then StrNar = "RoundOff".ToUpper()
                        If PostingDataGridView("Desc", i).Value = "AgentCommission" Then StrNar = "AgentCommission".ToUpper()

                        ' Passes DrLedgerPosting and CID as the two ledgers, MaxID as the
                        ' reference, ChkDebit and NetAmt as the two amounts, and the invoice date
                        ' in dd/MMM/yyyy form.
                        VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, Val(DrLedgerPosting.ToString), Val(CID.ToString), Val(MaxID), VchNo, StrNar, Format(Val(ChkDebit & ""), DCSApp.GBizAmtClc), Format(Val(NetAmt & ""), DCSApp.GBizAmtClc), AgentLID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)

                    End If
                End If
            Next


            ' A cash invoice is fully settled by the party ledger 3 above. Any other mode also
            ' posts how the bill was paid, read from the cash desk record for this voucher type
            ' and invoice.
            If MOP.ToUpper <> "CASH" Then


                ' CreditAmount is read as an absolute value, so a negative credit figure stored on
                ' the desk record still compares as positive below.
                rs.Open("SELECT [ID] ,    CashAmount  ,abs(CreditAmount) as CreditAmount ,[CreditLID] ,[CardAmount] ,[CardLID] ,[WalletsAmount] ,[WalletsLID] ,[CouponsAmount] " _
                     & "     ,[CouponsLID] " _
                     & "     ,[ChequeAmount] " _
                     & "     ,[ChequeLID] " _
                     & "     ,[BankTransferAmount] " _
                     & "     ,[BankTransferLID],Cash " _
                     & " FROM [dbo].[tblCashDeskdetails] where vchtypeID=" & mytrans.MVchTypeID & " and invid=" & Val(MaxID))
                If Not rs.eof Then
                    ' This block chooses the ledger credited by each tender voucher (CID) and the
                    ' default debit side, using the same MOP rules as the staging step.
                    Select Case ParentVchtypeID
                        Case vbEnum.ModuleTypeEnum.TAXSALES, vbEnum.ModuleTypeEnum.TAXPURCHASERETURN
                            If Val(LedgerID) = 0 Then LedgerID = 101
                            If MOP.ToUpper = "CASH" Then
                                CID = 3
                            ElseIf MOP.ToUpper = "CREDIT" Or MOP.ToUpper = "MIXED" Then
                                CID = Val(LedgerID)
                            ElseIf MOP.ToUpper = "COUNTER" Then
                                Select Case ParentVchtypeID
                                    Case vbEnum.ModuleTypeEnum.TAXPURCHASE, vbEnum.ModuleTypeEnum.RETAILSALERETURN
                                        DrLedgerPosting = 100
                                    Case Else
                                        DrLedgerPosting = 101
                                End Select
                            End If
                        Case vbEnum.ModuleTypeEnum.TAXPURCHASE, vbEnum.ModuleTypeEnum.RETAILSALERETURN
                            If Val(LedgerID) = 0 Then LedgerID = 100
                            If MOP.ToUpper = "CASH" Then
                                DrLedgerPosting = 3
                            ElseIf MOP.ToUpper = "CREDIT" Or MOP.ToUpper = "MIXED" Then
                                DrLedgerPosting = Val(LedgerID)
                            ElseIf MOP.ToUpper = "COUNTER" Then
                                Select Case ParentVchtypeID
                                    Case vbEnum.ModuleTypeEnum.TAXPURCHASE, vbEnum.ModuleTypeEnum.RETAILSALERETURN
                                        DrLedgerPosting = 100
                                    Case Else
                                        DrLedgerPosting = 101
                                End Select
                            End If
                    End Select

                    ' The credit portion is posted to the party only when it is positive and the
                    ' other tenders together fall short of BillAmt. For example, BillAmt 1000 with
                    ' card 600 and credit 400 posts 400, since 600 is less than 1000.
                    If Val(rs!CreditAmount) > 0 And (Val(rs!CardAmount) + Val(rs!WalletsAmount) + Val(rs!CouponsAmount) + Val(rs!ChequeAmount) + Val(rs!BankTransferAmount) + Val(rs!CashAmount)) < Val(BillAmt) Then
                        DrLedgerPosting = Val(LedgerID)
                        VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, DrLedgerPosting, CID, Val(MaxID), VchNo, "CARDPAYMENT", 0, Format(Val(rs!CreditAmount & ""), DCSApp.GBizAmtClc), AGENTID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)
                    End If

                    ' Each tender with a positive amount gets its own voucher. The debit ledger
                    ' comes from the matching LID column, and cash uses fixed ledger 3. All of
                    ' them share the CARDPAYMENT narration.
                    If Val(rs!CardAmount) > 0 Then
                        DrLedgerPosting = Val(rs!CardLID)
                        VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, DrLedgerPosting, CID, Val(MaxID), VchNo, "CARDPAYMENT", 0, Format(Val(rs!CardAmount & ""), DCSApp.GBizAmtClc), AGENTID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)
                    End If
                    If Val(rs!WalletsAmount) > 0 Then
                        DrLedgerPosting = rs!WalletsLID
                        VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, DrLedgerPosting, CID, Val(MaxID), VchNo, "CARDPAYMENT", 0, Format(Val(rs!WalletsAmount & ""), DCSApp.GBizAmtClc), AGENTID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)
                    End If

                    If Val(rs!CouponsAmount) > 0 Then
                        DrLedgerPosting = rs!CouponsLID
                        VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, DrLedgerPosting, CID, Val(MaxID), VchNo, "CARDPAYMENT", 0, Format(Val(rs!CouponsAmount & ""), DCSApp.GBizAmtClc), AGENTID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)
                    End If
                    If Val(rs!ChequeAmount) > 0 Then
                        DrLedgerPosting = rs!ChequeLID
                        VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, DrLedgerPosting, CID, Val(MaxID), VchNo, "CARDPAYMENT", 0, Format(Val(rs!ChequeAmount & ""), DCSApp.GBizAmtClc), AGENTID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)
                    End If
                    If Val(rs!BankTransferAmount) > 0 Then
                        DrLedgerPosting = rs!BankTransferLID
                        VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, DrLedgerPosting, CID, Val(MaxID), VchNo, "CARDPAYMENT", 0, Format(Val(rs!BankTransferAmount & ""), DCSApp.GBizAmtClc), AGENTID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)
                    End If
                    If Val(rs!CashAmount) > 0 Then
                        DrLedgerPosting = 3
                        VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, DrLedgerPosting, CID, Val(MaxID), VchNo, "CARDPAYMENT", 0, Format(Val(rs!CashAmount & ""), DCSApp.GBizAmtClc), AGENTID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)
                    End If

                End If

            End If
            ' The result is set to True here and kept unless the extra-charge loop below throws,
            ' in which case the Catch sets it to False.
            AccountsPosting = True

            Dim extraCharge As Double = 0
            ' Every extra-charge row is posted with its Total. The supplier ledger comes from the
            ' SupplierName cell's Tag and the expense ledger from the ExpenseLedger cell's Tag,
            ' not from the cell text.
            For i = 0 To dgvExtraCharges.Rows.Count - 1

                extraCharge = Val(dgvExtraCharges(dgvExtraCharges.Columns("Total").Index, i).Value)


                CID = Val(dgvExtraCharges(dgvExtraCharges.Columns("SupplierName").Index, i).Tag)
                DrLedgerPosting = Val(dgvExtraCharges(dgvExtraCharges.Columns("ExpenseLedger").Index, i).Tag)
                VoucherInsert(CCID, mytrans.MVchTypeID, Format(InvDate, "dd/MMM/yyyy"), dtCurrentDate, DrLedgerPosting, CID, Val(MaxID), VchNo, "EXTRA COST", 0, Format(Val(extraCharge & ""), DCSApp.GBizAmtClc), AGENTID, SalesManID, 0, 0, False, UserNarration, DestinationConnectionString)

            Next
            AccountsPosting = True
            AccountsPosting = True

        Catch ex As Exception
            ' Any failure in the queries, lookups or inserts ends here and reports False to the
            ' caller.
            AccountsPosting = False
            AccountsPosting = False
        End Try

    End Function

End Class
