' Module-wide state and helpers shared by the sales, loyalty and setup screens. It holds the
' global connections, the menu-caption arrays and the working structures that any form can read.
' The database helpers all go through sqlControl, opening a fresh instance per query:
' GetSoftwareBalanceAndExcessShortage rebuilds a counter's cash total from several tables,
' InsertOffer turns an invoice's qualifying lines into loyalty points in tblCCardLedger, and
' createDeaultPrint seeds per-voucher print layouts. The remaining functions only convert or
' format dates and need no database access.
Imports System.Data.SqlClient
Imports MessagingToolkit.Barcode
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Security.Permissions
Imports System.IO.Ports
Imports PJLControls
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports Microsoft.Reporting.WinForms

Partial Module mdlMain
    Public RefCashDesk As Integer

    Public IsWebConnected As Boolean = False
    ''' <summary>
    ''' One shared Random instance; creating many time-seeded Random objects in quick succession on
    ''' the .NET Framework can give repeated sequences, which a single instance avoids.
    ''' </summary>
    Public randomuid As Random = New Random

    ''' <summary>
    ''' Working copies of the module's structures, shared by every form that reads or fills them.
    ''' </summary>
    Public myMIgrationdata As mdlMain.MIgrationdata
    Public Mycurrency As mdlMain.CurrencyExchange
    Public StockDet As mdlMain.StockDetails
    Public myItemDetails As mdlMain.ItemDetails
    Public mytblVchtype As mdlMain.tblVchtype
    Public mytblVchtypeChild As mdlMain.tblVchtype
    Public gobjprint As mdlMain.objPrint
    ''' <summary>
    ''' These arrays are declared without bounds, so each stays Nothing until it is assigned or
    ''' ReDim'd; indexing before that throws.
    ''' </summary>
    Public gStrMastersMenu() As String
    Public gStrTransMenu() As String
    Public gStrTransMenuID() As String
    Public gStrTransMenuShortKey() As String
    Public gStrTransMenuStock() As String
    Public gStrTransMenuStockID() As String
    Public gStrAnalysisMenu() As String
    Public gStrAnalysisMenuID() As String
    Public gStrAccountsMenu() As String
    Public gStrReportMenu() As String
    Public gStrToolsMenu() As String
    Public gStrWindowsMenu() As String
    Public gStrUserAdminMenu() As String
    Public gStrhelpmenu() As String
    Public gStrcontactusmenu() As String
    Public gStrOnlineOrders() As String
    ''' <summary>
    ''' Built when the module is first touched, from the configured connection string; it is not
    ''' opened here, so callers must open it themselves.
    ''' </summary>
    Public mycn As SqlConnection = New SqlConnection(My.Settings.ConnectionString)
    Public myOnlinecn As SqlConnection = New SqlConnection("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=sa;password=YOUR_PASSWORD")
    ''' <summary>
    ''' Shared transaction slot; Nothing until some caller assigns it.
    ''' </summary>
    Public Transaction As SqlTransaction
    Private TripleDes As New TripleDESCryptoServiceProvider
    Public Denomination As StrucDenomination = New StrucDenomination
    ''' <summary>
    ''' VB Collection objects, so indexing is 1-based, unlike the arrays above.
    ''' </summary>
    Public ItemDet As New Collection
    Public LedgerDet As Collection = New Collection
    Public RALNEZOApp As MyApplication = New MyApplication
    Public SoftwareFEatures As MySoftwareFeatures = New MySoftwareFeatures
    Public GLCOSTCENTERIDS As String
    ''' <summary>
    ''' Thin wrapper so callers get the custom dialog's MsgBoxResult instead of the standard MsgBox.
    ''' </summary>
    Public Function ShowMessage(ByVal Title As String, ByVal myMessage As String, ByVal mymsgboxstyle As MsgBoxStyle) As MsgBoxResult
        Return frmCustomMessageBox.ShowMessage(Title, myMessage, mymsgboxstyle)
    End Function
    ''' <summary>
    ''' Forces a combo's typed text to match one of its entries. FindStringExact ignores case, so
    ''' "abc" selects an item "ABC"; with no match the box is cleared and, if a message is given, a
    ''' notification is raised.
    ''' </summary>
    Function AutoCompleteCombovalidate(ByVal cbo As ComboBox, Optional ByVal MasterType As String = "", Optional ByVal MessageString As String = "") As Boolean
        Try
            Dim intindex As Integer
            intindex = cbo.FindStringExact(cbo.Text)
            ' A failed search returns -1, so this same assignment also clears any previous
            ' selection.
            cbo.SelectedIndex = intindex
            If intindex < 0 Then
                If MessageString <> "" Then
                    ' Only raised when the caller supplied a message; 5000 is passed as the
                    ' display time.
                    NotifyIcon(MasterType, MessageString, 5000)
                End If
                AutoCompleteCombovalidate = False
                ' Clearing the text stops an unmatched entry from staying in the box after focus
                ' leaves it.
                cbo.Text = ""
            Else
                Return False
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Computes a counter's software cash balance and the difference from the amount actually
    ''' counted, returning both through the ByRef arguments. Any argument not reached before an
    ''' error keeps the value the caller passed in.
    ''' </summary>
    Public Function GetSoftwareBalanceAndExcessShortage(ByVal IntCounterid As Integer, ByVal DbRecieptAmt As Double, ByRef DbSoftAmt As Double, ByRef DbExcessShort As Double)
        Try

            Dim Mycon As New sqlControl
            Dim Mycon1 As New sqlControl
            ' The inner UNION ALL adds cash sales with ParentId 1, subtracts cash sales with
            ' ParentId 3, adds the cash part of Mixed-payment sales of voucher type 1, and adds
            ' the counter's IssueAmount. Example: issue 500, ParentId 1 cash 2000, ParentId 3 cash
            ' 300, mixed cash 200 gives 500 + 2000 - 300 + 200 = 2400.
            Mycon.Open("select  23 as ID , 'S/W Cash Balance : ' as TypeOfAmount, '' as NoofInvoice, Cast(Sum(W.Amount)AS varchar(50)) as Amount  from (  select  23 as ID , 'Cash' as TypeOfAmount, '' as NoofInvoice,(sum(BillAmt) * -1 ) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & IntCounterid & " and ParentId =3   union all " & _
                        " select  23 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,sum(BillAmt) as Amount    from sales where  MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & IntCounterid & " and ParentId =1  union all " & _
                        " Select  23     As ID, 'Cash' AS TypeOfAmount, ''    AS NoofInvoice, Cast(Sum(cashamount)AS VARCHAR(50)) AS Amount " & _
                        "        FROM   tblsales, " & _
                        "               tblcashdeskdetails " & _
                        "        WHERE  tblsales.invid = tblcashdeskdetails.invid " & _
                        "               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid " & _
                        "               AND cancelled = 0 " & _
                        "               AND blnhold = 0 " & _
                        "               AND mop = 'Mixed' " & _
                        "               AND counterid = " & IntCounterid & "  AND tblsales.vchtypeid = 1 " & _
                        "               AND Isnull(cashamount, 0) <> 0    " & _
                        " union all  select  distinct 23 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,IssueAmount as Amount    from tblcounterMaster where counterId = " & IntCounterid & " ) as  W")
            ' The outer Sum has no GROUP BY, so a successful query yields exactly one row even
            ' when the counter has no sales.
            If Mycon.RecordCount > 0 Then
                DbSoftAmt = Val(Mycon.Item("Amount"))
            End If

            ' Same union as the first query with only the ID label changed, so its Amount equals
            ' the software balance just read.
            Mycon1.Open("select  25 as ID , 'Excess/Shortage : ' as TypeOfAmount, '' as NoofInvoice, Cast(Sum(D.Amount)AS varchar(50)) as Amount  from (  select  25 as ID , 'Cash' as TypeOfAmount, '' as NoofInvoice,(sum(BillAmt) * -1 ) as Amount    from sales where MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & IntCounterid & " and ParentId =3   union all" & _
                        " select  25 as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,sum(BillAmt) as Amount    from sales where  MOP = 'CASH' and Cancelled = 0  and blnhold=0 and CounterId = " & IntCounterid & " and ParentId =1  union all " & _
                        " Select  25     As ID, 'Cash' AS TypeOfAmount, ''    AS NoofInvoice, Cast(Sum(cashamount)AS VARCHAR(50)) AS Amount " & _
                        "        FROM   tblsales, " & _
                        "               tblcashdeskdetails " & _
                        "        WHERE  tblsales.invid = tblcashdeskdetails.invid " & _
                        "               AND tblcashdeskdetails.vchtypeid = tblsales.vchtypeid " & _
                        "               AND cancelled = 0 " & _
                        "               AND blnhold = 0 " & _
                        "               AND mop = 'Mixed' " & _
                        "               AND counterid = " & IntCounterid & "  AND tblsales.vchtypeid = 1 " & _
                        "               AND Isnull(cashamount, 0) <> 0    " & _
                        " union all  select  distinct 25  as ID , 'Cash' as TypeOfAmount,'' as NoofInvoice,IssueAmount as Amount    from tblcounterMaster where counterId = " & IntCounterid & " ) as  D")
            If Mycon1.RecordCount > 0 Then
                ' Positive means more cash counted than recorded. With the 2400 balance above, a
                ' receipt of 2450 gives +50 and a receipt of 2350 gives -50.
                DbExcessShort = Val(DbRecieptAmt) - Val(Mycon1.Item("Amount"))
            End If
        Catch ex As Exception
            ' Errors are shown and swallowed, so the caller cannot tell from the call whether the
            ' outputs were set.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
    ''' <summary>
    ''' Works out loyalty points earned on one invoice from the customer's active offers and records
    ''' them in tblCCardLedger. BlnEdit chooses between a plain insert and an update-or-insert of
    ''' the invoice's existing row.
    ''' </summary>
    Public Sub InsertOffer(ByVal IntLedgerId As Long, ByVal IntInvId As Long, ByVal IntParentVchtypeId As Integer, ByVal BlnEdit As Boolean)
        Dim Mycon As New sqlControl
        Dim mycon1 As New sqlControl
        Dim mycon2 As New sqlControl
        Dim mycon3 As New sqlControl
        Dim IntVchtypeid, intCCID As Integer
        Dim IntOfferId As Integer
        Dim DateInvDate As DateTime
        Dim DbCrPoint As Double = 0
        Dim DbBillAmount As Double = 0
        Dim DbPoint As Double
        Dim DbSalesValue As Double
        Dim DbTotalItemValue, DbCummulativePoint As Double
        DbCummulativePoint = 0
        DbPoint = 0
        ' Ledger ids 100 and 101 never earn points.
        If IntLedgerId = 100 Or IntLedgerId = 101 Then
            Exit Sub
        End If
        ' The invoice header supplies the date, CCID and voucher type used by every later query;
        ' without a header row nothing is posted.
        mycon1.Open("Select Invdate, CCID , VchtypeId  , CustomerPointsSettled from tblsales  where Invid = " & IntInvId)
        If mycon1.eof = False Then
            DateInvDate = mycon1("InVdate")
            intCCID = mycon1("CCID")
            IntVchtypeid = Val(mycon1("VchtypeId"))
            DbCrPoint = Val(mycon1("CustomerPointsSettled"))
        Else
            Exit Sub
        End If
        Try
            ' Offers are reached through the ledger's CustomerCardId. An offer applies when it is
            ' active, its date range contains the invoice date, and its CCID text equals the
            ' invoice CCID, begins with it followed by a comma, or ends with a comma followed by
            ' it.
            Mycon.Open("  Select tblOfferCumilativeItems.SalesValue as ItemSalesValue, *  from tblledger inner Join tblOffer on tblOffer.Id = tblledger.CustomerCardId " & _
                        " inner JOin tblOfferCumilativeItems on tblOfferCumilativeItems.ID =tblOffer.ID   " & _
                        " where  BlnSaleCateWise <> 0  and tblLedger.LID = " & _
                        IntLedgerId & " and    ( tblOffer.CCID like '%,'+ '" & intCCID & "' or  tblOffer.CCID like '" & intCCID & "' + ',%' or  tblOffer.CCID= '" & intCCID & "' )   and tblOffer.Activestatus = 1 and OfferStartDate < = '" & _
                        Format(DateInvDate, "dd/MMM/yyyy") & "' and OfferEndDate > = '" & Format(DateInvDate, "dd/MMM/yyyy") & "'")


            Do While Not Mycon.eof
                ' Overwritten on every offer row, so the id posted below is the one from the last
                ' row read.
                IntOfferId = Mycon.Item("CustomerCardId")
                ' In mode 2 the offer's ItemCategoryId value is compared with ItemId, so points
                ' are counted per matching invoice line.
                If Val(Mycon.Item("BlnSaleCateWise")) = 2 Then
                    mycon2.Open("Select InetAmount from tblsalesItem  where tblsalesItem.Invid  = " & IntInvId & " and ItemId = " & _
                                   Mycon("ItemCategoryId"))
                    Do While Not mycon2.eof
                        If Val(mycon2.Item("InetAmount")) >= Val(Mycon.Item("ItemSalesValue")) And Not (Val(Mycon("ItemSalesValue")) = 0) Then
                            ' Points are the line's net amount divided by the threshold, times the
                            ' points per threshold. Example: net 250, SalesValue 100,
                            ' PointPersaleValueQty 2 gives 250 / 100 * 2 = 5 points, and 250 is
                            ' added to the bill amount. Lines below the threshold, or offers with
                            ' a zero threshold, add nothing.
                            DbPoint = DbPoint + (Val(mycon2.Item("InetAmount")) / Val(Mycon.Item("ItemSalesValue"))) * Val(Mycon.Item("PointPersaleValueQty"))
                            DbBillAmount = DbBillAmount + Val(mycon2.Item("InetAmount"))
                        End If
                        mycon2.MoveNext()
                    Loop

                ElseIf CDbl(Mycon.Item("BlnSaleCateWise")) = 1 Then


                    ' In mode 1 the invoice lines are summed per category; because of the category
                    ' filter and the GROUP BY, this returns at most one row.
                    mycon3.Open("Select sum(InetAmount) as InetAmount from  tblsalesItem inner join " & _
                                "tblitemmaster on tblitemmaster.ItemId =tblsalesItem.ItemId  inner Join tblCategories on tblCategories.CategoryID =tblItemMaster.CategoryID   " & _
                                " where  tblsalesItem.Invid = " & IntInvId & " and tblCategories.CategoryID = " & Mycon("ItemCategoryId") & " Group By tblCategories.CategoryID ")
                    Do While Not mycon3.eof
                        If Val(mycon3.Item("InetAmount")) >= Val(Mycon.Item("ItemSalesValue")) And Not (Val(Mycon("ItemSalesValue")) = 0) Then
                            DbPoint = DbPoint + (Val(mycon3.Item("InetAmount")) / Val(Mycon.Item("ItemSalesValue"))) * Val(Mycon.Item("PointPersaleValueQty"))
                            DbBillAmount = DbBillAmount + Val(mycon3.Item("InetAmount"))
                        End If
                        mycon3.MoveNext()
                    Loop
                End If
                Mycon.MoveNext()
            Loop
            ' With no qualifying points or amount, no ledger row is written or changed.
            If Val(DbPoint) = 0 Or Val(DbBillAmount) = 0 Then
                Exit Sub
            End If
            Dim MyCon4 As New sqlControl
            Dim MyCon5 As New sqlControl
            ' Parent voucher type 3 records the points in CrPoint; every other parent type records
            ' them in DrPoint.
            If IntParentVchtypeId = 3 Then
                If BlnEdit = False Then

                    MyCon5.Execute("Insert into tblCCardLedger (OfferID,CustomerID,InvID,DrPoint,CrPoint,VchTypeID,Invdate,BillAmount,CCID) values (" & IntOfferId & " ," & IntLedgerId & " ," & IntInvId & " ,0," & DbPoint & " , " & IntVchtypeid & " , '" & DateInvDate & "'," & DbBillAmount & "," & intCCID & ")")


                Else
                    ' On edit, the existing credit row is the one with DrPoint 0 and a non-zero
                    ' BillAmount. It is updated if found, otherwise a new row is inserted.
                    MyCon4.Open("select * from tblCCardLedger where  Invid =" & IntInvId & " and VchtypeId = " & IntVchtypeid & " and DrPoint = 0  and BillAmount <> 0  ")

                    If MyCon4.RecordCount = 0 Then
                        MyCon5.Execute("Insert into tblCCardLedger (OfferID,CustomerID,InvID,DrPoint,CrPoint,VchTypeID,Invdate,BillAmount,CCID) values (" & IntOfferId & " ," & IntLedgerId & " ," & IntInvId & " ,0," & DbPoint & " , " & IntVchtypeid & " , '" & DateInvDate & "'," & DbBillAmount & "," & intCCID & ")")

                    Else
                        MyCon5.Execute("Update tblCCardLedger set OfferID =" & IntOfferId & ",CustomerID=" & IntLedgerId & ",DrPoint = 0 ,CrPoint= " & DbPoint & ",Invdate='" & DateInvDate & "' ,BillAmount = " & DbBillAmount & " , CCID = " & intCCID & "  where  Invid =" & IntInvId & " and VchtypeId = " & IntVchtypeid & " and  DrPoint = 0 and BillAmount <> 0")

                    End If
                End If
            Else
                If BlnEdit = False Then

                    MyCon5.Execute("Insert into tblCCardLedger (OfferID,CustomerID,InvID,DrPoint,CrPoint,VchTypeID,Invdate,BillAmount,CCID) values (" & IntOfferId & " ," & IntLedgerId & " ," & IntInvId & " ," & DbPoint & " ,0, " & IntVchtypeid & " , '" & DateInvDate & "'," & DbBillAmount & "," & intCCID & ")")

                Else
                    ' Mirror of the credit case: the debit row is matched by CrPoint 0 and a
                    ' non-zero BillAmount.
                    MyCon4.Open("select * from tblCCardLedger where  Invid =" & IntInvId & " and VchtypeId = " & IntVchtypeid & " and CrPoint = 0  and BillAmount <> 0  ")


                    If MyCon4.RecordCount = 0 Then
                        MyCon5.Execute("Insert into tblCCardLedger (OfferID,CustomerID,InvID,DrPoint,CrPoint,VchTypeID,Invdate,BillAmount,CCID) values (" & IntOfferId & " ," & IntLedgerId & " ," & IntInvId & " ," & DbPoint & " ,0, " & IntVchtypeid & " , '" & DateInvDate & "'," & DbBillAmount & "," & intCCID & ")")

                    Else
                        MyCon5.Execute("Update tblCCardLedger set OfferID =" & IntOfferId & ",CustomerID=" & IntLedgerId & ",CrPoint = 0 ,DrPoint= " & DbPoint & ",Invdate='" & DateInvDate & "' ,BillAmount = " & DbBillAmount & " , CCID = " & intCCID & "  where  Invid =" & IntInvId & " and VchtypeId = " & IntVchtypeid & " and CrPoint = 0 and BillAmount<> 0")

                    End If
                End If
            End If

        Catch ex As Exception
            ' Any failure, including the SQL writes, is reported here and not rethrown, so a
            ' partial loop result is simply not posted.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces con with a new connection built from the given string and opens it. Returns True on
    ''' success; on failure it returns False and raises a notification. If con is Nothing, reading
    ''' State throws, and that is caught and reported as a failed connection.
    ''' </summary>
    Public Function OpenOnlineConnection(ByRef con As SqlConnection, ByVal connectionstring As String) As Boolean
        Try


            If con.State = ConnectionState.Open Then

            Else
                con.Close()
            End If
            ' The caller's variable is rebound through ByRef, so after the call it refers to this
            ' new connection object.
            con = New SqlConnection(connectionstring)
            con.Open()
            Return True
        Catch ex As Exception
            NotifyIcon("Cloud Server Synch", "Unable to connect with registration server" & ex.Message, 5000)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Formats the input as day-MonthName-year using the parts of a BSDateLibrary.BsDate built from
    ''' it, with no zero padding on the day.
    ''' </summary>
    Public Function GetNepaliDateStringValue(ByVal ValueFromFunc As Date) As String
        Dim bsdateString As String = ""
        Dim bsdatemonth As String = ""
        Dim bsdateDay As String = ""
        Dim objBsDate As BSDateLibrary.BsDate

        Dim DateValue As Date
        DateValue = ValueFromFunc
        objBsDate = New BSDateLibrary.BsDate(DateValue)
        bsdateString = objBsDate.Year.ToString()
        bsdateDay = objBsDate.Day.ToString()
        bsdatemonth = objBsDate.MonthName
        Return bsdateDay + "-" + bsdatemonth + "-" + bsdateString.Trim
    End Function
    ''' <summary>
    ''' Returns a BsDate built from the input date. Building dateAD from the BsDate's year, month
    ''' and day throws ArgumentOutOfRangeException whenever those parts do not form a valid
    ''' Gregorian date, and no handler here catches it.
    ''' </summary>
    Public Function GetNepaliDateStringValueDtp(ByVal ValueFromFunc As Date) As BSDateLibrary.BsDate
        Dim bsdateString As String = ""
        Dim bsdatemonth As String = ""
        Dim bsdateDay As String = ""
        Dim objBsDate As BSDateLibrary.BsDate

        Dim DateValue As Date
        DateValue = ValueFromFunc
        objBsDate = New BSDateLibrary.BsDate(DateValue)
        Dim dateAD As Date = New Date(objBsDate.Year, objBsDate.Month, objBsDate.Day)
        Dim BsDateValue As BSDateLibrary.BsDate
        BsDateValue = New BSDateLibrary.BsDate(DateValue)
        Return BsDateValue
    End Function
    ''' <summary>
    ''' Returns "Week" + week number + day name for a date. Weeks are counted from the 1st of its
    ''' month, and a new week starts on each Sunday. The loop walks day by day from the 1st and
    ''' always reaches the target, because the target lies in that same month.
    ''' </summary>
    Function GetDayWeekFromdate(ByVal MyDate As Date) As String
        Try
            Dim myDates(5) As Integer
            Dim FirstDay As Date = New Date(MyDate.Year, MyDate.Month, 1)
            Dim DayOfStartMonth As Integer = FirstDay.DayOfWeek
            Dim IntCurrentWeek As Integer = 0
            Dim IntWeek As Integer = 0
            Dim StrWeek As String = ""
            For D As Integer = 1 To Date.DaysInMonth(MyDate.Year, MyDate.Month)
                If FirstDay.DayOfWeek = DayOfWeek.Monday Then
                    ' Records the day number of each Monday; a month has at most five Mondays, so
                    ' the six slots (0 to 5) are enough. Example: for a month starting on
                    ' Wednesday (3), the first Monday gives 1 - 3 + 1 + 1 * 7 = 6.
                    myDates(IntWeek) = FirstDay.DayOfWeek - DayOfStartMonth + 1 + IntCurrentWeek * 7
                    IntWeek = IntWeek + 1
                ElseIf FirstDay.DayOfWeek = DayOfWeek.Sunday Then
                    IntCurrentWeek = IntCurrentWeek + 1
                End If

                ' Comparing the formatted date strings drops any time-of-day part, so a MyDate
                ' carrying a time still matches its day.
                If CDate(Format(FirstDay, "dd/MMM/yyyy")) = CDate(Format(MyDate, "dd/MMM/yyyy")) Then
                    ' Example: in a month starting on Wednesday, the 6th follows one Sunday, so
                    ' IntCurrentWeek is 1 and the result is "Week2Monday"; the + binds before &,
                    ' so the number is added, not concatenated.
                    StrWeek = "Week" & IntCurrentWeek + 1 & MyDate.DayOfWeek.ToString
                    Exit For
                End If
                FirstDay = FirstDay.AddDays(1)
            Next D
            Return StrWeek
        Catch ex As Exception
            ' Any exception yields an empty string, the same value returned when no match is
            ' found.
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Makes sure a voucher type has the Windows, BarCode, DOS and FlexiPrint layout rows, with
    ''' isBarcode 0 to 3 respectively. Missing ones are inserted with empty report and design data;
    ''' existing rows are never changed, so calling it again adds nothing.
    ''' </summary>
    Public Sub createDeaultPrint(ByVal vchtypeID As Integer)
        Try
            Dim MyConExecute As New sqlControl
            Dim MyCon As New sqlControl
            ' MyCon is reopened for each layout check, so each eof test reflects only the query
            ' just run.
            MyCon.Open("  Select * from tblReportXML where ReportName='Windows'  and vchtypeID=" & vchtypeID)
            If MyCon.eof Then
                MyConExecute.Execute(" Insert into tblReportXML(ReportName,VchtypeID,isBarcode,ReportData,DesignData,CharWidthSerialNo, BlnShowSerialNo,blnShowDescription) Values ('Windows'," & vchtypeID & ",0,'','',0,0,0)")

            End If

            MyCon.Open("  Select * from tblReportXML where ReportName='BarCode'  and vchtypeID=" & vchtypeID)
            If MyCon.eof Then
                MyConExecute.Execute(" Insert into tblReportXML(ReportName,VchtypeID,isBarcode,ReportData,DesignData,CharWidthSerialNo, BlnShowSerialNo,blnShowDescription) Values ('BarCode'," & vchtypeID & ",1,'','',0,0,0)")

            End If

            MyCon.Open("  Select * from tblReportXML where ReportName='DOS'  and vchtypeID=" & vchtypeID)
            If MyCon.eof Then
                MyConExecute.Execute(" Insert into tblReportXML(ReportName,VchtypeID,isBarcode,ReportData,DesignData,CharWidthSerialNo, BlnShowSerialNo,blnShowDescription) Values ('DOS'," & vchtypeID & ",2,'','',0,0,0)")

            End If

            MyCon.Open("  Select * from tblReportXML where ReportName='FlexiPrint'  and vchtypeID=" & vchtypeID)
            If MyCon.eof Then
                MyConExecute.Execute(" Insert into tblReportXML(ReportName,VchtypeID,isBarcode,ReportData,DesignData,CharWidthSerialNo, BlnShowSerialNo,blnShowDescription) Values ('FlexiPrint'," & vchtypeID & ",3,'','',0,0,0)")

            End If

        Catch ex As Exception
            ' A failure stops the remaining checks; layouts already inserted before the error stay
            ' in place.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Module
