' Turns a scanned or typed code into item lines on a touch-entry form. FillItem picks one path by
' the code's start: a two-character split prefix hands the whole code to
' FillItemsFromSQLInjection; a prefix listed in the weighing-machine barcode setting, or a QR code
' containing its split character, is parsed by getBatchCodeFromWeighingMachine into batch code,
' quantity and rate. Any other code goes straight to fillItemSub. Quantity and rate travel through
' txtQTY and txtRate into calcItemAmount or btnFill_Click.
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    Private MdblWeighingmachineValue As Double
    Private MWM_IdentifierLen As Integer
    Private mytrans As mdlVouchertype.transSettings
    Private rs As New sqlControl

    Private Function FillItem(ByVal SearchStringItemCode As String, ByVal ItemID As Integer, ByVal Itemstockid As Integer, ByVal BatchCode As String, Optional ByRef BlnSQLinjectionDone As Boolean = False) As Boolean
        Try
            Dim strNewBatchCode As String = BatchCode
            Dim dblQty As Double = 0
            Dim dblRate As Double = 0
            Dim dblBatchSerialNo As Long = 1000
            Dim BlnAutoAddQty As Boolean = False
            Dim strprefix As String = myleft(BatchCode, MWM_IdentifierLen)
            ' Clearing the setting when the feature is off makes the InStr test below return 0, so
            ' weighing-machine parsing is skipped.
            If mytrans.BLNEnableBarCodeWeighingMachine = False Then mytrans.StrBarCodeWeighingMachineValue = ""

            txtQTY.Text = 1
            txtRate.Text = 0

            If myleft(Trim(BatchCode), 2) = mytrans.InvSqlInjectionSplitChar And mytrans.InvSqlInjectionSplitChar.Length > 0 And BatchCode.Length > 0 Then
                If FillItemsFromSQLInjection(Trim(BatchCode), mytrans.InvSqlInjectionCodeString) = True Then
                    ' The ByRef flag tells the caller that this path already added the lines.
                    BlnSQLinjectionDone = True
                    Return True
                Else
                    Return False
                End If

            ElseIf InStr(mytrans.StrBarCodeWeighingMachineValue, strprefix, CompareMethod.Text) > 0 Then
                strNewBatchCode = getBatchCodeFromWeighingMachine(Trim(BatchCode), dblQty, dblRate, mytrans.StrBarCodeWeighingMachineValue, dblBatchSerialNo)
                ' A positive parsed quantity is passed to fillItemSub as the auto-add flag.
                If dblQty > 0 Then BlnAutoAddQty = True
                If dblRate <> 0 Then txtRate.Text = dblRate
                If dblQty <> 0 Then txtQTY.Text = dblQty
            ElseIf mytrans.QRCodeString <> "" Then
                If InStr(BatchCode, mytrans.QRCodeSplitChar) > 0 Then
                    Dim strSelectedItemCodeList() As String = BatchCode.Split(mytrans.QRCodeSplitChar)

                    Dim iMax As Integer = UBound(strSelectedItemCodeList)
                    ' Starting at 1 skips the text before the first split character, so "P|A|B"
                    ' handles only A and B, each committed as its own line by btnFill_Click.
                    For I As Integer = 1 To iMax
                        If strSelectedItemCodeList(I) <> "" Then
                            strNewBatchCode = getBatchCodeFromWeighingMachine(Trim(strSelectedItemCodeList(I)), dblQty, dblRate, Replace(mytrans.QRCodeString, mytrans.QRCodeSplitChar + ",", ""), dblBatchSerialNo)
                            If dblQty > 0 Then BlnAutoAddQty = True
                            If dblRate <> 0 Then txtRate.Text = dblRate
                            If dblQty <> 0 Then txtQTY.Text = dblQty
                            fillItemSub(SearchStringItemCode, ItemID, Itemstockid, BatchCode, BlnAutoAddQty, strNewBatchCode)
                            txtItemName.Text = rs("ItemName")
                            btnFill_Click(Nothing, Nothing)
                        End If
                    Next I
                    FillItem = True

                    txtSearch.Focus()
                    panelsearch.Visible = False
                    Application.DoEvents()

                    ' Leaving here skips the single-item path and calcItemAmount below.
                    Exit Function
                End If
            End If

            If fillItemSub(SearchStringItemCode, ItemID, Itemstockid, BatchCode, BlnAutoAddQty, strNewBatchCode) = False Then
                Return False
            End If
            ' A weighing-machine value replaces the default quantity of 1, but a parsed quantity
            ' or rate set just after still wins.
            If Val(MdblWeighingmachineValue) = 0 Then
                txtQTY.Text = 1 'reset to 1
            Else
                txtQTY.Text = MdblWeighingmachineValue
            End If

            If dblRate <> 0 Then txtRate.Text = dblRate
            If dblQty <> 0 Then txtQTY.Text = dblQty

            FillItem = True
            calcItemAmount()
        Catch ex As Exception
            ' Any failure is only shown to the user, and the item counts as not filled.
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return False
        End Try
    End Function

End Class
