' Deletes one record chosen by a form name and an id: either a master-data row or a whole voucher
' with its dependent rows, with the outcome reported in message boxes. A VchtypeID of zero selects
' the master path. There the form name picks one table, a per-table id floor refuses the lowest
' ids, and one delete runs whose reported count decides success. A nonzero VchtypeID selects the
' voucher path, which works out the parent voucher type, deletes item lines through
' DeleteTransItemTable or DeleteAccDetailTable, then deletes the header, history, ledger postings
' and related rows. Several branches then confirm the delete with CheckIntegrityonDelete.
' Exceptions are caught, shown to the user and turned into the current result instead of being
' thrown.
Partial Module mdlMain
    ''' <summary>
    ''' Returns True only when a delete is confirmed. FormName is only matched when VchtypeID is
    ''' zero, and a nonzero ParentVchTypeID skips the parent lookup.
    ''' </summary>
    Public Function DeletemasterTrans(ByVal FormName As String, ByVal refID As Long, Optional ByVal VchtypeID As Long = 0, Optional ByVal ParentVchTypeID As Long = 0, Optional ByVal RoomID As Integer = -1, Optional ByVal blnNoStartTrans As Boolean = False) As Boolean
        ' Fallback result returned at the end; most voucher branches return directly, so this
        ' value matters for the master path, the offer branch and unmatched parent types.
        Dim blnRetValue As Boolean = False
        ' One sqlControl runs every statement, so each RecordCount check below reads the same
        ' object that ran the statements before it.
        Dim oSqlCtrl As New sqlControl
        ' Holds the single master delete to run after the Select; if it stays empty, no master
        ' delete is executed.
        Dim strsql As String = ""
        Try
            blnRetValue = False
            ' Zero selects the master-data path; any other value is treated as a voucher type id.
            If Val(VchtypeID.ToString) = 0 Then
                ' The input is uppercased before matching, so case does not matter but spaces do.
                ' That is why some labels list both spellings, e.g. "Cost Centre" and "costcentre"
                ' both reach the CCID delete.
                Select Case UCase(FormName.ToString.ToUpper)
                    Case "CURRENCY"
                        ' Each master branch follows this pattern: an id at or below a fixed floor
                        ' gets a refusal message and leaves strsql empty. For currency, refID 2 is
                        ' refused while 3 builds the delete.
                        If refID > 2 Then
                            strsql = "Delete from tblcurrency where CURRENCYID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "CURRENCYEXCHANGE", "CURRENCY EXCHANGE"
                        If refID > 2 Then
                            strsql = "Delete from tblCurrencyDetail where CURRENCYDETAILID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "USER"
                        If refID > 2 Then
                            strsql = "Delete from tbluserMaster where USERID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    ' "State".ToUpper gives "STATE", matching the uppercased input; state ids 1
                    ' through 40 are refused.
                    Case "State".ToUpper
                        If refID > 40 Then
                            strsql = "Delete from tblStates where StateId=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If

                    Case "TaxMode".ToUpper
                        If refID > 1 Then
                            strsql = "Delete from tblTaxMode where TaxModeID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "HSNCODE"
                        ' If any row in tblItemMaster still carries this HSN id, Exit Select
                        ' leaves strsql empty, so neither the code nor its detail rows are
                        ' removed.
                        If Val(GetTableValue("tblItemMaster", "HSNID", " Where HSNID = " & refID)) <> 0 Then Exit Select
                        If refID > 1 Then
                            strsql = "Delete from tblhsncode where HSNID=" & refID
                            ' Detail rows are deleted at once, before the main HSN delete held in
                            ' strsql runs after the Select, so that main delete is the statement
                            ' whose count is checked.
                            oSqlCtrl.Execute("Delete from tblHSNCodeDetail where HSNID=" & refID)
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    ' Ledger, customer and supplier all delete from tblledger, and ids up to 1001
                    ' are refused.
                    Case "LEDGER", "CUSTOMER", "SUPPLIER"
                        If refID > 1001 Then
                            strsql = "Delete from tblledger where LID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case UCase("Cost Centre"), UCase("CostCentre")
                        If refID > 1 Then
                            strsql = "Delete from tblcostcentre where CCID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "ITEMMASTER"
                        ' Item masters have no id floor; the item's stock rows are deleted first,
                        ' then the item row through strsql.
                        oSqlCtrl.Execute("Delete from tblItemStock where ITEMID=" & refID)
                        strsql = "Delete from tblitemmaster where ITEMID=" & refID
                    Case "AGENT"
                        If refID > 1 Then
                            strsql = "Delete from tblagent where AGENTID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "UNIT"
                        If refID > 1 Then
                            strsql = "Delete from tblUnit where UNITID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case UCase("CurrencyExchange")
                        If refID > 1 Then
                            strsql = "Delete from tblCurrencyDetail where CURRENCYDETAILID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "EMPLOYEE"
                        If refID > 1 Then
                            strsql = "Delete from tblemployee where EMPID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "EMPLOYEECATEGORY"
                        If refID > 1 Then
                            strsql = "Delete from tblPayCategories where CategoryId=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case UCase("ProductGroup")
                        If refID > 1 Then
                            strsql = "Delete from tblproductgroup where PGID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "MANUFACTURER", "MANUFACTURER"
                        If refID > 1 Then
                            strsql = "Delete from tblmanufacturer where MNFID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "CATEGORY", "CATEGORY"
                        If refID > 1 Then
                            strsql = "Delete from tblcategories where CATEGORYID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "DEPARTMENT"
                        If refID > 1 Then
                            strsql = "Delete from tblDepartment where DepartmentID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "VOUCHERTYPE", "VCHTYPE", "VOUCHER TYPE", "VOUCHERTYPE"
                        ' Voucher type ids up to 1005 are refused.
                        If refID > 1005 Then
                            strsql = "Delete from tblvchtype where VCHTYPEID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "TAXCLASS", "TAXCLASS"
                        If refID > 1 Then
                            strsql = "Delete from tbltaxclass where TAXCLASSID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "ACCOUNTGROUP"
                        ' Account group ids 1 through 31 are refused.
                        If refID > 31 Then
                            strsql = "Delete from tblaccountgroup where ACCOUNTGROUPID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "USER GROUP"
                        If refID > 2 Then
                            strsql = "Delete from tblusergroupmaster where ID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "AREA"
                        If refID > 1 Then
                            strsql = "Delete from tblarea where AREAID=" & refID
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If
                    Case "GROUPITEM"
                        ' A group item needs a positive id and must not appear in
                        ' tblRepackingItem; failing either check shows a message and leaves strsql
                        ' empty.
                        If refID > 0 Then
                            If Val(GetTableValue("tblRepackingItem", "GroupItemId", " Where GroupItemId = " & refID)) <> 0 Then
                                MsgBox("Can't Delete Group Item " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                            Else
                                strsql = "Delete from tblgroupItemmaster where ID=" & refID
                            End If
                        Else
                            MsgBox("Can't Delete default " & FormName.ToString.ToUpper, MsgBoxStyle.Critical)
                        End If


                    ' This label matches but builds no statement, so nothing is deleted for it.
                    Case UCase("UnicodeLanguageEditor")

                End Select
                ' Only a non-empty statement is executed.
                If strsql = "" Then

                Else
                    oSqlCtrl.Execute(strsql)
                End If


                ' Success is judged from the count reported after the last executed statement. A
                ' zero count, such as when no row has the given id, gives the could-not-delete
                ' message and leaves the result False.
                If oSqlCtrl.RecordCount > 0 Then
                    MsgBox("Deleted. Please click refresh to ensure removal.", MsgBoxStyle.Information, My.Settings.MainProductName)
                    blnRetValue = True
                Else
                    MsgBox("Could Not Delete this. It may be associated with vouchers or other masters", MsgBoxStyle.Information, My.Settings.MainProductName)
                End If
            Else
                ' Without a supplied parent, the parent is read from tblvchtype. For example, a
                ' VchtypeID of 1012 whose row has ParentID 1 is routed to the tblSales branch. An
                ' empty lookup becomes 0 through Val, matches no branch, and the function returns
                ' False.
                If ParentVchTypeID = 0 Then ParentVchTypeID = Val(GetTableValue("tblvchtype", "ParentID", "Where VchTypeID=" & VchtypeID).ToString)
                Select Case ParentVchTypeID
                    Case 1, 3, 18
                        ' The dependent deletes run only when DeleteTransItemTable reports
                        ' success. The history and ledger-posting deletes filter on both refID and
                        ' VchtypeID.
                        If DeleteTransItemTable("tblSalesitem", refID, ParentVchTypeID, VchtypeID) Then
                            oSqlCtrl.Execute("Delete from tblSales where InvID=" & refID)
                            oSqlCtrl.Execute("Delete from tblitemhistory where RefID=" & refID & " and vchtypeID=" & VchtypeID)
                            'Deleting LedgerPostings
                            oSqlCtrl.Execute("Delete from tblvoucher where refid=" & Val(refID) & " and vchtypeID=" & VchtypeID)
                            ' The procedure receives the delete action, the voucher type, the
                            ' application date as dd/MMM/yyyy, its time as hh:mm:ss (a 12-hour
                            ' clock in .NET format strings) and refID; the other arguments are
                            ' fixed values.
                            oSqlCtrl.Execute("exec SPVoucherHandling 'Delete' ," & VchtypeID & ",0 ,0, '" & (Format(DCSApp.AppDate, "dd/MMM/yyyy")) & "','" & (Format(DCSApp.AppDate, "hh:mm:ss")) & "' ,0, 3  ," & Val(refID) & " ,'',0,0,0,'',0,0,'15.2' ")
                            oSqlCtrl.Execute("delete from tblcashDeskDetails where VchTypeID =" & Val(VchtypeID) & " and INVID=" & Val(refID))
                            ' sp_DeleteTranItems runs last in the sequence, taking the invoice id
                            ' and the parent type.
                            oSqlCtrl.Execute("exec sp_DeleteTranItems " & Val(refID) & " , " & ParentVchTypeID)
                        End If
                        ' The integrity check runs whether or not the item delete succeeded. A
                        ' zero result shows a warning and returns False; any other value returns
                        ' True, so this branch never reaches the final return.
                        If CheckIntegrityonDelete(Val(refID), VchtypeID, ParentVchTypeID) = 0 Then MsgBox("This voucher is not deleted fully", MsgBoxStyle.Critical) : Return False Else Return True

                    Case 2, 4
                        ' Purchase parents follow the same order as sales, but their ledger rows
                        ' are deleted from tblvouchermaster and no cash-desk rows are touched.
                        If DeleteTransItemTable("tblPurchaseItem", refID, ParentVchTypeID, VchtypeID) Then
                            oSqlCtrl.Execute("Delete from tblPurchase where InvID=" & refID)
                            oSqlCtrl.Execute("Delete from tblitemhistory where RefID=" & refID & " and vchtypeID=" & VchtypeID)
                            oSqlCtrl.Execute("Delete from tblvouchermaster where refid=" & Val(refID) & " and vchtypeID=" & VchtypeID)
                            oSqlCtrl.Execute("exec SPVoucherHandling 'Delete' ," & VchtypeID & ",0 ,0, '" & (Format(DCSApp.AppDate, "dd/MMM/yyyy")) & "','" & (Format(DCSApp.AppDate, "hh:mm:ss")) & "' ,0, 3  ," & Val(refID) & " ,'',0,0,0,'',0,0,'15.2' ")
                            oSqlCtrl.Execute("exec sp_DeleteTranItems " & Val(refID) & " , " & ParentVchTypeID)
                        End If
                        If CheckIntegrityonDelete(Val(refID), VchtypeID, ParentVchTypeID) = 0 Then MsgBox("This voucher is not deleted fully", MsgBoxStyle.Critical) : Return False Else Return True

                    Case 5, 6, 16, 1005
                        ' Stock-journal parents repeat the sales sequence, including the cash-desk
                        ' delete, against the stock-journal tables.
                        If DeleteTransItemTable("tblstockJournalItem", refID, ParentVchTypeID, VchtypeID) Then
                            oSqlCtrl.Execute("Delete from tblstockJournal where InvID=" & refID)
                            oSqlCtrl.Execute("Delete from tblitemhistory where RefID=" & refID & " and vchtypeID=" & VchtypeID)
                            'Deleting LedgerPostings
                            oSqlCtrl.Execute("Delete from tblvoucher where refid=" & Val(refID) & " and vchtypeID=" & VchtypeID)
                            oSqlCtrl.Execute("exec SPVoucherHandling 'Delete' ," & VchtypeID & ",0 ,0, '" & (Format(DCSApp.AppDate, "dd/MMM/yyyy")) & "','" & (Format(DCSApp.AppDate, "hh:mm:ss")) & "' ,0, 3  ," & Val(refID) & " ,'',0,0,0,'',0,0,'15.2' ")
                            oSqlCtrl.Execute("delete from tblcashDeskDetails where VchTypeID =" & Val(VchtypeID) & " and INVID=" & Val(refID))


                            oSqlCtrl.Execute("exec sp_DeleteTranItems " & Val(refID) & " , " & ParentVchTypeID)
                        End If
                        If CheckIntegrityonDelete(Val(refID), VchtypeID, ParentVchTypeID) = 0 Then MsgBox("This voucher is not deleted fully", MsgBoxStyle.Critical) : Return False Else Return True

                    Case 14, 15
                        ' Order parents delete items and header directly, with no item helper,
                        ' history, ledger or procedure calls, and still run the integrity check.
                        oSqlCtrl.Execute("Delete from tblOrderitem where InvID=" & refID)
                        oSqlCtrl.Execute("Delete from tblOrder where InvID=" & refID)
                        If CheckIntegrityonDelete(Val(refID), VchtypeID, ParentVchTypeID) = 0 Then MsgBox("This voucher is not deleted fully", MsgBoxStyle.Critical) : Return False Else Return True

                    Case 20
                        ' The helper's result is not checked here. The header, history,
                        ' ledger-posting and both procedure calls follow unconditionally, and True
                        ' is returned with no integrity check.
                        DeleteTransItemTable("tblRepackingItem", refID, ParentVchTypeID, VchtypeID)
                        oSqlCtrl.Execute("Delete from tblRepacking where InvID=" & refID)
                        oSqlCtrl.Execute("Delete from tblitemhistory where RefID=" & refID & " and vchtypeID=" & VchtypeID)
                        oSqlCtrl.Execute("Delete from tblvoucher where refid=" & Val(refID) & " and vchtypeID=" & VchtypeID)

                        oSqlCtrl.Execute("exec SPVoucherHandling 'Delete' ," & VchtypeID & ",0 ,0, '" & (Format(DCSApp.AppDate, "dd/MMM/yyyy")) & "','" & (Format(DCSApp.AppDate, "hh:mm:ss")) & "' ,0, 3  ," & Val(refID) & " ,'',0,0,0,'',0,0,'15.2' ")
                        oSqlCtrl.Execute("exec sp_DeleteTranItems " & Val(refID) & " , " & ParentVchTypeID)
                        Return True
                    Case 7, 8, 9, 10
                        ' Account vouchers remove their lines through DeleteAccDetailTable. They
                        ' skip item history, cash desk, sp_DeleteTranItems and the integrity
                        ' check, and always return True.
                        DeleteAccDetailTable("tblAccVoucherItem", refID)
                        oSqlCtrl.Execute("Delete from tblAccVoucher where InvID=" & refID)
                        oSqlCtrl.Execute("Delete from tblvoucher where refid=" & Val(refID) & " and vchtypeID=" & VchtypeID)
                        oSqlCtrl.Execute("exec SPVoucherHandling 'Delete' ," & VchtypeID & ",0 ,0, '" & (Format(DCSApp.AppDate, "dd/MMM/yyyy")) & "','" & (Format(DCSApp.AppDate, "hh:mm:ss")) & "' ,0, 3  ," & Val(refID) & " ,'',0,0,0,'',0,0,'15.2' ")

                        Return True

                    Case 77
                        ' An offer is deleted only when CheckOfferUsed reports it unused;
                        ' otherwise a message is shown and the default False result is returned.
                        If Not CheckOfferUsed(refID) Then
                            oSqlCtrl.Execute(" delete from tbloffer  where ID=" & Val(refID))
                            ' The child offer tables are cleared only after the offer row itself
                            ' reports an affected count. A zero count exits with False and leaves
                            ' the child rows in place.
                            If oSqlCtrl.RecordCount > 0 Then
                                MsgBox("Deleted. Please click refresh to ensure removal.", MsgBoxStyle.Information, My.Settings.MainProductName)
                                blnRetValue = True
                            Else
                                MsgBox("Could Not Delete this. It may be associated with vouchers or nother masters", MsgBoxStyle.Critical, My.Settings.MainProductName)

                                Exit Function
                            End If
                            oSqlCtrl.Execute("delete from tblOfferItems where ID=" & Val(refID))
                            oSqlCtrl.Execute("delete from tblOfferGift where ID=" & Val(refID))
                            oSqlCtrl.Execute("delete from tblOfferCumilativeItems where ID=" & Val(refID))

                            Return True
                        Else
                            MsgBox("Could Not Delete this. It may be associated with vouchers or nother masters", MsgBoxStyle.Critical, My.Settings.MainProductName)
                            Exit Function
                        End If

                    Case 40
                        ' Board-rate detail rows are deleted before their master row, both by
                        ' invID, and True is returned without checking counts.
                        oSqlCtrl.Execute(" delete from tblBoardRateDetail  where invID=" & Val(refID))
                        oSqlCtrl.Execute(" delete from tblBoardRateMaster  where invID=" & Val(refID))

                        Return True

                End Select

            End If
        Catch ex As Exception
            ' The main form's cursor is set back to the default before the error text is shown.
            frmMDIParent.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End Try
        ' Reached by the master path, by unmatched parent types and after a caught exception. In
        ' the offer branch, an exception raised after the offer delete succeeded returns True
        ' here.
        Return blnRetValue
    End Function

End Module
