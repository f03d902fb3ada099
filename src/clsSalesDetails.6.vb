' Saves one sales voucher and its item lines to the destination database. It first loops until
' three connections open, asking the user whether to keep trying once attempts keep failing. It
' then inserts the master row, and for each item a detail row plus a stock procedure call, all
' inside one transaction on sqlCon. After the commit, it runs extra-cost and account-posting
' methods of this class. Any insert error shows a message, logs it, rolls back and returns False.
Imports BL
Imports Common
Imports DataAccessLayer
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing


Partial Public Class clsSalesDetails

#Region "Save"

    ''' <summary>
    ''' Returns True only after the commit and the follow-up calls finish. It returns False when the
    ''' user abandons connecting, when there are no items, when any insert reports an error, or when
    ''' an exception is thrown.
    ''' </summary>
    Public Function Save() As Boolean
        ' sqlCon carries the transaction and every statement. In this method sqlConInv and sqlCmd
        ' are only opened, checked and closed.
        Dim sqlCon, sqlConInv, sqlCmd As sqlControl
        Dim retryCount As Integer = 0

        ' Each pass builds three new connections, and the loop ends only when all three report
        ' Open.
        Do
            Application.DoEvents()
            sqlCon = New sqlControl(Me.DestinationConnectionString, True)
            sqlConInv = New sqlControl(Me.DestinationConnectionString, True)
            sqlCmd = New sqlControl()
            If sqlCon.connection.State = ConnectionState.Open And sqlConInv.connection.State = ConnectionState.Open And sqlCmd.connection.State = ConnectionState.Open Then
                Exit Do
            Else
                Application.DoEvents()

                retryCount += 1
                ' retryCount is never reset. Attempts 1 and 2 fail silently and retry, and from
                ' attempt 3 on every failure prompts the user. Yes tries again and No stops.
                If retryCount >= 3 Then
                    If MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Continue Do
                    Else
                        ' Records the user's choice to stop in StopAllImport before giving up on
                        ' this voucher.
                        StopAllImport = True
                        Return False
                    End If
                End If
                Continue Do
            End If
        Loop

        Try
            ' An empty item list returns False before any transaction is started, so no master row
            ' is written.
            If SalesItems.Count <= 0 Then Return False
            ' From here on, every Execute on sqlCon joins one transaction until it is committed or
            ' rolled back.
            sqlCon.BeginTrans = True
            ' The master row's InvId is MaxID, and InvNo is Prefix followed by VchNo. Dates use
            ' dd-MMM-yyyy and times use hh:mm:ss, a 12-hour clock. Each text value has its single
            ' quotes doubled, so O'Neil becomes O''Neil, while numbers are concatenated as they
            ' are. The Discount column receives SalesDiscount.
            sqlCon.Execute("insert into " & strMasterTableName & "(InvId,LedgerId,Prefix,AutoNum, Party,PartyAddress,PARTYGSTIN,StateID,BillType,PriceListID,CCID,AGENTID,InvNo,InvDate,BillTime,MOP,taxmodeID,SalesManID,GrossAmt,ItemDiscountTotal,TaxAmt,Taxable,NonTaxable,CGSTTotal,SGSTTotal,IGSTTotal,NetAmount,OtherExpense,UserNarration,DiscPer,Discount,CashDiscount,RoundOFF,vchtypeID,sortNUmber,blnHold,EffectiveDate,RefNo,BillAmt,cancelled,userID,GStType,PartyCode,MobileNo,email,DestCCID,AgentCommMode,AgentCommAmount,AgentLID,BlnStockInsert,DeliveryNoteDetails,OrderDetails,ConvertedVchNo, ConvertedVchTypeID,ConvertedParentVchTypeID,CustomerpointsSettled,SystemName,LastUpdateDate,LastUpdateTime,DeliveryDetails, DespatchDetails, TermsOfDelivery,FloodCessTot,CounterID,ExtraCharges,GiftVoucherNo,GiftVoucherAmount,CessAmountTot,QtyCompCessAmount) Values (" & MaxID & "," & LedgerID & ",'" & Replace(Prefix, "'", "''") & "'," & AutoNum & ",'" & Replace(Party, "'", "''") & "','" & Replace(PartyAddress, "'", "''") & "','" & Replace(PARTYGSTIN, "'", "''") & "'," & StateID & ",'" & Replace(BillType, "'", "''") & "'," & PriceListID & "," & CCID & "," & AGENTID & ",'" & Replace(Prefix + VchNo, "'", "''") & "','" & Format(InvDate, "dd-MMM-yyyy") & "','" & Format(BillTime, "hh:mm:ss") & "','" & Replace(MOP, "'", "''") & "'," & taxmodeID & "," & SalesManID & "," & GrossAmt & "," & ItemDiscountTotal & "," & TaxAmt & "," & Taxable & "," & NonTaxable & "," & CGSTTotal & "," & SGSTTotal & "," & IGSTTotal & "," & NetAmount & "," & OtherExpense & ",'" & Replace(UserNarration, "'", "''") & "'," & DiscPer & "," & SalesDiscount & "," & CashDiscount & "," & RoundOFF & "," & vchtypeID & "," & sortNUmber & "," & blnHold & ",'" & Format(EffectiveDate, "dd-MMM-yyyy") & "','" & Replace(RefNo, "'", "''") & "'," & BillAmt & "," & cancelled & "," & userID & ",'" & Replace(GStType, "'", "''") & "','" & Replace(PartyCode, "'", "''") & "','" & Replace(MobileNo, "'", "''") & "','" & Replace(email, "'", "''") & "'," & DestCCID & ",'" & Replace(AgentCommMode, "'", "''") & "'," & AgentCommAmount & "," & AgentLID & "," & BlnStockInsert & ",'" & Replace(DeliveryNoteDetails, "'", "''") & "','" & Replace(OrderDetails, "'", "''") & "','" & Replace(ConvertedVchNo, "'", "''") & "'," & ConvertedVchTypeID & "," & ConvertedParentVchTypeID & "," & CustomerpointsSettled & ",'" & Replace(SystemName, "'", "''") & "','" & Format(LastUpdateDate, "dd-MMM-yyyy") & "','" & Format(LastUpdateTime, "hh:mm:ss") & "','" & Replace(DeliveryDetails, "'", "''") & "','" & Replace(DespatchDetails, "'", "''") & "','" & Replace(TermsOfDelivery, "'", "''") & "'," & FloodCessTot & "," & CounterID & "," & ExtraCharges & ",'" & Replace(GiftVoucherNo, "'", "''") & "'," & GiftVoucherAmount & "," & CessAmountTot & "," & QtyCompCessAmount & ")")
            ' Errors are reported through the Exception text rather than thrown, so any non-empty
            ' text counts as a failure.
            If sqlCon.Exception <> "" Then
                MsgBox("Couldn't save sales : " + VchNo)
                AddLog("Couldn't save sales : " + VchNo, True, Nothing)
                sqlCon.RollbackTrans = True
                Return False
            End If

            ' Every detail row reuses MaxID as InvID, which links it to the master row inserted
            ' above.
            For Each clsItem In SalesItems
                ' Both the ItemDiscount and Discount columns receive clsItem.ItemDiscount. Values
                ' wrapped in Val are turned into numbers first, so a non-numeric value is written
                ' as 0.
                sqlCon.Execute("Insert into " & strDetailTableName & "(InvID,SlNo,BatchCode,Expiry,UnitId,SerialNos,Qty,Free,Rate,MRP,IrateDiscPer,IRateDiscount,ItemDiscountPer,ItemDiscount,Discount,ITaxableAmount,TaxPer,TaxAmount,IGSTTaxAmt,SGSTTaxAmt,CGSTTaxAmt,INetAmount,ItemId,RateInclusive,Prate,CRate,BatchUnique,blnQtyIN,Unit,ItemStockID,IcessPercent,IcessAmt,IQtyCompCessPer,IQtyCompCessAmt,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,StockMRP,BaseCRate,BaseCrateTaxInclusive,InonTaxableAmount,IAgentCommPercent,StrOfferDetails,BlnOfferItem,blndelete,BalQty,GrossAmount,IFloodCessPer,iFloodCessAmt,srate1,srate2,srate3,srate4,srate5,CRateTaxInclusive) Values (" & MaxID & "," & _
             clsItem.SlNo & ",'" & Replace(clsItem.BatchCode, "'", "''") & "','" & Format(clsItem.Expiry, "dd-MMM-yyyy") & "'," & _
             clsItem.UnitId & ",'" & Replace(clsItem.SerialNos, "'", "''") & "'," & _
             clsItem.Qty & "," & _
             clsItem.Free & "," & _
             clsItem.Rate & "," & _
             clsItem.MRP & "," & _
             clsItem.IrateDiscPer & "," & _
             clsItem.IRateDiscount & "," & _
             clsItem.ItemDiscountPer & "," & _
             clsItem.ItemDiscount & "," & _
             clsItem.ItemDiscount & "," & _
             clsItem.ITaxableAmount & "," & _
             clsItem.TaxPer & "," & _
             clsItem.TaxAmount & "," & _
             clsItem.IGSTTaxAmt & "," & _
             clsItem.SGSTTaxAmt & "," & _
             clsItem.CGSTTaxAmt & "," & _
             clsItem.INetAmount & "," & _
             clsItem.itemid & "," & _
             clsItem.RateInclusive & "," & _
             clsItem.Prate & "," & _
             clsItem.CRate & ",'" & _
             Replace(clsItem.BatchUnique, "'", "''") & "'," & _
             clsItem.blnQtyIN & ",'" & _
             Replace(clsItem.Unit, "'", "''") & "'," & _
             clsItem.ItemStockID & "," & _
             clsItem.IcessPercent & "," & _
             clsItem.IcessAmt & "," & _
             clsItem.IQtyCompCessPer & "," & _
             clsItem.IQtyCompCessAmt & "," & _
             clsItem.CGSTTaxPer & "," & _
             clsItem.SGSTTaxPer & "," & _
             Val(clsItem.IGSTTaxPer) & "," & _
             Val(clsItem.StockMRP) & "," & _
             Val(clsItem.BaseCRate) & "," & _
             Val(clsItem.BaseCrateTaxInclusive) & "," & _
             Val(clsItem.InonTaxableAmount) & "," & _
             Val(clsItem.IAgentCommPercent) & ",'" & _
             Replace(clsItem.StrOfferDetails, "'", "''") & "'," & _
             clsItem.BlnOfferItem & "," & _
             clsItem.blndelete & "," & _
             Val(clsItem.BalQty) & "," & _
             Val(clsItem.GrossAmount) & "," & _
             Val(clsItem.IFloodCessPer) & "," & _
             Val(clsItem.iFloodCessAmt) & "," & _
             Val(clsItem.srate1) & "," & _
             Val(clsItem.srate2) & "," & _
             Val(clsItem.srate3) & "," & _
             Val(clsItem.srate4) & "," & _
             Val(clsItem.srate5) & "," & _
             Val(clsItem.CRateTaxInclusive) & ")")


                ' Any failed detail insert rolls back the whole voucher, including the master row
                ' and any earlier items.
                If sqlCon.Exception <> "" Then
                    MsgBox("Couldn't fetch itemid or itemstockid for source sales : " & VchNo & " item : " & clsItem.ItemCode & " Batch : " & clsItem.BatchUnique)
                    AddLog("Couldn't fetch itemid or itemstockid for source sales : " & VchNo & " item : " & clsItem.ItemCode & " Batch : " & clsItem.BatchUnique, True, Nothing)
                    sqlCon.RollbackTrans = True
                    Return False
                End If

                ' The stock procedure runs inside the same transaction, after the detail row it
                ' relates to has been inserted. It receives the item id, the line's SlNo, the
                ' voucher id and ParentVchtypeID.
                sqlCon.Execute("exec Sp_InsertItemStock " & Val(clsItem.itemid) & "," & Val(clsItem.SlNo) & ", " & Val(MaxID) & "," & ParentVchtypeID)
            Next

            ' The master, detail and stock changes become permanent here. The calls that follow
            ' run after the commit, so the rollback above no longer covers them.
            sqlCon.CommitTrans = True

            ' The first InsertDeleteExtraCosts call, with True as its last argument, runs only
            ' when ExtraCharges is positive. The call with False runs after the account posting on
            ' every save.
            If Val(ExtraCharges) > 0 Then
                InsertDeleteExtraCosts(False, Val(MaxID), True)
            End If
            ' Postings reuse sqlCon and the same MaxID as the saved voucher.
            AccountsPosting(sqlCon, MaxID)
            InsertDeleteExtraCosts(False, MaxID, False)
            ' All three connections are closed and disposed only on this successful path.
            sqlConInv.Close() : sqlConInv.Dispose()
            sqlCon.Close() : sqlCon.Dispose()
            sqlCmd.Close() : sqlCmd.Dispose()

            Return True
        Catch ex As Exception
            ' On an exception, a rollback is requested only while sqlCon reports an open
            ' transaction. The method then returns False without showing a message or writing a
            ' log.
            If sqlCon.BeginTrans Then
                sqlCon.RollbackTrans = True
            End If
            Return False
        End Try
    End Function

#End Region

End Class
