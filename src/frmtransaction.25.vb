' Runs the item grid and hardware side of a transaction entry form. It applies offers to item
' rows, styles grid cells and rows, cleans and recalculates edited cells, checks manual voucher
' numbers for duplicates and creates customer ledgers from typed-in details. It also drives two
' serial devices. The pole display must be opened with OpenClosePOledisplay(True) before
' WriteToPoleDisplay sends anything, because writing checks IsOpen. The weighing machine is split
' across two threads: SerialPort2_DataReceived queues raw text in Q, and Timer1_Tick, started and
' stopped by OpenCloseWeighingmachine, drains Q and copies the reading into txtQty.
Imports System.Deployment.Application
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.IO.Ports
Imports InventoryBiz.Api


Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes two passes over DGVItem. The first collects the item tags of filled rows, saves each
    ''' row's original rate and clears column 13. The second undoes earlier offer changes on offer
    ''' rows. fillOffersTogrid then applies offers to the listed items, and the totals are
    ''' recalculated. Any exception is swallowed and only the cursor is reset.
    ''' </summary>
    Private Sub btnOffer_Click(sender As System.Object, e As System.EventArgs) Handles btnOffer.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim StrGridItemIDS As String = ""
            For i As Integer = 0 To DGVItem.RowCount - 1
                ' Each tag is prefixed with a comma, so the list starts with one. Rows tagged 5
                ' and 9 give ",5,9", and this string goes unchanged to fillOffersTogrid.
                If Trim(DGVItem.Item(2, i).Value) <> "" Then StrGridItemIDS = StrGridItemIDS & "," & DGVItem.Item(1, i).Tag.ToString
                If Val(DGVItem.Item(9, i).Tag) = 0 Then DGVItem.Item(9, i).Tag = Val(DGVItem.Item(9, i).Value) : DGVItem.Item(cCostRate, i).Value = DGVItem.Item(9, i).Value
                DGVItem.Item(13, i).Value = 0
            Next

