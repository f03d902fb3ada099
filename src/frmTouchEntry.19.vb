' Handles a group of form events for the touch-entry voucher screen. These open the hold and
' return-search panels, re-apply customer offers to the item grid, link a sales return through a
' second modal instance of this form, and drive two serial devices. A pole display on SerialPort1
' is configured by OpenClosePOledisplay and written through WriteToPoleDisplay, which pads text
' with FillTextForPOleDisplay. A weighing machine on SerialPort2 pushes raw text into the shared
' queue Q from its DataReceived event, and Timer1 drains Q on the UI thread into the quantity box.
' The remaining handlers show tooltips or restyle buttons and grid rows.
Imports System.Net.Mail


Imports System.IO.Ports
Imports EInvoicing.GSTR
Imports System.Web.Script.Serialization
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows panelHold near the top, three quarters of the form wide and centred horizontally; a
    ''' form 1200 wide gives a panel 900 wide at left 150. When no vouchers have been picked yet
    ''' (lblSelectedVChIDS empty), the voucher-type combo is reduced to the current voucher type
    ''' alone and btnCancelledShow is checked.
    ''' </summary>
    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            panelHold.Visible = True
            panelHold.BringToFront()
            panelHold.BackColor = My.Settings.MyContrastColor
            panelHold.Top = 2
            panelHold.Width = Me.Width * 0.75
            panelHold.Left = (Me.Width - panelHold.Width) / 2
            If lblSelectedVChIDS.Text = "" Then
                cmbVchtype.Items.Clear()
                cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, "", -1)
                cmbVchtype.SelectItem(mytrans.MVchTypeID)
                btnCancelledShow.Checked = True
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset on the error path too, so a failure never leaves the wait cursor
            ' showing.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies offers in two passes over dgvItem, then hands the collected item IDs to
    ''' fillOffersTogrid and recalculates amounts with calcItemAmount.
    ''' </summary>
    Private Sub btnOffer_Click(sender As Object, e As EventArgs) Handles btnOffer.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Itemlist As String = ""
            For Ir As Integer = 0 To dgvItem.RowCount - 1
                If Trim(dgvItem.Item(2, Ir).Value) <> "" Then
                    ' The list gets a leading comma for every item, so two items with IDs 12 and
                    ' 15 give ",12,15".
                    Itemlist = Itemlist & "," & dgvItem.Item(1, Ir).Tag.ToString
                End If
                ' Column 9's Tag keeps the pre-offer value of column 9 and is set only while it is
                ' still 0, so repeated clicks restore the same base value and never one already
                ' changed by an earlier offer.
                If Val(dgvItem.Item(9, Ir).Tag) = 0 Then
                    dgvItem.Item(9, Ir).Tag = Val(dgvItem.Item(9, Ir).Value)
                End If
                dgvItem.Item(13, Ir).Value = 0
            Next
