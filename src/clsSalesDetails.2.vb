' Looks up or creates an item and its stock rows in the destination database from item data read
' through a connection opened by the default sqlControl constructor. getitemmasterID walks the
' joined item, lookup and stock rows, turns each lookup name into an ID with getLedgerID,
' getHSNID, getUnitID, getMNFID and getcategoryID, and then checks the destination for an existing
' record through msub. Missing item master and stock rows are written through msql, with new IDs
' taken from GetMaxIDDest. The shared StopAllImport flag is set here when the user gives up on
' connecting, and it is checked after every lookup call so that once it is set the method returns
' 0.
Partial Public Class clsSalesDetails


    ''' <summary>
    ''' The result is the ItemID of the last row the loop handled, and RetItemStockID receives that
    ''' row's ItemStockID. When no rows match, both are 0. On an early return or an exception, 0 is
    ''' returned and RetItemStockID is left as the caller passed it, because it is only assigned
    ''' after the loop. An empty ItemCode applies no filter, so every item row is processed.
    ''' </summary>
    Private Function getitemmasterID(ByVal ItemCode As String, ByVal BatchUnique As String, ByRef RetItemStockID As Long) As Long
        ' This counts connection attempts across the GoTo retries and is never reset. Attempts one
        ' and two retry silently. Once the count reaches three, every further failure asks the
        ' user.
        Dim attempt As Integer = 0

