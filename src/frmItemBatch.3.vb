' Stores item stock batches and builds the batch key each stock row is saved under. getbatchunique
' turns a batch code, MRP and expiry into a key, following the batch mode held in
' lblbatchMode.Tag. When MRP or expiry input is invalid, it warns the user, moves focus to the
' field and returns "0". InsertItemStock then writes one tblItemStock row per unit level, reading
' values straight from the form's controls and taking the keys as arguments. A text-change handler
' recalculates rates only while the user is typing in the first sale-rate percent box.
Imports System.Data.SqlClient
Imports System.Math
Imports Utility
Imports DCSCustomControls
Partial Public Class frmItemBatch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index picks the unit level: 1 for the base unit, 2 for packet, 3 for box. The result comes
    ''' from cn.RecordCount after the insert, and any exception shows its message and returns False.
    ''' </summary>
    Private Function InsertItemStock(Index As Integer, ItemStockGroupId As Long, BatchUniQue As String, BatchUniQuePacket As String, BatchUniQueBox As String) As Boolean
        Try

            Select Case Index
                Case 1
                    Dim sql As String
                    ' The base row also carries the packet and box conversions, their batch keys
                    ' and all three unit names, which ties it to the packet and box rows; its
                    ' UnitID is 0. Numbers pass through Val, so "12abc" stores 12 and empty text
                    ' stores 0.
                    sql = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate," &
                         "Crate,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per," &
                         "Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique" &
                         ",Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)" &
                         "            VALUES( " & Val(lblItemName.Tag) & ",'" & Replace(BatchUniQue, "'", "''") & "','" & Replace(txtBatchCode.Text.ToString, "'", "''") & "'," & Val(txtMRP.Text) & "," & Val(txtPrate.Text) & " ," & Val(txtCrate.Text) & "," & Val(txtSRate1.Text) & "," & Val(txtSRate2.Text) & "," & Val(txtSRate3.Text) & "," & Val(txtSRate4.Text) & "," & Val(txtSRate5.Text) & "," & Val(txtSRatePer1.Text) & "," & Val(txtSRatePer2.Text) & "," & Val(txtSRatePer3.Text) & "," & Val(txtSRatePer4.Text) & "," & Val(txtSRatePer5.Text) & "," & Val(txtMRPPer.Text) & " ," & Val(txtConversion.Text) & " ,'" & Format(dtpExpiry.Value, "dd-MMM-yyyy") & "', '" & Replace(txtSerielNo1.Text.ToString, "'", "''") & "' ,'" & Replace(txtSerialNo2.Text.ToString, "'", "''") & "' ,'" & Replace(txtSerialNo3.Text.ToString, "'", "''") & "' ,0," & cmbPrate.SelectedIndex & "," & Val(txtPacketConversion.Text) & "," & Val(txtBoxConversion.Text) & ",'" & (BatchUniQuePacket) & "','" & (BatchUniQueBox) & "','" & Replace(cmbUnit.Text.ToString, "'", "''") & "','" & Replace(cmbPacketUnit.Text.ToString, "'", "''") & "','" & Replace(cmbBoxUnit.Text.ToString, "'", "''") & "'," & IIf(chkDeactive.Checked = True, 1, 0) & "," & Val(ItemStockGroupId) & "," & Val(cmbUnit.Tag.ToString) & ")"
                    cn.Execute(sql)
                Case 2 'for packet
                    ' The packet row is written only when a packet batch code is entered and at
                    ' least two tabs exist. When it is skipped, no statement runs here and the
                    ' result reflects cn.RecordCount as it already stands.
                    If txtPacketBatchCode.Text <> "" And TabControl1.TabPages.Count >= 2 Then
                        Dim sql As String
                        ' The packet row is written with UnitID 1 and its conversion in Unit2Conv.
                        ' It shares expiry, serial numbers, DiscMode, group id and the BatchID
                        ' from cmbUnit.Tag with the base row.
                        sql = "INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate," &
                         "Crate,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per," &
                         "Srate5Per,MRPPER,UnitID,DiscMode,Expirydate,SerialNo1,SerialNo2,SerialNo3,Unit1,Unit2Conv,ActiveStatus,itemStockGroupId,BatchID)" &
                         "            VALUES( " & Val(lblItemName.Tag) & ",'" & Replace(BatchUniQuePacket, "'", "''") & "','" & Replace(txtPacketBatchCode.Text.ToString, "'", "''") & "'," & Val(txtPacketMRP.Text) & "," & Val(txtPacketPrate.Text) & " ," & Val(txtPacketCrate.Text) & "," & Val(txtPacketSrate1.Text) & "," & Val(txtPacketSrate2.Text) & "," & Val(txtPacketSrate3.Text) & "," & Val(txtPacketSrate4.Text) & "," & Val(txtPacketSrate5.Text) & "," & Val(txtPacketSrate1Per.Text) & "," & Val(txtPacketSrate2Per.Text) & "," & Val(txtPacketSrate3Per.Text) & "," & Val(txtPacketSrate4Per.Text) & "," & Val(txtPacketSrate5Per.Text) & "," & Val(txtPacketPer.Text) & ",1," & cmbPrate.SelectedIndex & ",'" & Format(dtpExpiry.Value, "dd-MMM-yyyy") & "', '" & Replace(txtSerielNo1.Text.ToString, "'", "''") & "' ,'" & Replace(txtSerialNo2.Text.ToString, "'", "''") & "' ,'" & Replace(txtSerialNo3.Text.ToString, "'", "''") & "','" & Replace(cmbPacketUnit.Text.ToString, "'", "''") & "'," & Val(txtPacketConversion.Text) & ","
                        ' ActiveStatus is 1 when chkDeactive is checked and 0 otherwise, the same
                        ' rule used for the other unit levels.
                        sql = sql & IIf(chkDeactive.Checked = True, 1, 0) & "," & Val(ItemStockGroupId) & "," & Val(cmbUnit.Tag.ToString) & ")"
                        cn.Execute(sql)
                    End If
                Case 3 'for Box
                    ' The box row needs a box batch code and at least three tabs. It is written
                    ' with UnitID 2 and its conversion in Unit3Conv.
                    If txtBoxBatchCode.Text <> "" And TabControl1.TabPages.Count >= 3 Then
                        Dim sql As String
                        sql = "INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate," &
                        "Crate,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per," &
                      "Srate5Per,MRPPER,UnitID,DiscMode,Expirydate,SerialNo1,SerialNo2,SerialNo3,Unit1,Unit3Conv,ActiveStatus,itemStockGroupId,BatchID) " &
                         "            VALUES( " & Val(lblItemName.Tag) & ",'" & Replace(BatchUniQueBox, "'", "''") & "','" & Replace(txtBoxBatchCode.Text.ToString, "'", "''") & "'," & Val(txtBoxMRP.Text) & "," & Val(txtBoxPrate.Text) & " ," & Val(txtBoxCrate.Text) & "," & Val(txtBoxSrate1.Text) & "," & Val(txtBoxSrate2.Text) & "," & Val(txtBoxSrate3.Text) & "," & Val(txtBoxSrate4.Text) & "," & Val(txtBoxSrate5.Text) & "," & Val(txtBoxSrate1Per.Text) & "," & Val(txtBoxSrate2Per.Text) & "," & Val(txtBoxSrate3Per.Text) & "," & Val(txtBoxSrate4Per.Text) & "," & Val(txtBoxSrate5Per.Text) & "," & Val(txtBoxMRPPer.Text) & " ,2," & cmbPrate.SelectedIndex & ",'" & Format(dtpExpiry.Value, "dd-MMM-yyyy") & "', '" & Replace(txtSerielNo1.Text.ToString, "'", "''") & "' ,'" & Replace(txtSerialNo2.Text.ToString, "'", "''") & "' ,'" & Replace(txtSerialNo3.Text.ToString, "'", "''") & "','" & Replace(cmbBoxUnit.Text.ToString, "'", "''") & "'," & Val(txtBoxConversion.Text) & ","
                        sql = sql & IIf(chkDeactive.Checked = True, 1, 0) & "," & Val(ItemStockGroupId) & "," & Val(cmbUnit.Tag.ToString) & ")"
                        cn.Execute(sql)
                    End If
            End Select
            ' True only when the connection reports a positive record count after the statement.
            If cn.RecordCount > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    Private Function getbatchunique(batchcode As String, ByVal MRP As Double, ByVal expiry As Date, ByVal OnErrorFocusTabpage As TabPage, ByVal OnErrorFocusTxtMrp As TextBoxDCS) As String
        Try
            Dim retStr As String = ""
            ' A mode not listed here leaves retStr empty, so the function returns "".
            Select Case lblbatchMode.Tag
                Case "Normal Item Single Barcode", "Batch With Single MRP", "BoardRate Product Single Barcode"
                    ' The single-barcode modes strip single quotes, while the MRP modes double
                    ' them, so the same code yields different key text.
                    retStr = Replace(batchcode, "'", "")
                Case "Batch With Multi MRP"
                    ' MRP is required in this mode. Return 0 converts to the string "0", the same
                    ' value returned after an exception.
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' The error's tab is selected only if it is visible, and the text box is
                        ' focused only if it is enabled and visible, so hidden tabs are never
                        ' forced open.
                        If OnErrorFocusTabpage.Visible Then TabControl1.SelectedTab = OnErrorFocusTabpage
                        If OnErrorFocusTxtMrp.Enabled = True And OnErrorFocusTxtMrp.Visible = True Then OnErrorFocusTxtMrp.Focus()
                        Return 0
                    Else
                        retStr = batchcode.Replace("'", "''") & "@" & Format(MRP, "#0.000")
                    End If
                Case "Batch With Multi MRP & Expiry"
                    If MRP = 0 Then
                        MessageBox.Show("Enter MRP", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        If OnErrorFocusTabpage.Visible Then TabControl1.SelectedTab = OnErrorFocusTabpage
                        If OnErrorFocusTxtMrp.Enabled = True And OnErrorFocusTxtMrp.Visible = True Then OnErrorFocusTxtMrp.Focus()
                        Return 0
                    ElseIf expiry < Date.Now And chkDeactive.Checked = 1 Then
                        MessageBox.Show("Enter a  valid Expiry", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        If OnErrorFocusTabpage.Visible Then TabControl1.SelectedTab = OnErrorFocusTabpage
                        If dtpExpiry.Enabled = True And dtpExpiry.Visible = True Then dtpExpiry.Focus()
                        expiry = DateAdd(DateInterval.Year, 1, Date.Now)
                        Return 0
                    Else
                        ' MRP is always written with three decimals, so 25.5 and 25.50 produce the
                        ' same key.
                        retStr = batchcode.Replace("'", "''") & "@" & Format(MRP, "#0.000") & "@" & Date.Parse(expiry).ToString("ddMMyy")
                    End If
            End Select
            ' Assigning to the function name and exiting returns the key. The trailing Return "0"
            ' is reached only after a caught exception.
            getbatchunique = retStr
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Return "0"
    End Function

    Private Sub txtSRatePer1_TextChanged(sender As Object, e As EventArgs) Handles txtSRatePer1.TextChanged
        ' Errors are ignored, for example when no control is active and ActiveControl is Nothing.
        On Error Resume Next
        ' Text set by code while another control has focus does not start a recalculation, so only
        ' the user's typing here triggers calculateRate.
        If Me.ActiveControl.Name <> txtSRatePer1.Name Then Exit Sub
        calculateRate()
    End Sub

End Class
