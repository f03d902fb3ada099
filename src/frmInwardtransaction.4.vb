' Lets the user drag and close the borderless window, and fills the party and item details on the
' inward transaction form from database lookups. FillParty turns a search string or mobile number
' into a ledger row by trying several queries in turn, then copies balance, contact, discount and
' state into the header controls. FillItem reads weighing-machine and QR barcodes to get the batch
' code, quantity and rate, passes each item to fillItemSub, then sets the quantity and
' recalculates the line. Both read their results from the form-level rs right after the call that
' loaded it, so that order must be kept.
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports System.IO
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports InventoryBiz.UserControlItemBatch
Imports InventoryBiz.mdlVouchertype
Imports System.Math

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that methods in this class can take their events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents DtpAccountsEffectiveDateBS As BSDateLibrary.BsDatePicker
    Private WithEvents dtpStockEffectiveDateBS As BSDateLibrary.BsDatePicker

    ''' <summary>
    ''' Lets the user drag the form by its heading panel or caption label, standing in for a normal
    ''' title bar.
    ''' </summary>
    Private Sub headingPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles headingPanel.MouseDown, mecaption.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Releases the mouse capture the panel took on MouseDown, so the window procedure can
            ' run its own move loop.
            Me.headingPanel.Capture = False
            ' WM_NCLBUTTONDOWN creates a fake non client click
            Dim msg As System.Windows.Forms.Message = System.Windows.Forms.Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero)
            ' Hit-test value 2 is HTCAPTION, so Windows starts moving the form as if its title bar
            ' had been pressed.
            Me.DefWndProc(msg)
        End If
    End Sub
    Private Sub WindowClose_Click(sender As System.Object, e As EventArgs) Handles WindowClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when a ledger row is found. If SearchString and MobileNUmber are both
    ''' blank, it returns False and changes no control. Errors are shown in a message box and also
    ''' return False.
    ''' </summary>
    Public Function FillParty(SearchString As String, Optional MobileNUmber As String = "") As Boolean
        Try
            ' A CostID of 0 is sent to getCurrentBalance when cost centres are off or no cost
            ' centre is selected.
            Dim CostID As Integer = 0
            If DCSApp.BlnCostCentre = True Then
                If cmbCostCentre.SelectedIndex >= 0 Then
                    CostID = cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)
                End If
            End If
            ' Tries the lookups in this order: mobile number if one is given, otherwise an exact
            ' alias match, then SearchString as a mobile number, then as the FaX value. Only the
            ' first match is used.
            If Trim(SearchString & MobileNUmber) <> "" Then

                If MobileNUmber <> "" Then
                    rs.Open("Select top 1 CustomerCardID,LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,MobileNo,round(CONVERT(float, dbo.getCurrentBalance(LID," & CostID & ")),2) as CurrentBalance,isnull(StateID,32)as StateID,DiscPer , dbo.tblOffer.blnSaleCateWise FROM dbo.tblLedger LEFT OUTER JOIN dbo.tblOffer ON dbo.tblLedger.CustomerCardID = dbo.tblOffer.ID where MobileNo='" & MobileNUmber.Replace("'", "''") & "' Order by LaliasName")
                Else
                    rs.Open("Select CustomerCardID,LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,MobileNo,round(CONVERT(float, dbo.getCurrentBalance(LID," & CostID & ")),2) as CurrentBalance,isnull(StateID,32)as StateID,DiscPer , dbo.tblOffer.blnSaleCateWise FROM dbo.tblLedger LEFT OUTER JOIN dbo.tblOffer ON dbo.tblLedger.CustomerCardID = dbo.tblOffer.ID where LaliasName='" & SearchString.Replace("'", "''") & "'")
                End If

                ' The fallback lookups need a non-empty SearchString. A caller that passes only a
                ' mobile number gets no second try.
                If rs.eof Then
                    If SearchString <> "" Then
                        rs.Open("Select top 1 CustomerCardID,LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,round(CONVERT(float, dbo.getCurrentBalance(LID," & CostID & ")),2) as CurrentBalance,MobileNo,isnull(StateID,32)as StateID,DiscPer , dbo.tblOffer.blnSaleCateWise FROM dbo.tblLedger LEFT OUTER JOIN dbo.tblOffer ON dbo.tblLedger.CustomerCardID = dbo.tblOffer.ID where MobileNo='" & SearchString.Replace("'", "''") & "' Order by LaliasName")
                    End If
                End If
                If rs.eof Then
                    If SearchString <> "" Then
                        rs.Open("Select top 1 CustomerCardID,LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,round(CONVERT(float, dbo.getCurrentBalance(LID," & CostID & ")),2) as CurrentBalance,MobileNo,isnull(StateID,32)as StateID,DiscPer , dbo.tblOffer.blnSaleCateWise FROM dbo.tblLedger LEFT OUTER JOIN dbo.tblOffer ON dbo.tblLedger.CustomerCardID = dbo.tblOffer.ID where FaX='" + SearchString.Replace("'", "''") + "' Order by LaliasName")
                    End If
                End If
                If Not rs.eof Then
                    ' A NULL or zero blnSaleCateWise gives bill-wise customer points. This
                    ' includes ledgers with no matching offer, since the offer join is an outer
                    ' join.
                    If IsDBNull(rs("blnSaleCateWise")) = False Then
                        If Val(rs("blnSaleCateWise")) = 0 Then
                            MyOfferDetails.CustomerPointsBillWise = True
                        Else
                            MyOfferDetails.CustomerPointsBillWise = False
                        End If
                    Else
                        MyOfferDetails.CustomerPointsBillWise = True
                    End If
                    txtpartySearch.Text = rs("LaliasName")
                    txtpartySearch.Tag = rs("LaliasName")
                    '@A108-Starts
                    lblLedgerBalance.Text = Format(Val(IIf(IsDBNull(rs("CurrentBalance")) = True, 0, rs("CurrentBalance"))), DCSApp.GBizAmt)
                    '@A108-Ends
                    txtMobileNo.Tag = rs("LID")
                    ' The same FaX column that the third fallback searches is shown here as the
                    ' GST number.
                    txtGSTNo.Text = rs("FaX")
                    txtMobileNo.Text = rs("MobileNo")

                    ' The ledger's discount percent is applied only when this fill mode is 1 and
                    ' the field is editable. Values of 0 or less clear the field to 0.
                    If mytrans.IntFillBillDiscountNoneCA = 1 Then
                        If txtDiscper.Enabled = True Then
                            If Val(IIf(IsDBNull(rs("DiscPer")) = True, 0, rs("DiscPer"))) > 0 Then
                                txtDiscper.Text = IIf(IsDBNull(rs("DiscPer")) = True, 0, rs("DiscPer"))
                            Else
                                txtDiscper.Text = 0
                            End If
                        End If

                    End If
                    cmbStateCode.SelectItem(Val(rs("StateID")))

                    Return True
                Else
                    ' When no party is found, the discount is reset and the state returns to the
                    ' application default. This keeps values from an earlier party out of the new
                    ' bill.
                    If mytrans.IntFillBillDiscountNoneCA = 1 Then
                        txtDiscper.Text = 0
                    End If
                    cmbStateCode.SelectItem(Val(DCSApp.stateID))
                    Return False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns True once the item has been loaded into the entry fields, or after every QR segment
    ''' has been added as a line. It returns False when fillItemSub fails or an exception is raised.
    ''' </summary>
    Private Function FillItem(SearchStringItemCode As String, ItemID As Integer, Itemstockid As Integer, BatchCode As String) As Boolean
        Try
            Dim strBatchCodeGet As String = BatchCode
            Dim dblQtyGet As Double = 0
            Dim dblRateget As Double = 0
            Dim lngConversionMultipleValue As Long = 1000
            Dim blnQtyEnableByWeighingMachine As Boolean = False
            ' The first MWM_IdentifierLen characters of the scanned code are matched against the
            ' configured weighing-machine codes.
            Dim strWeighingMachineCode As String = myleft(BatchCode, MWM_IdentifierLen)
            If mytrans.BLNEnableBarCodeWeighingMachine = False Then
                mytrans.StrBarCodeWeighingMachineValue = ""
            Else
                If myleft(Trim(BatchCode), 2) <> myleft("", 2) Then
                    If InStr(mytrans.StrBarCodeWeighingMachineValue, strWeighingMachineCode, CompareMethod.Text) > 0 Then
                        ' dblQtyGet and dblRateget are read after this call. Any value left at 0
                        ' does not overwrite the quantity or rate set later.
                        strBatchCodeGet = getBatchCodeFromWeighingMachine(Trim(BatchCode), dblQtyGet, dblRateget, mytrans.StrBarCodeWeighingMachineValue, lngConversionMultipleValue)
                        If dblQtyGet > 0 Then
                            blnQtyEnableByWeighingMachine = True
                        End If
                    Else
                        If mytrans.QRCodeString <> "" Then
                            If InStr(BatchCode, mytrans.QRCodeSplitChar) > 0 Then
                                ' Index 0 of the split is skipped, so each segment after the first
                                ' QR split character is handled as its own item. Each one is added
                                ' to the bill through btnFill_Click.
                                Dim arrbatch() As String = BatchCode.Split(mytrans.QRCodeSplitChar)
                                For I As Integer = 1 To UBound(arrbatch)
                                    strBatchCodeGet = getBatchCodeFromWeighingMachine(Trim(arrbatch(I)), dblQtyGet, dblRateget, Replace(mytrans.QRCodeString, mytrans.QRCodeSplitChar & ",", ""), lngConversionMultipleValue)
                                    If dblQtyGet > 0 Then
                                        blnQtyEnableByWeighingMachine = True
                                    End If
                                    fillItemSub(SearchStringItemCode, ItemID, Itemstockid, BatchCode, blnQtyEnableByWeighingMachine, strBatchCodeGet, False)

                                    If Not dblRateget = 0 Then
                                        txtrate.Text = dblRateget
                                    End If
                                    If Not dblQtyGet = 0 Then
                                        txtQty.Text = dblQtyGet
                                    End If
                                    txtItemName.Text = rs("ItemName")
                                    btnFill_Click(Nothing, Nothing)
                                Next
                                ' The QR path returns here without calling calcItemAmount, because
                                ' each line has already been added by btnFill_Click.
                                FillItem = True

                                txtSearch.Focus()
                                Return True
                            End If
                        End If
                    End If
                End If
            End If

            ' fillItemSub receives the raw BatchCode and the decoded strBatchCodeGet. A False
            ' result leaves FillItem at its default of False.
            If fillItemSub(SearchStringItemCode, ItemID, Itemstockid, BatchCode, blnQtyEnableByWeighingMachine, strBatchCodeGet, False) = False Then

                Exit Function
            End If
            If mytrans.WM_BlnWeighingMachineEnabled = True Then
                If MdblWeighingmachineValue > 0 Then
                    txtQty.Text = MdblWeighingmachineValue
                Else
                    txtQty.Text = 1
                    ' Fractional stock is taken in full. With a quantity on hand of 0.35, the
                    ' default quantity of 1 becomes 0.35. Stock of 0, or of 1 and above, keeps 1.
                    If Val(lblQoh.Text) < 1 And Val(lblQoh.Text) > 0 And Val(txtQty.Text) = 1 Then
                        txtQty.Text = lblQoh.Text
                    End If
                End If
            Else
                txtQty.Text = 1
                If Val(lblQoh.Text) < 1 And Val(lblQoh.Text) > 0 And Val(txtQty.Text) = 1 Then
                    txtQty.Text = lblQoh.Text
                End If
            End If
            txtItemName.Text = rs("ItemName")
            ' A rate or quantity taken from the barcode overrides the defaults set above, and it
            ' also overrides the weighing-machine reading.
            If Not dblRateget = 0 Then
                txtrate.Text = dblRateget
            End If
            If Not dblQtyGet = 0 Then
                txtQty.Text = dblQtyGet
            End If
            FillItem = True

            ' Runs last so that the amount uses the final quantity and rate.
            calcItemAmount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            ' Jumps to exitf so that any exception returns False. The normal path leaves through
            ' Exit Function first and keeps True.
            GoTo exitf
        End Try
        Exit Function
exitf:
        FillItem = False
    End Function
End Class