SqlStarts:
        ' Lets the UI handle pending messages before each connection attempt, since each retry
        ' pass blocks the form while three connections are opened.
        System.Windows.Forms.Application.DoEvents()
        Dim msql As sqlControl = New sqlControl(DestinationConnectionString, True)
        Dim msub As sqlControl = New sqlControl(DestinationConnectionString, True)

        ' msql2 is the connection the item rows are read from. msql (inserts) and msub (existence
        ' checks) both use DestinationConnectionString.
        Dim msql2 As sqlControl = New sqlControl()

        ' Each test reads as (State = Open) = False, so it is true for any connection that is not
        ' open. If even one of the three is closed, the jump back recreates all three.
        If msql.connection.State = ConnectionState.Open = False Or msub.connection.State = ConnectionState.Open = False Or msql2.connection.State = ConnectionState.Open = False Then
            System.Windows.Forms.Application.DoEvents()
            attempt = attempt + 1
            If attempt < 3 Then
                GoTo SqlStarts
            Else
                ' A Yes answer jumps back with attempt still at three or more, so the next failure
                ' asks again rather than retrying silently.
                Select Case MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        GoTo SqlStarts
                    Case Else
                        ' Setting StopAllImport signals an abort through shared state. Returning
                        ' here skips the assignment to RetItemStockID.
                        StopAllImport = True
                        Return 0
                End Select
            End If

        End If

        Dim Cmd As String = ""
        Dim ItemStockID As Long = 0
        Dim ItemID As Long = 0
        Dim BlnAbort As Boolean = False


        Dim HSNCode As String = ""
        Dim HSNName As String = ""
        Dim UnitName As String = ""
        Dim MnfName As String = ""
        Dim CategoryName As String = ""
        Dim hsnid As Long = 0
        Dim unitid As Long = 0
        Dim mnfid As Long = 0
        Dim categoryid As Long = 0
        Try

            ' Single quotes are doubled so the value stays inside the SQL literal; for example,
            ' O'Brien becomes 'O''Brien'. The BatchUnique condition is added only when ItemCode is
            ' non-empty. With an empty ItemCode the query ignores BatchUnique as well.
            Dim FindCriteria As String = ""
            If ItemCode <> "" Then
                FindCriteria = " Where ItemCode='" & ItemCode.Replace("'", "''") & "' "
                If BatchUnique <> "" Then
                    FindCriteria = FindCriteria & " and BatchUnique='" & BatchUnique.Replace("'", "''") & "' "
                End If
            End If


            ' Left joins keep items that have no category, HSN, unit, manufacturer, ledger or
            ' stock row. Ordering by s.itemid, s.unitid puts an item's stock rows next to each
            ' other, and the multi-unit branch below depends on this when it reads the following
            ' rows with MoveNext.
            msql2.Open("Select i.itemcode,i.itemname,isnull(LAliasName,'') as LAliasName,Description,BlnExpiry,IPGDiscPer,ImanDiscPer,ItemNameUniCode,Minqty,PGID,ItemCodeUniCode,UPC,BatchMode,MaxQty,IntNoOrWeight,ROL,Rack,ProductType,ProductTypeID,i.Notes,agentCommPer,Coolie,FinishedGoodID,MinRate,MaxRate,PLUNo,iCatDiscPer,s.*,h.HSNCode,HSNDecription,UnitName,NoOfUnit,MNFName,Category 
                                From tblItemmaster as i left outer join tblcategories as c on i.categoryid=c.categoryid 
                                left outer join tblhsncode as h on i.hsnid=h.hsnid 
                                left outer join tblmanufacturer as m on i.mnfid=m.mnfid 
                                left outer join tblunit as u on i.unitid=u.UnitID 
                                left outer join tblItemStock as s on s.ItemID=i.ItemID 
                                left outer join tblLedger as l on l.LID=i.LedgerID  
                                " & FindCriteria & " order by s.itemid,s.unitid")
            Dim LedId As Long = 0


            While msql2.eof = False
                LedId = 0
                ' An alias is resolved to a ledger ID only when one is present.
                If msql2("LAliasName") <> "" Then
                    LedId = getLedgerID(msql2("LAliasName"))
                End If

                ' When there is no alias or it resolves to 0, 101 is used as the LedgerID written
                ' into a newly created item.
                If LedId = 0 Then
                    LedId = 101
                End If

                HSNCode = msql2("HSNCode")
                HSNName = msql2("HSNDecription")
                UnitName = msql2("UnitName")
                MnfName = msql2("MnfName")
                CategoryName = msql2("Category")

                ' The four names are turned into IDs one at a time. StopAllImport is re-checked
                ' after each call, so an abort raised inside one lookup stops the method before
                ' the next lookup and before any insert.
                hsnid = getHSNID(HSNCode, HSNName)
                If StopAllImport = True Then Return 0
                unitid = getUnitID(UnitName)
                If StopAllImport = True Then Return 0
                mnfid = getMNFID(MnfName)
                If StopAllImport = True Then Return 0
                categoryid = getcategoryID(CategoryName)
                If StopAllImport = True Then Return 0

                ' These are reset on every row so a previous row's IDs or abort flag cannot leak
                ' into this row. Only the values left by the final row reach the caller.
                ItemStockID = 0
                ItemID = 0
                BlnAbort = False
                'Already Existing barcode
                msub.Open("SELECT        dbo.tblItemStock.BatchCode, dbo.tblItemMaster.BlnExpiry, dbo.tblItemMaster.BatchMode, dbo.tblItemStock.ItemStockID, dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode
                            From            dbo.tblItemStock INNER JOIN                          dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID WHERE        dbo.tblItemStock.BatchUnique = '" & BatchUnique.Replace("'", "''") & "'")

                ' If no stock row carries the BatchUnique parameter, the lookup falls back to the
                ' item master by ItemCode, and that query returns ItemstockID as 0. Both lookups
                ' use the method's parameters, not the current row's values.
                If msub.eof = True Then
                    If msub.eof = True Then
                        msub.Open("SELECT        BlnExpiry, BatchMode, ItemID, ItemCode , 0 as ItemstockID  FROM            dbo.tblItemMaster WHERE        (ItemCode = '" & ItemCode.Replace("'", "''") & "')")
                    End If
                End If


                ' An existing destination item must agree with the incoming row on expiry handling
                ' and batch mode. Any mismatch aborts only this row: nothing is created for it and
                ' the loop moves on.
                If msub.eof = False Then
                    'Item already exists
                    If Val(msub("BlnExpiry")) <> msql2("BlnExpiry") Then
                        ' The expiry flags are compared after Val on the destination value. A
                        ' mismatch shows a message, clears ItemID and sets BlnAbort.
                        MsgBox("Item " & msql2("ItemCode") & " created local system with different expiry settings. import aborted")
                        ItemID = 0
                        BlnAbort = True
                    End If

                    ' Batch mode is compared without regard to case; for example, "normal" and
                    ' "NORMAL" count as equal.
                    If UCase(msub("BatchMode").ToUpper) <> msql2("BatchMode").ToUpper Then
                        MsgBox("Item " & msql2("ItemCode") & " created local system with different batch mode settings. import aborted")
                        ItemID = 0

                        BlnAbort = True
                    End If
                End If


                ' An aborted row skips every insert below, and its ItemID stays 0.
                If BlnAbort = False Then
                    ' A match by barcode supplies both IDs, so stock creation is skipped. A match
                    ' by item code only supplies ItemStockID 0, so stock creation runs for the
                    ' existing item.
                    If msub.eof = False Then
                        ItemID = msub("ItemID")
                        ItemStockID = msub("ItemstockID")
                    Else
                        'Create New Item
                        ItemID = GetMaxIDDest("tblItemMaster", "ItemID", "")
                        ' The new item has no stock row yet. Leaving ItemStockID at 0 sends it
                        ' into the stock-creation block below.
                        ItemStockID = 0

                        ' Text columns have their quotes doubled, and the Unicode name and code
                        ' are sent as N literals. Most numeric columns go through Val, so an empty
                        ' value becomes 0, while ProductTypeID, FinishedGoodID, PGID and BlnExpiry
                        ' are inserted as read. New items always get ActiveStatus 1, IntLocal 0
                        ' and Qty 0.
                        msql.Execute("INSERT INTO [dbo].[tblItemMaster]            ([ItemID]
                                       ,[ItemCode]
                                       ,[ItemName]
                                       ,[CategoryID]
                                       ,[Description]
                                       ,[Unit]
                                       ,[MRP]
                                       ,[ROL]
                                       ,[Rack]
                                       ,[Manufacturer]
                                       ,[ActiveStatus]
                                       ,[IntLocal]
                                       ,[ProductType]
                                       ,[ProductTypeID]
                                       ,[LedgerID]
                                       ,[UNITID]
                                       ,[Notes]
                                       ,[agentCommPer]
                                       ,[Coolie]
                                       ,[FinishedGoodID]
                                       ,[MinRate]
                                       ,[MaxRate]
                                       ,[PLUNo]
                                       ,[HSNID]
                                       ,[iCatDiscPer]
                                       ,[IPGDiscPer]
                                       ,[ImanDiscPer]
                                       ,[ItemNameUniCode]
                                       ,[Minqty]
                                       ,[MNFID]
                                       ,[PGID]
                                       ,[ItemCodeUniCode]
                                       ,[UPC]
                                       ,[BatchMode]
                                       ,[BlnExpiry]
                                       ,[Qty]
                                       ,[MaxQty]
                                       ,[IntNoOrWeight]
                                       )
                                 VALUES
                                       (" & ItemID & "
                                       ,'" & msql2("ItemCode").Replace("'", "''") & "'
                                       ,'" & msql2("ItemName").Replace("'", "''") & "'
                                       ," & categoryid & "
                                       ,'" & msql2("Description").Replace("'", "''") & "'
                                       ,'" & msql2("UnitName").Replace("'", "''") & "'
                                       ," & Val(msql2("MRP")) & "
                                       ," & Val(msql2("ROL")) & "
                                       ,'" & msql2("Rack").Replace("'", "''") & "'
                                       ,'" & msql2("MnfName").Replace("'", "''") & "'
                                       ,1
                                       ,0
                                       ,'" & Replace(msql2("ProductType"), "'", "''") & "'
                                       ," & msql2("ProductTypeID") & "
                                       ," & LedId & "
                                       ," & unitid & "
                                       ,'" & msql2("Notes").Replace("'", "''") & "'
                                       ," & Val(msql2("agentCommPer")) & "
                                       ," & Val(msql2("Coolie")) & "
                                       ," & msql2("FinishedGoodID") & "
                                       ," & Val(msql2("MinRate")) & "
                                       ," & Val(msql2("MaxRate")) & "
                                       ,'" & Replace(msql2("PLUNo"), "'", "''") & "'
                                       ," & hsnid & "
                                       ," & Val(msql2("iCatDiscPer")) & "
                                       ," & Val(msql2("IPGDiscPer")) & "
                                       ," & Val(msql2("ImanDiscPer")) & "
                                       ,N'" & msql2("ItemNameUniCode").Replace("'", "''") & "'
                                       ," & Val(msql2("Minqty")) & "
                                       ," & mnfid & "
                                       ," & msql2("PGID") & "
                                       ,N'" & msql2("ItemCodeUniCode").Replace("'", "''") & "'
                                       ,'" & msql2("UPC").Replace("'", "''") & "'
                                       ,'" & Replace(msql2("BatchMode"), "'", "''") & "'
                                       ," & msql2("BlnExpiry") & "
                                       ,0
                                       ," & Val(msql2("MaxQty")) & "
                                       ," & Val(msql2("IntNoOrWeight")) & ")")

                        ' An error text from msql and an affected-row count of zero or less are
                        ' each logged and each clear ItemID to 0.
                        If msql.Exception <> "" Then
                            AddLog("Item creation failed. " & vbCrLf & msql.Exception, True, txtLog)
                            ItemID = 0
                        End If
                        If msql.RecordCount <= 0 Then
                            AddLog("No Item was created. Reason Unknown", True, txtLog)
                            ItemID = 0
                        End If
                    End If

                    ' ItemStockID 0 means no destination stock row matched the barcode, either for
                    ' a newly created item or for an existing item matched only by code.
                    If ItemStockID = 0 Then
                        Dim batchedit As clsBatchModes = New clsBatchModes

                        Dim msqlbatchdupe As sqlControl = New sqlControl(DestinationConnectionString, True)

                        ' This guard checks the BatchCode column against the barcode, which is a
                        ' different column from the BatchUnique lookup above. If any item already
                        ' uses it, a message names that item and no stock row is inserted.
                        msqlbatchdupe.Open("Select ItemCode from tblitemmaster , tblitemStock where tblitemStock.ItemId =tblitemmaster.ItemId  and  tblitemStock.BatchCode = '" & Replace(BatchUnique, "'", "''") & "'")

                        If msqlbatchdupe.eof = False Then
                            MsgBox("Barcode " & BatchUnique & " already exist for " & CStr(msqlbatchdupe("ItemCode")) & ". So can't create again.")
                        Else

                            Dim msqll As sqlControl = New sqlControl(DestinationConnectionString, True)

                            Dim ItemstockGroupID As Long = 0
                            ' The upper-cased batch mode is matched against clsBatchModes values.
                            ' The NormalItem and BoardRateProductSingleBarcode modes take the
                            ' single-row path only when the unit count is exactly 1.
                            Select Case msql2("BatchMode").ToUpper
                                Case batchedit.NormalItem, batchedit.BoardRateProductSingleBarcode
                                    ' For example, a NormalItem row with NoOfUnit 2 jumps to the
                                    ' MultiUnits label inside Case Else and is created like any
                                    ' other multi-unit item.
                                    If Val(msql2("NoOfUnit")) <> 1 Then GoTo MultiUnits
                                    ' A fresh group ID comes from GetMaxIDDest. The single row
                                    ' inserted here carries it in itemStockGroupId.
                                    ItemstockGroupID = GetMaxIDDest("tblItemStock", "ItemStockGroupId", "")
                                    ' All stock columns are copied from the current msql2 row with
                                    ' ActiveStatus fixed at 1. Expiry is formatted as dd-MMM-yyyy,
                                    ' with the month as a name, so the date literal does not
                                    ' depend on day-month order.
                                    Dim Cm As String = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)            VALUES( " _
                                                        & Val(ItemID) & ",'" & Replace(msql2("BatchUnique"), "'", "''") & "','" & Replace(msql2("BatchCode"), "'", "''") & "'," & Val(msql2("MRP")) & "," & Val(msql2("Prate")) & " ," & Val(msql2("Crate")) & "," & Val(msql2("CRateTaxInclusive")) & "," & Val(msql2("Srate1")) & "," & Val(msql2("Srate2")) & "," & Val(msql2("Srate3")) & "," & Val(msql2("Srate4")) & "," & Val(msql2("Srate5")) & "," & Val(msql2("Srate1Per")) & "," & Val(msql2("Srate2Per")) & "," & Val(msql2("Srate3Per")) & "," & Val(msql2("Srate4Per")) & "," & Val(msql2("Srate5Per")) & "," & Val(msql2("MRPPER")) & "," & Val(msql2("Unit1Conv")) & ",'" & Format(msql2("Expirydate"), "dd-MMM-yyyy") & "','" & Replace(msql2("SerialNo1"), "'", "''") & "','" & Replace(msql2("SerialNo2"), "'", "''") & "','" & Replace(msql2("SerialNo3"), "'", "''") & "'," & Val(msql2("UnitID")) & "," & Val(msql2("DiscMode")) & "," & Val(msql2("Unit2Conv")) & "," & Val(msql2("Unit3Conv")) & ",'" & Replace(msql2("Unit2BatchUnique"), "'", "''") & "','" & Replace(msql2("Unit3BatchUnique"), "'", "''") & "','" & Replace(msql2("Unit1"), "'", "''") & "','" & Replace(msql2("Unit2"), "'", "''") & "','" & Replace(msql2("Unit3"), "'", "''") & "'," & 1 & "," & ItemstockGroupID & "," & msql2("BatchID") & ")"
                                    msql.Execute(Cm)

                                    ' Failures are handled the same way as for the item master
                                    ' insert: logged, and ItemID cleared to 0.
                                    If msql.Exception <> "" Then
                                        AddLog("Item creation failed. " & vbCrLf & msql.Exception, True, txtLog)
                                        ItemID = 0
                                    End If
                                    If msql.RecordCount <= 0 Then
                                        AddLog("No Item was created. Reason Unknown", True, txtLog)
                                        ItemID = 0
                                    End If
                                Case Else
' Reached both for other batch modes and by the jump from a normal mode that has more than one
' unit.
MultiUnits:
                                    ' UnitCreated links the units in a chain. The second and third
                                    ' rows are attempted only if the one before them was inserted
                                    ' without error.
                                    Dim UnitCreated As Boolean = False
                                    ' One group ID is taken for the whole item, and every unit row
                                    ' inserted in this branch shares it.
                                    ItemstockGroupID = GetMaxIDDest("tblItemStock", "ItemStockGroupId", "")
                                    ' The first unit is inserted only when the row has a non-empty
                                    ' barcode; doubling quotes cannot turn a non-empty value into
                                    ' an empty one. With no barcode, UnitCreated stays False and
                                    ' no further units are attempted.
                                    If Replace(msql2("BatchUnique"), "'", "''") <> "" Then
                                        Dim Cm1 As String = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)            VALUES( " _
                                                          & Val(ItemID) & ",'" & Replace(msql2("BatchUnique"), "'", "''") & "','" & Replace(msql2("BatchCode"), "'", "''") & "'," & Val(msql2("MRP")) & "," & Val(msql2("Prate")) & " ," & Val(msql2("Crate")) & "," & Val(msql2("CRateTaxInclusive")) & "," & Val(msql2("Srate1")) & "," & Val(msql2("Srate2")) & "," & Val(msql2("Srate3")) & "," & Val(msql2("Srate4")) & "," & Val(msql2("Srate5")) & "," & Val(msql2("Srate1Per")) & "," & Val(msql2("Srate2Per")) & "," & Val(msql2("Srate3Per")) & "," & Val(msql2("Srate4Per")) & "," & Val(msql2("Srate5Per")) & "," & Val(msql2("MRPPER")) & "," & Val(msql2("Unit1Conv")) & ",'" & Format(CDate(msql2("Expirydate")), "dd-MMM-yyyy") & "','" & Replace(msql2("SerialNo1"), "'", "''") & "','" & Replace(msql2("SerialNo2"), "'", "''") & "','" & Replace(msql2("SerialNo3"), "'", "''") & "'," & Val(msql2("UnitID")) & "," & Val(msql2("DiscMode")) & "," & Val(msql2("Unit2Conv")) & "," & Val(msql2("Unit3Conv")) & ",'" & Replace(msql2("Unit2BatchUnique"), "'", "''") & "','" & Replace(msql2("Unit3BatchUnique"), "'", "''") & "','" & Replace(msql2("Unit1"), "'", "''") & "','" & Replace(msql2("Unit2"), "'", "''") & "','" & Replace(msql2("Unit3"), "'", "''") & "'," & 1 & "," & ItemstockGroupID & "," & msql2("BatchID") & ")"
                                        msql.Execute(Cm1)
                                        ' Set before the checks below so that either failure can
                                        ' clear it again.
                                        UnitCreated = True
                                        If msql.Exception <> "" Then
                                            AddLog("Item creation failed. " & vbCrLf & msql.Exception, True, txtLog)
                                            ItemID = 0
                                            UnitCreated = False
                                        End If
                                        If msql.RecordCount <= 0 Then
                                            AddLog("No Item was created. Reason Unknown", True, txtLog)
                                            ItemID = 0
                                            UnitCreated = False
                                        End If
                                    End If

                                    ' A second unit is read from the next query row. Because
                                    ' MoveNext here consumes that row, the loop's own MoveNext at
                                    ' the end then steps past it, and the outer loop does not
                                    ' visit it again.
                                    If Val(msql2("NoOfUnit")) > 1 And UnitCreated = True Then
                                        UnitCreated = False
                                        msql2.MoveNext()
                                        If msql2.eof = False Then
                                            ' The following row is inserted only when its itemid
                                            ' equals the ItemID in use and its unitid is 1.
                                            ' Otherwise nothing is inserted, UnitCreated stays
                                            ' False, and the third unit is not attempted.
                                            If msql2("itemid") = ItemID And msql2("unitid") = 1 Then
                                                ' The Nothing and DBNull checks run before Replace,
                                                ' so a stock column with no value skips the insert
                                                ' instead of failing on the string call.
                                                If msql2("BatchUnique") IsNot Nothing Then
                                                    If Not IsDBNull(msql2("BatchUnique")) Then
                                                        If Replace(msql2("BatchUnique"), "'", "''") <> "" Then
                                                            Dim Cm2 As String = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)            VALUES( " _
                                                              & Val(ItemID) & ",'" & Replace(msql2("BatchUnique"), "'", "''") & "','" & Replace(msql2("BatchCode"), "'", "''") & "'," & Val(msql2("MRP")) & "," & Val(msql2("Prate")) & " ," & Val(msql2("Crate")) & "," & Val(msql2("CRateTaxInclusive")) & "," & Val(msql2("Srate1")) & "," & Val(msql2("Srate2")) & "," & Val(msql2("Srate3")) & "," & Val(msql2("Srate4")) & "," & Val(msql2("Srate5")) & "," & Val(msql2("Srate1Per")) & "," & Val(msql2("Srate2Per")) & "," & Val(msql2("Srate3Per")) & "," & Val(msql2("Srate4Per")) & "," & Val(msql2("Srate5Per")) & "," & Val(msql2("MRPPER")) & "," & Val(msql2("Unit1Conv")) & ",'" & Format(msql2("Expirydate"), "dd-MMM-yyyy") & "','" & Replace(msql2("SerialNo1"), "'", "''") & "','" & Replace(msql2("SerialNo2"), "'", "''") & "','" & Replace(msql2("SerialNo3"), "'", "''") & "'," & Val(msql2("UnitID")) & "," & Val(msql2("DiscMode")) & "," & Val(msql2("Unit2Conv")) & "," & Val(msql2("Unit3Conv")) & ",'" & Replace(msql2("Unit2BatchUnique"), "'", "''") & "','" & Replace(msql2("Unit3BatchUnique"), "'", "''") & "','" & Replace(msql2("Unit1"), "'", "''") & "','" & Replace(msql2("Unit2"), "'", "''") & "','" & Replace(msql2("Unit3"), "'", "''") & "'," & 1 & "," & ItemstockGroupID & "," & msql2("BatchID") & ")"
                                                            msql.Execute(Cm2)
                                                            UnitCreated = True
                                                            If msql.Exception <> "" Then
                                                                AddLog("Item creation failed. " & vbCrLf & msql.Exception, True, txtLog)
                                                                ItemID = 0
                                                                UnitCreated = False
                                                            End If
                                                            If msql.RecordCount <= 0 Then
                                                                AddLog("No Item was created. Reason Unknown", True, txtLog)
                                                                ItemID = 0
                                                                UnitCreated = False
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If


                                    ' For example, NoOfUnit 3 yields up to three stock rows from
                                    ' three consecutive query rows, all in one group. Any count
                                    ' above 3 still stops after the third.
                                    If Val(msql2("NoOfUnit")) > 2 And UnitCreated = True Then
                                        UnitCreated = False
                                        ' This consumes another row in the same way, so the outer
                                        ' loop will not revisit it either.
                                        msql2.MoveNext()
                                        If msql2.eof = False Then
                                            If msql2("itemid") = ItemID And msql2("unitid") = 1 Then
                                                If msql2("BatchUnique") IsNot Nothing Then
                                                    If Not IsDBNull(msql2("BatchUnique")) Then
                                                        If Replace(msql2("BatchUnique"), "'", "''") <> "" Then
                                                            Dim Cm3 As String = " INSERT INTO tblItemStock(ItemID,BatchUnique,BatchCode,MRP,Prate,Crate,CRateTaxInclusive,Srate1,Srate2,Srate3,Srate4,Srate5,Srate1Per,Srate2Per,Srate3Per,Srate4Per,Srate5Per,mrpper,Unit1Conv,Expirydate,SerialNo1,SerialNo2,SerialNo3,UnitID,DiscMode,Unit2Conv,Unit3Conv,Unit2BatchUnique,Unit3BatchUnique,Unit1,Unit2,Unit3,ActiveStatus,itemStockGroupId,BatchID)            VALUES( " _
                                                              & Val(ItemID) & ",'" & Replace(msql2("BatchUnique"), "'", "''") & "','" & Replace(msql2("BatchCode"), "'", "''") & "'," & Val(msql2("MRP")) & "," & Val(msql2("Prate")) & " ," & Val(msql2("Crate")) & "," & Val(msql2("CRateTaxInclusive")) & "," & Val(msql2("Srate1")) & "," & Val(msql2("Srate2")) & "," & Val(msql2("Srate3")) & "," & Val(msql2("Srate4")) & "," & Val(msql2("Srate5")) & "," & Val(msql2("Srate1Per")) & "," & Val(msql2("Srate2Per")) & "," & Val(msql2("Srate3Per")) & "," & Val(msql2("Srate4Per")) & "," & Val(msql2("Srate5Per")) & "," & Val(msql2("MRPPER")) & "," & Val(msql2("Unit1Conv")) & ",'" & Format(msql2("Expirydate"), "dd-MMM-yyyy") & "','" & Replace(msql2("SerialNo1"), "'", "''") & "','" & Replace(msql2("SerialNo2"), "'", "''") & "','" & Replace(msql2("SerialNo3"), "'", "''") & "'," & Val(msql2("UnitID")) & "," & Val(msql2("DiscMode")) & "," & Val(msql2("Unit2Conv")) & "," & Val(msql2("Unit3Conv")) & ",'" & Replace(msql2("Unit2BatchUnique"), "'", "''") & "','" & Replace(msql2("Unit3BatchUnique"), "'", "''") & "','" & Replace(msql2("Unit1"), "'", "''") & "','" & Replace(msql2("Unit2"), "'", "''") & "','" & Replace(msql2("Unit3"), "'", "''") & "'," & 1 & "," & ItemstockGroupID & "," & msql2("BatchID") & ")"
                                                            msql.Execute(Cm3)
                                                            UnitCreated = True
                                                            If msql.Exception <> "" Then
                                                                AddLog("Item creation failed. " & vbCrLf & msql.Exception, True, txtLog)
                                                                ItemID = 0
                                                                UnitCreated = False
                                                            End If
                                                            If msql.RecordCount <= 0 Then
                                                                AddLog("No Item was created. Reason Unknown", True, txtLog)
                                                                ItemID = 0
                                                                UnitCreated = False
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If

                            End Select


                            ' The destination is re-read by the barcode of the msql2 row that is
                            ' now current, which after a multi-unit pass is the last row consumed,
                            ' to pick up the IDs just written. If nothing matches, ItemID keeps
                            ' its earlier value and ItemStockID stays 0.
                            msub.Open("SELECT        dbo.tblItemStock.BatchCode, dbo.tblItemMaster.BlnExpiry, dbo.tblItemMaster.BatchMode, dbo.tblItemStock.ItemStockID, dbo.tblItemMaster.ItemID, dbo.tblItemMaster.ItemCode
                                            FROM            dbo.tblItemStock INNER JOIN                          dbo.tblItemMaster ON dbo.tblItemStock.ItemID = dbo.tblItemMaster.ItemID WHERE        dbo.tblItemStock.BatchUnique = '" & msql2("BatchUnique").Replace("'", "''") & "'")

                            If msub.eof = False Then
                                ItemID = msub("ItemID")
                                ItemStockID = msub("ItemstockID")
                            End If


                            msqll.Close()
                            msqll.Dispose()
                        End If

                        ' The duplicate-check connection is created afresh for each row that needs
                        ' a stock row, so it is closed and disposed here inside the loop.
                        msqlbatchdupe.Close()
                        msqlbatchdupe.Dispose()
                    End If

                End If
                ' After the multi-unit branch, this advances from the last row that branch
                ' consumed, not from the row this pass started on.
                msql2.MoveNext()

            End While
            ' Reached only on normal completion. Early returns and the exception handler do not
            ' dispose these connections.
            msql2.Dispose()
            msub.Dispose()

            msql.Dispose()

            ' For example, if ItemCode matches three query rows, only the IDs produced by the
            ' third row reach the caller.
            RetItemStockID = ItemStockID

            Return ItemID

        Catch ex As Exception
            ' The exception text is shown with "Item" appended directly after it, and 0 is
            ' returned. RetItemStockID keeps the value the caller passed in.
            MsgBox(ex.Message & "Item")
            Return 0
        End Try


    End Function

End Class
