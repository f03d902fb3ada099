' Item master form: it fills lookup combo boxes from the database, attaches or removes an item
' photo, opens item searches, and launches sub-master forms that receive a target combo through
' ControlPassed. It can also auto-translate the item name and code into an alternate language, and
' it shows the tax details of the selected HSN code. The tax path runs from
' cmbHSN_SelectedIndexChanged (only while the user is on cmbHSN) to settaxclass, which replaces
' the shared rs and calls loadtaxgrid to fill dgvTaxClass and set mblnPurchaseInclusive,
' mblnSalesInclusive and MPaxper before calculateRate runs. PtbPhoto.Tag records photo state as
' "NOIMAGE" or "YESIMAGE", and the numeric value in txtItemCode.Tag keys both the stored image row
' and the batch editor.
Partial Public Class frmItemMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads six combos (manufacturer, category, department, product group, HSN, unit), each from a
    ''' query whose first column is the ID and second the display text. The catch block is empty, so
    ''' if one load throws, that combo and every combo after it stays unfilled and no message is
    ''' shown.
    ''' </summary>
    Private Sub ComboFill()
        Try
            ' Autocomplete is configured on both sides of the loadcontrol call, so the combo
            ' suggests and appends from its own list items once they are loaded.
            cmbmanufacturer.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbmanufacturer.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            loadcontrol(cmbmanufacturer, "select mnfID,MnfName from tblManufacturer order by MnfName", False, False, False, False)
            cmbmanufacturer.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbmanufacturer.AutoCompleteMode = AutoCompleteMode.SuggestAppend

            cmbcategory.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbcategory.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            loadcontrol(cmbcategory, "select CategoryID,Category from tblCategories order by Category", False, False, False, False)
            cmbcategory.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbcategory.AutoCompleteMode = AutoCompleteMode.SuggestAppend

            cmbDepartment.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbDepartment.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            loadcontrol(cmbDepartment, "select DepartmentID,Department from tblDepartment order by Department", False, False, False, False)
            cmbDepartment.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbDepartment.AutoCompleteMode = AutoCompleteMode.SuggestAppend


            ' PGName is selected twice, the second time as MyName, so the product group query
            ' returns a third column alongside ID and name.
            loadcontrol(cmbProductGroup, "select PGID,PGName,PGName as MyName from tblProductGroup order by PGName", False, False, False, False)


            cmbHSN.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbHSN.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            ' The display text joins the code, a dash, the first 15 characters of the description,
            ' "@ " and the IGST rate with "%". For example, code 1006 with a 5 percent rate shows
            ' as "1006-" plus 15 description characters plus "@ 5%". The outer join keeps HSN rows
            ' that have no matching tax class, and only rows with HSNID of 0 or more are listed.
            ' This is the only call here whose third flag is True.
            loadcontrol(cmbHSN, "Select dbo.tblHSNCode.HSNID, dbo.tblHSNCode.HSNCODE + '-' + LEFT(dbo.tblHSNCode.HSNDECRIPTION, 15) + '@ ' + CAST(dbo.tblTaxClass.IGSTTaxPer AS varchar(10)) + '%' AS HSNCODE" & vbCrLf & "                                       From dbo.tblHSNCode LEFT OUTER Join               dbo.tblTaxClass ON dbo.tblHSNCode.TaxClassID = dbo.tblTaxClass.TaxClassID where HSNID>=0 Order By HSNCODE", False, False, True, False)


            cmbHSN.AutoCompleteSource = AutoCompleteSource.ListItems
            cmbHSN.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            ' The unit query also returns NoOFUnit as a third column.
            loadcontrol(cmbUnit, "select UnitID,UnitName,NoOFUnit from tblUnit order by UnitName", False, False, False, False)

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Errors from loadgeneralsettings are swallowed by the inner Try, so the layout changes below
    ''' still apply. Only errors after that point reach the message box.
    ''' </summary>
    Private Sub frmItemMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Try
                loadgeneralsettings()
            Catch ex As Exception
            End Try

            tlpTaxDetails.Height = 160


            tlpRatewithTax.Height = 200
            tlpDuplicateItems.Visible = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the on-screen photo and marks it "NOIMAGE", then deletes the stored image rows for
    ''' this item whose SourceWindow is 'Item'. Val turns a non-numeric Tag into 0, so the delete
    ''' then targets TemplateID 0. This handler has no Try, so an exception from ToString or
    ''' rs.Execute is not caught here.
    ''' </summary>
    Private Sub btnDeletePhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePhoto.Click
        txtImagePath.Text = ""
        PtbPhoto.Image = Nothing
        PtbPhoto.Tag = "NOIMAGE"
        Dim rs As New sqlControl
        Dim str As String
        str = "Delete from tblImageData where TemplateID=" & Val(txtItemCode.Tag.ToString) & " and SourceWindow='Item'"
        rs.Execute(str)

    End Sub

    ''' <summary>
    ''' Lets the user pick an image file, shows it in PtbPhoto, and records its path in
    ''' txtImagePath.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try

            OFD.CheckFileExists = True
            OFD.ShowReadOnly = False
            OFD.Filter = "All Files|*.*|Bitmap Files (*)|*.bmp;*.gif;*.jpg"
            ' FilterIndex is 1-based, so 2 preselects the bmp/gif/jpg filter rather than All
            ' Files.
            OFD.FilterIndex = 2
            OFD.FileName = txtImagePath.Text
            ' Tag is reset before the dialog opens, so it reads "YESIMAGE" only after a file has
            ' been loaded during this call. Cancelling leaves it "NOIMAGE".
            PtbPhoto.Tag = "NOIMAGE"
            If OFD.ShowDialog() = DialogResult.OK Then
                ' Image.FromFile throws on a file that is not a readable image, and the catch
                ' shows that message; txtImagePath and Tag then keep the values they had before
                ' this line.
                PtbPhoto.Image = Image.FromFile(OFD.FileName)
                PtbPhoto.Tag = "YESIMAGE"
                txtImagePath.Text = OFD.FileName
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Opens the shared search over all items ordered by name, including Description and
            ' Notes columns.
            ShowSearch(Me, "SELECT ItemID      ,ItemCode      ,ItemName      ,Description,Notes   FROM tblItemMaster Order by ItemName", "ItemMaster", 0, "", "", Date.MinValue, Date.MinValue)

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


    End Sub

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click
        Try
            frmMasterSettings.MdiParent = frmMDIParent
            frmMasterSettings.SetVchSettings("ItemMaster")
            frmMasterSettings.Show()
            frmMasterSettings.Loadwindow(True, 502)
            frmMasterSettings.Focus()

        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub txtItemCode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemCode.DoubleClick
        Try
            ' Same search as the Search button but with only ID, code and name columns.
            ShowSearch(Me, "SELECT ItemID      ,ItemCode      ,ItemName     FROM tblItemMaster Order by ItemName", "ItemMaster", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnManufacturer_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnManufacturer.MouseClick

    End Sub

    ''' <summary>
    ''' A right click opens the Category form for the category currently selected in cmbcategory,
    ''' passing that entry's ItemData as the record to open.
    ''' </summary>
    Private Sub btnCategory_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCategory.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then

                LoadForm("Category", True, cmbcategory.ItemData(cmbcategory.SelectedIndex), False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

                LoadForm("Category", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' A right click opens the Department form for the department currently selected in
    ''' cmbDepartment, passing that entry's ItemData as the record to open.
    ''' </summary>
    Private Sub btnDepartment_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDepartment.MouseClick
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then

                LoadForm("Department", True, cmbDepartment.ItemData(cmbDepartment.SelectedIndex), False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

                LoadForm("Department", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub dgvBatchDetails_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBatchDetails.CellContentDoubleClick

    End Sub

    ''' <summary>
    ''' With auto-convert on, an empty txtItemNameUnicode is filled with txtItemName translated from
    ''' English into the alternate language, whichever primary language is set. A field that already
    ''' has text is left unchanged, so manual entries are never overwritten.
    ''' </summary>
    Private Sub txtItemNameUnicode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemNameUnicode.GotFocus
        Try
            If DCSApp.BLNUnicodeAutoConvert = True Then


                If (DCSApp.Strlanguage <> DCSApp.StrAlternatelanguage) Then
                    If txtItemNameUnicode.Text = "" Then
                        Dim translator As New DCS.GoogleTranslator.Translator()
                        txtItemNameUnicode.Text = translator.translate(txtItemName.Text, "English", DCSApp.StrAlternatelanguage, True).ToString()
                    End If
                Else
                    If txtItemNameUnicode.Text = "" Then
                        Dim translator As New DCS.GoogleTranslator.Translator()
                        txtItemNameUnicode.Text = translator.translate(txtItemName.Text, "English", DCSApp.StrAlternatelanguage, True).ToString()
                    End If
                End If
                txtItemName.Text.Trim()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Defaults the item code to the item name when the code box is blank on entry.
    ''' </summary>
    Private Sub txtItemCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemCode.GotFocus
        If Trim(txtItemCode.Text) = "" Then

            txtItemCode.Text = txtItemName.Text.ToString

        End If

    End Sub

    ''' <summary>
    ''' The Down arrow opens the item search and passes the current code text as the fifth argument.
    ''' </summary>
    Private Sub txtItemCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItemCode.KeyDown
        Try
            If e.KeyCode = Keys.Down Then

                ShowSearch(Me, "SELECT ItemID      ,ItemCode      ,ItemName      ,Description,Notes   FROM tblItemMaster Order by ItemName", "ItemMaster", 0, txtItemCode.Text, "", Date.MinValue, Date.MinValue)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Reacts only to a cell whose value is the text "Edit". It opens frmItemBatch for that row's
    ''' ItemStockGroupId and this item's ID.
    ''' </summary>
    Private Sub dgvBatchDetails_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBatchDetails.CellClick
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim str As String

            str = dgvBatchDetails.CurrentCell.Value
            If str = "Edit" Then
                frmItemBatch.Loadwindow(True, CInt(Val(dgvBatchDetails.CurrentRow.Cells("ItemStockGroupId").Value.ToString)), CInt(Val(txtItemCode.Tag)))
                ' ShowDialog blocks until the batch form closes, so FILLBATCHCODE(0) reloads the
                ' batch grid only after the edit is finished.
                frmItemBatch.ShowDialog()
                frmItemBatch.Focus()
                Call FILLBATCHCODE(0)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is restored on the error path as well, so a failure does not leave the
            ' wait cursor showing.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the item name handler for the code: an empty txtItemCodeUniCode gets txtItemCode
    ''' translated from English into the alternate language when auto-convert is on.
    ''' </summary>
    Private Sub txtItemCodeUniCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemCodeUniCode.GotFocus
        Try
            If DCSApp.BLNUnicodeAutoConvert = True Then


                If (DCSApp.Strlanguage <> DCSApp.StrAlternatelanguage) Then
                    If txtItemCodeUniCode.Text = "" Then
                        Dim translator As New DCS.GoogleTranslator.Translator()
                        txtItemCodeUniCode.Text = translator.translate(txtItemCode.Text, "English", DCSApp.StrAlternatelanguage, True)
                    End If
                Else
                    If txtItemCodeUniCode.Text = "" Then
                        Dim translator As New DCS.GoogleTranslator.Translator()
                        txtItemCodeUniCode.Text = translator.translate(txtItemCode.Text, "English", DCSApp.StrAlternatelanguage, True)
                    End If
                End If
                txtItemCode.Text.Trim()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the tax class linked to the selected HSN code through a nested select and lists its
    ''' values in dgvTaxClass. It also sets the inclusive-rate flags and MPaxper, which
    ''' calculateRate reads afterwards. It uses the form's shared rs, which settaxclass replaces
    ''' with a fresh sqlControl before calling here.
    ''' </summary>
    Public Sub loadtaxgrid()
        Try
            ' mblnPurchaseInclusive and MPaxper are reset first, so when no tax class row is found
            ' they stay False and 0. mblnSalesInclusive is not reset and keeps its earlier value
            ' in that case. Errors are swallowed silently.
            mblnPurchaseInclusive = False
            MPaxper = 0
            rs.Open("Select * from tbltaxclass where TaxclassId=" & "(select TaxclassId from tblHSNCode where HSNID=" & cmbHSN.ItemData(cmbHSN.SelectedIndex) & ")")
            If Not rs.eof Then
                dgvTaxClass.Rows.Clear()
                dgvTaxClass.Columns.Clear()
                dgvTaxClass.Columns.Add("Parameters", "Parameters")
                dgvTaxClass.Columns.Add("Values", "Values")
                dgvTaxClass.Columns("Parameters").Width = 900
                dgvTaxClass.Columns("Parameters").Width = 150

                ' Mode 1 shows the VAT fields and mode 2 the GST fields (IGST, cess, compensation
                ' cess). For any other mode the two columns are created but no rows are added, and
                ' MPaxper stays 0.
                If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                    dgvTaxClass.Rows.Add(New String() {"VAT%", rs("VAT")})
                    MPaxper = Val(rs("VAT"))
                    ' The grid text treats the field itself as a Boolean, while the flags below
                    ' use Val(...) = 1. A stored 1 therefore shows "Yes" and sets the flag True,
                    ' and a 0 shows "No" and sets it False.
                    dgvTaxClass.Rows.Add(New String() {"RateInclusiveSales", If(rs("Rateinclusive"), "Yes", "No")})
                    dgvTaxClass.Rows.Add(New String() {"RateInclusivePurchase", If(rs("RateinclusivePurchase"), "Yes", "No")})
                    mblnPurchaseInclusive = If(Val(rs("RateinclusivePurchase")) = 1, True, False)
                    mblnSalesInclusive = If(Val(rs("Rateinclusive")) = 1, True, False)

                ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
                    dgvTaxClass.Rows.Add(New String() {"IGST %", rs("IGSTTAXPER")})
                    dgvTaxClass.Rows.Add(New String() {"Cess %", rs("cessper")})
                    dgvTaxClass.Rows.Add(New String() {"RateInclusiveSales", If(rs("Rateinclusive"), "Yes", "No")})
                    dgvTaxClass.Rows.Add(New String() {"RateInclusivePurchase", If(rs("RateinclusivePurchase"), "Yes", "No")})
                    mblnPurchaseInclusive = If(Val(rs("RateinclusivePurchase")) = 1, True, False)
                    mblnSalesInclusive = If(Val(rs("Rateinclusive")) = 1, True, False)
                    dgvTaxClass.Rows.Add(New String() {"Compensation Cess", rs("CompCessQty")})
                    ' In GST mode the working tax percent is the IGST rate, so a 5 percent class
                    ' sets MPaxper to 5. Cess is shown in the grid but not added to MPaxper.
                    MPaxper = Val(rs("IGSTTAXPER"))
                End If
                dgvTaxClass.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbHSN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHSN.GotFocus

    End Sub

    Private Sub cmbHSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbHSN.KeyDown
        If e.KeyCode = Keys.F3 Then
            btnHSNCode_Click(sender, e)
        End If
    End Sub

    Private Sub cmbHSN_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbHSN.KeyUp

    End Sub

    Private Sub cmbHSN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHSN.Leave

    End Sub

    ''' <summary>
    ''' Reacts only while cmbHSN is the active control. A selection made in code while focus is
    ''' elsewhere does not recompute tax or rate.
    ''' </summary>
    Private Sub cmbHSN_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHSN.SelectedIndexChanged
        On Error Resume Next
        If Not Me.ActiveControl.Name = cmbHSN.Name Then Exit Sub
        Call settaxclass()
    End Sub

    ''' <summary>
    ''' Clears the tax grid and gives rs a fresh sqlControl before reloading. When nothing is
    ''' selected (SelectedIndex -1) the grid stays empty and neither loadtaxgrid nor calculateRate
    ''' runs. calculateRate must follow loadtaxgrid because it depends on the flags and percent that
    ''' loadtaxgrid sets.
    ''' </summary>
    Private Sub settaxclass()
        On Error Resume Next
        dgvTaxClass.Rows.Clear()
        dgvTaxClass.Columns.Clear()
        rs = New sqlControl
        If Not cmbHSN.SelectedIndex < 0 Then
            loadtaxgrid()
            calculateRate()
        End If


    End Sub

    Private Sub dgvBatchDetails_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBatchDetails.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens a new manufacturer master as an MDI child and hands it cmbmanufacturer through
    ''' ControlPassed. The form is shown before Loadwindow(False, 0) is called, and because it is
    ''' not modal this handler returns at once.
    ''' </summary>
    Private Sub btnManufacturer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManufacturer.Click
        Try
            Dim f As New frmManufacturer()
            f.MdiParent = frmMDIParent
            f.ControlPassed = cmbmanufacturer
            f.Show()

            f.Loadwindow(False, 0)

            f.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new category master the same way, bound to cmbcategory.
    ''' </summary>
    Private Sub btnCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategory.Click
        Try
            Dim f As New frmCategory()
            f.MdiParent = frmMDIParent
            f.ControlPassed = cmbcategory
            f.Show()

            f.Loadwindow(False, 0)

            f.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new department master bound to cmbDepartment.
    ''' </summary>
    Private Sub btnDepartment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepartment.Click
        Try
            Dim f As New frmDepartment()
            f.MdiParent = frmMDIParent
            f.ControlPassed = cmbDepartment
            f.Show()

            f.Loadwindow(False, 0)

            f.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new product group master bound to cmbProductGroup.
    ''' </summary>
    Private Sub btnProductGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProductGroup.Click
        Try
            Dim f As New frmProductGroup()
            f.MdiParent = frmMDIParent
            f.ControlPassed = cmbProductGroup
            f.Show()

            f.Loadwindow(False, 0)

            f.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the HSN master bound to cmbHSN and prefills its code box with the combo's current
    ''' text. F3 in cmbHSN also reaches this handler.
    ''' </summary>
    Private Sub btnHSNCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHSNCode.Click
        Try
            Dim f As New frmHsnCode()
            f.MdiParent = frmMDIParent
            f.ControlPassed = cmbHSN
            f.txtHSNCode.Text = cmbHSN.Text
            f.Show()

            f.Loadwindow(False, 0)

            f.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Despite the button's name, this opens the unit master and binds it to cmbUnit.
    ''' </summary>
    Private Sub btnBatchCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatchCode.Click
        Try
            Dim f As New frmUnit()
            f.MdiParent = frmMDIParent
            f.ControlPassed = cmbUnit
            f.Show()

            f.Loadwindow(False, 0)

            f.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Work in progress")
    End Sub
End Class
