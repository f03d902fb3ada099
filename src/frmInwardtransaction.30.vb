' Handles the inward transaction form's keyboard shortcuts, voucher cancellation and report-based
' printing. The KeyDown handler maps function keys and Escape to panel toggles or to the click
' handlers for save, hold, print, refresh, cancel and search, so those actions run the same way
' from keys and buttons. Cancelling flags the master record, resaves through SaveToDatabase and
' reloads the window. Printing loads a stored layout for the selected print scheme and passes it
' to PrintBill once per confirmed copy. Queries here go through the shared rs object.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.IO
Imports InventoryBiz.ReportDesignerNew
Partial Public Class frmInwardtransaction
    Inherits Form

    ''' <summary>
    ''' Select Case True runs only the first case whose condition holds, so the order of cases
    ''' decides which action a key gets; Shift separates pairs such as F5 save and Shift+F5 hold.
    ''' </summary>
    Private Async Sub frmtransaction_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case True
                Case e.KeyCode = Keys.Escape And Not e.Shift
                    ' Escape closes one overlay per press, checked in this order, and closes the
                    ' form only when none of these panels is open.
                    If panelExtraCharges.Visible = True Then
                        panelExtraCharges.Visible = False
                    ElseIf PanelRateCalc.Visible = True Then
                        PanelRateCalc.Visible = False
                        txtrate.Focus()
                    ElseIf panelsearch.Visible = True Then
                        panelsearch.Visible = False
                        txtSearch.Focus()
                    ElseIf panelPrintSettings.Visible = True Then
                        panelPrintSettings.Visible = False
                        txtSearch.Focus()
                    ElseIf panelHold.Visible = True Then
                        panelHold.Visible = False
                        txtSearch.Focus()
                    Else
                        Call btnClose_Click(sender, e)
                    End If

                Case e.KeyCode = Keys.F2 And Not e.Shift
                    Try
                        ' The grid's last row is treated as the blank entry row, so fewer than two
                        ' rows means no items; with 4 rows, index 2 is the last item and its Qty
                        ' cell is put into edit mode.
                        If DGVItem.Rows.Count < 2 Then
                            MsgBox("Please Add Items", vbInformation)
                            Exit Sub
                        End If

                        Dim cell As DataGridViewCell
                        cell = DGVItem.Rows(DGVItem.Rows.Count - 2).Cells("Qty")
                        DGVItem.CurrentCell = cell
                        DGVItem.BeginEdit(True) 'qty
                    Catch ex As Exception
                        MsgBox(ex.Message, vbInformation)
                    End Try

                Case e.KeyCode = Keys.F11 And Not e.Shift
                    ' F11 does nothing while the rate box has focus; otherwise it toggles the
                    ' profit panel, filling it before showing. Val turns a missing or non-numeric
                    ' tag or rate into 0.
                    If ActiveControl.Name <> txtrate.Name Then

                        If panelProfit.Visible = False Then
                            ShowItemProfit(Val(txtSearch.Tag), Val(txtrate.Text), 2)
                            tabRates.SelectedIndex = 2 'Set Selected index to Profit
                        Else
                            panelProfit.Visible = False
                        End If
                    End If


                Case e.KeyCode = Keys.F12 And Not e.Shift

                    If txtpartySearch.Enabled = True And txtpartySearch.Visible = True Then
                        txtpartySearch.Focus()
                    End If

                ' F9 opens the search panel on top and fills it from the current search text.
                Case e.KeyCode = Keys.F9 And Not e.Shift
                    txtSearch.Focus()
                    panelsearch.Visible = True
                    panelsearch.BringToFront()
                    ShowSubWindow(txtSearch.Text)

                Case e.KeyCode = Keys.F5 And Not e.Shift  'saving
                    btnSave_Click(btnSave, e)

                Case e.KeyCode = Keys.F5 And e.Shift  'holding
                    ' The hold handler receives btnSave as its sender.
                    btnHold_Click(btnSave, e)

                ' F6, F8 and F3 are ignored while the search panel is open, so those keys don't
                ' act behind it.
                Case e.KeyCode = Keys.F6 And Not e.Shift And panelsearch.Visible = False
                    Await btnPrint_Click(sender, e)

                Case e.KeyCode = Keys.F8 And Not e.Shift And panelsearch.Visible = False  'refresh
                    btnRefresh_Click(sender, e)

                Case e.KeyCode = Keys.F7 And Not e.Shift  'Cancel
                    btnCancel_Click(sender, e)

                Case e.KeyCode = Keys.F3 And Not e.Shift And panelsearch.Visible = False  'SEARCH
                    btnSearch_Click(sender, e)
                Case e.KeyCode = Keys.F4 And e.Shift  'add Party
                    mdlMain.LoadForm(mytrans.MVchType, False, 0, False, mytrans.MVchTypeID, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
                Case e.KeyCode = Keys.A And e.Shift And e.Control  'Accounts
                    If panelAccounts.Visible = False Then
                        panelAccounts.BringToFront()
                        panelAccounts.Visible = True
                    Else
                        panelAccounts.SendToBack()
                        panelAccounts.Visible = False
                    End If
                Case e.KeyCode = Keys.PageUp
                    ' The form is disabled while the previous or next invoice loads, so keys and
                    ' clicks can't act on a half-loaded voucher; DoEvents lets the disabled state
                    ' and the reloaded form repaint before and after.
                    Me.Enabled = False
                    Application.DoEvents()
                    UPDOWNINVOICES(True) 'previous
                    Me.Enabled = True
                    Application.DoEvents()
                Case e.KeyCode = Keys.PageDown
                    Me.Enabled = False
                    Application.DoEvents()
                    UPDOWNINVOICES(False) 'next
                    Me.Enabled = True
                    Application.DoEvents()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
        End Try
    End Sub

    Private Async Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            ' Cancellation needs an open voucher in edit mode, an enabled Cancel button, the
            ' CancelEntry permission for this voucher type and a Yes answer, checked in that
            ' order.
            If mytrans.BlnEditMode = True Then
                If btnCancel.Enabled = True Then
                    If CheckUserPermission(UserActivity.CancelEntry, MVchTypeID & "Key", False, "") = True Then
                        If MsgBox("Are you sure you want to cancel this Voucher", vbQuestion + vbYesNo) = vbYes Then
                            Try
                                ' The steps run in order: flag the master row cancelled by InvID,
                                ' resave with the "Cancel" mode held in MSTRhold, remove this
                                ' voucher's rows from tblvoucher by refid and voucher type, then
                                ' reload an empty window. A failure stops the remaining steps and
                                ' shows the error, but the notification check below still runs.
                                rs.Execute("Update " & StrMastertableName & " set cancelled=1 where InvID=" & Val(txtVchNo.Tag))
                                MSTRhold = "Cancel"
                                Await SaveToDatabase("Cancel", False)
                                rs.Execute("Delete from tblvoucher where refid=" & Val(txtVchNo.Tag) & " and vchtypeID=" & mytrans.MVchTypeID)
                                LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
                            Catch ex As Exception
                                MsgBox(ex.Message, MsgBoxStyle.Critical)
                            End Try

                            ' The notification depends on the record count left in the shared rs
                            ' after the steps above.
                            If rs.RecordCount > 0 Then
                                mdlMain.NotifyIcon("Voucher Cancel", "Voucher cancelled", 5000)
                            End If
                        End If
                    End If
                End If
            Else
                mdlMain.NotifyIcon("Voucher Cancel", "Please open a voucher to Cancel", 5000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
        End Try
    End Sub

    Private Async Function ShowWindowsPrint(ByVal BlnTestPrint As Boolean) As Task 'System.Threading.Tasks

        Try

            Dim Newtemplatefile As Boolean = False
            ' The voucher type and the selected print scheme name pick the stored layout; single
            ' quotes are doubled so the name stays a valid SQL literal.
            Dim FinalTemplatefile As String = "C:\DCSData\Report1.rdlc"
            Dim ReportName As String = cmbPrintScheme1.Text
            rs.Open("Select ReportData from tblreportxml where vchtypeid =" & mytrans.MVchTypeID & " and reportname='" & ReportName.Replace("'", "''") & "'")
            ' No row, or a null or empty ReportData, marks the template as new for PrintBill;
            ' otherwise the stored layout is written to the template path that PrintBill receives.
            If rs.eof Then
                Newtemplatefile = True
            Else
                Dim datarow As DataRow = rs.sqlDT.Rows(0)
                Dim strDataXML As String = IIf(IsDBNull(datarow("ReportData")), "", datarow("ReportData"))

                If strDataXML = "" Then
                    Newtemplatefile = True
                Else
                    Dim sw As New StreamWriter(FinalTemplatefile)
                    Await sw.WriteLineAsync(strDataXML)
                    sw.Close()
                End If
            End If

            ' Copy counts below 2, including 0, print once as copy 1; with 3 copies the user is
            ' asked about copies 1, 2 and 3, and each Yes prints with that copy number.
            If mytrans.BLNPRINTCONFIRMATION = True Then  'normal
                If mytrans.IntPrintCopies < 2 Then
                    Await PrintBill(Newtemplatefile, FinalTemplatefile, ReportName, BlnTestPrint, "Printer", "", 1)
                Else

                    For i = 1 To mytrans.IntPrintCopies
                        If MsgBox("Do you want to print Copy [" & i & "]", vbQuestion + vbYesNo) = vbYes Then
                            Await PrintBill(Newtemplatefile, FinalTemplatefile, ReportName, BlnTestPrint, "Printer", "", CInt(i))
                        End If
                    Next
                End If
            ElseIf mytrans.BLNPRINTIMMEDIATELY Or BlnTestPrint Or mytrans.BLNSHOWPREVIEW Then  'without confirmation
                If mytrans.IntPrintCopies < 2 Then
                    Await PrintBill(Newtemplatefile, FinalTemplatefile, ReportName, BlnTestPrint, "Printer", "", 1)
                Else
                    For i = 1 To mytrans.IntPrintCopies
                        If MsgBox("Do you want to print Copy [" & i & "]", vbQuestion + vbYesNo) = vbYes Then
                            Await PrintBill(Newtemplatefile, FinalTemplatefile, ReportName, BlnTestPrint, "Printer", "", CInt(i))
                        End If
                    Next
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