10:         For i As Integer = 0 To DGVItem.RowCount - 1
                ' Only rows flagged as offer rows are changed. A row with pre-offer quantity or
                ' free quantity gets those values back. Otherwise it was added by an offer and is
                ' deleted.
                If Val(DGVItem.Item(cBlnOfferItem, i).Value) = 1 Then
                    If DGVItem.Item(cQtyBeforeOffer, i).Value > 0 Or DGVItem.Item(cFreeBeforeOffer, i).Value > 0 Then

                        DGVItem.Item(7, i).Value = DGVItem.Item(cQtyBeforeOffer, i).Value
                        DGVItem.Item(8, i).Value = DGVItem.Item(cFreeBeforeOffer, i).Value
                    Else

                        ' Deleting a row shifts the later rows up, so the loop restarts from row 0
                        ' at label 10 rather than going on with the old index. Rows already
                        ' restored are processed again and get the same values.
                        DGVItem.Rows.RemoveAt(i)
                        GoTo 10
                    End If


                    ' For rows with offer details, the saved base rate comes back. If column 8's
                    ' Tag is positive, the quantity in column 7 is taken from that Tag, replacing
                    ' the pre-offer quantity restored above.
                    If DGVItem.Item(cStrOfferDetails, i).Value <> "" Then

                        DGVItem.Item(9, i).Value = Val(DGVItem.Item(9, i).Tag)
                        If Val(DGVItem.Item(8, i).Tag) > 0 Then DGVItem.Item(7, i).Value = Val(DGVItem.Item(8, i).Tag)
                    End If
                End If
            Next
            fillOffersTogrid(StrGridItemIDS)
            ' Gift voucher messages appear only when the party search Tag is above 101. With a
            ' threshold of 5000 and a balance of 4200, the second message is shown. With a
            ' threshold of 0, no message is shown unless the first test passes.
            If Val(txtpartySearch.Tag) > 101 Then
                If Val(lblBalance.Text) >= MyOfferDetails.EligibilityBillAmount Then
                    MsgBox("This Bill is eligible for a Gift Voucher " & MyOfferDetails.GiftVoucherName & " For an Amount of rs :" & MyOfferDetails.GiftVchAmt & " " & MyOfferDetails.GiftDescription)
                ElseIf MyOfferDetails.EligibilityBillAmount > 0 Then
                    MsgBox("this customer will get a Gift Voucher " & MyOfferDetails.GiftVoucherName & " if he purchase for an Amount of rs :" & MyOfferDetails.GiftVchAmt & " " & MyOfferDetails.GiftDescription)
                End If
            End If
            ' Line amounts must be recalculated before totals, because fillOffersTogrid and the
            ' loops above changed rates and quantities.
            calcItemAmount()
            CALCTOTAL(False)

            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Formats one cell by style number: 1 is italic blue, 2 is bold orange and 3 is underlined
    ''' pink. Any other number leaves the cell as it is. Each call builds a new 12-point font from
    ''' My.Settings.FontName.
    ''' </summary>
    Private Sub StyleGridCell(ByRef Dgv As DataGridView, gridColumn As String, gridRow As Integer, StyleNUmbers As Integer)
        Select Case StyleNUmbers
            Case 1 'CalculationGrid
                Dgv(gridColumn, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
                Dgv(gridColumn, gridRow).Style.BackColor = Color.FromArgb(156, 194, 232)
            Case 2 'Gift Vopucher given/Gift Voucher Used
                Dgv(gridColumn, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
                Dgv(gridColumn, gridRow).Style.BackColor = Color.FromArgb(255, 171, 116)

            Case 3 'GiftVoucher Details
                Dgv(gridColumn, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Underline)
                Dgv(gridColumn, gridRow).Style.BackColor = Color.FromArgb(255, 0, 154)


        End Select

    End Sub

    ''' <summary>
    ''' Applies a style to every column of one row. Style 3 here is italic pale yellow, not the
    ''' underlined pink of StyleGridCell style 3. Style 4 is bold on GhostWhite. Numbers outside 1
    ''' to 4 change nothing.
    ''' </summary>
    Private Sub StyleGridRow(ByRef Dgv As DataGridView, gridRow As Integer, StyleNUmbers As Integer)

        For c As Integer = 0 To Dgv.Columns.Count - 1
            Select Case StyleNUmbers
                Case 1 'CalculationGrid
                    Dgv(c, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
                    Dgv(c, gridRow).Style.BackColor = Color.FromArgb(156, 194, 232)
                Case 2 'Gift Vopucher given/Gift Voucher Used
                    Dgv(c, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
                    Dgv(c, gridRow).Style.BackColor = Color.FromArgb(255, 171, 116)

                Case 3 'For Free items

                    Dgv(c, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
                    Dgv(c, gridRow).Style.BackColor = Color.FromArgb(255, 229, 154)

                Case 4  ' for Sett Offer Items

                    Dgv(c, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
                    Dgv(c, gridRow).Style.BackColor = Color.GhostWhite

            End Select

        Next
    End Sub

    ''' <summary>
    ''' Replaces a DBNull value in the current cell with 0 when the user leaves it. Note that it
    ''' works on DGVItem.CurrentCell, not on the cell given in e.
    ''' </summary>
    Private Sub DGVItem_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellLeave


        Try
            ' Skips rows past Rows.Count - 2, which means the last grid row. With 5 rows, indices
            ' 0 to 3 are handled and index 4 is skipped.
            If Val(DGVItem.Rows.Count - 2) < e.RowIndex Then Exit Sub

            Dim strTemp As String = ""
            If Not IsDBNull(DGVItem.CurrentCell.Value) Then
                strTemp = DGVItem.CurrentCell.Value
            Else
                DGVItem.CurrentCell.Value = 0
            End If

        Catch ex As Exception

            MsgBox(ex.Message)

        End Try


    End Sub

    Private Sub DGVItem_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVItem.CellValidated
        ' With On Error Resume Next, a failure while setting the tax rate does not stop the total
        ' from being recalculated.
        On Error Resume Next
        SetTaxRateForItem(e.RowIndex)
        CALCTOTAL(False)
    End Sub

    Private Sub txtVchNo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtVchNo.KeyDown
        Try


            ' Only Enter in manual numbering mode (Numberingmode 2) triggers the check. It looks
            ' up prefix plus number in the master table and, if a row is found, offers to open
            ' that invoice by its INvID through LoadWindow.
            If e.KeyCode = Keys.Enter Then
                If mytrans.Numberingmode = 2 Then 'manual
                    Dim Mo As New sqlControl
                    Mo.Open("Select INvID,invno from " & StrMastertableName & " where INvNo='" & (txtvchnoPrefix.Text & txtVchNo.Text).Replace("'", "''") & "'")
                    If Not Mo.eof Then
                        If MsgBox("An invoice with same number already exists. do you want to load it now", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                            LoadWindow(mytrans.MVchType, True, CLng(Val(Mo("INvID"))), "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)

                        End If
                    End If

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' BindSubwindow runs on the BackgroundWorker thread, not the UI thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        BindSubwindow()


    End Sub

    ''' <summary>
    ''' These MouseHover handlers set the tooltip text for their own button each time the pointer
    ''' rests on it.
    ''' </summary>
    Private Sub btnSave_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnSave.MouseHover
        ToolTip1.SetToolTip(btnSave, "Save this voucher F5 is the keybord shortcut")
    End Sub


    Private Sub btnHold_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnHold.MouseHover

        ToolTip1.SetToolTip(btnHold, "Hold this voucher without Full Saving. Shift+F5 is the keybord shortcut")

    End Sub

    Private Sub btnHold_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles btnHold.MouseMove

    End Sub

    Private Sub btnSearch_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnSearch.MouseHover
        ToolTip1.SetToolTip(btnSearch, "Click here to show search window")
    End Sub

    Private Sub btnPrevious_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPrevious.MouseHover
        ToolTip1.SetToolTip(btnPrevious, "Click here to show previous entry")
    End Sub

    Private Sub btnNext_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnNext.MouseHover
        ToolTip1.SetToolTip(btnNext, "Click here to show next entry")
    End Sub

    Private Sub btnExcel_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnExcel.MouseHover
        ToolTip1.SetToolTip(btnExcel, "Click here to Export this voucher to PDF or Excel")
    End Sub

    Private Sub btnPartyNew_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPartyNew.MouseHover
        ToolTip1.SetToolTip(btnPartyNew, "Click here to create new customer/ supplier")
    End Sub

    Private Sub btnPartyEdit_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPartyEdit.MouseHover
        ToolTip1.SetToolTip(btnPartyEdit, "Click here to create Edit customer/ supplier")
    End Sub

    Private Sub Button3_MouseHover(sender As System.Object, e As System.EventArgs) Handles Button3.MouseHover
        ToolTip1.SetToolTip(Button3, "Click here to view customer analysis")
    End Sub

    Private Sub btnFill_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnFill.MouseHover
        ToolTip1.SetToolTip(btnFill, "Click here add values to grid")
    End Sub
    Private Sub btnWhatsApp_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnWhatsApp.MouseHover
        ToolTip1.SetToolTip(btnWhatsApp, "Click here to send bill details to a customer though whatsapp")
    End Sub

    Private Sub btnConvert_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnConvert.MouseHover
        ToolTip1.SetToolTip(btnConvert, "Convert other vouchers such as Order,Estimate,Quotation into Sales")
    End Sub

    Private Sub btnOffer_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnOffer.MouseHover
        ToolTip1.SetToolTip(btnOffer, "Click here to show the available offers of the customer")
    End Sub

    Private Sub btnEmail_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnEmail.MouseHover
        ToolTip1.SetToolTip(btnEmail, "Click here to send the invoice to the customer through Email")
    End Sub

    Private Sub btnSMS_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnSMS.MouseHover
        ToolTip1.SetToolTip(btnSMS, "Click here to send the invoice to the customer through SMS ")
    End Sub

    Private Sub btnPrint_Mousehover(sender As System.Object, e As System.EventArgs) Handles btnPrint.MouseHover
        ToolTip1.SetToolTip(btnPrint, "Click here to print the invoice.F6 is the keyboard shortcut")
    End Sub


    Private Sub btnCancel_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnCancel.MouseHover

        ToolTip1.SetToolTip(btnCancel, "Click here to cancel the invoice.F7 is the keyboard shortcut")

    End Sub

    Private Sub btnNotesProcessing_Click(sender As System.Object, e As System.EventArgs) Handles btnNotesProcessing.Click
        ' Returns at once for the listed parent voucher types.
        If MParentVchTypeID = 3 Or MParentVchTypeID = 4 Or MParentVchTypeID = 18 Or MParentVchTypeID = 14 Or MParentVchTypeID = 15 Or MParentVchTypeID = 5 Or MParentVchTypeID = 6 Or MParentVchTypeID = 1005 Then Exit Sub
        ' The configured note type IDs are placed directly inside the SQL IN (...) clause, so the
        ' setting must be a comma-separated list of IDs.
        If mytrans.strNoteVchTypeIDS = "" Then
            MsgBox("Please goto vchtype Settings and select concerned delivery note/receipt Note Voucher types ro proceed")
        Else
            ' The voucher type combo and the voucher search list are cleared before reloading, so
            ' entries from an earlier load do not pile up.
            cmbVchtype.Items.Clear()
            loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,parentID from tblvchtype where vchtypeID in(" & mytrans.strNoteVchTypeIDS & ")", False, False, True, False)
            txtSearchVchNo.Items.Clear()
            LOADCONVERTVOUCHERS("", "")
        End If

    End Sub
    Private Sub btnVersion_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnPrintSettings.MouseHover


    End Sub
    Private Sub txtGSTNo_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtGSTNo.Validating
    End Sub
    ''' <summary>
    ''' Adds an active customer ledger in group 10 and returns its new LID, or 0 if a duplicate
    ''' exists or the insert fails. The ID comes from GetMaxID before the duplicate check runs.
    ''' </summary>
    Private Function CReateCustomer(ByVal CustCode As String, ByVal CustName As String, ByVal email As String, ByVal mobilno As String, ByVal GSTN As String, ByVal Address As String) As Long

        Dim Mo As New sqlControl

        Dim newLeadgerID As Long = GetMaxID("tblledger", "LID", "", "")
        Try

            Dim moCheck As New sqlControl

            ' A customer counts as a duplicate only if name, mobile number, account group 10 and
            ' active status all match. The same name with another mobile number is allowed.
            moCheck.Open("Select lid,Lname from tblledger  where Lname='" & CustName.Replace("'", "''") & "' and  Mobileno='" & mobilno.Replace("'", "''") & "' and  AccountGroupId=10 and ActiveStatus =1 ")
            If Not moCheck.eof Then
                MsgBox("A Customer  with same name and mobile no. already exists. ")
                Return 0

            End If
            ' The alias is built as name-mobile, so "Shop" with "123" gives "Shop-123". Quotes are
            ' already doubled for the SQL text.
            Dim StrLaliasName As String = CustName.Replace("'", "''") & "-" & mobilno.Replace("'", "''") & ""
            ' Most ledger columns are fixed defaults. Only the name, alias, email, mobile, GSTN
            ' (stored in Fax), address, user name and the current date and time come from input.
            Mo.Open("Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter,HSNID,BankAccountNo,BankIFSCCode,BankNote,WhatsAppNo,Entrydate,CustomerCardID,UserID,SystemName,LastUpdateDate,LastUpdateTime)   values (" & newLeadgerID & ",'" & CustName.Replace("'", "''") & "','" & StrLaliasName & "',0,0,'" & email.Replace("'", "''") & "','','" & mobilno.Replace("'", "''") & "',0,0 ,'" & GSTN.Replace("'", "''") & "','" & Address.Replace("'", "''") & "',0,'Debit (Customers, Assets)',1,'14-Dec-2018',0,0,0,0,'','0',1,1,'CUSTOMER','10',0,N'',N'','',32,'Not Applicable-Not App',0,0,0,'DEFAULT',-1 , 0 , '', '',0,'14-Dec-2018 12:19:59',0,1 , '" & CStr(DCSApp.UserName).Replace("'", "''") & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')")
            CReateCustomer = newLeadgerID
            Return newLeadgerID

        Catch ex As Exception
            MsgBox("Failed to create this customer. abrting customer creation", MsgBoxStyle.Critical)
            Return 0
        End Try

    End Function
    Private Sub txtMobileNo_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtMobileNo.Validating
        ' Offers to create a customer only for parent type 1, and only when search text, name and
        ' mobile number are all filled in and no existing customer ID is in the name Tag.
        If mytrans.MParentVchTypeID <> 1 Then Exit Sub
        If txtMobileNo.Text = "" Then Exit Sub
        If txtpartySearch.Text = "" Then Exit Sub
        If txtpartyName.Text = "" Then Exit Sub
        If Val(txtpartyName.Tag) > 102 Then Exit Sub 'customer already selected
        If txtMobileNo.Text & txtGSTNo.Text & txtpartyAddress.Text = "" Then Exit Sub 'Nothing is entered here
        If MsgBox("This is a new customer do you want to create this customer now? ", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Dim newCustomerID As Long = CReateCustomer(txtpartySearch.Text, txtpartyName.Text, txtEmail.Text, txtMobileNo.Text, txtGSTNo.Text, txtpartyAddress.Text)
            ' A failed or duplicate creation returns 0, which leaves the Tag as it was. Focus
            ' moves to txtSearch whenever the user answers Yes.
            If newCustomerID > 102 Then
                txtpartyName.Tag = newCustomerID
            End If
            txtSearch.Focus()
        End If

    End Sub

    Private Sub txtrate_Validated(sender As Object, e As System.EventArgs) Handles txtrate.Validated
        ' The profit panel is hidden by sending it behind other controls, not by hiding it.
        panelProfit.SendToBack()
    End Sub
    Private Sub WriteToPoleDisplay(MattertodisplayonFirstline As String, MattertodisplayonSecondline As String)
        Try

            ' For parent types other than 1 and 18, the pole display flag in mytrans is set to
            ' False. This is shared state, so OpenClosePOledisplay also does nothing afterwards.
            If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 18 Then
            Else
                mytrans.PD_BlnPoleDisplayEnabled = False
            End If

            If mytrans.PD_BlnPoleDisplayEnabled = True Then
                If SerialPort1.IsOpen = True Then
                    ' A line of blank characters, one display width long, is sent before the two
                    ' formatted lines.
                    SerialPort1.WriteLine(Space(mytrans.PD_CharacterWidth))
                    Dim StrData As String = FillTextForPOleDisplay(MattertodisplayonFirstline, MattertodisplayonSecondline)

                    SerialPort1.Write(StrData)


                End If
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds the two display lines. Each text is cut with myleft to PD_CharacterWidth and then
    ''' padded on the left so it sits right-aligned. With a width of 20, "Total 150" gets 11 leading
    ''' spaces, and the two halves join into 40 characters. If an exception occurs, nothing is
    ''' returned.
    ''' </summary>
    Private Function FillTextForPOleDisplay(FirstText As String, SecondText As String)
        Try
            Dim StrData As String = ""

            FirstText = myleft(FirstText, mytrans.PD_CharacterWidth)
            SecondText = myleft(SecondText, mytrans.PD_CharacterWidth)

            With mytrans

                StrData = StrData & Space(.PD_CharacterWidth - Len(FirstText)) & myleft(FirstText, .PD_CharacterWidth)
                StrData = StrData & Space(.PD_CharacterWidth - Len(SecondText)) & myleft(SecondText, .PD_CharacterWidth)

            End With
            Return StrData
        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Opening sets up SerialPort1 from the pole display settings in mytrans, clears both lines
    ''' with 2 × width spaces and shows the test message. Closing writes a last message, then closes
    ''' and disposes the port. Both do nothing when the display is disabled.
    ''' </summary>
    Private Sub OpenClosePOledisplay(BlnOpen As Boolean)
        Try
            If mytrans.PD_BlnPoleDisplayEnabled = True Then
                If BlnOpen = True Then
                    SerialPort1.PortName = mytrans.PD_Port
                    SerialPort1.BaudRate = mytrans.PD_BitPerSecond
                    ' Parity is matched by name. A value other than the five listed leaves the
                    ' port's current parity unchanged.
                    Select Case mytrans.PD_Parity
                        Case "None"
                            SerialPort1.Parity = IO.Ports.Parity.None
                        Case "Odd"
                            SerialPort1.Parity = IO.Ports.Parity.Odd
                        Case "Even"
                            SerialPort1.Parity = IO.Ports.Parity.Even
                        Case "Mark"
                            SerialPort1.Parity = IO.Ports.Parity.Mark
                        Case "Space"
                            SerialPort1.Parity = IO.Ports.Parity.Space
                    End Select

                    SerialPort1.DataBits = mytrans.PD_DataBit
                    ' The stop-bit setting is converted to an integer, which then sets the
                    ' StopBits enum value.
                    SerialPort1.StopBits = Convert.ToInt32(mytrans.PD_BitStop)
                    SerialPort1.Open()
                    SerialPort1.Write(Space(mytrans.PD_CharacterWidth * 2))


                    Dim StrData As String = FillTextForPOleDisplay(mytrans.PD_TestMessage, "Valnorio ERP V2.7")

                    SerialPort1.Write(StrData)
                Else
                    SerialPort1.Write(FillTextForPOleDisplay("InventoryBiz", " Valnorio Nexera"))
                    SerialPort1.Close()
                    SerialPort1.Dispose()
                End If
            End If
        Catch ex As Exception
            NotifyIcon("Weighing Machine settings", ex.Message, 5000)
        End Try

    End Sub
    ''' <summary>
    ''' The weighing machine port always uses no parity, and its baud rate is not set here. Timer1
    ''' runs only while the port is open, polling Q on the UI thread.
    ''' </summary>
    Private Sub OpenCloseWeighingmachine(BlnOpen As Boolean)
        Try
            If mytrans.WM_BlnWeighingMachineEnabled = True Then
                If BlnOpen = True Then
                    SerialPort2.PortName = mytrans.WM_Port
                    SerialPort2.Parity = IO.Ports.Parity.None
                    SerialPort2.DataBits = mytrans.WM_DataBit
                    SerialPort2.StopBits = mytrans.WM_BitStop
                    SerialPort2.Open()
                    Timer1.Start()
                Else
                    SerialPort2.Close()
                    Timer1.Stop()

                End If
            End If
        Catch ex As Exception
            NotifyIcon("Weighing Machine settings", ex.Message, 5000)

        End Try

    End Sub

    ''' <summary>
    ''' Runs on the serial port's own thread. It only queues raw text and leaves all control updates
    ''' to Timer1_Tick.
    ''' </summary>
    Private Sub SerialPort2_DataReceived(sender As System.Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort2.DataReceived
        Try
            Q.Enqueue(SerialPort2.ReadExisting())
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Drains all queued text and keeps only the last value given by Val. With "12.5" then "12.7"
    ''' queued, the reading is 12.7. The reading goes into txtQty only when txtQty has focus.
    ''' Otherwise it stays in MdblWeighingmachineValue.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        If SerialPort2.IsOpen = True Then
            SyncLock Q
                Do While Q.Count > 0

                    MdblWeighingmachineValue = Val(Q.Dequeue())

                Loop
            End SyncLock

            If ActiveControl.Name = txtQty.Name Then
            Else
                Exit Sub
            End If
            txtQty.Text = MdblWeighingmachineValue
        End If


    End Sub


    Private Sub DGVItem_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DGVItem.RowsAdded
        Try

            ' A new row is added through AddRow once the last row's column 2 holds text. If the
            ' cell value is Nothing, ToString fails and the error is ignored.
            If (Me.DGVItem.Item(2, (Me.DGVItem.Rows.Count - 1)).Value.ToString <> "") Then
                AddRow(DGVItem)
            End If

        Catch : End Try
    End Sub


    Private Sub btnExtra_Click(sender As System.Object, e As System.EventArgs) Handles btnExtra.Click
        PanelExtraDetails.Show()
        ' The panel is brought to the front to show it. Closing sends it to the back rather than
        ' hiding it.
        PanelExtraDetails.BringToFront()
        PanelExtraDetails.Focus()
    End Sub

    Private Sub btnCloseExtraBillDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnCloseExtraBillDetails.Click
        PanelExtraDetails.SendToBack()

    End Sub

    Private Sub btnExtra_MouseHover(sender As System.Object, e As System.EventArgs) Handles btnExtra.MouseHover
        ToolTip1.SetToolTip(btnExtra, "Click here to Enter extra Delivery details")
    End Sub

    Private Sub btnmyreport_Click(sender As Object, e As EventArgs) Handles btnmyreport.Click
        ' Counter reports need an open counter, meaning a CounterID other than 0. The current
        ' voucher type and date go to the modal closing form.
        If DCSApp.CounterID = 0 Then MsgBox("Counter is closed.Kindly open the counter and try again ") : Exit Sub

        Try
            Cursor = Cursors.WaitCursor
            frmCounterClosing.MVchTypeID = mytrans.MVchTypeID
            frmCounterClosing.mvchdate = dtpVchDate.Value
            frmCounterClosing.ShowDialog()
            Cursor = Cursors.Default

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtNetAmount_Click(sender As System.Object, e As System.EventArgs) Handles txtNetAmount.Click
        Try
            ' Val turns non-numeric input or Cancel into 0.
            Dim StrInput As Double = Val(InputBox("Enter net value", "Autocalulate Rate if qty is given"))
            txtNetAmount.Text = StrInput

            ' A zero quantity becomes 1 so the division works. Net 250 with quantity 4 gives a
            ' rate of 62.50.
            If Val(txtQty.Text) = 0 Then txtQty.Text = 1
            SetQtySelection()
            txtrate.Text = Format(Val(Val(txtNetAmount.Text) / Val(txtQty.Text)), "#0.00")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtvchnoPrefix_MouseHover(sender As Object, e As EventArgs) Handles txtvchnoPrefix.MouseHover


    End Sub

    Private Sub txtvchnoPrefix_TextChanged(sender As Object, e As EventArgs) Handles txtvchnoPrefix.TextChanged

    End Sub
End Class
