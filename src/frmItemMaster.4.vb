' Resets the item master form to a blank entry state, maps the F5 and Insert keys, and shapes the
' form's layout from the stored general settings of voucher type 502. loadgeneralsettings fills
' cmbBatchMode and hides every field whose flag name is missing from that settings text, then
' collapses the hidden rows of tlpItemColumns_D. ClearControl assigns cmbBatchMode.SelectedIndex,
' and any index needs that list to be filled first. ClearControl also reads per-user values saved
' under the application's product name. When the memory checkbox is on, these restore the last
' unit, HSN code, batch mode and purchase rate mode. Both methods catch every exception and show
' its message instead of letting it escape.
Imports System.Drawing.Imaging
Imports DCSCustomControls
Imports BSDateLibrary

Partial Public Class frmItemMaster
    Inherits Form

    ''' <summary>
    ''' Brings the form back to a new-item state. The rate, batch, photo and status fields are
    ''' cleared on every call. The classification and limit fields are cleared only when chkMemory
    ''' is off, so consecutive items can share them.
    ''' </summary>
    Private Sub ClearControl()
        Try

            tabRates.HideTabs = True
            MbatchEditMode = False
            txtItemCode.Tag = 0
            txtItemCode.Text = ""
            txtItemName.Text = ""
            ' Each row of DCSApp.Pricelist gives the caption in column 0 and a visibility flag in
            ' column 2. Val turns an empty or non-numeric flag into 0, which hides the label, the
            ' text box and the layout panel together. For example, a row with column 2 set to "1"
            ' shows SRate1, and a row with "0" hides it.
            lblSrate1.Text = DCSApp.Pricelist(0, 0).ToString
            lblSrate1.Visible = If(Val(DCSApp.Pricelist(0, 2)) = 0, False, True)
            txtSRate1.Visible = If(Val(DCSApp.Pricelist(0, 2)) = 0, False, True)
            tlpSrate1.Visible = If(Val(DCSApp.Pricelist(0, 2)) = 0, False, True)

            lblSRate2.Text = DCSApp.Pricelist(1, 0).ToString
            lblSRate2.Visible = If(Val(DCSApp.Pricelist(1, 2)) = 0, False, True)
            txtSRate2.Visible = If(Val(DCSApp.Pricelist(1, 2)) = 0, False, True)
            tlpSrate2.Visible = txtSRate2.Visible

            lblSrate3.Text = DCSApp.Pricelist(2, 0).ToString
            lblSrate3.Visible = If(Val(DCSApp.Pricelist(2, 2)) = 0, False, True)
            txtSRate3.Visible = If(Val(DCSApp.Pricelist(2, 2)) = 0, False, True)
            tlpSrate3.Visible = txtSRate3.Visible

            lblSrate4.Text = DCSApp.Pricelist(3, 0).ToString
            lblSrate4.Visible = If(Val(DCSApp.Pricelist(3, 2)) = 0, False, True)
            txtSRate4.Visible = If(Val(DCSApp.Pricelist(3, 2)) = 0, False, True)
            tlpSrate4.Visible = txtSRate4.Visible

            lblSrate5.Text = DCSApp.Pricelist(4, 0).ToString
            lblSrate5.Visible = If(Val(DCSApp.Pricelist(4, 2)) = 0, False, True)
            txtSRate5.Visible = If(Val(DCSApp.Pricelist(4, 2)) = 0, False, True)
            tlpSrate5.Visible = txtSRate5.Visible
            ' When BlnPriceList is set, the MRP caption and visibility come from price list row 5,
            ' in the same way as the sale rates; otherwise the fixed caption MRP is always shown.
            If DCSApp.BlnPriceList = True Then
                lblMRP.Text = DCSApp.Pricelist(5, 0).ToString
                lblMRP.Visible = If(Val(DCSApp.Pricelist(5, 2)) = 0, False, True)
                txtMRP.Visible = If(Val(DCSApp.Pricelist(5, 2)) = 0, False, True)
                txtMRP.Visible = If(Val(DCSApp.Pricelist(5, 2)) = 0, False, True)
            Else
                lblMRP.Text = "MRP"
                lblMRP.Visible = True
                txtMRP.Visible = True
                txtMRP.Visible = True
            End If

            ' GetSetting reads a per-user value stored under the product name and the section
            ' Solbedex, and returns the default 0 when the key is missing. This line can only turn
            ' the memory checkbox on; it never clears it.
            If Val(GetSetting(Application.ProductName, "Solbedex", "ItemMasterMEMORY", 0)) = 1 Then chkMemory.CheckState = CheckState.Checked
            If chkMemory.Checked = True Then
                ' Restores the saved purchase rate mode and batch mode by index. A saved index
                ' beyond the end of either list throws, and the catch then skips the rest of the
                ' reset.
                cmbPrate.SelectedIndex = Val(GetSetting(Application.ProductName, "Solbedex", "ItemMasterPLMode", 0))
                cmbBatchMode.SelectedIndex = Val(GetSetting(Application.ProductName, "Solbedex", "ItemMasterBatchMode", 0))

                ' A saved HSN code above 0 selects that entry, and settaxclass is called straight
                ' away so the tax class follows the restored code.
                If Val(GetSetting(Application.ProductName, "Solbedex", "ItemMasterHSNCODE", 0)) > 0 Then
                    cmbHSN.SelectItem(Convert.ToInt32(GetSetting(Application.ProductName, "Solbedex", "ItemMasterHSNCODE", 0)))

                    settaxclass()
                End If
                If Val(GetSetting(Application.ProductName, "Solbedex", "ItemMasterUNIT", 0)) > 0 Then cmbUnit.SelectItem(Convert.ToInt32(GetSetting(Application.ProductName, "Solbedex", "ItemMasterUNIT", 0)))
            End If
            ' The saved unit is applied here whether or not memory is on.
            If Val(GetSetting(Application.ProductName, "Solbedex", "ItemMasterUNIT", 0)) > 0 Then cmbUnit.SelectItem(Convert.ToInt32(GetSetting(Application.ProductName, "Solbedex", "ItemMasterUNIT", 0)))

            tabRates.HideTabs = True
            PtbPhoto.Image = My.Resources.itemimage
            PtbPhoto.Tag = "NOIMAGE"


            cboMeasurement.Visible = False
            lblMeasurement.Visible = False
            If DCSApp.BlnExpiry = False Then tgsExpiry.Visible = False


            ' The batch code row is shown only when DCSApp.blnBatchCode is set.
            tlpBatchCode.Visible = DCSApp.blnBatchCode
            txtBatchCode.Enabled = True


            BAtchTabShowHideHandle()
            tgsActive.Checked = True
            tgsActive.Tag = "1"

            ' With memory on, the classification, limit, online and text fields keep the previous
            ' item's values. Only the rate and batch fields further down are cleared in both
            ' cases.
            If chkMemory.Checked = True Then

            Else
                txtROL.Text = ""
                txtMinQty.Text = ""
                txtMaxQty.Text = ""
                txtMinRate.Text = ""
                txtMaxRate.Text = ""
                TxtRack.Text = ""
                txtAgentCommission.Text = ""

                txtOnlineMOQ.Text = ""
                txtOnlineMRP.Text = ""
                txtOnlineOfferPrice.Text = ""
                txtOnlinePrice.Text = ""
                txtOnlineRating.Text = ""
                txtOnlineWarranty.Text = ""
                txtOnlineWholeSalePrice.Text = ""
                dtpOnlineOfferStartOn.Text = ""
                dtpOnlineOfferExpOn.Text = ""

                txtAddCharges.Text = ""

                txtPartCode.Text = ""
                cmbProductType.SelectedIndex = 0
                cmbBatchMode.SelectedIndex = 0

                cmbPrate.SelectedIndex = 0

                txtProductDescription.Text = ""
                txtItemNameUnicode.Text = ""
                txtItemCodeUniCode.Text = ""
                txtNotes.Text = ""


                cboMeasurement.Text = "WEIGHT"

                ' Index 0 picks the first entry of each list. cmbUnit is reset only when an entry
                ' after the first is selected, so a cleared unit selection stays cleared.
                If cmbmanufacturer.Items.Count > 0 Then cmbmanufacturer.SelectedIndex = 0
                cmbcategory.SelectedIndex = 0
                cmbDepartment.SelectedIndex = 0
                If cmbUnit.SelectedIndex > 0 Then cmbUnit.SelectedIndex = 0
            End If
            ' Index 0 is selected before SelectItem looks for the LOCAL entry, so the product
            ' group already has a selection before that lookup.
            If cmbProductGroup.Items.Count > 0 Then
                cmbProductGroup.SelectedIndex = 0
                cmbProductGroup.SelectItem("LOCAL")
            End If
            ' An HSN left unselected by the steps above falls back to the first entry, and the tax
            ' class is recomputed to match it.
            If cmbHSN.SelectedIndex < 0 Then
                cmbHSN.SelectedIndex = 0
                settaxclass()
            End If

            ' The batch, MRP, purchase rate and sale rate fields are reset whatever the memory
            ' setting is, so no price carries over to the next item.
            txtBatchCode.Tag = 0
            txtBatchCode.Text = 0
            txtMRP.Text = ""
            txtMRP.Tag = ""
            txtPrate.Text = "0"
            txtPrate.Text = ""
            txtBatchCode.Text = ""
            txtBatchCode.Tag = 0
            txtSRate1.Text = ""
            txtSRate2.Text = ""
            txtSRate3.Text = ""
            txtSRate4.Text = ""
            txtSRate5.Text = ""
            txtSRate1Per.Text = ""
            txtSRate2Per.Text = ""
            txtSRate3Per.Text = ""
            txtSRate4Per.Text = ""
            txtSRate5Per.Text = ""
            tgsExpiry.Enabled = True


            ' Runs a second time because the batch mode and product type selections can change
            ' between the first call and this point.
            BAtchTabShowHideHandle()

            ' These guards cover the memory branch, which skips the product type and measurement
            ' defaults that the other branch sets.
            If cmbProductType.SelectedIndex < 0 Then cmbProductType.SelectedIndex = 0
            If cboMeasurement.Text = "" Then cboMeasurement.Text = "WEIGHT"

            txtItemName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' F5 saves through the same handler as the Save button, with the form passed as the sender.
    ''' Insert without Shift enables cmbUnit again. The form's KeyDown sees keys typed into child
    ''' controls only when KeyPreview is on.
    ''' </summary>
    Private Sub frmItemMaster_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then
            btnSave_Click(Me, e)
        ElseIf e.KeyCode = Keys.Insert And e.Shift = False Then
            cmbUnit.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the GeneralSettings text of voucher type 502 and treats it as a set of flags found by
    ''' substring search. A flag name that is present keeps its field, and a missing one hides it.
    ''' The method then rebuilds the batch mode list and compacts tlpItemColumns_D so hidden rows
    ''' take up no space.
    ''' </summary>
    Private Sub loadgeneralsettings()
        Dim GeneralSetting As String
        Try
            ' Load runs this before anything else has given the field rs its sqlControl.
            rs = New sqlControl
            ' Only the first returned row is read. With no row, every field keeps its visibility
            ' and the batch list falls back to all five modes further down.
            rs.Open("select GeneralSettings from tblVchType where VchTypeId=502")
            ' Clearing first means a repeated call does not add the batch modes twice.
            cmbBatchMode.Items.Clear()
            If Not rs.eof Then
                GeneralSetting = rs("generalSettings")

                If GeneralSetting <> "" Then
                    ' Batch modes are offered only when batch codes are on, and only for the flags
                    ' that are present. They are always added in the fixed order 0 to 4.
                    If DCSApp.blnBatchCode Then
                        If InStr(GeneralSetting, "blnNormalItemSingleBarcode") > 0 Then cmbBatchMode.Items.Add(New MyList(BatchMode.NormalItem, 0, BatchMode.NormalItem))
                        If InStr(GeneralSetting, "blnBoardRateProductSingleBarcode") > 0 Then cmbBatchMode.Items.Add(New MyList(BatchMode.BoardRateProductSingleBarcode, 1, BatchMode.BoardRateProductSingleBarcode))
                        If InStr(GeneralSetting, "blnBatchWithSingleMRP") > 0 Then cmbBatchMode.Items.Add(New MyList(BatchMode.BatchWithSingleMRP, 2, BatchMode.BatchWithSingleMRP))
                        If InStr(GeneralSetting, "blnBatchWithMultiMRP") > 0 Then cmbBatchMode.Items.Add(New MyList(BatchMode.BatchWithMultiMRP, 3, BatchMode.BatchWithMultiMRP))
                        ' InStr also finds blnBatchWithMultiMRP inside
                        ' blnBatchWithMultiMRP&Expiry. A settings text that holds only the expiry
                        ' flag therefore adds both the multi MRP mode and its expiry variant.
                        If InStr(GeneralSetting, "blnBatchWithMultiMRP&Expiry") > 0 Then cmbBatchMode.Items.Add(New MyList(BatchMode.BatchWithMultiMRPExpiry, 4, BatchMode.BatchWithMultiMRPExpiry))

                    End If
                    ' InStr returns 0 when the flag is absent, so <= 0 means missing. Each missing
                    ' flag hides the label and the input together, and, where there is one, the
                    ' button beside them.
                    If InStr(GeneralSetting, "blnmanufacturer") <= 0 Then
                        lblItemMasterManufacture.Visible = False
                        cmbmanufacturer.Visible = False
                        btnManufacturer.Visible = False

                    End If
                    If InStr(GeneralSetting, "blnCategory") <= 0 Then
                        lblItemMasterCategory.Visible = False
                        cmbcategory.Visible = False
                        btnCategory.Visible = False
                    End If

                    If InStr(GeneralSetting, "blnDepartment") <= 0 Then
                        lblItemMasterDepartment.Visible = False
                        cmbDepartment.Visible = False
                        btnDepartment.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnProductGroup") <= 0 Then
                        lblProductGroup.Visible = False
                        cmbProductGroup.Visible = False
                        btnProductGroup.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnunit") <= 0 Then
                        lblItemMasterUnit.Visible = False
                        cmbUnit.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnUnicodeItemcode") <= 0 Then
                        lblUniItemCode.Visible = False
                        txtItemCodeUniCode.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnUnicodeItemName") <= 0 Then
                        lblUniItemName.Visible = False
                        txtItemNameUnicode.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnProductDescription") <= 0 Then
                        lblProductDescription.Visible = False
                        txtProductDescription.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnProductType") <= 0 Then
                        lblProductType.Visible = False
                        cmbProductType.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnROL") <= 0 Then
                        lblROL.Visible = False
                        txtROL.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnPartNumber") <= 0 Then
                        lblItemMasterPartNo.Visible = False
                        txtPartCode.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnUAC") <= 0 Then
                        lblUPC.Visible = False
                        txtUPC.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnNotes") <= 0 Then
                        lblNotes.Visible = False
                        txtNotes.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnMinimumqty") <= 0 Then
                        lblMinqty.Visible = False
                        txtMinQty.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnMaximumqty") <= 0 Then
                        lblMaximumQty.Visible = False
                        txtMaxQty.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnMinimumRate") <= 0 Then
                        lblMinRate.Visible = False
                        txtMinRate.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnMaximumRate") <= 0 Then
                        lblMaxRate.Visible = False
                        txtMaxRate.Visible = False
                    End If

                    If InStr(GeneralSetting, "blnRack") <= 0 Then
                        lblRack.Visible = False
                        TxtRack.Visible = False
                    End If

                    ' The online selling fields follow the same rule. Each flag controls one input
                    ' and its label, and the two date pickers are included.
                    If InStr(GeneralSetting, "blnOnlineMOQ") <= 0 Then
                        txtOnlineMOQ.Visible = False
                        lblOnlineMOQ.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnOnlineMRP") <= 0 Then
                        txtOnlineMRP.Visible = False
                        lblOnlineMRP.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnOnlineOfferPrice") <= 0 Then
                        txtOnlineOfferPrice.Visible = False
                        lblOnlineOfferPrice.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnOnlinePrice") <= 0 Then
                        txtOnlinePrice.Visible = False
                        lblOnlinePrice.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnOnlineRating") <= 0 Then
                        txtOnlineRating.Visible = False
                        lblOnlineRating.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnOnlineWarranty") <= 0 Then
                        txtOnlineWarranty.Visible = False
                        lblOnlineWarranty.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnOnlineWholeSalePrice") <= 0 Then
                        txtOnlineWholeSalePrice.Visible = False
                        lblOnlineWholeSalePrice.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnOnlineOfferStartOn") <= 0 Then
                        dtpOnlineOfferStartOn.Visible = False
                        lblOnlineOfferStartOn.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnOnlineOfferExpOn") <= 0 Then
                        dtpOnlineOfferExpOn.Visible = False
                        lblOnlineOfferExpOn.Visible = False
                    End If
                    If InStr(GeneralSetting, "blnAgentCommission") <= 0 Then
                        lblAgentCommission.Visible = False
                        txtAgentCommission.Visible = False
                    End If

                    If InStr(GeneralSetting, "blnAdditionalCharge") <= 0 Then
                        lblAdditionalcharge.Visible = False
                        txtAddCharges.Visible = False
                    End If

                End If
            End If
            ' Nothing was added when the settings row is missing or empty, when batch codes are
            ' off, or when no batch flag matched. In each of these cases all five modes are
            ' offered, so cmbBatchMode is never left empty for ClearControl.
            If cmbBatchMode.Items.Count <= 0 Then

                cmbBatchMode.Items.Add(New MyList(BatchMode.NormalItem, 0, BatchMode.NormalItem))
                cmbBatchMode.Items.Add(New MyList(BatchMode.BoardRateProductSingleBarcode, 1, BatchMode.BoardRateProductSingleBarcode))
                cmbBatchMode.Items.Add(New MyList(BatchMode.BatchWithSingleMRP, 2, BatchMode.BatchWithSingleMRP))
                cmbBatchMode.Items.Add(New MyList(BatchMode.BatchWithMultiMRP, 3, BatchMode.BatchWithMultiMRP))
                cmbBatchMode.Items.Add(New MyList(BatchMode.BatchWithMultiMRPExpiry, 4, BatchMode.BatchWithMultiMRPExpiry))
            End If
            ' Row 4 is collapsed when the batch mode combo is hidden. The loop below then sizes
            ' the other rows.
            If cmbBatchMode.Visible = False Then tlpItemColumns_D.RowStyles(4).Height = 0
            If DCSApp.BlnExpiry = False Then
            End If
            Dim ict As Integer = 0
            ' Row 0 is skipped, and each later row is judged by the control in its column 0. If
            ' that control is hidden, the row collapses to zero height. If it is shown, the row
            ' gets absolute sizing with a floor of 30 pixels, so a row styled at 24 becomes 30 and
            ' one at 40 stays 40. Rows with no control in column 0 keep their style.
            For idx = 1 To tlpItemColumns_D.RowCount - 1
                If tlpItemColumns_D.GetControlFromPosition(0, idx) IsNot Nothing Then
                    If tlpItemColumns_D.GetControlFromPosition(0, idx).Visible = False Then
                        tlpItemColumns_D.RowStyles(idx).SizeType = SizeType.Absolute
                        tlpItemColumns_D.RowStyles(idx).Height = 0
                    Else
                        tlpItemColumns_D.RowStyles(idx).SizeType = SizeType.Absolute

                        If tlpItemColumns_D.RowStyles(idx).Height <= 30 Then tlpItemColumns_D.RowStyles(idx).Height = 30
                        ict += 1
                    End If
                End If
            Next
            ' Scrolling is turned off first. It is turned back on only when at least 11 rows stay
            ' visible, which is 330 pixels or more at the 30 pixel minimum.
            tlpItemColumns_D.AutoScroll = False
            tlpItemColumns_D.VerticalScroll.Visible = False
            If ict >= 11 Then tlpItemColumns_D.AutoScroll = True

        Catch ex As Exception
            ' Any failure while reading or applying the settings is shown as a warning with the
            ' product name as caption, and the layout keeps whatever had been applied up to that
            ' point.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
