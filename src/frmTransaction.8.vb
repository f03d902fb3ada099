' Validates the transaction form before a save: ValidateForSave runs its checks in a fixed order
' and stops at the first failure, showing a message, focusing the offending control where it can,
' and returning False. It returns True only when every check passes. The order is: hold state,
' trial limit, customer and reference rules, counter and permission checks, then the header combo
' boxes, then per-row rate, quantity, stock and loss checks on DGVItem. After that, offer rows are
' restored or merged, offers and totals are recalculated, and the grid, landing-cost rows and
' duplicate purchases are checked last. The function is not read-only: it can rewrite grid cells,
' remove rows, clear the gift voucher number, set the party tag, or close the form, all driven by
' the mytrans settings and the Hold field.
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports BarcodeFree
Imports System.Math
Imports MessagingToolkit.Barcode
Imports System.Runtime.InteropServices
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Imports InventoryBiz.sqlStock
Imports InventoryBiz.sqlLedger
Imports System.Threading.ThreadPoolBoundHandle

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' blnNoOfferChange set to True keeps the offer recalculation near the end from running, so
    ''' only the item amounts and totals are recomputed.
    ''' </summary>
    Private Function ValidateForSave(Optional ByVal blnNoOfferChange As Boolean = False) As Boolean
        Dim itemsList As String
        Try
            ' Hold = "NoSave" refuses every save. If reading Hold throws, the message is shown and
            ' the save is refused, before any other check runs.
            If Hold = "NoSave" Then Return False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try


        Dim samyConnect As New sqlControl

        ' The highest Invid in the master table is used as an entry count. An unregistered install
        ' is blocked once it goes above 100.
        Dim intMaxID As Integer = CInt(mdlMain.GetMaxID(StrMastertableName, "Invid", "", ""))
        If (mdlMain.DCSApp.BlnRegistered = False) And (intMaxID > 100) Then
            MsgBox("Trial Period will be Expired, Please Contact Vendor for Registration.", MsgBoxStyle.Information)
            Return False
        End If

        If mytrans.blnNameandMObilenoMandatory Then
            If txtpartySearch.Text = "" Then
                MsgBox("Please enter Customer Details to proceed. you have choose options to make this mandatory", MsgBoxStyle.Critical)
                Me.txtpartySearch.Focus()
                Return False
            End If
            If txtMobileNo.Text = "" Then

                MsgBox("Please enter Customer Mobile No to proceed. you have choose options to make this mandatory", MsgBoxStyle.Critical)
                Me.txtMobileNo.Focus()
                Return False
            End If

        End If
        ' With tracking enabled, parent voucher type 6 requires a reference number before saving.
        If mytrans.BlnEnableTracking And mytrans.MParentVchTypeID = 6 Then
            If Me.txtRefNo.Text = "" Then
                MsgBox("Please enter the stock issue voucher Number as reference number", MsgBoxStyle.Critical)
                Me.txtRefNo.Focus()
                Return False
            End If
        End If
        ' Mobile vouchers may be edited here but not created, so the block applies only outside
        ' edit mode.
        If Not mytrans.BlnEditMode Then
            If mytrans.blnMobileVoucher Then
                MsgBox("unable to create new entries from desktop. create from mobile app.", MsgBoxStyle.Critical)
                Return False
            End If
        End If
        ' A user tied to a ledger (UserLedgerID > 0) can only save while a counter is open.
        ' Otherwise ForceClose is set before the form is closed, and the save is refused.
        If mdlMain.DCSApp.UserLedgerID > 0 Then
            If mdlMain.DCSApp.CounterID = 0 Then
                MsgBox("Counter is closed now. you can't make transaction now", MsgBoxStyle.Critical)
                mytrans.ForceClose = True
                Me.Close()
                Return False
            End If
        End If

        If Hold = "NoSave" Then Return False

        ' For a normal bill, the parent voucher type is recorded in DCSApp. Permission is checked
        ' only when the sales password label reads 0, using UpdateEntry in edit mode and new_Entry
        ' otherwise. A held bill being saved is always checked as a new entry.
        If Not BlnHeldBillForSave Then
            mdlMain.DCSApp.SalePvchtype = MParentVchTypeID

            If CDbl(frmpasswordSales.lblPwdStatus.Text) = 0 Then
                Dim UA As Integer
                UA = CInt(IIf(mytrans.BlnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry))

                If CheckUserPermission(UA, MVchTypeID & "Key", False, "") = False Then
                    Return False
                End If
            End If
        Else

            If CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key", False, "") = False Then
                Return False
            End If

        End If


        Try
            ' Commits any cell still being edited so the checks below read the values the user
            ' actually typed.
            If DGVItem.CommitEdit(DataGridViewDataErrorContexts.Commit) = False Then
                MsgBox("Some problem occurrred while committing the changes to the item. Please check item values.", MsgBoxStyle.Information)
                Return False
            End If
            ' A party tag of 0 becomes "100". On a credit sale that tag still fails the check
            ' below (100 < 102), so a real party must be chosen.
            If Val(txtpartyName.Tag.ToString) = 0 Then txtpartyName.Tag = "100"
            Dim blnHasItem As Boolean = False, blnInvalidItem As Boolean = False

            ' With zero-value bills rejected, a zero balance or an empty grid is reported through
            ' a notifier pop-up instead of a message box.
            If mytrans.blnRejectZeroValueBill Then
                If Val(lblBalance.Text) = 0 Or DGVItem.Rows.Count = 0 Then
                    Dim objnotifier As New notifier
                    objnotifier.shownotification("Sales Save", "Please Enter Items to save.... ")
                    Return False
                End If
            End If

            ' Header fields are required only when Hold is not "Hold", so a bill can be held with
            ' these combos still empty.
            If Trim(txtVchNo.Text) = "" And Hold <> "Hold" Then
                MsgBox("Please enter a InvoiceNo.", MsgBoxStyle.Information)
                If txtVchNo.Enabled And txtVchNo.Visible Then txtVchNo.Focus()
                Return False
            End If
            If cmbCostCentre.SelectedIndex < 0 And Hold <> "Hold" Then
                MsgBox("Please select a CostCenter.", MsgBoxStyle.Information)
                If cmbCostCentre.Enabled And cmbCostCentre.Visible Then cmbCostCentre.Focus()
                Return False
            End If

            If cmbStateCode.SelectedIndex < 0 And Hold <> "Hold" Then
                MsgBox("Please select a State.", MsgBoxStyle.Information)
                If cmbStateCode.Enabled And cmbStateCode.Visible Then cmbStateCode.Focus()
                Return False
            End If

            If cmbagent.SelectedIndex < 0 And Hold <> "Hold" Then
                MsgBox("Please select Agent.", MsgBoxStyle.Information)
                If cmbagent.Enabled And cmbagent.Visible Then cmbagent.Focus()
                Return False
            End If

            If cmbTaxMode.SelectedIndex < 0 And Hold <> "Hold" Then
                MsgBox("Please select TaxMode.", MsgBoxStyle.Information)
                If cmbTaxMode.Enabled And cmbTaxMode.Visible Then cmbTaxMode.Focus()
                Return False
            End If
            If cmbMOP.SelectedIndex < 0 And Hold <> "Hold" Then
                MsgBox("Please select Mode Of Payment.", MsgBoxStyle.Information)
                If cmbMOP.Enabled And cmbMOP.Visible Then cmbMOP.Focus()
                Return False
            End If

            ' Mode of payment index 1 needs a party whose tag is at least 102 and whose name is
            ' not blank.
            If cmbMOP.SelectedIndex = 1 And Hold <> "Hold" Then
                If Val(txtpartyName.Tag) < 102 Or Trim(txtpartyName.Text) = "" Then
                    MsgBox("Please choose party for Credit Sale.", MsgBoxStyle.Information)
                    Me.txtpartySearch.Focus()
                    Return False
                End If
            End If
            ' This second zero-bill check also catches a negative balance, which the first one
            ' lets through.
            If mytrans.blnRejectZeroValueBill Then
                If Val(lblBalance.Text) <= 0 Or DGVItem.Rows.Count = 0 Then
                    MsgBox("Please enter a positive Bill Amount to proceed.", MsgBoxStyle.Information)
                    Return False
                End If
            End If

            ' Balances above 99999999 are refused in every mode.
            If Val(lblBalance.Text) > 99999999.0 Then
                MsgBox("Please enter a vallid Bill Amount to proceed.", MsgBoxStyle.Information)
                Return False
            End If

            If cmbStaff.SelectedIndex < 0 And Hold <> "Hold" Then
                MsgBox("Please select SalesStaff.", MsgBoxStyle.Information)
                If cmbStaff.Enabled And cmbStaff.Visible Then cmbStaff.Focus()
                Return False
            End If

            If cmbPriceList.SelectedIndex < 0 And Hold <> "Hold" Then
                MsgBox("Please select pricelist.", MsgBoxStyle.Information)
                If cmbPriceList.Enabled And cmbPriceList.Visible Then cmbPriceList.Focus()
                Return False
            End If

            ' A gift voucher number without a positive gift voucher discount is cleared rather
            ' than saved.
            If Val(txtGvDiscount.Text) <= 0 And txtGiftVoucherNo.Text.Trim <> "" Then
                txtGiftVoucherNo.Text = ""
            End If

            Dim blnStockItemFound As Boolean = False

            If DGVItem.RowCount > 0 Then
                blnStockItemFound = True
            End If


            If mytrans.blnRejectZeroValueBill Then
                If Val(lblBalance.Text) <= 0 Then
                    MsgBox("Unable to proceed with Zero value . You have Opted to block Zero Bill. ", MsgBoxStyle.Critical)
                    Return False
                End If
            End If


            If blnStockItemFound = False Then
                MsgBox("Please enter details to save.", MsgBoxStyle.Exclamation)
                Me.txtSearch.Focus()
                Return False
            Else
                Dim fs As String = ""
                ' First pass over the grid. Rows whose column 2 is blank skip every per-row check
                ' and are left out of itemsList.
                For itr As Integer = 0 To DGVItem.RowCount - 1
                    If Trim(DGVItem.Item(2, itr).Value) <> "" Then
                        ' Purchase-rate check. It applies when BlnDisablePrateCheck is False and
                        ' the parent type is neither 90 nor 4, or when the flag is True and the
                        ' parent type is 90. A rate equal to the purchase rate also fails: cPrate
                        ' 50 with column 9 at 50 is rejected. A cPrate of 0 skips the check.
                        If mytrans.BlnDisablePrateCheck = False And MParentVchTypeID <> 90 Then
                            If (Val(DGVItem.Item(cPrate, itr).Value) > 0) And Val(DGVItem.Item(cPrate, itr).Value) >= Val(DGVItem.Item(9, itr).Value) And MParentVchTypeID <> 4 Then
                                MsgBox("Sales rate of " & Trim(DGVItem.Item(2, itr).Value) & " is less than purchase rate. Please correct rates and try again. " & DGVItem.Item(2, itr).Value, MsgBoxStyle.Critical)
                                Return False
                            End If
                        ElseIf mytrans.BlnDisablePrateCheck = True And MParentVchTypeID = 90 Then

                            If (Val(DGVItem.Item(cPrate, itr).Value) > 0) And Val(DGVItem.Item(cPrate, itr).Value) >= Val(DGVItem.Item(9, itr).Value) Then
                                MsgBox("Sales rate of " & Trim(DGVItem.Item(2, itr).Value) & " is less than purchase rate. Please correct rates and try again. " & DGVItem.Item(2, itr).Value, MsgBoxStyle.Critical)
                                Return False
                            End If
                        End If
                        ' This check runs when BlnDisableMRPCheck is True. For example, an MRP of
                        ' 100 in column 12 with 105 in column 9 is rejected. An MRP of 0 skips the
                        ' check.
                        If mytrans.BlnDisableMRPCheck = True Then
                            If Val(DGVItem.Item(12, itr).Value) > 0 And Val(DGVItem.Item(12, itr).Value) < Val(DGVItem.Item(9, itr).Value) Then
                                MsgBox("Sales rate of " & Trim(DGVItem.Item(2, itr).Value) & " is above MRP. Please correct rates and try again." & DGVItem.Item(2, itr).Value, MsgBoxStyle.Critical)
                                Return False
                            End If
                        End If

                        ' Minimum and maximum rates are enforced when BlnDisableMinMaxCheck is
                        ' True. A bound of 0 means that side is not checked.
                        If mytrans.BlnDisableMinMaxCheck = True Then
                            If Val(DGVItem.Item(CMinRate, itr).Value) > 0 And Val(DGVItem.Item(CMinRate, itr).Value) > Val(DGVItem.Item(9, itr).Value) Then
                                MsgBox("Sales rate of " & Trim(DGVItem.Item(2, itr).Value) & " is below minimum rate. Please correct rates and try again." & DGVItem.Item(2, itr).Value, MsgBoxStyle.Critical)
                                Return False
                            End If

                            If Val(DGVItem.Item(CMaxRate, itr).Value) > 0 And Val(DGVItem.Item(CMaxRate, itr).Value) < Val(DGVItem.Item(9, itr).Value) Then
                                MsgBox("Sales rate of " & Trim(DGVItem.Item(2, itr).Value) & " is above maximum rate. Please correct rates and try again." & DGVItem.Item(2, itr).Value, MsgBoxStyle.Critical)
                                Return False
                            End If
                        End If


                        ' The sum of columns 7 and 8 must be nonzero, so a row with 0 in column 7
                        ' and 2 in column 8 still passes.
                        If Val(DGVItem.Item(7, itr).Value) + Val(DGVItem.Item(8, itr).Value) = 0 Then
                            MsgBox(DGVItem.Item(2, itr).Value & " is zero on SlNo " & DGVItem.Item(0, itr).Value & ". Please correct the entry and try again.", MsgBoxStyle.Information)
                            blnInvalidItem = True
                            Return False
                        End If
                        ' Offer rows (cBlnOfferItem nonzero) are exempt from the zero-rate and
                        ' zero-net-amount rejections.
                        If Val(DGVItem.Item(cBlnOfferItem, itr).Value) = 0 Then
                            If mytrans.blnRejectZeroValueItem Then

                                If Val(DGVItem.Item(9, itr).Value) = 0 Then
                                    MsgBox("Please enter rate for Item " & DGVItem.Item(2, itr).Value, MsgBoxStyle.Critical)
                                    Return False
                                End If
                                If Val(DGVItem.Item(cNetAmount, itr).Value) = 0 Then
                                    MsgBox("Unable to save Zero Item value .Reject Zero Item rates is activated." & DGVItem.Item(2, itr).Value, MsgBoxStyle.Critical)
                                    Return False
                                End If

                            End If
                        End If


                        ' Builds a comma-led list of stock tags for fillOffersTogrid. For example,
                        ' two rows with tags 55 and 60 give ",55,60".
                        itemsList = itemsList & "," & DGVItem.Item(1, itr).Tag.ToString

                        ' Before offers are reapplied, the row's base rate is saved once into the
                        ' column 9 Tag, which is never overwritten while it is nonzero, and copied
                        ' to cCostRate. Column 13 is then zeroed so the offer pass starts clean.
                        If mytrans.BLNAPPLYOFFER Then
                            If Val(DGVItem.Item(9, itr).Tag) = 0 Then
                                DGVItem.Item(9, itr).Tag = Val(DGVItem.Item(9, itr).Value)
                                DGVItem.Item(cCostRate, itr).Value = Val(DGVItem.Item(9, itr).Value)
                            End If
                            Me.DGVItem.Item(13, itr).Value = 0
                            Me.DGVItem.Item(13, itr).Tag = 0
                        End If
                        ' Stock is checked only for new entries, in modes 1 and 2. TotalQty adds
                        ' columns 7 and 8 over this row and every later row with the same stock
                        ' tag. For example, with rows 0 and 3 sharing tag 55 at 2+0 and 3+1, row 0
                        ' sums to 6 and is flagged as duplicated, while row 3 sums only itself,
                        ' giving 4.
                        If mytrans.intnegativeAWB = 1 Or mytrans.intnegativeAWB = 2 Then
                            If mytrans.BlnEditMode = False Then
                                Dim cn As New sqlControl, TotalQty As Decimal = 0, blnAlreadyContainsStockSourceItem As Boolean = False
                                Dim ItemTotalQty As Decimal = 0
                                Dim blnContainsDuplicateProduct As Boolean = False
                                Dim StockSourcegridIndex As Integer = itr
                                For eachRow As Integer = StockSourcegridIndex To DGVItem.RowCount - 1
                                    If DGVItem.Item(1, eachRow).Tag IsNot Nothing And DGVItem.Item(1, itr).Tag IsNot Nothing Then
                                        If Val(DGVItem.Item(1, eachRow).Tag.ToString) = Val(DGVItem.Item(1, itr).Tag.ToString) Then
                                            TotalQty = TotalQty + Val(DGVItem.Item(7, eachRow).Value) + Val(DGVItem.Item(8, eachRow).Value)
                                            If eachRow <> itr Then blnContainsDuplicateProduct = True
                                        End If
                                    End If
                                Next
                                ' Reads the quantity on hand for this stock entry in the selected
                                ' cost centre. Products whose ProductTypeID is not 0 report
                                ' 100000, so they are effectively never short. No matching row
                                ' means no stock check for this row.
                                cn.Open("Select case WHEN ProductTypeID = 0 THEN ISNULL(tblItemStock.QtyUnitWise , 0) ELSE 100000 END AS QOH, " &
                                        "dbo.tblItemMaster.ProductTypeID FROM          tblItemStockCostCentre as  tblItemStock INNER JOIN " &
                                        "dbo.tblItemMaster ON tblItemStock.ItemID = dbo.tblItemMaster.ItemID WHERE (tblItemStock.ItemStockID =" &
                                        Val(DGVItem.Item(1, itr).Tag.ToString) & " And ccid=" & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & ") ")

                                If Not cn.eof Then
                                    If Val(cn.Item("QOH")) < TotalQty Then
                                        ' The tooltip on the column 7 cell keeps the low-stock
                                        ' figure visible even when the user chooses to continue.
                                        DGVItem.Item(7, itr).ToolTipText = "Stock Qty is low " & cn.Item("QOH")

                                        ' Mode 1 asks for confirmation only when the item repeats
                                        ' in later rows. Otherwise the shortage is just collected
                                        ' into fs for the summary shown after the totals. Mode 2
                                        ' refuses outright and reports the available quantity.
                                        If mytrans.intnegativeAWB = 1 Then
                                            If blnContainsDuplicateProduct = True Then
                                                If MsgBox("The item " & DGVItem.Item(1, itr).Value & " stock is not available. Do you wish to continue. ", vbYesNo + vbInformation, "Negativestock ") = vbNo Then
                                                    Return False
                                                End If

                                            End If
                                        ElseIf mytrans.intnegativeAWB = 2 Then
                                            MsgBox("The item " & DGVItem.Item(1, itr).Value & " stock is not available. Please enter total qty less than or equal to " & Val(cn.Item("QOH")), MsgBoxStyle.Critical)
                                            Return False
                                        End If

                                        fs = fs & DGVItem.Item(1, itr).Value.ToString & " QOH= " & cn.Item("QOH") & ",BILLQty= " & Val(Val(DGVItem.Item(7, itr).Value) + Val(DGVItem.Item(8, itr).Value)).ToString & vbNewLine

                                    End If
                                End If
                            End If
                        End If

                        ' Loss check for parent type 1. The net amount is divided by column 7,
                        ' which the If above ensures is nonzero. For example, a net amount of 90
                        ' over a quantity of 10 gives 9, and 9 <= a cPrate of 10 counts as a loss.
                        ' intBillOnLossAWB 1 asks with No as the default button, 2 refuses, and
                        ' any other value lets it pass.
                        If mytrans.MParentVchTypeID = 1 Then
                            If Val(DGVItem.Item(7, itr).Value) <> 0 And DGVItem.Item(cPrate, itr).Value IsNot Nothing Then

                                If Val(DGVItem.Item(cPrate, itr).Value) > 0 And Val(DGVItem.Item(cNetAmount, itr).Value) / Val(DGVItem.Item(7, itr).Value) <= Val(DGVItem.Item(cPrate, itr).Value) Then
                                    If mytrans.intBillOnLossAWB = 1 Then
                                        If MsgBox("The item : " & DGVItem.Item(1, itr).Value & " will be sold on loss. Do you wish to continue.", MsgBoxStyle.Question + vbYesNo + MsgBoxStyle.DefaultButton2) = vbNo Then
                                            Return False
                                        End If
                                    ElseIf mytrans.intBillOnLossAWB = 2 Then
                                        MsgBox("The item : " & DGVItem.Item(1, itr).Value & " will be sold on loss. Please correct the rate and continue.", MsgBoxStyle.Critical)
                                        Return False
                                    End If

                                End If
                            End If
                        End If

                    End If
                Next

