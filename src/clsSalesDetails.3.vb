' These functions copy master records (units, manufacturers, agents, categories, HSN codes and tax
' classes) from the database reached by a parameterless sqlControl into the destination database,
' and return the matching destination ID. Each one opens its own three connections, retries, and
' asks the user before giving up. If the user declines, it sets the shared StopAllImport flag and
' returns 0. A destination row is matched by name or code, never by ID; a missing row is inserted
' under an ID from GetMaxIDDest. getHSNID calls getTaxClassID for each linked tax class, and
' getAgentID calls getLedgerID. Failures are written to txtLog through AddLog.
Partial Public Class clsSalesDetails


#Region "Dependent functions in Import Purchase - Possibility of merging these functions"

    ''' <summary>
    '''This checks the Destination Unit in Master Table. If the Unit exists on the Master Table,
    '''then it returns the corresponding Unit ID. Otherwise it creates a new Unit and return          
    '''the new Unit ID.
    ''' </summary>
    Private Function getUnitID(ByVal UnitName As String) As Long
        ' Counts failed connection attempts. It is never reset, so after the third failure every
        ' further failed attempt prompts the user again.
        Dim DestinationConnectionRetryCount As Integer = 0

        Dim cnInventoryAdmin As sqlControl
        Dim rsTemp As sqlControl
        Dim rsTempMaster As sqlControl

        Do

            ' DoEvents pumps the Windows message queue so the form keeps repainting while
            ' connections are being opened.
            System.Windows.Forms.Application.DoEvents()

            ' cnInventoryAdmin runs the inserts and rsTemp runs the lookups, both against the
            ' destination. rsTempMaster uses the parameterless constructor and supplies the master
            ' rows that are read and copied.
            cnInventoryAdmin = New sqlControl(DestinationConnectionString, True)
            rsTemp = New sqlControl(DestinationConnectionString, True)
            rsTempMaster = New sqlControl

            ' Every connection must be open before the copy starts. The non-short-circuit And
            ' reads all three State values even when the first is already closed.
            If cnInventoryAdmin.connection.State = ConnectionState.Open And rsTemp.connection.State = ConnectionState.Open And rsTempMaster.connection.State = ConnectionState.Open Then Exit Do

            System.Windows.Forms.Application.DoEvents()
            DestinationConnectionRetryCount += 1
            ' Attempts 1 and 2 retry silently. From attempt 3 onward the user chooses between
            ' another try (Yes) and abandoning the import (No).
            If DestinationConnectionRetryCount >= 3 Then

                If MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Continue Do
                Else

                    ' A return of 0 here looks the same as a failed or empty lookup. Only
                    ' StopAllImport shows that the user cancelled.
                    StopAllImport = True

                    Return 0

                End If

            End If

        Loop

        ' Holds the result of the most recent master row. It stays 0 when the master query returns
        ' no rows.
        Dim UnitId As Long = 0

        Dim condition As String = ""
        ' Doubling single quotes keeps the SQL literal closed; a name like Box 6' becomes 'Box
        ' 6'''. With an empty UnitName there is no WHERE clause, so every master unit is copied
        ' and the ID of the last one processed is returned.
        If UnitName <> "" Then condition = " Where UnitName='" & UnitName.Replace("'", "''") & "' "

        Try
            rsTempMaster.Open("Select * from tblUnit " & condition)
            While Not rsTempMaster.eof


                ' The existence check uses the unit name in the destination, so a unit already
                ' present keeps its destination ID even if the master row has a different UnitID.
                rsTemp.Open("Select UnitID from tblUnit where UnitName='" & rsTempMaster("UnitName").Replace("'", "''") & "'")

                If Not rsTemp.eof Then

                    UnitId = Val(rsTemp("UnitID"))
                Else

                    ' The new ID is taken before the insert and written explicitly into UnitID.
                    UnitId = GetMaxIDDest("tblUnit", "UnitID", "")
                    ' Numeric columns pass through Val, so blank or non-numeric text becomes 0 and
                    ' leading digits are kept: Val("2.5x") gives 2.5, Val("") gives 0.
                    cnInventoryAdmin.Execute("INSERT INTO [dbo].[tblUnit]
                                                   ([UnitID]
                                                   ,[UnitName]
                                                   ,[DefaultUnitName]
                                                   ,[DefaultUnitConv]
                                                   ,[AlterUnitName]
                                                   ,[AlterUnitConv]
                                                   ,[Alter2UnitName]
                                                   ,[Alter2UnitConv]
                                                   ,[NoOfUnit]           )
                                             VALUES
                                                   (" & UnitId & "
                                                   ,'" & rsTempMaster("UnitName").Replace("'", "''") & "'
                                                   ,'" & rsTempMaster("DefaultUnitName").Replace("'", "''") & "'
                                                   ," & Val(rsTempMaster("DefaultUnitConv")) & "
                                                   ,'" & rsTempMaster("AlterUnitName").Replace("'", "''") & "'
                                                   ," & Val(rsTempMaster("AlterUnitConv")) & "
                                                   ,'" & rsTempMaster("Alter2UnitName").Replace("'", "''") & "'
                                                   ," & Val(rsTempMaster("Alter2UnitConv")) & "
                                                   ," & Val(rsTempMaster("NoOfUnit")) & ")")


                    ' sqlControl reports a failed Execute through its Exception text rather than
                    ' by throwing. In that case the ID taken above is discarded and 0 is returned.
                    If cnInventoryAdmin.Exception <> "" Then

                        AddLog("UnitName creation failed. " & vbCrLf & cnInventoryAdmin.Exception, True, txtLog)
                        UnitId = 0
                    End If

                    ' This check runs on its own, even when no Exception text is set. Zero
                    ' affected rows also counts as failure and resets the ID to 0.
                    If cnInventoryAdmin.RecordCount <= 0 Then

                        AddLog("No UnitName was created. Reason Unknown", True, txtLog)

                        UnitId = 0

                    End If

                End If
                ' Moves to the next master row. This matters only when no name filter was given or
                ' when several master rows share the name.
                rsTempMaster.MoveNext()

            End While
            ' The connections are closed and disposed only on this normal path. The Catch branch
            ' returns without reaching these lines.
            cnInventoryAdmin.Close()
            rsTemp.Close()
            rsTempMaster.Close()
            cnInventoryAdmin.Dispose()
            rsTemp.Dispose()
            rsTempMaster.Dispose()


            Return UnitId

        Catch ex As Exception
            ' Any exception raised inside the Try, for example a missing column in rsTempMaster,
            ' ends the whole loop and returns 0 after logging.
            AddLog("No UnitName was created. " & vbCrLf & ex.Message, True, txtLog)

            Return 0
        End Try

    End Function

    ''' <summary>
    '''This checks the Destination Manufacturer in Master Table. If the Manufacturer exists on the Master Table,
    '''then it returns the corresponding Manufacturer ID. Otherwise it creates a new Manufacturer and return          
    '''the new Manufacturer ID.
    ''' </summary>
    Private Function getMNFID(ByVal Manufacturer As String) As Long
        ' Same retry-and-prompt sequence as in getUnitID: three silent tries, then a Yes/No
        ' prompt, and StopAllImport with a return of 0 on No.
        Dim DestinationConnectionRetryCount As Integer = 0

        Dim cnInventoryAdmin As sqlControl
        Dim rsTemp As sqlControl
        Dim rsTempMaster As sqlControl

        Do

            System.Windows.Forms.Application.DoEvents()

            cnInventoryAdmin = New sqlControl(DestinationConnectionString, True)
            rsTemp = New sqlControl(DestinationConnectionString, True)
            rsTempMaster = New sqlControl

            If cnInventoryAdmin.connection.State = ConnectionState.Open And rsTemp.connection.State = ConnectionState.Open And rsTempMaster.connection.State = ConnectionState.Open Then Exit Do

            System.Windows.Forms.Application.DoEvents()
            DestinationConnectionRetryCount += 1
            If DestinationConnectionRetryCount >= 3 Then

                If MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Continue Do
                Else

                    StopAllImport = True

                    Return 0

                End If

            End If

        Loop

        ' Keeps the ID of the last master row handled, or 0 if none matched the filter.
        Dim MNFID As Long = 0

        Dim condition As String = ""
        ' An empty Manufacturer removes the filter, so every master manufacturer is synchronised
        ' and the last one's ID is returned.
        If Manufacturer <> "" Then condition = " Where MnfName='" & Manufacturer.Replace("'", "''") & "' "

        Try
            rsTempMaster.Open("Select * from tblManufacturer " & condition)
            While Not rsTempMaster.eof
                ' Manufacturers are matched by MnfName in the destination, so their IDs can differ
                ' between the two databases.
                rsTemp.Open("Select MnfID from tblManufacturer where MnfName='" & rsTempMaster("MnfName").Replace("'", "''") & "'")

                If Not rsTemp.eof Then

                    MNFID = Val(rsTemp("MnfID"))
                Else

                    MNFID = GetMaxIDDest("tblManufacturer", "MnfID", "")
                    ' Only the inserted name is trimmed; the lookup above compares the untrimmed
                    ' master value. DiscPer goes through Val, so a blank discount is stored as 0.
                    cnInventoryAdmin.Execute("INSERT INTO [dbo].[tblManufacturer]
                                   ([MnfID]
                                   ,[MnfName]
                                   ,[DiscPer]) 
                             VALUES
                                   (" & Val(MNFID) & "
                                   ,'" & Trim(rsTempMaster("MnfName").Replace("'", "''")) & "'
                                   ," & Val(rsTempMaster("DiscPer")) & ")")

                    ' A failed Execute and a zero row count are checked separately, and either one
                    ' forces the result to 0.
                    If cnInventoryAdmin.Exception <> "" Then

                        AddLog("Manufacturer creation failed. " & vbCrLf & cnInventoryAdmin.Exception, True, txtLog)
                        MNFID = 0
                    End If

                    If cnInventoryAdmin.RecordCount <= 0 Then

                        AddLog("No Manufacturer was created. Reason Unknown", True, txtLog)

                        MNFID = 0

                    End If
                End If

                rsTempMaster.MoveNext()
            End While
            cnInventoryAdmin.Close()
            rsTemp.Close()
            rsTempMaster.Close()
            cnInventoryAdmin.Dispose()
            rsTemp.Dispose()
            rsTempMaster.Dispose()
            ' Returns the destination ID of the last master row processed in the loop.
            Return MNFID
        Catch ex As Exception
            AddLog("No Manufacturer was created. " & vbCrLf & ex.Message, True, txtLog)

            Return 0
        End Try
    End Function

    ''' <summary>
    '''This checks the destination Agent in Master Table. If the Agent exists in the Master Table,
    '''then it returns the correspondingAgentID. Otherwise, it creates a new Agent and returns
    ''' </summary>
    Private Function getAgentID(ByVal AGENTCODE As String) As Long
        ' Same connection retry loop as the other lookups; declining the prompt sets StopAllImport
        ' and returns 0.
        Dim DestinationConnectionRetryCount As Integer = 0

        Dim cnInventoryAdmin As sqlControl
        Dim rsTemp As sqlControl
        Dim rsTempMaster As sqlControl

        Do

            System.Windows.Forms.Application.DoEvents()

            cnInventoryAdmin = New sqlControl(DestinationConnectionString, True)
            rsTemp = New sqlControl(DestinationConnectionString, True)
            rsTempMaster = New sqlControl

            If cnInventoryAdmin.connection.State = ConnectionState.Open And rsTemp.connection.State = ConnectionState.Open And rsTempMaster.connection.State = ConnectionState.Open Then Exit Do

            System.Windows.Forms.Application.DoEvents()
            DestinationConnectionRetryCount += 1
            If DestinationConnectionRetryCount >= 3 Then

                If MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Continue Do
                Else

                    StopAllImport = True

                    Return 0

                End If

            End If

        Loop

        Dim NewAgentID As Long = 0

        Dim condition As String = ""
        ' Agents are keyed on AGENTCODE rather than name. An empty code removes the filter and
        ' copies every master agent.
        If AGENTCODE <> "" Then condition = " Where AGENTCODE='" & AGENTCODE.Replace("'", "''") & "' "
        ' LeadID is set only when a row carries a ledger alias. It is not reset between rows and
        ' defaults to 0 for the insert.
        Dim LeadID As Long = 0

        Try
            ' The left join brings in the alias of the agent's ledger. isnull turns a missing
            ' ledger into '' so the alias test below can compare against an empty string.
            rsTempMaster.Open("Select tblAgent.*,isnull(laliasname,'') as laliasname from tblAgent left outer join tblledger on tblledger.lid=tblagent.lid " & condition)

            While Not rsTempMaster.eof
                ' The master agent's code, with quotes doubled, is looked up in the destination
                ' tblAgent.
                rsTemp.Open("Select AgentID from tblAgent where AGENTCODE='" & rsTempMaster("AGENTCODE").Replace("'", "''") & "'")

                If Not rsTemp.eof Then

                    NewAgentID = Val(rsTemp("AgentID"))
                Else
                    If rsTempMaster("LAliasName") <> "" Then
                        ' The ledger link is carried across by alias rather than by LID, because
                        ' the destination ledger ID is resolved by getLedgerID.
                        LeadID = getLedgerID(rsTempMaster("LAliasName"))
                    End If
                    ' The new agent ID is obtained only after the ledger is resolved, and only for
                    ' agents missing in the destination.
                    NewAgentID = GetMaxIDDest("tblAgent", "AGENTID", "")
                    ' Besides the copied fields, the row is stamped with the current userID, the
                    ' computer name and the current date and time. The fixed formats dd/MMM/yyyy
                    ' and HH:mm:ss are used, so the stored text does not depend on the user's
                    ' regional settings.
                    cnInventoryAdmin.Execute("Insert Into tblAgent (
                            AGENTID,AGENTCODE,AGENTName,ADDRESS,LOCATION,EMAIL,PHONE,Commission,
                            AgentDiscount,blnItemwiseCommission,LID,UserID,SystemName,LastUpdateDate,
                            LastUpdateTime)    values 
                             (" & NewAgentID & ",'" & Trim(rsTempMaster("AGENTCODE").Replace("'", "''")) & "','" & Trim(rsTempMaster("AGENTName").Replace("'", "''")) & "','" & Trim(rsTempMaster("ADDRESS").Replace("'", "''")) & "','" & Trim(rsTempMaster("LOCATION").Replace("'", "''")) & "','" & Trim(rsTempMaster("EMAIL").Replace("'", "''")) & "','" & Trim(rsTempMaster("PHONE").Replace("'", "''")) & "'," & Val(rsTempMaster("Commission")) & "," & Val(rsTempMaster("AgentDiscount")) & "," & Val(rsTempMaster("blnItemwiseCommission")) & "," & Val(LeadID) & "," & userID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')")


                    ' Either an Exception from Execute or a zero row count turns the result into 0
                    ' and writes a log line.
                    If cnInventoryAdmin.Exception <> "" Then

                        AddLog("Agent creation failed. " & vbCrLf & cnInventoryAdmin.Exception, True, txtLog)
                        NewAgentID = 0
                    End If

                    If cnInventoryAdmin.RecordCount <= 0 Then

                        AddLog("No Agent was created. Reason Unknown", True, txtLog)

                        NewAgentID = 0

                    End If
                End If

                rsTempMaster.MoveNext()
            End While
            cnInventoryAdmin.Close()
            rsTemp.Close()
            rsTempMaster.Close()
            cnInventoryAdmin.Dispose()
            rsTemp.Dispose()
            rsTempMaster.Dispose()

            ' With several master rows, only the last row's agent ID is returned.
            Return NewAgentID


        Catch ex As Exception
            AddLog("No Agent was created. " & vbCrLf & ex.Message, True, txtLog)

            Return 0
        End Try

    End Function
    ''' <summary>
    '''This checks the destination Category in Master Table. If the Category exists in the Master Table,
    '''then it returns the correspondingCategoryID. Otherwise, it creates a new Category and returns
    ''' </summary>
    Private Function getcategoryID(ByVal Category As String) As Long
        ' Same three-connection retry loop; a No answer after three failures cancels the import.
        Dim DestinationConnectionRetryCount As Integer = 0

        Dim cnInventoryAdmin As sqlControl
        Dim rsTemp As sqlControl
        Dim rsTempMaster As sqlControl

        Do

            System.Windows.Forms.Application.DoEvents()

            cnInventoryAdmin = New sqlControl(DestinationConnectionString, True)
            rsTemp = New sqlControl(DestinationConnectionString, True)
            rsTempMaster = New sqlControl

            If cnInventoryAdmin.connection.State = ConnectionState.Open And rsTemp.connection.State = ConnectionState.Open And rsTempMaster.connection.State = ConnectionState.Open Then Exit Do

            System.Windows.Forms.Application.DoEvents()
            DestinationConnectionRetryCount += 1
            If DestinationConnectionRetryCount >= 3 Then

                If MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Continue Do
                Else

                    StopAllImport = True

                    Return 0

                End If

            End If

        Loop

        ' The result of the latest master row; stays 0 if the master query matches nothing.
        Dim CategoryID As Long = 0

        Dim condition As String = ""
        ' Categories are matched by the Category text. An empty argument copies every master
        ' category.
        If Category <> "" Then condition = " Where Category='" & Category.Replace("'", "''") & "' "

        Try
            rsTempMaster.Open("Select * from tblcategories " & condition)
            While Not rsTempMaster.eof
                ' The existence check compares names only, so two categories with the same name
                ' resolve to one destination row.
                rsTemp.Open("Select CategoryID from tblcategories where Category='" & rsTempMaster("Category").Replace("'", "''") & "'")

                If Not rsTemp.eof Then

                    CategoryID = Val(rsTemp("categoryID"))
                Else

                    CategoryID = GetMaxIDDest("tblcategories", "CategoryID", "")
                    ' ParentID is written as its numeric master value and is not looked up in the
                    ' destination. HID is passed through Val and then written inside quotes, so a
                    ' blank HID is sent as '0'.
                    cnInventoryAdmin.Execute("INSERT INTO [dbo].[tblCategories]
                                   ([CategoryID]
                                   ,[Category]
                                   ,[Remarks]
                                   ,[ParentID]
                                   ,[HID]
                                   ,[CatDiscPer])
                             VALUES
                                   (" & Val(CategoryID) & "
                                   ,'" & Trim(rsTempMaster("Category").Replace("'", "''")) & "'
                                   ,'" & Trim(rsTempMaster("Remarks").Replace("'", "''")) & "'
                                   ," & Val(rsTempMaster("ParentID")) & "
                                   ,'" & Val(rsTempMaster("HID")) & "'
                                   ," & Val(rsTempMaster("CatDiscPer")) & ")")


                    ' Insert failure detected through Exception text resets the ID to 0.
                    If cnInventoryAdmin.Exception <> "" Then

                        AddLog("Category creation failed. " & vbCrLf & cnInventoryAdmin.Exception, True, txtLog)
                        CategoryID = 0
                    End If

                    ' A zero affected-row count also yields 0 even without an error message.
                    If cnInventoryAdmin.RecordCount <= 0 Then

                        AddLog("No Category was created. Reason Unknown", True, txtLog)

                        CategoryID = 0

                    End If
                End If

                rsTempMaster.MoveNext()
            End While
            cnInventoryAdmin.Close()
            rsTemp.Close()
            rsTempMaster.Close()
            cnInventoryAdmin.Dispose()
            rsTemp.Dispose()
            rsTempMaster.Dispose()

            ' The ID of the last category handled in the loop.
            Return CategoryID


        Catch ex As Exception
            AddLog("No Category was created. " & vbCrLf & ex.Message, True, txtLog)

            Return 0
        End Try

    End Function

    ''' <summary>
    '''This checks the destination HSN in Master Table. If the HSN exists in the Master Table,
    '''then it returns the HSNID. Otherwise, it creates a new HSN and returns
    ''' </summary>
    Private Function getHSNID(ByVal HSNCode As String, ByVal HSNDescription As String) As Long
        Dim tempSQL As String = ""

        ' Same retry counter as the other lookups; the prompt appears from the third failed
        ' attempt on.
        Dim DestinationConnectionRetryCount As Integer = 0

        Dim cnInventoryAdmin As sqlControl
        Dim rsTemp As sqlControl
        Dim rsTempMaster As sqlControl

        Do

            System.Windows.Forms.Application.DoEvents()

            cnInventoryAdmin = New sqlControl(DestinationConnectionString, True)
            rsTemp = New sqlControl(DestinationConnectionString, True)
            rsTempMaster = New sqlControl

            If cnInventoryAdmin.connection.State = ConnectionState.Open And rsTemp.connection.State = ConnectionState.Open And rsTempMaster.connection.State = ConnectionState.Open Then Exit Do

            System.Windows.Forms.Application.DoEvents()
            DestinationConnectionRetryCount += 1
            If DestinationConnectionRetryCount >= 3 Then

                If MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Continue Do
                Else

                    StopAllImport = True

                    Return 0

                End If

            End If

        Loop

        Dim HSNID As Long = 0

        ' Five destination tax class IDs are resolved for each master HSN row before that row is
        ' looked up.
        Dim TaxClassID As Long = 0
        Dim TaxClassID1 As Long = 0
        Dim TaxClassID2 As Long = 0
        Dim TaxClassID3 As Long = 0
        Dim TaxClassID4 As Long = 0

        Dim condition As String = ""
        ' Both code and description go into the filter whenever either is non-empty. Passing code
        ' 8471 with an empty description therefore matches only master rows whose description is
        ' ''.
        If HSNCode <> "" Or HSNDescription <> "" Then condition = " Where HSNCode='" & HSNCode.Replace("'", "''") & "' and HSNDecription='" & HSNDescription.Replace("'", "''") & "' "

        Try

            ' Each of the five tax class columns is joined to tbltaxclass to get its name. Tax
            ' classes are carried across by name, because getTaxClassID matches on TaxName.
            rsTempMaster.Open("select h.*,t.taxname,t1.taxname as taxname1,t2.taxname as taxname2,t3.taxname as taxname3,t4.taxname as taxname4 
                          from tblhsncode as h left outer join tbltaxclass as t on h.taxclassid=t.taxclassid 
	                        left outer join tbltaxclass as t1 on h.taxclassid1=t1.taxclassid 
	                        left outer join tbltaxclass as t2 on h.taxclassid2=t2.taxclassid 
	                        left outer join tbltaxclass as t3 on h.taxclassid3=t3.taxclassid 
	                        left outer join tbltaxclass as t4 on h.taxclassid4=t4.taxclassid   " & condition)

            While Not rsTempMaster.eof
                ' Each call opens its own connections and may insert a tax class. This happens
                ' even when the HSN already exists in the destination, so its tax classes are
                ' still synchronised.
                TaxClassID = getTaxClassID(rsTempMaster("taxname"))
                TaxClassID1 = getTaxClassID(rsTempMaster("taxname1"))
                TaxClassID2 = getTaxClassID(rsTempMaster("taxname2"))
                TaxClassID3 = getTaxClassID(rsTempMaster("taxname3"))
                TaxClassID4 = getTaxClassID(rsTempMaster("taxname4"))

                ' An HSN is treated as existing only when both the code and the description match
                ' a destination row.
                rsTemp.Open("Select HSNID from tblHSNCode where HSNCODE='" & rsTempMaster("HSNCODE").Replace("'", "''") & "'
                       and HSNDECRIPTION='" & rsTempMaster("HSNDECRIPTION").Replace("'", "''") & "'")

                If Not rsTemp.eof Then

                    HSNID = Val(rsTemp("hsnid"))
                Else

                    ' A new HSNID is drawn only for HSN rows missing in the destination.
                    HSNID = GetMaxIDDest("tblHSNCode", "HSNID", "")

                    ' The five tax class IDs written here are the destination IDs resolved above,
                    ' not the master IDs. Slab boundaries and counts go through Val, so blank
                    ' values become 0.
                    cnInventoryAdmin.Execute("INSERT INTO [dbo].[tblHSNCode]
                                ([HSNID]
                                          ,[HSNCODE]
                                          ,[HSNDECRIPTION]
                                          ,[TaxClassID]
                                          ,[StockOrService]
                                          ,[TaxClassID1]
                                          ,[TaxClassID2]
                                          ,[TaxClassID3]
                                          ,[TaxClassID4]
                                          ,[ValueStartSB1]
                                          ,[ValueStartSB2]
                                          ,[ValueStartSB3]
                                          ,[ValueStartSB4]
                                          ,[ValueEndSB1]
                                          ,[ValueEndSB2]
                                          ,[ValueEndSB3]
                                          ,[ValueEndSB4]
                                          ,[blnSlabSystem]
                                          ,[slabtaxString]
                                          ,[HSNCODEUnique]
                                          ,[NoofTaxClass]
                                )
                                    VALUES
                                          (" & HSNID & "
                                          ,'" & rsTempMaster("HSNCODE").Replace("'", "''") & "'
                                          ,'" & rsTempMaster("HSNDECRIPTION").Replace("'", "''") & "'
                                          ," & TaxClassID & "
                                          ,'" & rsTempMaster("StockOrService").Replace("'", "''") & "'
                                          ," & TaxClassID1 & "
                                          ," & TaxClassID2 & "
                                          ," & TaxClassID3 & "
                                          ," & TaxClassID4 & "
                                          ," & Val(rsTempMaster("ValueStartSB1")) & "
                                          ," & Val(rsTempMaster("ValueStartSB2")) & "
                                          ," & Val(rsTempMaster("ValueStartSB3")) & "
                                          ," & Val(rsTempMaster("ValueStartSB4")) & "
                                          ," & Val(rsTempMaster("ValueEndSB1")) & "
                                          ," & Val(rsTempMaster("ValueEndSB2")) & "
                                          ," & Val(rsTempMaster("ValueEndSB3")) & "
                                          ," & Val(rsTempMaster("ValueEndSB4")) & "
                                          ," & Val(rsTempMaster("blnSlabSystem")) & "
                                          ,'" & rsTempMaster("slabtaxString").Replace("'", "''") & "'
                                          ,'N" & rsTempMaster("HSNCODEUnique").Replace("'", "''") & "'
                                          ," & Val(rsTempMaster("NoofTaxClass")) & ")")

                    ' A failed insert is recognised by Exception text and leaves HSNID at 0.
                    If cnInventoryAdmin.Exception <> "" Then

                        AddLog("HSN creation failed. " & vbCrLf & cnInventoryAdmin.Exception, True, txtLog)
                        HSNID = 0
                    End If

                    ' An insert that affected no rows also returns 0.
                    If cnInventoryAdmin.RecordCount <= 0 Then

                        AddLog("No HSN was created. Reason Unknown", True, txtLog)

                        HSNID = 0

                    End If
                End If


                rsTempMaster.MoveNext()
            End While

            cnInventoryAdmin.Close()
            rsTemp.Close()
            rsTempMaster.Close()
            cnInventoryAdmin.Dispose()
            rsTemp.Dispose()
            rsTempMaster.Dispose()

            ' The HSNID of the last master row processed.
            Return HSNID


        Catch ex As Exception
            AddLog("No HSN was created. " & vbCrLf & ex.Message, True, txtLog)

            Return 0
        End Try


    End Function

    ''' <summary>
    ''' Finds or creates a destination tax class by TaxName by copying the master tax class row, and
    ''' returns its destination ID. getHSNID calls it once for each of its five tax class slots.
    ''' </summary>
    Private Function getTaxClassID(ByVal TaxClassName As String) As Long
        Dim tempSQL As String = ""
        ' The retry loop sits inside this Try, so an exception thrown while constructing the
        ' connections is logged and returns 0 instead of propagating.
        Try
            Dim DestinationConnectionRetryCount As Integer = 0

            Dim cnInventoryAdmin As sqlControl
            Dim rsTemp As sqlControl
            Dim rsTempMaster As sqlControl

            Do

                System.Windows.Forms.Application.DoEvents()

                cnInventoryAdmin = New sqlControl(DestinationConnectionString, True)
                rsTemp = New sqlControl(DestinationConnectionString, True)
                rsTempMaster = New sqlControl

                If cnInventoryAdmin.connection.State = ConnectionState.Open And rsTemp.connection.State = ConnectionState.Open And rsTempMaster.connection.State = ConnectionState.Open Then Exit Do

                System.Windows.Forms.Application.DoEvents()
                DestinationConnectionRetryCount += 1
                If DestinationConnectionRetryCount >= 3 Then

                    If MsgBox("Attempt to connect to database failed. Do you like to try again.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Continue Do
                    Else

                        StopAllImport = True

                        Return 0

                    End If

                End If

            Loop

            ' The latest resolved tax class ID; 0 when no master tax class matches.
            Dim TaxClassID As Long = 0

            Dim condition As String = ""
            ' An empty name removes the filter, so every master tax class is copied and the last
            ' one's ID is returned. This happens when getHSNID passes a name that came back as ''.
            If TaxClassName <> "" Then condition = " Where TaxName='" & TaxClassName.Replace("'", "''") & "' "

            rsTempMaster.Open("Select * From tblTaxClass " & condition)
            While Not rsTempMaster.eof
                ' Tax classes are matched by TaxName only, so a destination class with the same
                ' name is reused whatever its rates.
                rsTemp.Open("Select taxClassID from tbltaxclass where TaxName='" & rsTempMaster("TaxName").Replace("'", "''") & "'")

                If Not rsTemp.eof Then

                    TaxClassID = Val(rsTemp("TaxClassID"))
                Else
                    TaxClassID = GetMaxIDDest("tblTaxClass", "TaxClassID", "")

                    ' ActiveStatus is forced to 1, SystemName to '' and UserID to 1 rather than
                    ' copied from the master row. The date and time come from ToShortDateString
                    ' and ToShortTimeString, which follow the current culture.
                    cnInventoryAdmin.Execute("INSERT INTO [dbo].[tblTaxClass]
                       ([TaxClassID]
                       ,[TaxName]
                       ,[RateInclusive]
                       ,[RateInclusivePurchase]
                       ,[blnCessOnTax]
                       ,[ActiveStatus]
                       ,[CompCessQty]
                       ,[CGSTTaxPer]
                       ,[SGSTTaxPer]
                       ,[IGSTTaxPer]
                       ,[CessPer]
                       ,[VAT]
                       ,[SystemName]
                       ,[UserID]
                       ,[LastUpdateDate]
                       ,[LastUpdateTime]
                       ,[FloodCessPer]
                       ,[ExciseDutyPer])
                 VALUES
                       (" & Val(TaxClassID) & " 
                       ,'" & rsTempMaster("TaxName").Replace("'", "''") & "'
                       ," & Val(rsTempMaster("RateInclusive")) & "
                       ," & Val(rsTempMaster("RateInclusivePurchase")) & "
                       ," & Val(rsTempMaster("blnCessOnTax")) & "
                       ,1
                       ," & Val(rsTempMaster("CompCessQty")) & "
                       ," & Val(rsTempMaster("CGSTTaxPer")) & "
                       ," & Val(rsTempMaster("SGSTTaxPer")) & "
                       ," & Val(rsTempMaster("IGSTTaxPer")) & "
                       ," & Val(rsTempMaster("CessPer")) & "
                       ," & Val(rsTempMaster("VAT")) & "
                       ,''
                       ,1
                       ,'" & Now.ToShortDateString & "'
                       ,'" & Now.ToShortTimeString & "'
                       ," & Val(rsTempMaster("FloodCessPer")) & "
                       ," & Val(rsTempMaster("ExciseDutyPer")) & ")")

                    ' An error text from Execute discards the new ID and returns 0 for this row.
                    If cnInventoryAdmin.Exception <> "" Then

                        AddLog("Tax class creation failed. " & vbCrLf & cnInventoryAdmin.Exception, True, txtLog)
                        TaxClassID = 0
                    End If

                    ' A zero row count is logged separately and also yields 0.
                    If cnInventoryAdmin.RecordCount <= 0 Then

                        AddLog("No Tax class was created. Reason Unknown", True, txtLog)

                        TaxClassID = 0

                    End If

                End If

                rsTempMaster.MoveNext()
            End While
            cnInventoryAdmin.Close()
            rsTemp.Close()
            rsTempMaster.Close()
            cnInventoryAdmin.Dispose()
            rsTemp.Dispose()
            rsTempMaster.Dispose()
            ' Returns the destination ID for the last master tax class handled in the loop.
            Return TaxClassID

        Catch ex As Exception
            ' Catches failures in the connection loop as well as in the copy loop, logs them and
            ' returns 0.
            AddLog("No Tax class was created. " & vbCrLf & ex.Message, True, txtLog)

            Return 0
        End Try
    End Function

#End Region


End Class
