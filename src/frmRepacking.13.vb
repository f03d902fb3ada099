' Part of the repacking voucher form. It holds a rounding helper that turns an amount into
' formatted text by a mode and a step size. It also holds a routine that copies a saved repacking
' or stock journal voucher, header and item rows, into this form's controls and item grid. The
' remaining handlers drive the hold, search and print-settings panels. btnCancelledShow_Click
' fills DGVBillSearch from rsHold, and btnOKHold_Click then reopens the selected row through
' LoadWindow using the voucher type in mytrans.
Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form

#Region "Declaration"


#End Region

    ''' <summary>
    ''' Returns the rounded amount as text. Modes: 0 formats only, 1 rounds to the nearest whole, 2
    ''' rounds up, 3 rounds down. For modes 2 and 3, a MinRndLimit above 1 rounds to a multiple of
    ''' that limit; a limit of 1 or less sets the fractional step instead.
    ''' </summary>
    Public Function RoundOffAmount(Amount As Double, Optional NoneNormalUpDown0123 As Integer = 4, Optional MinRndLimit As Double = 0&, Optional DecPlc As Integer = 2) As String
        ' Any failing step is skipped and the next statement runs, so a failed conversion can
        ' leave strResult unset.
        On Error Resume Next
        'To Round off the amount
        ' NoneNormalUpDown0123 indicate 
        '0-None Round off result shows same amount(Ex: 1000.75 shows 1000.75
        '1-Normal (0.5-0.9->1 ; 0-0.4 -> 0)
        '2-Up   (Any decimal Value-> next Integer value) 
        '3-Down (Any decimal Value-> same Integer value)
        ' MinRndLimit   = 0.5 if nothing is passed
        ' DecPlc = No . Of Decimal value must be shown after round off

        Dim strResult As String, FmtAmount As String, strDec As String
        Dim DblAmount As Double
        Dim LonBeAdded As Long
        Dim LngRoundOffAmount As Long
        Dim dblAmountComp As Double

        ' Builds the format from DecPlc: 2 gives "#0.00" and 0 gives "#0".
        FmtAmount = "#0" & IIf(DecPlc > 0, ".", "") & Space(DecPlc).Replace(" ", "0")
        If MinRndLimit = 0 Then MinRndLimit = 0.5
        ' With the default mode 4, the call becomes normal rounding with "#0.00" and a 0.5 limit.
        ' This replaces any MinRndLimit passed in and the format built from DecPlc. DecPlc is
        ' still used to scale strDec.
        If NoneNormalUpDown0123 = 4 Then NoneNormalUpDown0123 = 1 : FmtAmount = "#0.00" : MinRndLimit = "0.50"
        Select Case Amount
            Case 0
                strResult = 0
            Case Else
                ' strDec is the fraction scaled to DecPlc digits, so 12.75 with DecPlc 2 gives 75.
                strDec = ((Val(Amount) - Int(Val(Amount))) * (10 ^ (DecPlc)))
                ' A whole amount comes back unchanged as plain number text, so 1000 gives "1000".
                ' This does not apply when MinRndLimit is 5 or more, so modes 2 and 3 can still
                ' move it to a multiple.
                If MinRndLimit < 5 And strDec = 0 Then
                    strResult = Amount
                Else
                    Select Case NoneNormalUpDown0123
                        Case 0
                            strResult = Format(Amount, FmtAmount)
                        Case 1
                            strDec = ((Val(Amount) - Int(Val(Amount))) * (10 ^ DecPlc))
                            ' Takes the integer part as the text before the decimal point. strDec
                            ' is non-zero here, so the amount text has a fraction.
                            DblAmount = CDbl(Microsoft.VisualBasic.Left(CStr(Amount), InStr(1, CStr(Amount), ".") - 1))
                            If strDec = 0 Then
                                strResult = Amount
                            Else
                                If DCSApp.BlnMiddleEastCurrency = False Then
                                    If MinRndLimit < 1 Then
                                        ' Compares strDec as hundredths, which fits DecPlc 2.
                                        ' 12.75 gives "13.00", and 12.50 stays "12.00" because 50
                                        ' is not above 50.
                                        If strDec > 50 Then
                                            LonBeAdded = 1
                                        ElseIf strDec <= 50 Then
                                            LonBeAdded = 0
                                        ElseIf strDec = 50 Then
                                            LonBeAdded = 0
                                        End If
                                        strResult = Format((DblAmount + LonBeAdded), FmtAmount)
                                    ElseIf MinRndLimit = 1 Then
                                        If strDec > 50 Then
                                            LonBeAdded = 1
                                        ElseIf strDec <= 50 Then
                                            LonBeAdded = 0
                                        End If
                                        strResult = Format((DblAmount + LonBeAdded), FmtAmount)
                                    ElseIf MinRndLimit = 2 Then
                                        ' With a limit of exactly 2, a half rounds up, so 12.50
                                        ' gives "13.00".
                                        If strDec >= 50 Then
                                            LonBeAdded = 1
                                        ElseIf strDec < 50 Then
                                            LonBeAdded = 0
                                        End If
                                        strResult = Format((DblAmount + LonBeAdded), FmtAmount)
                                    Else
                                        ' Any other limit keeps the fraction and only formats it.
                                        strResult = Format(Amount, FmtAmount)
                                    End If
                                Else
                                    ' Snaps the last two digits of the fraction to steps of 25. A
                                    ' fraction already on a multiple of 25 is returned unchanged.
                                    If (strDec Mod 25) > 0 Then
                                        ' dd is the last two digits of strDec and ff is the
                                        ' hundreds part. With DecPlc 3, 12.340 gives strDec 340,
                                        ' dd 40 and ff 300.
                                        Dim dd As Long = strDec Mod 100
                                        Dim ff As Long = strDec - dd
                                        Dim ff2 As Integer
                                        If dd > 25 And dd < 50 Then
                                            ff2 = 50
                                        ElseIf dd < 25 Then
                                            ff2 = 0
                                        ElseIf dd > 50 Then
                                            ff2 = 0
                                        ElseIf dd < 75 Then
                                            ff2 = 75
                                        ElseIf dd > 75 Then
                                            ff2 = 0
                                        End If
                                        strResult = Format(0 + ff2, "0#")
                                        ' A value above 75 carries into the next hundred, so
                                        ' 12.380 gives ff 400, ff2 0 and the result "12.400".
                                        If dd > 75 Then
                                            ff += 100
                                        End If
                                        ' ff plus the two-digit text adds numerically: 300 + "50"
                                        ' gives 350, so 12.340 returns "12.350".
                                        strResult = DblAmount & "." & (ff + strResult)
                                    Else
                                        strResult = Amount
                                    End If
                                End If

                            End If
                        Case 2
                            ' CInt rounds the scaled fraction, so a tiny fraction such as 12.004
                            ' with DecPlc 2 counts as 0.
                            strDec = CInt(((Val(Amount) - Int(Val(Amount))) * (10 ^ (DecPlc))))
                            ' Assigning back to the Double appends a tiny fraction, so
                            ' CStr(Amount) contains a decimal point for the integer split below.
                            If strDec = 0 Then Amount = Amount & ".0000000001"
                            DblAmount = CDbl(Microsoft.VisualBasic.Left(CStr(Amount), InStr(1, CStr(Amount), ".") - 1))
                            ' Rounds up to a multiple of MinRndLimit. For 123 with limit 5:
                            ' strAmount1 is "24.60", the remainder over 120 is 3 (at least 1), and
                            ' the result is 123 + (5 − 3) = "125.00".
                            If MinRndLimit > 1 Then
                                Dim strAmount1 As String, DoubAmount As Double

                                strAmount1 = Format((Amount / MinRndLimit), FmtAmount)
                                DoubAmount = IIf(CDbl(Format(Amount - (Int(strAmount1) * MinRndLimit), FmtAmount)) >= 1, 1, 0)
                                If DoubAmount <> 0 Then
                                    strResult = Format((Amount + (MinRndLimit - (Amount - (Int(strAmount1) * MinRndLimit)))), FmtAmount)
                                Else
                                    ' If the remainder is under 1, any fraction in the quotient
                                    ' moves to the next multiple. 120.5 with limit 5 gives
                                    ' quotient "24.10" and the result 5 × 25 = "125.00".
                                    If InStr(1, strAmount1, ".") > 0 Then
                                        strResult = Format((MinRndLimit * (Int(strAmount1) + IIf((strAmount1 - Int(strAmount1)) > 0, 1, 0))), FmtAmount)
                                    Else
                                        strResult = Format(DblAmount, FmtAmount)
                                    End If
                                End If

                            Else
                                Dim strAmount1 As String, DoubAmount As Double
                                strAmount1 = Format((Amount / MinRndLimit), FmtAmount)
                                DoubAmount = "0." & Mid(Val(strAmount1), InStr(1, CStr(Val(strAmount1)), ".") + 1, Len(strAmount1) - (InStr(1, CStr(Val(strAmount1)), ".")))
                                ' Adds one step if the fraction is below the limit, otherwise two.
                                ' With limit 0.5, 12.30 gives "12.50" and 12.70 gives "13.00".
                                ' "0." & strDec reads strDec as digits after the point.
                                If InStr(1, strAmount1, ".") > 0 Then strResult = Format((DblAmount + IIf(CDbl("0." & strDec) < MinRndLimit, MinRndLimit, (MinRndLimit * 2))), FmtAmount)
                            End If

                        Case 3
                            strDec = CInt(((Val(Amount) - Int(Val(Amount))) * (10 ^ (DecPlc))))
                            If strDec = 0 Then Amount = Amount & ".0000000001"

                            DblAmount = CDbl(Microsoft.VisualBasic.Left(CStr(Amount), InStr(1, CStr(Amount), ".") - 1))

                            ' Removes the tiny fraction added above, so the arithmetic below works
                            ' on the whole amount again.
                            If strDec = 0 Then Amount = Amount - 0.0000000001
                            If MinRndLimit > 1 Then
                                Dim strAmount1 As String, DoubAmount As Double
                                ' "00.00" keeps a decimal point in the quotient text when the
                                ' amount is whole.
                                strAmount1 = Format((Amount / MinRndLimit), IIf(strDec = 0, "00.00", FmtAmount))
                                DoubAmount = IIf(CDbl(Format(Amount - (Int(strAmount1) * MinRndLimit), FmtAmount)) >= 1, 1, 0)
                                If DoubAmount <> 0 Then
                                    ' If the remainder is 1 or more, drops it. 123 with limit 5
                                    ' gives 123 − 3 = "120.00".
                                    strResult = Format((Math.Round((Amount - (Amount Mod (MinRndLimit))), 0)), FmtAmount)
                                Else
                                    If InStr(1, strAmount1, ".") > 0 Then
                                        strResult = Format((MinRndLimit * (Int(strAmount1) + IIf((strAmount1 - Int(strAmount1)) > 0, 0, 1))), FmtAmount)
                                    Else
                                        strResult = Format(DblAmount, FmtAmount)
                                    End If
                                End If
                                ' An exact multiple keeps its integer part and replaces whatever
                                ' the branch above set. 125 with limit 5 has remainder 0 and
                                ' returns "125.00".
                                If CDbl(Format(Amount - (Int(strAmount1) * MinRndLimit), FmtAmount)) = 0 Then
                                    strResult = Format(DblAmount, FmtAmount)
                                End If

                            Else
                                Dim strAmount1 As String, DoubAmount As Double
                                strAmount1 = Format((Amount / MinRndLimit), FmtAmount)
                                DoubAmount = "0." & Mid(Val(strAmount1), InStr(1, CStr(Val(strAmount1)), ".") + 1, Len(strAmount1) - (InStr(1, CStr(Val(strAmount1)), ".")))
                                ' Subtracting −MinRndLimit adds one step when the fraction exceeds
                                ' the limit. With limit 0.5, 12.70 gives "12.50" and 12.30 gives
                                ' "12.00".
                                If InStr(1, strAmount1, ".") > 0 Then strResult = Format(DblAmount - IIf((Val("0." & strDec) <= MinRndLimit), 0, -MinRndLimit), FmtAmount)

                            End If
                        Case 4
                    End Select
                End If
        End Select
        ' If no branch set strResult, or an error skipped the assignment, Nothing is returned
        ' instead of text.
        Return strResult
    End Function

#Region "Form / All Click "


    Private Sub txtSearchVchNo_TextChanged(sender As Object, e As EventArgs) Handles txtSearchVchNo.TextChanged

    End Sub

    ''' <summary>
    ''' Hides the search, hold and print-settings overlays together. A failure is reported in a
    ''' message box rather than thrown.
    ''' </summary>
    Private Sub hideallpanels()
        Try
            panelsearch.Visible = False
            panelHold.Visible = False
            panelPrintSettings.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Copies a saved voucher into this form. It fills the header controls from the master row,
    ''' then rebuilds DGVItem from the item rows. Any error appears as a message and leaves whatever
    ''' was already filled.
    ''' </summary>
    Private Sub ProcessConversion(SourceVchTYpe As String, InvID As Long)
        Try
            Dim rsDRnote As New sqlControl
            Dim tablename As String = ""
            Dim itemtable As String = ""

            ' Only "REPACKING" reads the repacking tables. Every other source type reads the stock
            ' journal tables.
            Select Case SourceVchTYpe
                Case "REPACKING"
                    tablename = "tblRepacking"
                    itemtable = "tblRepackingItem"
                Case Else
                    tablename = "tblStockJournal"
                    itemtable = "tblStockJournalItem"
            End Select


            rsDRnote.Open("SELECT    BlnHold,    ISNULL(S.Cancelled, 0) AS Cancelled, S.AutoNum, S.InvId, S.Prefix, S.PriceListID, S.CCID,  S.InvNo, S.InvDate, S.BillTime, S.MOP, S.TaxModeID, S.SalesManID, S.GrossAmt, S.TaxAmt, S.Taxable, S.NonTaxable, S.GSTTotal, S.RefNo, S.EffectiveDate, S.NetAmount, S.UserNarration  FROM   " & tablename & " AS S  " &
                    " dbo.tblLedger ON S.LedgerId = dbo.tblLedger.LID                 WHERE(S.InvId = " & InvID & ") ")

            ' If no header row matches InvID, the controls keep their values, but the items are
            ' still loaded.
            If Not rsDRnote.eof Then
                cmbCostCentre.SelectItem(Val(rsDRnote!CCID))
                cmbTaxMode.SelectItem(rsDRnote!taxmodeID.ToString)
                cmbStaff.SelectItem(rsDRnote!SalesmanID.ToString)
                ' The reference shows the source voucher as its number and date joined by "/".
                txtRefNo.Text = rsDRnote("invno") & "/" & rsDRnote("invDate")

                ' Null totals display as "0.00" so the summary grid never shows a blank.
                dgv.SetValue(7, IIf(IsDBNull(rsDRnote("GrossAmt")), "0.00", rsDRnote("GrossAmt")))
                dgv.SetValue(10, IIf(IsDBNull(rsDRnote("Taxable")), "0.00", rsDRnote("Taxable")))
                dgv.SetValue(13, IIf(IsDBNull(rsDRnote("NonTaxable")), "0.00", rsDRnote("NonTaxable")))
                dgv.SetValue(19, IIf(IsDBNull(rsDRnote("CGSTTotal")), "0.00", rsDRnote("CGSTTotal")))
                dgv.SetValue(cCrate, IIf(IsDBNull(rsDRnote("NetAmount")), "0.00", rsDRnote("NetAmount")))
                txtNarration.Text = rsDRnote("UserNarration")
                lblBalance.Text = rsDRnote("NetAmount")

            End If
            rsDRnote = Nothing
            ' A fresh sqlControl is used for the item query instead of reusing the header reader.
            rsDRnote = New sqlControl
            rsDRnote.Open("Select InvID,i.ItemName,i.ItemCode,SlNo,BatchUnique,Expiry,s.BaseCRate,s.BaseCRateTaxInclusive" &
                          ",s.ItemStockID,s.UnitId,S.Unit,SerialNos,S.Qty,Free,Rate,s.MRP,ITaxableAmount,TaxPer,TaxAmount,GSTTaxPer,GSTTaxAmt," &
                          "INetAmount,s.ItemId,RateInclusive,CRate,CRateTaxInclusive,s.Prate,s.IcessPercent, s.IcessAmt, s.IQtyCompCessPer, s.IQtyCompCessAmt from " & itemtable & " as " _
                                  & " s inner join tblItemMaster i on s.ItemID=i.ItemID where InvID=" & InvID & " order by slno")
            With DGVItem

                ' Clears the grid first, so items from an earlier load are not mixed in. Rows
                ' arrive in slno order.
                DGVItem.Rows.Clear()
                While Not rsDRnote.eof
                    .Rows.Add()
                    .Item(0, .RowCount - 1).Value = rsDRnote!SLNO
                    .Item(1, .RowCount - 1).Value = rsDRnote!ItemCode
                    ' Item code and name cells both carry ItemStockID in Tag, so either cell can
                    ' identify the stock row.
                    .Item(1, .RowCount - 1).Tag = rsDRnote!ItemStockID
                    .Item(2, .RowCount - 1).Value = rsDRnote!ItemName
                    .Item(2, .RowCount - 1).Tag = rsDRnote!ItemStockID
                    .Item(3, .RowCount - 1).Tag = rsDRnote!BatchUnique ' Loaded as tag to support batches in lookup for grid
                    .Item(3, .RowCount - 1).Value = rsDRnote!BatchUnique
                    .Item(4, .RowCount - 1).Value = rsDRnote!Expiry
                    .Item(5, .RowCount - 1).Tag = rsDRnote!UnitId
                    .Item(5, .RowCount - 1).Value = rsDRnote!Unit
                    .Item(6, .RowCount - 1).Value = rsDRnote!SerialNos
                    .Item(9, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!Qty), DCSApp.Gdecimal)
                    ' Tag keeps the loaded quantity next to the editable Value.
                    .Item(9, .RowCount - 1).Tag = FormatAmt(Val(rsDRnote!Qty), DCSApp.Gdecimal)
                    .Item(10, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!Rate), DCSApp.Gdecimal)

                    .Item(11, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!MRP), DCSApp.Gdecimal)
                    .Item(cStockMRP, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!MRP), DCSApp.Gdecimal)
                    .Item(23, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!ITaxableAmount), DCSApp.Gdecimal)
                    .Item(24, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!TaxPer), DCSApp.Gdecimal)
                    .Item(25, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!TaxAmount), DCSApp.Gdecimal)

                    .Item(26, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!GSTTaxAmt), DCSApp.Gdecimal)
                    ' Column 26 shows the GST amount and keeps the GST percentage in Tag.
                    .Item(26, .RowCount - 1).Tag = FormatAmt(Val(rsDRnote!GSTTaxper), DCSApp.Gdecimal)
                    .Item(27, .RowCount - 1).Value = FormatAmt(Val(rsDRnote!INetAmount), DCSApp.Gdecimal)

                    .Item(28, .RowCount - 1).Value = rsDRnote!ItemID
                    .Item(29, .RowCount - 1).Value = rsDRnote!RateInclusive
                    .Item(cCrate, .RowCount - 1).Value = rsDRnote!BaseCRate
                    .Item(cCratewithtax, .RowCount - 1).Value = rsDRnote!BaseCRateTaxInclusive
                    .Item(cPrate, .RowCount - 1).Value = rsDRnote!Prate
                    .Item(cCCessPer, .RowCount - 1).Value = rsDRnote!IcessPercent
                    ' The cess percent and quantity-cess cells keep their matching amounts in Tag.
                    .Item(cCCessPer, .RowCount - 1).Tag = rsDRnote!IcessAmt
                    .Item(cCCompCessQty, .RowCount - 1).Value = rsDRnote!IQtyCompCessPer
                    .Item(cCCompCessQty, .RowCount - 1).Tag = rsDRnote!IQtyCompCessAmt
                    .Item(cGroupItemID, .RowCount - 1).Tag = 0

                    rsDRnote.MoveNext()
                End While
                ' Adds a trailing empty row for a new item entry.
                .Rows.Add()

            End With

            Select Case mytrans.MParentVchTypeID
                Case 20
                    tablename = "tblRepacking"
                    itemtable = "tblRepackingItem"
                Case 41
                    tablename = "tblStockJournal"
                    itemtable = "tblStockJournalItem"
            End Select

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Reopens the voucher selected in DGVBillSearch through LoadWindow, then closes the hold
    ''' panel.
    ''' </summary>
    Private Sub btnOKHold_Click(sender As Object, e As EventArgs) Handles btnOKHold.Click
        Try
            Dim SelectedRowId As Integer
            If Not DGVBillSearch.CurrentCell Is Nothing Then
                SelectedRowId = Convert.ToInt64(DGVBillSearch.CurrentCell.RowIndex)
                ' The grid's last row is never loaded; selecting it just exits.
                If SelectedRowId < DGVBillSearch.Rows.Count - 1 Then
                Else
                    Exit Sub
                End If
                ' The voucher ID is read from the second cell of the selected row.
                Dim InvID As Integer = Val(DGVBillSearch.Rows(SelectedRowId).Cells(1).Value)
                LoadWindow(mytrans.MVchType, True, InvID, "", False, 1, 1, -1, False)
                panelHold.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub BtnCloseHold_Click(sender As Object, e As EventArgs) Handles BtnCloseHold.Click
        panelHold.Visible = False
    End Sub
    ''' <summary>
    ''' Reruns the search-text handler and shows the search box again, which btnCancelledShow_Click
    ''' hides.
    ''' </summary>
    Private Sub BtnAllShow_Click(sender As Object, e As EventArgs) Handles BtnAllShow.Click

        Try
            Call txtSearchVchNo_TextChanged(sender, e)
            txtSearchVchNo.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Runs on both Click and CheckedChanged. It exits when no voucher type is set in mytrans.
    ''' </summary>
    Private Sub btnCancelledShow_Click(sender As Object, e As EventArgs) Handles btnCancelledShow.Click, btnCancelledShow.CheckedChanged
        Try
            If mytrans.MVchTypeID = 0 Then Exit Sub
            ' Lists the ten most recent cancelled vouchers of the current type, highest Sortnumber
            ' first, from StrMastertableName.
            Dim qrystring As String = "  SELECT   top 10     InvId, InvNo, InvDate, BillAmt, Cancelled, blnHold FROM   " & StrMastertableName & "  where VchtypeID=" & mytrans.MVchTypeID & " and cancelled=1 Order by Sortnumber Desc "
            rsHold.Open(qrystring)
            DGVBillSearch.DataSource = rsHold.bsData
            ' The first column holds InvId and is hidden from view.
            DGVBillSearch.Columns(0).Visible = False
            DGVBillSearch.Focus()
            cmbVchtype.Items.Clear()
            ' Limits the voucher-type combo to the current type only and selects it.
            cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, mytrans.MVchType, -1)
            cmbVchtype.SelectedIndex = 0
            txtSearchVchNo.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the print-settings overlay.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnCloseprintSettings.Click
        panelPrintSettings.Visible = False
    End Sub


End Class
