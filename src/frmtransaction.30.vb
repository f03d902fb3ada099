' Builds a GST e-invoice JSON for the current voucher from form fields, the totals grid dgv and
' the item grid DGVItem. It writes the JSON to a timestamped file under C:\DCSData\EInvoice, posts
' it through mdlPrint.PostEinvoice, and parses the reply into the form-level einvoiceSignedJSON
' and txtEInvoiceIRN. validationCheckJson must pass first, or nothing is built or sent. The same
' partial form also saves the transaction, opens FrmEinvoice, and hides the batch display.
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Google.Apis.Drive.v3
Imports Google.Apis.Drive.v3.Data
Imports Newtonsoft.Json
Imports Google.Apis.Util.Store
Imports Google.Apis.Auth.OAuth2
Imports Microsoft.Reporting.WinForms
Imports System.Math
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    Private Sub btneinvoice_Click(sender As Object, e As EventArgs) Handles btneinvoice.Click
        Dim ErrorMsg As String
        Try
            ' ErrorMsg is filled by validationCheckJson and appended to the prompt, so the user
            ' sees which mandatory fields failed.
            If validationCheckJson(ErrorMsg) = False Then
                MessageBox.Show("Please correct the Specified Fields, which is/are mandatory " & ErrorMsg)
                Exit Sub
            End If

            Dim BillJSON As List(Of clsEInvoiceAPI.EInvoiceRoot) = New List(Of clsEInvoiceAPI.EInvoiceRoot)
            Dim BillRoot As clsEInvoiceAPI.EInvoiceRoot
            Dim TranDtls As clsEInvoiceAPI.TranDtls
            Dim DocDtls As clsEInvoiceAPI.DocDtls
            Dim SellerDtls As clsEInvoiceAPI.SellerDtls
            Dim BuyerDtls As clsEInvoiceAPI.BuyerDtls
            Dim jsonItems As clsEInvoiceAPI.ItemList

            BillRoot = New clsEInvoiceAPI.EInvoiceRoot
            TranDtls = New clsEInvoiceAPI.TranDtls
            DocDtls = New clsEInvoiceAPI.DocDtls
            SellerDtls = New clsEInvoiceAPI.SellerDtls
            BuyerDtls = New clsEInvoiceAPI.BuyerDtls
            jsonItems = New clsEInvoiceAPI.ItemList

            ' All header, value and item data go onto this first list element, and only that
            ' element is serialized later.
            BillJSON.Add(New clsEInvoiceAPI.EInvoiceRoot)

            BillJSON(0).TranDtls.TaxSch = cmbTaxMode.Text
            BillJSON(0).TranDtls.SupTyp = "B2B"
            BillJSON(0).TranDtls.IgstOnIntra = "N"

            ' Parent voucher types 1, 3 and 4 map to INV, CRN and DBN; any other type leaves Typ
            ' at whatever default the class gives it.
            If mytrans.MParentVchTypeID = 1 Then
                BillJSON(0).DocDtls.Typ = "INV"
            ElseIf mytrans.MParentVchTypeID = 3 Then
                BillJSON(0).DocDtls.Typ = "CRN"
            ElseIf mytrans.MParentVchTypeID = 4 Then
                BillJSON(0).DocDtls.Typ = "DBN"
            End If
            BillJSON(0).DocDtls.No = txtvchnoPrefix.Text & txtVchNo.Text
            ' In a custom format, "/" is the culture's date separator, so a culture using "-"
            ' would produce dd-MM-yyyy; the Replace turns that back into dd/MM/yyyy.
            BillJSON(0).DocDtls.Dt = dtpVchDate.Value.ToString("dd/MM/yyyy").Replace("-", "/")

            BillJSON(0).SellerDtls.Gstin = DCSApp.kgst
            BillJSON(0).SellerDtls.LglNm = DCSApp.CompanyName
            BillJSON(0).SellerDtls.Addr1 = DCSApp.Address.Replace(Environment.NewLine, ",").Replace(vbCrLf, ",")

            BillJSON(0).SellerDtls.Loc = DCSApp.City
            ' Val keeps only the leading digits of the postal code, and CInt overflow is
            ' swallowed, so Pin keeps its default when conversion fails.
            Try
                BillJSON(0).SellerDtls.Pin = CInt(Val(DCSApp.PostalCode))
            Catch ex As Exception

            End Try

            BillJSON(0).SellerDtls.Stcd = DCSApp.stateID
            If Trim(DCSApp.Email) <> "" Then
                BillJSON(0).SellerDtls.Em = DCSApp.Email
            End If

            BillJSON(0).BuyerDtls.Gstin = txtGSTNo.Text.ToString
            BillJSON(0).BuyerDtls.LglNm = txtpartyName.Text
            BillJSON(0).BuyerDtls.Pos = cmbStateCode.ItemData(cmbStateCode.SelectedIndex)
            BillJSON(0).BuyerDtls.Addr1 = Replace(Replace(txtpartyAddress.Text, Environment.NewLine, ","), vbCrLf, ",")
            ' The buyer's ledger ID is read from txtpartyName.Tag; Val of an empty Tag gives 0, so
            ' the lookup matches no ledger.
            BillJSON(0).BuyerDtls.Loc = GetTableValue("tblLedger, tblArea", "tblArea.Area", " Where tblLedger.AreaID=tblArea.AreaID and tblLedger.LID=" & Val(txtpartyName.Tag) & "")
            BillJSON(0).BuyerDtls.Pin = Val(GetTableValue("tblLedger", "PinCode", " Where tblLedger.LID=" & Val(txtpartyName.Tag) & ""))
            BillJSON(0).BuyerDtls.Stcd = cmbStateCode.ItemData(cmbStateCode.SelectedIndex)

            ' Each header total is rounded to two places through Format before conversion, for
            ' example 123.456 becomes "123.46" and then 123.46.
            BillJSON(0).ValDtls.AssVal = CDec(Format(Val(dgv.GetValue(4)), "0.00"))
            BillJSON(0).ValDtls.IgstVal = CDec(Format(Val(dgv.GetValue(15)), "0.00"))
            BillJSON(0).ValDtls.CgstVal = CDec(Format(Val(dgv.GetValue(13)), "0.00"))
            BillJSON(0).ValDtls.SgstVal = CInt(Format(Val(dgv.GetValue(14)), "0.00"))
            BillJSON(0).ValDtls.CesVal = CDec(Format(Val(dgv.GetValue(17)), "0.00"))
            BillJSON(0).ValDtls.StCesVal = CInt(Format(Val(dgv.GetValue(19)), "0.00"))
            BillJSON(0).ValDtls.Discount = CDec(Format(Val(dgv.GetValue(9)), "0.00"))
            BillJSON(0).ValDtls.OthChrg = 0
            BillJSON(0).ValDtls.RndOffAmt = CDec(Format(Val(txtRoundOff.Text.ToString), "0.00"))
            ' The invoice total comes from the balance label rather than from the totals grid.
            BillJSON(0).ValDtls.TotInvVal = CDec(Format(Val(lblBalance.Text.ToString), "0.00"))
            With DGVItem
                For i As Integer = 0 To DGVItem.Rows.Count - 1
                    ' Rows with an empty description are skipped, but SlNo still uses the grid row
                    ' index, so skipping row 2 gives serial numbers 1, 2, 4.
                    If .Item(2, i).Value <> "" Then
                        jsonItems.SlNo = i + 1
                        jsonItems.PrdDesc = .Item(2, i).Value
                        jsonItems.IsServc = "N"
                        jsonItems.HsnCd = GetTableValue("tblHSNCode,tblItemMaster", "HSNCode", " Where tblHSNCode.hsnid=tblItemMaster.hsnid and ItemID=" & Val(.Item(cItemID, i).Value))
                        jsonItems.Qty = CDec(Val(.Item(7, i).Value))
                        ' A unit cell like "NOS-Numbers" yields the text before the dash, "NOS";
                        ' otherwise the cell is treated as a unit ID and the name is looked up in
                        ' tblunit.
                        If .Item(5, i).Value.ToString.Contains("-") Then
                            jsonItems.Unit = (Mid(.Item(5, i).Value, 1, InStr(.Item(5, i).Value, "-") - 1))
                        Else
                            jsonItems.Unit = GetTableValue("tblunit", "unitname", " Where unitID=" & Val(.Item(5, i).Value.ToString()))
                        End If
                        ' The rate in column 9 is treated as tax-inclusive and divided by 1 plus
                        ' the GST rate, so 118 at 18% gives a unit price of 100.00.
                        jsonItems.UnitPrice = CDec(Format(Val(.Item(9, i).Value) / (1 + Val(.Item(19, i).Value) / 100), "0.00"))
                        jsonItems.TotAmt = CDec(Format(Val(.Item(14, i).Value), "0.00"))
                        jsonItems.Discount = CDec(Format((.Item(16, i).Value), "0.00"))
                        ' The assessable amount is the gross amount minus the item discount, for
                        ' example 1000 minus 50 gives 950.00.
                        jsonItems.AssAmt = CDec(Format(Val(.Item(14, i).Value) - Val(.Item(16, i).Value), "0.00"))
                        jsonItems.GstRt = CDec(Format(Val(.Item(19, i).Value), "0.00"))
                        jsonItems.IgstAmt = CDec(Format(Val(.Item(21, i).Value), "0.00"))
                        jsonItems.CgstAmt = CDec(Format(Val(.Item(cCGST, i).Value), "0.00"))
                        jsonItems.SgstAmt = CDec(Format(Val(.Item(22, i).Value), "0.00"))
                        jsonItems.CesRt = CDec(Format(Val(.Item(cCCessPer, i).Value), "0.00"))
                        jsonItems.CesAmt = CDec(Format(Val(.Item(cCCessPer, i).Tag), "0.00"))
                        jsonItems.CesNonAdvlAmt = 0
                        jsonItems.StateCesRt = CDec(Format(Val(.Item(cFloodCessPer, i).Value), "0.00"))
                        jsonItems.StateCesAmt = CDec(Format(Val(.Item(cFloodCessAmt, i).Value), "0.00"))
                        jsonItems.OthChrg = 0
                        jsonItems.TotItemVal = CDec(Format(Val(.Item(cNetAmount, i).Value), "0.00"))
                        BillJSON(0).ItemList.Add(jsonItems)
                        ' A fresh ItemList is created after each Add so every list entry is a
                        ' separate object; reusing one instance would make all entries show the
                        ' last row.
                        jsonItems = New clsEInvoiceAPI.ItemList
                    End If
                Next
            End With
            ' Only the first element is serialized, so the JSON holds a single invoice object
            ' rather than an array.
            Dim EinvJson As String = JsonConvert.SerializeObject(BillJSON(0))

            If EinvJson <> "" Then
                EinvJson = If(EinvJson, "")
                EinvJson = If(EinvJson, "")
                Dim fileOperation As New ClsFileOperation
                Try
                    If Not System.IO.Directory.Exists("C:\DCSData\EInvoice") Then
                        System.IO.Directory.CreateDirectory("C:\DCSData\EInvoice")
                    End If
                Catch ex As Exception

                End Try
                ' The file name is the current time with separators and spaces stripped, so it
                ' changes at most once per second and its layout follows the current culture's
                ' date format.
                Dim sPath As String = "C:\DCSData\EInvoice\EInvoice" & Now.ToString.Replace("/", "").Replace("\", "").Replace(":", "").Replace("-", "").Replace(" ", "") & ".json"
                ' PostEinvoice receives sPath rather than the JSON text, so the file has to be
                ' written before the post.
                fileOperation.FileOperation(sPath, False, EinvJson, False)

                Dim mvchId As Long

                ' The request ID is the current counter plus a fixed offset of 2012, and the
                ' counter is incremented right after, so the next call gets a different ID.
                mvchId = GetMaxID("tblEinvoiceid", "Einvoiceid", "", "") + 2012

                rs.Execute("update tblEinvoiceid set Einvoiceid=Einvoiceid+1")
                Dim PostStatus As String = mdlPrint.PostEinvoice(DCSApp.einvoiceurl, DCSApp.einvoiceusername, DCSApp.einvoicepassword, mvchId, DCSApp.einvoicecredential, "", sPath)
                Dim eResult As clsEInvoiceAPI.EInvoiceResultJson
                ' If the reply cannot be parsed or has no result, the property reads below throw
                ' and the outer Catch shows the message.
                eResult = JsonConvert.DeserializeObject(Of clsEInvoiceAPI.EInvoiceResultJson)(PostStatus)

                txtEInvoiceIRN.Text = ""
                ' The reply fields are copied into the form-level einvoiceSignedJSON so other form
                ' code can use the signed invoice, QR code and e-way bill data.
                einvoiceSignedJSON.Irn = eResult.result.Irn
                einvoiceSignedJSON.AckNo = eResult.result.AckNo
                einvoiceSignedJSON.AckDt = eResult.result.AckDt
                einvoiceSignedJSON.Irn = eResult.result.Irn
                einvoiceSignedJSON.SignedInvoice = eResult.result.SignedInvoice
                einvoiceSignedJSON.SignedQRCode = eResult.result.SignedQRCode
                einvoiceSignedJSON.Status = eResult.result.Status
                einvoiceSignedJSON.EwbNo = eResult.result.EwbNo
                einvoiceSignedJSON.EwbDt = eResult.result.EwbDt
                einvoiceSignedJSON.EwbValidTill = eResult.result.EwbValidTill
                einvoiceSignedJSON.Remarks = eResult.result.Remarks

                txtEInvoiceIRN.Text = einvoiceSignedJSON.Irn

                ' The raw response is shown only when an IRN came back; otherwise the IRN box
                ' simply stays empty.
                If eResult.result.Irn <> Nothing Then
                    MessageBox.Show(PostStatus)
                End If
            Else
                MsgBox("JSON creation failed", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the current transaction asynchronously and then resets the other-expense label, so the
    ''' statements after the Await run only once the save has finished.
    ''' </summary>
    Private Async Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim Cancel As Boolean = False
        frmpasswordSales.lblPwdStatus.Text = 0
        ' The held-bill flag is read before the save runs; when it was set, the form is
        ' force-closed after saving.
        If BlnHeldBillForSave = True Then Cancel = True
        btnPrint.Enabled = True
        Await SaveThisTransaction(False)
        lblOtherexpense.Text = ""
        lblOtherexpense.Text = "Other Expense"
        If Cancel = True Then
            mytrans.ForceClose = True
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens the e-invoice form modally; Focus runs only after the dialog has been closed.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim Einvoice As New FrmEinvoice
        Einvoice.ShowDialog()
        Einvoice.Focus()
    End Sub

    Private Sub txtGSTNo_TextChanged(sender As Object, e As EventArgs) Handles txtGSTNo.TextChanged

    End Sub

    Private Sub FlowLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles FlowLayoutPanel1.Paint

    End Sub


    Private Sub PanelSettings_Paint(sender As Object, e As PaintEventArgs) Handles PanelSettings.Paint

    End Sub

    Private Sub CmbLedger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbLedger.SelectedIndexChanged

    End Sub


    Private Sub dtpVchDate_KeyDown(sender As Object, e As KeyEventArgs) Handles dtpVchDate.KeyDown

    End Sub


    Private Sub dtpVchDate_Leave(sender As Object, e As EventArgs) Handles dtpVchDate.Leave

    End Sub

    Private Sub frmtransaction_StyleChanged(sender As Object, e As EventArgs) Handles Me.StyleChanged

    End Sub

    ''' <summary>
    ''' Hides the batch display panel; no Handles clause is attached, so it runs only when it is
    ''' wired to a control at runtime.
    ''' </summary>
    Private Sub lblclose_Click(sender As Object, e As EventArgs)
        batchDisplay.Visible = False
    End Sub


    Private Sub LabelDCS26_Click(sender As Object, e As EventArgs) Handles LabelDCS26.Click

    End Sub

    Private Sub txtEInvoiceIRN_TextChanged(sender As Object, e As EventArgs) Handles txtEInvoiceIRN.TextChanged

    End Sub

    Private Sub BsDatePicker2_Load(sender As Object, e As EventArgs) Handles BsDatePicker2.Load

    End Sub

End Class
