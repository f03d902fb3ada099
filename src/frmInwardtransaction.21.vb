' Gathers the header, party, totals, payment and line-item values of the current voucher into the
' shared print object gobjprint, from which a print or preview routine renders the voucher.
' FillPrintDetails first sizes the per-item arrays of gobjprint. It then copies form controls, the
' totals grid dgv and ledger and cash-desk rows into the header fields, and reads the chosen print
' scheme's settings. Finally it queries the voucher's item rows and writes them into the arrays
' from index 1. The two Try blocks are separate, so a failure while filling the header is shown in
' a message box and the item rows are still loaded.
Imports System.Text.RegularExpressions

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills gobjprint for the voucher whose ID is held in txtVchNo.Tag. Header values come from
    ''' the form and the totals grid, and item rows come from the detail table named by
    ''' StrDetailTableName. NoOfItems is first used as a capacity for the arrays and at the end
    ''' holds the count of item rows actually loaded.
    ''' </summary>
    Private Sub FillPrintDetails(Optional blnPreview As Boolean = False)
        ' Both flags are read from the selected print scheme's row in tblReportXML; they stay
        ' False when that row or its column is missing or null.
        Dim blnShowDescription As Boolean
        Dim blnShowSerialNo As Boolean
        Dim sqlrep As sqlControl
        Try

            ' Capacity is the grid row count plus 100 spare slots. ReDim takes NoOfItems as the
            ' upper bound, so each array has indexes 0 to NoOfItems and rows are written from
            ' index 1. For example, 5 grid rows give a capacity of 105 and arrays of 106 elements.
            gobjprint.NoOfItems = DGVItem.RowCount + 100
            ' ReDim without Preserve discards whatever the arrays held from a previous print, so
            ' every per-item array starts empty for this voucher.
            ReDim gobjprint.SlNo(gobjprint.NoOfItems), gobjprint.ScheduleNo(gobjprint.NoOfItems), gobjprint.ItemName(gobjprint.NoOfItems), gobjprint.ItemNameUnicode(gobjprint.NoOfItems), gobjprint.ItemCodeunicode(gobjprint.NoOfItems)
            ReDim gobjprint.ItemCode(gobjprint.NoOfItems), gobjprint.Mnf(gobjprint.NoOfItems), gobjprint.BatchCode(gobjprint.NoOfItems), gobjprint.Expiry(gobjprint.NoOfItems), gobjprint.SerialNumber(gobjprint.NoOfItems), gobjprint.Description(gobjprint.NoOfItems)
            ReDim gobjprint.MRP(gobjprint.NoOfItems), gobjprint.UNIT(gobjprint.NoOfItems), gobjprint.TaxPer(gobjprint.NoOfItems), gobjprint.Rate(gobjprint.NoOfItems), gobjprint.SRate1(gobjprint.NoOfItems), gobjprint.RateINC(gobjprint.NoOfItems)
            ReDim gobjprint.Qty(gobjprint.NoOfItems), gobjprint.PRate(gobjprint.NoOfItems), gobjprint.SRate(gobjprint.NoOfItems), gobjprint.FreeQty(gobjprint.NoOfItems), gobjprint.GrossVal(gobjprint.NoOfItems), gobjprint.DiscAmt(gobjprint.NoOfItems)
            ReDim gobjprint.ItemDiscAmt(gobjprint.NoOfItems), gobjprint.NetVal(gobjprint.NoOfItems), gobjprint.TaxAmt(gobjprint.NoOfItems), gobjprint.SGSTPer(gobjprint.NoOfItems), gobjprint.CGSTPer(gobjprint.NoOfItems), gobjprint.IGSTPer(gobjprint.NoOfItems)
            ReDim gobjprint.SGSTAmt(gobjprint.NoOfItems), gobjprint.CGSTAmt(gobjprint.NoOfItems), gobjprint.IGSTAmt(gobjprint.NoOfItems)
            calculateBillProfit()


            With gobjprint
                .CashBill = UCase(cmbMOP.Text)
                ' The dd/MMM/yyyy pattern gives a two-digit day, an abbreviated month name and a
                ' four-digit year, separated by slashes.
                .InvDate = Format(dtpVchDate.Value, "dd/MMM/yyyy")
                .invno = txtvchnoPrefix.Text & txtVchNo.Text
                ' Converting through ToShortTimeString drops the seconds under the usual short
                ' time pattern, so the printed time is in 24-hour form and ends in :00.
                .InvTime = Format(CDate(Date.Now.ToShortTimeString), "HH:mm:ss")
                .SrateTotal1 = MRatevalue1
                .SrateTotal2 = MRatevalue2
                .SrateTotal3 = MRatevalue3
                .SrateTotal4 = MRatevalue4
                .SrateTotal5 = MRatevalue5

                .PhoneNo = txtMobileNo.Text
                .MOP = cmbMOP.Text
                .StateCode = cmbStateCode.Text
                .TaxMode = cmbTaxMode.Text

                Dim barCode As New BarcodeFree.Code128
                .InvNoBarcodeH = txtvchnoPrefix.Text & txtVchNo.Text
                .PageHeader = UCase(mytrans.MVchType)
                .RefNO = txtRefNo.Text

                ' These are defaults taken from the search box; both are overwritten from
                ' tblLedger when a ledger row is found below.
                .PartyName = txtpartySearch.Text
                .PartyCode = txtpartySearch.Text
                .TAXTYPE = dgv.GetValue(cSRate2).ToString()
                ' Place of sale joins the selected state's item data and its text with a hyphen.
                ' With no selection the lookup throws, and the Catch reports it and skips the rest
                ' of the header.
                .PlaceOfSale = cmbStateCode.ItemData(cmbStateCode.SelectedIndex).ToString() + "-" + cmbStateCode.Text
                .PartyGSTIN = txtGSTNo.Text
                Dim sql As New sqlControl
                ' txtMobileNo.Tag holds a ledger ID. Only IDs above 101 are looked up; for smaller
                ' IDs the form keeps the typed phone number, an empty TinNo and the search text as
                ' the party code.
                If Val(txtMobileNo.Tag) > 101 Then
                    sql.Open("Select LAliasname,address,Phone,Fax,Lname,MobileNo,EmailAddress from tblLedger where LID=" & Val(txtMobileNo.Tag))
                    If Not sql.eof Then
                        ' Phone and mobile are joined with a space only when Phone is not null;
                        ' otherwise PhoneNo keeps the text box value set earlier.
                        If Not IsDBNull(sql("Phone")) Then
                            .PhoneNo = sql("Phone") & " " & sql("MobileNo")
                        End If
                        If Not IsDBNull(sql("fax")) Then
                            .TinNo = sql("fax")
                        End If

                        ' When the ledger row exists, the name, alias, email and address replace
                        ' the values taken from the form.
                        .PartyName = sql("LName")
                        .PartyCode = sql("LAliasName")
                        .emailID = sql("EmailAddress")
                        .PartyAddress = sql("Address")
                    End If
                Else
                    .PhoneNo = txtMobileNo.Text
                    .TinNo = ""
                    .PartyCode = txtpartySearch.Text
                End If


                ' An address stored as "0" is treated as no address.
                If Trim(.PartyAddress) = "0" Then
                    .PartyAddress = ""
                End If
                ' The three lines are cleared before splitStrToThree receives the address and the
                ' three line fields, so lines it does not set stay blank.
                .PartyAddress1 = ""
                .PartyAddress2 = ""
                .PartyAddress3 = ""


                splitStrToThree(.PartyAddress, .PartyAddress1, .PartyAddress2, .PartyAddress3)
                .CashDiscount = Format(Val(txtCashDiscount.Text), DCSApp.GBizAmt)
                .CostCentre = cmbCostCentre.Text
                ' The totals grid is read by fixed column index: 1 quantity, 4 gross, 9 item
                ' discount, 10 taxable, 12 tax, 13 CGST, 14 SGST, 15 IGST and 20 net. Reordering
                ' the grid's columns changes which totals are printed.
                .QtyTotal = FormatAmt(Val(dgv.GetValue(1).ToString()), "")

                .taxamount = FormatAmt(Val(dgv.GetValue(12).ToString()), "")
                .TaxSplit = GetTaxSplitString()
                .CGSTTotal = FormatAmt(Val(dgv.GetValue(13).ToString()), "")
                .IGSTTotal = FormatAmt(Val(dgv.GetValue(15).ToString()), "")
                .SGSTTotal = FormatAmt(Val(dgv.GetValue(14).ToString()), "")
                .TaxableAmount = FormatAmt(Val(dgv.GetValue(10).ToString()), "")
                .Discount = Format(Val(txtDiscAmount.Text), DCSApp.GBizAmt)
                .DisPer = Format(Val(txtDiscper.Text), DCSApp.GBizAmt)
                .ItemDiscount = FormatAmt(Val(dgv.GetValue(9).ToString()), "")

                .OtherExpense = Format(Val(txtOtherExpense.Text), DCSApp.GBizAmt)
                ' BillAmount and the amount in words come from lblBalance, while TotalAmount comes
                ' from txtNetAmount, so the two printed amounts can differ.
                .BillAmount = Format(Val(lblBalance.Text), DCSApp.GBizAmt)
                .NetValAmt = FormatAmt(Val(dgv.GetValue(20).ToString()), "")
                .GrossAmount = FormatAmt(Val(dgv.GetValue(4).ToString()), "")
                .CashDiscount = Format(Val(txtCashDiscount.Text), DCSApp.GBizAmt)
                .DeliveryDetails = txtDeliveryDetail.Text
                .DespatchDetails = txtDespatchDetail.Text
                .Termsofdelivery = txtTermsofDelivery.Text

                .OutstandingAmt = GetOutstandingAmount()
                .CustomerPoints = GetCustomerPoints()

                .TotalAmount = Format(Val(txtNetAmount.Text), DCSApp.GBizAmt)
                Dim objNo As New DcsDll.NoConversion()

                ' The words are built from the numeric balance, using the major and minor currency
                ' names set in DCSApp.
                .Inwords = objNo.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)

                ' Eight nested Replace calls alternately turn double and triple spaces into one
                ' space, and each pass shortens longer runs. For example, a run of six spaces
                ' becomes three after the first pass and one after the second.
                .Inwords = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(.Inwords, "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " ")

                ' The check ignores case, so " Only" is appended only when the words do not
                ' already contain it.
                If InStr(1, UCase(.Inwords), "ONLY") = 0 Then

                    .Inwords = Trim(.Inwords) & " Only"

                End If

                .SalesMan = cmbStaff.Text
                .Savings = FormatAmt(Val(dgv.GetValue(cSRate3).ToString()), "")

                .MRPvalue = FormatAmt(Val(dgv.GetValue(cSRate4).ToString()), "")
                .OutstandingAmt = GetOutstandingAmount()
                .Narration = txtNarration.Text
                .RoundOff = txtRoundOff.Text
                .username = DCSApp.UserName
                ' SlNoTot is the grid row count minus one; for example, 6 grid rows give 5.
                .SlNoTot = DGVItem.RowCount - 1
                ' The payment split is read only for cash-desk voucher types, matched on the
                ' voucher type ID and this voucher's ID. With no matching row, the payment fields
                ' keep their earlier values.
                If mytrans.BLNCASHDESK Then
                    Dim sqlci As New sqlControl
                    sqlci.Open("SELECT     [BillAmount]      ,[CardAmount],[CardNotes],[CreditAmount],[BankTransferAmount]" & _
                               ",[ChequeAmount],[WalletsAmount]      ,[Cash]      ,[BalanceAmount]  FROM [tblCashDeskdetails]  where  VchTypeID=" & mytrans.MVchTypeID & " and InvID=" & Val(txtVchNo.Tag))
                    If Not sqlci.eof Then
                        .CardAmount = Format(Val(sqlci("CardAmount")), DCSApp.GBizAmt)
                        .CardNotes = Format(Val(sqlci("CardNotes")), DCSApp.GBizAmt)
                        .CreditAmount = Format(Val(sqlci("CreditAmount")), DCSApp.GBizAmt)
                        .BankTransferAmount = Format(Val(sqlci("BankTransferAmount")), DCSApp.GBizAmt)
                        .ChequeAmount = Format(Val(sqlci("ChequeAmount")), DCSApp.GBizAmt)
                        .WalletsAmount = Format(Val(sqlci("WalletsAmount")), DCSApp.GBizAmt)
                        .Cash = Format(Val(sqlci("Cash")), DCSApp.GBizAmt)
                        ' The stored balance is negated before formatting, so a stored -50 prints
                        ' as 50.
                        .BalanceAmount = Format(Val(sqlci("BalanceAmount")) * -1, DCSApp.GBizAmt)

                    End If
                End If

            End With

            sqlrep = New sqlControl
            ' 43 is the width used when the scheme row or its CharWidthSerialNo value is missing.
            Dim intItemWidth As Int64 = 43
            ' The print scheme ID is the item data of the entry selected in cmbPrintScheme1.
            sqlrep.Open("Select CharWidthSerialNo,BlnShowSerialNo ,blnShowDescription from tblReportXML where REportID=" & Val((cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex))))
            If Not sqlrep.eof Then
                If Not IsDBNull(sqlrep("BlnShowDescription")) Then
                    ' A flag becomes True only for a stored value of 1; any other number gives
                    ' False.
                    blnShowDescription = IIf(Val(sqlrep("BlnShowDescription")) = 1, True, False)
                End If
                If Not IsDBNull(sqlrep("BlnShowSerialNo")) Then
                    blnShowSerialNo = IIf(Val(sqlrep("BlnShowSerialNo")) = 1, True, False)
                End If
                If Not IsDBNull(sqlrep("CharWidthSerialNo")) Then
                    intItemWidth = Val(sqlrep("CharWidthSerialNo"))
                End If
            End If


            ' Both totals are reset before the item loop; GrossAmountInc is also zeroed again on
            ' each item row.
            gobjprint.RateTotal = 0
            gobjprint.GrossAmountInc = 0

        Catch ex As Exception
            ' A failure anywhere in the header section is shown as a message, and execution
            ' continues to the item query in the second Try.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Try
            Dim strQuery As String

            ' Without summarising, there is one print row per saved detail row, in SlNo order.
            ' Otherwise, rows that match on every grouped column are merged into one.
            If mytrans.blnSummariseDuplicateItemsInPrint = False Then


                ' The detail table is aliased as tblSalesItem, so the same column names work for
                ' whichever table StrDetailTableName names. The inner joins drop any row whose
                ' item, manufacturer, product group or category is missing. HSN uses a left join
                ' and falls back to an empty string.
                strQuery = "SELECT  tblSalesItem.RateInclusive, " & _
                         " tblSalesItem.SlNo, " & _
                         "tblSalesItem.SerialNos, " & _
                         "isnull(tblHSNCode.HSNcode,'') HSNCode, " & _
                         "tblItemMaster.ItemCode, " & _
                         "tblItemMaster.ItemName, " & _
                         "tblItemMaster.ItemNameUniCode, " & _
                         "tblItemMaster.ItemCodeUniCode, " & _
                         "tblSalesItem.BatchCode, " & _
                         "tblSalesItem.Expiry, " & _
                         "tblCategories.Category, " & _
                         "tblManufacturer.MnfName," & _
                         "tblProductGroup.PGName 'LineNo'," & vbCrLf & _
                         "isnull(tblItemMaster.PLUNo,'') as PartNo," & _
                         "tblSalesItem.Qty, " & _
                         "tblSalesItem.Free, " & _
                         "tblSalesItem.Unit," & FormatSQL("tblSalesItem.Rate") & " as Rate, " & _
                         FormatSQL("tblSalesItem.PRate") & " as PRate, " & _
                         FormatSQL("tblSalesItem.SRate1") & " as SRate," & _
                         FormatSQL("tblSalesItem.SRate1") & " as SRate1, " & _
                         FormatSQL("tblSalesItem.SRate2") & " as SRate2, " & _
                         "tblSalesItem.TaxPer, " & _
                         " " & FormatSQL("tblSalesItem.GrossAmount") & "  as GrossAmount," & _
                         "InonTaxableAmount," & FormatSQL("tblSalesItem.TaxAmount") & "  as TaxAmount," & FormatSQL("tblSalesItem.Discount") & " as Discount  , " & _
                          "tblSalesItem.MRP" & " as MRP, " & _
                          "tblSalesItem.ItemDiscountPer," & _
                           "tblSalesItem.ItemDiscount," & _
                         FormatSQL("tblSalesItem.ITaxableAmount") & " as ITaxableAmount," & _
                         FormatSQL("tblSalesItem.INetAmount") & " as INetAmount, " & _
                         "iFloodCessAmt, icesspercent,icessamt,iqtycompcessper,iqtycompcessamt," & _
                         "tblSalesItem.CGSTTaxPer, " & FormatSQL("tblSalesItem.CGSTTaxAmt") & " as CGSTTaxAmt, " & _
                         "tblSalesItem.SGSTTaxPer, " & FormatSQL("tblSalesItem.SGSTTaxAmt") & " as SGSTTaxAmt, " & _
                         "tblSalesItem.IGSTTaxPer, " & FormatSQL("tblSalesItem.IGSTTaxAmt") & " as IGSTTaxAmt, " & _
                          "tblSalesItem.iRateDiscPer," & _
                           FormatSQL("tblSalesItem.iRateDiscount") & " as iRateDiscount, " & _
                            "tblSalesItem.InvID" & _
                           " FROM       " & StrDetailTableName & " AS     tblSalesItem  INNER JOIN tblItemMaster ON tblSalesItem.ItemId = tblItemMaster.ItemID" & _
                           " INNER JOIN tblManufacturer ON tblItemMaster.MNFID = tblManufacturer.MnfID " & vbCrLf & _
                           "                            inner join tblProductGroup   on tblItemMaster.PGID=tblProductGroup.PGID " & _
                           " INNER JOIN tblCategories ON tblItemMaster.CategoryID = tblCategories.CategoryID" & _
                            " left OUTER JOIN tblHSNCode on tblItemMaster.HSNID = tblHSNCode.HSNID " & _
                           " Where  InvID=" & Val(txtVchNo.Tag) & " Order by SLNo"


            Else


                ' ROW_NUMBER ordered by ItemCode numbers the merged rows. Quantities, free
                ' quantities and amounts are summed, while rates, percentages, batch, expiry and
                ' serial numbers are grouping keys, so two lines merge only when all of these
                ' match. The voucher filter is in HAVING on InvID, which is itself grouped. For
                ' example, two rows of the same item with the same batch and rates and quantities
                ' 2 and 3 print as one row with quantity 5.
                strQuery = "SELECT tblSalesItem.RateInclusive, " & _
                       "ROW_NUMBER() OVER (ORDER BY dbo.tblItemMaster.ItemCode) AS slno , " & _
                       "isnull(dbo.tblHSNCode.HSNCODE,'') As HSNcode, " & _
                       "dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, " & _
                       "dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, " & _
                       "tblSalesItem.BatchCode, tblSalesItem.SerialNos, tblSalesItem.Expiry, dbo.tblCategories.Category, " & vbCrLf & _
                       "isnull(tblItemMaster.PLUNo,'') as PartNo" & vbCrLf & ",dbo.tblManufacturer.MnfName," & _
                       "tblProductGroup.PGName 'LineNo', " & _
                       "SUM(tblSalesItem.Qty) AS Qty, SUM(tblSalesItem.Free) AS Free, " & _
                       "tblSalesItem.Unit, " & _
                       "tblSalesItem.Rate AS Rate, " & _
                       "tblSalesItem.PRate AS PRate, " & _
                       "tblSalesItem.SRate1 as SRate," & FormatSQL("tblSalesItem.SRate1") & " as SRate1, " & _
                       FormatSQL("tblSalesItem.SRate2") & " as SRate2, " & _
                       "tblSalesItem.TaxPer, " & _
                       " " & FormatSQL("sum(tblSalesItem.GrossAmount)") & "  as GrossAmount," & _
                       FormatSQL("SUM(tblSalesItem.TaxAmount)") & " AS TaxAmount," & _
                       FormatSQL("SUM(tblSalesItem.Discount)") & " AS Discount," & _
                        FormatSQL(" tblSalesItem.MRP") & " as MRP," & _
                         FormatSQL(" tblSalesItem.ItemDiscountPer") & " as ItemDiscountPer," & _
                        FormatSQL(" SUM(tblSalesItem.ItemDiscount)") & " AS ItemDiscount,sum(iFloodCessAmt) as iFloodCessAmt,icesspercent," & _
                       "sum(icessamt) as icessamt,iqtycompcessper," & _
                       "sum(iqtycompcessamt) as iqtycompcessamt," & _
                         FormatSQL("SUM(tblSalesItem.ITaxableAmount)") & " AS ITaxableAmount,sum(InonTaxableAmount) as InonTaxableAmount," & _
                         FormatSQL(" SUM(tblSalesItem.INetAmount)") & " AS INetAmount, " & _
                         "tblSalesItem.CGSTTaxPer," & _
                         FormatSQL(" SUM(tblSalesItem.CGSTTaxAmt)") & " AS CGSTTaxAmt, " & _
                         "tblSalesItem.SGSTTaxPer," & _
                         FormatSQL(" SUM(tblSalesItem.SGSTTaxAmt)") & " AS SGSTTaxAmt, " & _
                         "tblSalesItem.IGSTTaxPer, " & FormatSQL("SUM(tblSalesItem.IGSTTaxAmt)") & " AS IGSTTaxAmt, " & _
                         "tblSalesItem.iRateDiscPer, " & FormatSQL("SUM(tblSalesItem.iRateDiscount)") & " AS iRateDiscount, " & _
                          "tblSalesItem.InvID" & _
                            " FROM       " & StrDetailTableName & " AS  tblSalesItem INNER JOIN dbo.tblItemMaster ON tblSalesItem.ItemId = dbo.tblItemMaster.ItemID" & _
                           vbCrLf & "                            INNER JOIN dbo.tblManufacturer ON dbo.tblItemMaster.MNFID = dbo.tblManufacturer.MnfID" & _
                           vbCrLf & "                            INNER JOIN dbo.tblProductGroup ON dbo.tblItemMaster.PGID = dbo.tblProductGroup.PGID" & _
                           vbCrLf & "                            INNER JOIN dbo.tblCategories ON dbo.tblItemMaster.CategoryID = dbo.tblCategories.CategoryID" & _
                          " LEFT OUTER JOIN dbo.tblHSNCode ON dbo.tblItemMaster.HSNID = dbo.tblHSNCode.HSNID  " & _
                          "GROUP BY tblSalesItem.PRate, tblSalesItem.SRate1,tblSalesItem.SRate2, " & _
                            "tblSalesItem.SerialNos,icesspercent,iqtycompcessper,tblSalesItem.RateInclusive," & _
                       "dbo.tblHSNCode.HSNCODE, " & _
                       "dbo.tblItemMaster.ItemCode, dbo.tblItemMaster.ItemName, " & _
                       "dbo.tblItemMaster.ItemNameUniCode, dbo.tblItemMaster.ItemCodeUniCode, " & _
                       "tblSalesItem.BatchCode, tblSalesItem.Expiry, " & _
                       " dbo.tblCategories.Category, dbo.tblManufacturer.MnfName,tblProductGroup.PGName, tblItemMaster.PLUNo,tblSalesItem.Unit, " & _
                       "tblSalesItem.Rate, tblSalesItem.TaxPer, tblSalesItem.MRP, " & _
                       "tblSalesItem.ItemDiscountPer, tblSalesItem.CGSTTaxPer, tblSalesItem.SGSTTaxPer, " & _
                       " tblSalesItem.IGSTTaxPer, tblSalesItem.iRateDiscPer, tblSalesItem.InvID" & _
                       " HAVING tblSalesItem.InvID =" & Val(txtVchNo.Tag) & " Order by ItemCode "

            End If

            ' icount starts at 1 because index 0 of every array is left unused. It also becomes
            ' the printed serial number, so rows are numbered 1, 2, 3 whatever SlNo was stored.
            Dim icount As Int64 = 1
            Dim sql As New sqlControl
            sql.Open(strQuery)
            Do While Not sql.eof

                With gobjprint
                    .SlNo(icount) = icount
                    .ScheduleNo(icount) = sql("HSNCODE")
                    .Mnf(icount) = sql("MnfName")
                    .ItemName(icount) = sql("ItemName")

                    .ItemCode(icount) = sql("ItemCode")
                    .BatchCode(icount) = sql("BatchCode")
                    .Expiry(icount) = sql("Expiry")
                    .MRP(icount) = sql("MRP")
                    ' Rate and RateINC both receive the same Rate column value.
                    .Rate(icount) = sql("RAte")
                    .RateINC(icount) = sql("RAte")
                    .Qty(icount) = sql("qty")
                    .UNIT(icount) = sql("unit")


                    ' Amounts and percentages are stored as GBizAmt-formatted strings, while Rate,
                    ' MRP and Qty are stored as read.
                    .SGSTAmt(icount) = Format(Val(sql("SGSTTaxAmt")), DCSApp.GBizAmt)
                    .CGSTAmt(icount) = Format(Val(sql("CGSTTaxAmt")), DCSApp.GBizAmt)
                    .IGSTAmt(icount) = Format(Val(sql("IGSTTaxAmt")), DCSApp.GBizAmt)


                    .CGSTPer(icount) = Format(Val(sql("CGSTTaxPer")), DCSApp.GBizAmt)
                    .SGSTPer(icount) = Format(Val(sql("SGSTTaxPer")), DCSApp.GBizAmt)
                    .IGSTPer(icount) = Format(Val(sql("IGSTTaxPer")), DCSApp.GBizAmt)

                    .SRate1(icount) = Format(Val(sql("srate1")), DCSApp.GBizAmt)

                    .ItemNameUnicode(icount) = sql("ItemNameUniCode")
                    .ItemCodeunicode(icount) = sql("ItemCodeUniCode")


                    ' GrossVal takes the row's taxable amount, not its GrossAmount column.
                    .GrossVal(icount) = Format(Val(sql("ITaxableAmount")), DCSApp.GBizAmt)


                    .GrossAmountInc = 0
                    ' Both discount texts are cleared first. ItemDiscAmt is set again below from
                    ' ItemDiscount, while DiscAmt stays empty.
                    .ItemDiscAmt(icount) = ""
                    .DiscAmt(icount) = ""
                    .NetVal(icount) = Format(Val(sql("INetAmount")), DCSApp.GBizAmt)
                    .TaxAmt(icount) = Format(Val(sql("TaxAmount")), DCSApp.GBizAmt)


                    .TaxPer(icount) = sql("TaxPer")
                    .ItemDiscAmt(icount) = Format(Val(sql("ItemDiscount")), DCSApp.GBizAmt)
                    .PRate(icount) = Format(Val(sql("Prate")), DCSApp.GBizAmt)
                    .SRate(icount) = Format(Val(sql("Srate")), DCSApp.GBizAmt)
                    ' PrateValue and SRateValue accumulate rate times quantity, reading the
                    ' formatted strings back through Val. For example, a PRate of 10.00 with
                    ' quantity 3 adds 30. Neither total is zeroed in this method, so each adds to
                    ' the value gobjprint already holds.
                    .PrateValue = Val(.PRate(icount)) * Val(.Qty(icount)) + Val(.PrateValue)
                    .SRateValue = Val(.SRate(icount)) * Val(.Qty(icount)) + Val(.SRateValue)
                    icount += 1
                End With

                sql.MoveNext()
            Loop
            ' NoOfItems changes from capacity to the number of rows written. For example, 4 rows
            ' leave icount at 5 and NoOfItems at 4; with no rows it becomes 0.
            gobjprint.NoOfItems = icount - 1
        Catch ex As Exception
            ' If the query or copying fails, the error is shown. Rows already copied stay in the
            ' arrays, and NoOfItems keeps the capacity set at the start.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


End Class
