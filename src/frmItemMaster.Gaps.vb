Imports DCSCustomControls

Partial Public Class frmItemMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the item (F5). A name is required, and the code, which takes the name when left empty,
    ''' must be no other item's; so must a batch code typed on the rates page. The rates page gives
    ''' the item its one stock row. An item whose batches are made in the second step gets the batch
    ''' window once it is first saved. A new entry then starts, and an edit closes the window.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If CheckUserPermission(IIf(MblnEditMode = True, UserActivity.UpdateEntry, UserActivity.new_Entry), "ItemMaster", False, "") = False Then Exit Sub
        Try
            txtItemName.Text = Trim(txtItemName.Text)
            If txtItemName.Text = "" Then
                MessageBox.Show("Please Enter Item Name.")
                txtItemName.Focus()
                Exit Sub
            End If
            If Trim(txtItemCode.Text) = "" Then txtItemCode.Text = txtItemName.Text
            txtItemCode.Text = Trim(txtItemCode.Text)
            Dim db As New sqlControl
            db.AddParam("@ItemCode", txtItemCode.Text)
            db.AddParam("@ItemID", Val(txtItemCode.Tag & ""))
            db.Open("Select ItemName from tblItemMaster where ItemCode=@ItemCode and ItemID<>@ItemID")
            If Not db.eof Then
                MessageBox.Show("Item Code Already Exists for " & db("ItemName").ToString, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtItemCode.Focus()
                Exit Sub
            End If
            If cmbUnit.SelectedIndex < 0 Then
                MessageBox.Show("Please Select Unit.")
                cmbUnit.Enabled = True
                cmbUnit.Focus()
                Exit Sub
            End If
            If cmbBatchMode.SelectedIndex < 0 Then cmbBatchMode.SelectedIndex = 0
            Dim blnRates As Boolean = tabRates.SelectedTab Is ItemRates
            If blnRates AndAlso Not MbatchEditMode AndAlso BatchCodeOwner(Trim(txtBatchCode.Text)) <> "" Then
                MessageBox.Show("Batchcode already Exist for item : " & BatchCodeOwner(Trim(txtBatchCode.Text)), My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtBatchCode.Focus()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            Dim Item As New clsItem(Me)
            If blnRates Then
                Item.BatchDetails.Add(New clsBatchDetails(MbatchEditMode, 0, Val(txtBatchCode.Tag & ""), Trim(txtBatchCode.Text), Val(txtMRP.Text), Val(txtPrate.Text),
                                                          Val(txtSRate1.Text), Val(txtSRate2.Text), Val(txtSRate3.Text), Val(txtSRate4.Text), Val(txtSRate5.Text), Math.Max(0, cmbPrate.SelectedIndex),
                                                          Val(txtSRate1Per.Text), Val(txtSRate2Per.Text), Val(txtSRate3Per.Text), Val(txtSRate4Per.Text), Val(txtSRate5Per.Text)))
            End If
            If Item.Save(MblnEditMode) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' A new item is found again by its code, which no other item has.
            Dim lngItemID As Long = Val(txtItemCode.Tag & "")
            If MblnEditMode = False Then
                db.AddParam("@ItemCode", txtItemCode.Text)
                db.Open("Select ItemID from tblItemMaster where ItemCode=@ItemCode")
                lngItemID = Val(db("ItemID") & "")
            End If
            ' The online shop fields are not part of clsItem.
            db.AddParam("@ItemID", lngItemID)
            db.AddParam("@onlinemrp", Val(txtOnlineMRP.Text))
            db.AddParam("@onlineprice", Val(txtOnlinePrice.Text))
            db.AddParam("@onlinewholesalePrice", Val(txtOnlineWholeSalePrice.Text))
            db.AddParam("@onlineofferPrice", Val(txtOnlineOfferPrice.Text))
            db.AddParam("@onlineofferStartOn", dtpOnlineOfferStartOn.Value.Date)
            db.AddParam("@onlineofferExpOn", dtpOnlineOfferExpOn.Value.Date)
            db.AddParam("@onlineminimumQuantity", Val(txtOnlineMOQ.Text))
            db.AddParam("@onlinerating", Val(txtOnlineRating.Text))
            db.AddParam("@onlinewarrantyterms", txtOnlineWarranty.Text)
            db.Execute("Update tblItemMaster set onlinemrp=@onlinemrp,onlineprice=@onlineprice,onlinewholesalePrice=@onlinewholesalePrice,onlineofferPrice=@onlineofferPrice," &
                       "onlineofferStartOn=@onlineofferStartOn,onlineofferExpOn=@onlineofferExpOn,onlineminimumQuantity=@onlineminimumQuantity,onlinerating=@onlinerating,onlinewarrantyterms=@onlinewarrantyterms where ItemID=@ItemID")

            ' The photo is kept under the item's id and code; one not stored yet is added.
            If PtbPhoto.Tag & "" = "YESIMAGE" Then
                If MblnEditMode = False OrElse UpdateImageBinary(lngItemID, txtItemCode.Text, "Item", PtbPhoto) = 0 Then
                    SaveImageBinary(lngItemID, txtItemCode.Text, "Item", PtbPhoto)
                End If
            End If
            writeuserlog(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), txtItemCode.Text & " " & txtItemName.Text, "",
                         IIf(MblnEditMode, "Updated Item ", "Insert New Item ") & txtItemCode.Text & " " & txtItemName.Text, 502, 502, txtItemCode.Text, lngItemID, "ItemMaster")
            ' With the memory on, the next new item starts with this one's rate basis, batch mode and HSN.
            If chkMemory.Checked Then
                SaveSetting(Application.ProductName, "Solbedex", "ItemMasterPLMode", Math.Max(0, cmbPrate.SelectedIndex))
                SaveSetting(Application.ProductName, "Solbedex", "ItemMasterBatchMode", cmbBatchMode.SelectedIndex)
                SaveSetting(Application.ProductName, "Solbedex", "ItemMasterHSNCODE", cmbHSN.ItemData(cmbHSN.SelectedIndex))
            End If
            Me.Cursor = Cursors.Default

            If MblnEditMode = False Then
                If Not blnRates Then
                    frmItemBatch.Loadwindow(False, 0, lngItemID)
                    frmItemBatch.ShowDialog()
                End If
                ClearControl()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the rates page or the batches page of tabRates. An item of a single-barcode mode
    ''' (Normal Item, BoardRate Product) whose unit has one level takes the rates of its one stock
    ''' row here. Any other batch mode, or a unit with packet and box levels, has its batches and
    ''' rates made in the second step, the batch window. Without batch codes every item is a normal
    ''' item. A batch code already saved stays as it is.
    ''' </summary>
    Private Sub BAtchTabShowHideHandle()
        Try
            tabRates.HideTabs = True
            Dim strMode As String = clsBatchModes.NormalItem
            If DCSApp.blnBatchCode AndAlso cmbBatchMode.SelectedIndex >= 0 Then strMode = cmbBatchMode.Text
            If (strMode = clsBatchModes.NormalItem Or strMode = clsBatchModes.BoardRateProductSingleBarcode) And Val(cmbUnit.ItemDataString(cmbUnit.SelectedIndex)) <= 1 Then
                tabRates.SelectedTab = ItemRates
            Else
                tabRates.SelectedTab = ExistingBatch
            End If
            txtBatchCode.Enabled = Not MbatchEditMode
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>The name of another item that has a stock row with this batch code, or "".</summary>
    Private Function BatchCodeOwner(ByVal strBatchCode As String) As String
        If strBatchCode = "" Then Return ""
        Dim db As New sqlControl
        db.AddParam("@BatchCode", strBatchCode)
        db.AddParam("@ItemID", Val(txtItemCode.Tag & ""))
        db.Open("Select top 1 tblItemMaster.ItemName from tblItemStock inner join tblItemMaster on tblItemStock.ItemID=tblItemMaster.ItemID where tblItemStock.BatchCode=@BatchCode and tblItemStock.ItemID<>@ItemID")
        If db.eof Then Return ""
        Return db("ItemName").ToString
    End Function

    Private Sub BtnCreateNewBatch_Click(sender As Object, e As EventArgs) Handles BtnCreateNewBatch.Click
        Try
            If Val(txtItemCode.Tag & "") <= 0 Then Exit Sub
            frmItemBatch.Loadwindow(False, 0, CInt(Val(txtItemCode.Tag)))
            frmItemBatch.ShowDialog()
            Call FILLBATCHCODE(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub BtnItemHistory_Click(sender As Object, e As EventArgs) Handles BtnItemHistory.Click
        Try
            If Val(txtItemCode.Tag & "") <= 0 Then Exit Sub
            LoadForm("ITEMANALYSIS", True, Val(txtItemCode.Tag), False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "ItemMaster", 0, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub PtbPhoto_Click(sender As Object, e As EventArgs) Handles PtbPhoto.Click
        btnBrowse_Click(sender, e)
    End Sub

    Private Sub chkMemory_Click(sender As Object, e As EventArgs) Handles chkMemory.Click
        SaveSetting(Application.ProductName, "Solbedex", "ItemMasterMEMORY", IIf(chkMemory.Checked, 1, 0))
    End Sub

    Private Sub btn_MouseHover(sender As Object, e As EventArgs) Handles BtnCreateNewBatch.MouseHover, BtnItemHistory.MouseHover, btnBatchCode.MouseHover, btnBrowse.MouseHover, btnCategory.MouseHover, btnClose.MouseHover, btnDeletePhoto.MouseHover, btnDepartment.MouseHover, btnHSNCode.MouseHover, btnManufacturer.MouseHover, btnProductGroup.MouseHover, btnSave.MouseHover, btnSearch.MouseHover, btnSettings.MouseHover
        Dim tips As New Dictionary(Of Object, String) From {
            {BtnCreateNewBatch, "Click here to create a new batch with its rates for this item"},
            {BtnItemHistory, "Click here to see the history (item analysis) of this item"},
            {btnBatchCode, "Click here to create a new unit"},
            {btnBrowse, "Click here to choose the photo of the item"},
            {btnCategory, "Click here to create a new category"},
            {btnClose, "Click here to close this window"},
            {btnDeletePhoto, "Click here to remove the photo"},
            {btnDepartment, "Click here to create a new department"},
            {btnHSNCode, "Click here to create a new HSN code / tax slab. F3 is the keyboard shortcut"},
            {btnManufacturer, "Click here to create a new manufacturer"},
            {btnProductGroup, "Click here to create a new product group"},
            {btnSave, "Click here to save the item.F5 is the keyboard shortcut"},
            {btnSearch, "To open search window of existing items"},
            {btnSettings, "Click here to open the settings of this window"}}
        ToolTip1.Show(tips(sender), CType(sender, Control))
    End Sub

    Private Sub cmbBatchMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBatchMode.SelectedIndexChanged, cmbUnit.SelectedIndexChanged
        BAtchTabShowHideHandle()
    End Sub

    ''' <summary>Typed text that names no entry of the list is cleared, so only a listed entry is saved.</summary>
    Private Sub cmbMaster_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbBatchMode.Validating, cmbDepartment.Validating, cmbHSN.Validating, cmbUnit.Validating, cmbcategory.Validating, cmbmanufacturer.Validating
        e.Cancel = AutoCompleteCombovalidate(CType(sender, ComboBox), "ItemMaster", "")
        If sender Is cmbHSN Then settaxclass()
    End Sub

    ''' <summary>The unit last chosen is the unit of the next new item (ClearControl reads it).</summary>
    Private Sub cmbUnit_Validated(sender As Object, e As EventArgs) Handles cmbUnit.Validated
        If cmbUnit.SelectedIndex >= 0 Then SaveSetting(Application.ProductName, "Solbedex", "ItemMasterUNIT", cmbUnit.ItemData(cmbUnit.SelectedIndex))
    End Sub

    ''' <summary>Enter goes on to the next box; F3 opens the master of the list, as it does for HSN codes.</summary>
    Private Sub cmb_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbDepartment.KeyDown, cmbPrate.KeyDown, cmbProductGroup.KeyDown, cmbUnit.KeyDown, cmbcategory.KeyDown, cmbmanufacturer.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        ElseIf e.KeyCode = Keys.F3 Then
            If sender Is cmbDepartment Then btnDepartment_Click(sender, e)
            If sender Is cmbProductGroup Then btnProductGroup_Click(sender, e)
            If sender Is cmbUnit Then btnBatchCode_Click(sender, e)
            If sender Is cmbcategory Then btnCategory_Click(sender, e)
            If sender Is cmbmanufacturer Then btnManufacturer_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' These choices are read when the item is saved (clsItem.New); a change needs nothing else on
    ''' the window. So is the Unicode name.
    ''' </summary>
    Private Sub ReadOnSave_Changed(sender As Object, e As EventArgs) Handles cmbcategory.SelectedIndexChanged, cmbmanufacturer.SelectedIndexChanged, cmbProductGroup.SelectedIndexChanged, txtItemNameUnicode.TextChanged
    End Sub

    Private Sub cmbmanufacturer_GotFocus(sender As Object, e As EventArgs) Handles cmbmanufacturer.GotFocus
        If cmbmanufacturer.SelectedIndex < 0 AndAlso cmbmanufacturer.Items.Count > 0 Then cmbmanufacturer.DroppedDown = True
    End Sub

    ''' <summary>A basis the user picks applies at once (loading a record sets it without recalculating).</summary>
    Private Sub cmbPrate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPrate.SelectedIndexChanged
        If cmbPrate.Focused Then calculateRate()
    End Sub

    Private Sub txtPrate_TextChanged(sender As Object, e As EventArgs) Handles txtPrate.TextChanged
        calculateRate()
    End Sub

    ''' <summary>
    ''' A percentage the user types gives its rate. Percentages loaded with a record leave the saved
    ''' rates as they are.
    ''' </summary>
    Private Sub txtSRatePer_TextChanged(sender As Object, e As EventArgs) Handles txtSRate1Per.TextChanged, txtSRate2Per.TextChanged, txtSRate3Per.TextChanged, txtSRate4Per.TextChanged, txtSRate5Per.TextChanged
        If CType(sender, Control).Focused Then calculateRate()
    End Sub

    ''' <summary>The rates page hands the focus on to its first entry box.</summary>
    Private Sub tabRates_GotFocus(sender As Object, e As EventArgs) Handles tabRates.GotFocus
        If tabRates.SelectedTab Is ItemRates Then
            If txtBatchCode.Visible And txtBatchCode.Enabled Then txtBatchCode.Focus() Else txtPrate.Focus()
        ElseIf BtnCreateNewBatch.Visible Then
            BtnCreateNewBatch.Focus()
        Else
            dgvBatchDetails.Focus()
        End If
    End Sub

    Private Sub txtBatchCode_TextChanged(sender As Object, e As EventArgs) Handles txtBatchCode.TextChanged
        txtBatchCode.ForeColor = If(Not MbatchEditMode AndAlso BatchCodeOwner(Trim(txtBatchCode.Text)) <> "", Color.Red, Color.Black)
    End Sub

    Private Sub txtBatchCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBatchCode.Validating
        Try
            If MbatchEditMode Then Exit Sub
            Dim msg As String = BatchCodeOwner(Trim(txtBatchCode.Text))
            If msg <> "" Then
                MessageBox.Show("Batchcode already Exist for item : " & msg, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtBatchCode.SelectionLength = Len(txtBatchCode.Text)
                e.Cancel = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>A code, part number or UPC that another item already has turns red.</summary>
    Private Sub txtCodes_TextChanged(sender As Object, e As EventArgs) Handles txtItemCode.TextChanged, txtPartCode.TextChanged, txtUPC.TextChanged
        Dim txt As TextBoxDCS = CType(sender, TextBoxDCS)
        Dim blnUsed As Boolean = False
        If Trim(txt.Text) <> "" Then
            Dim db As New sqlControl
            db.ShowExceptionAutomatically = False
            db.AddParam("@Value", Trim(txt.Text))
            db.AddParam("@ItemID", Val(txtItemCode.Tag & ""))
            db.Open("Select top 1 ItemID from tblItemMaster where " & If(sender Is txtItemCode, "ItemCode", If(sender Is txtPartCode, "PLUNo", "UPC")) & "=@Value and ItemID<>@ItemID")
            blnUsed = Not db.eof
        End If
        txt.ForeColor = If(blnUsed, Color.Red, Color.Black)
    End Sub

    ''' <summary>While a name is typed, the items with a name like it are listed (Search Items).</summary>
    Private Sub txtItemName_TextChanged(sender As Object, e As EventArgs) Handles txtItemName.TextChanged
        Try
            If Not txtItemName.Focused Then Exit Sub
            tlpDuplicateItems.Visible = True
            If Trim(txtItemName.Text) = "" Then
                dgvDuplicateItems.DataSource = Nothing
                Exit Sub
            End If
            Dim db As New sqlControl
            db.ShowExceptionAutomatically = False
            db.AddParam("@ItemName", "%" & Trim(txtItemName.Text) & "%")
            db.AddParam("@ItemID", Val(txtItemCode.Tag & ""))
            db.Open("Select top 50 ItemID,ItemCode,ItemName from tblItemMaster where ItemName like @ItemName and ItemID<>@ItemID order by ItemName")
            dgvDuplicateItems.DataSource = db.sqlDT
            If dgvDuplicateItems.Columns.Contains("ItemID") Then dgvDuplicateItems.Columns("ItemID").Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>An item double-clicked in the list is opened here for editing.</summary>
    Private Sub dgvDuplicateItems_DoubleClick(sender As Object, e As EventArgs) Handles dgvDuplicateItems.DoubleClick, dgvDuplicateItems.CellContentDoubleClick
        Try
            If dgvDuplicateItems.CurrentRow Is Nothing OrElse Not dgvDuplicateItems.Columns.Contains("ItemID") Then Exit Sub
            Dim lngItemID As Long = Val(dgvDuplicateItems.CurrentRow.Cells("ItemID").Value & "")
            ' Both events come with one double-click; the second finds the item already loaded.
            If lngItemID <= 0 Or lngItemID = Val(txtItemCode.Tag & "") Then Exit Sub
            Loadwindow(True, lngItemID)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>A click in the Unicode name fills it as getting the focus does.</summary>
    Private Sub txtItemNameUnicode_MouseUp(sender As Object, e As MouseEventArgs) Handles txtItemNameUnicode.MouseUp
        txtItemNameUnicode_GotFocus(sender, e)
    End Sub

End Class
