' Loads an item into the item master form and prepares its controls. Loadwindow applies language,
' styling and the DCSApp settings that show or hide the batch, tax and price-list controls, then
' clears the fields. In edit mode it reads one tblItemMaster row into the controls and then calls
' FILLBATCHCODE. FILLBATCHCODE binds the item's unit-0 stock rows to dgvBatchDetails and labels
' the price columns from DCSApp.Pricelist. For normal or single-barcode items it also fills the
' rate boxes from tblItemStock. Both methods end with BAtchTabShowHideHandle, and both report
' errors in a message box instead of raising them.
Partial Public Class frmItemMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MblnEditMode keeps blnEditMode for the rest of the form, and it also decides whether
    ''' BtnCreateNewBatch is shown. RefId is only read in edit mode, and if it is omitted it
    ''' defaults to 0.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = Nothing)
        MblnEditMode = blnEditMode

        Dim rs As New sqlControl

        Dim Lang As New mylanguage
        Try
            Me.Icon = frmMDIParent.Icon
            ' For a language other than English, the unicode code label becomes the language name
            ' followed by "ItemCode".
            If DCSApp.Strlanguage <> "English" Then lblUniItemCode.Text = DCSApp.Strlanguage + "ItemCode"
            Try

            Catch ex As Exception
                Lang.SetLanguageinForm(Me)
            End Try

            Dim NewStyle As New WindowStyles
            ' Styling errors are swallowed so that a theme problem does not stop the form from
            ' loading.
            Try
                NewStyle.changewindowColor(Me)
                flpItemRates.BackColor = My.Settings.MyContrastColor
                tlpBatchDetails.BackColor = My.Settings.MyContrastColor
                NewStyle.GridDefaultsStyleAccounts(dgvRateWithTax)
            Catch ex As Exception

            End Try
            ' The combos are filled here, ahead of the SelectItem calls below that pick the saved
            ' IDs.
            ComboFill()

            dgvBatchDetails.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            tgsExpiry.Enabled = DCSApp.blnBatchCode
            If DCSApp.blnBatchCode = False Then
                cmbBatchMode.SelectedIndex = 0
                cmbBatchMode.Visible = False
                lblBatchMode.Visible = False
            End If
            ' Tax mode 0 disables HSN and hides the tax class grid and panel. Modes 1 and 2 both
            ' show the panel, and any other value leaves it as it is.
            If DCSApp.IntTaxmodeNONEVATGST = 0 Then
                cmbHSN.Enabled = False
                dgvTaxClass.Visible = False
                tlpTaxDetails.Visible = False
            ElseIf DCSApp.IntTaxmodeNONEVATGST = 1 Then
                tlpTaxDetails.Visible = True
            ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
                tlpTaxDetails.Visible = True
            End If

            cmbBatchMode.Visible = DCSApp.blnBatchCode
            lblBatchMode.Visible = DCSApp.blnBatchCode

            ClearControl()
            ' Quantity fields take GQtydecimal places and rate fields take Gdecimal places.
            txtROL.DecimalPlaces = DCSApp.GQtydecimal
            txtMinQty.DecimalPlaces = DCSApp.GQtydecimal
            txtMaxQty.DecimalPlaces = DCSApp.GQtydecimal
            txtMinRate.DecimalPlaces = DCSApp.Gdecimal
            txtMaxRate.DecimalPlaces = DCSApp.Gdecimal
            BtnCreateNewBatch.Visible = MblnEditMode
            If MblnEditMode = True Then
                ' If no row matches RefId, the cleared fields stay empty, but FILLBATCHCODE and
                ' the unit check below still run.
                rs.Open("select *  from tblItemMaster where ItemID =" & RefId)

                If Not rs.eof Then
                    ' The Tag holds the ItemID, which later queries read through
                    ' Val(txtItemCode.Tag).
                    txtItemCode.Tag = rs.fields("ItemID")
                    txtItemCode.Text = rs.fields("ItemCode")
                    txtItemName.Text = rs.fields("ItemName")
                    txtROL.Text = rs.fields("ROL")
                    txtMinQty.Text = rs.fields("MinQty")
                    txtMaxQty.Text = rs.fields("MaxQty")
                    txtMinRate.Text = rs.fields("MinRate")
                    cmbmanufacturer.SelectItem(Val(rs("MnfID")))
                    cmbProductGroup.SelectItem(Val(rs("PGID")))
                    cmbHSN.SelectItem(Val(rs("HSNID")))

                    settaxclass()
                    cmbUnit.SelectItem(Val(rs("UnitID")))
                    cmbcategory.SelectItem(Val(rs("CategoryID")))
                    cmbDepartment.SelectItem(Val(rs("DepartmentID")))


                    txtMaxRate.Text = rs.fields("MaxRate")
                    TxtRack.Text = rs.fields("Rack")
                    txtAgentCommission.Text = rs.fields("AgentCommPer")
                    txtAddCharges.Text = rs.fields("Coolie")

                    txtOnlineMOQ.Text = rs("onlineminimumQuantity")
                    txtOnlineMRP.Text = rs("onlinemrp")
                    txtOnlineOfferPrice.Text = rs("onlineofferPrice")
                    txtOnlinePrice.Text = rs("onlineprice")
                    txtOnlineRating.Text = rs("onlinerating")
                    txtOnlineWarranty.Text = rs("onlinewarrantyterms")
                    txtOnlineWholeSalePrice.Text = rs("onlinewholesalePrice")
                    dtpOnlineOfferStartOn.Text = rs("onlineofferStartOn")
                    dtpOnlineOfferExpOn.Text = rs("onlineofferExpOn")


                    txtPartCode.Text = rs.fields("PLUNO")


                    txtProductDescription.Text = rs.fields("Description")
                    txtItemNameUnicode.Text = rs.fields("ItemNameUniCode")
                    txtItemCodeUniCode.Text = rs.fields("ItemCodeUniCode")
                    txtNotes.Text = rs.fields("Notes")
                    ' The photo Tag is reset to "NOIMAGE" before retrieval, so a stale value from
                    ' an earlier item cannot remain.
                    PtbPhoto.Tag = "NOIMAGE"

                    ImageSave.RetriveBinaryImage(txtItemCode.Tag, txtItemCode.Text, "Item", PtbPhoto, True)

                    ' An ActiveStatus of "0" unchecks the toggle, and any other value, including
                    ' empty, checks it. The Tag keeps the raw text.
                    tgsActive.Checked = IIf(rs.fields("ActiveStatus").ToString = "0", False, True)
                    tgsActive.Tag = rs.fields("ActiveStatus").ToString
                    Dim strblnexpiry As String = rs("BlnExpiry").ToString
                    ' An empty BlnExpiry, such as a null column, leaves expiry off. Otherwise any
                    ' nonzero value turns it on.
                    If strblnexpiry = "" Then

                        tgsExpiry.Checked = False
                    Else
                        tgsExpiry.Checked = IIf(rs("BlnExpiry") = 0, False, True)


                    End If


                    ' Once expiry is on for a saved item, the toggle is locked so it cannot be
                    ' switched off here.
                    If tgsExpiry.Checked = True Then
                        tgsExpiry.Enabled = False
                    End If
                    txtUPC.Text = rs("upc")
                    ' An empty batchmode falls back to NormalItem.
                    BatchMode.SelectedBatchMode = IIf(rs("batchmode").ToString = "", BatchMode.NormalItem, rs("batchmode"))
                    ' Setting the index to -1 before assigning Text lets the check below notice a
                    ' stored mode that is not in the list. In that case a MyList entry for that
                    ' mode is added and selected, so the saved value still appears.
                    cmbBatchMode.SelectedIndex = -1
                    cmbBatchMode.Text = BatchMode.SelectedBatchMode
                    If cmbBatchMode.Text = "" Or cmbBatchMode.SelectedIndex < 0 Then
                        cmbBatchMode.Text = IIf(rs("batchmode").ToString = "", 0, rs("batchmode"))
                        cmbBatchMode.Items.Add(New DCSCustomControls.MyList(BatchMode.SelectedBatchMode, BatchMode.SelectedBatchModeID, BatchMode.SelectedBatchMode))
                        cmbBatchMode.SelectItem(BatchMode.SelectedBatchMode)
                    End If
                    ' ProductTypeID is used directly as a list index, so 0 selects the first entry
                    ' and the combo order must follow the IDs.
                    cmbProductType.SelectedIndex = Val(rs("ProductTypeID"))

                    loadtaxgrid()


                    ' An IntNoOrWeight of 2 shows "NOS", and any other non-null value shows
                    ' "WEIGHT". A null leaves the measurement text unchanged.
                    If Not IsDBNull(rs("IntNoOrWeight")) Then
                        If Val(rs("IntNoOrWeight")) = 2 Then
                            cboMeasurement.Text = "NOS"
                        Else
                            cboMeasurement.Text = "WEIGHT"
                        End If
                    End If

                End If
                FILLBATCHCODE()

                Dim rstcheckunit As New sqlControl
                ' Only whether at least one unit-0 stock row exists matters. If one does, the unit
                ' combo is locked. TOP 10 just keeps the query small.
                rstcheckunit.Open("select top 10 BatchUnique ,ItemStockGroupId,ItemStockID from tblItemStock where unitid=0 and ItemID=" & Val(txtItemCode.Tag))

                If rstcheckunit.RecordCount >= 1 Then
                    cmbUnit.Enabled = False
                Else
                    cmbUnit.Enabled = True

                End If
                BAtchTabShowHideHandle()
                txtItemName.Focus()
            Else
                ClearControl()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''''''''''''for rate setup ''''''''''''

    Private Sub FILLBATCHCODE(Optional ByVal i As Integer = 0)
        ' Passing i = 1 skips the Edit button column. Any other value, including the default 0,
        ' adds it.
        Try
            ' Clearing the columns first lets repeated calls rebuild the grid without leftover
            ' columns such as an earlier Edit column.
            dgvBatchDetails.Columns.Clear()

            ' The index-based code below relies on this column order: 0 Batch, 1 MRP, 2 to 6
            ' Srate1 to Srate5, then the two ID columns. Newest expiry rows come first.
            rs.bind("select BatchUnique as Batch,MRP,Srate1,Srate2,Srate3,Srate4,Srate5,ItemStockGroupId,ItemStockID from tblItemStock where unitid=0 and ItemID=" & Val(txtItemCode.Tag) & " Order by ExpiryDate Desc,BatchUnique", dgvBatchDetails)

            If DCSApp.blnBatchCode = False Then dgvBatchDetails.Columns("Batch").Visible = False


            ' Once stock rows exist, the batch mode can no longer be changed.
            If dgvBatchDetails.Rows.Count > 0 Then
                cmbBatchMode.Enabled = False
            Else
                cmbBatchMode.Enabled = True
            End If

            dgvBatchDetails.Columns("ItemStockID").Visible = False
            ' Spelt as the query names it: Mono's lookup by column name minds case.
            dgvBatchDetails.Columns("ItemStockGroupId").Visible = False

            ' Without price lists, Srate2 to Srate5 are hidden. Only MRP and Srate1 stay visible,
            ' labelled from Pricelist(5,0) and Pricelist(0,0).
            If DCSApp.BlnPriceList = False Then


                dgvBatchDetails.Columns(3).Visible = False
                dgvBatchDetails.Columns(4).Visible = False
                dgvBatchDetails.Columns(5).Visible = False
                dgvBatchDetails.Columns(6).Visible = False

                dgvBatchDetails.Columns(2).HeaderText = DCSApp.Pricelist(0, 0)
                dgvBatchDetails.Columns(1).HeaderText = DCSApp.Pricelist(5, 0)

            Else

                dgvBatchDetails.Columns(1).HeaderText = DCSApp.Pricelist(5, 0)
                dgvBatchDetails.Columns(2).HeaderText = DCSApp.Pricelist(0, 0)

                ' For list n, a flag of "1" in Pricelist(n,2) labels column n+2 with
                ' Pricelist(n,0), and "0" hides it. For example, Pricelist(3,2) = "0" hides column
                ' 5, Srate4. Any other flag leaves the column visible with its query name.
                If DCSApp.Pricelist(1, 2) = "1" Then dgvBatchDetails.Columns(3).HeaderText = DCSApp.Pricelist(1, 0) Else If DCSApp.Pricelist(1, 2) = "0" Then dgvBatchDetails.Columns(3).Visible = False
                If DCSApp.Pricelist(2, 2) = "1" Then dgvBatchDetails.Columns(4).HeaderText = DCSApp.Pricelist(2, 0) Else If DCSApp.Pricelist(2, 2) = "0" Then dgvBatchDetails.Columns(4).Visible = False
                If DCSApp.Pricelist(3, 2) = "1" Then dgvBatchDetails.Columns(5).HeaderText = DCSApp.Pricelist(3, 0) Else If DCSApp.Pricelist(3, 2) = "0" Then dgvBatchDetails.Columns(5).Visible = False
                If DCSApp.Pricelist(4, 2) = "1" Then dgvBatchDetails.Columns(6).HeaderText = DCSApp.Pricelist(4, 0) Else If DCSApp.Pricelist(4, 2) = "0" Then dgvBatchDetails.Columns(6).Visible = False

            End If

            Dim EditColumn As New DataGridViewButtonColumn()
            EditColumn.Width = 10
            ' The Edit button column is appended after the hidden ID columns, so it is always the
            ' last column.
            If i <> 1 Then

                EditColumn.UseColumnTextForButtonValue = True
                EditColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                EditColumn.FlatStyle = FlatStyle.Standard
                EditColumn.CellTemplate.Style.BackColor = Color.Red
                EditColumn.Text = "Edit"
                dgvBatchDetails.Columns.Insert(dgvBatchDetails.ColumnCount, EditColumn)
            End If


            tabRates.HideTabs = True

            ' The mode is read from the combo's selected item, so the combo must have a selection
            ' when this runs.
            BatchMode.SelectedBatchMode = cmbBatchMode.SelectedItem.ToString

            Select Case BatchMode.SelectedBatchMode
                Case BatchMode.NormalItem, BatchMode.BoardRateProductSingleBarcode
                    Dim MrsItemstock As New sqlControl
                    ' Ordering by UNITID means the first row, the lowest unit, is the one loaded.
                    ' MbatchEditMode then records whether a stock row already exists.
                    MrsItemstock.Open("select * from tblItemStock where itemid =" & Val(txtItemCode.Tag) & "  ORDER BY UNITID ")

                    If Not MrsItemstock.eof Then
                        txtBatchCode.Tag = MrsItemstock("ItemStockID")
                        txtBatchCode.Text = MrsItemstock("BatchCode")
                        MbatchEditMode = True
                        txtMRP.Text = MrsItemstock("MRP")
                        txtPrate.Text = MrsItemstock("Prate")
                        txtSRate1.Text = MrsItemstock("Srate1")
                        txtSRate2.Text = MrsItemstock("Srate2")
                        txtSRate3.Text = MrsItemstock("Srate3")
                        txtSRate4.Text = MrsItemstock("Srate4")
                        txtSRate5.Text = MrsItemstock("Srate5")
                        ' DiscMode is stored as the list index of cmbPrate.
                        cmbPrate.SelectedIndex = Val(MrsItemstock("DiscMode"))
                        txtSRate1Per.Text = MrsItemstock("Srate1Per")
                        txtSRate2Per.Text = MrsItemstock("Srate2Per")
                        txtSRate3Per.Text = MrsItemstock("Srate3Per")
                        txtSRate4Per.Text = MrsItemstock("Srate4Per")
                        txtSRate5Per.Text = MrsItemstock("Srate5Per")
                    Else
                        MbatchEditMode = False
                    End If

                    Exit Select
                ' The unit-conversion and formatted-board modes fill no rate fields here, and only
                ' the tab handling after the Select applies to them.
                Case BatchMode.UnitConversionMultiBarcode

                    Exit Select
                Case BatchMode.FormatedBoard

                    Exit Select
            End Select

            BAtchTabShowHideHandle()
        Catch ex As Exception
            ' Errors are shown as a warning, with the product name as the title.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub

End Class
