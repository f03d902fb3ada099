' Turns the report form's filter controls into SQL condition fragments plus caption text, and lets
' the "select all" check boxes tick or clear a whole checklist. initializeQueryConditions first
' empties every fragment and caption field. It then reads each enabled checklist, text box or
' combo and builds an "and ... in(...)" clause and a caption for it. A few report keys then
' override the ledger clause, and every fragment is joined into StrFilter. The fragments, captions
' and StrFilter are form-level fields, so this method has to run before a query appends StrFilter
' or a report prints the captions. The CheckedChanged handlers only change which items are ticked;
' the fragments reflect that only the next time initializeQueryConditions runs.
Imports InventoryBiz.clsReportHelper
Imports BarcodeFree
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.Runtime.Serialization.Json
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports Google.Apis.Drive.v3
Imports System
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Security.Permissions
Imports PJLControls
Imports System.Data.SqlClient
Imports TabControlWithoutHeader
Imports Microsoft.Reporting.WinForms
Imports System.Web.Script.Serialization
Imports BSDateLibrary.clsBSDate
Imports DCSCustomControls
Imports System.Windows.Controls
Imports System.Drawing.Text
Imports System.Web
Imports System.Web.UI


Partial Public Class frmMyreports
    Inherits Form

    ''' <summary>
    ''' Reads the current filter controls and rewrites the shared filter fields; it returns nothing
    ''' and reads its inputs only from the form and from strReportKey, strReportname and
    ''' GLCOSTCENTERIDS.
    ''' </summary>
    Private Sub initializeQueryConditions()
        ' Every fragment is cleared before any control is read. A control that is now disabled is
        ' skipped below, so without this reset it would keep its clause from the previous report.
        strAccounts = "" : strArea = "" : strLedgerID = "" : strBillType = "" : strSystemName = "" : strMOP = ""
        strAgent = "" : strSalesStaff = "" : strUser = "" : strcategory = "" : strmanufacturer = "" : strProductGroup = ""
        strProductType = "" : strGSTType = "" : strTaxType = "" : strTaxMode = "" : strState = ""
        strcostCentre = "" : strVchType = "" : strItemID = "" : strPricelist = ""
        strOrderstatus = "" : strDepartment = ""

        ' Caption fields are reset the same way, so a report header never lists a filter that no
        ' longer applies.
        strAgentstring = String.Empty : strSalesStaffstring = String.Empty : strUserstring = String.Empty
        strcategorystring = String.Empty : strmanufacturerstring = String.Empty : strProductGroupstring = String.Empty
        strTaxModestring = String.Empty : strTaxTypestring = String.Empty : strStatestring = String.Empty
        strcostCentrestring = String.Empty : strVchTypestring = String.Empty : strBillTypestring = String.Empty
        strSystemNamestring = String.Empty : strProductTypestring = String.Empty : strMOPstring = String.Empty
        strGSTTypestring = String.Empty : strAccountsstring = String.Empty : strAreastring = String.Empty : strPriceliststring = ""
        strOrderstatusNameString = "" : strItemNamestring = "" : strPartyNamestring = "" : strDepartmentString = ""
        Try
            If LstBillType.Enabled = True Then
                ' For text-valued filters, single quotes are doubled and each comma becomes "','".
                ' For example, the text A,B becomes A','B, and wrapping it in in('...') gives
                ' in('A','B').
                Dim Billty As String = LstBillType.GetCheckedItemString.Replace("'", "''").Replace(",", "','")
                If Billty.Trim <> "" Then
                    strBillType = "and BillType in('" & Billty & "')"
                    ' The caption shows the same quoted text, so two bill types appear as A','B.
                    strBillTypestring = "  BillType: " & Billty
                Else
                    strBillType = ""
                End If
            End If
            If lstOrderStatus.Enabled = True Then
                ' For ID-valued filters, the checked item data goes unquoted inside in(...), so it
                ' is expected to be a numeric list. An empty string means no clause at all, not a
                ' filter that matches nothing.
                Dim OrderStatusid As String = lstOrderStatus.GetCheckedItemdata
                If OrderStatusid.Trim <> "" Then
                    ' isnull maps rows with a NULL blnConverted to 0, so they match whenever 0 is
                    ' among the checked values.
                    strOrderstatus = " and isnull(blnConverted,0) in (" & OrderStatusid & ")"
                    strOrderstatusNameString = "  Order Status : " & lstOrderStatus.GetCheckedItemString.Replace(",", "','")
                Else
                    strOrderstatus = ""
                End If
            End If
            If lstDepartment.Enabled = True Then
                Dim DepartmentId As String = lstDepartment.GetCheckedItemdata
                If DepartmentId <> "" Then
                    ' isnull works the same way here: with checked IDs 0,3, rows whose
                    ' DepartmentID is NULL, 0 or 3 all pass. Unlike most branches, the else branch
                    ' also clears the caption.
                    strDepartment = " and isnull(DepartmentID,0) in (" & DepartmentId & ") "
                    strDepartmentString = " Department: " & lstDepartment.GetCheckedItemString
                Else
                    strDepartment = ""
                    strDepartmentString = ""
                End If
            End If

            If lstComputer.Enabled = True Then
                ' Computer names get the same quote-doubling and comma-to-"','" treatment as bill
                ' types.
                Dim ComputerName As String = lstComputer.GetCheckedItemString.Replace("'", "''").Replace(",", "','")
                If ComputerName.Trim <> "" Then
                    strSystemName = "and SystemName in('" & ComputerName & "')"
                    strSystemNamestring = " SystemName: " & ComputerName
                Else
                    strSystemName = ""
                End If
            End If

            If LstMOP.Enabled = True Then
                Dim MOP As String = LstMOP.GetCheckedItemString.Replace("'", "''").Replace(",", "','")
                If MOP.Trim <> "" Then
                    strMOP = "and MOP in('" & MOP & "')"
                    strMOPstring = " MOP: " & MOP
                Else
                    strMOP = ""
                End If
            End If

            ' From here on, the ID filters share one pattern: numeric IDs go into the SQL
            ' fragment, and the checked display names go into the caption.
            If lstAgent.Enabled = True Then
                Dim agentids As String = lstAgent.GetCheckedItemdata
                If agentids <> "" Then
                    strAgent = "and AgentID in(" & agentids & ")"
                    strAgentstring = " Agent: " & lstAgent.GetCheckedItemString
                Else
                    strAgent = ""
                End If
            End If

            If LstSalesStaff.Enabled = True Then
                Dim salesStaffs As String = LstSalesStaff.GetCheckedItemdata
                If salesStaffs <> "" Then
                    strSalesStaff = "and SalesManID in(" & salesStaffs & ")"
                    strSalesStaffstring = " SalesStaff: " & LstSalesStaff.GetCheckedItemString
                Else
                    strSalesStaff = ""
                End If
            End If

            If LstUser.Enabled = True Then
                Dim Users As String = LstUser.GetCheckedItemdata
                If Users <> "" Then
                    strUser = "and UserID in(" & Users & ")"
                    strUserstring = " User: " & LstUser.GetCheckedItemString
                Else
                    strUser = ""
                End If
            End If

            If LstCategory.Enabled = True Then
                Dim categorystr As String = LstCategory.GetCheckedItemdata
                If categorystr <> "" Then
                    strcategory = "and CategoryID in(" & categorystr & ")"
                    strcategorystring = " Category" & LstCategory.GetCheckedItemString
                Else
                    strcategory = ""
                End If
            End If
            If LstManufacturer.Enabled = True Then
                Dim kk1 As String = LstManufacturer.GetCheckedItemdata
                If kk1 <> "" Then
                    strmanufacturer = "and mnfID in(" & kk1 & ")"
                    strmanufacturerstring = " Manufacturer: " & LstManufacturer.GetCheckedItemString
                Else
                    strmanufacturer = ""
                End If

            End If

            ' Product groups filter on PGID through the checked item data.
            If LstProductgroup.Enabled = True Then
                Dim productgrp As String = LstProductgroup.GetCheckedItemdata
                If productgrp <> "" Then
                    strProductGroup = "and PGID in(" & productgrp & ")"
                    strProductGroupstring = " Product Group: " & LstProductgroup.GetCheckedItemString
                Else
                    strProductGroup = ""
                End If
            End If
            If LstProductgroup.Enabled = True Then
                ' The product type filter is gated on LstProductgroup.Enabled but reads its values
                ' from LstProductType.
                Dim Ptype As String = LstProductType.GetCheckedItemString.Replace("'", "''").Replace(",", "','")
                If Ptype <> "" Then
                    strProductType = "and ProductType in('" & Ptype & "')"
                    strProductTypestring = " Product Type: " & Ptype
                Else
                    ' Unlike the other filters, an empty product type selection still narrows the
                    ' rows. It falls back to stock items, matched under three spellings of the
                    ' name.
                    strProductType = " and ProductType in('StockItem','STOCK ITEM','STOCKITEM') "
                    strProductTypestring = " Stock Items"
                End If

            End If
            If LstGstType.Enabled = True Then
                ' GST types are text values, so they are quoted like bill types.
                Dim Ptype As String = LstGstType.GetCheckedItemString.Replace("'", "''").Replace(",", "','")
                If Ptype <> "" Then
                    strGSTType = "and Gsttype in('" & Ptype & "')"
                    strGSTTypestring = " Gsttype : " & Ptype
                Else
                    strGSTType = ""
                End If
            End If


            If LstAccountGroup.Enabled = True Then
                Dim Accounts As String = LstAccountGroup.GetCheckedItemdata
                If Accounts <> "" Then
                    ' Choosing account groups clears any ledger clause built so far. The party box
                    ' below may set it again.
                    strLedgerID = ""
                    ' Only the report named here gets the bare AccountGroupID column. Every other
                    ' report gets the column qualified with dbo.tblLedger, which assumes its query
                    ' includes that table.
                    If trvReports.SelectedNode.Text = "AccountGroup Wise Ledger Balance" Then
                        strAccounts = " and (AccountGroupID in(" & Accounts & "))"
                    Else
                        strAccounts = " and (dbo.tblLedger.AccountGroupID in(" & Accounts & "))"
                    End If

                    strAccountsstring = " AccountGroup : " & LstAccountGroup.GetCheckedItemString
                Else
                    strAccounts = ""
                End If
            End If
            If LstArea.Enabled = True Then
                Dim Area As String = LstArea.GetCheckedItemdata
                If Area <> "" Then
                    ' Area uses the same report-name test: a bare areaid for that one report, and
                    ' tblledger.areaid otherwise.
                    If trvReports.SelectedNode.Text = "AccountGroup Wise Ledger Balance" Then
                        strArea = "and areaid in(" & Area & ")"
                    Else
                        strArea = "and tblledger.areaid in(" & Area & ")"
                    End If

                    ' This caption shows the checked area IDs, not their names, for example "Area
                    ' : 2,5".
                    strAreastring = " Area : " & Area
                Else
                    strArea = ""
                End If
            End If

            ' The names cross over here: LstTaxMode fills strTaxType with a TaxModeID clause,
            ' while lstTaxClass below fills strTaxMode with a TaxClassID clause.
            If LstTaxMode.Enabled = True Then
                Dim TaxtTypeID As String = LstTaxMode.GetCheckedItemdata
                If TaxtTypeID <> "" Then
                    strTaxType = "and TaxModeID in(" & TaxtTypeID & ")"
                    strTaxTypestring = " TaxMode: " & LstTaxMode.GetCheckedItemString
                Else
                    strTaxType = ""
                End If
            End If
            If lstTaxClass.Enabled = True Then
                Dim TaxclassIDs As String = lstTaxClass.GetCheckedItemdata
                If TaxclassIDs <> "" Then
                    strTaxMode = "and TaxClassID in(" & TaxclassIDs & ")"
                    strTaxModestring = " TaxClass: " & lstTaxClass.GetCheckedItemString
                Else
                    strTaxMode = ""
                End If
            End If
            If LstState.Enabled = True Then
                Dim State As String = LstState.GetCheckedItemdata
                If State <> "" Then
                    strState = "and StateID in(" & State & ")"
                    strStatestring = " State: " & LstState.GetCheckedItemString
                Else
                    strState = ""
                End If
            End If
            If lstPriceList.Enabled = True Then
                Dim PricelistIDs As String = lstPriceList.GetCheckedItemdata
                If PricelistIDs <> "" Then
                    strPricelist = "and PricelistID in(" & PricelistIDs & ")"
                    strPriceliststring = " PriceList : " & lstPriceList.GetCheckedItemString
                Else
                    strPricelist = ""
                End If
            End If

            ' With no cost centre ticked, GLCOSTCENTERIDS is the fallback. If it holds 1,4, the
            ' clause becomes "and CCID in(1,4)". Only when it is empty does the cost centre filter
            ' disappear.
            If LstCostCentre.Enabled = True Then
                Dim CostCentreID As String = LstCostCentre.GetCheckedItemdata
                If CostCentreID <> "" Then
                    strcostCentre = "and CCID in(" & CostCentreID & ")"
                    strcostCentrestring = " CostCentre: " & LstCostCentre.GetCheckedItemString
                Else
                    If GLCOSTCENTERIDS = "" Then
                        strcostCentre = ""
                    Else
                        strcostCentre = "and CCID in(" & GLCOSTCENTERIDS & ")"
                    End If
                End If
            End If
            If LstVchType.Enabled = True Then
                Dim VchTypes As String = LstVchType.GetCheckedItemdata
                If VchTypes <> "" Then
                    strVchType = "and VchTypeID in(" & VchTypes & ")"
                    strVchTypestring = " VoucherType: " & LstVchType.GetCheckedItemString
                Else
                    strVchType = ""
                End If
            End If
            If txtItem.Enabled = True Then
                ' The item ID comes from the Tag, not the text. A Tag that Val reads as 0, such as
                ' an empty or non-numeric Tag, produces no item clause even when a name is shown.
                If Val(txtItem.Tag) <> 0 And txtItem.Text <> "" Then
                    strItemID = "and ItemID=" & Val(txtItem.Tag)
                    strItemNamestring = "Item Name : " & txtItem.Text
                Else
                    strItemID = ""
                End If
            End If

            If txtParty.Enabled = True Then
                ' The party test uses Or, so typed text with a Tag of 0 still builds a clause. In
                ' that case Val gives 0, which yields "and LedgerID=0".
                If Val(txtParty.Tag) <> 0 Or txtParty.Text <> "" Then
                    If strReportKey = "Ledger" And strReportKey = "Ledger Details" Then
                        strLedgerID = "and DRLID =" & Val(txtParty.Tag)
                        strPartyNamestring = "Ledger : " & txtParty.Text
                    Else
                        ' The Customer Point report filters on the Lid column; every other report
                        ' goes to the else branch and uses LedgerID.
                        If strReportname = "Customer Point" Then
                            strLedgerID = "and Lid=" & Val(txtParty.Tag)
                            strPartyNamestring = "Customer : " & txtParty.Text
                        Else
                            strLedgerID = "and LedgerID=" & Val(txtParty.Tag)
                            strPartyNamestring = "Party : " & txtParty.Text
                        End If
                    End If
                Else
                    strLedgerID = ""
                End If
            End If

            ' Ledger reports discard whatever the party box produced and take the ledger from
            ' cmbLedger's ItemData. If nothing is selected (index -1), no ledger clause is added.
            If strReportKey = "Ledger" Or strReportKey = "Ledger Details" Then
                strLedgerID = ""
                If cmbLedger.SelectedIndex >= 0 Then
                    strLedgerID = "and DrLID =" & cmbLedger.ItemData(cmbLedger.SelectedIndex)
                    strPartyNamestring = "Ledger : " & cmbLedger.Text
                End If
                lblLedger.Tag = 0

                ' For ledger reports the account group clause is rebuilt with the bare column,
                ' replacing the one built earlier. A group selection also clears the combo's
                ' ledger clause, so the group filter wins. This caption lists IDs, not names.
                If LstAccountGroup.Enabled = True Then
                    Dim Accounts As String = LstAccountGroup.GetCheckedItemdata
                    If Accounts <> "" Then
                        strLedgerID = ""
                        strAccounts = " and (AccountGroupID in(" & Accounts & "))"
                        strAccountsstring = " AccountGroup : " & Accounts
                    Else
                        strAccounts = ""
                    End If
                End If
            ElseIf strReportKey = "Receipt Payment Day" Then
                ' The test is >= 1, so both no selection and the first combo entry (index 0)
                ' produce no ledger clause. The caption is set in either case.
                If cmbLedger.SelectedIndex >= 1 Then
                    ' The outer parentheses keep the Or inside this clause. Without them, AND
                    ' binds tighter than OR, and the Or would split the whole appended filter.
                    strLedgerID = "and (AccLedgerId =" & cmbLedger.ItemData(cmbLedger.SelectedIndex) & "  Or  LedgerId = " & cmbLedger.ItemData(cmbLedger.SelectedIndex) & ") "
                    strPartyNamestring = "Ledger Name : " & cmbLedger.Text
                Else
                    strLedgerID = ""
                    strPartyNamestring = "Ledger Name : " & cmbLedger.Text
                End If
            ElseIf strReportKey = "Stock Consolidated Report" Then
                ' No else branch here, so when nothing is selected, strLedgerID keeps whatever the
                ' party box set above.
                If cmbLedger.SelectedIndex >= 0 Then
                    strLedgerID = "and  SupplierID=" & cmbLedger.ItemData(cmbLedger.SelectedIndex)
                    strPartyNamestring = "Last Purchased Supplier (purchase Updated wise) : " & cmbLedger.Text
                End If
            End If
            ' Each piece is either empty or starts with "and", so StrFilter is either empty or a
            ' run of and-conditions. It has to be appended after an existing WHERE condition. The
            ' order only affects the text, not which rows match.
            StrFilter = ""
            StrFilter = strBillType & strMOP & strAgent & strSalesStaff & strUser & strcategory & strDepartment &
                         strmanufacturer & strProductGroup & strProductType & strTaxType & strTaxMode &
                            strState & strcostCentre & strVchType & strItemID & strLedgerID & strGSTType & strAccounts & strArea & strSystemName & strPricelist & strOrderstatus
        Catch ex As Exception
            ' StrFilter is assigned only at the end of the Try, so an exception leaves it holding
            ' the previous run's value while some fragment fields are already reset.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


    ''' <summary>
    ''' Each "select all" box sets every item of its checklist to the box's own state, so unticking
    ''' it clears even items the user ticked by hand. No filter text changes until
    ''' initializeQueryConditions runs.
    ''' </summary>
    Private Sub ChkMOP_CheckedChanged(sender As Object, e As EventArgs) Handles ChkMOP.CheckedChanged
        Try
            ' With an empty list, Count - 1 is -1 and the loop body never runs.
            If ChkMOP.Checked Then
                For i As Integer = 0 To LstMOP.Items.Count - 1
                    LstMOP.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstMOP.Items.Count - 1
                    LstMOP.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same tick-or-clear loop for bill types, whose checked names later become the quoted BillType
    ''' clause.
    ''' </summary>
    Private Sub chkBillType_CheckedChanged(sender As Object, e As EventArgs) Handles chkBillType.CheckedChanged
        Try
            If chkBillType.Checked Then
                For i As Integer = 0 To LstBillType.Items.Count - 1
                    LstBillType.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstBillType.Items.Count - 1
                    LstBillType.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same loop for agents, whose checked item data feeds the AgentID clause.
    ''' </summary>
    Private Sub ChkAgent_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAgent.CheckedChanged
        Try
            If ChkAgent.Checked Then
                For i As Integer = 0 To lstAgent.Items.Count - 1
                    lstAgent.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To lstAgent.Items.Count - 1
                    lstAgent.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Same loop for sales staff, which feeds SalesManID.
    ''' </summary>
    Private Sub ChkSalesStaff_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSalesStaff.CheckedChanged
        Try
            If ChkSalesStaff.Checked Then
                For i As Integer = 0 To LstSalesStaff.Items.Count - 1
                    LstSalesStaff.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstSalesStaff.Items.Count - 1
                    LstSalesStaff.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same loop for users, which feeds UserID.
    ''' </summary>
    Private Sub ChkUser_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUser.CheckedChanged
        Try
            If ChkUser.Checked Then
                For i As Integer = 0 To LstUser.Items.Count - 1
                    LstUser.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstUser.Items.Count - 1
                    LstUser.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same loop for categories, which feeds CategoryID.
    ''' </summary>
    Private Sub ChkCategory_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCategory.CheckedChanged
        Try
            If ChkCategory.Checked Then
                For i As Integer = 0 To LstCategory.Items.Count - 1
                    LstCategory.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstCategory.Items.Count - 1
                    LstCategory.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same loop for manufacturers, which feeds mnfID.
    ''' </summary>
    Private Sub Chkmanufacturer_CheckedChanged(sender As Object, e As EventArgs) Handles Chkmanufacturer.CheckedChanged
        Try
            If Chkmanufacturer.Checked Then
                For i As Integer = 0 To LstManufacturer.Items.Count - 1
                    LstManufacturer.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstManufacturer.Items.Count - 1
                    LstManufacturer.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same loop for product groups, which feeds PGID.
    ''' </summary>
    Private Sub ChkProductGroup_CheckedChanged(sender As Object, e As EventArgs) Handles ChkProductGroup.CheckedChanged
        Try
            If ChkProductGroup.Checked Then
                For i As Integer = 0 To LstProductgroup.Items.Count - 1
                    LstProductgroup.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstProductgroup.Items.Count - 1
                    LstProductgroup.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing every product type does not remove the product type filter:
    ''' initializeQueryConditions then falls back to the stock item default.
    ''' </summary>
    Private Sub ChkProductType_CheckedChanged(sender As Object, e As EventArgs) Handles ChkProductType.CheckedChanged
        Try
            If ChkProductType.Checked Then
                For i As Integer = 0 To LstProductType.Items.Count - 1
                    LstProductType.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstProductType.Items.Count - 1
                    LstProductType.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' This box drives lstTaxClass, whose IDs end up in strTaxMode as TaxClassID.
    ''' </summary>
    Private Sub ChkTaxclass_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaxClass.CheckedChanged
        Try
            If ChkTaxClass.Checked Then
                For i As Integer = 0 To lstTaxClass.Items.Count - 1
                    lstTaxClass.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To lstTaxClass.Items.Count - 1
                    lstTaxClass.SetItemChecked(i, False)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Same effect as the inline loops above, delegated to SetCheckedUncheckedListBox. Its IDs end
    ''' up in strTaxType as TaxModeID.
    ''' </summary>
    Private Sub ChkTaxmode_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTaxmode.CheckedChanged
        Try
            SetCheckedUncheckedListBox(LstTaxMode, ChkTaxmode.Checked)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Sets every item of the given checklist to BlnChecked. Any exception is caught and ignored
    ''' here, so the caller's message box never shows for a failure inside this loop.
    ''' </summary>
    Private Sub SetCheckedUncheckedListBox(ByVal chkdlistBox As CheckedListBoxDCS, ByVal BlnChecked As Boolean)
        Try
            For Index As Integer = 0 To chkdlistBox.Items.Count - 1
                chkdlistBox.SetItemChecked(Index, BlnChecked)
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
