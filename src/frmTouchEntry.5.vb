' Opens the touch-entry sales form either blank for a new voucher or filled from an existing one.
' LoadWindow first resets shared flags on mytrans and DCSApp, clears the controls and fills the
' ledger combo. In edit mode it reads the master row whose InvId equals refID and copies it into
' the header controls and the summary grid dgv. It then checks the cost centre, applies the held,
' cancelled and converted states, and loads the detail rows into dgvItem before CALCTOTAL runs. It
' returns True when the form is ready and False when the row is missing, the cost centre does not
' match or an exception occurs.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' blnedit chooses between the blank path and the load-from-database path, and refID is the
    ''' InvId of the master row to load. VchType is stored with its spaces removed, and the two type
    ''' IDs and blnNoStartTrans are kept in form fields for later use.
    ''' </summary>
    Public Function LoadWindow(ByVal VchType As String, ByVal blnedit As Boolean, Optional ByVal refID As Int64 = -1, Optional ByVal AdnlRefNO As String = "", Optional ByVal blnSupressUserPermission As Boolean = False, Optional ByVal VchtypeID As Int64 = -1, Optional ByVal ParentVchTypeID As Int64 = -1, Optional ByVal ItemID As Integer = -1, Optional ByVal blnNoStartTrans As Boolean = False) As Boolean

        Try
            ' Shared flags on mytrans and DCSApp are reset here, so values left by a voucher
            ' opened earlier do not carry into this one.
            mytrans.ForceClose = False
            mdlMain.DCSApp.SalePvchtype = 0
            mdlMain.DCSApp.CheckUserPermissionsales = False
            ' With Option Strict Off, the number 0 is converted to the text "0" when it is
            ' assigned to the label.
            frmpasswordSales.lblPwdStatus.Text = 0
            btnRefresh.Visible = False
            ' Every space is stripped, so "Sales Return" is stored as "SalesReturn".
            MVchType = Replace(VchType, " ", "")
            MVchTypeID = VchtypeID
            MParentVchTypeID = ParentVchTypeID
            dtpVchDate.Enabled = mytrans.blnDateFormatter
            ' Edit mode starts False and is set True only inside the blnedit branch below.
            mytrans.BlnEditMode = False
            If mytrans.BlnEditMode = True Then
            Else

            End If
            ' The controls are cleared before loading, so fields from a previously shown voucher
            ' do not survive into this one.
            clearControl()
            mDataField = 0
            If blnSupressUserPermission = False Then


            End If
            mblnNoStartTrans = blnNoStartTrans
            ' The result defaults to False. Any Exit Function taken before a successful load
            ' therefore reports failure to the caller.
            LoadWindow = False
            btnDelete.Enabled = False
            btnCancel.Enabled = False
            panelPrintSettings.Visible = False
            CmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
            CmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            ' The ledger list holds distinct ID and alias pairs from tblledger, leaving out
            ' ledgers whose group is 'NONE', sorted by alias. With ListItems and SuggestAppend,
            ' typed text completes against these loaded items.
            mdlMain.loadcontrol(CmbLedger, "Select distinct lid,Laliasname from tblledger where groupname not IN('NONE') order by Laliasname", False, False, False, False)
            CmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
            CmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            ' A single sqlControl variable serves first the master query and is then replaced for
            ' the detail query.
            Dim rs As sqlControl
            rs = New sqlControl
            If blnedit = True Then
                mytrans.BlnEditMode = True
                mytrans.BlnEditMode = True
                btnDelete.Enabled = False
                btnCancel.Enabled = True
                '' ''check whether the aboce entry has any converted voucher
                rs.Open("SELECT S.AutoNumRefNo, GiftVoucherNo,GiftVoucherAmount,originalsalesinvid,retuninvid,returnamount,ConvertedVchNo, ConvertedVchTypeID, ConvertedParentVchTypeID,CustomerpointsSettled,ConvertedParentVchTypeID,ConvertedVchTypeID,ConvertedVchNo, BlnConverted,AgentLID,AgentCommMode,AgentCommAmount, " & _
                        " BlnHold,    ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId, S.LedgerId, S.Party, S.PartyAddress, " & _
                        " S.PartyGSTIN, S.StateID, S.BillType, S.partyCode, S.MobileNo, S.Email, S.Prefix," & _
                        " S.PriceListID,s.destCCID , S.CCID, S.AgentID,   S.InvNo, S.InvDate, S.BillTime, S.MOP, S.TaxModeID," & _
                        " S.SalesManID, S.GrossAmt, S.ItemDiscountTotal, S.TaxAmt, S.Taxable, S.NonTaxable, S.CGSTTotal," & _
                        " S.SGSTTotal, S.RefNo, S.EffectiveDate, S.IGSTTotal,S.NetAmount, S.OtherExpense, S.UserNarration, S.DiscPer," & _
                        " S.Discount, S.CashDiscount, S.RoundOff, dbo.tblLedger.LName, dbo.tblLedger.LAliasName" & _
                        " FROM   " & StrMastertableName & " AS S LEFT OUTER JOIN  dbo.tblLedger ON S.LedgerId = dbo.tblLedger.LID  " & _
                         " WHERE(S.InvId = " & refID & ") ")

                ' eof False means a master row with this InvId exists. The LEFT OUTER JOIN keeps
                ' that row even when its LedgerId has no tblLedger match, and ISNULL turns a null
                ' Cancelled into 0.
                If rs.eof = False Then

                    Dim strothexpverid As String
                    ' This applies only to voucher type 1. The other-expense ledger is the crlid
                    ' of the tblVoucher row tagged 'OTHEREXPENSE' for this type, this bill's CCID
                    ' and this RefID.
                    If MVchTypeID = 1 Then
                        strothexpverid = ""
                        CmbledgerId = 0
                        ''GETTING OTHER EXPENSE ID
                        strothexpverid = GetTableValue("tblVoucher", "isnull(crlid,0) ", "where  UserNarration ='OTHEREXPENSE' and vchtypeid = " & MVchTypeID & " and ccid = " & Val(rs.Item("CCID")) & " AND RefID=" & refID)
                        ' An empty lookup leaves CmbledgerId at 0 and shows the default caption
                        ' "Other Expense". A found ID instead hides GrpLedger and shows that
                        ' ledger's name.
                        If strothexpverid = "" Then
                            CmbledgerId = 0
                            lblOtherexpense.Text = ""
                            lblOtherexpense.Text = "Other Expense"
                        Else
                            ' The string ID returned by the lookup is converted implicitly to
                            ' CmbledgerId, because Option Strict is Off.
                            CmbledgerId = strothexpverid
                            CmbledgerName = GetTableValue("tblledger", "LName", "where   lid=" & CmbledgerId)
                            GrpLedger.Visible = False
                            lblOtherexpense.Text = ""
                            lblOtherexpense.Text = CmbledgerName
                        End If
                    End If

                    ' Success is set here, but the cost-centre check further down can still reset
                    ' the result to False and close the form.
                    LoadWindow = True
                    mblnCancelled = False
                    btnPrint.Visible = True
                    If IsDBNull(rs.Item("Cancelled")) = False Then
                        mblnCancelled = rs.Item("Cancelled")

                        ' For a cancelled voucher the user may delete it but cannot cancel it
                        ' again.
                        If mblnCancelled = True Then
                            MsgBox("This is a cancelled voucher.", MsgBoxStyle.Exclamation)
                            btnDelete.Enabled = True
                            btnCancel.Enabled = False
                        End If
                    End If
                    ' BlnHold = 1 marks a held bill. BlnHeldBillForSave records this, and Print is
                    ' hidden while Delete and Cancel stay enabled.
                    If Val(rs.Item("BlnHold")) = 1 Then
                        BlnHeldBillForSave = True
                        NotifyIcon("BILL ON HOLD", "This bill is on HOLD.", 5000)
                        btnDelete.Enabled = True
                        btnCancel.Enabled = True
                        btnPrint.Visible = False
                    Else
                        btnPrint.Visible = True
                        btnPrint.Enabled = True
                    End If
                    txtVchNo.Text = rs.Item("AutoNum")
                    ' The Tag of the voucher-number box keeps the row's InvID, while the visible
                    ' text shows AutoNum.
                    txtVchNo.Tag = rs.Item("InvID")
                    txtvchnoPrefix.Text = rs.Item("Prefix")
                    ' A held bill shows "?" in place of its voucher and reference numbers.
                    If Val(rs.Item("BlnHold")) = 1 Then
                        txtVchNo.Text = "?"
                        txtRefNo.Text = "?"
                    End If
                    ' Party fields are filled only when the bill is linked to a ledger, that is
                    ' when LedgerID is greater than 0.
                    If Val(rs.Item("LedgerID")) > 0 Then
                        txtpartyName.Tag = rs.Item("LedgerID")
                        txtpartySearch.Text = rs.Item("PartyCode")
                        txtMobileNo.Text = rs.Item("MobileNo")
                        txtEmail.Text = rs.Item("email")
                        txtpartyName.Text = rs.Item("Party")

                    End If

                    ' The Cancelled value from the row is assigned again, this time without the
                    ' DBNull test used above.
                    mblnCancelled = rs.Item("Cancelled")
                    dtpVchDate.Value = rs.Item("InvDate")
                    dtpVchTime.Value = rs.Item("BillTime")
                    txtpartyAddress.Text = rs.Item("PartyAddress")
                    txtGSTNo.Text = rs.Item("PARTYGSTIN")
                    cmbStateCode.SelectItem(Val(rs.Item("StateID")))
                    cmbBillType.Text = rs.Item("BillType")
                    cmbPriceList.SelectItem(Val(rs.Item("PriceListID")))
                    cmbCostCentre.SelectItem(Val(rs.Item("CCID")))
                    ' DoEvents handles pending window messages, so the selection made on the
                    ' cost-centre combo has settled before its ItemData is compared.
                    Application.DoEvents()
                    ' When cost centres are enabled, the selection is tried a second time. If the
                    ' selected item's ItemData still differs from the row's CCID, for example the
                    ' row has 3 and the combo ends up on 1, the form closes and returns False.
                    If DCSApp.BlnCostCentre Then
                        If Not cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) = CInt(Val(rs.Item("CCID"))) Then
                            cmbCostCentre.SelectItem(Val(rs.Item("CCID")))
                        End If
                        If cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) = CInt(Val(rs.Item("CCID"))) Then
                        Else
                            MsgBox("This bill is associated with another cost centre. Current voucher settings has no permission for that cost centre.")
                            mytrans.ForceClose = False
                            Me.Close()
                            LoadWindow = False
                            Exit Function
                        End If
                    End If
                    cmbagent.SelectItem(Val(rs.Item("AGENTID")))
                    cmbMOP.Text = rs.Item("MOP")
                    ' The tax mode and salesman IDs are passed to SelectItem as strings.
                    cmbTaxMode.SelectItem(rs.Item("taxmodeID").ToString)
                    cmbStaff.SelectItem(rs.Item("SalesmanID").ToString)
                    txtRefNo.Text = rs.Item("RefNo")
                    ' The visible reference text is RefNo, and the Tag of the reference box keeps
                    ' AutoNumRefNo.
                    txtRefNo.Tag = rs.Item("AutoNumRefNo")
                    ' A null or non-date EffectiveDate leaves the picker showing its current
                    ' value.
                    If IsDate(rs.Item("EffectiveDate")) Then DtpEffectiveDate.Value = rs.Item("EffectiveDate")

                    ' The summary grid dgv is filled by row index: 4 gross, 9 item discount, 10
                    ' taxable, 11 non-taxable, and 13, 14 and 15 for CGST, SGST and IGST. The row
                    ' at cTax receives NetAmount. A null value becomes "0.00".
                    dgv.SetValue(4, IIf(IsDBNull(rs.Item("GrossAmt")), "0.00", rs.Item("GrossAmt")))
                    dgv.SetValue(9, IIf(IsDBNull(rs.Item("ItemDiscountTotal")), "0.00", rs.Item("ItemDiscountTotal")))
                    dgv.SetValue(10, IIf(IsDBNull(rs.Item("Taxable")), "0.00", rs.Item("Taxable")))
                    dgv.SetValue(11, IIf(IsDBNull(rs.Item("NonTaxable")), "0.00", rs.Item("NonTaxable")))
                    dgv.SetValue(13, IIf(IsDBNull(rs.Item("CGSTTotal")), "0.00", rs.Item("CGSTTotal")))
                    dgv.SetValue(14, IIf(IsDBNull(rs.Item("SGSTTotal")), "0.00", rs.Item("SGSTTotal")))
                    dgv.SetValue(15, IIf(IsDBNull(rs.Item("IGSTTotal")), "0.00", rs.Item("IGSTTotal")))
                    dgv.SetValue(cTax, IIf(IsDBNull(rs.Item("NetAmount")), "0.00", rs.Item("NetAmount")))
                    ' Unlike the summary fields, these columns are assigned directly and are not
                    ' tested for DBNull first.
                    txtOtherExpense.Text = (rs.Item("OtherExpense"))
                    txtNarration.Text = (rs.Item("UserNarration"))
                    txtDiscper.Text = rs.Item("DiscPer")

                    txtDiscAmount.Text = (rs.Item("Discount"))
                    txtCashDiscount.Text = (rs.Item("CashDiscount"))
                    txtRoundOff.Text = (rs.Item("RoundOFF"))
                    ' The balance label starts at the bill's net amount.
                    lblBalance.Text = (rs.Item("NetAmount"))
                    TabControl1.SelectedIndex = 0
                    txtCashDiscount.Text = (rs.Item("CashDiscount"))
                    ' Gift voucher and return fields are set only when the column is not null.
                    ' Otherwise the controls keep whatever they already held.
                    If IsDBNull(rs.Item("GiftVoucherNo")) = False Then
                        txtGiftVoucherNo.Text = (rs.Item("GiftVoucherNo"))
                    End If
                    If IsDBNull(rs.Item("GiftVoucherAmount")) = False Then
                        txtGvDiscount.Text = (rs.Item("GiftVoucherAmount"))
                    End If
                    If IsDBNull(rs.Item("originalsalesinvid")) = False Then
                        lblReturnDetails.Tag = (rs.Item("originalsalesinvid"))
                    End If


                    If IsDBNull(rs.Item("retuninvid")) = False Then
                        lblReturnBillDetails.Tag = (rs.Item("retuninvid"))
                    End If
                    If IsDBNull(rs.Item("returnamount")) = False Then
                        lblReturnAmount.Text = (rs.Item("returnamount"))
                    End If
                    ' A linked original sale, where the Tag is above 0, is looked up in tblSales
                    ' by the invoice number typed in txtSearchReturn, with single quotes doubled.
                    ' For example, a BillAmt of 1234.5 is shown as "1234.50" and InvDate is shown
                    ' in dd/MMM/yyyy format. When no match is found, the text is cleared and the
                    ' Tag is reset to 0.
                    If Val(lblReturnDetails.Tag) > 0 Then
                        Dim rss As sqlControl
                        rss = New sqlControl
                        rss.Open("SELECT   InvID,InvNo, InvDate, Party, MobileNo, Email, BillAmt, QtyTotal FROM  dbo.tblSales  where INVNO='" & txtSearchReturn.Text.Replace("'", "''") & "'")
                        If rss.eof = False Then

                            lblReturnDetails.Text = "Inv No :  " & rss.Item("INvNo") & vbCrLf & "InvDate:  " & Format(CDate(rss.Item("InvDate")), "dd/MMM/yyyy") & vbCrLf & "Party:  " & rss.Item("party") & vbCrLf & "Mobile No:  " & rss.Item("MobileNo") & vbCrLf & "Email:  " & rss.Item("Email") & vbCrLf & "BillAmt:  " & Format(Val(rss.Item("BillAmt")), "#0.00") & vbCrLf & "QtyTotal:  " & rss.Item("QtyTotal")

                        Else
                            lblReturnDetails.Text = ""
                            lblReturnDetails.Tag = 0
                        End If
                    End If
                    ' Points above 0 set the Tag to "SETTLENOW" and show text such as "Settled
                    ' 50Points". Note that no space is inserted before "Points".
                    If IsDBNull(rs.Item("CustomerpointsSettled")) = False Then
                        If Val(rs.Item("CustomerpointsSettled")) > 0 Then
                            lblCustomerPoints.Tag = "SETTLENOW"
                            lblCustomerPoints.Text = "Settled " & rs.Item("CustomerpointsSettled") & "Points"
                        End If
                    End If
                    ' The agent commission mode goes to the dgv row at cAPRate, defaulting to
                    ' "NONE", and the commission amount goes to row 2, defaulting to "0.00".
                    dgv.SetValue(cAPRate, IIf(IsDBNull(rs.Item("AgentCommMode")), "NONE", rs.Item("AgentCommMode")))
                    dgv.SetValue(2, IIf(IsDBNull(rs.Item("AgentCommAmount")), "0.00", rs.Item("AgentCommAmount")))
                    ' mConvertionTYpe is set below to NOTES, QUOTATION or ORDER according to the
                    ' source of the voucher, and stays empty otherwise.
                    mConvertionTYpe = ""
                    ' blnConverted = 0 together with a non-blank ConvertedVchNo means this voucher
                    ' was built from other vouchers, so Save, Cancel and Hold are switched off.
                    ' The source parent type then selects the mode: 5 or 6 for notes, 18 for
                    ' quotation, 14 or 15 for order. Any other value gets only the three disables.
                    If Val(rs.Item("blnConverted")) = 0 Then
                        If Trim(rs.Item("ConvertedVchNo")) <> "" Then
                            NotifyIcon("Hi this voucher is loaded from Other Vouchers ", "This voucher is processed from Order /Delivery receipt Note/Quotation", 5000)
                            btnSave.Enabled = False
                            btnCancel.Enabled = False
                            btnHold.Enabled = False
                            lblSelectedVChIDS.Text = rs.Item("ConvertedVchNo")


                            Select Case Val(rs.Item("ConvertedParentVchTypeID"))
                                Case 5, 6
                                    btnholdshow.Enabled = False
                                    btnQuotation.Enabled = False
                                    btnOrder.Enabled = False
                                    btnCancelledShow.Enabled = False
                                    BtnAllShow.Enabled = False
                                    txtSearchVchNo.Enabled = False
                                    btnNotesProcessing.Enabled = True
                                    btnNotesProcessing.Checked = True
                                    mConvertionTYpe = "NOTES"
                                    ' The CheckedChanged handler is called directly with Nothing
                                    ' arguments to apply the notes mode. The source voucher type
                                    ' is then selected, and the listed source vouchers are
                                    ' reloaded from the stored numbers.
                                    btnNotesProcessing_CheckedChanged(Nothing, Nothing)
                                    cmbVchtype.SelectItem(Val(rs.Item("convertedvchtypeid")))
                                    LOADCONVERTVOUCHERS("", lblSelectedVChIDS.Text)
                                    btnConvert.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)


                                Case 18
                                    btnholdshow.Enabled = False
                                    btnOrder.Enabled = False
                                    btnCancelledShow.Enabled = False
                                    btnNotesProcessing.Enabled = False
                                    BtnAllShow.Enabled = False

                                    btnQuotation.Enabled = False
                                    btnQuotation.Enabled = True
                                    btnQuotation.Checked = True
                                    mConvertionTYpe = "QUOTATION"
                                    txtSearchVchNo.Enabled = False
                                    ' This follows the same sequence as the notes case: apply the
                                    ' quotation mode, select the source type, then reload the
                                    ' listed quotations.
                                    btnQuotation_CheckedChanged(Nothing, Nothing)
                                    cmbVchtype.SelectItem(Val(rs.Item("convertedvchtypeid")))
                                    LOADCONVERTVOUCHERS("", lblSelectedVChIDS.Text)
                                    btnConvert.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
                                Case 14, 15
                                    btnholdshow.Enabled = False

                                    btnQuotation.Enabled = False
                                    btnQuotation.Enabled = False
                                    btnCancelledShow.Enabled = False
                                    btnNotesProcessing.Enabled = False
                                    BtnAllShow.Enabled = False
                                    txtSearchVchNo.Enabled = False
                                    btnOrder.Enabled = True
                                    btnOrder.Checked = True
                                    mConvertionTYpe = "ORDER"
                                    ' This follows the same sequence for orders: apply the order
                                    ' mode, select the source type, then reload the listed orders.
                                    btnOrder_CheckedChanged(Nothing, Nothing)
                                    cmbVchtype.SelectItem(Val(rs.Item("convertedvchtypeid")))
                                    LOADCONVERTVOUCHERS("", lblSelectedVChIDS.Text)
                                    btnConvert.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize), FontStyle.Bold)
                            End Select
                        ElseIf Trim(rs.Item("ConvertedVchNo")) = "" Then
                            lblSelectedVChIDS.Text = ""
                        End If
                    End If

                    ' Delete is enabled at this point for every loaded bill. The processed-voucher
                    ' check below can turn it off again.
                    btnDelete.Enabled = True


                    ' Print state is applied again after the conversion block, so a held bill ends
                    ' with Print both hidden and disabled.
                    If Val(rs.Item("BlnHold")) = 1 Then
                        btnPrint.Visible = False
                        btnPrint.Enabled = False
                    Else
                        btnPrint.Visible = True
                        btnPrint.Enabled = True
                    End If

                    ' blnConverted = 1 means this voucher has already been processed into another
                    ' one, so it becomes read-only. Delete stays available only when
                    ' mytrans.MParentVchTypeID is 1, 2, 3 or 4.
                    If Val(rs.Item("blnConverted")) = 1 Then
                        NotifyIcon("Hi this voucher processed one", "This voucher is a processed one. Do not modify.", 5000)
                        btnSave.Enabled = False
                        btnCancel.Enabled = False
                        btnHold.Enabled = False
                        Select Case mytrans.MParentVchTypeID
                            Case 1, 2, 3, 4
                                btnDelete.Enabled = True

                            Case Else

                                btnDelete.Enabled = False
                        End Select
                    End If


                    '''salesdetails
                    '''salesDetails

                    rs = Nothing

                    ' A fresh sqlControl is used for the detail rows of the same InvID.
                    rs = New sqlControl

                    ' For voucher type 1 the query also selects ISNULL(APRATE,0), which is why
                    ' only type-1 rows read APRate further down. Both queries order the rows by
                    ' slno.
                    If MVchTypeID = 1 Then
                        rs.Open("Select  S.IFloodCEssper,S.IFloodCEssAmt, S.ID,BlnOfferItem,StrOfferDetails,IAgentCommPercent,InvID,i.ItemNameUnicode,I.categoryID,i.MinRate,i.MaxRate,i.ItemCodeUnicode,i.ItemName,i.ItemCode,SlNo,BatchUnique,Expiry,s.BaseCRate,s.BaseCRateTaxInclusive,s.ItemStockID," & _
                                "s.ItemDiscount,s.UnitId,S.Unit,SerialNos,S.Qty,s.BalQty,Free,Rate,s.MRP,iRateDiscount,iRateDiscper,ItemDiscountPer,s.Discount,ITaxableAmount,TaxPer,TaxAmount," & _
                                "IGSTTaxPer,SGSTTaxPer,CGSTTaxPer,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,INonTaxableAmount,s.ItemId,RateInclusive,CRate,s.Prate,s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, ISNULL(s.APRATE,0) as APRATE,s.IQtyCompCessAmt from " & _
                                StrDetailTableName & " as  s inner join tblItemMaster i on s.ItemID=i.ItemID where InvID=" & refID & " order by slno")
                    Else
                        rs.Open("Select  S.IFloodCEssper,S.IFloodCEssAmt, S.ID,BlnOfferItem,StrOfferDetails,IAgentCommPercent,InvID,i.ItemNameUnicode,I.categoryID,i.MinRate,i.MaxRate,i.ItemCodeUnicode,i.ItemName,i.ItemCode,SlNo,BatchUnique,Expiry,s.BaseCRate,s.BaseCRateTaxInclusive,s.ItemStockID," & _
                               "s.ItemDiscount,s.UnitId,S.Unit,SerialNos,S.Qty,s.BalQty,Free,Rate,s.MRP,iRateDiscount,iRateDiscper,ItemDiscountPer,s.Discount,ITaxableAmount,TaxPer,TaxAmount," & _
                               "IGSTTaxPer,SGSTTaxPer,CGSTTaxPer,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,INonTaxableAmount,s.ItemId,RateInclusive,CRate,s.Prate,s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt from " & _
                               StrDetailTableName & " as  s inner join tblItemMaster i on s.ItemID=i.ItemID where InvID=" & refID & " order by slno")
                    End If

                    With dgvItem
                        ' Existing rows are cleared first, then one grid row is added for each
                        ' detail record.
                        dgvItem.Rows.Clear()
                        Do While rs.eof = False
                            .Rows.Add()
                            .Item(0, .RowCount - 1).Value = rs.Item("SlNo")
                            ' Columns 1 and 2 hold the item code and the item name, and both cells
                            ' carry the ItemStockID in their Tag.
                            .Item(1, .RowCount - 1).Tag = rs.Item("ItemStockID")
                            .Item(2, .RowCount - 1).Value = rs.Item("ItemName")
                            .Item(1, .RowCount - 1).Value = rs.Item("ItemCode")
                            .Item(2, .RowCount - 1).Tag = rs.Item("ItemStockID")
                            .Item(CCategoryID, .RowCount - 1).Value = rs.Item("categoryID")
                            .Item(CMinRate, .RowCount - 1).Value = rs.Item("MinRate")
                            .Item(CMaxRate, .RowCount - 1).Value = rs.Item("MaxRate")
                            .Item(3, .RowCount - 1).Tag = rs.Item("BatchUnique")
                            .Item(3, .RowCount - 1).Value = rs.Item("BatchUnique")
                            .Item(4, .RowCount - 1).Value = rs.Item("Expiry")
                            .Item(5, .RowCount - 1).Tag = rs.Item("UnitId")
                            .Item(5, .RowCount - 1).Value = rs.Item("Unit")
                            .Item(6, .RowCount - 1).Value = rs.Item("SerialNos")
                            ' Quantity is written to both the Value and the Tag of column 7 in the
                            ' same GBizQty format. Free quantity also uses GBizQty, while rates
                            ' and amounts use Gdecimal.
                            .Item(7, .RowCount - 1).Value = Format(Val(rs.Item("Qty")), DCSApp.GBizQty)
                            .Item(7, .RowCount - 1).Tag = Format(Val(rs.Item("Qty")), DCSApp.GBizQty)
                            .Item(8, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("Free")), DCSApp.GBizQty))
                            .Item(9, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("Rate")), DCSApp.Gdecimal))
                            ' The MRP is written to both the cStockMRP column and column 12.
                            .Item(cStockMRP, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("MRP")), DCSApp.Gdecimal))
                            .Item(12, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("MRP")), DCSApp.Gdecimal))
                            .Item(13, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("IrateDiscPer")), DCSApp.Gdecimal))
                            .Item(15, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("ItemDiscountPer")), DCSApp.Gdecimal))
                            .Item(16, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("ItemDiscount")), DCSApp.Gdecimal))
                            .Item(17, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("Discount")), DCSApp.Gdecimal))
                            .Item(18, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("ITaxableAmount")), DCSApp.Gdecimal))
                            .Item(cNonTaxable, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("INonTaxableAmount")), DCSApp.Gdecimal))
                            .Item(19, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("TaxPer")), DCSApp.Gdecimal))
                            .Item(cTax, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("TaxAmount")), DCSApp.Gdecimal))
                            .Item(cCGST, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("CGSTTaxAmt")), DCSApp.Gdecimal))
                            .Item(cSGST, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("SGSTTaxAmt")), DCSApp.Gdecimal))
                            .Item(cIGST, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("IGSTTaxAmt")), DCSApp.Gdecimal))
                            ' The CGST, SGST and IGST cells show the tax amounts and carry their
                            ' percentages in the Tag.
                            .Item(cCGST, .RowCount - 1).Tag = (FormatAmt(Val(rs.Item("CGSTTaxPer")), DCSApp.Gdecimal))
                            .Item(cSGST, .RowCount - 1).Tag = (FormatAmt(Val(rs.Item("SGSTTaxPer")), DCSApp.Gdecimal))
                            .Item(cIGST, .RowCount - 1).Tag = (FormatAmt(Val(rs.Item("IGSTTaxper")), DCSApp.Gdecimal))
                            ' APRate is read only for type 1, because only that query returns the
                            ' column.
                            If MVchTypeID = 1 Then .Item(cAPRate, .RowCount - 1).Tag = (FormatAmt(Val(rs.Item("APRate")), DCSApp.Gdecimal))
                            .Item(cNetAmount, .RowCount - 1).Value = (FormatAmt(Val(rs.Item("INetAmount")), DCSApp.Gdecimal))
                            .Item(CItemID, .RowCount - 1).Value = rs.Item("ItemID")
                            ' The CItemID cell shows the ItemID and keeps the detail row's own ID
                            ' in its Tag.
                            .Item(CItemID, .RowCount - 1).Tag = rs.Item("ID")
                            .Item(cRateinclusive, .RowCount - 1).Value = rs.Item("RateInclusive")
                            .Item(10, .RowCount - 1).Value = Format(Val(rs.Item("BaseCRate")), DCSApp.GBizAmtClc)
                            .Item(11, .RowCount - 1).Value = Format(Val(rs.Item("BaseCRateTaxInclusive")), DCSApp.GBizAmtClc)
                            .Item(cPrate, .RowCount - 1).Value = rs.Item("Prate")
                            ' In both cess columns the Value holds the percentage and the Tag
                            ' holds the amount.
                            .Item(cCCessPer, .RowCount - 1).Value = rs.Item("IcessPercent")
                            .Item(cCCessPer, .RowCount - 1).Tag = rs.Item("IcessAmt")
                            .Item(cCCompCessQty, .RowCount - 1).Value = rs.Item("IQtyCompCessPer")
                            .Item(cCCompCessQty, .RowCount - 1).Tag = rs.Item("IQtyCompCessAmt")
                            ' The agent commission percentage is set only when it is not null. The
                            ' offer fields below default to "" and 0.
                            If Not IsDBNull(rs.Item("IAgentCommPercent")) Then .Item(cAgentCommPer, .RowCount - 1).Value = rs.Item("IAgentCommPercent")
                            .Item(cFloodCessAmt, .RowCount - 1).Value = rs.Item("iFloodCessAmt")
                            .Item(cFloodCessPer, .RowCount - 1).Value = rs.Item("iFloodCessPer")
                            dgvItem.Item(cStrOfferDetails, .RowCount - 1).Value = IIf(IsDBNull(rs.Item("StrOfferDetails")), "", rs.Item("StrOfferDetails"))
                            dgvItem.Item(cBlnOfferItem, .RowCount - 1).Value = IIf(IsDBNull(rs.Item("BlnOfferItem")), 0, rs.Item("BlnOfferItem"))
                            rs.MoveNext()
                        Loop
                        ' One empty row is appended after the loaded items.
                        .Rows.Add()
                    End With
                    btnDelete.Enabled = True
                Else
                    ' When no master row is found, the form is re-enabled and the function returns
                    ' with its default result of False.
                    MsgBox("Specified SalesDetails Could not be Opened.", MsgBoxStyle.Information)
                    Me.Enabled = True
                    Exit Function
                End If

                If txtVchNo.Enabled = True And txtVchNo.Visible = True Then
                    txtVchNo.Focus()
                End If
                ' CALCTOTAL runs only after every detail row has been added to dgvItem.
                CALCTOTAL()
            Else
                ' The new-voucher path needs no database read and reports success immediately.
                LoadWindow = True
                mytrans.BlnEditMode = False
                mytrans.BlnEditMode = False
            End If
            ' The dirty flag is cleared once loading has finished, so the values just loaded count
            ' as the unchanged starting state.
            blnIsWindowDirty = False
            Me.Enabled = True
            rs = Nothing
        Catch ex As Exception
            ' Any exception is shown to the user, the result becomes False and the form is enabled
            ' again.
            MsgBox(ex.Message.ToString, MsgBoxStyle.Information)
            LoadWindow = False
            Me.Enabled = True
        End Try

    End Function

End Class
