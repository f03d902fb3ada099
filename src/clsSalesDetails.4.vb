' Prepares identifiers for one imported record: it picks master and detail tables from the parent
' voucher type, reads the next voucher and invoice numbers, and resolves ledger and agent IDs.
' AddLog writes error text into a text box between banner lines.
Imports InventoryBiz.clsSalesDetails
Imports DCSCustomControls
Imports InventoryBiz.mdlVouchertype
Partial Public Class clsSalesDetails
    Private Sub AddLog(LogText As String, Optional blnIsError As Boolean = False, Optional txtLog As TextBoxDCS = Nothing)
        ' An empty LogText writes nothing, whatever blnIsError says.
        If LogText <> "" Then
            If blnIsError Then
                txtLog.Text = txtLog.Text & "=============Error=======================" & vbNewLine
                txtLog.Text = txtLog.Text & LogText & vbNewLine
                txtLog.Text = txtLog.Text & "=============Error Line Ends=============" & vbNewLine
            Else
                txtLog.Text = txtLog.Text & vbNewLine
            End If
        End If
    End Sub
    Public Sub SetSalesIDs()


        mytrans.MVchTypeID = vchtypeID
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)
        Select Case ParentVchtypeID
            Case 1, 3, 18
                strMasterTableName = "tblSales"
                strDetailTableName = "tblSalesItem"
            Case 2, 4
                strMasterTableName = "tblPurchase"
                strDetailTableName = "tblPurchaseItem"
            Case 5, 6, 16, 17, 1005
                strMasterTableName = "tblStockJournal"
                strDetailTableName = "tblStockJournalItem"
            Case 14, 15, 90
                strMasterTableName = "tblOrder"
                strDetailTableName = "tblOrderItem"
            ' Unlisted parent types keep the table names from the previous call, so the lookups
            ' below read those tables.
            Case Else
        End Select
        ' Only this voucher type's numbers below the bound count; a result of zero or less gets
        ' one retry.
        VchNo = GetMaxIDDest(strMasterTableName, "AutoNum", " VchTypeID=" & vchtypeID & " and AutoNum <99999999999999 ")
        If VchNo <= 0 Then
            VchNo = GetMaxIDDest(strMasterTableName, "AutoNum", " VchTypeID=" & vchtypeID & " and AutoNum <99999999999999 ")
        End If
        ' The voucher number also serves as auto number and sort order.
        AutoNum = VchNo
        sortNUmber = VchNo
        MaxID = GetMaxIDDest(strMasterTableName, "InvId", "")
        If MaxID <= 0 Then
            MaxID = GetMaxIDDest(strMasterTableName, "InvId", "")
        End If

        LedgerID = getLedgerID(LAliasName)

        ' Once StopAllImport is set, the agent lookup is skipped.
        If StopAllImport Then Exit Sub
        AGENTID = getAgentID(AgentCode)
        If StopAllImport Then Exit Sub
    End Sub

End Class
