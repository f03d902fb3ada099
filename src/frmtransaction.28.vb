' Partial form code for a transaction screen. It covers barcode bill recall, e-invoice and e-way
' bill actions, grid upkeep and display helpers. FillItemsFromSQLInjection cuts a barcode into
' machine, bill and date parts using lengths from a pattern string. It loads the matching logged
' lines and feeds each one through the item entry fields, then calls btnFill_Click.
' btnEInvoiceJSON_Click builds one EInvoiceRoot from form fields, company settings and DGVItem
' cells, serialises it with Json.NET and writes a timestamped file. The other handlers keep grid
' totals, quantity selection and stock labels current.
Imports System.Math
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports InventoryBiz.EInvoice
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PatternString needs at least four comma-separated "name=number" parts, read in order as
    ''' machine start offset, machine length, bill length and date length. Example: pattern
    ''' "a=2,b=3,c=4,d=6" with barcode "XX1230042150324" gives machine "123", bill "0042" (queried
    ''' as 42) and date text "150324". Every early exit returns the function's default False.
    ''' </summary>
    Public Function FillItemsFromSQLInjection(ByVal barCode As String, PatternString As String) As Boolean
        On Error GoTo L0
        Dim success As Boolean = True

        Dim dayLen As Long, MonthYearLen As Long
        Dim tempStr() = Split(PatternString, ",")
        ' Fewer than four parts makes UBound below 3, and the function exits returning False.
        If UBound(tempStr) < 3 Then
            success = False
            Exit Function
        End If
        Dim tempStr2() = Split(tempStr(0), "=")
        ' The start position is a zero-based offset, which is why each Mid below adds 1 to it.
        Dim MachineNoStartPos As String = Val(tempStr2(1))

        tempStr2 = Split(tempStr(1), "=")
        Dim MachineNoLenstr As Long = Val(tempStr2(1))

        If UBound(tempStr) > 1 Then
            tempStr2 = Split(tempStr(2), "=")
            dayLen = Val(tempStr2(1))
        End If

        If UBound(tempStr) > 2 Then
            tempStr2 = Split(tempStr(3), "=")
            MonthYearLen = Val(tempStr2(1))
        End If
        ' The barcode must be at least offset plus all three lengths long. In the example that is
        ' 2+3+4+6 = 15 characters, and anything shorter returns False.
        If Len(barCode) < Val(MachineNoStartPos + MachineNoLenstr + dayLen + MonthYearLen) Then
            success = False
            Exit Function
        End If
        Dim machinNo As String = Mid(barCode, MachineNoStartPos + 1, MachineNoLenstr)
        Dim billNo As String = Mid(barCode, MachineNoStartPos + MachineNoLenstr + 1, dayLen)
        Dim dtTimeStr As String = Mid(barCode, MachineNoStartPos + MachineNoLenstr + dayLen + 1, MonthYearLen)
        ' The date part is taken as DDMMYY. The month number goes through MonthName and myleft,
        ' and "20" is put before the year, so "150324" becomes day 15 of month 3 in 2024 before
        ' CDate parses it.
        dtTimeStr = Mid(dtTimeStr, 1, 2) & "/" & myleft(MonthName(Mid(dtTimeStr, 3, 2)), 3) & "/20" & Mid(dtTimeStr, 5, 2)
        Dim rs1 As New sqlControl
        ' Log rows are matched on machine number (quotes doubled), numeric bill number and the
        ' day, month and year of BillDate. PluNo is cast to varchar to join item PLUNo, and each
        ' item row is then multiplied by its stock rows.
        rs1.Open("SELECT        dbo.JHMA_Logs.ID, dbo.JHMA_Logs.MachineNo, dbo.JHMA_Logs.BillNo, dbo.JHMA_Logs.BillDate, dbo.JHMA_Logs.BarCodeInLabel, dbo.JHMA_Logs.Itemcode, dbo.JHMA_Logs.BarCode, dbo.JHMA_Logs.PluNo, 
dbo.JHMA_Logs.Qty, dbo.JHMA_Logs.Price, dbo.JHMA_Logs.Total, dbo.JHMA_Logs.InvNo, dbo.tblItemStock.ItemStockID, dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode , dbo.tblItemMaster.ItemName, dbo.tblItemMaster.ItemID,tblItemStock.BatchUnique
FROM            dbo.JHMA_Logs INNER JOIN
dbo.tblItemMaster ON CAST(dbo.JHMA_Logs.PluNo AS varchar(50)) = dbo.tblItemMaster.PLUNo INNER JOIN
dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID where MachineNo='" & machinNo.Replace("'", "''") & "' AND BillNo=" & Val(billNo) & " AND day(BillDate)='" & CDate(dtTimeStr).Day & "' and Month(BillDate)='" & Month(CDate(dtTimeStr)) & "' and Year(BillDate)='" & Year(CDate(dtTimeStr)) & "'  ")

        ' For each row, qty is set before fillItemSub, and rate and name after it. btnFill_Click
        ' therefore sees the logged quantity, price and item name in the entry boxes.
        Do Until rs1.eof
            txtQty.Text = Format(Val(rs1("Qty")), DCSApp.GBizQty)
            fillItemSub(rs1("ItemCode"), Val(rs1("ItemID")), Val(rs1("ItemStockID")), rs1("BatchUnique"), True, rs1("BatchUnique"))
            txtrate.Text = Format(Val(rs1("price")), DCSApp.GBizAmt)
            txtItemName.Text = rs1("ItemName")
            Call btnFill_Click(Nothing, Nothing)
            rs1.MoveNext()
        Loop
        Return True
' Any runtime error lands here, such as a date segment CDate cannot parse or a missing field, and
' the function returns False.
L0:
        Return False
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Resume Next
    End Function
    Private Sub btnExportJson_Click(sender As Object, e As EventArgs) Handles btnGenEwayBill.Click
        If Val(DCSApp.ExVersion) <= Val(Application.ProductVersion.Substring(0, 1) & "0" & Application.ProductVersion.Replace(".", "")) Then
            ' With AUTO upload and an IRN present, the e-invoice form opens on its third tab with
            ' the IRN. Otherwise the e-way bill form opens, which needs txtVchNo.Tag to hold the
            ' invoice id as integer text.
            If DCSApp.einvoiceuploadtype = "AUTO" And txtEInvoiceIRN.Text <> "" Then
                Dim frm As New FrmEinvoice
                frm.txtewbirn.Text = txtEInvoiceIRN.Text
                frm.TabControl2.SelectedIndex = 2
                frm.ShowDialog()
                frm.Focus()
            Else
                Dim frm As New frmEwaybill
                frm.invid = Convert.ToInt32(txtVchNo.Tag.ToString)
                frm.ShowDialog()
                frm.Focus()
            End If

        Else
            System.Windows.Forms.MessageBox.Show("Please Pay an Amount to activate this feature")
        End If
        Exit Sub

    End Sub


    ''' <summary>
    ''' Value changes only count while the grid is the active control, so values set from code do
    ''' not rerun this. Columns 7 and 9 commit their edit at once so ShowTotals reads the new value.
    ''' </summary>
    Private Sub DGVItem_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellValueChanged
        On Error Resume Next
        If Me.ActiveControl.Name <> DGVItem.Name Then Exit Sub
        Select Case e.ColumnIndex
            Case 7, 9
                DGVItem.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Select
        ShowTotals()

    End Sub

    ''' <summary>
    ''' The bad entry is cancelled and no exception is raised; the row and column in the message are
    ''' zero-based indices.
    ''' </summary>
    Private Sub DGVItem_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGVItem.DataError
        On Error Resume Next
        MsgBox("The Value entered in Row " & e.RowIndex & " and column " & e.ColumnIndex & " is not correct format. Please correct it", MsgBoxStyle.Critical)
        e.Cancel = True
        e.ThrowException = False
    End Sub

    Private Sub cmbagent_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles cmbagent.GiveFeedback

    End Sub


    Private Sub DGVItem_CellStateChanged(sender As Object, e As DataGridViewCellStateChangedEventArgs) Handles DGVItem.CellStateChanged

    End Sub
    Private Sub btnSave_Resize(sender As Object, e As EventArgs) Handles btnSave.Resize

    End Sub

    Private Sub lblMRPValue_Click(sender As Object, e As EventArgs) Handles lblMRPValue.Click

    End Sub

    Private Sub txtQty_GotFocus(sender As Object, e As EventArgs) Handles txtQty.GotFocus
        SetQtySelection()
    End Sub
    ''' <summary>
    ''' Selecting the whole quantity text on focus lets a typed number replace it instead of
    ''' appending.
    ''' </summary>
    Private Sub SetQtySelection()
        Try
            txtQty.SelectionStart = 0
            txtQty.SelectionLength = txtQty.Text.Length
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' An asterisk keystroke is swallowed, so "*" never reaches the search text.
    ''' </summary>
    Private Sub txtSearch_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = "*" Then e.Handled = True
    End Sub
    Private Sub DGVBillSearch_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBillSearch.CellContentClick

    End Sub

    Private Sub txtSearchVchNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtSearchVchNo.SelectedIndexChanged

    End Sub
    Private Sub cmbMOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMOP.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' The clicked row is selected first, and the stock quantity for the item id in column 0 is
    ''' then shown.
    ''' </summary>
    Private Sub dgvSubMenu_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSubMenu.CellClick

        Try
            dgvSubMenu.Rows(dgvSubMenu.SelectedCells(0).RowIndex).Selected = True

            lblQty.Text = ""

            ' With cost centres on, the quantity is fetched for the centre chosen in
            ' cmbCostCentre; otherwise centre 1 is used. Any error, such as no selected cell, is
            ' ignored.
            If DCSApp.BlnCostCentre Then
                lblQty.Text = getQtyCCIDwise((Val(dgvSubMenu.Item(0, dgvSubMenu.SelectedCells(0).RowIndex).Value)), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)
            Else
                lblQty.Text = getQtyCCIDwise((Val(dgvSubMenu.SelectedRows(0).Cells(0).Value)), 1, 0)
            End If
            ' The quantity is formatted to the amount-calculation format and copied into lblQoh.
            lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQty.Text
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Does nothing while the pole display is off. Each call opens a new display object on the
    ''' configured port and baud with 8 data bits and one stop bit, and any error is shown in a
    ''' message box.
    ''' </summary>
    Private Sub LED8Display(ByVal ShowType As LED8CustomerDisplay.CustomerDispiayType, ByVal Value As String)
        If mytrans.LED8_BlnPoleDisplayEnabled = False Then Exit Sub
        Try
            Dim cCus As New LED8CustomerDisplay(mytrans.LED8_Port, mytrans.LED8_BitPerSecond, IO.Ports.StopBits.One, 8, ShowType)
            cCus.DisplayData(Value)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker2.DoWork

    End Sub

    Private Sub txtSerialNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSerialNo.KeyPress

    End Sub

    ''' <summary>
    ''' Only lst(0) is filled and exported.
    ''' </summary>
    Private Sub btnEInvoiceJSON_Click(sender As Object, e As EventArgs) Handles btnEInvoiceJSON.Click
        Try
            MsgBox("Before JSON generation ensure that the unit of measure, hsncode, gst, state etc are GST compliant. Else during JSON upload it may show error.", MsgBoxStyle.Information)
            Dim lst As New List(Of EInvoiceRoot)
            Dim invoiceRoot As New EInvoiceRoot
            Dim TransDtls As New TranDtls
            Dim DocDtls As New DocDtls
            Dim SellerDtls As New SellerDtls
            Dim BuyerDtls As New BuyerDtls
            Dim ValDtls As New ValDtls
            Dim ItemList As New EInvoice.ItemList

            lst.Add(New EInvoiceRoot)
            lst(0).TranDtls.TaxSch = cmbTaxMode.Text
            lst(0).TranDtls.SupTyp = "B2B"
            lst(0).TranDtls.IgstOnIntra = "N"
            ' Parent voucher type 4 maps to document type DBN, 3 to CRN, and any other value to
            ' INV.
            If MParentVchTypeID = 4 Then
                lst(0).DocDtls.Typ = "DBN"
            ElseIf MParentVchTypeID = 3 Then
                lst(0).DocDtls.Typ = "CRN"
            Else
                lst(0).DocDtls.Typ = "INV"
            End If
            lst(0).DocDtls.No = txtvchnoPrefix.Text + txtVchNo.Text
            ' In a custom format "/" prints the culture's date separator, so a "-" is turned back
            ' into "/" to keep dd/MM/yyyy.
            lst(0).DocDtls.Dt = CDate(dtpVchDate.Value).ToString("dd/MM/yyyy").Replace("-", "/")
            lst(0).SellerDtls.Gstin = DCSApp.kgst
            lst(0).SellerDtls.LglNm = DCSApp.CompanyName
            ' Line breaks in the address become commas so the address stays on one line.
            lst(0).SellerDtls.Addr1 = DCSApp.Address.Replace(Environment.NewLine, ",").Replace(vbCrLf, ",")
            lst(0).SellerDtls.Loc = DCSApp.City
            Try
                lst(0).SellerDtls.Pin = Val(DCSApp.PostalCode)
            Catch ex As Exception

            End Try
            lst(0).SellerDtls.Stcd = DCSApp.stateID
            ' Phone and email are set only when not blank; otherwise they keep the class defaults.
            If Trim(DCSApp.PhoneNumber) <> "" Then
                lst(0).SellerDtls.Ph = DCSApp.PhoneNumber
            End If
            If Trim(DCSApp.Email) <> "" Then
                lst(0).SellerDtls.Em = DCSApp.Email
            End If

            lst(0).BuyerDtls.Gstin = txtGSTNo.Text.ToString
            lst(0).BuyerDtls.LglNm = txtpartyName.Text
            ' The state combo's ItemData supplies both place of supply and buyer state code.
            lst(0).BuyerDtls.Pos = cmbStateCode.ItemData(cmbStateCode.SelectedIndex)
            lst(0).BuyerDtls.Addr1 = Replace(Replace(txtpartyAddress.Text, Environment.NewLine, ","), vbCrLf, ",")
            ' Area and pin code are looked up from the ledger row whose id is held in
            ' txtpartyName.Tag.
            lst(0).BuyerDtls.Loc = GetTableValue("tblLedger, tblArea", "tblArea.Area", " Where tblLedger.AreaID=tblArea.AreaID and tblLedger.LID=" & Val(txtpartyName.Tag) & "")
            lst(0).BuyerDtls.Pin = Val(GetTableValue("tblLedger", "PinCode", " Where tblLedger.LID=" & Val(txtpartyName.Tag) & ""))
            lst(0).BuyerDtls.Stcd = cmbStateCode.ItemData(cmbStateCode.SelectedIndex)
            lst(0).BuyerDtls.Ph = txtMobileNo.Text
            lst(0).BuyerDtls.Em = txtEmail.Text
            ' Invoice totals come from dgv by column index, each formatted to two decimals.
            lst(0).ValDtls.AssVal = Format(Val(dgv.GetValue(4)), "0.00")
            lst(0).ValDtls.IgstVal = Format(Val(dgv.GetValue(15)), "0.00")
            lst(0).ValDtls.CgstVal = Format(Val(dgv.GetValue(13)), "0.00")
            lst(0).ValDtls.SgstVal = Format(Val(dgv.GetValue(14)), "0.00")
            lst(0).ValDtls.CesVal = Format(Val(dgv.GetValue(17)), "0.00")
            lst(0).ValDtls.StCesVal = Format(Val(dgv.GetValue(19)), "0.00")
            lst(0).ValDtls.Discount = Format(Val(dgv.GetValue(9)), "0.00")
            lst(0).ValDtls.OthChrg = 0.00
            lst(0).ValDtls.RndOffAmt = Format(Val(txtRoundOff.Text.ToString), "0.00")
            lst(0).ValDtls.TotInvVal = Format(Val(lblBalance.Text.ToString), "0.00")
            ' Only rows with text in column 2 become items. SlNo is the row index plus one, so
            ' filled rows 0 and 2 get 1 and 3.
            With DGVItem
                For i As Integer = 0 To DGVItem.Rows.Count - 1
                    If .Item(2, i).Value <> "" Then
                        ItemList.SlNo = i + 1
                        ItemList.PrdDesc = .Item(2, i).Value
                        ItemList.IsServc = "N"
                        ItemList.HsnCd = GetTableValue("tblHSNCode,tblItemMaster", "HSNCode", " Where tblHSNCode.hsnid=tblItemMaster.hsnid and ItemID=" & Val(.Item(cItemID, i).Value) & "")
                        ItemList.Qty = Val(.Item(7, i).Value)
                        ' A unit such as "ABC-xyz" is cut to the text before its first dash,
                        ' "ABC"; a unit without a dash is used as is.
                        If .Item(5, i).Value.ToString.Contains("-") Then
                            ItemList.Unit = Mid(.Item(5, i).Value, 1, InStr(.Item(5, i).Value, "-", 0) - 1)
                        Else
                            ItemList.Unit = .Item(5, i).Value
                        End If
                        ItemList.UnitPrice = Format(Val(.Item(9, i).Value), "0.00")
                        ItemList.TotAmt = Format(Val(.Item(14, i).Value), "0.00")
                        ItemList.Discount = Format(.Item(16, i).Value, "0.00")
                        ItemList.PreTaxVal = 0.00
                        ' Assessable amount is column 14 minus the column 16 discount, for example
                        ' 500.00 - 25.00 = 475.00.
                        ItemList.AssAmt = Format(Convert.ToDecimal(.Item(14, i).Value) - Convert.ToDecimal(Val(.Item(16, i).Value)), "0.00")
                        ItemList.GstRt = Format(Val(.Item(19, i).Value), "0.00")
                        ItemList.IgstAmt = Format(Val(.Item(21, i).Value), "0.00")
                        ItemList.CgstAmt = Format(Val(.Item(cCGST, i).Value), "0.00")
                        ItemList.SgstAmt = Format(Val(.Item(22, i).Value), "0.00")
                        ItemList.CesRt = Format(Val(.Item(cCCessPer, i).Value), "0.00")
                        ItemList.CesAmt = Format(Val(.Item(cCCessPer, i).Tag), "0.00")
                        ItemList.CesNonAdvlAmt = 0.00
                        ItemList.StateCesRt = Format(Val(.Item(cFloodCessPer, i).Value), "0.00")
                        ItemList.StateCesAmt = Format(Val(.Item(cFloodCessAmt, i).Value), "0.00")
                        ItemList.StateCesNonAdvlAmt = 0.00
                        ItemList.OthChrg = 0.00
                        ItemList.TotItemVal = Format(Val(.Item(cNetAmount, i).Value), "0.00")
                        lst(0).ItemList.Add(ItemList)
                        ' A fresh object is made after each Add so the next row does not change
                        ' the item already in the list.
                        ItemList = New EInvoice.ItemList
                    End If
                Next
            End With
            ' The single invoice is wrapped in brackets, so the file holds a JSON array with one
            ' element.
            Dim jsonStr = JsonConvert.SerializeObject(lst(0))
            If jsonStr <> "" Then
                jsonStr = "[" & jsonStr & "]"
                Dim fs As New ClsFileOperation

                Try
                    If IO.Directory.Exists("C:\DCSData\EInvoice") = False Then
                        IO.Directory.CreateDirectory("C:\DCSData\EInvoice")
                    End If
                Catch ex As Exception

                End Try

                ' The file name is Now.ToString with slashes, colons, dashes and spaces removed,
                ' which gives one distinct name per second.
                fs.FileOperation("C:\DCSData\EInvoice\" & "EInvoice" + Now.ToString.Replace("/", "").Replace("\", "").Replace(":", "").Replace("-", "").Replace(" ", "") & ".json", False, jsonStr, False)
                MsgBox("JSON file exported to C:\DCSData\EInvoice\EInvoice", MsgBoxStyle.Information)
                Process.Start("C:\DCSData\EInvoice")
            Else
                MsgBox("JSON creation failed", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
