' Saves each row of the repacking grid as a batch record in tblItemStock. batchManagement walks
' DGVItem row by row and fills in blank expiry and unit cells. It replaces the "<AutoBatch>"
' placeholder with a generated code and turns that code into a unique batch key through
' getbatchunique. It then looks for a stock row with that key and either inserts a new one or
' updates the existing one, with the form of the update chosen by the item's BatchMode. Grid cells
' and the form cursor are changed as it goes, and the first failing row stops the loop.
Imports System.Data.SqlClient
Imports InventoryBiz.DataItemEntry
Imports Microsoft.Reporting.WinForms
Imports PJLControls
Imports Tulpep.NotificationWindow.NotificationWindow
Imports ToggleSwitchApp

Partial Public Class frmRepacking
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Returns True only when the loop finishes and no error was counted. Every Exit Function
    ''' before the end leaves the result at its default False, and so does the Catch. Rows run in
    ''' grid order, so rows before a failing row have already been written to the database when
    ''' False comes back.
    ''' </summary>
    Private Function batchManagement() As Boolean
        Try

            ' Set once any row gets a generated code and not cleared for later rows. A failing row
            ' then puts the placeholder back so the user can save again.
            Dim bAutoBatchCodeGenerate As Boolean = False

            Dim BatchCode As String = ""

            ' Counts failed stock writes; each place that increments it also leaves the function
            ' at once.
            Dim iError As Long = 0
            Dim bIsBatchInserted As Boolean = False
            Dim r As Integer = 0
            For r = 0 To DGVItem.RowCount - 1

                Dim lBatchID As Long = 0
                ' The item id comes from column 28. BatchMode decides below which update statement
                ' an existing batch gets. Val turns a blank or non-numeric cell into item id 0.
                Dim strBatchMode As String = GetTableValue("tblItemmaster", "BatchMode", " where itemid=" & Val(DGVItem.Item(28, r).Value))

                ' These defaults guard the later calls. ToString on the unit cell would fail on
                ' Nothing, and CDate on the expiry cell would throw on an empty or non-date value,
                ' so a missing or bad expiry is replaced by a fixed default date.
                If DGVItem.Item(2, r).Tag Is Nothing Then DGVItem.Item(2, r).Tag = ""
                If DGVItem.Item(5, r).Value Is Nothing Then DGVItem.Item(5, r).Value = ""
                If DGVItem.Item(4, r).Value Is Nothing Then DGVItem.Item(4, r).Value = "12/Dec/2025"
                If DGVItem.Item(4, r).Value = "" Then DGVItem.Item(4, r).Value = "12/Dec/2025"
                If IsDate(DGVItem.Item(4, r).Value) = False Then DGVItem.Item(4, r).Value = "12/Dec/2025"

                ' Val of an empty tag is 0, so rows without a tag in column 2 are skipped and get
                ' no stock write.
                If Val(DGVItem.Item(2, r).Tag) <> 0 Then

                    ' Both sides are uppercased, so the placeholder matches in any letter case.
                    ' lBatchID is passed to GetBatchCode and later written as the BatchID column.
                    If DGVItem.Item(3, r).Value.ToString.ToUpper() = "<AutoBatch>".ToUpper() Then
                        BatchCode = GetBatchCode(Val(DGVItem.Item(2, r).Tag), lBatchID)
                        DGVItem.Item(3, r).Value = BatchCode
                        bAutoBatchCodeGenerate = True
                    Else
                        BatchCode = DGVItem.Item(3, r).Value
                    End If

                    ' getbatchunique combines the code with the MRP (column 11), the expiry and
                    ' the batch mode into the key stored as BatchUnique. A result of "0" is
                    ' treated as a rejection.
                    BatchCode = getbatchunique(BatchCode, Val(DGVItem.Item(11, r).Value), DGVItem.Item(4, r).Value, strBatchMode)
                    If BatchCode = "0" Then
                        bIsBatchInserted = False
                        ' The grid gets the placeholder back instead of a code that was never
                        ' saved.
                        If bAutoBatchCodeGenerate = True Then DGVItem.Item(3, r).Value = "<AutoBatch>"
                        batchManagement = False
                        Exit Function
                    Else
                        ' The grid now shows the final unique key, which is also what the lookup
                        ' and the writes below use.
                        DGVItem.Item(3, r).Value = BatchCode

                        ' Defaults for a batch not yet in stock: group 1 and the stock id from the
                        ' column 1 tag. A matching stock row overwrites all three ids.
                        Dim isAlreadyExists As Boolean = False
                        Dim lItemStockGroupID As Long = 1
                        Dim lItemStockID As Long = Val(DGVItem.Item(1, r).Tag)
                        Dim lItemID As Long = Val(DGVItem.Item(28, r).Value)
                        Dim IsUnitItem As Boolean = False
                        Dim rsbatch As New sqlControl


                        ' Conv adds the second and third unit conversions, and a sum of 2 or more
                        ' marks a unit item. For example, conversions of 1 and 1 give 2, which
                        ' sets IsUnitItem True.
                        rsbatch.Open("Select isnull(tblitemStock.unit2conv,0)+isnull(tblitemStock.unit3conv,0) as Conv ,tblitemStock.* from tblitemStock where batchUnique='" + BatchCode.Replace("'", "''") + "'")

                        ' Finding a row here means the batch key is already stored, so the save
                        ' becomes an update instead of an insert.
                        If Not rsbatch.eof Then
                            lItemStockGroupID = Val(rsbatch("itemstockGroupId"))
                            lItemStockID = Val(rsbatch("ItemStockID"))
                            lItemID = Val(rsbatch("ItemID"))
                            If Val(rsbatch("Conv")) >= 2 Then
                                IsUnitItem = True
                            End If

                            isAlreadyExists = True
                        Else
                        End If

                        Dim rsitem As New sqlControl
                        ' Joins the item master with its UnitID 0 stock rows, or with nulls when
                        ' there are none. When a row comes back, its conversions override the flag
                        ' set above. Values 1 and 1 fail both "> 1" tests and reset IsUnitItem to
                        ' False, while a conversion of 12 sets it True.
                        rsitem.Open("(SELECT        isnull(unit2conv,0) AS cONV1 ,isnull(unit3conv,0) as Conv2 , dbo.tblItemMaster.Unit, dbo.tblItemMaster.ItemID, dbo.tblItemStock.UnitID FROM            dbo.tblItemMaster LEFT OUTER JOIN                          dbo.tblItemStock ON dbo.tblItemMaster.ItemID = dbo.tblItemStock.ItemID WHERE  tblItemMaster.ItemID=" & lItemID & " and     (ISNULL(dbo.tblItemStock.UnitID, 0) = 0))")
                        If Not rsitem.eof Then
                            If Val(rsitem("Conv1")) > 1 Or Val(rsitem("Conv2")) > 1 Then
                                IsUnitItem = True
                            Else
                                IsUnitItem = False
                            End If
                        End If

                        ' Given the key, the item name box, the existence flag, the item id and
                        ' the group, this check can block saving a key that is already in use.
                        ' Returning True aborts the whole save.
                        If isDuplicateBatchExists(BatchCode, txtItemName.Text, isAlreadyExists, lItemID, lItemStockGroupID) = True Then
                            MsgBox("the batch " & BatchCode & " exists for another item", MsgBoxStyle.Critical)
                            If bAutoBatchCodeGenerate = True Then DGVItem.Item(3, r).Value = "<AutoBatch>"
                            batchManagement = False
                            Exit Function
                        End If
                        ' Each failure exit below resets the cursor before leaving.
                        Cursor = Cursors.WaitCursor
                        Dim bIsBusy As Boolean = True

                        Dim rsStock As New sqlControl
                        Dim strSQLI As String
                        ' Unit items skip both the insert and the update, yet the row is still
                        ' marked as processed further down.
                        If IsUnitItem = False Then
                            If isAlreadyExists = False Then
                                ' The new group id comes from GetMaxID on ItemStockGroupId.
                                lItemStockGroupID = GetMaxID("tblItemStock", "ItemStockGroupId", "", "")
                                ' Column mapping: MRP from grid column 11, Prate from 10, Crate
                                ' from cCrate, Srate1 to Srate5 from the odd columns 13 to 21, and
                                ' their percentages from the even columns 12 to 20. All unit
                                ' conversions are 1, the serial numbers and the second and third
                                ' unit fields are empty, and Unit1 comes from column 5. UnitID is
                                ' 0 and ActiveStatus is 1.
                                strSQLI = " INSERT INTO tblItemStock(" & _
                                      "ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode" & _
                                      ",Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)" & _
                                      "            VALUES( " & Val(lItemID) & _
                                      ",'" & Replace(BatchCode, "'", "''") & "'" & _
                                      ",'" & Replace(GetbatchCodefrombatchMRP(BatchCode), "'", "''") & "'" & _
                                      "," & Val(DGVItem.Item(11, r).Value) & _
                                      "," & Val(DGVItem.Item(10, r).Value) & _
                                       " ," & Val(DGVItem.Item(cCrate, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(13, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(15, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(17, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(19, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(21, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(12, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(14, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(16, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(18, r).Value) & "" & _
                                       "," & Val(DGVItem.Item(20, r).Value) & "" & _
                                       "," & Val(0) & _
                                       " ," & Val(1) & _
                                       " ,'" & Format(CDate(DGVItem.Item(4, r).Value), "dd-MMM-yyyy") & "" & _
                                       "', '" & Replace("", "'", "''") & "" & _
                                       "' ,'" & Replace("", "'", "''") & "" & _
                                       "' ,'" & Replace("", "'", "''") & "" & _
                                       "' ,0," & 0 & _
                                      "," & Val(1) & _
                                       "," & Val(1) & _
                                       ",'','','" & _
                                       Replace(DGVItem.Item(5, r).Value.ToString(), "'", "''") & "','','',1," & _
                                       Val(lItemStockGroupID) & "," & _
                                       Val(lBatchID) & _
                                       ")"
                                ' The expiry is formatted as dd-MMM-yyyy inside the statement
                                ' text. The cleanup at the top guarantees that CDate has a valid
                                ' date here.
                                rsStock.Execute(strSQLI)
                                ' Success is judged by RecordCount being positive after Execute.
                                ' Otherwise the row counts as an error and the function returns
                                ' False.
                                If rsStock.RecordCount > 0 Then bIsBatchInserted = True Else iError += 1 : MsgBox("Error occured while saving batchcode. Please try again.") : Cursor = Cursors.Default : Exit Function
                            Else
                                ' The single-barcode modes find the row by ItemStockID and also
                                ' rewrite BatchUnique. Prate here comes from cPrate, not from
                                ' column 10 as in the insert.
                                If strBatchMode = "Normal Item Single Barcode" Or strBatchMode = "Batch With Single MRP" Or strBatchMode = "BoardRate Product Single Barcode" Then
                                    strSQLI = "update tblItemStock set itemstockGroupId =" & Val(lItemStockGroupID) & "," & _
                                                                  " BatchUnique='" & BatchCode.Replace("'", "''") & "'" & _
                                                                  ",  BatchCode='" & Replace(GetbatchCodefrombatchMRP(BatchCode), "'", "''") & "'" & _
                                                                  ",MRP=" & Val(DGVItem.Item(11, r).Value) & _
                                                                  ",Prate=" & Val(DGVItem.Item(cPrate, r).Value) & _
                                                                  ",Crate=" & Val(DGVItem.Item(cCrate, r).Value) & _
                                                                  ",Srate1=" & Val(Val(DGVItem.Item(13, r).Value)) & _
                                                                  ",Srate2=" & Val(DGVItem.Item(15, r).Value) & _
                                                                  ",Srate3=" & Val(DGVItem.Item(17, r).Value) & _
                                                                  ",Srate4=" & Val(DGVItem.Item(19, r).Value) & _
                                                                  ",Srate5=" & Val(DGVItem.Item(21, r).Value) & _
                                                                  ",UnitConvID=" & Val(0) & _
                                                                  ",Unit1Conv=1" & _
                                                                  ",Unit2Conv=1" & _
                                                                  ",Unit3Conv=1" & _
                                                                  ",Expirydate='" & Format(CDate(DGVItem.Item(4, r).Value), "dd-MMM-yyyy") & "'" & _
                                                                  ",Unit1='" & Replace(DGVItem.Item(5, r).Value.ToString(), "'", "''") & "'" & _
                                                                  ",ActiveStatus=1" & _
                                                                  ",BatchID=" & Val(lBatchID) & _
                                                    " where " & _
                                                    " UnitID=0 and ItemStockID =" & Val(lItemStockID)

                                    ' An update that matches no row is treated as a failure and
                                    ' stops the whole save.
                                    rsStock.Execute(strSQLI)
                                    If rsStock.RecordCount > 0 Then
                                        bIsBatchInserted = True
                                    Else
                                        MsgBox("Could not update batch " & BatchCode, MsgBoxStyle.Information)
                                        iError += 1
                                        Cursor = Cursors.Default
                                        Exit Function
                                    End If
                                ElseIf strBatchMode = "Batch With Multi MRP" Or strBatchMode = "Batch With Multi MRP & Expiry" Then

                                    strSQLI = "update tblItemStock set itemstockGroupId =" & Val(lItemStockGroupID) & "," & _
                                                                                                  "" & _
                                                                                                  " BatchCode='" & Replace(GetbatchCodefrombatchMRP(BatchCode), "'", "''") & "'" & _
                                                                                                  ",MRP=" & Val(DGVItem.Item(11, r).Value) & _
                                                                                                  ",Prate=" & Val(DGVItem.Item(cPrate, r).Value) & _
                                                                                                  ",Crate=" & Val(DGVItem.Item(cCrate, r).Value) & _
                                                                                                  ",Srate1=" & Val(Val(DGVItem.Item(13, r).Value)) & _
                                                                                                  ",Srate2=" & Val(DGVItem.Item(15, r).Value) & _
                                                                                                  ",Srate3=" & Val(DGVItem.Item(17, r).Value) & _
                                                                                                  ",Srate4=" & Val(DGVItem.Item(19, r).Value) & _
                                                                                                  ",Srate5=" & Val(DGVItem.Item(21, r).Value) & _
                                                                                                  ",UnitConvID=" & Val(0) & _
                                                                                                  ",Unit1Conv=1" & _
                                                                                                  ",Unit2Conv=1" & _
                                                                                                  ",Unit3Conv=1" & _
                                                                                                  ",Expirydate='" & Format(CDate(DGVItem.Item(4, r).Value), "dd-MMM-yyyy") & "'" & _
                                                                                                  ",ActiveStatus=1" & _
                                                                                                  ",Unit2BatchUnique='',Unit3BatchUnique=''" & _
                                                                                                  ",BatchID=" & Val(lBatchID) & _
                                                                                                  ",Unit1='" & Replace(DGVItem.Item(5, r).Value.ToString(), "'", "''") & "'" & _
                                                                                                  " where BatchUnique='" & BatchCode.Replace("'", "''") & "' and UnitID=0"

                                    ' Same success test as the other update, so zero matched rows
                                    ' ends the save with False.
                                    rsStock.Execute(strSQLI)
                                    If rsStock.RecordCount > 0 Then
                                        bIsBatchInserted = True
                                    Else
                                        MsgBox("Could not update batch " & BatchCode, MsgBoxStyle.Information)
                                        Cursor = Cursors.Default
                                        iError += 1
                                        Exit Function
                                    End If

                                Else
                                    ' Any other BatchMode only shows this message. No error is
                                    ' counted, so the row is still marked and the loop goes on.
                                    MsgBox("NOT FOUND")
                                End If
                                Cursor = Cursors.Default

                            End If
                        End If

                        bIsBusy = False
                        ' The light blue ItemCode cell tells the user this row was handled,
                        ' including unit items that got no write.
                        DGVItem.Rows(r).Cells("ItemCode").Style.BackColor = Color.LightBlue
                        Cursor = Cursors.Default
                        rsitem.Close()

                        rsStock.Close()
                    End If

                End If
                ' Runs after every row, including rows skipped by the tag check.
                rs.Close()
            Next

            ' Reached only when the loop finished. Any counted error gives False here.
            If iError > 0 Then batchManagement = False : Exit Function

            batchManagement = True
        Catch ex As Exception
            ' The message shows the current error's description, and the function returns its
            ' default False.
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Handles IME mode changes with no action.
    ''' </summary>
    Private Sub frmRepacking_ImeModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ImeModeChanged

    End Sub
    ''' <summary>
    ''' Nothing runs when the form closes.
    ''' </summary>
    Private Sub frmRepacking_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

    End Sub

End Class
