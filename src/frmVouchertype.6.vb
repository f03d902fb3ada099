' Fills the voucher-type settings form's option lists and grids. LoadInitializeCom loads the fixed
' choices. FillDGVConfigANDcboDefaultCriteria changes which controls show and which payment modes
' and search criteria are offered, based on a parent voucher-type id, then passes that id to
' FillVirtuaSearchGridConfig. LoadGeneralSettings works out a voucher-type id and builds a grid
' with one row per setting and one checkbox column per user group, filled from
' tblvchtypeGenSettings. It then reloads the two print-scheme combos. All three methods work only
' on the form's controls, and each catches its own exceptions and shows them in a message box.
Imports BarcodeFree.PDF417
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Partial Public Class frmVouchertype
    Inherits Form

    ''' <summary>
    ''' Loads the fixed text choices into the form's combos and lists; the number passed with each
    ''' AddItem is stored as that entry's item data.
    ''' </summary>
    Private Sub LoadInitializeCom()
        Try
            ' Three numbering modes, with the first selected so the combo never starts empty.
            cboNumbering.Items.Clear()
            cboNumbering.Items.Add("Automatic Locked")
            cboNumbering.Items.Add("Automatic Editable")
            cboNumbering.Items.Add("Custom")
            cboNumbering.SelectedIndex = 0
            LstItemClass.Items.Clear()
            LstItemClass.AddItem("STOCK ITEM", 0, "")
            LstItemClass.AddItem("STOCK ITEM - II", 1, "")
            LstItemClass.AddItem("STOCK ITEM - III", 2, "")
            LstItemClass.AddItem("STOCK ITEM - IV", 3, "")
            LstItemClass.AddItem("NON-STOCK ITEM", 4, "")
            LstItemClass.AddItem("SERVICE -I", 5, "")
            LstItemClass.AddItem("SERVICE -II", 6, "")
            LstItemClass.AddItem("SERVICE -III", 7, "")
            LstItemClass.AddItem("SERVICE -IV", 8, "")
            LstItemClass.AddItem("RETURNABLE PACKING MATERIAL", 8, "")

            ' The item data runs 0 to 9 in the same order as the entries, so an entry's data
            ' equals its position.
            chkLstTochSettings.Items.Clear()
            chkLstTochSettings.AddItem("Enable CashDesk", 0, "")
            chkLstTochSettings.AddItem("Show Cash Drawer", 1, "")
            chkLstTochSettings.AddItem("Show Hold Bill", 2, "")
            chkLstTochSettings.AddItem("Show Delete Bill", 3, "")
            chkLstTochSettings.AddItem("Show Cancel Bill", 4, "")
            chkLstTochSettings.AddItem("Edit Sale Rate", 5, "")
            chkLstTochSettings.AddItem("Show Cash And Card", 6, "")
            chkLstTochSettings.AddItem("Show Advanced Part", 7, "")
            chkLstTochSettings.AddItem("Show Calculation Part", 8, "")
            chkLstTochSettings.AddItem("Hide Zero QtyItems", 9, "")

            ' Item data 0 to 21 follows the entry order, one value per calculation field.
            chkLstCalculation.Items.Clear()
            chkLstCalculation.AddItem(" QtyTotal", 0, "")
            chkLstCalculation.AddItem("GrossAmt", 1, "")
            chkLstCalculation.AddItem("GrossAfterRateDiscount", 2, "")
            chkLstCalculation.AddItem("RateDiscountTotal", 3, "")
            chkLstCalculation.AddItem("GrossAfterBillDiscount", 4, "")
            chkLstCalculation.AddItem("GrossAfterItemDiscount", 5, "")
            chkLstCalculation.AddItem("ItemDiscountTotal", 6, "")
            chkLstCalculation.AddItem("TaxableAmount", 7, "")
            chkLstCalculation.AddItem("NonTaxableAmount", 8, "")
            chkLstCalculation.AddItem("TaxAmount", 9, "")
            chkLstCalculation.AddItem("VatTotal", 10, "")
            chkLstCalculation.AddItem("INTERSTATE", 11, "")
            chkLstCalculation.AddItem("CGST", 12, "")
            chkLstCalculation.AddItem("SGST", 13, "")
            chkLstCalculation.AddItem("IGST", 14, "")
            chkLstCalculation.AddItem("CessAmount", 15, "")
            chkLstCalculation.AddItem("KFC", 16, "")
            chkLstCalculation.AddItem("QtyCompCessAmount", 17, "")
            chkLstCalculation.AddItem("NetAmount", 18, "")
            chkLstCalculation.AddItem("AgentCommission", 19, "")
            chkLstCalculation.AddItem("Coolie", 20, "")
            chkLstCalculation.AddItem("Savings", 21, "")

            ' Repeats the first nine item classes of LstItemClass with the same item data, and
            ' leaves out the returnable packing material entry.
            LstItemClass2.Items.Clear()
            LstItemClass2.AddItem("STOCK ITEM", 0, "")
            LstItemClass2.AddItem("STOCK ITEM - II", 1, "")
            LstItemClass2.AddItem("STOCK ITEM - III", 2, "")
            LstItemClass2.AddItem("STOCK ITEM - IV", 3, "")
            LstItemClass2.AddItem("NON-STOCK ITEM", 4, "")
            LstItemClass2.AddItem("SERVICE -I", 5, "")
            LstItemClass2.AddItem("SERVICE -II", 6, "")
            LstItemClass2.AddItem("SERVICE -III", 7, "")
            LstItemClass2.AddItem("SERVICE -IV", 8, "")

            ' Startup list of payment modes; FillDGVConfigANDcboDefaultCriteria clears and
            ' rebuilds this combo for each voucher type.
            CboMOP.Items.Clear()
            CboMOP.Items.Add("Cash")
            CboMOP.Items.Add("Credit")
            CboMOP.Items.Add("Card")
            CboMOP.Items.Add("Mixed")
            CboMOP.Items.Add("Counter")

            ' Fills the card-bank combo from ledgers flagged blnBank=1, sorted by alias name.
            loadcontrol(cboDefaultCardBank, "select lid,laliasname,lname from tblledger where blnBank=1 order by laliasname", False, False, True, False)

            ' Selects the first mode only when the combo has entries, so an empty combo is not
            ' given an index.
            If CboMOP.Items.Count > 0 Then CboMOP.SelectedIndex = 0
            cboRoundoff.Items.Clear()
            cboRoundoff.Items.Add("None")
            cboRoundoff.Items.Add("Normal")
            cboRoundoff.Items.Add("Upward")
            cboRoundoff.Items.Add("Downward")
            cboRoundoff.Items.Add("Manual")

            cboNegative.Items.Clear()
            cboNegative.Items.Add("Allow")
            cboNegative.Items.Add("Warn")
            cboNegative.Items.Add("Block")

            cboBillOnLoss.Items.Clear()
            cboBillOnLoss.Items.Add("Allow")
            cboBillOnLoss.Items.Add("Warn")
            cboBillOnLoss.Items.Add("Block")

            ' This overload takes a fourth argument, passed as -1 for every sort option; the first
            ' option, quantity ascending, is selected.
            cmbMMRPSortOrder.Items.Clear()
            cmbMMRPSortOrder.AddItem("Sort By Qty Asc", 0, "", -1)
            cmbMMRPSortOrder.AddItem("Sort By Qty Desc", 1, "", -1)
            cmbMMRPSortOrder.AddItem("Sort By MRP Asc", 2, "", -1)
            cmbMMRPSortOrder.AddItem("Sort By MRP Desc", 3, "", -1)
            cmbMMRPSortOrder.AddItem("Sort By Expiry Asc", 4, "", -1)
            cmbMMRPSortOrder.AddItem("Sort By Expiry Desc", 5, "", -1)
            cmbMMRPSortOrder.SelectedIndex = 0

            cmbItemDiscountFrom.Items.Clear()
            cmbItemDiscountFrom.Items.Add("None")
            cmbItemDiscountFrom.Items.Add("Product Group")
            cmbItemDiscountFrom.Items.Add("Manufacturer")
            cmbItemDiscountFrom.Items.Add("Category")

        Catch ex As Exception
            ' If any step throws, the controls after it are not filled, and only the message is
            ' shown.
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Sets cost-centre visibility, fills the linked voucher lists, and sets up the agent,
    ''' price-list, payment-mode and search-criteria controls for the given parent voucher-type id.
    ''' </summary>
    Private Sub FillDGVConfigANDcboDefaultCriteria(IntPVchTypeId As Integer)
        ' Cleared before the Try, so the criteria combo is empty even if a later step throws.
        cboDefaultCriteria.Items.Clear()
        Try
            ' The secondary cost-centre controls show only for ids 5 and 16, and then only when
            ' DCSApp.BlnCostCentre is set; the primary ones follow that flag for every id.
            If IntPVchTypeId = 16 Or IntPVchTypeId = 5 Then
                lstSecondaryCostCentre.Visible = DCSApp.BlnCostCentre
                lblSecondaryCostCentre.Visible = DCSApp.BlnCostCentre
            Else
                lstSecondaryCostCentre.Visible = False
                lblSecondaryCostCentre.Visible = False
            End If
            lstPrimaryCostCentre.Visible = DCSApp.BlnCostCentre
            lblPrimaryCostCentre.Visible = DCSApp.BlnCostCentre

            ' Each case loads linked voucher types from tblVchType by ParentID. For example, id 1
            ' takes delivery notes from parent 5, quotations from 18, orders from 14 and returns
            ' from 3.
            Select Case IntPVchTypeId
                Case 1
                    loadcontrol(LstDeliveryNote, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (5)   order  by VchType", False, False, True, False)
                    loadcontrol(LstQuotationVoucherType, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (18)   order  by VchType", False, False, True, False)
                    loadcontrol(LstOrderVoucherType, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (14)   order  by VchType", False, False, True, False)
                    loadcontrol(cboReturnVchtypeID, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (3)   order  by VchType", False, False, True, False)

                ' Id 2 uses the parents 6, 15 and 4 for delivery notes, orders and returns, and
                ' empties the quotation list without hiding it.
                Case 2

                    loadcontrol(LstDeliveryNote, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (6)   order  by VchType", False, False, True, False)
                    loadcontrol(LstOrderVoucherType, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (15)   order  by VchType", False, False, True, False)
                    loadcontrol(cboReturnVchtypeID, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (4)   order  by VchType", False, False, True, False)
                    LstQuotationVoucherType.Items.Clear()
                ' Id 5 offers no return type from the database; the return combo gets a "NONE"
                ' entry with item data 0 instead.
                Case 5
                    LstDeliveryNote.Visible = False
                    loadcontrol(LstQuotationVoucherType, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (18)   order  by VchType", False, False, True, False)
                    loadcontrol(LstOrderVoucherType, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (14)   order  by VchType", False, False, True, False)
                    cboReturnVchtypeID.AddItem("NONE", 0, 0, -1)
                Case 6
                    LstDeliveryNote.Visible = False
                    LstQuotationVoucherType.Visible = False
                    loadcontrol(LstOrderVoucherType, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (15)   order  by VchType", False, False, True, False)
                    cboReturnVchtypeID.AddItem("NONE", 0, 0, -1)
                ' Case Is = 15 matches the same value as Case 15; quotations for this id come from
                ' parent 90.
                Case Is = 15
                    LstDeliveryNote.Visible = False
                    loadcontrol(LstQuotationVoucherType, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (90)   order  by VchType", False, False, True, False)
                    LstOrderVoucherType.Visible = False
                    cboReturnVchtypeID.AddItem("NONE", 0, 0, -1)
                ' Id 14 takes quotations from parent 18 and hides the delivery-note and order
                ' lists.
                Case 14
                    LstDeliveryNote.Visible = False
                    loadcontrol(LstQuotationVoucherType, "Select VCHTYPEid,vCHTYPE from tblVchType  where  ParentID  in (18)   order  by VchType", False, False, True, False)
                    LstOrderVoucherType.Visible = False
                    cboReturnVchtypeID.AddItem("NONE", 0, 0, -1)
                ' Any other id empties and hides all three linked lists and only gets "NONE" as
                ' its return type.
                Case Else
                    LstDeliveryNote.Items.Clear()
                    LstQuotationVoucherType.Items.Clear()
                    LstOrderVoucherType.Items.Clear()
                    LstDeliveryNote.Visible = False
                    LstQuotationVoucherType.Visible = False
                    LstOrderVoucherType.Visible = False
                    cboReturnVchtypeID.AddItem("NONE", 0, 0, -1)
            End Select


            ' Second pass, independent of the first. The listed ids get item-based settings, ids 7
            ' to 10 get ledger-based ones, and every other id gets item-based settings with a
            ' shorter payment list.
            Select Case IntPVchTypeId
                Case 1, 2, 3, 4, 5, 6, 14, 15, 16, 18, 88, 90, 1005
                    lblAgent.Visible = True
                    cboAgent.Visible = True
                    lblPriceList.Visible = True
                    cboPriceList.Visible = True
                    TgsBlnAgent.Visible = True
                    TgsBlnPricelist.Visible = True
                    btnPOleDisplay.Visible = True
                    btnWeighingMachine.Visible = True
                    btnTErminalDevice.Visible = True
                    lblModeOfPayment.Text = "Mode of Payment(Default)"
                    CboMOP.Items.Clear()
                    CboMOP.Items.Add("Cash")
                    CboMOP.Items.Add("Credit")
                    CboMOP.Items.Add("Card")
                    CboMOP.Items.Add("Mixed")
                    ' "Counter" is added only for ids 1 and 3, so for id 2 the list ends at
                    ' "Mixed".
                    If IntPVchTypeId = 1 Or IntPVchTypeId = 3 Then
                        CboMOP.Items.Add("Counter")
                    End If
                    ' The card-bank combo is reloaded only in this branch; the ledger and default
                    ' branches leave it as it was.
                    loadcontrol(cboDefaultCardBank, "select lid,laliasname,lname from tblledger where blnBank=1 order by laliasname", False, False, True, False)
                    cboDefaultCriteria.Items.Add("Anywhere")
                    cboDefaultCriteria.Items.Add("ItemCode")
                    cboDefaultCriteria.Items.Add("ItemName")
                    cboDefaultCriteria.Items.Add("BatchUnique")
                    cboDefaultCriteria.Items.Add("ItemCodeUniCode")
                    cboDefaultCriteria.Items.Add("ItemNameUniCode")
                    cboDefaultCriteria.Items.Add("PLUNo")
                    cboDefaultCriteria.Items.Add("Unit")
                    cboDefaultCriteria.Items.Add("MRP")
                    cboDefaultCriteria.Items.Add("Srate1")
                    cboDefaultCriteria.Items.Add("Srate2")
                    cboDefaultCriteria.Items.Add("Rack")
                    cboDefaultCriteria.Items.Add("Expirydate")
                    cboDefaultCriteria.Items.Add("Qty")
                    cboDefaultCriteria.Items.Add("Crate")
                    cboDefaultCriteria.Items.Add("Prate")

                    ' Index 0 makes "Cash" and "Anywhere" the defaults.
                    If CboMOP.Items.Count > 0 Then CboMOP.SelectedIndex = 0
                    If cboDefaultCriteria.Items.Count > 0 Then cboDefaultCriteria.SelectedIndex = 0
                ' Ids 7 to 10 hide the agent, price-list and device controls and offer only Debit
                ' or Credit. The search criteria become ledger fields.
                Case 7, 8, 9, 10
                    lblAgent.Visible = False
                    cboAgent.Visible = False
                    lblPriceList.Visible = False
                    cboPriceList.Visible = False
                    TgsBlnAgent.Visible = False
                    TgsBlnPricelist.Visible = False
                    btnPOleDisplay.Visible = False
                    btnWeighingMachine.Visible = False
                    btnTErminalDevice.Visible = False
                    lblModeOfPayment.Text = "Mode of Payment/Credit Debit"
                    CboMOP.Items.Clear()
                    CboMOP.Items.Add("Debit")
                    CboMOP.Items.Add("Credit")

                    cboDefaultCriteria.Items.Add("Anywhere")
                    cboDefaultCriteria.Items.Add("LedgerCode")
                    cboDefaultCriteria.Items.Add("LedgerName")
                    cboDefaultCriteria.Items.Add("LedgerNameUnicode")
                    cboDefaultCriteria.Items.Add("LedgerAliasNameUnicode")
                    cboDefaultCriteria.Items.Add("ContactPerson")
                    cboDefaultCriteria.Items.Add("AccountGroup")
                    cboDefaultCriteria.Items.Add("Address")
                    cboDefaultCriteria.Items.Add("Phone")
                    cboDefaultCriteria.Items.Add("Fax")
                    cboDefaultCriteria.Items.Add("Area")
                    cboDefaultCriteria.Items.Add("MobileNo")
                    cboDefaultCriteria.Items.Add("EmailAddress")
                    cboDefaultCriteria.Items.Add("StateCode")
                    cboDefaultCriteria.Items.Add("State")
                    If cboDefaultCriteria.Items.Count > 0 Then cboDefaultCriteria.SelectedIndex = 0
                    If CboMOP.Items.Count > 0 Then CboMOP.SelectedIndex = 0
                ' For ids not listed, such as 11, the payment combo holds Cash, Credit and Mixed,
                ' with no Card or Counter; the criteria match the item list of the first branch.
                Case Else
                    lblAgent.Visible = True
                    cboAgent.Visible = True
                    lblPriceList.Visible = True
                    cboPriceList.Visible = True
                    TgsBlnAgent.Visible = True
                    TgsBlnPricelist.Visible = True
                    btnPOleDisplay.Visible = True
                    btnWeighingMachine.Visible = True
                    btnTErminalDevice.Visible = True
                    lblModeOfPayment.Text = "Mode of Payment(Default)"
                    CboMOP.Items.Clear()
                    CboMOP.Items.Add("Cash")
                    CboMOP.Items.Add("Credit")
                    CboMOP.Items.Add("Mixed")

                    cboDefaultCriteria.Items.Add("Anywhere")
                    cboDefaultCriteria.Items.Add("ItemCode")
                    cboDefaultCriteria.Items.Add("ItemName")
                    cboDefaultCriteria.Items.Add("BatchUnique")
                    cboDefaultCriteria.Items.Add("ItemCodeUniCode")
                    cboDefaultCriteria.Items.Add("ItemNameUniCode")
                    cboDefaultCriteria.Items.Add("PLUNo")
                    cboDefaultCriteria.Items.Add("Unit")
                    cboDefaultCriteria.Items.Add("MRP")
                    cboDefaultCriteria.Items.Add("Srate1")
                    cboDefaultCriteria.Items.Add("Srate2")
                    cboDefaultCriteria.Items.Add("Rack")
                    cboDefaultCriteria.Items.Add("Expirydate")
                    cboDefaultCriteria.Items.Add("Qty")
                    cboDefaultCriteria.Items.Add("Crate")
                    cboDefaultCriteria.Items.Add("Prate")

                    If CboMOP.Items.Count > 0 Then CboMOP.SelectedIndex = 0
                    If cboDefaultCriteria.Items.Count > 0 Then cboDefaultCriteria.SelectedIndex = 0
            End Select

            ' Runs only if nothing above threw, with the same id and an empty second argument.
            FillVirtuaSearchGridConfig(IntPVchTypeId, "")



        Catch ex As Exception
            ' Unlike the other two methods, this one titles the message with the product name and
            ' shows an exclamation icon.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the voucher-type id, builds the settings-by-group checkbox grid, and reloads the
    ''' print-scheme combos until CheckNCreateprintFormatsReturntrueifneedsRefill reports no further
    ''' refill.
    ''' </summary>
    Private Sub LoadGeneralSettings(Optional ByVal ForcedVchtypeID As Long = 0)

        Try
            Dim DssGeneralSetting As New sqlControl
            Dim DssGeneralSet As New sqlControl
            Dim DssgeneralEnabled As New sqlControl
            Dim DvgSetting As New DataGridTextBoxColumn
            Dim VchtypeID As Long = 0
            Dim ifound As Integer = 0
            Dim ChkGeneralSetting As DataGridViewCheckBoxColumn

            ' The id is chosen in this order: a non-zero ForcedVchtypeID wins, then a non-zero
            ' numeric value of txtVchType.Tag, then the item data of the selected parent type. For
            ' example, Forced 0 and Tag "12" give 12; an empty Tag gives Val 0, so the parent is
            ' used.
            If ForcedVchtypeID = 0 Then
                If Val(txtVchType.Tag) = 0 Then
                    VchtypeID = cboParentVchType.ItemData(cboParentVchType.SelectedIndex)
                Else
                    VchtypeID = Val(txtVchType.Tag)
                End If
            Else
                VchtypeID = ForcedVchtypeID
            End If

            ' Rows come from the records stored under userid 1, ordered by description; their
            ' values per group are read later.
            DssGeneralSetting.Open("select * from tblvchtypeGenSettings  where vchtypeID=" & (VchtypeID) & " And userid=1 order by SettingsDescription ")

            Dim GeneralSet As String = "select * from tblUserGroupMaster  where 1 = 1 order by groupname "
            ' Both rows and columns are removed so that a repeated call does not keep group
            ' columns from an earlier load; the two text columns then take indexes 0 and 1.
            DvgGeneralSetting.Rows.Clear()
            DvgGeneralSetting.Columns.Clear()
            DvgGeneralSetting.ColumnCount = 2

            DvgGeneralSetting.Columns(0).Name = "Settings"
            DvgGeneralSetting.Columns(1).Name = "General Settings"
            DssGeneralSet.Open(GeneralSet)
            Dim IC As Integer = 0
            ' Each user group adds a checkbox column whose header and name are the group name and
            ' whose Tag holds the group ID. IC + 2 is the index of the column just added, and both
            ' branches make it visible.
            If Not DssGeneralSet.eof Then
                Do While Not DssGeneralSet.eof
                    ChkGeneralSetting = New DataGridViewCheckBoxColumn
                    DvgGeneralSetting.Columns.Add(ChkGeneralSetting)
                    ChkGeneralSetting.HeaderText = DssGeneralSet.fields("GroupName")
                    ChkGeneralSetting.Tag = DssGeneralSet.fields("ID")
                    ChkGeneralSetting.Name = (DssGeneralSet.fields("GroupName"))
                    If IC = 0 Then
                        DvgGeneralSetting.Columns(IC + 2).Visible = True
                    Else
                        DvgGeneralSetting.Columns(IC + 2).Visible = True
                    End If
                    IC += 1
                    DssGeneralSet.MoveNext()

                Loop

            End If

            ' One grid row per stored setting, with the key in column 0 and the description in
            ' column 1.
            Do While Not DssGeneralSetting.eof
                DvgGeneralSetting.Rows.Add(DssGeneralSetting.Item("SettingsName"), DssGeneralSetting.Item("SettingsDescription"))
                DssGeneralSetting.MoveNext()
            Loop


            Dim y As Integer
            ' The upper bound RowCount - 2 leaves out the last grid row, which is the new-row
            ' placeholder while AllowUserToAddRows is on; that property is turned off only after
            ' this loop.
            For y = 0 To DvgGeneralSetting.RowCount - 2
                Dim j As Integer
                For j = 2 To DvgGeneralSetting.ColumnCount - 1
                    Dim UserID As Integer
                    ' The group ID from the column Tag is used as the UserID. The query runs once
                    ' per cell, so 20 settings and 4 groups make 80 queries.
                    UserID = CInt(DvgGeneralSetting.Columns(j).Tag.ToString)
                    ' Single quotes in the setting name are doubled so the name stays a valid SQL
                    ' string literal.
                    DssgeneralEnabled.Open("select blnEnabled from tblvchtypeGenSettings where UserID=" & UserID & " And SettingsName='" & DvgGeneralSetting.Item(0, y).Value.ToString.Replace("'", "''") & "' and vchtypeid=" & VchtypeID & "")
                    Dim BlnEnabledValue As Boolean
                    ' When Item yields Nothing, the cell gets False; otherwise the stored flag is
                    ' converted to Boolean.
                    BlnEnabledValue = IIf(DssgeneralEnabled.Item("blnEnabled") Is Nothing, 0, DssgeneralEnabled.Item("blnEnabled"))
                    DvgGeneralSetting.Rows(y).Cells(j).Value = BlnEnabledValue
                Next
            Next
            ' Turned off after filling so the grid shows no blank row for new entries.
            DvgGeneralSetting.AllowUserToAddRows = False

            ' Column 0 carries the key only, so it is hidden and given the least width allowed.
            DvgGeneralSetting.Columns(0).Width = DvgGeneralSetting.Columns(0).MinimumWidth
            DvgGeneralSetting.Columns(0).Visible = False
            ' Only the description column gets a fixed width of 200; the group columns keep their
            ' default width.
            DvgGeneralSetting.Columns(1).Width = 200
            ' Copy of the id used by the refill loop below.
            Dim varPVchtypeID As Long = VchtypeID
' Loop target: both combos are cleared and refilled, and
' CheckNCreateprintFormatsReturntrueifneedsRefill is asked, with this id and the selected parent
' id, whether they must be filled again. The jump repeats until it returns False.
LoadPrintSetting:
            ' For id 102, only reports named 'DOS' are offered.
            If varPVchtypeID = 102 Then
                cboPrintScheme.Items.Clear()
                ' "<None>" with item data 0 is added first, so one of the choices is always no
                ' print scheme.
                cboPrintScheme.AddItem("<None>", 0, "", -1)
                loadcontrol(cboPrintScheme, "SELECT  ReportID ,ReportName FROM tblReportXML where vchtypeID=" & varPVchtypeID & " and ReportName = 'DOS' order by ReportName ", False, True, True, False)
                cboPrintScheme2.Items.Clear()
                cboPrintScheme2.AddItem("<None>", 0, "", -1)
                loadcontrol(cboPrintScheme2, "SELECT  ReportID ,ReportName FROM tblReportXML where vchtypeID=" & varPVchtypeID & " and ReportName = 'DOS' order by ReportName ", False, True, True, False)
                If CheckNCreateprintFormatsReturntrueifneedsRefill(varPVchtypeID, cboParentVchType.ItemData(cboParentVchType.SelectedIndex)) Then GoTo LoadPrintSetting
            Else
                cboPrintScheme.Items.Clear()
                cboPrintScheme.AddItem("<None>", 0, "", -1)
                loadcontrol(cboPrintScheme, "SELECT  ReportID ,ReportName FROM tblReportXML where vchtypeID=" & varPVchtypeID & " order by ReportName ", False, True, True, False)
                cboPrintScheme2.Items.Clear()
                cboPrintScheme2.AddItem("<None>", 0, "", -1)
                loadcontrol(cboPrintScheme2, "SELECT  ReportID ,ReportName FROM tblReportXML where vchtypeID=" & varPVchtypeID & " order by ReportName ", False, True, True, False)
                If CheckNCreateprintFormatsReturntrueifneedsRefill(varPVchtypeID, cboParentVchType.ItemData(cboParentVchType.SelectedIndex)) Then GoTo LoadPrintSetting
            End If

        Catch ex As Exception
            ' Only the message text is shown; the grid and combos keep whatever was filled before
            ' the error.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
