' Part of the voucher-type settings form: it fills the form's option lists, resets the editor to
' blank defaults, loads reference data when the form opens, and maps F5 to the save button. Load
' fills the tree views, cost-centre lists, lookup combos and fixed-choice combos, then calls
' FillVirtualSearchCombos(1) so the entry-behaviour and cursor-focus lists start with the options
' for voucher type 1. ClearControl only selects the first entry of most lists after checking they
' have items, so it relies on those lists having been filled first. Each method catches its own
' exceptions and shows the message in a box instead of passing them on.
Partial Public Class frmVouchertype
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the entry-behaviour and cursor-focus combos for a voucher type and sets the
    ''' touch-mode checkbox to match. Both combos are emptied first, so calling this again for
    ''' another type replaces the choices instead of adding to them. Types 7 to 10 get an
    ''' amount-and-ledger set of options; every other ID, whether listed in the first case or
    ''' falling to Case Else, gets the same item-based set. Each branch selects the first entry,
    ''' "Default&lt;On Button Click&gt;" for enter behaviour and "Date" for focus.
    ''' </summary>
    Private Sub FillVirtualSearchCombos(ByVal IntPVchtypeID As Integer)
        cboenterbehavour.Items.Clear()
        cboCursorFocus.Items.Clear()
        Try
            Select Case IntPVchtypeID
                Case 1, 2, 3, 4, 5, 6, 14, 15, 16, 18, 88, 1005
                    Me.cboenterbehavour.AddItem("Default<On Button Click>", 1, "", -1)
                    Me.cboenterbehavour.AddItem("Item", 2, "", -1)
                    Me.cboenterbehavour.AddItem("Qty", 3, "", -1)
                    Me.cboenterbehavour.AddItem("Free", 4, "", -1)
                    Me.cboenterbehavour.AddItem("RateDisc%", 5, "", -1)
                    Me.cboenterbehavour.AddItem("Rate", 6, "", -1)
                    Me.cboenterbehavour.AddItem("Disc%", 7, "", -1)
                    Me.cboenterbehavour.AddItem("DiscAmt", 8, "", -1)
                    Me.cboenterbehavour.SelectedIndex = 0
                    Me.cboCursorFocus.AddItem("Date", 1, "", -1)
                    Me.cboCursorFocus.AddItem("Party", 2, "", -1)
                    Me.cboCursorFocus.AddItem("ItemSearch", 3, "", -1)
                    Me.cboCursorFocus.SelectedIndex = 0
                Case 7, 8, 9, 10

                    Me.cboenterbehavour.AddItem("Default<On Button Click>", 1, "", -1)
                    Me.cboenterbehavour.AddItem("Amount", 2, "", -1)
                    Me.cboenterbehavour.SelectedIndex = 0
                    Me.cboCursorFocus.AddItem("Date", 1, "", -1)
                    Me.cboCursorFocus.AddItem("Party", 2, "", -1)
                    Me.cboCursorFocus.AddItem("Ledger", 3, "", -1)
                    Me.cboCursorFocus.AddItem("LedgerSearch", 4, "", -1)
                    Me.cboCursorFocus.SelectedIndex = 0
                Case Else

                    Me.cboenterbehavour.AddItem("Default<On Button Click>", 1, "", -1)
                    Me.cboenterbehavour.AddItem("Item", 2, "", -1)
                    Me.cboenterbehavour.AddItem("Qty", 3, "", -1)
                    Me.cboenterbehavour.AddItem("Free", 4, "", -1)
                    Me.cboenterbehavour.AddItem("RateDisc%", 5, "", -1)
                    Me.cboenterbehavour.AddItem("Rate", 6, "", -1)
                    Me.cboenterbehavour.AddItem("Disc%", 7, "", -1)
                    Me.cboenterbehavour.AddItem("DiscAmt", 8, "", -1)
                    Me.cboenterbehavour.SelectedIndex = 0
                    Me.cboCursorFocus.AddItem("Date", 1, "", -1)
                    Me.cboCursorFocus.AddItem("Party", 2, "", -1)
                    Me.cboCursorFocus.AddItem("ItemSearch", 3, "", -1)
                    Me.cboCursorFocus.SelectedIndex = 0

            End Select
            ' A second, separate switch on the same ID decides touch mode; its groups differ from
            ' the first switch, so 88 takes the item-based lists above but has touch mode switched
            ' off here.
            Select Case IntPVchtypeID
                Case 1, 3, 4, 14, 15, 16, 18
                    chkTouchMode.Enabled = True
                    chkTouchMode.Text = "Enable Touch/Advanced Mode Entry."

                ' For these types only the caption changes; Enabled and Checked keep whatever
                ' state the checkbox already had.
                Case 2, 1005, 5, 6
                    chkTouchMode.Text = "Enable Advanced mode Entry"
                    Me.Refresh()
                    Me.Visible = True


                ' For these types touch mode is unchecked before it is disabled, so a tick left
                ' from an earlier voucher type cannot remain set while locked.
                Case 7, 8, 9, 10, 88, 77, 40, 20, 102
                    chkTouchMode.Checked = False
                    chkTouchMode.Enabled = False

                Case Else
                    chkTouchMode.Enabled = True
            End Select
        Catch ex As Exception
            ' Any failure while filling the lists is shown as a warning titled with the product
            ' name, and the method then returns with the combos partly filled.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the editor back to its defaults for entering a new voucher type: blank name and prefix,
    ''' active, all calculation and touch settings ticked, every discount and default-value toggle
    ''' off, and each lookup combo on its first entry. An ID of 0 is stored in the name box's Tag.
    ''' </summary>
    Private Sub ClearControl()
        Try
            txtPrintCopies.Visible = False
            cboBillDiscAutoFill.SelectedIndex = 0
            tabVchTYpe.TabIndex = 0
            txtVchType.Tag = 0
            txtVchType.Text = ""
            cboParentVchType.Text = ""
            TgsActive.Checked = True
            ' The Items.Count checks here and below skip empty lists, because selecting index 0 in
            ' an empty ComboBox raises an ArgumentOutOfRangeException.
            If Me.cboNumbering.Items.Count > 0 Then Me.cboNumbering.SelectedItem = 0
            Me.txtSortOrder.Text = ""

            ' These message texts are refilled with fixed default wording each time the editor is
            ' cleared.
            txtCounterOpen.Text = "Counter Open Ready to Bill"
            txtCounterClosed.Text = "Counter Closed "
            txtCounterBilling.Text = "HI, Welcome Back Dear . Here is your Invoice summary"

            Me.txtPrefix.Text = ""
            cbobehavourMode.SelectedIndex = 0
            cboDefaultCriteria.Text = "Anywhere"
            ' The terminal, weighing-machine and pole-display buttons are all shown or hidden by
            ' the same single feature flag.
            btnTErminalDevice.Visible = SoftwareFEatures.WeighingMachineDeviceIn
            btnWeighingMachine.Visible = SoftwareFEatures.WeighingMachineDeviceIn
            btnPOleDisplay.Visible = SoftwareFEatures.WeighingMachineDeviceIn
            Me.LstItemClass.ClearSelected()
            Me.LstItemClass2.ClearSelected()
            ''Sale
            Dim i As Integer

            ' Every calculation option starts ticked; for example, a list of five items has
            ' indexes 0 to 4 set checked.
            For i = 0 To Me.chkLstCalculation.Items.Count - 1
                chkLstCalculation.SetItemChecked(i, True)
            Next
            For i = 0 To Me.chkLstTochSettings.Items.Count - 1
                chkLstTochSettings.SetItemChecked(i, True)
            Next
            If Me.cboenterbehavour.Items.Count > 0 Then Me.cboenterbehavour.SelectedIndex = 0
            If Me.cboCursorFocus.Items.Count > 0 Then Me.cboCursorFocus.SelectedIndex = 0
            Me.optBillDiscPerWise.Checked = True
            Me.tgsRateDiscount.Checked = False
            Me.TGSBillWiseDiscount.Checked = False
            Me.TgsItemWisePercentageDiscount.Checked = False
            Me.TgsItemWiseAmountDiscount.Checked = False
            'End  Item wise discount
            If Me.cboRoundoff.Items.Count > 0 Then Me.cboRoundoff.SelectedIndex = 0
            Me.txtRoundOffBlock.Text = ""
            If Me.cboNegative.Items.Count > 0 Then Me.cboNegative.SelectedIndex = 0
            If Me.cboBillOnLoss.Items.Count > 0 Then Me.cboBillOnLoss.SelectedIndex = 0
            If cmbMMRPSortOrder.Items.Count > 0 Then cmbMMRPSortOrder.SelectedIndex = 0

            If cmbItemDiscountFrom.Items.Count > 0 Then cmbItemDiscountFrom.SelectedIndex = 0
            'MOP
            If CboMOP.Items.Count > 0 Then CboMOP.SelectedIndex = 0
            If cboDefaultCardBank.Items.Count > 0 Then cboDefaultCardBank.SelectedIndex = 0
            Me.TgsBlnMOP.Checked = False
            'end MOP

            'TaxMode
            If Me.cboTaxMode.Items.Count > 0 Then Me.cboTaxMode.SelectedIndex = 0
            Me.TgsBlnTax.Checked = False

            'AgentID
            If cboAgent.Items.Count > 0 Then cboAgent.SelectedIndex = 0
            Me.TgsBlnAgent.Checked = False
            'end AgentID

            'PriceList
            If cboPriceList.Items.Count > 0 Then cboPriceList.SelectedIndex = 0
            Me.TgsBlnPricelist.Checked = False
            'end PriceList
            'SalesMan
            If cboSalesMan.Items.Count > 0 Then cboSalesMan.SelectedIndex = 0
            Me.TgsBlnSalesMan.Checked = False

            'end SalesMan
            'DefaultPrintScheme
            If cboPrintScheme.Items.Count > 0 Then cboPrintScheme.SelectedIndex = 0
            If cboPrintScheme2.Items.Count > 0 Then cboPrintScheme2.SelectedIndex = 0
            Me.TgsBlnPrintScheme.Checked = False
            Me.tgsPrintScheme2.Checked = False
            'end DefaultPrintScheme

            rs.Open("select max(SortOrder+1) as SortOrder  from tblVchType")
            If Not rs.eof() Then
                Me.txtSortOrder.Text = rs("SortOrder")
            End If

            ' Index -1 leaves no parent voucher type chosen, so the user must pick one for the new
            ' entry.
            If Me.cboParentVchType.Items.Count > 0 Then Me.cboParentVchType.SelectedIndex = -1

            Me.TgsActive.Checked = True
            ' The touch-settings list and the MMRP sort combo are shown only when touch mode is
            ' ticked; this method does not change that checkbox, so the result follows its current
            ' state.
            If Me.chkTouchMode.Checked = True Then
                Me.lblTouchSettings.Visible = True
                Me.chkLstTochSettings.Visible = True
                Me.lblMMRPSubwindow.Visible = True
                Me.cmbMMRPSortOrder.Visible = True
            Else
                Me.lblTouchSettings.Visible = False
                Me.chkLstTochSettings.Visible = False
                Me.lblMMRPSubwindow.Visible = False
                Me.cmbMMRPSortOrder.Visible = False
            End If
            If Me.cboParentVchType.SelectedIndex >= 0 Then
                FillVirtuaSearchGridConfig(Me.cboParentVchType.ItemData(cboParentVchType.SelectedIndex), "")
            End If
            ' Returns to the first tab and puts the cursor in the name box, ready for typing.
            Me.tabVchTYpe.SelectedTab = tabVchTYpe.TabPages(0)
            Me.txtVchType.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F5 acts as a save shortcut; the key event args are passed on as the click handler's
    ''' EventArgs.
    ''' </summary>
    Private Sub frmVouchertype_KeyDown(sender As System.Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then
            Me.btnSave_Click(Me, e)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form when it opens: reference data is read from the database into trees, lists
    ''' and combos, fixed choices are added, default colours are set, and the voucher-type-dependent
    ''' lists are built for type 1.
    ''' </summary>
    Private Sub frmVouchertype_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objLang As New mylanguage
            ' Translation has its own handler, so a language error is reported but loading still
            ' goes on.
            Try
                objLang.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Me.tabVchTYpe.HideTabs = True
            Dim rsLoad As New sqlControl
            Dim TVDebit As New Treeviewdatafil
            ' The debit and credit trees are filled separately from the same ledger-tree view,
            ' ordered level by level through CH1 to CH7.
            TVDebit.FillTree(Me.trvAcGroupDebit, "Select * from VWLEDGERTREE Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
            Dim tvCredit As New Treeviewdatafil
            tvCredit.FillTree(Me.trvAcGroupCredit, "Select * from VWLEDGERTREE Order by CH1,CH2, CH3,CH4, CH5,CH6,CH7")
            loadcontrol(Me.lstPrimaryCostCentre, "Select CCID,CCName from tblCostCentre order by CCName ", False, False, True, False)
            loadcontrol(Me.lstSecondaryCostCentre, "Select  CCID,CCName from tblCostCentre order by CCName ", False, False, True, False)
            Me.flpSettings.BackColor = My.Settings.MyContrastColor
            ' The date pickers open with a range of 48 months, four years, on each side of the
            ' application date.
            Me.dtpfrom.Value = DCSApp.AppDate.AddMonths(-48)
            Me.dtpto.Value = DCSApp.AppDate.AddMonths(48)
            ' Type 1 is used as the starting voucher type, so the form opens with the item-based
            ' options and touch mode enabled under the Touch/Advanced caption.
            FillDGVConfigANDcboDefaultCriteria(1)
            FillVirtualSearchCombos(1)
            Me.DGVConfig.RowHeadersVisible = True
            Me.DGVConfig.EnableHeadersVisualStyles = True

            ' These labels show the default grid colours used until the user chooses others.
            LblShowGridColor.BackColor = Color.FromArgb(162, 212, 180)
            lblselectedRowColor.BackColor = Color.FromArgb(253, 111, 81)
            LblShowHeaderGrid.BackColor = Color.FromArgb(38, 64, 81)
            lblHeaderfontColor.BackColor = Color.WhiteSmoke
            lblshowbackcolor.BackColor = My.Settings.MyBGColor
            lblAlternateCellcolor.BackColor = Color.FromArgb(237, 241, 208)
            lblGridCellColor.BackColor = Color.FromArgb(253, 111, 81)
            lblFontColor.BackColor = Color.Black

            ' Each shortcut entry is given the same value 0, so the entries differ only by their
            ' captions.
            cboShortKey.AddItem("Ctrl+A", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+B", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+C", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+D", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+E", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+G", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+H", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+I", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+J", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+K", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+L", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+M", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+N", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+O", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+P", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+Q", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+R", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+S", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+T", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+U", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+V", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+W", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+X", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+Y", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+Z", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F1", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F2", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F3", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F4", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F5", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F6", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F7", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F8", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F9", 0, 0, -1)
            cboShortKey.AddItem("Ctrl+F10", 0, 0, -1)
            cboShortKey.AddItem("Alt+F1", 0, 0, -1)
            cboShortKey.AddItem("Alt+F2", 0, 0, -1)
            cboShortKey.AddItem("Alt+F3", 0, 0, -1)
            cboShortKey.AddItem("Alt+F4", 0, 0, -1)
            cboShortKey.AddItem("Alt+F5", 0, 0, -1)
            cboShortKey.AddItem("Alt+F6", 0, 0, -1)
            cboShortKey.AddItem("Alt+F7", 0, 0, -1)
            cboShortKey.AddItem("Alt+F8", 0, 0, -1)
            cboShortKey.AddItem("Alt+F9", 0, 0, -1)
            cboShortKey.AddItem("Alt+F10", 0, 0, -1)

            ' Numbering modes carry values 0 to 2, and "Automatic Locked" is selected by default.
            cboNumbering.AddItem("Automatic Locked", 0, "", -1)
            cboNumbering.AddItem("Automatic Editable", 1, "", -1)
            cboNumbering.AddItem("Custom", 2, "", -1)
            Me.cboNumbering.SelectedIndex = 0
            loadcontrol(Me.cboTaxMode, "select taxmodeID,TaxMode from tblTaxMode where ActiveStatus=1 oRDER BY SortNo", False, False, False, False)
            ' The returned ID list is spliced in between 41 and ",89", so it must be empty or
            ' begin with a comma; for example ",55,60" gives in(1,2,3,4,7,8,18,41,55,60,89,1005).
            Dim IntPVoucher As String = getoptionalvoucherIDlist()
            ' Only top-level voucher types, whose ID equals their own ParentID and falls in that
            ' list, are offered as parents.
            loadcontrol(Me.cboParentVchType, "Select VCHTYPEid,vCHTYPE from tblVchType  where " _
                        & " VchTYpeID=ParentID And  tblVchType.ParentID in(1,2,3,4,7,8,18,41" & IntPVoucher _
                        & ",89,1005)" & "   order  by SortOrder", False, False, False, False)
            loadcontrol(Me.cboAgent, "Select distinct AgentID ,AgentCode from tblAgent order by AgentCode ", False, False, True, False)

            loadcontrol(Me.cboSalesMan, "Select distinct empid , Name from tblEmployee where active=1  order by Name ", False, False, True, False)
            loadcontrol(Me.cboPriceList, "select Distinct PLID,PRICELISTNAME from tblPriceList where ActiveStatus=1 order by PLID", False, False, True, False)
            Me.cmbtaxinclu.Items.Clear()
            Me.cmbtaxinclu.AddItem("Inclusive", 0, "", -1)
            Me.cmbtaxinclu.AddItem("Exclusive", 1, "", -1)
            Me.cbobehavourMode.Items.Clear()

            Me.cbobehavourMode.AddItem("Show always", 0, "", -1)
            Me.cbobehavourMode.AddItem("Scan ItemCode Show on failover", 1, "", -1)
            Me.cbobehavourMode.AddItem("Scan BarCode Show on failover", 2, "", -1)
            ' Both print-scheme combos begin with a single MEMORY entry, which ClearControl later
            ' selects as index 0.
            Me.cboPrintScheme.AddItem("MEMORY", 0, 0, -1)
            Me.cboPrintScheme2.AddItem("MEMORY", 0, 0, -1)
            LoadInitializeCom()
            ' Column widths are set last, and DGVConfig must have at least two columns by now, or
            ' the index error ends loading in the message box below.
            DGVConfig.Columns(0).Width = 200
            DGVConfig.Columns(1).Width = 60
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
