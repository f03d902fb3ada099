' Saves the batch details of each item row in the inward transaction grid into tblItemStock.
' batchManagement walks DGVItem row by row and resolves any "<AutoBatch>" placeholder into a code.
' It builds the BatchUnique key with getbatchunique and looks for an existing stock row with that
' key. It calls isDuplicateBatchExists to reject codes owned by other items, then inserts a new
' stock row or updates the existing one according to the row's batch mode. The first failing row
' ends the loop with False, and rows already written stay saved.
Imports System.Web.Script.Serialization
Imports InventoryBiz.mdlMain
Imports System.Data.SqlClient
Imports BarcodeFree
Imports System.Diagnostics.CodeAnalysis
Imports System.ComponentModel

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

#Region "BatchCode"
    ''' <summary>
    ''' Returns True when the code clashes with stock rows, and puts the clashing item name (or
    ''' error text) into StrItemName. Two checks run in turn. The first looks for the same BatchCode
    ''' under a different ItemID. The second looks for the same BatchCode anywhere, narrowed in edit
    ''' mode.
    ''' </summary>
    Private Function isDuplicateBatchExists(ByVal strBatchCode As String, ByRef StrItemName As String, ByRef MblnBatchEditMode As Boolean, ByVal ItemID As Integer, ByVal Itemstockgroupid As Long) As Boolean
        Try
            Dim rs As New sqlControl
            isDuplicateBatchExists = False : StrItemName = ""
            Dim strbatchnumber As String = ""
            ' The first check uses the GetbatchCodefrombatchMRP form of the code, so one plain
            ' batch code can belong to only one item. Rows of the same ItemID never match here.
            strbatchnumber = GetbatchCodefrombatchMRP(strBatchCode) '' when trying to open this batch sengle item overwriting with wrong mrp .this handled
            ''in a given item can be one batchcode 

            rs.Open("Select ItemName from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  tblitemStock.ItemID <> " & Val(ItemID) & " and tblitemStock.BatchCode = '" & strbatchnumber.Replace("'", "''") & "'")
            If Not rs.eof Then
                StrItemName = rs.fields("ItemName").ToString
                Return True
            End If
            Dim strcondition As String = ""
            ' MblnBatchEditMode is only read, although it is passed ByRef. In edit mode, rows of
            ' the caller's own stock group and rows with a group of 0 or less are excluded, so
            ' re-saving an existing batch does not match itself. Outside edit mode, any row with
            ' this BatchCode counts, including rows of the same item.
            If MblnBatchEditMode = True Then
                ''to avoir duplicate batchcode in update.note that stockgroupid should not 0 for deep copied item
                strcondition = " Itemstockgroupid>0 and Itemstockgroupid<>" & Val(Itemstockgroupid) & " and "
            End If

            ' This check compares the code exactly as passed in, without the
            ' GetbatchCodefrombatchMRP step, against the BatchCode column.
            rs.Open("Select ItemName from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  " + strcondition + " tblitemStock.BatchCode = '" & strBatchCode.Replace("'", "''") & "'")
            If Not rs.eof Then
                ' The suffix tells the user that the match came from the second, stock-group
                ' check.
                StrItemName = rs.fields("ItemName").ToString & " in another stockgroup "
                Return True
            End If
            Return False
        Catch ex As Exception
            ' Any exception is shown and then reported as a duplicate, so the caller stops saving
            ' instead of continuing without a check.
            Windows.Forms.MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            StrItemName = "Some error occurrred on validating batchcode."
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when every row with an item ID was handled. Each failure path shows a
    ''' message, restores the cursor and returns False at once, so the remaining rows are not
    ''' processed.
    ''' </summary>
    Private Function batchManagement() As Boolean
        Try
            Dim strBatchCode As String = ""

            Dim cntr As Long = 0
            Dim AutoBatchCodeExists As Boolean = False
            Dim Allbatchwebupdateed As Boolean = False
            Dim intLoopVariable As Integer = 0

            ' Grid columns are read by position. Tag of column 2 is the item ID, Tag of column 1
            ' is the stock row ID, column 3 is the batch code, column 5 the expiry and column 6
            ' the unit text.
            For intLoopVariable = 0 To DGVItem.RowCount - 1
                Dim BatchID As Long = 0

                ' These defaults keep the later Val, ToString and CDate calls from failing on
                ' Nothing. A missing, empty or unparseable expiry is replaced by a fixed default
                ' date, so the CDate in the insert or update always succeeds.
                If DGVItem(2, intLoopVariable).Tag Is Nothing Then DGVItem(2, intLoopVariable).Tag = ""
                If DGVItem(6, intLoopVariable).Value Is Nothing Then DGVItem(6, intLoopVariable).Value = ""
                If DGVItem.Item(5, intLoopVariable).Value Is Nothing Then DGVItem.Item(5, intLoopVariable).Value = "12/Dec/2025"
                If DGVItem.Item(5, intLoopVariable).Value = "" Then DGVItem.Item(5, intLoopVariable).Value = "12/Dec/2025"
                If Not IsDate(DGVItem.Item(5, intLoopVariable).Value) Then DGVItem.Item(5, intLoopVariable).Value = "12/Dec/2025"

                ' Rows whose item ID is 0 or blank, such as an empty new row, are skipped without
                ' any database work.
                If Val(DGVItem(2, intLoopVariable).Tag) <> 0 Then
                    ' The placeholder comparison ignores case. GetBatchCode fills BatchID by
                    ' reference, and that value is stored in the BatchID column. For a typed code,
                    ' BatchID stays 0.
                    If DGVItem(3, intLoopVariable).Value.ToString.ToUpper = "<AutoBatch>".ToUpper Then
                        strBatchCode = GetBatchCode(Val(DGVItem(2, intLoopVariable).Tag), BatchID)
                        DGVItem(3, intLoopVariable).Value = strBatchCode : AutoBatchCodeExists = True
                    Else
                        strBatchCode = DGVItem(3, intLoopVariable).Value
                    End If
                    ' getbatchunique builds the BatchUnique key from the code, MRP, expiry and
                    ' batch mode. A returned "0" is treated as a rejection and ends the whole
                    ' save.
                    strBatchCode = getbatchunique(strBatchCode, Val(DGVItem(cMRP, intLoopVariable).Value), DGVItem(5, intLoopVariable).Value, DGVItem(cBatchMode, intLoopVariable).Value)

                    If strBatchCode = "0" Then
                        Allbatchwebupdateed = False
                        ' The placeholder is put back so the grid shows "<AutoBatch>" again and a
                        ' later run requests a code afresh.
                        If AutoBatchCodeExists = True Then DGVItem(3, intLoopVariable).Value = "<AutoBatch>"
                        Return False
                    End If

                    DGVItem(3, intLoopVariable).Value = strBatchCode
                    Dim IsUpdatedinwebBatch As Boolean = False ''chngwebbach
                    Dim tblItemStockGroupId As Long = 1 : Dim cPrv_MRP_Id As Long = Val(DGVItem(1, intLoopVariable).Tag)
                    Dim cPrvItemID As Long = Val(DGVItem(2, intLoopVariable).Tag)
                    Dim mblnPriorBatchExists As Boolean = False
                    Dim mIsUnitConversionItem As Boolean = False
                    Dim rs1 As New sqlControl
                    ' If a stock row already has this key, its group, stock ID and item ID replace
                    ' the grid values, and the save becomes an update. Conv is the sum of the two
                    ' factors, so for example 1 + 1 = 2 marks a conversion item.
                    rs1.Open("Select isnull(unit2conv,0)+isnull(unit3conv,0) as Conv ,* from tblitemStock where batchUnique='" & strBatchCode.Replace("'", "''") & "'")
                    If Not rs1.eof() Then
                        tblItemStockGroupId = Val(rs1("itemstockGroupId"))
                        cPrv_MRP_Id = Val(rs1("ItemStockID"))
                        cPrvItemID = Val(rs1("ItemID"))
                        If Val(rs1("Conv")) >= 2 Then mIsUnitConversionItem = True
                        mblnPriorBatchExists = True
                    End If
                    Dim rs2 As New sqlControl
                    ' This query reads the item's base-unit rows, where UnitID is null or 0.
                    ' Because of the LEFT JOIN, an item with no stock still returns a row, with
                    ' null factors that become 0 and 0. When a row comes back it overrides the rs1
                    ' result: the item counts as a conversion item only if a factor exceeds 1, so
                    ' factors of 1 and 1 now mean no conversion.
                    rs2.Open("(SELECT        isnull(unit2conv,0) AS cONV1 ,isnull(unit3conv,0) as Conv2 , dbo.tblItemMaster.Unit, dbo.tblItemMaster.ItemID, dbo.tblItemStock.UnitID FROM            dbo.tblItemMaster LEFT OUTER JOIN                          dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID WHERE  tblItemMaster.ItemID=" & cPrvItemID & " and     (ISNULL(dbo.tblItemStock.UnitID, 0) = 0))")
                    If Not rs2.eof Then
                        If Val(rs2("Conv1")) > 1 Or Val(rs2("Conv2")) > 1 Then
                            mIsUnitConversionItem = True
                        Else
                            mIsUnitConversionItem = False

                        End If
                    End If
                    ' txtItemName.Text is passed ByRef, so Visual Basic copies the clashing item
                    ' name or error text back into the textbox. mblnPriorBatchExists serves as the
                    ' edit-mode flag, so an existing batch is excluded through its own stock
                    ' group.
                    If isDuplicateBatchExists(strBatchCode, txtItemName.Text, mblnPriorBatchExists, cPrvItemID, tblItemStockGroupId) = True Then
                        MsgBox("the batch " & strBatchCode & " exists for another item", MsgBoxStyle.Critical)
                        If AutoBatchCodeExists = True Then DGVItem(3, intLoopVariable).Value = "<AutoBatch>"
                        Return False
                    End If
                    Cursor = Cursors.WaitCursor
                    IsUpdatedinwebBatch = True


                    Dim strSQL As String
                    Dim rstItemstock As New sqlControl
                    ' Only non-conversion items are inserted or updated. Conversion items pass
                    ' through with no write but are still highlighted as done.
                    If mIsUnitConversionItem = False Then 'if New Item Or changed batch then save in new record


                        If mblnPriorBatchExists = False Then
                            ' A new batch gets a fresh group ID from GetMaxID. The insert sets all
                            ' unit factors to 1, UnitID and DiscMode to 0, ActiveStatus to 1 and
                            ' the serial numbers to empty. BatchCode holds the
                            ' GetbatchCodefrombatchMRP form, while BatchUnique holds the full key.
                            tblItemStockGroupId = GetMaxID("tblItemStock", "ItemStockGroupId", "", "")

                            ''new logic  . one item can have multiple batches
                            '' issue solved many items are updated in same ID causing problem
                            strSQL = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID) " & _
                                    "           VALUES( " & Val(cPrvItemID) & ",'" & Replace(strBatchCode, "'", "''") & "','" & Replace(GetbatchCodefrombatchMRP(strBatchCode), "'", "''") & "'," & Val(DGVItem(cMRP, intLoopVariable).Value) & "," & Val(DGVItem(10, intLoopVariable).Value) & " ," & Val(DGVItem(16, intLoopVariable).Value) & "," & Val(Val(DGVItem(19, intLoopVariable).Value)) & "," & Val(DGVItem(cSRate2, intLoopVariable).Value) & "," & Val(DGVItem(cSRate3, intLoopVariable).Value) & "," & Val(Val(DGVItem(cSRate4, intLoopVariable).Value)) & "," & Val(Val(DGVItem(cSRate5, intLoopVariable).Value)) & "," & Val(Val(DGVItem(18, intLoopVariable).Value)) & "," & Val(DGVItem(20, intLoopVariable).Value) & "," & Val(DGVItem(cSRate3Per, intLoopVariable).Value) & "," & Val(Val(DGVItem(cSRate4Per, intLoopVariable).Value)) & "," & Val(Val(DGVItem(cSRate5Per, intLoopVariable).Value)) & "," & Val(0) & " ," & Val(1) & " ,'" & Format(CDate(DGVItem.Item(5, intLoopVariable).Value), "dd-MMM-yyyy") & "', '" & Replace("", "'", "''") & "' ,'" & Replace("", "'", "''") & "' ,'" & Replace("", "'", "''") & "' ,0," & 0 & "," & Val(1) & "," & Val(1) & ",'','','" & DGVItem(6, intLoopVariable).Value.ToString.Replace("'", "''") & "','','',1," & Val(tblItemStockGroupId) & "," & Val(BatchID) & ")" ' values inserted into unit2 column must be check once again 

                            rstItemstock.Execute(strSQL)
                            ' RecordCount after Execute is treated as the number of rows affected,
                            ' so 0 means the insert failed.
                            If rstItemstock.RecordCount > 0 Then
                                Allbatchwebupdateed = True
                            Else
                                cntr = cntr + 1
                                MsgBox("Error occured while saving batchcode. Please try again.")
                                Cursor = Cursors.Default
                                Return False
                            End If
                        Else
                            ' Single-barcode modes update the base-unit row by its ItemStockID and
                            ' rewrite BatchUnique too. Multi-MRP modes match on BatchUnique, leave
                            ' it unchanged and clear the Unit2 and Unit3 unique keys. Any other
                            ' mode only shows a message, and the row is still marked as done.
                            Select Case DGVItem(cBatchMode, intLoopVariable).Value
                                Case "Normal Item Single Barcode", "Batch With Single MRP", "BoardRate Product Single Barcode"
                                    If True Then
                                        '' updation related to batchcode changing mrp etc

                                        strSQL = "update tblItemStock set itemstockGroupId =" & Val(tblItemStockGroupId) & ", BatchUnique='" & strBatchCode.Replace("'", "''") & "',  BatchCode='" & Replace(GetbatchCodefrombatchMRP(strBatchCode), "'", "''") & "',MRP=" & Val(DGVItem(cMRP, intLoopVariable).Value) & ",Prate=" & Val(DGVItem(cPrate, intLoopVariable).Value) & ",Crate=" & Val(DGVItem(16, intLoopVariable).Value) & ",Srate1=" & Val(Val(DGVItem(19, intLoopVariable).Value)) & ",Srate2=" & Val(DGVItem(cSRate2, intLoopVariable).Value) & ",Srate3=" & Val(DGVItem(cSRate3, intLoopVariable).Value) & ",Srate4=" & Val(DGVItem(cSRate4, intLoopVariable).Value) & ",Srate5=" & Val(DGVItem(cSRate5, intLoopVariable).Value) & ",UnitConvID=" & Val(0) & ",Unit1Conv=1,Unit2Conv=1,Unit3Conv=1,Expirydate='" & Format(CDate(DGVItem.Item(5, intLoopVariable).Value), "dd-MMM-yyyy") & "',Unit1='" & DGVItem(6, intLoopVariable).Value.ToString.Replace("'", "''") & "',ActiveStatus=1,BatchID=" & Val(BatchID) & " where  UnitID=0 and ItemStockID =" & Val(cPrv_MRP_Id)
                                        rstItemstock.Execute(strSQL)
                                        If rstItemstock.RecordCount <= 0 Then
                                            MsgBox("Could not update batch " & strBatchCode, vbInformation)
                                            cntr = cntr + 1
                                            Cursor = Cursors.Default
                                            Return False
                                        End If
                                        Allbatchwebupdateed = True
                                    End If
                                Case "Batch With Multi MRP", "Batch With Multi MRP & Expiry"
                                    If True Then
                                        '' updation related to batchcode changing mrp etc
                                        strSQL = "update tblItemStock set itemstockGroupId =" & Val(tblItemStockGroupId) & ", BatchCode='" & Replace(GetbatchCodefrombatchMRP(strBatchCode), "'", "''") & "',MRP=" & Val(DGVItem(cMRP, intLoopVariable).Value) & ",Prate=" & Val(DGVItem(cPrate, intLoopVariable).Value) & ",Crate=" & Val(DGVItem(16, intLoopVariable).Value) & ",Srate1=" & Val(Val(DGVItem(19, intLoopVariable).Value)) & ",Srate2=" & Val(DGVItem(cSRate2, intLoopVariable).Value) & ",Srate3=" & Val(DGVItem(cSRate3, intLoopVariable).Value) & ",Srate4=" & Val(DGVItem(cSRate4, intLoopVariable).Value) & ",Srate5=" & Val(DGVItem(cSRate5, intLoopVariable).Value) & ",UnitConvID=" & Val(0) & ",Unit1Conv=1,Unit2Conv=1,Unit3Conv=1,Expirydate='" & Format(CDate(DGVItem.Item(5, intLoopVariable).Value), "dd-MMM-yyyy") & "',ActiveStatus=1,Unit2BatchUnique='',Unit3BatchUnique='',BatchID=" & Val(BatchID) & ",Unit1='" & DGVItem(6, intLoopVariable).Value.ToString.Replace("'", "''") & "' where BatchUnique='" & strBatchCode.Replace("'", "''") & "' and UnitID=0"
                                        rstItemstock.Execute(strSQL)
                                        If rstItemstock.RecordCount <= 0 Then
                                            MsgBox("Could not update batch " & strBatchCode, vbInformation)
                                            Cursor = Cursors.Default
                                            cntr = cntr + 1
                                            Return False
                                        End If
                                        Allbatchwebupdateed = True
                                    End If
                                Case Else
                                    MsgBox("NOT FOUND")
                            End Select
                            Cursor = Cursors.Default
                        End If

                    End If

                    IsUpdatedinwebBatch = False
                    ' The light blue ItemCode cell shows the user which rows have been processed.
                    DGVItem.Rows(intLoopVariable).Cells("ItemCode").Style.BackColor = Color.LightBlue
                    Cursor = Cursors.Default
                    rs2.Close()
                    rstItemstock.Close()
                End If

                rs.Close()
            Next intLoopVariable
            If cntr > 0 Then Return False Else Return True
        Catch ex As Exception
            ' After the message, the function ends without a Return, so Visual Basic returns the
            ' Boolean default, False.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Function

#End Region

    ''' <summary>
    ''' The Fill button only forwards to FillClick.
    ''' </summary>
    Private Sub btnFill_Click(sender As Object, e As EventArgs) Handles btnFill.Click
        FillClick()
    End Sub


End Class