' Removing a row shifts the indexes after it, and the For bound was fixed before the removal, so
' the scan restarts from row 0 after each removal and ends only once no row carries the offer
' flag.
Restart:
            For Ir As Integer = 0 To dgvItem.RowCount - 1
                If Val(dgvItem.Item(cBlnOfferItem, Ir).Value) = 1 Then
                    dgvItem.Rows.RemoveAt(Ir)
                    GoTo Restart
                Else
                    ' Rows that carried offer details get column 9 back from its saved Tag, and
                    ' column 7 back from column 8's Tag when that is positive, undoing the
                    ' previous offer before fillOffersTogrid applies offers again.
                    If dgvItem.Item(cStrOfferDetails, Ir).Value <> "" Then
                        dgvItem.Item(9, Ir).Value = Val(dgvItem.Item(9, Ir).Tag)
                        If Val(dgvItem.Item(8, Ir).Tag) > 0 Then
                            dgvItem.Item(7, Ir).Value = Val(dgvItem.Item(8, Ir).Tag)
                        End If
                    End If
                End If
            Next
            fillOffersTogrid(Itemlist)
            calcItemAmount()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Hovering draws a 1-pixel blue border; MouseLeave removes it and restores the transparent
    ''' background and the save image.
    ''' </summary>
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        With btnSave
            .FlatAppearance.BorderColor = Color.Blue
            .FlatAppearance.BorderSize = 1
        End With
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        With btnSave
            .BackColor = Color.Transparent
            .Image = My.Resources.save211
            .FlatAppearance.BorderSize = 0
        End With
    End Sub
    Private Sub btnHold_MouseHover(sender As Object, e As EventArgs) Handles btnHold.MouseHover
        ' Each MouseHover handler below shows a fixed help text for its own button through the
        ' shared ToolTip1.
        ToolTip1.Show("Hold this voucher without Full Saving. Shift+F5 is the keybord shortcut", btnHold)
    End Sub

    Private Sub btnHold_MouseMove(sender As Object, e As MouseEventArgs) Handles btnHold.MouseMove

    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("Click here to show search window", btnSearch)
    End Sub
    Private Sub btnPrevious_MouseHover(sender As Object, e As EventArgs) Handles btnPrevious.MouseHover
        ToolTip1.Show("Click here to show previous entry", btnPrevious)
    End Sub
    Private Sub btnNext_MouseHover(sender As Object, e As EventArgs) Handles btnNext.MouseHover
        ToolTip1.Show("Click here to show next entry", btnNext)
    End Sub
    Private Sub btnExcel_MouseHover(sender As Object, e As EventArgs) Handles btnExcel.MouseHover
        ToolTip1.Show("Click here to Export this voucher to PDF or Excel", btnExcel)
    End Sub
    Private Sub btnPartyNew_MouseHover(sender As Object, e As EventArgs) Handles btnPartyCreation.MouseHover
        ToolTip1.Show("Click here to create new customer/ supplier", btnPartyCreation)
    End Sub
    Private Sub btnPartyEdit_MouseHover(sender As Object, e As EventArgs) Handles btnPartyEdit.MouseHover
        ToolTip1.Show("Click here to create Edit customer/ supplier", btnPartyEdit)
    End Sub
    Private Sub btnFill_MouseHover(sender As Object, e As EventArgs) Handles btnFill.MouseHover
        ToolTip1.Show("Click here add values to grid", btnFill)
    End Sub
    Private Sub btnItemSearch_MouseHover(sender As Object, e As EventArgs) Handles btnItemSearch.MouseHover
        ToolTip1.Show("Click here to search Item ussing virtua search", btnItemSearch)
    End Sub
    Private Sub btnCustomerProfile_MouseHover(sender As Object, e As EventArgs) Handles btnCustomerProfile.MouseHover
        ToolTip1.Show("Click here to create customer/ supplier profile", btnCustomerProfile)
    End Sub
    Private Sub BtnReset_MouseHover(sender As Object, e As EventArgs) Handles BtnReset.MouseHover
        ToolTip1.Show("Click here to make new voucher", BtnReset)
    End Sub
    Private Sub BtnCashDrawer_MouseHover(sender As Object, e As EventArgs)
    End Sub
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        ToolTip1.Show("Click here to close this window", btnClose)
    End Sub
    Private Sub btnrate_MouseHover(sender As Object, e As EventArgs) Handles btnrate.MouseHover
        ToolTip1.Show("Click here to edit the rate of the selected item", btnrate)
    End Sub
    Private Sub btnParty_MouseHover(sender As Object, e As EventArgs) Handles btnParty.MouseHover
        ToolTip1.Show("Click here to edit the party", btnParty)
    End Sub
    Private Sub btnMobile_MouseHover(sender As Object, e As EventArgs) Handles btnMobile.MouseHover
        ToolTip1.Show("Click here to edit the mobile number of the selected Customer/Supplier", btnMobile)
    End Sub
    Private Sub btnDiscount_MouseHover(sender As Object, e As EventArgs) Handles btnDiscount.MouseHover
        ToolTip1.Show("Click here to edit the discount of the selected item", btnDiscount)
    End Sub
    ''' <summary>
    ''' Focus is passed straight on to txtSearch, so this button never keeps focus and typing keeps
    ''' going to the search box.
    ''' </summary>
    Private Sub btnBatchCode_GotFocus(sender As Object, e As EventArgs) Handles btnBatchCode.GotFocus
        txtSearch.Focus()
    End Sub
    Private Sub btnBatchCode_MouseHover(sender As Object, e As EventArgs) Handles btnBatchCode.MouseHover
        ToolTip1.Show("Click here to edit the BatchCode of the selected item", btnBatchCode)
    End Sub

    Private Sub btnOSK_MouseHover(sender As Object, e As EventArgs) Handles btnOSK.MouseHover
        ToolTip1.Show("Click here to open the on screen keyboard", btnOSK)
    End Sub
    Private Sub btnOffer_MouseHover(sender As Object, e As EventArgs) Handles btnOffer.MouseHover
        ToolTip1.Show("Click here to show the available offers of the customer", btnOffer)
    End Sub
    Private Sub btnConvert_MouseHover(sender As Object, e As EventArgs) Handles btnConvert.MouseHover
        ToolTip1.Show("Convert other vouchers such as Order,Estimate,Quotation into Sales", btnConvert)
    End Sub
    Private Sub btnsettings_MouseHover(sender As Object, e As EventArgs) Handles btnsettings.MouseHover
        ToolTip1.Show("Click here to open the settings of the Voucher", btnsettings)
    End Sub
    Private Sub btnCancel_MouseHover(sender As Object, e As EventArgs) Handles btnCancel.MouseHover
        ToolTip1.Show("Click here to cancel the Voucher", btnCancel)
    End Sub
    Private Sub btnRefresh_MouseHover(sender As Object, e As EventArgs) Handles btnRefresh.MouseHover
        ToolTip1.Show("Click here to refresh the window", btnRefresh)
    End Sub
    Private Sub btnMyreport_MouseHover(sender As Object, e As EventArgs) Handles btnMyreport.MouseHover
        ToolTip1.Show("Click here to close the counter", btnMyreport)
    End Sub
    Private Sub btnprintSettings_MouseHover(sender As Object, e As EventArgs) Handles btnprintSettings.MouseHover
        ToolTip1.Show("Click here to open the print settings", btnprintSettings)
    End Sub
    Private Sub btnCloseParty_MouseHover(sender As Object, e As EventArgs) Handles btnCloseParty.MouseHover
        ToolTip1.Show("Click here to close party details", btnCloseParty)
    End Sub
    ''' <summary>
    ''' Opens the return-search panel centred both ways at 40% of the form width; a form 800 high
    ''' with a 300-high panel gives Top 250. Focus goes to txtSearchReturn for the invoice number.
    ''' </summary>
    Private Sub btnReturn_Click(sender As Object, e As EventArgs) Handles btnReturn.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            panelSearchReturn.Show()
            panelSearchReturn.Visible = True
            panelSearchReturn.BringToFront()
            panelSearchReturn.BackColor = My.Settings.MyContrastColor
            panelSearchReturn.Top = (Me.Height - panelSearchReturn.Height) / 2
            panelSearchReturn.Width = Me.Width * 0.4
            panelSearchReturn.Left = (Me.Width - panelSearchReturn.Width) / 2
            txtSearchReturn.Focus()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnReturn_MouseHover(sender As Object, e As EventArgs) Handles btnReturn.MouseHover
        ToolTip1.Show("To link return voucher with this Voucher", btnReturn)
    End Sub

    ''' <summary>
    ''' Acts only when lblReturnDetails.Tag holds an invoice ID found by
    ''' txtSearchReturn_TButtonClick. A new frmTouchEntry is opened on the return voucher type and
    ''' the found sale is converted into it. The shared myMIgrationdata object carries the original
    ''' sale in and the return number, ID and amount back out.
    ''' </summary>
    Private Sub btnSearchreturn_Click(sender As Object, e As EventArgs) Handles btnSearchreturn.Click
        If Val(lblReturnDetails.Tag) > 0 Then
            Dim objfrmTouchEntry As New frmTouchEntry
            ' The new form is shown either as its own window or docked as a full child, depending
            ' on MblnBlnOpenIndividual.
            If MblnBlnOpenIndividual Then objfrmTouchEntry.SetWindow(mytrans.returnvchtypeID, True) Else DockChildForm(objfrmTouchEntry, "full") : objfrmTouchEntry.SetWindow(mytrans.returnvchtypeID, False)
            objfrmTouchEntry.LoadWindow("SalesWindow", False, 0, "", False, mytrans.returnvchtypeID, 3, 0, False)
            objfrmTouchEntry.ProcessConversion("SALES", Val(lblReturnDetails.Tag))
            ' frmPassedForm gives the return form a reference back to this form.
            objfrmTouchEntry.frmPassedForm = Me
            myMIgrationdata.OriginalSalesVchID = Val(lblReturnDetails.Tag)
            myMIgrationdata.OriginalSalesNo = Val(lblReturnDetails.Text)
            myMIgrationdata.SalesReturnVchNo = ""
            objfrmTouchEntry.cmbMOP.SelectedIndex = 0
            objfrmTouchEntry.Visible = True
            objfrmTouchEntry.Focus()
            objfrmTouchEntry.Visible = False
            ' ShowDialog refuses a form that is already visible or is an MDI child, so the form is
            ' hidden again and the MdiParent set by docking is cleared first.
            objfrmTouchEntry.MdiParent = Nothing
            ' Blocks until the return form closes; the fields read next hold whatever that form
            ' wrote into myMIgrationdata.
            objfrmTouchEntry.ShowDialog()
            lblReturnBillDetails.Text = myMIgrationdata.SalesReturnVchNo
            lblReturnBillDetails.Tag = myMIgrationdata.SalesReturnVchID
            ' Setting this text raises lblReturnAmount_TextChanged, which colours btnReturn when
            ' the amount is positive.
            lblReturnAmount.Text = myMIgrationdata.SalesReturnAmount

            panelSearchReturn.Visible = False
            ' CALCTOTAL recalculates the totals now that the return amount is on the label.
            CALCTOTAL()
            txtSearch.Focus()


            ' The shared fields are zeroed so the next return link starts without leftovers from
            ' this one.
            myMIgrationdata.OriginalSalesVchID = 0
            myMIgrationdata.OriginalSalesNo = 0
            myMIgrationdata.SalesReturnVchNo = 0
            myMIgrationdata.SalesReturnVchID = 0
        End If
    End Sub
    ''' <summary>
    ''' Enter runs the same lookup as the text box's own button.
    ''' </summary>
    Private Sub txtSearchReturn_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchReturn.KeyDown
        If e.KeyCode = Keys.Enter Then txtSearchReturn_TButtonClick(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Looks up one invoice in tblSales by exact invoice number, with single quotes doubled inside
    ''' the text. A match fills the details label and stores InvID in its Tag. No match clears the
    ''' label and sets the Tag to 0, which makes btnSearchreturn do nothing.
    ''' </summary>
    Private Sub txtSearchReturn_TButtonClick(sender As Object, e As EventArgs) Handles txtSearchReturn.TButtonClick
        Dim ssql As String
        Dim mysql = New sqlControl
        ssql = "SELECT   InvID,InvNo, InvDate, Party, MobileNo, Email, BillAmt, QtyTotal FROM  dbo.tblSales  where INVNO='" & txtSearchReturn.Text.Replace("'", "''") & "'"
        mysql.Open(ssql)
        If Not mysql.eof Then
            ' The date is shown as day, abbreviated month and four-digit year, and the bill amount
            ' with two decimals, so 1250 appears as "1250.00".
            lblReturnDetails.Text = "Inv No :  " & mysql("INvNo") & vbCrLf & "InvDate:  " & Format(CDate(mysql("InvDate")), "dd/MMM/yyyy") & vbCrLf & "Party:  " & mysql("party") & vbCrLf & "Mobile No:  " & mysql("MobileNo") & vbCrLf & "Email:  " & mysql("Email") & vbCrLf & "BillAmt:  " & Format(Val(mysql("BillAmt")), "#0.00") & vbCrLf & "QtyTotal:  " & mysql("QtyTotal")
            lblReturnDetails.Tag = mysql("INvID")
        Else
            lblReturnDetails.Text = ""
            lblReturnDetails.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' Clearing the search text also clears the found invoice, so a stale ID cannot be linked.
    ''' </summary>
    Private Sub txtSearchReturn_TextChanged(sender As Object, e As EventArgs) Handles txtSearchReturn.TextChanged
        If txtSearchReturn.Text = "" Then
            lblReturnDetails.Text = ""
            lblReturnDetails.Tag = 0
        End If
    End Sub

    ''' <summary>
    ''' The panel is only sent behind the other controls; its Visible flag is left as it is.
    ''' </summary>
    Private Sub btnCloseReturn_Click(sender As Object, e As EventArgs) Handles btnCloseReturn.Click
        panelSearchReturn.SendToBack()
    End Sub

    Private Sub lblBalance_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub lblReturnAmount_Click(sender As Object, e As EventArgs) Handles lblReturnAmount.Click

    End Sub

    ''' <summary>
    ''' btnReturn stays highlighted while a linked return has a positive amount; empty or
    ''' non-numeric text gives Val 0 and a transparent button.
    ''' </summary>
    Private Sub lblReturnAmount_TextChanged(sender As Object, e As EventArgs) Handles lblReturnAmount.TextChanged
        If Val(lblReturnAmount.Text) > 0 Then
            btnReturn.BackColor = Color.MediumAquamarine

        Else

            btnReturn.BackColor = Color.Transparent

        End If
    End Sub
    ''' <summary>
    ''' Shows the item grid in the default frmGrid instance and reports any error in a message box.
    ''' </summary>
    Private Sub btngrid_Click(sender As Object, e As EventArgs) Handles btngrid.Click
        Try

            frmGrid.Show()
            frmGrid.showgrid(dgvItem)
            frmGrid.Focus()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation)


        End Try
    End Sub

    ''' <summary>
    ''' Only parent voucher types 1 and 18 may use the pole display. For any other type the enabled
    ''' flag on mytrans is switched off, which also stops later calls to OpenClosePOledisplay for
    ''' that object. When enabled and the port is open, a blank line of display width is sent, then
    ''' the padded two-line text. Errors are ignored.
    ''' </summary>
    Private Sub WriteToPoleDisplay(MattertodisplayonFirstline As String, MattertodisplayonSecondline As String)
        Try
            If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 18 Then
            Else
                mytrans.PD_BlnPoleDisplayEnabled = False

            End If
            If mytrans.PD_BlnPoleDisplayEnabled = True Then
                If Me.SerialPort1.IsOpen Then
                    SerialPort1.WriteLine(Space(mytrans.PD_CharacterWidth))
                    Dim wtd As String = FillTextForPOleDisplay(MattertodisplayonFirstline, MattertodisplayonSecondline)
                    SerialPort1.Write(wtd)
                End If
            End If
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Cuts each text to the display width with myleft, then left-pads it with spaces to that
    ''' width, so both lines are right-aligned. With a width of 20 and a first text of "Total", the
    ''' first line is 15 spaces followed by "Total". On an exception the function returns Nothing.
    ''' </summary>
    Private Function FillTextForPOleDisplay(FirstText As String, SecondText As String)
        Try
            Dim CharactersToBeDisplayed As String = ""
            FirstText = myleft(FirstText, mytrans.PD_CharacterWidth)
            SecondText = myleft(SecondText, mytrans.PD_CharacterWidth)
            Dim PD_CharacterWidth As Integer = mytrans.PD_CharacterWidth
            CharactersToBeDisplayed = CharactersToBeDisplayed & Space(PD_CharacterWidth - Len(FirstText)) & myleft(FirstText, mytrans.PD_CharacterWidth) & Space(PD_CharacterWidth - Len(SecondText)) & myleft(SecondText, mytrans.PD_CharacterWidth)
            Return CharactersToBeDisplayed
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' The open path copies port name, baud rate, parity, data bits and stop bits from mytrans,
    ''' opens the port, and then sends spaces for two full lines to blank the screen. It then sends
    ''' the test message with a fixed second line. The close path sends a fixed farewell pair, then
    ''' closes and disposes the port. Failures appear as a tray notification.
    ''' </summary>
    Private Sub OpenClosePOledisplay(BlnOpen As Boolean)
        Try
            If mytrans.PD_BlnPoleDisplayEnabled = True Then
                If BlnOpen Then
                    SerialPort1.PortName = mytrans.PD_Port
                    SerialPort1.BaudRate = mytrans.PD_BitPerSecond

                    ' Parity arrives as its text name; a name matching none of the five cases
                    ' leaves the port's current parity.
                    Select Case mytrans.PD_Parity
                        Case "None"
                            SerialPort1.Parity = Parity.None
                        Case "Odd"
                            SerialPort1.Parity = Parity.Odd
                        Case "Even"
                            SerialPort1.Parity = Parity.Even
                        Case "Mark"
                            SerialPort1.Parity = Parity.Mark
                        Case "Space"
                            SerialPort1.Parity = Parity.Space
                    End Select
                    SerialPort1.DataBits = mytrans.PD_DataBit
                    ' The stored stop-bit setting is turned into an integer and used as a StopBits
                    ' value, so 1 selects One and 2 selects Two.
                    SerialPort1.StopBits = Convert.ToInt32(mytrans.PD_BitStop)
                    SerialPort1.Open()
                    SerialPort1.Write(Space(mytrans.PD_CharacterWidth * 2))
                    Dim wtd As String = FillTextForPOleDisplay(mytrans.PD_TestMessage, "Valnorio ERP V2.7")
                    SerialPort1.Write(wtd)
                Else
                    SerialPort1.Write(FillTextForPOleDisplay("InventoryBiz", " Valnorio Solbedex"))
                    SerialPort1.Close()

                    SerialPort1.Dispose()

                End If
            End If
        Catch ex As Exception
            NotifyIcon("Weighing Pole Display settings", ex.Message, 5000)
        End Try

    End Sub
    ''' <summary>
    ''' Opening closes any open connection first, because SerialPort refuses a PortName change while
    ''' open. Parity is fixed at None and the baud rate is not set here, so the port keeps whatever
    ''' rate it already has. Timer1 runs only between open and close, so polling happens only while
    ''' the scale is connected.
    ''' </summary>
    Private Sub OpenCloseWeighingmachine(BlnOpen As Boolean)
        Try
            If mytrans.WM_BlnWeighingMachineEnabled = True Then
                If BlnOpen Then
                    If Me.SerialPort2.IsOpen Then
                        Me.SerialPort2.Close()
                    End If
                    Me.SerialPort2.PortName = mytrans.WM_Port.ToString
                    Me.SerialPort2.Parity = Parity.None
                    Me.SerialPort2.DataBits = mytrans.WM_DataBit

                    Me.SerialPort2.StopBits = mytrans.WM_BitStop
                    Me.SerialPort2.Open()

                    Me.Timer1.Start()

                Else
                    Me.SerialPort2.Close()

                    Me.Timer1.Stop()

                End If

            End If
        Catch ex As Exception
            NotifyIcon("Weighing Machine settings", ex.Message, 5000)
        End Try


    End Sub

    ''' <summary>
    ''' DataReceived runs on a worker thread, so it only queues the received text; Timer1_Tick moves
    ''' it onto the form.
    ''' </summary>
    Private Sub SerialPort2_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort2.DataReceived
        Try
            Me.Q.Enqueue(Me.SerialPort2.ReadExisting())
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets any failing statement be skipped, for example when no control is
    ''' active. The queue is drained under a lock on Q, and each chunk is parsed with Val, keeping
    ''' only the last value. Chunks "12.5" then "12.75" leave 12.75, and Val reads a leading number,
    ''' so "1.20kg" gives 1.2.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If Me.SerialPort2.IsOpen Then
            SyncLock Q
                While (Q.Count > 0)

                    MdblWeighingmachineValue = Val(Q.Dequeue)


                End While
            End SyncLock
            ' The weight goes into the quantity box only while that box has focus, so it never
            ' overwrites a value the user is editing elsewhere.
            If Me.ActiveControl.Name = TXTqTY.Name Then
                Me.TXTqTY.Text = MdblWeighingmachineValue
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives every cell of one row the same 12-point font in the configured font name plus a
    ''' background colour. Styles 1 and 3 are italic and styles 2 and 4 are bold, each with its own
    ''' colour. Any other style number leaves the row unchanged. A new Font object is created for
    ''' each cell.
    ''' </summary>
    Private Sub StyleGridRow(ByRef Dgv As System.Windows.Forms.DataGridView, ByVal gridRow As Integer, ByVal StyleNUmbers As Integer)


        Dim ColCount As Integer

        For ColCount = 0 To Dgv.Columns.Count - 1
            Select Case StyleNUmbers
                Case 1
                    Dgv.Item(ColCount, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
                    Dgv.Item(ColCount, gridRow).Style.BackColor = Color.FromArgb(156, 194, 232)
                Case 2

                    Dgv.Item(ColCount, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
                    Dgv.Item(ColCount, gridRow).Style.BackColor = Color.FromArgb(255, 171, 116)
                Case 3

                    Dgv.Item(ColCount, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Italic)
                    Dgv.Item(ColCount, gridRow).Style.BackColor = Color.FromArgb(255, 229, 154)
                Case 4

                    Dgv.Item(ColCount, gridRow).Style.Font = New Font(My.Settings.FontName, 12, FontStyle.Bold)
                    Dgv.Item(ColCount, gridRow).Style.BackColor = Color.GhostWhite
            End Select
        Next
    End Sub


End Class
