' Saves the voucher on this form to SQL Server: it picks the invoice ID and voucher number, writes
' or updates one master row from header controls and grid totals, then writes each item row of
' DGVItem to the detail table and runs Sp_InsertItemStock for it. Unless the voucher is held or
' cancelled, it then posts accounts, refreshes the party's ledger balance and re-inserts extra
' costs. It also checks the voucher's integrity, which can delete and re-save it, marks converted
' source vouchers and prints. State moves through form members: mytrans (edit mode and voucher
' types), txtVchNo.Tag (InvID), txtVchNo.Text (number), SaveCount and mConvertionTYpe.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports InventoryBiz.frmVoucherPayment
Imports InventoryBiz.clsPayment
Imports InventoryBiz.ModInterface
Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the voucher and its items were written, and False on rollback, trial
    ''' expiry or a zero-row master write. HoldorCancel is compared against "Hold" and "Cancel"; any
    ''' other text is a normal save. BlockMessages True jumps past printing to EndLine. The method
    ''' can call itself for a retry or a re-save, and each such call builds a new Me.rs and may
    ''' start its own transaction.
    ''' </summary>
    Private Async Function SaveToDatabase(ByVal HoldorCancel As String, Optional ByVal BlockMessages As Boolean = False) As Task(Of Boolean)
        ' Voucher number (AutoNum and sortNUmber in the master row), as distinct from the internal
        ' InvID held in LngMaxNewListID.
        Dim LngMaxListID As Long
        ' Internal invoice ID: the InvID key of the master row, and the InvID of every detail row
        ' written in the loop.
        Dim LngMaxNewListID As Long
        ' Written as BlnStockInsert. It is 1 for the stock-moving parent types, and 0 for other
        ' types and for hold, cancel, in-transit or notes conversion.
        Dim LngStockinsert As Integer
        ' Written to each detail row as blnQtyIN: 0 for purchase-side types, 1 for sales-side
        ' types and -1 for job work.
        Dim lngApplicationID As Integer
        Dim LngCustomerLid As Integer
        Dim strTransType As String
        Dim lngHold As Integer
        Dim strConvertedVchNoS As String
        Dim strConvertedVchTypeIDs As String
        Dim strConvertedParentVchTypeIDs As String
        Dim LngCurrentItemRowID As Integer
        ' Running total of rows reported by RecordCount after each master and item write; zero at
        ' the checks below means nothing was saved.
        Dim lngNoOFSaves As Long
        Dim lngCancelled As Integer
        Dim sqlFIFO As sqlControl
        Dim dblCRate As Double
        ' Either a plain number (purchase and debit note) or the SQL text of a dbo.getbaseCrate
        ' call, so it is concatenated into the statement without quotes.
        Dim BaseCStr As String
        Dim BaseCInclusiveStr As String
        Dim BaseCInclusive As Double
        Dim str As String
        Dim lngRecordCount As Long
        Dim strBatchCode As String
        Dim blnCommit As Boolean
        ' Any exception from here on lands in the Catch, which closes the progress form and rolls
        ' back.
        Try
            lngNoOFSaves = 0
            lngRecordCount = 0
            ' Me.rs is replaced on every call, including the recursive retry and re-save below.
            ' The item loop uses a separate rs1 for each row.
            Me.rs = New sqlControl
            ' A transaction is begun only when mblnNoStartTrans is False. The same flag gates the
            ' commit further down, so when it is set no transaction is begun or committed here.
            If mblnNoStartTrans = False Then
                Me.rs.BeginTrans = True
            End If


            ' Edit mode reuses the voucher's existing InvID from txtVchNo.Tag and its existing
            ' number from txtVchNo.Text.
            If mytrans.BlnEditMode = True Then
                LngMaxNewListID = Val(txtVchNo.Tag)
                LngMaxListID = Val(txtVchNo.Text)
                ' If the Tag holds no ID, an InvID is still fetched so the update statements have
                ' a nonzero key to work with.
                If LngMaxNewListID = 0 Then
                    LngMaxNewListID = GetMaxID(Me.StrMastertableName, "InvID", "", "")
                End If
            Else
                ' New voucher: the InvID is fetched first and stored in the Tag before fillVchNo
                ' runs. AutoNum is then looked up only within this voucher type, ignoring AutoNum
                ' values at or above 99999999999999.
                LngMaxNewListID = GetMaxID(Me.StrMastertableName, "InvID", "", "")
                txtVchNo.Tag = LngMaxNewListID
                fillVchNo()
                LngMaxListID = GetMaxID(Me.StrMastertableName, "AutoNum", " VchTypeID=" & mytrans.MVchTypeID & " And AutoNum <99999999999999 ", "")
            End If
            ' Writes the chosen InvID back to the Tag, because later statements (blndelete reset,
            ' sp_DeleteTranItems, conversion marking) read txtVchNo.Tag rather than the local
            ' variable.
            txtVchNo.Tag = LngMaxNewListID
            ' Last fallback when no InvID was obtained: a new ID and number are fetched, the save
            ' switches to insert mode, and the event is written to the error log.
            If LngMaxNewListID = 0 Then
                LngMaxNewListID = GetMaxID(Me.StrMastertableName, "InvID", "", "")
                txtVchNo.Tag = LngMaxNewListID
                fillVchNo()
                LngMaxListID = Val(txtVchNo.Text)
                mytrans.BlnEditMode = False
                rs.writeErrorLogText("Error Came Zero InvID", "Error Came Zero InvID")
            End If

            ' Unregistered copies are limited by InvID: for example, an ID of 120 saves but shows
            ' the warning, while 151 rolls back and returns False before anything is written.
            If DCSApp.BlnRegistered = False Then
                If LngMaxNewListID > 150 Then
                    MsgBox("Trial Period Expired. Kindly Register your application.", MsgBoxStyle.Critical)
                    If rs.BeginTrans = True Then
                        rs.RollbackTrans = True
                    End If
                    Return False
                End If
                ' Reached only for IDs 101 to 150, because IDs above 150 have already returned.
                If LngMaxNewListID > 100 Then
                    NotifyIcon("Registration Warning", "Your trial period is about to expire. Please purchase your CD key and register. Call 555-0100", 5000)
                End If
            End If

            ' In edit mode, the voucher's tblvoucher rows (matched by refid and voucher type) and
            ' its extra costs are removed first. Accounts posting and
            ' InsertDeleteExtraCosts(False, ...) write them again after the commit.
            If mytrans.BlnEditMode = True Then
                rs.Execute("Delete from tblvoucher where refid=" & LngMaxNewListID & " and vchtypeID=" & mytrans.MVchTypeID)
                InsertDeleteExtraCosts(True, LngMaxNewListID, False)
            End If
            LngStockinsert = 1
            ' Parent voucher type sets the item direction flag and whether stock is inserted. For
            ' example, Sales gives blnQtyIN 1 and BlnStockInsert 1, while a type outside these
            ' cases gives 0 and 0.
            Select Case mytrans.MParentVchTypeID
                Case enumObjectType.PurChase, enumObjectType.CreditNote, enumObjectType.StockJournal, enumObjectType.ImportPurchase
                    lngApplicationID = 0
                    LngStockinsert = 1
                Case enumObjectType.Sales, enumObjectType.DebitNote, enumObjectType.DeliveryNote, enumObjectType.ReceiptNote
                    lngApplicationID = 1
                    LngStockinsert = 1
                Case enumObjectType.Jobwork
                    lngApplicationID = -1
                    LngStockinsert = 1
                Case Else
                    lngApplicationID = 0
                    LngStockinsert = 0
            End Select
            ' Ledger ID of the customer or supplier comes from the mobile-number box's Tag. Val
            ' turns a missing or non-numeric Tag into 0.
            LngCustomerLid = Val(txtMobileNo.Tag)
            lngHold = 0
            lngCancelled = 0
            ' Hold and Cancel both stop stock insertion. Cancel also sets cancelled=1, but only
            ' the update statements write that value.
            If HoldorCancel = "Hold" Then
                lngHold = 1
                LngStockinsert = 0
            End If
            If HoldorCancel = "Cancel" Then
                lngCancelled = 1
                LngStockinsert = 0
            End If
            ' An in-transit voucher is saved with BlnStockInsert 0, whatever its type.
            If chkInTransit.CheckState = CheckState.Checked Then
                LngStockinsert = 0
            End If


            ' Conversion fields default to empty or zero. The two type-ID strings receive the
            ' number 0 as "0", which Val turns back into 0 in the SQL.
            strConvertedVchNoS = ""
            strConvertedVchTypeIDs = 0
            strConvertedParentVchTypeIDs = 0
            mConvertionTYpe = ""
            ' Conversion applies only when the ID list has something besides commas and a source
            ' type is selected; a label holding just "," counts as empty.
            If lblSelectedVChIDS.Text.Replace(",", "") <> "" And Me.cmbVchtype.SelectedIndex >= 0 Then
                strConvertedVchNoS = lblSelectedVChIDS.Text
                ' The notes, quotation and order buttons set mConvertionTYpe, which picks the
                ' marking step after posting. Notes conversion also saves the voucher with
                ' BlnStockInsert 0.
                If btnNotesProcessing.Checked = True Then
                    strConvertedParentVchTypeIDs = cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex)
                    mConvertionTYpe = "NOTES"
                    LngStockinsert = 0
                ElseIf btnQuotation.Checked = True Then
                    strConvertedParentVchTypeIDs = cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex)
                    mConvertionTYpe = "QUOTATION"
                ElseIf btnOrder.Checked = True Then
                    strConvertedParentVchTypeIDs = cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex)
                    mConvertionTYpe = "ORDER"
                End If
                ' Converted voucher type ID comes from ItemData, while the parent type ID comes
                ' from ItemDataString of the same selected entry.
                strConvertedVchTypeIDs = cmbVchtype.ItemData(cmbVchtype.SelectedIndex)
            End If

            ' Automatic exception display is turned off for the master write, so a failed write
            ' shows up as a zero RecordCount and reaches the retry block. It is turned back on
            ' before the item loop.
            rs.ShowExceptionAutomatically = False
            If Not (mytrans.BlnEditMode) Then
                ' Only the tblPurchase insert writes VsEffectiveDate and VsStockEffectiveDate, and
                ' it takes AutoNum and sortNUmber from LngMaxListID. InvNo is prefix plus number
                ' text: for example, prefix "PB/" with number 12 gives "PB/12".
                If StrMastertableName = "tblPurchase" Then
                    rs.Execute("insert into " & Me.StrMastertableName & "(InvId,LedgerId,VsInvDate,VsEffectiveDate,VsStockEffectiveDate,Prefix,AutoNum, Party,PartyAddress,PARTYGSTIN,StateID,BillType,PriceListID,CCID,AGENTID,InvNo,InvDate,BillTime,MOP,taxmodeID,SalesManID,GrossAmt,ItemDiscountTotal,TaxAmt,Taxable,NonTaxable,CGSTTotal,SGSTTotal,IGSTTotal,NetAmount,OtherExpense,UserNarration,DiscPer,Discount,CashDiscount,RoundOFF,vchtypeID,sortNUmber,blnHold,InTransit,EffectiveDate,StockEffectiveDate,RefNo,BillAmt,cancelled,userID,GStType,PartyCode,MobileNo,email,DestCCID,AgentCommMode,AgentCommAmount,AgentLID,BlnStockInsert,DeliveryNoteDetails,OrderDetails,ConvertedVchNo, ConvertedVchTypeID,ConvertedParentVchTypeID,CustomerpointsSettled,SystemName,LastUpdateDate,LastUpdateTime,DeliveryDetails, DespatchDetails, TermsOfDelivery,FloodCessTot,CounterID,ExtraCharges,CessAmountTot,QtyCompCessAmount,AutoNumRefNo)  " & _
                                 "values(" & LngMaxNewListID & "," & LngCustomerLid & ",'" & getVsDate & "','" & getAccountsEffectiveDateBS & "','" & getStockEffectiveDateBS & "','" & Trim(txtvchnoPrefix.Text).Replace("'", "''") & "'," & Val(LngMaxListID) & ",'" & Replace(txtpartySearch.Text.ToString, "'", "''") & "','" & Replace("", "'", "''") & "','" & Replace(txtGSTNo.Text.ToString, "'", "''") & "'," & cmbStateCode.ItemData(cmbStateCode.SelectedIndex) & " ,'" & cmbBillType.Text & "'," & (0) & " ," & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "," & (0) & ",'" & Replace(txtvchnoPrefix.Text.ToString & txtVchNo.Text.ToString, "'", "''") & "' ,'" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "','" & Date.Now.ToLongTimeString().ToString & "' ,'" & cmbMOP.Text & "','" & cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex) & "'," & cmbStaff.ItemData(cmbStaff.SelectedIndex) & "," & Val(dgv.GetValue(4).ToString) & "," & Val(dgv.GetValue(9).ToString) & "," & Val(dgv.GetValue(12).ToString) & "," & Val(dgv.GetValue(10).ToString) & "," & Val(dgv.GetValue(11).ToString) & "," & Val(dgv.GetValue(13).ToString) & "," & Val(dgv.GetValue(14).ToString) & "," & Val(dgv.GetValue(15).ToString) & "," & Val(dgv.GetValue(20).ToString) & "," & Val(txtOtherExpense.Text) & ",'" & Replace(txtNarration.Text.ToString, "'", "''") & "'," & Val(txtDiscper.Text) & "," & Val(txtDiscAmount.Text.ToString) & "," & Val(txtCashDiscount.Text.ToString) & "," & Val(txtRoundOff.Text.ToString) & "," & Val(mytrans.MVchTypeID) & "," & Val(LngMaxListID) & "," & lngHold & "," & chkInTransit.CheckState & ",'" & Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy") & "','" & Format(dtpStockEffectiveDate.Value, "dd/MMM/yyyy") & "','" & Replace(txtRefNo.Text.ToString, "'", "''") & "'," & Val(lblBalance.Text) & ",0," & DCSApp.strUserID & ",'" & dgv.GetValue(cSRate2).ToString & "','" & txtpartySearch.Text.Replace("'", "''") & "','" & txtMobileNo.Text.Replace("'", "''") & "','',0,'" & dgv.GetValue(cSRate4Per).ToString & "'," & Val(dgv.GetValue(2).ToString) & "," & Val(0) & "," & LngStockinsert & ",'" & txtDeliveryNoteDetails.Text.Replace(" ", "").Replace("'", "''") & "','" & txtOrderDetails.Text.Replace(" ", "").Replace("'", "''") & "','" & strConvertedVchNoS & "'," & Val(strConvertedVchTypeIDs) & "," & Val(strConvertedParentVchTypeIDs) & ",0,'" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "','" & txtDeliveryDetail.Text.Replace("'", "''") & "','" & txtDespatchDetail.Text.Replace("'", "''") & "','" & txtTermsofDelivery.Text.Replace("'", "''") & "'," & Val(dgv.GetValue(19).ToString) & "," & DCSApp.CounterID & "," & Val(btnLandingCost.Text.ToString) & "," & Val(dgv.GetValue(17).ToString) & "," & Val(dgv.GetValue(18).ToString) & "," & Val(txtRefNo.Text) & ")")
                Else
                    ' Other master tables take AutoNum and sortNUmber from Val(txtVchNo.Text) and
                    ' skip the two Vs effective-date columns.
                    rs.Execute("insert into " & Me.StrMastertableName & "(InvId,LedgerId,VsInvDate,Prefix,AutoNum, Party,PartyAddress,PARTYGSTIN,StateID,BillType,PriceListID,CCID,AGENTID,InvNo,InvDate,BillTime,MOP,taxmodeID,SalesManID,GrossAmt,ItemDiscountTotal,TaxAmt,Taxable,NonTaxable,CGSTTotal,SGSTTotal,IGSTTotal,NetAmount,OtherExpense,UserNarration,DiscPer,Discount,CashDiscount,RoundOFF,vchtypeID,sortNUmber,blnHold,InTransit,EffectiveDate,StockEffectiveDate,RefNo,BillAmt,cancelled,userID,GStType,PartyCode,MobileNo,email,DestCCID,AgentCommMode,AgentCommAmount,AgentLID,BlnStockInsert,DeliveryNoteDetails,OrderDetails,ConvertedVchNo, ConvertedVchTypeID,ConvertedParentVchTypeID,CustomerpointsSettled,SystemName,LastUpdateDate,LastUpdateTime,DeliveryDetails, DespatchDetails, TermsOfDelivery,FloodCessTot,CounterID,ExtraCharges,CessAmountTot,QtyCompCessAmount,AutoNumRefNo)  " & _
                        "values(" & LngMaxNewListID & "," & LngCustomerLid & ",'" & getVsDate & "','" & Trim(txtvchnoPrefix.Text).Replace("'", "''") & "'," & Val(txtVchNo.Text.ToString) & ",'" & Replace(txtpartySearch.Text.ToString, "'", "''") & "','" & Replace("", "'", "''") & "','" & Replace(txtGSTNo.Text.ToString, "'", "''") & "'," & cmbStateCode.ItemData(cmbStateCode.SelectedIndex) & " ,'" & cmbBillType.Text & "'," & (0) & " ," & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & "," & (0) & ",'" & Replace(txtvchnoPrefix.Text.ToString & txtVchNo.Text.ToString, "'", "''") & "' ,'" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "','" & Date.Now.ToLongTimeString().ToString & "' ,'" & cmbMOP.Text & "','" & cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex) & "'," & cmbStaff.ItemData(cmbStaff.SelectedIndex) & "," & Val(dgv.GetValue(4).ToString) & "," & Val(dgv.GetValue(9).ToString) & "," & Val(dgv.GetValue(12).ToString) & "," & Val(dgv.GetValue(10).ToString) & "," & Val(dgv.GetValue(11).ToString) & "," & Val(dgv.GetValue(13).ToString) & "," & Val(dgv.GetValue(14).ToString) & "," & Val(dgv.GetValue(15).ToString) & "," & Val(dgv.GetValue(20).ToString) & "," & Val(txtOtherExpense.Text) & ",'" & Replace(txtNarration.Text.ToString, "'", "''") & "'," & Val(txtDiscper.Text) & "," & Val(txtDiscAmount.Text.ToString) & "," & Val(txtCashDiscount.Text.ToString) & "," & Val(txtRoundOff.Text.ToString) & "," & Val(mytrans.MVchTypeID) & "," & Val(txtVchNo.Text) & "," & lngHold & "," & chkInTransit.CheckState & ",'" & Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy") & "','" & Format(dtpStockEffectiveDate.Value, "dd/MMM/yyyy") & "','" & Replace(txtRefNo.Text.ToString, "'", "''") & "'," & Val(lblBalance.Text) & ",0," & DCSApp.strUserID & ",'" & dgv.GetValue(cSRate2).ToString & "','" & txtpartySearch.Text.Replace("'", "''") & "','" & txtMobileNo.Text.Replace("'", "''") & "','',0,'" & dgv.GetValue(cSRate4Per).ToString & "'," & Val(dgv.GetValue(2).ToString) & "," & Val(0) & "," & LngStockinsert & ",'" & txtDeliveryNoteDetails.Text.Replace(" ", "").Replace("'", "''") & "','" & txtOrderDetails.Text.Replace(" ", "").Replace("'", "''") & "','" & strConvertedVchNoS & "'," & Val(strConvertedVchTypeIDs) & "," & Val(strConvertedParentVchTypeIDs) & ",0,'" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "','" & txtDeliveryDetail.Text.Replace("'", "''") & "','" & txtDespatchDetail.Text.Replace("'", "''") & "','" & txtTermsofDelivery.Text.Replace("'", "''") & "'," & Val(dgv.GetValue(19).ToString) & "," & DCSApp.CounterID & "," & Val(btnLandingCost.Text.ToString) & "," & Val(dgv.GetValue(17).ToString) & "," & Val(dgv.GetValue(18).ToString) & "," & Val(txtRefNo.Text) & ")")
                End If

                ' Rows affected by the insert are added to the running total that decides whether
                ' the save goes ahead.
                lngRecordCount = rs.RecordCount
                lngNoOFSaves = lngNoOFSaves + lngRecordCount
            Else
                ' Update branch: every header field is rewritten for the row whose InvID equals
                ' txtVchNo.Tag, including cancelled and a fresh BillTime and LastUpdate stamp.
                If StrMastertableName = "tblPurchase" Then
                    rs.Execute("update " & Me.StrMastertableName & " set AutoNum=" & Val(LngMaxListID) & ",MobileNo='" & txtMobileNo.Text.Replace("'", "''") & "',VsInvDate='" & getVsDate & "',VsEffectiveDate='" & getAccountsEffectiveDateBS & "',VsStockEffectiveDate='" & getStockEffectiveDateBS & "',email='', PartyCode='" & txtpartySearch.Text.Replace("'", "''") & "', Prefix='" & Trim(txtvchnoPrefix.Text).Replace("'", "''") & "',sortNUmber=" & Val(LngMaxListID) & ",LedgerId= " & LngCustomerLid & ", Party='" & Replace(txtpartySearch.Text.ToString, "'", "''") & "',PartyAddress='" & Replace("", "'", "''") & "', PARTYGSTIN ='" & Replace(txtGSTNo.Text.ToString, "'", "''") & "',StateID=" & cmbStateCode.ItemData(cmbStateCode.SelectedIndex) & ",BillType='" & cmbBillType.Text & "',PriceListID=" & (0) & ",CCID=" & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & ",AGENTID=" & (0) & ",InvNo='" & txtvchnoPrefix.Text.ToString.Replace("'", "''") & txtVchNo.Text.ToString & "',InvDate='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "',BillTime='" & Date.Now.ToLongTimeString().ToString & "',MOP='" & cmbMOP.Text & "',taxmodeID='" & cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex) & "',SalesManID=" & cmbStaff.ItemData(cmbStaff.SelectedIndex) & ",GrossAmt=" & Val(dgv.GetValue(4).ToString) & ",ItemDiscountTotal=" & Val(dgv.GetValue(9).ToString) & ",TaxAmt=" & Val(dgv.GetValue(12).ToString) & ",Taxable=" & Val(dgv.GetValue(10).ToString) & ",NonTaxable=" & Val(dgv.GetValue(11).ToString) & ",CGSTTotal=" & Val(dgv.GetValue(13).ToString) & ",SGSTTotal=" & Val(dgv.GetValue(14).ToString) & ",IGSTTotal=" & Val(dgv.GetValue(15).ToString) & ",NetAmount=" & Val(dgv.GetValue(20).ToString) & ",OtherExpense=" & Val(txtOtherExpense.Text) & ",UserNarration='" & Replace(txtNarration.Text.ToString, "'", "''") & "',DiscPer=" & Val(txtDiscper.Text) & ",Discount=" & Val(txtDiscAmount.Text.ToString) & ",CashDiscount=" & Val(txtCashDiscount.Text.ToString) & ",RoundOFF=" & Val(txtRoundOff.Text.ToString) & ",vchtypeID=" & Val(mytrans.MVchTypeID) & ",blnHold=" & lngHold & ",RefNo='" & Replace(txtRefNo.Text.ToString, "'", "''") & "',InTransit=" & chkInTransit.CheckState & ",EffectiveDate='" & Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy") & "',StockEffectiveDate='" & Format(dtpStockEffectiveDate.Value, "dd/MMM/yyyy") & "'  ,BillAmt=" & Val(lblBalance.Text) & ",cancelled=" & lngCancelled & ",userID=" & DCSApp.strUserID & ",GStType='" & dgv.GetValue(cSRate2).ToString & "',DestCCID=" & 0 & ",AgentCommMode='" & dgv.GetValue(cSRate4Per).ToString & "',AgentCommAmount=" & Val(dgv.GetValue(2).ToString) & ",AgentLID=" & Val(0) & ",blnstockinsert=" & LngStockinsert & ",DeliveryNoteDetails='" & txtDeliveryNoteDetails.Text.Replace(" ", "").Replace("'", "''") & "',OrderDetails='" & txtOrderDetails.Text.Replace(" ", "").Replace("'", "''") & "',ConvertedVchNo='" & strConvertedVchNoS & "', ConvertedVchTypeID=" & Val(strConvertedVchTypeIDs) & ",ConvertedParentVchTypeID=" & Val(strConvertedParentVchTypeIDs) & ",CustomerpointsSettled=0,SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "',DeliveryDetails='" & txtDeliveryDetail.Text.Replace("'", "''") & "',DespatchDetails='" & txtDespatchDetail.Text.Replace("'", "''") & "',TermsOfDelivery='" & txtTermsofDelivery.Text.Replace("'", "''") & "',FloodCessTot=" & Val(dgv.GetValue(19).ToString) & ",ExtraCharges=" & Val(btnLandingCost.Text) & ",CessAmountTot=" & Val(dgv.GetValue(17).ToString) & ",QtyCompCessAmount=" & Val(dgv.GetValue(18).ToString) & ",AutoNumRefNo=" & Val(txtRefNo.Text) & "  where InvID=" & Val(txtVchNo.Tag.ToString))
                Else
                    rs.Execute("update " & Me.StrMastertableName & " set AutoNum=" & Val(txtVchNo.Text) & ",MobileNo='" & txtMobileNo.Text.Replace("'", "''") & "',VsInvDate='" & getVsDate & "',email='', PartyCode='" & txtpartySearch.Text.Replace("'", "''") & "', Prefix='" & Trim(txtvchnoPrefix.Text).Replace("'", "''") & "',sortNUmber=" & Val(txtVchNo.Text) & ",LedgerId= " & LngCustomerLid & ", Party='" & Replace(txtpartySearch.Text.ToString, "'", "''") & "',PartyAddress='" & Replace("", "'", "''") & "', PARTYGSTIN ='" & Replace(txtGSTNo.Text.ToString, "'", "''") & "',StateID=" & cmbStateCode.ItemData(cmbStateCode.SelectedIndex) & ",BillType='" & cmbBillType.Text & "',PriceListID=" & (0) & ",CCID=" & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & ",AGENTID=" & (0) & ",InvNo='" & txtvchnoPrefix.Text.ToString.Replace("'", "''") & txtVchNo.Text.ToString & "',InvDate='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "',BillTime='" & Date.Now.ToLongTimeString().ToString & "',MOP='" & cmbMOP.Text & "',taxmodeID='" & cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex) & "',SalesManID=" & cmbStaff.ItemData(cmbStaff.SelectedIndex) & ",GrossAmt=" & Val(dgv.GetValue(4).ToString) & ",ItemDiscountTotal=" & Val(dgv.GetValue(9).ToString) & ",TaxAmt=" & Val(dgv.GetValue(12).ToString) & ",Taxable=" & Val(dgv.GetValue(10).ToString) & ",NonTaxable=" & Val(dgv.GetValue(11).ToString) & ",CGSTTotal=" & Val(dgv.GetValue(13).ToString) & ",SGSTTotal=" & Val(dgv.GetValue(14).ToString) & ",IGSTTotal=" & Val(dgv.GetValue(15).ToString) & ",NetAmount=" & Val(dgv.GetValue(20).ToString) & ",OtherExpense=" & Val(txtOtherExpense.Text) & ",UserNarration='" & Replace(txtNarration.Text.ToString, "'", "''") & "',DiscPer=" & Val(txtDiscper.Text) & ",Discount=" & Val(txtDiscAmount.Text.ToString) & ",CashDiscount=" & Val(txtCashDiscount.Text.ToString) & ",RoundOFF=" & Val(txtRoundOff.Text.ToString) & ",vchtypeID=" & Val(mytrans.MVchTypeID) & ",blnHold=" & lngHold & ",RefNo='" & Replace(txtRefNo.Text.ToString, "'", "''") & "',InTransit=" & chkInTransit.CheckState & ",EffectiveDate='" & Format(DtpAccountsEffectiveDate.Value, "dd/MMM/yyyy") & "',StockEffectiveDate='" & Format(dtpStockEffectiveDate.Value, "dd/MMM/yyyy") & "'  ,BillAmt=" & Val(lblBalance.Text) & ",cancelled=" & lngCancelled & ",userID=" & DCSApp.strUserID & ",GStType='" & dgv.GetValue(cSRate2).ToString & "',DestCCID=" & 0 & ",AgentCommMode='" & dgv.GetValue(cSRate4Per).ToString & "',AgentCommAmount=" & Val(dgv.GetValue(2).ToString) & ",AgentLID=" & Val(0) & ",blnstockinsert=" & LngStockinsert & ",DeliveryNoteDetails='" & txtDeliveryNoteDetails.Text.Replace(" ", "").Replace("'", "''") & "',OrderDetails='" & txtOrderDetails.Text.Replace(" ", "").Replace("'", "''") & "',ConvertedVchNo='" & strConvertedVchNoS & "', ConvertedVchTypeID=" & Val(strConvertedVchTypeIDs) & ",ConvertedParentVchTypeID=" & Val(strConvertedParentVchTypeIDs) & ",CustomerpointsSettled=0,SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "',DeliveryDetails='" & txtDeliveryDetail.Text.Replace("'", "''") & "',DespatchDetails='" & txtDespatchDetail.Text.Replace("'", "''") & "',TermsOfDelivery='" & txtTermsofDelivery.Text.Replace("'", "''") & "',FloodCessTot=" & Val(dgv.GetValue(19).ToString) & ",ExtraCharges=" & Val(btnLandingCost.Text) & ",CessAmountTot=" & Val(dgv.GetValue(17).ToString) & ",QtyCompCessAmount=" & Val(dgv.GetValue(18).ToString) & ",AutoNumRefNo=" & Val(txtRefNo.Text) & "  where InvID=" & Val(txtVchNo.Tag.ToString))
                End If
                lngRecordCount = rs.RecordCount
                lngNoOFSaves = lngNoOFSaves + lngRecordCount

                ' Clears blndelete on all of this voucher's detail rows. Each row the loop writes
                ' sets it back to 1, so only rows no longer in the grid still carry 0 when
                ' sp_DeleteTranItems runs after the loop.
                rs.Execute("Update " & Me.StrDetailTableName & " Set blndelete = 0 where InvID=" & Val(txtVchNo.Tag.ToString))


            End If

            ' A zero-row master write rolls back. The form is shown and enabled again, and the
            ' save retries after a 4-second wait that blocks the UI thread.
            If lngNoOFSaves = 0 Then
                If rs.BeginTrans = True Then
                    rs.RollbackTrans = True
                End If
                NotifyIcon("Microsoft SQL Server", "Server Busy. Waiting for availability", 5000)
                Me.Enabled = True
                Me.Visible = True
                Me.Focus()
                frmExplorer.Cursor = Cursors.Default
                Threading.Thread.Sleep(4000)
                Application.DoEvents()
                ' SaveCount limits this to retries while it is below 3; after that the user is
                ' asked to save again by hand. Either way, this call returns False.
                If SaveCount < 3 Then
                    SaveCount += 1
                    Await SaveToDatabase(HoldorCancel, False)
                    rs.writeErrorLogText(lngNoOFSaves.ToString, "Sales Not Saved.. retrying ")
                Else
                    MsgBox("Please save again", MsgBoxStyle.Critical)
                End If
                Return False
            End If
            ' From here, database errors surface as exceptions and go to the Catch.
            rs.ShowExceptionAutomatically = True
            frmProgress.Show()
            frmProgress.lblStatus.Text = "Starting to save items "
            ' Progress maximum is the row count plus 10, so the bar does not reach its end during
            ' the item loop.
            frmProgress.prg.Maximum = Me.DGVItem.RowCount + 10
            For LngCurrentItemRowID = 0 To Me.DGVItem.RowCount - 1
                ' Null Tag and Unit values are replaced with empty strings so the ToString and Val
                ' calls below do not fail on them.
                If Me.DGVItem(cItemDesc, LngCurrentItemRowID).Tag Is Nothing Then
                    Me.DGVItem(cItemDesc, LngCurrentItemRowID).Tag = ""
                End If
                If Me.DGVItem(cUnit, LngCurrentItemRowID).Value Is Nothing Then
                    Me.DGVItem(cUnit, LngCurrentItemRowID).Value = ""
                End If
                ' Rows whose description Tag holds no item ID, such as the trailing blank row, are
                ' skipped and write nothing.
                If Val(Me.DGVItem(cItemDesc, LngCurrentItemRowID).Tag) = 0 Then Continue For
                ' A missing or unparsable expiry becomes 1-Jan-2050, which the insert and update
                ' format as 01/Jan/2050.
                If Not IsDate(Me.DGVItem(cExpiry, LngCurrentItemRowID).Value.ToString) Then Me.DGVItem(cExpiry, LngCurrentItemRowID).Value = "1-Jan-2050"
                ' Raw batch-unique text is used only for the cost-rate lookup. It is replaced with
                ' GetbatchCodefrombatchMRP's result before the row is written.
                strBatchCode = Me.DGVItem(cBatchUnique, LngCurrentItemRowID).Value.ToString
                ' For purchase and debit note, the base cost rate is the latest WACrate above zero
                ' dated on or before the voucher date for this item and batch. If none exists, the
                ' grid's CRate and tax-inclusive rate are used.
                Select Case mytrans.MParentVchTypeID
                    Case enumObjectType.PurChase, enumObjectType.DebitNote
                        sqlFIFO = New sqlControl
                        ' The subquery matches the batch through any of the three unit
                        ' batch-unique columns of tblitemstock; descending vchdate puts the newest
                        ' daily average in the first record read.
                        sqlFIFO.Open("select WACrate,WACrateTaxInclusive from tblStockAvgPerday where WACrate>0 and vchdate < = '" & Format(Me.dtpVchDate.Value, "dd/MMM/yyyy") & "' and batchunique =(select m.batchunique from tblitemstock M where m.Unitid = 0 and m.batchunique ='" & strBatchCode.Replace("'", "''") & "' or m.Unit2Batchunique ='" & strBatchCode.Replace("'", "''") & "' or m.Unit3BatchUnique = '" & strBatchCode.Replace("'", "''") & "' )  and Itemid = " & Val(Me.DGVItem(cItemID, LngCurrentItemRowID).Value.ToString).ToString & " order by tblStockAvgPerday.vchdate desc")
                        If Not sqlFIFO.eof Then
                            dblCRate = sqlFIFO("WACrate")
                            BaseCInclusive = sqlFIFO("WACrateTaxInclusive")
                        Else
                            dblCRate = Val(Me.DGVItem(cCRate, LngCurrentItemRowID).Value.ToString)
                            BaseCInclusive = Val(Me.DGVItem(cBaseCInclusive, LngCurrentItemRowID).Value.ToString)
                        End If
                        BaseCStr = dblCRate.ToString
                        BaseCInclusiveStr = BaseCInclusive.ToString
                    ' For other types the base rates are left as SQL calls evaluated by the
                    ' server. For example, ItemStockID 42 and CRate 10.5 produce
                    ' dbo.getbaseCrate(42,10.5).
                    Case Else
                        dblCRate = Val(Me.DGVItem(cCRate, LngCurrentItemRowID).Value.ToString)
                        BaseCInclusive = Val(Me.DGVItem(cBaseCInclusive, LngCurrentItemRowID).Value.ToString)
                        BaseCStr = "dbo.getbaseCrate(" & Val(Me.DGVItem(cItemStockID, LngCurrentItemRowID).Tag.ToString) & "," & Val(Me.DGVItem(cCRate, LngCurrentItemRowID).Value.ToString) & ")"
                        BaseCInclusiveStr = "dbo.getbaseCrate(" & Val(Me.DGVItem(cItemStockID, LngCurrentItemRowID).Tag.ToString) & "," & Val(Me.DGVItem(cBaseCInclusive, LngCurrentItemRowID).Value.ToString) & ")"
                End Select

                strBatchCode = GetbatchCodefrombatchMRP(Me.DGVItem(cBatchUnique, LngCurrentItemRowID).Value.ToString)
                If Me.DGVItem(cStrOfferDetails, LngCurrentItemRowID).Value Is Nothing Then
                    Me.DGVItem(cStrOfferDetails, LngCurrentItemRowID).Value = ""
                End If

                Dim rs1 As New sqlControl

                rs1 = New sqlControl
                ' A row is inserted when the voucher is new, or when its detail ID (the Tag on the
                ' item-ID cell) is 0, meaning it was added during an edit. Otherwise the existing
                ' detail row is updated by that ID.
                If Me.mytrans.BlnEditMode = False Or Val(Me.DGVItem(cItemID, LngCurrentItemRowID).Tag.ToString) = 0 Then ' new item Else edit item
                    ' New rows are written with blndelete 1 and BalQty equal to Qty. The InvID is
                    ' LngMaxNewListID, and BaseCRate and BaseCrateTaxInclusive come from the
                    ' strings built above.
                    rs1.Execute("Insert into " & Me.StrDetailTableName & " (InvID,SlNo,BatchCode,HSNCode,Expiry,UnitId,SerialNos,Qty,Free,Rate,MRP,IrateDiscPer,ItemDiscountPer,ItemDiscount,Discount,ITaxableAmount,TaxPer,TaxAmount,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,ItemId,RateInclusive,Prate,CRate,BatchUnique,blnQtyIN,Unit,ItemStockID,IcessPercent,IcessAmt,IQtyCompCessPer,IQtyCompCessAmt,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,StockMRP,BaseCRate,BaseCrateTaxInclusive,InonTaxableAmount,IAgentCommPercent,StrOfferDetails,BlnOfferItem,blndelete,BalQty,GrossAmount,IFloodCessPer,iFloodCessAmt,srate1,srate2,srate3,srate4,srate5,CRateTaxInclusive) " & _
                      "Values (" & LngMaxNewListID & "," & Val(Me.DGVItem(0, LngCurrentItemRowID).Value.ToString) & ",'" & strBatchCode.Replace("'", "''") & "','" & Me.DGVItem(cHSNCode, LngCurrentItemRowID).Value.ToString & "','" & Format(CDate(Me.DGVItem(cExpiry, LngCurrentItemRowID).Value.ToString), "dd/MMM/yyyy") & "'," & Val(Me.DGVItem(cUnit, LngCurrentItemRowID).Tag.ToString) & ",'" & Me.DGVItem(cSerialNo, LngCurrentItemRowID).Value.ToString.Replace("'", "''") & "'," & Val(Me.DGVItem(cQty, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cFree, LngCurrentItemRowID).Value.ToString) & "," & _
                      Val(Me.DGVItem(crate, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cMRP, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cRateDiscPer, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cItemDiscPer, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cItemdiscount, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cDiscount, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(ctaxable, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(ctaxPer, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(ctax, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cIGST, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cSGST, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cCGST, LngCurrentItemRowID).Value.ToString) & "," & _
                      Val(Me.DGVItem(cNetAmount, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cItemID, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cRateinclusive, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cPrate, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cCRate, LngCurrentItemRowID).Value.ToString) & ",'" & Me.DGVItem(cBatchUnique, LngCurrentItemRowID).Value.ToString.Replace("'", "''") & "'," & lngApplicationID & ",'" & Me.DGVItem(cUnit, LngCurrentItemRowID).Value.ToString & "'," & Val(Me.DGVItem(cItemStockID, LngCurrentItemRowID).Tag.ToString) & "," & Val(Me.DGVItem(cCCessPer, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cCCessPer, LngCurrentItemRowID).Tag.ToString) & "," & Val(Me.DGVItem(cCCompCessQty, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cCCompCessQty, LngCurrentItemRowID).Tag.ToString) & "," & Val(Me.DGVItem(cCGST, LngCurrentItemRowID).Tag.ToString) & "," & Val(Me.DGVItem(cSGST, LngCurrentItemRowID).Tag.ToString) & "," & Val(Me.DGVItem(cIGST, LngCurrentItemRowID).Tag.ToString) & "," & Val(Me.DGVItem(cStockMRP, LngCurrentItemRowID).Value.ToString) & "," & BaseCStr & "," & BaseCInclusiveStr & "," & Val(Me.DGVItem(cNonTaxable, LngCurrentItemRowID).Value) & "," & Val(Me.DGVItem(cAgentCommPer, LngCurrentItemRowID).Value) & ",'" & Me.DGVItem(cStrOfferDetails, LngCurrentItemRowID).Value.ToString.Replace("'", "''") & "'," & Val(Me.DGVItem(cBlnOfferItem, LngCurrentItemRowID).Value) & ",1," & Val(Me.DGVItem(cQty, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cGrossAmt, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cFloodCessPer, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cFloodCessAmt, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(19, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cSRate2, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cSRate3, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cSRate4, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(cSRate5, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(17, LngCurrentItemRowID).Value.ToString) & ")")
                    ' After the detail row is written, Sp_InsertItemStock runs with item ID,
                    ' serial number, InvID and parent voucher type.
                    rs1.Execute("exec Sp_InsertItemStock " & Val(Me.DGVItem(cItemID, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(0, LngCurrentItemRowID).Value.ToString) & ", " & Val((LngMaxNewListID)) & "," & mytrans.MParentVchTypeID)
                Else ' edit item

                    ' Rewrites every column of the existing detail row, setting BlnDelete back to
                    ' 1 so the sweep after the loop keeps it.
                    rs1.Execute("Update " & Me.StrDetailTableName & " SET SlNo =" & Val(Me.DGVItem(0, LngCurrentItemRowID).Value.ToString) & " ,HSNCOde='" & Me.DGVItem(cHSNCode, LngCurrentItemRowID).Value.ToString & "',BatchCode ='" & strBatchCode.Replace("'", "''") & "' ,Expiry='" & Format(CDate(Me.DGVItem(cExpiry, LngCurrentItemRowID).Value.ToString), "dd/MMM/yyyy") & "',SerialNos = '" & Me.DGVItem(cSerialNo, LngCurrentItemRowID).Value.ToString.Replace("'", "''") & "',Qty=" & Val(Me.DGVItem(cQty, LngCurrentItemRowID).Value.ToString) & ",Free=" & Val(Me.DGVItem(cFree, LngCurrentItemRowID).Value.ToString) & ",Rate=" & Val(Me.DGVItem(crate, LngCurrentItemRowID).Value.ToString) & ",MRP=" & Val(Me.DGVItem(cMRP, LngCurrentItemRowID).Value.ToString) & ",UnitId =" & Val(Me.DGVItem(cUnit, LngCurrentItemRowID).Tag.ToString) & ",IrateDiscPer=" & Val(Me.DGVItem(cRateDiscPer, LngCurrentItemRowID).Value.ToString) & ",ItemDiscountPer = " & Val(Me.DGVItem(cItemDiscPer, LngCurrentItemRowID).Value.ToString) & ",ItemDiscount = " & Val(Me.DGVItem(cItemdiscount, LngCurrentItemRowID).Value.ToString) & ",Discount=" & Val(Me.DGVItem(cDiscount, LngCurrentItemRowID).Value.ToString) & ",ITaxableAmount=" & Val(Me.DGVItem(ctaxable, LngCurrentItemRowID).Value.ToString) & ",TaxPer=" & Val(Me.DGVItem(ctaxPer, LngCurrentItemRowID).Value.ToString) & ",TaxAmount=" & Val(Me.DGVItem(ctax, LngCurrentItemRowID).Value.ToString) & ",IGSTTaxAmt=" & Val(Me.DGVItem(cIGST, LngCurrentItemRowID).Value.ToString) & ",SGSTTaxAmt=" & Val(Me.DGVItem(cSGST, LngCurrentItemRowID).Value.ToString) & ",CGSTTaxAmt=" & Val(Me.DGVItem(cCGST, LngCurrentItemRowID).Value.ToString) & ",INetAmount=" & Val(Me.DGVItem(cNetAmount, LngCurrentItemRowID).Value.ToString) & ",ItemId=" & Val(Me.DGVItem(cItemID, LngCurrentItemRowID).Value.ToString) & ",RateInclusive=" & Val(Me.DGVItem(cRateinclusive, LngCurrentItemRowID).Value.ToString) & ",Prate=" & Val(Me.DGVItem(cPrate, LngCurrentItemRowID).Value.ToString) & ",CRate=" & Val(Me.DGVItem(cCRate, LngCurrentItemRowID).Value.ToString) & ",BatchUnique ='" & Me.DGVItem(cBatchUnique, LngCurrentItemRowID).Value.ToString.Replace("'", "''") & "',blnQtyIN = " & lngApplicationID & ",Unit='" & Me.DGVItem(cUnit, LngCurrentItemRowID).Value.ToString & "',ItemStockID=" & Val(Me.DGVItem(cItemStockID, LngCurrentItemRowID).Tag.ToString) & ",IcessPercent = " & Val(Me.DGVItem(cCCessPer, LngCurrentItemRowID).Value.ToString) & ",IcessAmt=" & Val(Me.DGVItem(cCCessPer, LngCurrentItemRowID).Tag.ToString) & ",IQtyCompCessPer = " & Val(Me.DGVItem(cCCompCessQty, LngCurrentItemRowID).Value.ToString) & ",IQtyCompCessAmt=" & Val(Me.DGVItem(cCCompCessQty, LngCurrentItemRowID).Tag.ToString) & ",CGSTTaxPer=" & Val(Me.DGVItem(cCGST, LngCurrentItemRowID).Tag.ToString) & ",SGSTTaxPer=" & Val(Me.DGVItem(cSGST, LngCurrentItemRowID).Tag.ToString) & ",IGSTTaxPer=" & Val(Me.DGVItem(cIGST, LngCurrentItemRowID).Tag.ToString) & ",StockMRP =" & Val(Me.DGVItem(cStockMRP, LngCurrentItemRowID).Value.ToString) & ",BaseCRate=" & BaseCStr & ",BaseCrateTaxInclusive=" & BaseCInclusiveStr & ",InonTaxableAmount=" & Val(Me.DGVItem(cNonTaxable, LngCurrentItemRowID).Value) & ",IAgentCommPercent=" & Val(Me.DGVItem(cAgentCommPer, LngCurrentItemRowID).Value) & ",StrOfferDetails='" & Me.DGVItem(cStrOfferDetails, LngCurrentItemRowID).Value.ToString.Replace("'", "''") & "',BlnOfferItem=" & Val(Me.DGVItem(cBlnOfferItem, LngCurrentItemRowID).Value) & " , BlnDelete = 1,BalQty=" & Val(Me.DGVItem(cQty, LngCurrentItemRowID).Value.ToString) & ",grossamount=" & Val(Me.DGVItem(cGrossAmt, LngCurrentItemRowID).Value.ToString) & ",IFloodCessPer=" & Val(Me.DGVItem(cFloodCessPer, LngCurrentItemRowID).Value.ToString) & ",iFloodCessAmt=" & Val(Val(Me.DGVItem(cFloodCessAmt, LngCurrentItemRowID).Value.ToString)) & ",srate1=" & Val(Me.DGVItem(19, LngCurrentItemRowID).Value.ToString) & ",srate2=" & Val(Me.DGVItem(cSRate2, LngCurrentItemRowID).Value.ToString) & ",srate3=" & Val(Me.DGVItem(cSRate3, LngCurrentItemRowID).Value.ToString) & ",srate4=" & Val(Me.DGVItem(cSRate4, LngCurrentItemRowID).Value.ToString) & ",srate5=" & Val(Me.DGVItem(cSRate5, LngCurrentItemRowID).Value.ToString) & ",CRateTaxInclusive=" & Val(Me.DGVItem(cBaseCInclusive, LngCurrentItemRowID).Value.ToString) & " where ID = " & Val(Me.DGVItem(cItemID, LngCurrentItemRowID).Tag.ToString))
                    rs1.Execute("exec Sp_InsertItemStock " & Val(Me.DGVItem(cItemID, LngCurrentItemRowID).Value.ToString) & "," & Val(Me.DGVItem(0, LngCurrentItemRowID).Value.ToString) & ", " & Val(txtVchNo.Tag) & "," & mytrans.MParentVchTypeID)
                End If
                Me.frmProgress.lblStatus.Text = "Saving " & Me.DGVItem(cItemDesc, LngCurrentItemRowID).Value.ToString
                frmProgress.prg.Value = LngCurrentItemRowID
                frmProgress.changeprgValue(LngCurrentItemRowID)
                ' DoEvents lets the progress form repaint between rows while the save runs on the
                ' UI thread.
                Application.DoEvents()
                ' A zero RecordCount aborts the whole save. The thrown exception goes to the
                ' Catch, which rolls the transaction back.
                If rs.RecordCount = 0 Then
                    MsgBox("Unable to update to  Database tables" & rs.Exception, MsgBoxStyle.OkOnly)
                    Throw New Exception("Unable to update to  Database tables")
                End If
                lngRecordCount = rs.RecordCount
                lngNoOFSaves = lngNoOFSaves + lngRecordCount
            Next
            ' Only in edit mode: runs sp_DeleteTranItems with the InvID and parent type once every
            ' kept row has blndelete set to 1.
            If mytrans.BlnEditMode = True Then
                rs.Execute("exec sp_DeleteTranItems " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MParentVchTypeID)
            End If
            ' Commits only when this method began the transaction and something was written;
            ' otherwise it rolls back and returns False.
            If mblnNoStartTrans = False Then
                If lngNoOFSaves > 0 Then
                    rs.CommitTrans = True : blnCommit = True
                Else
                    rs.RollbackTrans = True
                    MsgBox("No data Saved", MsgBoxStyle.Critical, My.Settings.MainProductName)
                    Return False
                End If
            End If
            ' Second zero check for saves inside a caller's transaction, where the commit block
            ' above was skipped.
            If lngNoOFSaves = 0 Then
                MsgBox("No data Saved", MsgBoxStyle.Critical, My.Settings.MainProductName)
                rs.RollbackTrans = True
                Return False
            End If
            frmProgress.lblStatus.Text = "All Items Saved "
            ' Maps the save to an operation name: any hold or cancel is "Delete", otherwise
            ' "Insert" for new vouchers and "Update" for edits.
            If mytrans.BlnEditMode = False Then
                If lngCancelled = 1 Or lngHold = 1 Then
                    str = "Delete"
                Else
                    str = "Insert"
                End If
            Else
                If lngCancelled = 1 Or lngHold = 1 Then
                    str = "Delete"
                Else
                    str = "Update"
                End If
            End If
            ' Posting, the ledger balance refresh, extra costs, the integrity check, conversion
            ' marking and printing run only for normal saves. These statements run after
            ' CommitTrans in the block above.
            If lngHold = 0 And lngCancelled = 0 Then
                frmProgress.lblStatus.Text = "Accounts posting Start"
                AccountsPosting()
                ' Refreshes the ledger balance for the party whose ID is in txtpartySearch.Tag.
                rs.Execute("eXEC Sp_UpdateLedgerBalance
                  " & (Val(Me.txtpartySearch.Tag)))
                ' Re-inserts the extra costs that were removed before the save in edit mode.
                InsertDeleteExtraCosts(False, LngMaxNewListID, False)
                frmProgress.lblStatus.Text = "Accounts posting End"
                ' Decides which parts the integrity check compares. For example, a purchase saved
                ' in transit has BlnStockInsert 0 and gets "Accounts". Types in the final case
                ' keep the default "Both".
                strTransType = "Both"
                Select Case mytrans.MParentVchTypeID
                    Case enumObjectType.PurChase, enumObjectType.Sales, enumObjectType.DebitNote, enumObjectType.CreditNote
                        If LngStockinsert = 0 Then
                            strTransType = "Accounts"
                        Else
                            strTransType = "Both"
                        End If
                    Case enumObjectType.StockJournal, enumObjectType.DeliveryNote, enumObjectType.ReceiptNote
                        strTransType = "Stock"
                    Case enumObjectType.StockTransfer, enumObjectType.BranchTransferOut, enumObjectType.BranchTransferIn, enumObjectType.Production
                        strTransType = "Integrity"
                    Case enumObjectType.Jobwork
                        strTransType = "NONE"
                    Case enumObjectType.ApplicationBanking, enumObjectType.POS, enumObjectType.ImportPOS, enumObjectType.ExportServices, enumObjectType.ReceiptofImportServices, enumObjectType.Receipt, enumObjectType.Payment, enumObjectType.Journal
                End Select
                ' A zero result from CheckIntegrityofInvAmount means the check failed.
                frmProgress.lblStatus.Text = "Integrity Checking"
                If mytrans.BlnEditMode = True Then
                    ' Edit-mode voucher failing the check: if the user agrees, it is deleted and
                    ' saved again as a new voucher, with BlnPreserveOriginalInvNo set around that
                    ' save.
                    If CheckIntegrityofInvAmount(Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, strTransType) = 0 Then
                        NotifyIcon("Save", "Integrity Checking failed. trying to correct it", 5000)
                        If MsgBox("Hello an unexpected error Occurred in updating all related tables. Do you like to try again", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            If DeletemasterTrans(mytrans.MVchType, Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False) Then
                                mytrans.BlnEditMode = False
                                mytrans.BlnPreserveOriginalInvNo = True
                                Await SaveToDatabase(HoldorCancel, False)
                                mytrans.BlnPreserveOriginalInvNo = False
                            Else
                                ' If the delete fails, the transaction is rolled back when one is
                                ' open on rs.
                                If rs.BeginTrans = True Then
                                    rs.RollbackTrans = True
                                End If
                            End If
                        End If
                    Else
                        ' A passing check clears IntegrityStatus on the master row; only the
                        ' edit-mode branch does this.
                        rs.Execute(" update " & Me.StrMastertableName & " set  IntegrityStatus='' where INVID=" & Val(LngMaxNewListID))
                    End If
                Else
                    ' New voucher failing the check: same delete and re-save path as the edit-mode
                    ' branch.
                    If CheckIntegrityofInvAmount(Val(LngMaxNewListID), mytrans.MVchTypeID, mytrans.MParentVchTypeID, strTransType) = 0 Then
                        NotifyIcon("Save", "Integrity Checking failed. trying to correct it", 5000)
                        If MsgBox("Hello an unexpected error Occurred in updating all related table. Do you want to try once again now", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            If DeletemasterTrans(mytrans.MVchType, Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False) Then
                                mytrans.BlnEditMode = False
                                mytrans.BlnPreserveOriginalInvNo = True
                                Await SaveToDatabase(HoldorCancel, False)
                                mytrans.BlnPreserveOriginalInvNo = False
                            Else
                                If rs.BeginTrans = True Then
                                    rs.RollbackTrans = True
                                End If
                            End If
                        End If
                    End If
                End If
                frmProgress.lblStatus.Text = "Integrity Checking End"

                ' Cleared again here so the flag never stays set after this save, whichever
                ' integrity branch ran.
                mytrans.BlnPreserveOriginalInvNo = False

                ' Notes sources are marked converted in tblstockjournal and quotations in
                ' tblSales, each storing this voucher's number and InvID. The source IDs go into
                ' the IN list exactly as the label shows them.
                If mConvertionTYpe = "NOTES" Then
                    If Len(Me.lblSelectedVChIDS.Text) > 0 Then
                        rs.Execute(" update tblstockjournal set blnconverted=1,ConvertedParentVchTypeID=" & mytrans.MParentVchTypeID & ",ConvertedVchTypeID=" & Me.mytrans.MVchTypeID & ",ConvertedVchNo='" & Me.txtvchnoPrefix.Text & Me.txtVchNo.Text & "',ConvertedVchID=" & Val(txtVchNo.Tag) & " where invid in(" & Me.lblSelectedVChIDS.Text & ")")
                    End If
                ElseIf mConvertionTYpe = "QUOTATION" Then
                    If Len(Me.lblSelectedVChIDS.Text) > 0 Then
                        rs.Execute(" update tblSales set blnconverted=1,ConvertedParentVchTypeID=" & mytrans.MParentVchTypeID & ",ConvertedVchTypeID=" & Me.mytrans.MVchTypeID & ",ConvertedVchNo='" & Me.txtvchnoPrefix.Text & Me.txtVchNo.Text & "',ConvertedVchID=" & Val(txtVchNo.Tag) & " where invid in(" & Me.lblSelectedVChIDS.Text & ")")
                    End If
                ElseIf mConvertionTYpe = "ORDER" Then
                    ' Order conversion marks nothing directly. Instead, three procedures recompute
                    ' balance quantities using this voucher's InvID and voucher type.
                    rs.Execute("exec Sp_SetOrderQty " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID) ' to recalculate balance qty
                    rs.Execute("exec Sp_SetOrderQtyDeliveryNote " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID) ' to recalculate balance qty
                    rs.Execute("exec Sp_setOrderQtyPurchase " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID)
                End If

                ' BlockMessages skips only printing; the progress form is still closed at EndLine.
                If BlockMessages = True Then GoTo EndLine

                frmProgress.lblStatus.Text = "Print Start"
                ' Printing is awaited, so the save does not return until the print handler
                ' finishes.
                Await btnPrint_Click(Nothing, Nothing)

                frmProgress.lblStatus.Text = "Print End"
            End If

' Reached by normal flow and by the BlockMessages jump; held and cancelled saves also arrive here
' directly.
EndLine:
            frmProgress.Close()

            If mblnNoStartTrans = False Then
                If lngHold = 0 And lngCancelled = 0 And mytrans.BLNPRINTIMMEDIATELY Then

                End If
            End If
            ' True here means the save got past the commit, including saves whose integrity check
            ' failed and the user declined to re-save.
            Return True
        Catch ex As Exception
            frmProgress.Close()
            ' Rollback has its own Try, so a failure there shows a message instead of leaving the
            ' Catch.
            Try
                rs.RollbackTrans = True
            Catch exRB As Exception
                MsgBox("Database Server is busy on another process. RollBack Failed. Please Save again" & ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)

            End Try
            ' Shown on every failure, even after the rollback message above, with the original
            ' exception's text appended.
            MsgBox("Database Server is busy on another process Please Save again" & ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
            Return False
        End Try
    End Function


End Class
