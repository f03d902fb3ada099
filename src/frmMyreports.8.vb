' Builds the filter panel of the reports form: SetFilterVisibility takes one flag per filter from
' the caller, turns flags off where the global DCSApp settings or the tax mode rule them out, and
' forces some flags by report caption. It then shows or hides each filter's panel, list, search
' box and check box to match. Next it runs BackgroundWorker1_DoWork directly if the worker is
' idle, and hands the final flags to ReloadControl. ReloadControl fills each visible list once and
' marks it with the Tag "Loaded", so later calls reuse what is already there. Both methods read
' lblcaption.Text, and ReloadControl also reads strReportKey.
Imports DCSCustomControls
Imports Google.Apis.Drive.v3
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Reporting.WinForms.ReportViewer
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports System.IO.Compression


Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form
#Region "Process"
    ''' <summary>
    ''' Callers pass True only for the filters their report needs; any flag left out stays False,
    ''' and that filter is hidden. The flags are changed in place before use, so the order of the
    ''' checks below decides the final state.
    ''' </summary>
    Private Sub SetFilterVisibility(Optional blnmop As Boolean = False, Optional blnbilltype As Boolean = False, Optional blnagent As Boolean = False, Optional blnsalesstaff As Boolean = False, Optional blnUser As Boolean = False, Optional blncategory As Boolean = False, Optional blnmanufacture As Boolean = False, Optional blnproductgroup As Boolean = False, Optional blnproducttype As Boolean = False, Optional blnTaxClass As Boolean = False, Optional blnTaxMode As Boolean = False, Optional blnstate As Boolean = False, Optional blnCostCentre As Boolean = False,
    Optional blnvchType As Boolean = False, Optional blnitem As Boolean = False, Optional blnparty As Boolean = False, Optional blnGSTType As Boolean = False, Optional blnAccount As Boolean = False, Optional blnArea As Boolean = False, Optional blnLedger As Boolean = False, Optional blnSystemName As Boolean = False, Optional BlnPricelist As Boolean = False, Optional blnOrderstatus As Boolean = False, Optional blndepartment As Boolean = False)
        ' Tax setting 0 turns off bill type, tax class, tax mode, GST type and state. Setting 1
        ' turns off bill type, tax class and GST type, but leaves tax mode and state as the caller
        ' asked. Setting 2, or any other value, leaves every flag unchanged.
        Select Case DCSApp.IntTaxmodeNONEVATGST
            Case 0
                blnbilltype = False ' For NONE/VAT
                blnTaxClass = False ' For NONE/VAT
                blnTaxMode = False ' For NONE/VAT
                blnGSTType = False ' For NONE/VAT
                blnstate = False ' For NONE
            Case 1
                blnbilltype = False ' For VAT
                blnTaxClass = False ' For VAT
                blnGSTType = False ' For VAT
            Case 2

        End Select
        ' These global switches can only turn a filter off, never on. A caller asking for agents
        ' while DCSApp.blnAgent is False still gets the agent filter hidden.
        If DCSApp.blnAgent = False Then
            blnagent = False
        End If
        If DCSApp.BlnCostCentre = False Then
            blnCostCentre = False
        End If
        If DCSApp.Blnarea = False Then
            blnArea = False
        End If
        If DCSApp.BlnPriceList = False Then
            BlnPricelist = False
        End If
        ' The caption is upper-cased, so any casing of the label matches. This block runs after
        ' the tax rules, so it has the last word. For example, "Physical Stock Reports" with tax
        ' setting 0 first clears blnTaxMode and then sets it back to True, so the tax mode filter
        ' is shown anyway.
        Dim caption As String = lblcaption.Text.ToUpper
        Select Case caption
            Case "PHYSICAL STOCK REPORTS"
                blnagent = False
                blnbilltype = False
                blnGSTType = False
                blnmop = False
                blnTaxClass = False
                blnTaxMode = True
                blnstate = False
                BlnPricelist = False


        End Select
        Try
            ' Item and party text are cleared on each call, so a typed value never carries over
            ' into a report that may hide those boxes.
            txtItem.Text = ""
            txtParty.Text = ""
            ' Each filter follows the same pattern: its layout panel, list (and search box where
            ' one exists), Enabled state and check box all follow a single flag. A hidden list is
            ' also disabled.
            tlpMOP.Visible = blnmop
            LstMOP.Visible = blnmop
            LstMOP.Enabled = blnmop
            ChkMOP.Visible = blnmop

            tlpBillType.Visible = blnbilltype
            LstBillType.Visible = blnbilltype
            LstBillType.Enabled = blnbilltype
            chkBillType.Visible = blnbilltype

            tlpAgent.Visible = blnagent
            lstAgent.Visible = blnagent
            lstAgent.Enabled = blnagent
            ChkAgent.Visible = blnagent

            tlpSalesStaff.Visible = blnsalesstaff
            LstSalesStaff.Visible = blnsalesstaff
            LstSalesStaff.Enabled = blnsalesstaff
            ChkSalesStaff.Visible = blnsalesstaff

            tlpUser.Visible = blnUser
            LstUser.Visible = blnUser
            LstUser.Enabled = blnUser
            ChkUser.Visible = blnUser

            tlpAgent.Visible = blnagent
            lstAgent.Visible = blnagent
            lstAgent.Enabled = blnagent
            ChkAgent.Visible = blnagent

            tlpCategory.Visible = blncategory
            txtCategorySearch.Visible = blncategory
            LstCategory.Visible = blncategory
            LstCategory.Enabled = blncategory
            ChkCategory.Visible = blncategory


            tlpManufacturer.Visible = blnmanufacture
            txtManufacturerSearch.Visible = blnmanufacture
            LstManufacturer.Visible = blnmanufacture
            LstManufacturer.Enabled = blnmanufacture
            Chkmanufacturer.Visible = blnmanufacture

            tlpProductGroup.Visible = blnproductgroup
            txtProductGroupSearch.Visible = blnproductgroup
            LstProductgroup.Visible = blnproductgroup
            LstProductgroup.Enabled = blnproductgroup
            ChkProductGroup.Visible = blnproductgroup

            tlpProductType.Visible = blnproducttype
            txtProductTypeSearch.Visible = blnproducttype
            LstProductType.Visible = blnproducttype
            LstProductType.Enabled = blnproducttype
            ChkProductType.Visible = blnproducttype

            tlpTaxMode.Visible = blnTaxMode
            LstTaxMode.Visible = blnTaxMode
            LstTaxMode.Enabled = blnTaxMode
            ChkTaxmode.Visible = blnTaxMode

            tlpTaxClass.Visible = blnTaxClass
            txtTaxClassSearch.Visible = blnTaxClass
            lstTaxClass.Visible = blnTaxClass
            lstTaxClass.Enabled = blnTaxClass
            ChkTaxClass.Visible = blnTaxClass

            tlpComputer.Visible = blnSystemName
            txtComputerSearch.Visible = blnSystemName
            lstComputer.Visible = blnSystemName
            lstComputer.Enabled = blnSystemName
            chkComputer.Visible = blnSystemName


            tlpState.Visible = blnstate
            txtStateSearch.Visible = blnstate
            LstState.Visible = blnstate
            LstState.Enabled = blnstate
            ChkState.Visible = blnstate

            tlpGstType.Visible = blnGSTType
            LstGstType.Visible = blnGSTType
            LstGstType.Enabled = blnGSTType
            ChkGstType.Visible = blnGSTType

            txtCostCentreSearch.Visible = blnCostCentre
            LstCostCentre.Visible = blnCostCentre
            LstCostCentre.Enabled = blnCostCentre
            ChkCostCentre.Visible = blnCostCentre

            LstVchType.Visible = blnvchType
            LstVchType.Enabled = blnvchType
            ChkVoucherType.Visible = blnvchType
            ' Columns 1 and 2 of tlpmain hold the cost centre and voucher type lists. When neither
            ' is visible, both columns collapse to width 0. Otherwise they get widths 126 and 82
            ' again, so a later call can bring them back.
            If LstCostCentre.Visible = False And LstVchType.Visible = False Then
                tlpmain.ColumnStyles(1).Width = 0
                tlpmain.ColumnStyles(2).Width = 0
            Else
                tlpmain.ColumnStyles(1).Width = 126
                tlpmain.ColumnStyles(2).Width = 82
            End If
            tlpAccountGroup.Visible = blnAccount
            LstAccountGroup.Visible = blnAccount
            LstAccountGroup.Enabled = blnAccount
            chkAccountGroup.Visible = blnAccount

            tlpArea.Visible = blnArea
            ChkArea.Visible = blnArea
            LstArea.Enabled = blnArea
            LstArea.Visible = blnArea

            tlpLedger.Visible = blnLedger
            lblLedger.Visible = blnLedger
            cmbLedger.Visible = blnLedger
            cmbLedger.Enabled = blnLedger
            ' The ledger label's Tag records 1 or 0 for whether the ledger filter is active, as a
            ' value other code can read without checking visibility.
            If blnLedger Then lblLedger.Tag = 1 Else lblLedger.Tag = 0


            tlpItem.Visible = blnitem
            lblItem.Visible = blnitem
            txtItem.Visible = blnitem
            txtItem.Enabled = blnitem

            tlpParty.Visible = blnparty
            lblParty.Visible = blnparty
            txtParty.Visible = blnparty
            txtParty.Enabled = blnparty


            tlpPriceList.Visible = BlnPricelist
            lstPriceList.Visible = BlnPricelist
            lstPriceList.Enabled = BlnPricelist
            chkPricelist.Visible = BlnPricelist


            tlpOrderStatus.Visible = blnOrderstatus
            lstOrderStatus.Visible = blnOrderstatus
            lstOrderStatus.Enabled = blnOrderstatus
            chkOrderstatus.Visible = blnOrderstatus

            tlpDepartment.Visible = blndepartment
            txtDepartmentSearch.Visible = blndepartment
            lstDepartment.Visible = blndepartment
            lstDepartment.Enabled = blndepartment
            chkDepartment.Visible = blndepartment

            ' The DoWork handler is called directly on the UI thread with Nothing for sender and
            ' arguments, so it runs to the end before the filters are enabled. It is skipped only
            ' while the worker itself is busy.
            If BackgroundWorker1.IsBusy <> True Then
                BackgroundWorker1_DoWork(Nothing, Nothing)
            End If
            flpFilters.Enabled = True
            ' ReloadControl receives the flags after all the rules above have been applied, so
            ' data is fetched only for filters that are actually shown.
            ReloadControl(blnmop, blnbilltype, blnagent, blnsalesstaff, blnUser, blncategory, blnmanufacture, blnproductgroup,
                          blnproducttype, blnTaxClass, blnTaxMode, blnstate, blnCostCentre, blnvchType, blnitem, blnparty, blnGSTType, blnAccount, blnArea, blnLedger,
                          blnSystemName, BlnPricelist, blnOrderstatus, blndepartment)
        Catch ex As Exception
            ' Any exception stops the remaining steps and is shown as a warning. Controls already
            ' set keep their new visibility.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Each list is filled at most once per form. The Tag "Loaded" is the marker, and a control
    ''' whose Tag is still empty counts as not loaded. A filter whose flag is False is not touched,
    ''' so it can be loaded later when a report first asks for it. Each query returns an id column
    ''' followed by the text shown.
    ''' </summary>
    Private Function ReloadControl(Optional blnmop As Boolean = False, Optional blnbilltype As Boolean = False, Optional blnagent As Boolean = False, Optional blnsalesstaff As Boolean = False, Optional blnUser As Boolean = False, Optional blncategory As Boolean = False, Optional blnmanufacture As Boolean = False, Optional blnproductgroup As Boolean = False, Optional blnproducttype As Boolean = False, Optional blnTaxClass As Boolean = False, Optional blnTaxMode As Boolean = False, Optional blnstate As Boolean = False, Optional blnCostCentre As Boolean = False, Optional blnvchType As Boolean = False, Optional blnitem As Boolean = False, Optional blnparty As Boolean = False, Optional blnGSTType As Boolean = False, Optional blnAccount As Boolean = False, Optional blnArea As Boolean = False, Optional blnLedger As Boolean = False, Optional blnSystemName As Boolean = False, Optional BlnPricelist As Boolean = False, Optional blnorderStatus As Boolean = False, Optional blnDepartment As Boolean = False)
        Try
            ' Fixed payment modes use ids 0 to 3. Clearing first avoids duplicate entries if the
            ' list already held items.
            If LstMOP.Tag <> "Loaded" And blnmop = True Then
                LstMOP.Items.Clear()
                LstMOP.AddItem("Cash", 0, "")
                LstMOP.AddItem("Card", 1, "")
                LstMOP.AddItem("Credit", 2, "")
                LstMOP.AddItem("Mixed", 3, "")
                LstMOP.Tag = "Loaded"
            End If

            ' Bill types use ids 1 to 5. These are fixed in code, not read from a table.
            If LstBillType.Tag <> "Loaded" And blnbilltype = True Then
                LstBillType.Items.Clear()
                LstBillType.AddItem("Regular Sales", 1, "")
                LstBillType.AddItem("E-Commerce", 2, "")
                LstBillType.AddItem("Export", 3, "")
                LstBillType.AddItem("Deemed Export", 4, "")
                LstBillType.AddItem("special economic zone", 5, "")

                LstBillType.Tag = "Loaded"
            End If
            ' With the agent feature off, the list is cleared and given one entry, "Regular Sales"
            ' with id 1, on every call, whatever blnagent is. With the feature on, agents load
            ' once from tblAgent.
            If DCSApp.blnAgent = True Then
                If lstAgent.Tag <> "Loaded" And blnagent = True Then
                    loadcontrol(lstAgent, "Select AgentID,AgentName from tblAgent order by AgentName", False, False, True, False)
                    lstAgent.Tag = "Loaded"

                End If
            Else
                lstAgent.Items.Clear()
                lstAgent.AddItem("Regular Sales", 1, "")
                lstAgent.Tag = "Loaded"
            End If
            If LstSalesStaff.Tag <> "Loaded" And blnsalesstaff = True Then
                ' Only employees flagged as sales staff are listed.
                loadcontrol(LstSalesStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 order by Name", False, False, False, False)
                LstSalesStaff.Tag = "Loaded"

            End If

            If LstUser.Tag <> "Loaded" And blnUser = True Then
                ' Only users with Status 1 are listed.
                loadcontrol(LstUser, "select UserID,UserName from tblUserMaster where Status=1 oRDER BY UserName", False, False, False, False)
                LstUser.Tag = "Loaded"

            End If


            If LstCategory.Tag <> "Loaded" And blncategory = True Then
                loadcontrol(LstCategory, "Select CategoryID,Category from tblCategories order by Category", False, False, True, False)
                LstCategory.Tag = "Loaded"

            End If


            If LstManufacturer.Tag <> "Loaded" And blnmanufacture = True Then
                loadcontrol(LstManufacturer, "select mnfID,mnfName from tblManufacturer order by mnfName", False, False, False, False)
                LstManufacturer.Tag = "Loaded"

            End If


            If LstProductgroup.Tag <> "Loaded" And blnproductgroup = True Then
                loadcontrol(LstProductgroup, "select PGID,PGName from tblProductGroup order by PGNAME", False, False, False, False)

                LstProductgroup.Tag = "Loaded"

            End If

            If LstProductType.Tag <> "Loaded" And blnproducttype = True Then
                ' Product types are fixed: StockItem is 0 and Service is 1.
                LstProductType.Items.Clear()
                LstProductType.AddItem("StockItem", 0, "")
                LstProductType.AddItem("Service", 1, "")
                LstProductType.Tag = "Loaded"

            End If


            If lstTaxClass.Tag <> "Loaded" And blnTaxClass = True Then
                ' Active tax classes are sorted by id, not by name.
                loadcontrol(lstTaxClass, "select TaxClassID,TaxName from tblTaxClass where ActiveStatus=1 oRDER BY TaxClassID", False, False, True, False)
                lstTaxClass.Tag = "Loaded"

            End If

            If LstTaxMode.Tag <> "Loaded" And blnTaxMode = True Then
                loadcontrol(LstTaxMode, "select TaxModeID,TaxMode from tblTaxMode where activestatus=1 order by TaxMode", False, False, False, False)
                LstTaxMode.Tag = "Loaded"

            End If


            If LstGstType.Tag <> "Loaded" And blnGSTType = True Then
                ' The query returns the constant 1 as the id for every distinct non-empty GST
                ' type. All entries therefore share id 1, and only their text tells them apart.
                loadcontrol(LstGstType, "select distinct 1, Gsttype from tblsales where gsttype<>'' order by GstType", False, False, True, False)
                LstGstType.Tag = "Loaded"

            End If


            If LstState.Tag <> "Loaded" And blnstate = True Then
                ' States are limited to DCSApp.CountryID, which is joined into the SQL text, so
                ' the list reflects the country in effect at first load.
                loadcontrol(LstState, "select StateID,State from tblStates where CountryID=" & DCSApp.CountryID & " Order by State", False, False, False, False)
                LstState.Tag = "Loaded"

            End If

            If LstAccountGroup.Tag <> "Loaded" And blnAccount = True Then
                loadcontrol(LstAccountGroup, "select accountgroupid,accountgroup from tblaccountgroup where activestatus=1 order by accountgroup", False, False, False, False)
                LstAccountGroup.Tag = "Loaded"

            End If


            ' This works like the agent case: with areas turned off, the list is rebuilt on each
            ' call as a single "None" entry with id 0.
            If DCSApp.Blnarea = True Then
                If LstArea.Tag <> "Loaded" And blnArea = True Then
                    loadcontrol(LstArea, "select areaid,area from tblarea  order by area", False, False, False, False)
                    LstArea.Tag = "Loaded"
                End If
            Else
                LstArea.Items.Clear()
                LstArea.AddItem("None", 0, "")
                LstArea.Tag = "Loaded"
            End If

            ' This chooses a WHERE clause for the ledger query. Sales reports or the Customer key
            ' limit it to account group 10, purchase reports or the Supplier key to group 11, and
            ' both exclude LIDs 100 and 101. Any other report lists every ledger. Unlike
            ' SetFilterVisibility, these caption checks are case-sensitive.
            Dim accountsid As String
            If (lblcaption.Text = "Sales Reports") Or strReportKey = "Customer" Then
                accountsid = "where  AccountGroupID in(10)   and LID <> 101 and LID <> 100 "
            ElseIf (lblcaption.Text = "Purchase Reports") Or strReportKey = "Supplier" Then
                accountsid = "where  AccountGroupID in(11)   and LID <> 101 and LID <> 100  "
            Else
                accountsid = ""
            End If

            ' For sales, purchase, customer or supplier reports, the ledger combo reloads on every
            ' call, whatever its Tag or blnLedger. This keeps its contents in step with the group
            ' chosen above. Other reports load it once, and only when the ledger filter is
            ' requested.
            If (cmbLedger.Tag <> "Loaded" And blnLedger = True) Or ((lblcaption.Text = "Sales Reports") Or (lblcaption.Text = "Purchase Reports") Or strReportKey = "Customer" Or strReportKey = "Supplier") Then

                cmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
                cmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                ' The display text joins name and mobile number unless the mobile is empty, null
                ' or '0'. For example, Lname 'North Store' with MobileNo '12345' shows 'North
                ' Store-12345'. The UNION adds an '<ALL>' row with id -1 for choosing no
                ' particular ledger.
                loadcontrol(cmbLedger, "SELECT LID,case when isnull(mobileno,'') ='' or isnull(mobileno,'') ='0' then Lname else  CONCAT(Lname, '-', MobileNo)end AS LaliasName , Lname FROM tblledger " & accountsid & "   union Select -1 As Lid , '<ALL>' as LaliasName,
'<ALL>' as Lname from tblledger  order  by LName ", False, False, False, False)
                cmbLedger.AutoCompleteSource = AutoCompleteSource.ListItems
                cmbLedger.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                cmbLedger.Tag = "Loaded"
            End If

            If lstComputer.Tag <> "Loaded" And blnSystemName = True Then
                ' Every system name gets the constant id 0, and null system names become an empty
                ' string, so sales rows with no name show as one blank entry.
                loadcontrol(lstComputer, "Select  distinct 0  as SystemID,  systemname from (select distinct isnull(systemname,'') as systemname from tblsales  ) sd order by systemname ", False, False, True, False)
                lstComputer.Tag = "Loaded"

            End If

            ' The first price list is always added with id 1. Rows 1 to 5 of DCSApp.Pricelist are
            ' added with ids 2 to 6, but only when Val of their third column is above zero. For
            ' example, if Pricelist(2, 2) is "1", then Pricelist(2, 0) is added with id 3, while a
            ' row holding "0" or non-numeric text is skipped. The first entry is then selected.
            If DCSApp.BlnPriceList = True Then
                If lstPriceList.Tag <> "Loaded" And BlnPricelist = True Then
                    lstPriceList.AddItem(DCSApp.Pricelist(0, 0), 1, "")
                    If Val(DCSApp.Pricelist(1, 2)) > 0 Then lstPriceList.AddItem(DCSApp.Pricelist(1, 0), 2, "")
                    If Val(DCSApp.Pricelist(2, 2)) > 0 Then lstPriceList.AddItem(DCSApp.Pricelist(2, 0), 3, "")
                    If Val(DCSApp.Pricelist(3, 2)) > 0 Then lstPriceList.AddItem(DCSApp.Pricelist(3, 0), 4, "")
                    If Val(DCSApp.Pricelist(4, 2)) > 0 Then lstPriceList.AddItem(DCSApp.Pricelist(4, 0), 5, "")
                    If Val(DCSApp.Pricelist(5, 2)) > 0 Then lstPriceList.AddItem(DCSApp.Pricelist(5, 0), 6, "")
                    lstPriceList.SelectedIndex = 0
                    lstPriceList.Tag = "Loaded"
                End If
            Else 'if Pricelist not activated
                ' With price lists turned off, only the first price list is added, with id 1. This
                ' branch does not check or set the Tag.
                lstPriceList.AddItem(DCSApp.Pricelist(0, 0), 1, "")

            End If

            If lstOrderStatus.Tag <> "Loaded" And blnorderStatus = True Then
                lstOrderStatus.Items.Clear()
                ' Order status is fixed: Pending is 0 and Processed is 1.
                lstOrderStatus.AddItem("Pending", 0, "")
                lstOrderStatus.AddItem("Processed", 1, "")
                lstOrderStatus.Tag = "Loaded"

            End If

            If lstDepartment.Tag <> "Loaded" And blnDepartment = True Then
                lstDepartment.Items.Clear()
                ' The list is cleared before loading, so departments are not appended twice if
                ' items were already present.
                loadcontrol(lstDepartment, "select DepartmentID,Department from tblDepartment order by Department ", False, False, False, False)
                lstDepartment.Tag = "Loaded"
            End If

        Catch ex As Exception
            ' A failure stops the loads that follow. Lists already tagged "Loaded" keep their data
            ' and are not fetched again on later calls.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Function
#End Region
End Class
