' Deletes the open voucher, turns promotional offers into readable text, and fills the conversion
' search grid with source vouchers that can be converted. Deletion first marks the source notes,
' quotations or orders of the open voucher as not converted, then removes the master transaction
' and its voucher rows. The three mode buttons reload cmbVchtype with the voucher types set up for
' that mode and then call LOADCONVERTVOUCHERS. That method rebuilds DGVBillSearch's columns on
' every call and picks its source table and filters from whichever mode button is checked. The
' form-level state shared between these handlers includes mytrans, lblSelectedVChIDS,
' StrMastertableName and txtVchNo.Tag, which holds the voucher ID.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports BarcodeFree
Imports InventoryBiz.NewDataSetTableAdapters
Imports System.Data.OleDb
Imports PJLControls
Imports System.Drawing.Imaging

Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    Public Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click


        ' The permission check runs before the Enabled check, so a user who lacks permission is
        ' stopped even when the button is enabled.
        If CheckUserPermission(UserActivity.Delete_Entry, MVchTypeID & "Key", False, "") = False Then Exit Sub
        If btnDelete.Enabled = False Then Exit Sub
        Try
            rs = New sqlControl
            ' Only a voucher loaded in edit mode has an ID in txtVchNo.Tag to delete; a new,
            ' unsaved entry goes to the balloon in the Else branch.
            If mytrans.BlnEditMode = True Then
                If MsgBox("Are you sure you want to delete this Voucher", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The source documents are updated before DeletemasterTrans runs: notes and
                    ' quotations get blnconverted cleared for every ID in the lblSelectedVChIDS
                    ' list, and orders have their quantities reset through three stored
                    ' procedures.
                    If mConvertionTYpe = "NOTES" Then
                        ' The voucher number is prefix plus number with single quotes doubled so
                        ' it fits inside the SQL literal; lblSelectedVChIDS.Text is placed
                        ' straight into IN(...) and must already be a valid ID list.
                        rs.Execute(" update tblstockjournal set blnconverted=0,ConvertedParentVchTypeID=" & mytrans.MParentVchTypeID & ",ConvertedVchTypeID=" & mytrans.MVchTypeID & ",ConvertedVchNo='" & Replace(txtvchnoPrefix.Text & txtVchNo.Text, "'", "''") & "',ConvertedVchID=" & Val(txtVchNo.Tag) & " where invid in(" & lblSelectedVChIDS.Text & ")")
                    ElseIf mConvertionTYpe = "QUOTATION" Then
                        rs.Execute(" update tblSales set blnconverted=0,ConvertedParentVchTypeID=" & mytrans.MParentVchTypeID & ",ConvertedVchTypeID=" & mytrans.MVchTypeID & ",ConvertedVchNo='" & Replace(txtvchnoPrefix.Text & txtVchNo.Text, "'", "''") & "',ConvertedVchID=" & Val(txtVchNo.Tag) & " where invid in(" & lblSelectedVChIDS.Text & ")")
                    ElseIf mConvertionTYpe = "ORDER" Then
                        ' The three resets take the same voucher ID and type, one each for the
                        ' order, delivery-note and purchase sides.
                        rs.Execute("exec Sp_ResetOrderQty " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID)
                        rs.Execute("exec Sp_ResetOrderQtyDeliveryNote " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID)
                        rs.Execute("exec Sp_ResetOrderQtyPurchase " & Val(txtVchNo.Tag.ToString) & " , " & mytrans.MVchTypeID)

                    End If
                    ' The follow-up cleanup runs only when the master delete returns True; ledger
                    ' rows in tblvoucher are matched on both refid and vchtypeID, so vouchers of
                    ' other types with the same ID stay untouched.
                    If DeletemasterTrans(mytrans.MVchType, Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False) = True Then
                        rs.Execute("Delete from tblvoucher where refid=" & Val(txtVchNo.Tag) & " and vchtypeID=" & mytrans.MVchTypeID)
                        ' Val returns 0 for an empty or non-numeric gift voucher box, so the gift
                        ' voucher update is skipped and no gift voucher is changed.
                        If Val(txtGiftVoucherNo.Text) > 0 Then
                            rs.Execute("Update tblGiftVoucher Set STATUS='DELETE',RedeemSalesID=0 where GiftVoucherNo=" & Val(txtGiftVoucherNo.Text) & "")
                        End If
                        ' The log text records the balance label so the deleted bill amount stays
                        ' visible after the form is cleared.
                        writeuserlog(UserActivity.Delete_Entry, "DELETED", "", txtVchNo.Text & "Deleted manually. BillAmt : " & (lblBalance.Text).ToString, mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtVchNo.Text, Val(txtVchNo.Tag), mytrans.MVchType)
                        ' Reloading with ID 0 resets the form to a fresh entry of the same voucher
                        ' type, which also leaves edit mode.
                        LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
                        NotifyasBaloon("Voucher Delete", "Transaction Deleted ")
                    End If
                End If
            Else
                NotifyasBaloon("Voucher Delete", "Please open a voucher to delete")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub
    Private Sub DGVItem_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvItem.CellValidated

        ' Errors are ignored so a failed tax lookup or total calculation never blocks the user
        ' from leaving the cell.
        On Error Resume Next
        ' The tax rate is set for the row before totals are recalculated, so CALCTOTAL uses the
        ' row's updated rate.
        SetTaxRateForItem(e.RowIndex)
        CALCTOTAL()
    End Sub
    ''' <summary>
    ''' Builds a one-sentence offer description from the offer settings; the result depends only on
    ''' the parameters, not on form state.
    ''' </summary>
    Private Function generateOfferText(OfferType As String, BuyQty As String, FreeQty As String, RateDisPer As String, FixedRate As String, offerItemCode As String, SellingItemCode As String, Rationing As Integer, BoundaryFromTime As Date, BoundaryToTime As Date, blnSetTimeBoundary As Boolean, WhenBillAmtGreaterThan As Double) As String
        Try
            Dim strOffer As String = ""
            Dim StrRation As String = ""
            Dim strBoundary As String = ""
            Dim strWhen As String = ""
            ' Rationing of 0 or less adds no limit text; with 5 the sentence ends with ". Maximum
            ' Qty Limited to 5 Units . ".
            If Rationing > 0 Then StrRation = ". Maximum Qty Limited to " & Rationing & " Units . "
            If blnSetTimeBoundary = True Then
                strBoundary = ""
            End If
            ' The bill-amount condition is added only for a positive threshold, and it is appended
            ' right after the other parts.
            If WhenBillAmtGreaterThan > 0 Then strWhen = "When Bill Amount Greater than " & WhenBillAmtGreaterThan.ToString
            ' Both sides are upper-cased, so the offer type matches regardless of letter case,
            ' while the text keeps the caller's casing.
            Select Case OfferType.ToUpper
                Case "Free Quantity of Same Item".ToUpper
                    ' Example: FreeQty "1", OfferType "Free Quantity of Same Item", BuyQty "3",
                    ' SellingItemCode "A1" gives "1 Free Quantity of Same Item when you buy 3
                    ' Quantities of A1".
                    strOffer = FreeQty & " " & OfferType & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & StrRation & strWhen

                Case "RATE DISCOUNT %".ToUpper
                    strOffer = OfferType & " " & RateDisPer & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & StrRation & strWhen
                Case "Fixed Rate".ToUpper
                    ' Example: FixedRate "99", BuyQty "2", item "A1", no rationing or threshold
                    ' gives "Fixed Rate of 99 when you buy 2 Quantities of A1".
                    strOffer = OfferType & " of " & FixedRate & " when you buy " & BuyQty & " Quantities of " & SellingItemCode & StrRation & strWhen

                Case "Free Quantity of Different Item".ToUpper
                    strOffer = "Get " & offerItemCode & " when you buy " & BuyQty & " Quantities  of " & SellingItemCode & StrRation & strWhen

            End Select
            ' An offer type that matches no case returns an empty string; after an exception the
            ' function returns Nothing.
            Return strOffer
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' CheckedChanged fires when the button is checked and again when it is unchecked, so this
    ''' reload runs on both changes.
    ''' </summary>
    Private Sub btnNotesProcessing_CheckedChanged(sender As Object, e As EventArgs) Handles btnNotesProcessing.CheckedChanged
        ' These parent voucher types cannot take delivery or receipt notes, so the handler does
        ' nothing for them.
        If MParentVchTypeID = 3 Or MParentVchTypeID = 4 Or MParentVchTypeID = 18 Or MParentVchTypeID = 14 Or MParentVchTypeID = 15 Or MParentVchTypeID = 5 Or MParentVchTypeID = 6 Or MParentVchTypeID = 1005 Then Exit Sub
        ' With no note voucher types set up there is nothing to list, and the user is told to set
        ' them up in the voucher type settings.
        If mytrans.strNoteVchTypeIDS = "" Then
            MsgBox("Please goto vchtype Settings and select concerned delivery note/receipt Note Voucher types ro proceed")

            Exit Sub
        End If
        cmbVchtype.Items.Clear()
        ' The configured ID list goes straight into IN(...), so only those voucher types appear in
        ' the combo.
        loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,parentID from tblvchtype where vchtypeID in(" & mytrans.strNoteVchTypeIDS & ")", False, False, True, False)
        txtSearchVchNo.Items.Clear()
        ' An empty search string loads every unconverted voucher of the selected type within the
        ' date range.
        LOADCONVERTVOUCHERS("")
    End Sub

    Private Sub btnQuotation_CheckedChanged(sender As Object, e As EventArgs) Handles btnQuotation.CheckedChanged

        ' Unlike the note and order handlers, this one has no parent-type guard and runs for every
        ' voucher type.
        If mytrans.strQuotationVchTypeIDS = "" Then
            MsgBox("Please goto vchtype Settings and select concerned Order Voucher types ro proceed")

            Exit Sub
        End If
        loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,parentID from tblvchtype where vchtypeID in(" & mytrans.strQuotationVchTypeIDS & ")", False, False, True, False)
        txtSearchVchNo.Items.Clear()
        txtSearchVchNo.Items.Clear()
        LOADCONVERTVOUCHERS("")

    End Sub

    Private Sub btnOrder_CheckedChanged(sender As Object, e As EventArgs) Handles btnOrder.CheckedChanged
        ' Parent type 1005 is excluded on its own line; the next line excludes the same group the
        ' notes handler blocks, apart from types 5 and 6.
        If MParentVchTypeID = 1005 Then Exit Sub
        If MParentVchTypeID = 3 Or MParentVchTypeID = 4 Or MParentVchTypeID = 18 Or MParentVchTypeID = 14 Or MParentVchTypeID = 15 Then Exit Sub
        If mytrans.strOrderVchTypeIDS = "" Then
            MsgBox("Please goto vchtype Settings and select concerned Order Voucher types to proceed")
            Exit Sub
        End If
        cmbVchtype.Items.Clear()
        loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,ParentID from tblvchtype where vchtypeID in(" & mytrans.strOrderVchTypeIDS & ")", False, False, True, False)

        LOADCONVERTVOUCHERS("")
    End Sub
    ''' <summary>
    ''' Fills DGVBillSearch with candidate vouchers for the checked mode; Vchids, when given, limits
    ''' the list to those invoice IDs and drops the date and converted filters.
    ''' </summary>
    Private Sub LOADCONVERTVOUCHERS(searchfield As String, Optional Vchids As String = "")

        Dim SQLstring As String = ""
        Dim sqlwhere As String = ""

        Dim rsVoucher As New sqlControl

        Dim wherepart As String
        ' The search text is matched anywhere in the joined invoice number, date, payment mode,
        ' party and amount, so "500" can match a bill amount or part of an invoice number.
        If searchfield <> "" Then
            wherepart = " and (InvNo + CAST(InvDate AS varchar(50)) + MOP + Party + CAST(BillAmt AS varchar(50)))  like '%" & Replace(Trim(searchfield), "'", "''") & "%'"
        End If
        ' The mode queries need the selected voucher type ID, so nothing loads until one is
        ' chosen.
        If cmbVchtype.SelectedIndex < 0 Then Exit Sub
        ' Once vouchers have been picked into lblSelectedVChIDS, a plain search does not replace
        ' the list; only a call that passes explicit IDs reloads it.
        If lblSelectedVChIDS.Text <> "" And Vchids = "" Then Exit Sub
        If StrMastertableName = "" Then Exit Sub

        Try

            ' The columns are recreated on every call because header text and visibility depend on
            ' the mode.
            DGVBillSearch.Columns.Clear()
            Dim TVchNo As New DataGridViewTextBoxColumn
            TVchNo.HeaderText = "InvID"
            TVchNo.Width = 48
            TVchNo.Name = "InvID"
            TVchNo.Visible = False
            DGVBillSearch.Columns.Add(TVchNo)
            Dim TVchNo2 As New DataGridViewTextBoxColumn
            ' In hold mode the query puts UserName into the InvNo column, so the header changes to
            ' "User" to match.
            If btnholdshow.Checked = True Then TVchNo2.HeaderText = "User" Else TVchNo2.HeaderText = "InvNo"
            TVchNo2.Width = 48
            TVchNo2.Name = "InvNo"
            TVchNo2.ReadOnly = True
            DGVBillSearch.Columns.Add(TVchNo2)

            Dim Tinvdate As New DataGridViewTextBoxColumn
            Tinvdate.HeaderText = "InvDate"
            Tinvdate.Width = 48
            Tinvdate.Name = "InvDate"
            Tinvdate.ReadOnly = True
            DGVBillSearch.Columns.Add(Tinvdate)

            Dim TParty As New DataGridViewTextBoxColumn
            TParty.HeaderText = "Party"
            TParty.Width = 48
            TParty.Name = "Party"
            TParty.ReadOnly = True
            DGVBillSearch.Columns.Add(TParty)


            Dim TBillAmount As New DataGridViewTextBoxColumn
            TBillAmount.HeaderText = "BillAmount"
            TBillAmount.Width = 48
            TBillAmount.Name = "BillAmount"
            TBillAmount.ReadOnly = True
            DGVBillSearch.Columns.Add(TBillAmount)

            Dim TCancelled As New DataGridViewTextBoxColumn
            TCancelled.HeaderText = "Cancelled"
            TCancelled.Width = 48
            TCancelled.Name = "cancelled"
            TCancelled.ReadOnly = True
            DGVBillSearch.Columns.Add(TCancelled)


            Dim thold As New DataGridViewTextBoxColumn
            thold.HeaderText = "HOLD"
            thold.Width = 48
            thold.Name = "Hold"
            thold.ReadOnly = True
            DGVBillSearch.Columns.Add(thold)

            Dim TProcessed As New DataGridViewCheckBoxColumn
            TProcessed.HeaderText = "Process"
            TProcessed.Width = 48
            TProcessed.Name = "Processed"
            TProcessed.ReadOnly = False
            ' Held bills are not marked for processing, so the Process checkbox is hidden in hold
            ' mode.
            If btnholdshow.Checked = True Then TProcessed.Visible = False
            DGVBillSearch.Columns.Add(TProcessed)

            Dim btnshow As New DataGridViewButtonColumn
            btnshow.HeaderText = "Show"
            btnshow.Width = 48
            btnshow.Name = "Show"
            DGVBillSearch.Columns.Add(btnshow)
            Dim sqlLedger As String = ""

            If txtpartySearch.Text.Trim <> "" Then
                ' The party filter applies only when the party box has text and its Tag is above
                ' 101; other tags mean no party filter.
                If Val(txtpartySearch.Tag) > 101 Then sqlLedger = " and ledgerID=" & Val(txtpartySearch.Tag)
            End If

            If btnNotesProcessing.Checked = True Then


                ' Without explicit IDs the list shows unconverted, active, unheld vouchers in the
                ' date range; with IDs it shows exactly those vouchers, converted or not.
                If Vchids = "" Then
                    ' Stock journal rows use the alias tblSales so the shared filter text works,
                    ' and the left join brings in the type name of any voucher they were converted
                    ' to.
                    SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, Party, BillAmt, Cancelled, blnHold,blnconverted,tblVchType.VchType, ConvertedParentVchTypeID, ConvertedVchTypeID, ConvertedVchNo, ConvertedVchID  FROM     tblStockJournal AS        tblSales LEFT OUTER JOIN dbo.tblVchType ON tblSales.ConvertedVchTypeID = dbo.tblVchType.VchTypeID   where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and  invdate between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & sqlwhere & " tblsales.VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & sqlLedger & wherepart & "  Order by Sortnumber Desc "
                Else
                    ' The date filter is dropped here because the chosen IDs may fall outside the
                    ' current date range.
                    SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, Party, BillAmt, Cancelled, blnHold,blnconverted,tblVchType.VchType, ConvertedParentVchTypeID, ConvertedVchTypeID, ConvertedVchNo, ConvertedVchID  FROM     tblStockJournal AS        tblSales LEFT OUTER JOIN dbo.tblVchType ON tblSales.ConvertedVchTypeID = dbo.tblVchType.VchTypeID   where   Cancelled=0 and blnHold =0 and  invid in(" & Vchids & ") and " & sqlwhere & " tblsales.VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & sqlLedger & wherepart & "  Order by Sortnumber Desc "

                End If


                TCancelled.Visible = False
                thold.Visible = False

                txtDeliveryNoteDetails.Visible = True
                txtOrderDetails.Visible = True
            ElseIf btnOrder.Checked = True Then


                If Vchids = "" Then
                    ' The dates are written as day, abbreviated month name and four-digit year,
                    ' which SQL Server reads without depending on day/month order.
                    SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted FROM     tblOrder AS        tblorder  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & sqlwhere & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & sqlLedger & wherepart & "  Order by Sortnumber Desc "
                Else
                    SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted FROM     tblOrder AS        tblorder  where  Cancelled=0 and blnHold =0  and invid in(" & Vchids & ") and " & sqlwhere & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & sqlLedger & wherepart & "  Order by Sortnumber Desc "

                End If


                TCancelled.Visible = False
                thold.Visible = False
                txtDeliveryNoteDetails.Visible = True
                txtOrderDetails.Visible = True

            ElseIf btnQuotation.Checked = True Then
                If Vchids = "" Then
                    SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted FROM     tblsales AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & sqlwhere & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & sqlLedger & wherepart & "  Order by Sortnumber Desc "
                Else
                    SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted FROM     tblsales AS        tblSales  where  Cancelled=0 and blnHold =0 and invid in(" & Vchids & ") and " & sqlwhere & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & sqlLedger & wherepart & "  Order by Sortnumber Desc "

                End If

                TCancelled.Visible = False
                thold.Visible = False

            ElseIf btntransform.Checked Then
                ' The source table follows the selected item's ItemDataString value; any value
                ' outside these cases leaves SQLstring empty, so Open fails and the Catch ends the
                ' load silently.
                Select Case Val(cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex))
                    Case 1, 3, 0, 18
                        ' Transform mode adds no party filter, so sqlLedger is not used in these
                        ' queries.
                        SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted FROM     tblsales AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & sqlwhere & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & wherepart & "  Order by Sortnumber Desc "
                    Case 2, 4
                        SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted FROM     tblPurchase AS        tblPurchase  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & sqlwhere & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & wherepart & "  Order by Sortnumber Desc "
                    Case 5, 6, 16

                        SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted FROM     tblStockJournal AS        tblStockJournal  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & sqlwhere & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & wherepart & "  Order by Sortnumber Desc "


                End Select
                TCancelled.Visible = False
                thold.Visible = False
                txtDeliveryNoteDetails.Visible = False
                txtOrderDetails.Visible = False
            ElseIf btnholdshow.Checked = True Then

                ' In hold mode the typed search text is ignored; a non-empty search instead
                ' filters by the counter chosen in txtSearchVchNo, or by nothing when none is
                ' selected.
                If searchfield <> "" Then
                    If txtSearchVchNo.SelectedIndex >= 0 Then
                        wherepart = " and CounterID=" & Val(txtSearchVchNo.ItemData(txtSearchVchNo.SelectedIndex)) & " "
                    Else
                        wherepart = " "
                    End If

                End If
                ' Held bills are read from the current form's master table for its own voucher
                ' type, joined to tblUserMaster so the user who held the bill shows in the first
                ' column.
                SQLstring = "  SELECT  InvId, UserName as InvNo, InvDate, BillAmt, Party,Cancelled, blnHold,blnconverted FROM     " & StrMastertableName & " AS        tblSales , tblUserMaster  where tblSales.UserID=tblUserMaster.UserID and isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =1 and invdate between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and  " & sqlwhere & "  VchtypeID=" & mytrans.MVchTypeID & wherepart & " and BlnHold=1  Order by Sortnumber Desc "

                TCancelled.Visible = False
                thold.Visible = True
                txtDeliveryNoteDetails.Visible = False
                txtOrderDetails.Visible = False
            ElseIf btnCancelledShow.Checked = True Then
                ' Cancelled bills also come from the current form's master table and voucher type,
                ' not from the combo selection.
                SQLstring = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, BillAmt, Party,Cancelled, blnHold,blnconverted FROM    " & StrMastertableName & " AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=1 and blnHold =0 and invdate between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & sqlwhere & "  VchtypeID=" & mytrans.MVchTypeID & wherepart & " and cancelled=1  Order by Sortnumber Desc "
                TCancelled.Visible = True
                thold.Visible = False
                txtDeliveryNoteDetails.Visible = False
                txtOrderDetails.Visible = False




            End If

            ' Opening the query with SQLstring still empty, when no mode button is checked, raises
            ' an error that the Catch swallows.
            rsVoucher.Open(SQLstring)
            Dim blnDataAvailable As Boolean = False
            ' One blank row is added first; each record fills the last row and then adds a new
            ' blank one, so the grid always ends with an empty row.
            AddRow(DGVBillSearch)
            While Not rsVoucher.eof

                DGVBillSearch.Item(DGVBillSearch.Columns("InvID").Index, DGVBillSearch.Rows.Count - 1).Value = rsVoucher.Item("INvID").ToString
                DGVBillSearch.Item(DGVBillSearch.Columns("InvNo").Index, DGVBillSearch.Rows.Count - 1).Value = rsVoucher.Item("InvNo").ToString
                ' Column lookups by name ignore case, so "Invdate" and "Cancelled" find the
                ' "InvDate" and "cancelled" columns.
                DGVBillSearch.Item(DGVBillSearch.Columns("Invdate").Index, DGVBillSearch.Rows.Count - 1).Value = rsVoucher.Item("INvDate")
                DGVBillSearch.Item(DGVBillSearch.Columns("Party").Index, DGVBillSearch.Rows.Count - 1).Value = rsVoucher.Item("Party").ToString
                DGVBillSearch.Item(DGVBillSearch.Columns("BillAmount").Index, DGVBillSearch.Rows.Count - 1).Value = rsVoucher.Item("BillAmt").ToString
                DGVBillSearch.Item(DGVBillSearch.Columns("Cancelled").Index, DGVBillSearch.Rows.Count - 1).Value = rsVoucher.Item("Cancelled").ToString
                DGVBillSearch.Item(DGVBillSearch.Columns("Hold").Index, DGVBillSearch.Rows.Count - 1).Value = rsVoucher.Item("BlnHold").ToString
                ' Val turns a null or empty flag into 0, so an unconverted voucher shows an
                ' unticked Process box.
                DGVBillSearch.Item(DGVBillSearch.Columns("Processed").Index, DGVBillSearch.Rows.Count - 1).Value = Val(rsVoucher.Item("blnconverted").ToString)

                DGVBillSearch.Item(DGVBillSearch.Columns("Show").Index, DGVBillSearch.Rows.Count - 1).Value = "Show"
                AddRow(DGVBillSearch)
                rsVoucher.MoveNext()
                blnDataAvailable = True
            End While
            ' The five-second notice appears only when the query returned no rows; errors before
            ' this point show nothing because the Catch is empty.
            If blnDataAvailable = False Then

                NotifyIcon("Processing", "Could not find unprocessed vouchers to process/ convert. Please Make Sure the availability of transactions before converting ", 5000)

            End If


        Catch ex As Exception
        End Try

    End Sub

End Class
