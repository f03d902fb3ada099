' Holds one sales invoice's header values as public fields, along with its item lines and filters,
' and supplies helpers that work against the destination database. GetMaxIDDest asks a stored
' procedure for an ID value. getLedgerID looks up ledger rows by alias and, when a row has no LID
' match in the destination ledger table, inserts a copy of it under the ID that GetMaxIDDest
' returns. Both helpers report problems through a message box or the log and return 0 instead of
' throwing. getLedgerID also raises StopAllImport when the user gives up reconnecting.
Imports System.Data.SqlClient
Partial Public Class clsSalesDetails
    Private dgvExtraCharges As New DataGridView
  
    Dim strMasterTableName As String = "tblSales"
    Dim strDetailTableName As String = "tblSalesItem"
    ''' <summary>
    ''' GetMaxIDDest and two of getLedgerID's three connections are opened from this string, so it
    ''' must be set before either method is called.
    ''' </summary>
    Public DestinationConnectionString As String = ""
    Public txtLog As DCSCustomControls.TextBoxDCS
    ''' <summary>
    ''' getLedgerID sets this to True when the user declines another connection attempt, and nothing
    ''' in this class sets it back to False.
    ''' </summary>
    Public StopAllImport As Boolean = False
    ''' <summary>
    ''' Item lines that belong to this invoice header.
    ''' </summary>
    Public SalesItems As New List(Of clsSalesItem)
    Public Filter As New clsFilters
    Public blnKFCEExclusiveOfTax As Boolean
    Public INTERSTATE As String
    Public BlnBillDiscAmtEntry As String
    Public IntRoundOffMode As Integer
    Public DBLRoundOffBlock As Double
    'ExtraCharges-start
    'ExtraCharges-end
    Public LedgerID As Long
    Public Prefix As String
    Public AutoNum As Long
    Public Party As String
    Public PartyAddress As String
    Public PARTYGSTIN As String
    Public StateID As Long
    Public BillType As String
    Public PriceListID As Long
    Public AGENTID As Long
    Public VchNo As String
    Public InvDate As Date
    Public BillTime As Date
    Public MOP As String
    Public AgentCode As String
    Public taxmodeID As Long
    Public taxmode As String
    Public CalculationID As Long
    Public SalesManID As Long
    Public GrossAmt As Double
    Public ItemDiscountTotal As Double
    Public TaxAmt As Double
    Public NonTaxable As Double
    Public CGSTTotal As Double
    Public SGSTTotal As Double
    Public IGSTTotal As Double
    Public NetAmount As Double
    Public OtherExpense As Double
    Public UserNarration As String
    Public DiscPer As Double
    Public SalesDiscount As Double
    Public CashDiscount As Double
    Public RoundOFF As Double
    Public ParentVchtypeID As Long
    Public sortNUmber As Long
    Public blnHold As Integer
    Public EffectiveDate As Date
    Public BillAmt As Double
    Public cancelled As Integer
    Public userID As Long
    Public GStType As String
    Public PartyCode As String
    Public MobileNo As String
    Public email As String
    Public DestCCID As Integer
    Public AgentCommMode As String
    Public AgentCommAmount As Double
    Public AgentLID As Long
    Public BlnStockInsert As Integer
    Public DeliveryNoteDetails As String
    Public OrderDetails As String
    Public ConvertedVchNo As String
    Public ConvertedVchTypeID As Integer
    Public ConvertedParentVchTypeID As Integer
    Public CustomerpointsSettled As Integer
    Public SystemName As String
    Public LastUpdateDate As Date
    Public LastUpdateTime As Date
    Public DeliveryDetails As String
    Public DespatchDetails As String
    Public TermsOfDelivery As String

    Public FloodCessTot As Double
    Public CounterID As Integer
    Public ExtraCharges As Double
    Public GiftVoucherNo As String
    Public GiftVoucherAmount As Double


    Public CessAmountTot As Double
    Public QtyCompCessAmount As Double

    ''' <summary>
    ''' Runs the GetMaxID stored procedure and passes the table, field and optional condition
    ''' straight through as parameters. If the procedure returns several rows, the first column of
    ''' the last row wins, and with no rows the result stays 0. Any exception shows a critical
    ''' message box and returns 0, so a caller cannot tell an error from an empty result.
    ''' </summary>
    Public Function GetMaxIDDest(ByVal tableName As String, ByVal Field As String, Optional ByVal Condition As String = "") As Long
        Try
            Dim strDestConnectionstring As String = DestinationConnectionString
            Dim iReturn As Long = 0
            Using sqlDestConn As New SqlConnection(strDestConnectionstring)
                sqlDestConn.Open()
                Dim sqlComm As New SqlCommand("GetMaxID", sqlDestConn)
                sqlComm.CommandType = CommandType.StoredProcedure
                sqlComm.Parameters.AddWithValue("@TableName", tableName)
                sqlComm.Parameters.AddWithValue("@Field", Field)
                sqlComm.Parameters.AddWithValue("@condition", Condition)
                Dim sqlRead As SqlDataReader = sqlComm.ExecuteReader
                Do While sqlRead.Read
                    iReturn = sqlRead.Item(0)
                Loop
                sqlRead.Close()
                sqlDestConn.Close()
                sqlDestConn.Dispose()
                Return iReturn
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Resolves a ledger alias to an LID and creates the ledger in the destination table when no
    ''' LID is found for that alias. An empty alias drops the Where clause, so every ledger row is
    ''' processed and the LID from the last row is returned.
    ''' </summary>
    Private Function getLedgerID(ByVal LAliasName As String) As String
        Dim iCount As Integer = 0
