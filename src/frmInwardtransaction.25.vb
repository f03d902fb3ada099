' Runs part of the inward voucher entry screen: it shows button tooltips, offers to create a
' customer ledger when a new party's mobile number is entered, and loads batch lists for the
' chosen item and unit. It also drives two serial devices using settings held in the shared
' mytrans object. SerialPort1 sends two right-aligned lines to a pole display. SerialPort2 reads a
' weighing machine: OpenCloseWeighingmachine(True) must open the port and start Timer1 first, then
' DataReceived queues raw text in Q, and each Tick drains Q into MdblWeighingmachineValue and
' copies it into txtQty.
Imports System.ComponentModel

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows or collapses the second column of tlpItemGRid according to
    ''' mytrans.blnShowItemCalcGrid. A width of 150 shows dgvItemMaster, and a width of 0 plus
    ''' Visible False hides it without removing the column.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs)
        Try
            If mytrans.blnShowItemCalcGrid = True Then
                Me.tlpItemGRid.ColumnStyles(1).Width = 150
                Me.dgvItemMaster.Visible = True
            Else
                Me.tlpItemGRid.ColumnStyles(1).Width = 0
                Me.dgvItemMaster.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub chkshowhide_CheckedChanged(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Sets the tooltip on each hover. The hover handlers below follow the same pattern, and
    ''' SetToolTip replaces any earlier text for that control, so repeated hovers do not stack.
    ''' </summary>
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnSave, "Save this voucher F5 is the keybord shortcut")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnHold_MouseHover(sender As Object, e As EventArgs) Handles btnHold.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnHold, "Hold this voucher without Full Saving. Shift+F5 is the keybord shortcut")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnHold_MouseMove(sender As Object, e As MouseEventArgs) Handles btnHold.MouseMove
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnSearch, "Click here to show search window")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnPrevious_MouseHover(sender As Object, e As EventArgs) Handles btnPrevious.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnPrevious, "Click here to show previous entry")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnNext_MouseHover(sender As Object, e As EventArgs) Handles btnNext.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnNext, "Click here to show next entry")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnExcel_MouseHover(sender As Object, e As EventArgs) Handles btnExcel.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnExcel, "Click here to Export this voucher to PDF or Excel")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub btnPartyNew_MouseHover(sender As Object, e As EventArgs) Handles btnPartyNew.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnPartyNew, "Click here to create new customer/ supplier")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnPartyEdit_MouseHover(sender As Object, e As EventArgs) Handles btnPartyEdit.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnPartyEdit, "Click here to create Edit customer/ supplier")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnFill_MouseHover(sender As Object, e As EventArgs) Handles btnFill.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnFill, "Click here add values to grid")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub btnConvert_MouseHover(sender As Object, e As EventArgs) Handles btnConvert.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnConvert, "Convert other vouchers such as Order,Estimate,Quotation into Sales")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub btnPrint_Mousehover(sender As Object, e As EventArgs) Handles btnPrint.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnPrint, "Click here to print the invoice.F6 is the keyboard shortcut")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnCancel_MouseHover(sender As Object, e As EventArgs) Handles btnCancel.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnCancel, "Click here to cancel the invoice.F7 is the keyboard shortcut")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Parent voucher types 3, 4, 5, 6, 14, 15, 18 and 1005 do nothing here. Every other type needs
    ''' mytrans.strNoteVchTypeIDS before it can list note voucher types and load convertible
    ''' vouchers.
    ''' </summary>
    Private Sub btnNotesProcessing_Click(sender As Object, e As EventArgs) Handles btnNotesProcessing.Click
        Try
            If MParentVchTypeID = 3 Or MParentVchTypeID = 4 Or MParentVchTypeID = 18 Or MParentVchTypeID = 14 Or MParentVchTypeID = 15 _
            Or MParentVchTypeID = 5 Or MParentVchTypeID = 6 Or MParentVchTypeID = 1005 Then
            Else
                ' strNoteVchTypeIDS is pasted directly into the IN (...) clause below, so it must
                ' be a comma-separated list of numeric IDs such as "7,8". An empty value would
                ' give invalid SQL, so it is stopped here.
                If mytrans.strNoteVchTypeIDS = "" Then
                    MsgBox("Please goto vchtype Settings and select concerned delivery note/receipt Note Voucher types ro proceed")
                    Exit Sub
                End If
                ' The combo is cleared first so that it reflects only the note types loaded by
                ' this click.
                cmbVchtype.Items.Clear()
                loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,parentID from tblvchtype where vchtypeID in(" & mytrans.strNoteVchTypeIDS & ")", False, False, True, False)
                LOADCONVERTVOUCHERS("", "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnVersion_MouseHover(sender As Object, e As EventArgs)
    End Sub

    Private Sub txtGSTNo_Validating(sender As Object, e As CancelEventArgs) Handles txtGSTNo.Validating
    End Sub
    ''' <summary>
    ''' Takes the next LID from GetMaxID and inserts a ledger row with that explicit ID. The row
    ''' gets the given name, alias code, email, mobile, GSTN (stored in the Fax column) and address,
    ''' with fixed defaults for the remaining columns. On success it returns the new ID; on failure
    ''' it returns 0.
    ''' </summary>
    Private Function CReateCustomer(CustCode As String, CustName As String, email As String, mobilno As String, GSTN As String, Address As String) As Long
        Try
            Dim mcmd As New sqlControl
            Dim lid As Long
            lid = GetMaxID("tblledger", "LID", "", "")
            Try
                ' Each text argument has single quotes doubled so it fits inside a SQL literal,
                ' e.g. O'Neil becomes O''Neil. LastUpdateDate and LastUpdateTime come from Now,
                ' formatted as dd/MMM/yyyy and HH:mm:ss.
                mcmd.Open(" Insert Into tblledger (lid,Lname,LaliasName,CreditDays,targetAmt,eMAILaDDRESS,PHONE,Mobileno,OpBalance,DiscPer,Fax,address,Blnbank,Type,ActiveStatus,DOB,BlnWallet ,blnCoupon ,TransComn,blnSMSWelcome,DLNO ,TDS ,AreaID,PLId,GroupName,AccountGroupId,BlnBillwise,LedgerNameUnicode,LedgerAliasNameUnicode,ContactPerson,StateId,HSNCODE,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,TaxParameter,HSNID,BankAccountNo,BankIFSCCode,BankNote,WhatsAppNo,Entrydate,CustomerCardID,UserID,SystemName,LastUpdateDate,LastUpdateTime)  " &
                " values (" & lid & ",'" & CustName.Replace("'", "''") & "','" & CustCode.Replace("'", "''") & "',0,0,'" & email.Replace("'", "''") & "','','" & mobilno.Replace("'", "''") & "',0,0 ,'" & GSTN.Replace("'", "''") & "','" & Address.Replace("'", "''") & "',0,'Debit (Customers, Assets)',1,'14-Dec-2018',0,0,0,0,'','0',1,1,'CUSTOMER','10',0,N'',N'','',32,'Not Applicable-Not App',0,0,0,'DEFAULT',-1 , 0 , '', '',0,'14-Dec-2018 12:19:59',0,1 , '" & DCSApp.UserName.Replace("'", "''") & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "')")
                CReateCustomer = lid
                Return lid
            Catch ex As Exception
                MsgBox("Failed to create this customer. abrting customer creation", MsgBoxStyle.Critical)
                ' Nothing assigned to a Long is 0, so callers get 0 on failure. That fails the >
                ' 102 check in txtMobileNo_Validating.
                CReateCustomer = Nothing

            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

    ''' <summary>
    ''' Runs only for parent voucher type 1, and only when both a mobile number and a party name are
    ''' present. txtMobileNo.Tag holds the ledger ID, and a value of 102 or less is treated as no
    ''' existing customer.
    ''' </summary>
    Private Sub txtMobileNo_Validating(sender As Object, e As CancelEventArgs) Handles txtMobileNo.Validating
        Try
            If mytrans.MParentVchTypeID = 1 Then
                If txtMobileNo.Text = "" Then Exit Sub

                If txtpartySearch.Text = "" Then Exit Sub

                ' An empty Tag gives Val 0, so the prompt appears. If the user accepts and
                ' CReateCustomer returns, say, 150, the Tag becomes 150 and later validations skip
                ' the prompt.
                If Val(txtMobileNo.Tag) <= 102 Then
                    If txtMobileNo.Text & txtGSTNo.Text <> "" Then
                        Dim NewLedgerID As Long
                        If MsgBox("This is a new customer do you want to create this customer now? ", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            NewLedgerID = CReateCustomer(txtpartySearch.Text, txtpartySearch.Text, "", txtMobileNo.Text, txtGSTNo.Text, "")
                            ' The Tag is updated only for a real new ID. A failed insert returns 0
                            ' and leaves the Tag unchanged, so the prompt appears again next time.
                            If NewLedgerID > 102 Then
                                txtMobileNo.Tag = NewLedgerID
                            End If
                            txtSearch.Focus()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtrate_Validated(sender As Object, e As EventArgs) Handles txtrate.Validated, txtSrate1.Validated, txtSrate2.Validated, txtSrate3.Validated, _
        txtSrate4.Validated, txtSrate5.Validated, txtSrate1Per.Validated, txtSrate2Per.Validated, txtSrate3Per.Validated, txtSrate4Per.Validated, txtSrate5Per.Validated

    End Sub
    ''' <summary>
    ''' For any parent type other than 1 or 18, this clears PD_BlnPoleDisplayEnabled in the shared
    ''' mytrans settings, so later calls to OpenClosePOledisplay also see the display as disabled.
    ''' Serial errors are swallowed, so a display fault never interrupts billing.
    ''' </summary>
    Private Sub WriteToPoleDisplay(ByVal MattertodisplayonFirstline As String, ByVal MattertodisplayonSecondline As String)
        Try
            If mytrans.MParentVchTypeID = 1 Or mytrans.MParentVchTypeID = 18 Then
            Else
                mytrans.PD_BlnPoleDisplayEnabled = False
            End If
            If mytrans.PD_BlnPoleDisplayEnabled = True Then
                If SerialPort1.IsOpen Then
                    ' Writes a line of PD_CharacterWidth spaces before the two-line text.
                    SerialPort1.WriteLine(Space(mytrans.PD_CharacterWidth))
                    Dim strtoWrite As String = FillTextForPOleDisplay(MattertodisplayonFirstline, MattertodisplayonSecondline)
                    SerialPort1.Write(strtoWrite)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Pads each text on the left with PD_CharacterWidth minus its length in spaces, so it is
    ''' right-aligned. The two lines are joined into one string of twice the width. Example: width
    ''' 20 and "Total 45.00" (11 chars) gives 9 spaces then the text. Returns Nothing if an
    ''' exception occurs.
    ''' </summary>
    Private Function FillTextForPOleDisplay(ByVal FirstText As String, ByVal SecondText As String)
        Try
            Dim outtext As String = ""

            FirstText = myleft(FirstText, mytrans.PD_CharacterWidth)
            SecondText = myleft(SecondText, mytrans.PD_CharacterWidth)

            With mytrans
                outtext = outtext & Space(.PD_CharacterWidth - Len(FirstText)) & myleft(FirstText, .PD_CharacterWidth) & _
                Space(.PD_CharacterWidth - Len(SecondText)) & myleft(SecondText, .PD_CharacterWidth)
            End With
            Return outtext
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' When opening, configures SerialPort1 from the PD_ settings, sends twice the width in spaces,
    ''' then the test message and a fixed second line. When closing, sends a closing message before
    ''' Close and Dispose. Does nothing when the display is disabled.
    ''' </summary>
    Private Sub OpenClosePOledisplay(ByVal BlnOpen As Boolean)
        Try
            If mytrans.PD_BlnPoleDisplayEnabled = True Then
                If BlnOpen Then
                    SerialPort1.PortName = mytrans.PD_Port
                    SerialPort1.Parity = IO.Ports.Parity.None
                    SerialPort1.DataBits = mytrans.PD_DataBit
                    ' Convert.ToInt32 means PD_BitStop must hold the numeric StopBits value: 0
                    ' None, 1 One, 2 Two, 3 OnePointFive.
                    SerialPort1.StopBits = System.Convert.ToInt32(mytrans.PD_BitStop)
                    SerialPort1.Open()

                    SerialPort1.Write(Space(mytrans.PD_CharacterWidth * 2))
                    Dim strtoWrite As String = FillTextForPOleDisplay(mytrans.PD_TestMessage, "InventoryBiz Valnorio Solbedex")
                    SerialPort1.Write(strtoWrite)
                Else
                    SerialPort1.Write(FillTextForPOleDisplay("InventoryBiz", " Valnorio Solbedex"))


                    SerialPort1.Close()
                    SerialPort1.Dispose()
                End If
            End If

        Catch ex As Exception
            NotifyIcon("Weighing Machine settings", ex.Message, 5000)
        End Try
    End Sub
    ''' <summary>
    ''' Starts Timer1 only after SerialPort2 opens and stops it on close, so Tick runs only while
    ''' the weighing port is in use. Does nothing when WM_BlnWeighingMachineEnabled is off.
    ''' </summary>
    Private Sub OpenCloseWeighingmachine(ByVal BlnOpen As Boolean)
        Try
            If mytrans.WM_BlnWeighingMachineEnabled = True Then
                If BlnOpen Then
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
    ''' DataReceived is raised on a thread-pool thread, so this handler only queues the raw text.
    ''' Timer1_Tick reads the queue later on the UI thread, where txtQty can be changed.
    ''' </summary>
    Private Sub SerialPort2_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort2.DataReceived
        Try
            Q.Enqueue(SerialPort2.ReadExisting())
        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Drains every queued chunk, but only the last one, parsed with Val, is kept. Val reads
    ''' leading digits, so "12.345kg" gives 12.345, while text that starts with a letter gives 0.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next

        If SerialPort2.IsOpen = True Then
            SyncLock Q
                While Q.Count > 0
                    MdblWeighingmachineValue = Val(Q.Dequeue())

                End While

            End SyncLock
            ' The reading goes into the quantity box only while txtQty has focus, so other fields
            ' are never overwritten.
            If Me.ActiveControl.Name <> txtQty.Name Then
                Exit Sub
            End If


            ' MdblWeighingmachineValue keeps its value between ticks. It is rewritten into txtQty
            ' on every tick while txtQty has focus, not only when new data arrives.
            txtQty.Text = MdblWeighingmachineValue

        End If

    End Sub

    ''' <summary>
    ''' Looks at column 2 of the last row and calls AddRow when it has text. A null cell value makes
    ''' ToString throw, the exception is swallowed, and no row is added.
    ''' </summary>
    Private Sub DGVItem_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DGVItem.RowsAdded
        Try
            If Me.DGVItem.Item(2, Me.DGVItem.Rows.Count - 1).Value.ToString <> "" Then
                AddRow(Me.DGVItem)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnExtra_Click(sender As Object, e As EventArgs) Handles btnExtra.Click
        Try
            ' The panel is shown and brought in front of the other controls. The close button
            ' sends it to the back instead of hiding it.
            PanelExtraDetails.Show()
            PanelExtraDetails.BringToFront()
            PanelExtraDetails.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub btnCloseExtraBillDetails_Click(sender As Object, e As EventArgs) Handles btnCloseExtraBillDetails.Click
        Try

            PanelExtraDetails.SendToBack()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Sub

    Private Sub btnExtra_MouseHover(sender As Object, e As EventArgs) Handles btnExtra.MouseHover
        Try
            ToolTip1.SetToolTip(Me.btnExtra, "Click here to Enter extra Delivery details")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Sub

    ''' <summary>
    ''' Passes the current voucher type and voucher date into fields of the frmCounterClosing
    ''' default instance before showing it modally. The cursor is reset on both the normal path and
    ''' the error path.
    ''' </summary>
    Private Sub btnmyreport_Click(sender As Object, e As EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            frmCounterClosing.MVchTypeID = mytrans.MVchTypeID
            frmCounterClosing.mvchdate = dtpVchDate.Value
            frmCounterClosing.ShowDialog()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Asks for a net value and works out the rate as net divided by quantity, to two decimals.
    ''' Example: net 250 with qty 4 gives 62.50. A cancelled InputBox returns "", so the net becomes
    ''' 0 and the rate 0.00.
    ''' </summary>
    Private Sub txtNetAmount_Click(sender As Object, e As EventArgs) Handles txtNetAmount.Click
        Try
            Dim mrate As Double
            mrate = Val(InputBox("Enter net value", "Autocalulate Rate if qty is given", ""))
            txtNetAmount.Text = mrate
            ' A zero or blank quantity becomes 1, so the division never uses zero.
            If Val(txtQty.Text) = 0 Then
                txtQty.Text = 1
            End If

            txtrate.Text = Format(Val(Val(txtNetAmount.Text) / Val(txtQty.Text)), "#0.00")
        Catch ex As Exception


        End Try
    End Sub

    Private Sub txtvchnoPrefix_MouseHover(sender As Object, e As EventArgs) Handles txtvchnoPrefix.MouseHover

    End Sub

    Private Sub txtvchnoPrefix_TextChanged(sender As Object, e As EventArgs) Handles txtvchnoPrefix.TextChanged

    End Sub

    Private Sub cmbUnit_GotFocus(sender As Object, e As EventArgs) Handles cmbUnit.GotFocus
        Try

            ' Sending F4 opens the unit list as soon as the combo gets focus.
            SendKeys.Send("{F4}")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Loads batches for the current item and unit from vwstockqty, sorted by BatchUnique. It exits
    ''' without loading when no unit is selected, when the item Tag is 0, or when cboBatch.Tag
    ''' already equals "itemTag-unitID" (e.g. "57-3" for item 57, unit 3).
    ''' </summary>
    Private Sub cboBatch_GotFocus(sender As Object, e As EventArgs) Handles cboBatch.GotFocus

        'If batch is already cached then no need to refill data for that item   <-------
        On Error Resume Next

        If Me.cmbUnit.SelectedIndex < 0 Then Exit Sub

        If Me.cboBatch.Tag.ToString = Me.txtItemName.Tag & "-" & Me.cmbUnit.ItemData(Me.cmbUnit.SelectedIndex).ToString Then Exit Sub


        If Val(Me.txtItemName.Tag) = 0 Then Exit Sub
        Dim unitid As String = ""

        Dim blnhidecomboBatch As Boolean

        ' With a single unit there is no unit filter and the <AutoBatch> entry may be added. With
        ' several units, the query is filtered by the selected unit ID and no <AutoBatch> entry is
        ' added.
        If cmbUnit.Items.Count = 1 Then
            blnhidecomboBatch = False
            unitid = ""
        Else
            blnhidecomboBatch = True

            If Not Me.cmbUnit.SelectedIndex < 0 Then
                unitid = " and unitid= " & Me.cmbUnit.ItemData(Me.cmbUnit.SelectedIndex)
            End If

        End If

        loadcontrol(Me.cboBatch, "SELECT        ItemStockID, BatchUnique, UnitID         FROM dbo.vwstockqty WHERE        (ItemStockID > 0) and itemID=" & Val(Me.txtItemName.Tag) & unitid & "   Order by BatchUnique", False, False, False, False)
        If Not blnhidecomboBatch Then
            ' The batch-mode comparison ignores case. In "BoardRate Product Single Barcode" mode
            ' no <AutoBatch> entry is added.
            If Me.lblbatchMode.Text.ToUpper <> "BoardRate Product Single Barcode".ToUpper Then cboBatch.AddItem("<AutoBatch>", 0, "", 0)
        End If
        SendKeys.Send("{F4}")


    End Sub

    ''' <summary>
    ''' For parent type 5, item details are not refilled. For other types, fillItemSub is called
    ''' with the batch text. In both cases lblBatch shows the chosen batch whenever the text is not
    ''' empty.
    ''' </summary>
    Private Sub cboBatch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBatch.SelectedIndexChanged
        Try
            If Me.cboBatch.Text.ToString <> "" Then
                If mytrans.MParentVchTypeID = 5 Then

                Else
                    fillItemSub("", 0, 0, "", False, Me.cboBatch.Text.ToString, True)
                End If

                Me.lblBatch.Text = Me.cboBatch.Text
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Sub


End Class
