' Prints a repacking voucher by copying the form's header values, totals, the amount in words and
' any cash-desk payment split into the shared gobjprint object, then filling gobjprint's parallel
' per-item arrays from the voucher's detail rows. The print scheme chosen in cmbPrintScheme1
' selects a tblReportXML row whose display flags are read here. Pressing Delete on either scheme
' combo removes that scheme from tblReportXML and from the list. A small helper splits a
' multi-line address into three parts.
Imports BarcodeFree
Imports Microsoft.Reporting.WinForms

Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

#Region "PRINT"
    ''' <summary>
    ''' Two independent Try blocks run in sequence, so a failure while filling the header (for
    ''' example no print scheme selected) shows a message but still lets the item rows load.
    ''' </summary>
    Private Sub FillPrintDetails(Optional blnPreview As Boolean = False)
        Dim rsTemp As sqlControl
        Dim blnItemName As Boolean
        Dim blnItemCode As Boolean
        Dim lngCharWidthvoucherNo As Long
        Try

            ' Sizes every per-item array from the grid row count plus 200 spare slots, each
            ' redimmed to NoOfItems + 1; with 5 grid rows the upper bound is 206. Items are
            ' written from index 1, and a row beyond that bound raises an exception that the
            ' second Catch reports.
            gobjprint.NoOfItems = DGVItem.RowCount + 200
            With gobjprint
                ReDim .SlNo(gobjprint.NoOfItems + 1)
                ReDim .ScheduleNo(gobjprint.NoOfItems + 1) ' As String
                ReDim .ItemName(gobjprint.NoOfItems + 1) ' As String
                ReDim .ItemCodeunicode(gobjprint.NoOfItems + 1) ' As String
                ReDim .ItemNameUnicode(gobjprint.NoOfItems + 1) ' As String
                ReDim .ItemCode(gobjprint.NoOfItems + 1) ' As String
                ReDim .Mnf(gobjprint.NoOfItems + 1)
                ReDim .BatchCode(gobjprint.NoOfItems + 1) ' As String
                ReDim .Expiry(gobjprint.NoOfItems + 1) ' As String
                ReDim .SerialNumber(gobjprint.NoOfItems + 1) ' As String
                ReDim .Description(gobjprint.NoOfItems + 1) ' As String
                ReDim .MRP(gobjprint.NoOfItems + 1) ' As String
                ReDim .UNIT(gobjprint.NoOfItems + 1) ' As String
                ReDim .TaxPer(gobjprint.NoOfItems + 1) ' As String
                ReDim .Rate(gobjprint.NoOfItems + 1) ' As String
                ReDim .RateINC(gobjprint.NoOfItems + 1) ' As String
                ReDim .Qty(gobjprint.NoOfItems + 1) ' As String
                ReDim .FreeQty(gobjprint.NoOfItems + 1) ' As String
                ReDim .GrossVal(gobjprint.NoOfItems + 1) ' As String
                ReDim .DiscAmt(gobjprint.NoOfItems + 1) ' As String
                ReDim .ItemDiscAmt(gobjprint.NoOfItems + 1) ' As String
                ReDim .NetVal(gobjprint.NoOfItems + 1) ' As String
                ReDim .TaxAmt(gobjprint.NoOfItems + 1) ' As String
                ReDim .SGSTPer(gobjprint.NoOfItems + 1) ' As String
                ReDim .CGSTPer(gobjprint.NoOfItems + 1) ' As String
                ReDim .IGSTPer(gobjprint.NoOfItems + 1) ' As String
                ReDim .SGSTAmt(gobjprint.NoOfItems + 1) ' As String
                ReDim .CGSTAmt(gobjprint.NoOfItems + 1) ' As String
                ReDim .IGSTAmt(gobjprint.NoOfItems + 1) ' As String
                ' Date prints as day/abbreviated month/four-digit year, and time in 12-hour form
                ' with AM/PM.
                .InvDate = Format(dtpVchDate.Value, "dd/MMM/yyyy")
                .invno = txtvchnoPrefix.Text & (txtVchNo.Text)
                .InvTime = Format(dtpVchTime.Value, "hh:mm tt")
                .TaxMode = cmbTaxMode.Text
                .PageHeader = (UCase(mytrans.MVchType))
                .RefNO = (txtRefNo.Text)
                rsTemp = New sqlControl
                ' A stored address of "0" is treated as no address at all.
                If Trim(.PartyAddress) = "0" Then .PartyAddress = ""
                .PartyAddress1 = ""
                .PartyAddress2 = ""
                .PartyAddress3 = ""

                splitStrToThree((.PartyAddress), (.PartyAddress1), (.PartyAddress2), (.PartyAddress3))
                .CostCentre = cmbCostCentre.Text
                ' Totals come from the grid's calculation fields through Val, so a blank or
                ' non-numeric value prints as zero.
                .QtyTotal = FormatAmt(Val(dgv.GetValue(e_Calculationfields.CalFld_qty).ToString), "")
                .taxamount = FormatAmt(Val(dgv.GetValue(e_Calculationfields.CalFld_tax).ToString), "")
                .TaxSplit = GetTaxSplitString()

                .CGSTTotal = FormatAmt(Val(dgv.GetValue(e_Calculationfields.CalFld_CGSTAmt).ToString), "")
                .TaxableAmount = FormatAmt(Val(dgv.GetValue(e_Calculationfields.CalFld_taxable).ToString), "")
                .ItemDiscount = FormatAmt(0, "")
                ' BillAmount and the amount in words both use lblBalance, so the words match the
                ' bill amount; TotalAmount comes from txtNetAmount instead.
                .BillAmount = Format(Val(lblBalance.Text), DCSApp.GBizAmt)
                .NetValAmt = FormatAmt(Val(dgv.GetValue(cCrate).ToString), "")
                .TotalAmount = Format(Val(txtNetAmount.Text), DCSApp.GBizAmt)


                Dim AmtConvobj As New DcsDll.NoConversion
                .Inwords = AmtConvobj.NoConvertion(Val(lblBalance.Text), True, DCSApp.MajorCurrency, DCSApp.MinorCurrency, False)
                ' Repeated passes collapse runs of two or three spaces into one; four spaces
                ' become two on the first pass and one on the next "  " pass.
                .Inwords = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace((.Inwords), "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " "), "  ", " "), "   ", " ")


                ' Appends " Only" unless the words already contain it, compared without regard to
                ' case.
                If InStr(1, UCase(.Inwords), "ONLY") = 0 Then .Inwords = Trim(.Inwords) & " Only"
                .SalesMan = cmbStaff.Text
                .Narration = txtNarration.Text
                ' For cash-desk voucher types, the payment breakdown is looked up by voucher type
                ' and the invoice ID held in txtVchNo.Tag; with no matching row these fields stay
                ' as they were.
                If (mytrans.BLNCASHDESK = True) Then
                    Dim rsVC As New sqlControl
                    With rsVC
                        .Open("SELECT     [BillAmount]      ,[CardAmount],[CardNotes],[CreditAmount],[BankTransferAmount],[ChequeAmount],[WalletsAmount]      ,[Cash]      ,[BalanceAmount]  FROM [tblCashDeskdetails]  where  VchTypeID=" & mytrans.MVchTypeID & " and InvID=" & Val(txtVchNo.Tag))

                        If Not .eof Then
                            gobjprint.CardAmount = Format(Val(.Fields("CardAmount").Value), DCSApp.GBizAmt)
                            gobjprint.CardNotes = Format(Val(.Fields("CardNotes").Value), DCSApp.GBizAmt)
                            gobjprint.CreditAmount = Format(Val(.Fields("CreditAmount").Value), DCSApp.GBizAmt)
                            gobjprint.BankTransferAmount = Format(Val(.Fields("BankTransferAmount").Value), DCSApp.GBizAmt)
                            gobjprint.ChequeAmount = Format(Val(.Fields("ChequeAmount").Value), DCSApp.GBizAmt)
                            gobjprint.WalletsAmount = Format(Val(.Fields("WalletsAmount").Value), DCSApp.GBizAmt)
                            gobjprint.Cash = Format(Val(.Fields("Cash").Value), DCSApp.GBizAmt)
                            ' The stored balance is negated for printing, so a stored -50 prints
                            ' as 50.
                            gobjprint.BalanceAmount = Format(Val(.Fields("BalanceAmount").Value) * -1, DCSApp.GBizAmt)

                        End If

                    End With
                End If


                rsTemp = New sqlControl

                ' Default width 43 stands when the scheme row is missing or its column is null.
                lngCharWidthvoucherNo = 43
                rsTemp.Open("Select CharWidthSerialNo,BlnShowSerialNo ,blnShowDescription from tblReportXML where REportID=" & Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)))
                If Not rsTemp.eof Then
                    ' Each flag becomes True only when the stored value is exactly 1; a null
                    ' leaves it False.
                    If Not IsDBNull(rsTemp.Fields("BlnShowDescription").Value) Then blnItemName = IIf(Val(rsTemp.Fields("BlnShowDescription").Value) = 1, True, False)
                    If Not IsDBNull(rsTemp.Fields("BlnShowSerialNo").Value) Then blnItemCode = IIf(Val(rsTemp.Fields("BlnShowSerialNo").Value) = 1, True, False)
                    If Not IsDBNull(rsTemp.Fields("CharWidthSerialNo").Value) Then lngCharWidthvoucherNo = Val(rsTemp.Fields("CharWidthSerialNo").Value)
                End If

                ' Running totals are reset before the item rows are loaded.
                gobjprint.RateTotal = 0
                gobjprint.GrossAmountInc = 0

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Try
            Dim strsql As String

            ' GST amount and rate are emitted as the CGST columns, while SGST, IGST and the
            ' rate-discount columns are constant zeros, so only the CGST arrays receive non-zero
            ' tax split values.
            strsql = "SELECT    tblSalesItem.SlNo, HSNcode, tblItemMaster.ItemCode, tblItemMaster.ItemName, " & _
  "tblItemMaster.ItemNameUniCode, tblItemMaster.ItemCodeUniCode, tblSalesItem.BatchCode, tblSalesItem.Expiry, tblCategories.Category, tblManufacturer.MnfName, tblSalesItem.Qty, tblSalesItem.Free, tblSalesItem.Unit," & _
  FormatSQL("tblSalesItem.Rate") & " as Rate, tblSalesItem.TaxPer," & " " & FormatSQL("tblSalesItem.TaxAmount") & "  as TaxAmount," & FormatSQL("tblSalesItem.Discount") & " as Discount  , " & _
  "tblSalesItem.MRP" & " as MRP, tblSalesItem.ItemDiscountPer," & FormatSQL("tblSalesItem.ItemDiscount") & " as ItemDIscount," & FormatSQL("tblSalesItem.ITaxableAmount") & " as ITaxableAmount," & FormatSQL("tblSalesItem.INetAmount") & " as INetAmount," & _
  " tblSalesItem.GSTTaxPer as CGSTTaxPer, " & FormatSQL("tblSalesItem.GSTTaxAmt") & " as CGSTTaxAmt, " & _
  "0 as SGSTTaxPer, " & Format(0, DCSApp.GBizAmt) & " as SGSTTaxAmt, 0 as IGSTTaxPer, " & Format(0, DCSApp.GBizAmt) & " as IGSTTaxAmt, 0 as iRateDiscPer," & Format(0, DCSApp.GBizAmt) & " as iRateDiscount, tblSalesItem.InvID"

            ' The detail table is aliased tblSalesItem so the column names above work for it. The
            ' inner joins drop items lacking a manufacturer or category, while the left join keeps
            ' items with no HSN code.
            strsql = strsql & " FROM       " & StrDetailTableName & " AS     tblSalesItem INNER JOIN tblItemMaster ON tblSalesItem.ItemId = tblItemMaster.ItemID " & _
                    "INNER JOIN tblManufacturer ON tblItemMaster.MNFID = tblManufacturer.MnfID INNER JOIN tblCategories ON " & _
                    "tblItemMaster.CategoryID = tblCategories.CategoryID left OUTER JOIN tblHSNCode on tblItemMaster.HSNID = tblHSNCode.HSNID " & _
                    "Where InvID=" & Val(txtVchNo.Tag) & " Order by SLNo"


            Dim i As Long
            Dim rsList As New sqlControl
            rsList.Open(strsql)
            i = 1
            ' Each detail row fills slot i of every array, so index i describes the same item
            ' across all arrays.
            While rsList.eof = False
                With gobjprint
                    ' The printed serial number is the loop counter, giving 1, 2, 3 in SlNo order
                    ' regardless of the stored values.
                    .SlNo(i) = i
                    .ScheduleNo(i) = rsList.Fields("HSNCODE").Value
                    .Mnf(i) = rsList.Fields("MnfName").Value
                    .ItemName(i) = rsList.Fields("ItemName").Value
                    .ItemCode(i) = rsList.Fields("ItemCode").Value
                    .BatchCode(i) = rsList.Fields("BatchCode").Value
                    .Expiry(i) = rsList.Fields("Expiry").Value
                    .MRP(i) = rsList.Fields("MRP").Value
                    .Rate(i) = rsList.Fields("RAte").Value
                    ' The inclusive rate is filled with the same stored rate.
                    .RateINC(i) = rsList.Fields("RAte").Value
                    .Qty(i) = rsList.Fields("qty").Value
                    .UNIT(i) = rsList.Fields("unit").Value
                    .SGSTAmt(i) = Format(Val(rsList.Fields("SGSTTaxAmt").Value), DCSApp.GBizAmt)
                    .CGSTAmt(i) = Format(Val(rsList.Fields("CGSTTaxAmt").Value), DCSApp.GBizAmt)
                    .IGSTAmt(i) = Format(Val(rsList.Fields("IGSTTaxAmt").Value), DCSApp.GBizAmt)
                    .CGSTPer(i) = Format(Val(rsList.Fields("CGSTTaxPer").Value), DCSApp.GBizAmt)
                    .SGSTPer(i) = Format(Val(rsList.Fields("SGSTTaxPer").Value), DCSApp.GBizAmt)
                    .IGSTPer(i) = Format(Val(rsList.Fields("IGSTTaxPer").Value), DCSApp.GBizAmt)

                    .ItemCodeunicode(i) = rsList.Fields("ItemcodeUniCode").Value
                    .ItemNameUnicode(i) = rsList.Fields("ItemNameUniCode").Value
                    .GrossVal(i) = Format(Val(rsList.Fields("ITaxableAmount").Value), DCSApp.GBizAmt)
                    .GrossAmountInc = 0
                    ' ItemDiscAmt is blanked and then overwritten further down; DiscAmt stays
                    ' blank.
                    .ItemDiscAmt(i) = ""
                    .DiscAmt(i) = ""
                    .NetVal(i) = Format(Val(rsList.Fields("INetAmount").Value), DCSApp.GBizAmt)
                    .TaxAmt(i) = Format(Val(rsList.Fields("TaxAmount").Value), DCSApp.GBizAmt)
                    .TaxPer(i) = rsList.Fields("TaxPer").Value
                    .ItemDiscAmt(i) = Format(Val(rsList.Fields("ItemDiscount").Value), DCSApp.GBizAmt)
                End With
                i = i + 1
                rsList.MoveNext()
            End While
            ' After the loop i is one past the last filled slot, so three rows leave i at 4 and
            ' NoOfItems at 3.
            gobjprint.NoOfItems = i - 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Splits on carriage returns: the first segment goes to address1, the second to address2, and
    ''' every later segment is appended to address3 followed by a space.
    ''' </summary>
    Private Sub splitStrToThree(ByVal StringVal As String, ByVal address1 As String, ByVal address2 As String, ByVal address3 As String)
        Dim i As Long
        Dim arrstr() As String
        ' For CR/LF text every segment after the first begins with a line feed, which is why those
        ' segments have Chr(10) removed; "A", "B", "C", "D" on four lines give "A", "B" and "C D
        ' ".
        arrstr = Split(StringVal, Chr(13))
        For i = 0 To UBound(arrstr)
            If i = 0 Then
                address1 = arrstr(i)
            ElseIf i = 1 Then
                address2 = Replace(arrstr(i), Chr(10), "")
            Else
                address3 = address3 & Replace(arrstr(i), Chr(10), "") & " "
            End If
        Next
    End Sub



    ''' <summary>
    ''' Delete asks for confirmation, deletes the selected scheme's tblReportXML row, then removes
    ''' it from the combo. The database delete runs first because it reads the ID through the
    ''' still-present selected item. Any exception, such as no selection, is ignored silently.
    ''' </summary>
    Private Sub cmbPrintScheme1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPrintScheme1.KeyDown
        Try

            If e.KeyCode = Keys.Delete Then
                If MsgBox("Do you want to remove this print scheme", vbQuestion + vbYesNo) = vbYes Then
                    Call rs.Execute("Delete from tblReportXML where reportID=" & cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex))
                    cmbPrintScheme1.Items.RemoveAt(cmbPrintScheme1.SelectedIndex)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmbPrintScheme1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrintScheme1.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Same Delete handling as the first scheme combo, applied to cmbPrintScheme2.
    ''' </summary>
    Private Sub cmbPrintScheme2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPrintScheme2.KeyDown
        Try

            If e.KeyCode = Keys.Delete Then
                If MsgBox("Do you want to remove this print scheme", vbQuestion + vbYesNo) = vbYes Then
                    Call rs.Execute("Delete from tblReportXML where reportID=" & cmbPrintScheme2.ItemData(cmbPrintScheme2.SelectedIndex))
                    cmbPrintScheme2.Items.RemoveAt(cmbPrintScheme2.SelectedIndex)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class