' Second pass over offer rows (cBlnOfferItem = 1). When a row has a positive quantity or free
' quantity saved from before the offer, those values are written back into columns 7 and 8.
' Otherwise the row is folded into another row with the same stock tag.
LOOP1:
                For itr As Integer = 0 To DGVItem.RowCount - 1
                    If Val(DGVItem.Item(cBlnOfferItem, itr).Value) = 1 Then
                        ' In new mode with an empty quantity-before-offer, the row falls straight
                        ' to the merge loop below. The same happens when both saved values are 0.
                        If (mytrans.BlnEditMode = False) AndAlso DGVItem.Item(cQtyBeforeOffer, itr).Value.ToString = "" Then
                        ElseIf (Val(DGVItem.Item(cQtyBeforeOffer, itr).Value) > 0) Or
                           (Val(DGVItem.Item(cFreeBeforeOffer, itr).Value) > 0) Then

                            DGVItem.Item(7, itr).Value = DGVItem.Item(cQtyBeforeOffer, itr).Value
                            DGVItem.Item(8, itr).Value = DGVItem.Item(cFreeBeforeOffer, itr).Value

                            GoTo NexIttr
                        End If
                        ' Merging adds this row's column 7 onto the matching row and removes this
                        ' row. Removing it shifts every later row index, so the pass restarts from
                        ' LOOP1 instead of continuing with a stale index.
                        For k As Integer = 0 To DGVItem.RowCount - 1
                            If Val(itr) <> Val(k) Then
                                If (Val(DGVItem.Item(1, itr).Tag.ToString) = Val(DGVItem.Item(1, k).Tag.ToString)) Then
                                    DGVItem.Item(7, k).Value = Val(DGVItem.Item(7, k).Value) + Val(DGVItem.Item(7, itr).Value)

                                    DGVItem.Rows.RemoveAt(itr)
                                    GoTo LOOP1
                                End If
                            End If
                        Next
