' Loads one item's batch into the piece, packet and box tabs, either for editing an existing stock
' group or as a new batch, and saves it back to tblItemStock. Loadwindow must run before the
' window is shown: it clears the entry boxes, reads the item and its unit set, builds the tabs,
' lists the item's batches and, when editing, copies each unit row of the group into its tab.
' cmdSave_Click validates the boxes, works out each unit's batch-unique key, then updates the
' group's rows in place or inserts a new group inside a transaction. The two methods share state
' through control tags: lblItemName.Tag holds the item id, lblBatchCode.Tag the group id (0 when
' new) and cmbUnit.Tag the BatchID. MblnEditMode selects update or insert. mblnPlaceCursor carries
' the request to place the cursor from Loadwindow to the next activation.
Imports DCSCustomControls
Partial Public Class frmItemBatch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the batch window for one item. With blnEdit and a stock group the batch of that group
    ''' (piece, packet and box rows) is loaded for editing; otherwise a new batch is prepared. A call
    ''' that gives the item in the second argument and 0 in the third (a new batch from the search
    ''' grid) is read the same way.
    ''' </summary>
    Public Sub Loadwindow(ByVal blnEdit As Boolean, ByVal ItemStockGroupID As Long, ByVal ItemID As Long)
        Try
            If ItemID <= 0 AndAlso Not blnEdit Then
                ItemID = ItemStockGroupID
                ItemStockGroupID = 0
            End If
            ' An edit call that gives only a group id finds its item from a stock row of that
            ' group.
            If ItemID <= 0 AndAlso ItemStockGroupID > 0 Then ItemID = Val(GetTableValue("tblItemStock", "ItemID", "where ItemStockGroupID=" & ItemStockGroupID) & "")
            ' With no group there is nothing to edit, so a request to edit falls back to a new
            ' batch.
            If ItemStockGroupID <= 0 Then blnEdit = False
            MblnEditMode = blnEdit
            ' The tab fields are set when the form is built, before its controls exist.
            If mTabpage1 Is Nothing Then mTabpage1 = tbpPiece
            If mTabpage2 Is Nothing Then mTabpage2 = tbpPacket
            If mTabpage3 Is Nothing Then mTabpage3 = tbpBox
            ' Runs before anything is read, so a window shown again does not keep the previous
            ' item's rates. It also resets lblBatchCode.Tag and cmbUnit.Tag to 0, which the save
            ' reads as no group and no BatchID.
            ClearBatchControls()

            ' Item header: name, code, batch mode, and the tax class of its HSN code (GST and VAT
            ' rates, purchase rate tax-inclusive or not).
            Dim db As New sqlControl
            db.AddParam("@ItemID", ItemID)
            ' Left joins let an item with no HSN code or tax class still load; isnull turns
            ' missing rates into 0 and a missing mode or unit into "".
            db.Open("Select i.ItemID,i.ItemCode,i.ItemName,isnull(i.BatchMode,'') as BatchMode,isnull(i.unitid,0) as unitid,isnull(i.Unit,'') as Unit,isnull(t.RateInclusivePurchase,0) as RateInclusivePurchase,isnull(t.IGSTTaxPer,0) as IGSTTaxPer,isnull(t.VAT,0) as VAT from tblItemMaster i left join tblHSNCode h on i.HSNID=h.HSNID left join tblTaxClass t on h.TaxClassID=t.TaxClassID where i.ItemID=@ItemID")
            ' A missing item leaves the boxes cleared and mblnPlaceCursor unset; the save then
            ' exits because lblItemName.Tag is still empty.
            If db.eof Then
                MessageBox.Show("Item not found.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            lblItemName.Text = db("ItemName").ToString
            ' The save reads the item id from this tag and does nothing while it is 0 or less.
            lblItemName.Tag = Val(db("ItemID") & "")
            lblItemCode.Text = db("ItemCode").ToString
            lblItemCode.Tag = Val(db("ItemID") & "")
            lblbatchMode.Tag = db("BatchMode").ToString
            lblbatchMode.Text = db("BatchMode").ToString
            IGSTTaxPer = Val(db("IGSTTaxPer") & "")
            VATper = Val(db("VAT") & "")
            blnRateInclusivePurchase = Val(db("RateInclusivePurchase") & "") <> 0
            ' Must be set before SetUnitCombo, which stores mUnitID as the data of every unit
            ' entry.
            mUnitID = Val(db("unitid") & "")

            ' The item's unit set decides which unit tabs are offered and their conversions.
            Dim nUnits As Integer = 1
            ' The item's own unit name is offered first and stays if the unit set has no row in
            ' tblUnit.
            SetUnitCombo(cmbUnit, db("Unit").ToString)
            Dim un As New sqlControl
            un.AddParam("@UnitID", mUnitID)
            un.Open("Select * from tblUnit where UnitID=@UnitID")
            If Not un.eof Then
                ' Clamped to at least 1. A blank or 0 NoOfUnit gives only the piece tab, while 3
                ' gives piece, packet and box.
                nUnits = Math.Max(1, CInt(Val(un("NoOfUnit") & "")))
                ' The default unit name is preferred; the plain unit name is used when it is
                ' empty.
                SetUnitCombo(cmbUnit, IIf(un("DefaultUnitName").ToString = "", un("UnitName").ToString, un("DefaultUnitName").ToString))
                SetUnitCombo(cmbPacketUnit, un("AlterUnitName").ToString)
                SetUnitCombo(cmbBoxUnit, un("Alter2UnitName").ToString)
                ' Conversions from the unit set act as defaults; an edited batch with positive
                ' conversions of its own overrides them.
                txtConversion.Text = Val(un("DefaultUnitConv") & "")
                txtPacketConversion.Text = Val(un("AlterUnitConv") & "")
                txtBoxConversion.Text = Val(un("Alter2UnitConv") & "")
            End If
            ' Clearing removes the pages from the control, which is why they are kept in the
            ' mTabpage fields to be added back. They go in order, so a box tab appears only with a
            ' packet tab. The save counts these pages to decide which units it writes.
            TabControl1.TabPages.Clear()
            TabControl1.TabPages.Add(mTabpage1)
            If nUnits >= 2 Then TabControl1.TabPages.Add(mTabpage2)
            If nUnits >= 3 Then TabControl1.TabPages.Add(mTabpage3)

            FillBatchSearchGrid(ItemID)

            If MblnEditMode Then
                Dim st As New sqlControl
                st.AddParam("@GroupID", ItemStockGroupID)
                ' Each unit row is routed by its UnitID below, so the sort only sets the order in
                ' which the rows are visited.
                st.Open("Select * from tblItemStock where ItemStockGroupID=@GroupID order by UnitID")
                ' A group id with no rows is treated as a new batch and gets a generated code
                ' further down.
                If st.eof Then
                    MblnEditMode = False
                Else
                    ' The group id kept here is the one the save updates.
                    lblBatchCode.Tag = ItemStockGroupID
                    While Not st.eof
                        ' UnitID 0, 1 and 2 fill the piece, packet and box tabs; any other value
                        ' is skipped. Only the piece row supplies expiry, serials, status,
                        ' conversions and rate basis; packet and box rows give just their code,
                        ' key and rates.
                        Select Case Val(st("UnitID") & "")
                            Case 0
                                txtBatchCode.Text = st("BatchCode").ToString
                                lblBatchUniquePiece.Text = st("BatchUnique").ToString
                                ' The BatchID kept here is reused on save; a value of 0 or less
                                ' makes the save assign a new one.
                                cmbUnit.Tag = Val(st("BatchID") & "")
                                ' A null expiry keeps the one-year default set by
                                ' ClearBatchControls.
                                If Not IsDBNull(st("Expirydate")) Then dtpExpiry.Value = st("Expirydate")
                                txtSerielNo1.Text = st("SerialNo1").ToString
                                txtSerialNo2.Text = st("SerialNo2").ToString
                                txtSerialNo3.Text = st("SerialNo3").ToString
                                ' A nonzero status ticks the box, and the save writes 1 for a
                                ' ticked box, so the value survives an edit.
                                chkDeactive.Checked = Val(st("ActiveStatus") & "") <> 0
                                If Val(st("Unit1Conv") & "") > 0 Then txtConversion.Text = Val(st("Unit1Conv") & "")
                                If Val(st("Unit2Conv") & "") > 0 Then txtPacketConversion.Text = Val(st("Unit2Conv") & "")
                                If Val(st("Unit3Conv") & "") > 0 Then txtBoxConversion.Text = Val(st("Unit3Conv") & "")
                                ' A stored mode at or beyond the list's length keeps the first
                                ' entry chosen by ClearBatchControls.
                                If Val(st("DiscMode") & "") < cmbPrate.Items.Count Then cmbPrate.SelectedIndex = Val(st("DiscMode") & "")
                                FillRateBoxes(st, txtPrate, txtCrate, txtMRP, txtMRPPer, txtSRate1, txtSRate2, txtSRate3, txtSRate4, txtSRate5, txtSRatePer1, txtSRatePer2, txtSRatePer3, txtSRatePer4, txtSRatePer5)
                            Case 1
                                txtPacketBatchCode.Text = st("BatchCode").ToString
                                lblBatchUniquePacket.Text = st("BatchUnique").ToString
                                FillRateBoxes(st, txtPacketPrate, txtPacketCrate, txtPacketMRP, txtPacketPer, txtPacketSrate1, txtPacketSrate2, txtPacketSrate3, txtPacketSrate4, txtPacketSrate5, txtPacketSrate1Per, txtPacketSrate2Per, txtPacketSrate3Per, txtPacketSrate4Per, txtPacketSrate5Per)
                            Case 2
                                txtBoxBatchCode.Text = st("BatchCode").ToString
                                lblBatchUniqueBox.Text = st("BatchUnique").ToString
                                FillRateBoxes(st, txtBoxPrate, txtBoxCrate, txtBoxMRP, txtBoxMRPPer, txtBoxSrate1, txtBoxSrate2, txtBoxSrate3, txtBoxSrate4, txtBoxSrate5, txtBoxSrate1Per, txtBoxSrate2Per, txtBoxSrate3Per, txtBoxSrate4Per, txtBoxSrate5Per)
                        End Select
                        st.MoveNext()
                    End While
                End If
            End If
            If Not MblnEditMode Then
                lblBatchCode.Tag = 0
                ' A new batch starts with a generated code, which stays editable.
                txtBatchCode.Text = GetBatchCode()
            End If
            ' Codes are locked in edit mode because UpdateItemStock rewrites rates and details but
            ' not the batch code.
            txtBatchCode.Enabled = Not MblnEditMode
            txtPacketBatchCode.Enabled = Not MblnEditMode
            txtBoxBatchCode.Enabled = Not MblnEditMode
            btnDelete.Enabled = MblnEditMode
            ' Consumed by the first Activated event after loading.
            mblnPlaceCursor = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Offers the one unit name of this unit level and selects it.</summary>
    Private Sub SetUnitCombo(ByVal cmb As ComboBoxDCS, ByVal strUnit As String)
        ' cmbUnit.Tag carries the BatchID, so the tag is put back after the list is rebuilt.
        Dim objTag As Object = cmb.Tag
        cmb.Items.Clear()
        If strUnit <> "" Then
            cmb.AddItem(strUnit, mUnitID)
            cmb.SelectedIndex = 0
        End If
        ' An empty name leaves the list empty and the text blank.
        cmb.Text = strUnit
        cmb.Tag = objTag
    End Sub

    ''' <summary>Empties the entry boxes of all three units.</summary>
    Private Sub ClearBatchControls()
        For Each t As TextBoxDCS In New TextBoxDCS() {txtBatchCode, txtPrate, txtCrate, txtMRP, txtMRPPer, txtSRate1, txtSRate2, txtSRate3, txtSRate4, txtSRate5,
                txtSRatePer1, txtSRatePer2, txtSRatePer3, txtSRatePer4, txtSRatePer5, txtSerielNo1, txtSerialNo2, txtSerialNo3,
                txtPacketBatchCode, txtPacketPrate, txtPacketCrate, txtPacketMRP, txtPacketPer, txtPacketSrate1, txtPacketSrate2, txtPacketSrate3, txtPacketSrate4, txtPacketSrate5,
                txtPacketSrate1Per, txtPacketSrate2Per, txtPacketSrate3Per, txtPacketSrate4Per, txtPacketSrate5Per,
                txtBoxBatchCode, txtBoxPrate, txtBoxCrate, txtBoxMRP, txtBoxMRPPer, txtBoxSrate1, txtBoxSrate2, txtBoxSrate3, txtBoxSrate4, txtBoxSrate5,
                txtBoxSrate1Per, txtBoxSrate2Per, txtBoxSrate3Per, txtBoxSrate4Per, txtBoxSrate5Per}
            t.Text = ""
        Next
        lblBatchUniquePiece.Text = ""
        lblBatchUniquePacket.Text = ""
        lblBatchUniqueBox.Text = ""
        lblBatchCode.Tag = 0
        cmbUnit.Tag = 0
        ' A new batch starts ticked, so it is saved with status 1.
        chkDeactive.Checked = True
        ' The default expiry is one year from today, for example today plus twelve months.
        dtpExpiry.Value = DateAdd(DateInterval.Year, 1, Date.Today)
        ' Guarded so an empty list is not given index 0.
        If cmbPrate.Items.Count > 0 Then cmbPrate.SelectedIndex = 0
        If cmbPacketPriceListPer.Items.Count > 0 Then cmbPacketPriceListPer.SelectedIndex = 0
        If cmbBoxPriceliSt.Items.Count > 0 Then cmbBoxPriceliSt.SelectedIndex = 0
    End Sub

    Private Sub FillRateBoxes(st As sqlControl, prate As TextBoxDCS, crate As TextBoxDCS, mrp As TextBoxDCS, mrpPer As TextBoxDCS,
                              s1 As TextBoxDCS, s2 As TextBoxDCS, s3 As TextBoxDCS, s4 As TextBoxDCS, s5 As TextBoxDCS,
                              p1 As TextBoxDCS, p2 As TextBoxDCS, p3 As TextBoxDCS, p4 As TextBoxDCS, p5 As TextBoxDCS)
        ' Amounts use the application's amount format; percentages are written as plain numbers. A
        ' null field becomes 0 through Val.
        prate.Text = Format(Val(st("Prate") & ""), DCSApp.GBizAmt)
        crate.Text = Format(Val(st("Crate") & ""), DCSApp.GBizAmt)
        mrp.Text = Format(Val(st("MRP") & ""), DCSApp.GBizAmt)
        mrpPer.Text = Val(st("mrpper") & "")
        s1.Text = Format(Val(st("Srate1") & ""), DCSApp.GBizAmt)
        s2.Text = Format(Val(st("Srate2") & ""), DCSApp.GBizAmt)
        s3.Text = Format(Val(st("Srate3") & ""), DCSApp.GBizAmt)
        s4.Text = Format(Val(st("Srate4") & ""), DCSApp.GBizAmt)
        s5.Text = Format(Val(st("Srate5") & ""), DCSApp.GBizAmt)
        p1.Text = Val(st("Srate1Per") & "")
        p2.Text = Val(st("Srate2Per") & "")
        p3.Text = Val(st("Srate3Per") & "")
        p4.Text = Val(st("Srate4Per") & "")
        p5.Text = Val(st("Srate5Per") & "")
    End Sub

    ''' <summary>Lists the item's batches (base unit rows) in the search grid; column 1 is the batch code.</summary>
    Private Sub FillBatchSearchGrid(ByVal ItemID As Long)
        Dim db As New sqlControl
        db.AddParam("@ItemID", ItemID)
        ' Only base unit rows are listed, giving one line per stock group in batch code order.
        db.Open("Select ItemStockGroupID,BatchCode,BatchUnique,MRP,Prate,Srate1,Expirydate from tblItemStock where UnitID=0 and ItemID=@ItemID order by BatchCode")
        DGVsearch.DataSource = db.sqlDT
        ' The group id stays in the grid's data for picking a row but is hidden from view.
        If DGVsearch.Columns.Contains("ItemStockGroupID") Then DGVsearch.Columns("ItemStockGroupID").Visible = False
    End Sub

    Private Sub frmItemBatch_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Lets the form's KeyDown see F5 and Escape before the focused control does.
            Me.KeyPreview = True
            Me.BackColor = My.Settings.MyBGColor
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Set by Loadwindow; the first activation afterwards places the cursor.</summary>
    Private mblnPlaceCursor As Boolean

    Private Sub frmItemBatch_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The batch code box takes the cursor for a new batch, the purchase rate for an edit; later
        ' activations (after a message) leave the cursor where it was put.
        If Not mblnPlaceCursor Then Exit Sub
        ' Cleared first so that activations after a message box leave the cursor alone.
        mblnPlaceCursor = False
        If txtBatchCode.Enabled And txtBatchCode.Visible Then
            txtBatchCode.Focus()
        ElseIf txtPrate.Enabled And txtPrate.Visible Then
            txtPrate.Focus()
        End If
    End Sub

    Private Sub frmItemBatch_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 saves and Escape closes, as in the other entry windows.
        If e.KeyCode = Keys.F5 Then
            ' Marked handled so the focused control does not process the key as well.
            e.Handled = True
            ' Goes through the same permission check and validation as a click on the button.
            cmdSave_Click(cmdSave, EventArgs.Empty)
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves the batch: a new batch gets a new stock group with one tblItemStock row per unit; an
    ''' edited batch has its rows rewritten in place. A batch created here is handed back to the
    ''' caller through myItemDetails.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Checked outside the Try; the permission asked for follows the current mode.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "ItemMaster", False, "") = False Then Exit Sub
        Try
            If Val(lblItemName.Tag & "") <= 0 Then Exit Sub
            ' An empty code is generated; the message only appears if generation also returns
            ' nothing.
            If Trim(txtBatchCode.Text) = "" Then txtBatchCode.Text = GetBatchCode()
            If Trim(txtBatchCode.Text) = "" Then
                MessageBox.Show("Enter batch code", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtBatchCode.Focus()
                Exit Sub
            End If
            ' Only the piece rates are checked for negative values.
            If Val(txtPrate.Text) < 0 Or Val(txtMRP.Text) < 0 Then
                MessageBox.Show("Rates cannot be negative", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Checked only when there is an MRP. With MRP 100, a sales rate of 105 is refused;
            ' with MRP 0 any sales rate passes.
            If Val(txtMRP.Text) > 0 And Val(txtSRate1.Text) > Val(txtMRP.Text) Then
                MessageBox.Show("Sales rate is higher than MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtSRate1.Focus()
                Exit Sub
            End If
            ' A result of "0" stops the save. An empty result falls back to the batch code with
            ' single quotes removed, so AB'12 becomes AB12.
            Dim strPiece As String = getbatchunique(Trim(txtBatchCode.Text), Val(txtMRP.Text), dtpExpiry.Value, mTabpage1, txtMRP)
            If strPiece = "0" Then Exit Sub
            If strPiece = "" Then strPiece = Replace(Trim(txtBatchCode.Text), "'", "")
            Dim strPacket As String = ""
            Dim strBox As String = ""
            ' Packet and box rows are written only when their tab is present and a code is typed.
            ' Otherwise their keys stay "", which skips their update and is passed as "" to
            ' InsertItemStock.
            If TabControl1.TabPages.Count >= 2 And Trim(txtPacketBatchCode.Text) <> "" Then
                strPacket = getbatchunique(Trim(txtPacketBatchCode.Text), Val(txtPacketMRP.Text), dtpExpiry.Value, mTabpage2, txtPacketMRP)
                If strPacket = "0" Then Exit Sub
                If strPacket = "" Then strPacket = Replace(Trim(txtPacketBatchCode.Text), "'", "")
            End If
            If TabControl1.TabPages.Count >= 3 And Trim(txtBoxBatchCode.Text) <> "" Then
                strBox = getbatchunique(Trim(txtBoxBatchCode.Text), Val(txtBoxMRP.Text), dtpExpiry.Value, mTabpage3, txtBoxMRP)
                If strBox = "0" Then Exit Sub
                If strBox = "" Then strBox = Replace(Trim(txtBoxBatchCode.Text), "'", "")
            End If
            ' A missing BatchID becomes one more than the largest in the table, so a maximum of 41
            ' gives 42.
            If cmbUnit.Tag Is Nothing OrElse Val(cmbUnit.Tag.ToString) <= 0 Then cmbUnit.Tag = Val(GetTableValue("tblItemStock", "isnull(Max(BatchID),0)+1") & "")

            Dim GroupID As Long
            If MblnEditMode Then
                GroupID = Val(lblBatchCode.Tag & "")
                ' The piece row is always rewritten; packet and box rows are rewritten only when
                ' their codes gave a key.
                UpdateItemStock(GroupID, 0, strPiece, txtBatchCode, txtPrate, txtCrate, txtMRP, txtMRPPer, txtSRate1, txtSRate2, txtSRate3, txtSRate4, txtSRate5, txtSRatePer1, txtSRatePer2, txtSRatePer3, txtSRatePer4, txtSRatePer5)
                If strPacket <> "" Then UpdateItemStock(GroupID, 1, strPacket, txtPacketBatchCode, txtPacketPrate, txtPacketCrate, txtPacketMRP, txtPacketPer, txtPacketSrate1, txtPacketSrate2, txtPacketSrate3, txtPacketSrate4, txtPacketSrate5, txtPacketSrate1Per, txtPacketSrate2Per, txtPacketSrate3Per, txtPacketSrate4Per, txtPacketSrate5Per)
                If strBox <> "" Then UpdateItemStock(GroupID, 2, strBox, txtBoxBatchCode, txtBoxPrate, txtBoxCrate, txtBoxMRP, txtBoxMRPPer, txtBoxSrate1, txtBoxSrate2, txtBoxSrate3, txtBoxSrate4, txtBoxSrate5, txtBoxSrate1Per, txtBoxSrate2Per, txtBoxSrate3Per, txtBoxSrate4Per, txtBoxSrate5Per)
            Else
                ' The duplicate check runs only for new batches and compares the piece key within
                ' the same item.
                Dim dup As New sqlControl
                dup.AddParam("@BatchUnique", strPiece)
                dup.AddParam("@ItemID", Val(lblItemName.Tag & ""))
                dup.Open("Select top 1 ItemStockID from tblItemStock where BatchUnique=@BatchUnique and ItemID=@ItemID")
                If Not dup.eof Then
                    MessageBox.Show("This batch already exists for the item.", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' The new group is one more than the largest existing group, so 17 gives 18; it is
                ' read before the transaction opens.
                GroupID = Val(GetTableValue("tblItemStock", "isnull(Max(ItemStockGroupID),0)+1") & "")
                cn.BeginTrans = True
                ' If the first insert fails, the transaction is rolled back and the window stays
                ' open.
                If Not InsertItemStock(1, GroupID, strPiece, strPacket, strBox) Then
                    cn.RollbackTrans = True
                    Exit Sub
                End If
                InsertItemStock(2, GroupID, strPiece, strPacket, strBox)
                InsertItemStock(3, GroupID, strPiece, strPacket, strBox)
                cn.CommitTrans = True
            End If

            ' The caller that opened this window for an item line picks the saved batch up from here.
            Dim newID As Long = Val(GetTableValue("tblItemStock", "ItemStockID", "where UnitID=0 and ItemStockGroupID=" & GroupID) & "")
            myItemDetails.ItemStockID = newID
            myItemDetails.ItemID = Val(lblItemName.Tag & "")
            myItemDetails.UnitID = 0
            myItemDetails.BatchUnique = strPiece
            myItemDetails.Prate = txtPrate.Text
            myItemDetails.MRP = txtMRP.Text
            ' Tells the caller whether an existing batch was edited or a new one saved.
            myItemDetails.Status = IIf(MblnEditMode, "Edited", "Saved")
            ' The batch now exists, so closing does not run the new-batch duplicate check on it.
            MblnEditMode = True
            lblBatchCode.Tag = GroupID
            ' A notice is shown for 3000 ms while the window closes.
            NotifyIcon("Batch", "Batch " & txtBatchCode.Text & " saved", 3000)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Rewrites the rates of one unit row of an existing batch group.</summary>
    Private Sub UpdateItemStock(GroupID As Long, UnitID As Integer, BatchUnique As String, code As TextBoxDCS, prate As TextBoxDCS, crate As TextBoxDCS, mrp As TextBoxDCS, mrpPer As TextBoxDCS,
                                s1 As TextBoxDCS, s2 As TextBoxDCS, s3 As TextBoxDCS, s4 As TextBoxDCS, s5 As TextBoxDCS,
                                p1 As TextBoxDCS, p2 As TextBoxDCS, p3 As TextBoxDCS, p4 As TextBoxDCS, p5 As TextBoxDCS)
        Dim db As New sqlControl
        ' Every number goes through Val, so a blank box is stored as 0.
        db.AddParam("@MRP", Val(mrp.Text))
        db.AddParam("@Prate", Val(prate.Text))
        db.AddParam("@Crate", Val(crate.Text))
        db.AddParam("@S1", Val(s1.Text))
        db.AddParam("@S2", Val(s2.Text))
        db.AddParam("@S3", Val(s3.Text))
        db.AddParam("@S4", Val(s4.Text))
        db.AddParam("@S5", Val(s5.Text))
        db.AddParam("@P1", Val(p1.Text))
        db.AddParam("@P2", Val(p2.Text))
        db.AddParam("@P3", Val(p3.Text))
        db.AddParam("@P4", Val(p4.Text))
        db.AddParam("@P5", Val(p5.Text))
        db.AddParam("@MRPPer", Val(mrpPer.Text))
        ' Only the date part of the expiry is stored.
        db.AddParam("@Expiry", dtpExpiry.Value.Date)
        ' Serials, expiry, rate basis and status come from the piece tab for every unit, so packet
        ' and box rows get the same values as the piece row.
        db.AddParam("@Sl1", txtSerielNo1.Text)
        db.AddParam("@Sl2", txtSerialNo2.Text)
        db.AddParam("@Sl3", txtSerialNo3.Text)
        ' The rate basis is stored as its list index, the same index Loadwindow selects again.
        db.AddParam("@DiscMode", cmbPrate.SelectedIndex)
        db.AddParam("@Active", IIf(chkDeactive.Checked, 1, 0))
        db.AddParam("@GroupID", GroupID)
        db.AddParam("@UnitID", UnitID)
        ' Rows are matched by group and unit. A packet or box code typed for a group that has no
        ' such row updates nothing.
        db.Execute("Update tblItemStock set MRP=@MRP,Prate=@Prate,Crate=@Crate,Srate1=@S1,Srate2=@S2,Srate3=@S3,Srate4=@S4,Srate5=@S5," &
                   "Srate1Per=@P1,Srate2Per=@P2,Srate3Per=@P3,Srate4Per=@P4,Srate5Per=@P5,mrpper=@MRPPer,Expirydate=@Expiry,SerialNo1=@Sl1,SerialNo2=@Sl2,SerialNo3=@Sl3,DiscMode=@DiscMode,ActiveStatus=@Active " &
                   "where ItemStockGroupID=@GroupID and UnitID=@UnitID")
    End Sub
End Class