' Retry point where all three connections are rebuilt on each pass. iCount is never reset, so from
' the third failed attempt on, every further failure asks the user again. Answering No sets
' StopAllImport and returns 0.
TryConnect:
        Application.DoEvents()
        Dim sqlDestCon As New sqlControl(DestinationConnectionString, True)
        Dim sqlDestConLID As New sqlControl(DestinationConnectionString, True)
        ' Built without the destination connection string, unlike the other two, and it supplies
        ' the ledger rows that are checked and copied.
        Dim sqlDestConLName As New sqlControl()
        If sqlDestCon.connection.State <> ConnectionState.Open Or sqlDestConLID.connection.State <> ConnectionState.Open Or sqlDestConLName.connection.State <> ConnectionState.Open Then
            Application.DoEvents()
            iCount = iCount + 1
            If iCount >= 3 Then
                If MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    GoTo TryConnect
                End If
                StopAllImport = True
                Return 0
            End If
            GoTo TryConnect
        End If
        Dim ReturnID As Long = 0
        Dim strWhere As String = ""
        Try
            ' Single quotes are doubled so the alias fits inside the SQL literal; for example, A'B
            ' becomes A''B.
            If LAliasName <> "" Then strWhere = " Where LALiasName='" & LAliasName.Replace("'", "''") & "' "
            sqlDestConLName.Open("Select * From tblLedger " & strWhere)
            Do While Not sqlDestConLName.eof
                ' Checks whether a ledger with this row's alias already has an LID. Appending ""
                ' turns a null alias into empty text before the quotes are doubled.
                sqlDestConLID.Open("Select LID From tblLedger Where LALiasName='" & Replace(sqlDestConLName.Item("LAliasName") & "", "'", "''") & "'")
                If Not sqlDestConLID.eof Then
                    ReturnID = sqlDestConLID.Item("LID")
                Else
                    ' When there is no match, the value from GetMaxIDDest becomes the LID of the
                    ' inserted row. If that call fails it returns 0, and 0 is then used as the
                    ' LID.
                    ReturnID = GetMaxIDDest("tblLedger", "LID")
                    ' Copies the source row column by column. Numeric fields pass through Val, so
                    ' blank or non-numeric text becomes 0. DOB is reformatted as dd-MMM-yyyy, and
                    ' the entry date comes from DCSApp.AppDate. The audit columns record userID,
                    ' the computer name, and the current date and time.
                    Dim _StrQuerys As String = " Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter,TaxParameterType,HSNID,BankAccountNo,BankIFSCCode,BankNote,WhatsAppNo,Entrydate,CustomerCardID,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (" & ReturnID & ",'" & Replace(sqlDestConLName.Item("LName"), "'", "''") & "','" & Replace(sqlDestConLName.Item("LAliasName"), "'", "''") & "'," & Val(sqlDestConLName.Item("CreditDays")) & "," & Val(sqlDestConLName.Item("TargetAmt")) & ",'" & Replace(sqlDestConLName.Item("Email"), "'", "''") & "','" & Replace(sqlDestConLName.Item("Phone"), "'", "''") & "','" & Replace(sqlDestConLName.Item("MobileNo"), "'", "''") & "'," & Val(sqlDestConLName.Item("OpBalance")) & "," & Val(sqlDestConLName.Item("DiscPer")) & " ,'" & Replace(sqlDestConLName.Item("Fax"), "'", "''") & "','" & Replace(sqlDestConLName.Item("Address"), "'", "''") & "'," & sqlDestConLName.Item("BlnBank") & ",'" & Replace(sqlDestConLName.Item("Type") & "", "'", "''") & "'," & sqlDestConLName.Item("ActiveStatus") & ",'" & Format(CDate(sqlDestConLName.Item("DOB")), "dd-MMM-yyyy") & "'," & sqlDestConLName.Item("BlnWallet") & "," & sqlDestConLName.Item("blnCoupon") & "," & Val(sqlDestConLName.Item("TransComn")) & "," & sqlDestConLName.Item("BlnSmsWelcome") & ",'" & Replace(sqlDestConLName.Item("DLNO") & "", "'", "''") & "','" & Replace(sqlDestConLName.Item("TDSPer") & "", "'", "''") & "'," & Val(sqlDestConLName.Item("AreaID")) & "," & Val(sqlDestConLName.Item("PLID")) & ",'" & Replace(sqlDestConLName.Item("GroupName") & "", "'", "''") & "','" & Replace(sqlDestConLName.Item("AccountGroupID") & "", "'", "''") & "'," & sqlDestConLName.Item("blnBillWise") & ",N'" & Replace(sqlDestConLName.Item("LedgerNameUnicode"), "'", "''") & "',N'" & Replace(sqlDestConLName.Item("LedgerAliasNameUnicode"), "'", "''") & "','" & Replace(sqlDestConLName.Item("ContactPerson"), "'", "''") & "'," & sqlDestConLName.Item("StateID") & ",'" & Replace(sqlDestConLName.Item("HSNCODE"), "'", "''") & "'," & Val(sqlDestConLName.Item("CGSTTaxPer")) & "," & Val(sqlDestConLName.Item("SGSTTaxPer")) & "," & Val(sqlDestConLName.Item("IGSTTaxPer")) & ",'" & Replace(sqlDestConLName.Item("TaxParameter") & "", "'", "''") & "','" & Replace(sqlDestConLName.Item("TaxParameterType") & "", "'", "''") & "'," & sqlDestConLName.Item("HSNID") & " , " & Val(sqlDestConLName.Item("BankAccountNo")) & " , '" & Replace(sqlDestConLName.Item("BankIFSCCode"), "'", "''") & "', '" & Replace(sqlDestConLName.Item("BankNote"), "'", "''") & "'," & Val(sqlDestConLName.Item("WhatsAppNo")) & ",'" & Format(DCSApp.AppDate, "dd-MMM-yyyy") & "'," & sqlDestConLName.Item("CustomerCardID") & "," & userID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')"

                    sqlDestCon.Execute(_StrQuerys)
                    ' A reported SQL error and a result of zero affected rows both log the failure
                    ' through AddLog and reset the ID to 0. The loop still moves on to the next
                    ' row, which can overwrite that 0.
                    If sqlDestCon.Exception <> "" Then
                        AddLog("UnitName creation failed. " & vbNewLine & sqlDestCon.Exception, True, txtLog)
                        ReturnID = 0
                    End If
                    If sqlDestCon.RecordCount <= 0 Then
                        AddLog("No UnitName was created. Reason Unknown", True, txtLog)
                        ReturnID = 0
                    End If
                End If
                sqlDestConLName.MoveNext()
            Loop
            sqlDestConLName.Dispose()
            sqlDestConLID.Dispose()
            sqlDestCon.Dispose()
            ' When no ledger row matches the filter, the loop never runs and 0 is returned.
            Return ReturnID
        Catch ex As Exception
            ' Any error while reading or inserting returns 0, the same value as an unresolved
            ' alias.
            Return 0
        End Try
    End Function


End Class