NexIttr:
                    End If
                    ' Rows that carry offer details get the base rate saved in the column 9 Tag
                    ' back in both column 9 and cCostRate, undoing any earlier offer pricing.
                    If DGVItem.Item(cStrOfferDetails, itr).Value <> "" Then
                        DGVItem.Item(9, itr).Value = Val(DGVItem.Item(9, itr).Tag)
                        DGVItem.Item(cCostRate, itr).Value = Val(DGVItem.Item(9, itr).Tag)
                    End If


                Next

                ' Offers are rebuilt from the restored grid, and amounts and totals are
                ' recalculated before the final checks, so those checks read the updated values.
                If mytrans.BLNAPPLYOFFER And blnNoOfferChange = False Then
                    fillOffersTogrid(itemsList)
                    calcItemAmount()
                Else
                    calcItemAmount()
                End If
                CALCTOTAL(False)
                ' Parent types 18, 14 and 15 skip the insufficient-stock summary. For other types,
                ' mode 1 only lists the shortages collected in fs.
                If mytrans.MParentVchTypeID = 18 Or mytrans.MParentVchTypeID = 14 Or mytrans.MParentVchTypeID = 15 Then
                Else
                    If fs <> "" Then
                        If mytrans.intnegativeAWB = 1 Then
                            MsgBox("These items have insufficient stock " & vbNewLine & fs, MsgBoxStyle.Critical)
                        ElseIf mytrans.intnegativeAWB = 2 Then
                            MsgBox("These items have insufficient stock " & vbNewLine & fs & "Can't proceed now", MsgBoxStyle.Critical)
                            Return False
                        End If
                    End If
                End If

                If blnInvalidItem = True Then
                    MsgBox("You have entered Zero Qty. Kindly enter a qty to proceed ", MsgBoxStyle.Critical)
                    Return False
                Else
                    ' Final pass over the grid. Rows with any of the checked cells Nothing, or a
                    ' blank column 2, are ignored. blnHasItem follows the last row that reached a
                    ' decision. A row with no item ID and a zero quantity clears the flag without
                    ' returning. So if that row comes after every valid row, the check below
                    ' refuses the save.
                    blnHasItem = False
                    Dim InvalidID As Boolean = False
                    For itr As Integer = 0 To DGVItem.RowCount - 1
                        If DGVItem.Item(2, itr).Value IsNot Nothing And DGVItem.Item(cItemID, itr).Value IsNot Nothing And DGVItem.Item(7, itr).Value IsNot Nothing And DGVItem.Item(8, itr).Value IsNot Nothing And DGVItem.Item(cNetAmount, itr).Value IsNot Nothing Then
                            If Trim(DGVItem.Item(2, itr).Value) <> "" Then
                                If Val(DGVItem.Item(cItemID, itr).Value) > 0 Then
                                    If Val(DGVItem.Item(7, itr).Value) + Val(DGVItem.Item(8, itr).Value) <> 0 Then
                                        blnHasItem = True
                                    Else
                                        blnHasItem = False
                                        MsgBox("Invalid qty for the item " & Trim(DGVItem.Item(2, itr).Value) & ". Please correct the entry and try again.", MsgBoxStyle.Critical)
                                        Return False
                                    End If

                                Else
                                    If Val(DGVItem.Item(7, itr).Value) + Val(DGVItem.Item(8, itr).Value) <> 0 Then
                                        blnHasItem = False
                                        MsgBox("Invalid item on the row " & CStr(itr) & ". Please correct the entry and try again.", MsgBoxStyle.Critical)
                                        Return False
                                    Else
                                        blnHasItem = False
                                        MsgBox("Selected item " & Trim(DGVItem.Item(2, itr).Value) & " seems to be invalid. Please correct the entry and try again. Remove item from the list and select again.", MsgBoxStyle.Critical)
                                        InvalidID = True
                                    End If
                                End If
                            End If
                        End If
                    Next
                    If blnHasItem = False Then
                        MsgBox("No valid items found to save the transaction. Please check the transaction and try again.", MsgBoxStyle.Information)
                        Return False
                    End If
                End If


                ' Landing-cost rows must be complete both ways. A positive Total needs both the
                ' supplier and expense ledger tags above 0. Two tags above 0 with a Total of 0 is
                ' also refused. A row with neither is ignored.
                For itr As Integer = 0 To dgvExtraCharges.Rows.Count - 1
                    Dim supplierid As Int64 = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns.Item("SupplierName").Index, itr).Tag)
                    Dim expenseid As Int64 = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns.Item("ExpenseLedger").Index, itr).Tag)
                    If Val(dgvExtraCharges.Item(dgvExtraCharges.Columns.Item("Total").Index, itr).Value) > 0 Then
                        If supplierid <= 0 Or expenseid <= 0 Then
                            MsgBox("Landing Cost : Please select the ledgers properly. Select supplier ledger and expense ledger. Only ledgers created under indirect expense should be selected there.")
                            Return False
                        End If
                    End If
                    If supplierid > 0 And expenseid > 0 Then
                        If Val(dgvExtraCharges.Item(dgvExtraCharges.Columns.Item("Total").Index, itr).Value) = 0 Then
                            MsgBox("Landing Cost : Please enter valid amounts.")
                            Return False
                        End If
                    End If

                Next

                ' For new parent type 2 entries, looks up tblPurchase for the same ledger (taken
                ' from the mobile number Tag) and the same prefix-plus-number invoice. Single
                ' quotes are doubled so they stay inside the SQL literal. A match asks whether to
                ' continue.
                If mytrans.MParentVchTypeID = 2 And mytrans.BlnEditMode = False Then
                    Dim cn As New sqlControl
                    cn.Open("Select isnull(InvID,0) as invid From tblPurchase Where LedgerID=" & Val(txtMobileNo.Tag) & " and InvNo='" & txtvchnoPrefix.Text.ToString().Replace("'", "''") & txtVchNo.Text.ToString().Replace("'", "''") & "' ")
                    If Not cn.eof Then
                        If cn.Item("invid") > 0 Then
                            If MsgBox("Purchase duplicated. Same invno and supplier already exists. Do you wish to continue.", vbYesNo + vbQuestion) = vbNo Then
                                Return False
                            End If
                        End If
                    End If
                End If

                ' Only reached after every check above has passed.
                Return True

            End If

        Catch ex As Exception
            ' Re-enables the form and resets the explorer cursor, so the screen stays usable after
            ' any exception in the checks, which are then reported as a failed validation.
            Me.Enabled = True
            frmExplorer.Cursor = Cursors.Default

            MsgBox(ex.Message & "Save_Validation", MsgBoxStyle.Information)
            Return False
        End Try

    End Function

End Class
