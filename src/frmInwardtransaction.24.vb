' Runs the conversion, messaging and grid helpers of the inward transaction form. The conversion
' option buttons fill cmbVchtype with voucher types from the ID lists on mytrans, then call
' LOADCONVERTVOUCHERS with empty filters. For outgoing messages, GetEmailIDwithPassword reads
' credentials and a template from tblMessagingMaster, createOrginalMessagingBody fills the
' template's tokens from the form's controls, and APIDataReplacement builds the request string
' from both, sending it at once for every channel except SMS. The remaining handlers keep stock
' quantities, totals, tooltips, party lookup and duplicate voucher numbers in step with what the
' user edits.
Imports InventoryBiz.mdlmain
Imports InventoryBiz.mdlFunctions
Imports DCSCustomControls
Imports BSDateLibrary
Imports System.Web
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports PJLControls
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Drawing.Text
Imports VB = Microsoft.VisualBasic
Imports System.Net.WebRequestMethods

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows panelHold centred near the top at three quarters of the form's width; for example, a
    ''' form 1200 wide gives a panel 900 wide with Left 150. The cursor is reset on both the success
    ''' and the error path.
    ''' </summary>
    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            panelHold.Visible = True
            panelHold.BringToFront()
            panelHold.BackColor = My.Settings.MyContrastColor
            panelHold.Top = 2
            panelHold.Width = CInt(Me.Width * (3 / 4))
            panelHold.Left = CInt((Me.Width - panelHold.Width) / 2)
            ' Only when no source vouchers have been picked yet, the combo is narrowed to the
            ' current voucher type and the cancelled filter is switched on.
            If lblSelectedVChIDS.Text = "" Then
                cmbVchtype.Items.Clear()
                cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, "", -1)
                cmbVchtype.SelectItem(mytrans.MVchTypeID)
                btnCancelledShow.Checked = True
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOrder_CheckedChanged(sender As Object, e As EventArgs) Handles btnOrder.CheckedChanged
        Try
            ' For these parent voucher type IDs the handler returns silently, leaving the combo
            ' and the loaded vouchers as they were.
            If MParentVchTypeID = 1005 Or MParentVchTypeID = 3 Or MParentVchTypeID = 4 Or MParentVchTypeID = 18 Or MParentVchTypeID = 14 Or MParentVchTypeID = 15 Then Exit Sub
            ' An empty ID list means no order voucher types are configured. The user is told and
            ' nothing is loaded. A non-empty list is placed directly inside IN(...), so it must
            ' already be comma-separated numeric IDs.
            If mytrans.strOrderVchTypeIDS = "" Then
                MsgBox("Please goto vchtype Settings and select concerned Order Voucher types to proceed", MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                cmbVchtype.Items.Clear()
                loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,ParentID from tblvchtype where vchtypeID in(" & mytrans.strOrderVchTypeIDS & ")", False, False, True, False)
                LOADCONVERTVOUCHERS("", "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Selecting a type only forwards to BtnAllShow_CheckedChanged, whose body in this class is
    ''' empty.
    ''' </summary>
    Private Sub cmbVchtype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVchtype.SelectedIndexChanged
        Try
            BtnAllShow_CheckedChanged(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as btnOrder_CheckedChanged, using the quotation ID list, but it has
    ''' no parent-type guard and does not clear the combo before loadcontrol.
    ''' </summary>
    Private Sub btnQuotation_CheckedChanged(sender As Object, e As EventArgs) Handles btnQuotation.CheckedChanged
        Try
            If mytrans.strQuotationVchTypeIDS = "" Then
                MsgBox("Please goto vchtype Settings and select concerned Order Voucher types ro proceed", MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,parentID from tblvchtype where vchtypeID in(" & mytrans.strQuotationVchTypeIDS & ")", False, False, True, False)
                LOADCONVERTVOUCHERS("", "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The label is changed before the check, so it reads "Source Voucher Type" even when the
    ''' handler exits. The loaded types come from a fixed set of parent IDs, not from
    ''' strNoteVchTypeIDS; that string only decides whether to continue.
    ''' </summary>
    Private Sub btntransform_CheckedChanged(sender As Object, e As EventArgs) Handles btntransform.CheckedChanged
        Try
            lblSearchVchtype.Text = "Source Voucher Type"
            If mytrans.strNoteVchTypeIDS = "" Then
                MsgBox("Please goto vchtype Settings and select concerned Order Voucher types ro proceed", MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,ParentID from tblvchtype where ParentID in (1,2,3,4,5,6,7,16 ) ", False, False, True, False)
                LOADCONVERTVOUCHERS("", "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub btnholdshow_Click(sender As Object, e As EventArgs) Handles btnholdshow.Click
        ' Errors are ignored line by line. The click is acted on only when the button itself holds
        ' focus.
        On Error Resume Next
        If Me.ActiveControl.Name <> btnholdshow.Name Then
            Exit Sub
        End If
        cmbVchtype.Items.Clear()
        cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, mytrans.MVchType, -1) 'Force to Show Hold For that voucher type which we have selected
        cmbVchtype.SelectedIndex = 0
        LOADCONVERTVOUCHERS("", "")
    End Sub

    ''' <summary>
    ''' Replaces each known token in turn and leaves unknown tokens untouched. For example, "Bill
    ''' &lt;INVNO&gt; for &lt;AMOUNT&gt;" with prefix "S/", number "12" and balance "500.00" becomes
    ''' "Bill S/12 for 500.00". If an error occurs, the message is shown and strOrginalMessage keeps
    ''' whatever had been replaced so far.
    ''' </summary>
    Public Sub createOrginalMessagingBody(ByVal StrMessageBody As String, ByRef strOrginalMessage As String)
        Try

            strOrginalMessage = StrMessageBody
            ' Prefix and number are joined with no separator.
            strOrginalMessage = strOrginalMessage.Replace("<INVNO>", txtvchnoPrefix.Text & txtVchNo.Text)
            ' CStr formats the DateTime with the current culture and may include the time part.
            strOrginalMessage = strOrginalMessage.Replace("<INVDATE>", CStr(dtpVchDate.Value))
            strOrginalMessage = strOrginalMessage.Replace("<AMOUNT>", lblBalance.Text)
            strOrginalMessage = strOrginalMessage.Replace("<MOBNO>", txtMobileNo.Text)
            strOrginalMessage = strOrginalMessage.Replace("<VOUCHERNAME>", mytrans.MVchType)
            ' <PARTY> cannot match inside <PARTYNAME> because the closing bracket differs, so both
            ' tokens get the party text.
            strOrginalMessage = strOrginalMessage.Replace("<PARTY>", txtpartySearch.Text)
            strOrginalMessage = strOrginalMessage.Replace("<PARTYNAME>", txtpartySearch.Text)
            ' These tokens are removed, so templates that use them send blanks in their place.
            strOrginalMessage = strOrginalMessage.Replace("<PREVBALAMOUNT>", "")
            strOrginalMessage = strOrginalMessage.Replace("<CURBALAMT>", "")
            strOrginalMessage = strOrginalMessage.Replace("<NARRATION>", txtNarration.Text)
            strOrginalMessage = strOrginalMessage.Replace("<CHEQNO>", "")
            strOrginalMessage = strOrginalMessage.Replace("<CHEQDATE>", "")
            strOrginalMessage = strOrginalMessage.Replace("<INVOICEDOWNLOADLINK>", "")

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the ByRef outputs from the first tblMessagingMaster row for the channel named by
    ''' strType ("EMAIL", "SMS" or "WHATSAPP"). If no row matches, all outputs are cleared. A zero
    ''' voucher type or an unrecognised strType leaves the outputs as the caller passed them, but
    ''' rs.Close still runs.
    ''' </summary>
    Private Sub GetEmailIDwithPassword(strType As String, IntVchTypeId As Integer, ByRef strEmailAddress As String, ByRef StrEmailPassword As String, ByRef StrMessageBody As String, Optional ByRef StrSubject As String = "", Optional ByRef StrAPI As String = "")
        Try
            Dim rs As New sqlControl
            If Not Val(IntVchTypeId) = 0 Then
                If strType = "EMAIL" Then
                    ' The ID is written inside quotes within IN, so it matches only rows whose
                    ' vchtypeids value equals that single ID as text.
                    rs.Open("Select UserName, Password ,MessageBody,MessageSubject from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'Gmail Sharing Settings' and API= 'Email' and SendingScenarios = 'On Making Transaction'")
                    If Not rs.eof() Then
                        strEmailAddress = rs("UserName").ToString
                        StrEmailPassword = rs("Password").ToString
                        StrMessageBody = rs("MessageBody".ToString)
                        StrSubject = rs("MessageSubject").ToString
                        ' The email channel has no API template, so StrAPI is blanked; the SMS and
                        ' WhatsApp branches blank the subject instead.
                        StrAPI = ""
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                ElseIf strType = "SMS" Then
                    rs.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'SMS ( Short Messaging Service) API'  and SendingScenarios = 'On Making Transaction'")
                    If Not rs.eof() Then
                        strEmailAddress = rs("UserName").ToString
                        StrEmailPassword = rs("Password").ToString
                        StrMessageBody = rs("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = rs("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                ElseIf strType = "WHATSAPP" Then
                    rs.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'WhatsApp Messaging App API' and SendingScenarios = 'On Making Transaction'")
                    If Not rs.eof() Then
                        strEmailAddress = rs("UserName").ToString
                        StrEmailPassword = rs("Password").ToString
                        StrMessageBody = rs("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = rs("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                End If
            End If

            rs.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Both branches build the message body with createOrginalMessagingBody before filling the API
    ''' template. The SMS branch only returns the filled string. The other branch also calls
    ''' getresponse with it. If an error occurs, the message is shown and the function returns
    ''' whatever value had been assigned before the failure.
    ''' </summary>
    Private Function APIDataReplacement(strSMSorWhatsapp As String, API As String, StrMessage As String, Optional StrUserName As String = "", Optional StrPassword As String = "") As String
        Try
            Dim strOrginalMessage As String = ""
            If strSMSorWhatsapp = "SMS" Then
                createOrginalMessagingBody(StrMessage, strOrginalMessage)
                APIDataReplacement = ""
                APIDataReplacement = API
                APIDataReplacement = APIDataReplacement.Replace("<UserName>", StrUserName)
                APIDataReplacement = APIDataReplacement.Replace("<PASSWORD>", StrPassword)
                APIDataReplacement = APIDataReplacement.Replace("<MOBNO>", txtMobileNo.Text)
                APIDataReplacement = APIDataReplacement.Replace("<MESSAGE>", strOrginalMessage)
            Else
                createOrginalMessagingBody(StrMessage, strOrginalMessage)
                APIDataReplacement = ""
                APIDataReplacement = API
                ' "91" is prepended here, so txtMobileNo is expected to hold the number without
                ' it.
                APIDataReplacement = APIDataReplacement.Replace("<CUSTOMERMOBNO>", "91" & txtMobileNo.Text)
                APIDataReplacement = APIDataReplacement.Replace("<MESSAGE>", strOrginalMessage)
                ' Next(1, 1000) gives 1 to 999. With prefix "S", number "45" and random 37, the
                ' token becomes "S4537", so repeated sends of the same voucher usually get
                ' distinct IDs.
                Dim randomNumber As Integer = randomuid.Next(1, 1000)
                APIDataReplacement = APIDataReplacement.Replace("MSG-7321", txtvchnoPrefix.Text & txtVchNo.Text & randomNumber)
                getresponse(APIDataReplacement)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' Returns the IGSTTaxPer of the tax class whose inclusive range holds rate, or 0 when the
    ''' class row is missing. Any error, including a slab string with fewer than four segments, is
    ''' swallowed and the function returns its default of 0.
    ''' </summary>
    Private Function getSlabbasedTaxRate(slabtaxString As String, rate As Double) As Double
        Try


            'Example of slabBaseTax String format
            '0<->20<->201//21<->160<->203//161<->280<->204//281<->0<->205

            Dim strslab(4), strresults(4), arraySlabtax() As String, strResult() As String, taxclassID As Long, strRateSplited() As String
            ' Each "//" segment is "low<->high<->taxClassID". Only the first four segments are
            ' read.
            arraySlabtax = Split(slabtaxString, "//")
            strslab(0) = arraySlabtax(0)
            strslab(1) = arraySlabtax(1)
            strslab(2) = arraySlabtax(2)
            strslab(3) = arraySlabtax(3)
            Dim Newrate As Double = rate
            ' The first matching segment wins. With the example string, a rate of 150 falls in
            ' 21..160 and gives class 203. A rate of 300 matches no segment, because that
            ' segment's high value is 0, so taxclassID stays 0 and class 0 is looked up.
            For I As Long = 0 To 3
                strRateSplited = Split(arraySlabtax(I), "<->")
                If Newrate >= Val(strRateSplited(0)) And Newrate <= Val(strRateSplited(1)) Then
                    Dim intIndex As Integer = I
                    taxclassID = Val(strRateSplited(2))
                    Exit For
                End If
            Next


            Dim oRs1 As New sqlControl
            oRs1.Open("select  * from tbltaxclass where TaxClassID=" & Val(taxclassID))

            If Not oRs1.eof() Then
                getSlabbasedTaxRate = Val(oRs1.Item("IGSTTaxPer"))
                getSlabbasedTaxRate = Val(oRs1.Item("IGSTTaxPer"))
            Else
                getSlabbasedTaxRate = 0
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Opens the customer analysis form as an MDI child. It is shown before loadwindow runs and is
    ''' passed the numeric value of the mobile box's Tag.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Try
            frmCustomerAnalysis.MdiParent = frmMDIParent
            frmCustomerAnalysis.Show()
            frmCustomerAnalysis.loadwindow(Val(txtMobileNo.Tag), "")
            frmCustomerAnalysis.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnsettings_MouseHover(sender As Object, e As EventArgs) Handles btnsettings.MouseHover
        Try
            ' Runs on every hover; each call replaces the previous tooltip text.
            Me.ToolTip1.SetToolTip(Me.btnsettings, "Click here to open the settings of the Voucher")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnEdit_MouseHover(sender As Object, e As EventArgs)

    End Sub

    Private Sub btngrid_MouseHover(sender As Object, e As EventArgs) Handles btngrid.MouseHover
        Try
            Me.ToolTip1.SetToolTip(Me.btngrid, "Click here for watching Expanded View of items grid")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub dtpVchDate_ValueChanged(sender As Object, e As EventArgs) Handles dtpVchDate.ValueChanged
        ' The flood cess controls depend on the voucher date, so their visibility is re-evaluated
        ' on every date change.
        SetFloodCessVisibility()
    End Sub

    Private Sub BtnAllShow_CheckedChanged(sender As Object, e As EventArgs) Handles BtnAllShow.CheckedChanged

    End Sub

    Private Sub cmbCostCentre_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbCostCentre.KeyDown

    End Sub

    Private Sub cmbCostCentre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCostCentre.SelectedIndexChanged

    End Sub

    Private Sub cboDestCostCentre_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.KeyCode = Keys.Enter Then
                txtSearch.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub cboDestCostCentre_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgvSubMenu_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSubMenu.CellContentClick
        Try
            lblQty.Text = ""
            ' In cost-centre mode, stock is read for the first selected cell's row and the chosen
            ' cost centre. Otherwise the first selected row is used with cost centre 1.
            If DCSApp.BlnCostCentre Then
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.Item(0, dgvSubMenu.SelectedCells.Item(0).RowIndex).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)
            Else
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), 1, 0)
            End If

            ' The quantity is formatted with the amount format and mirrored into lblQoh. Errors
            ' are swallowed, which can leave lblQty empty.
            lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQty.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgvSubMenu_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvSubMenu.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Try
                    NotifyIcon("", "Please focus to search text box. you cant click enter from here", 5000)
                    ' Column 0 holds the itemstockid. Its batchunique value is put into txtSearch,
                    ' and an Enter key is sent so the search box's own Enter handling processes
                    ' it.
                    Dim StrItemStocID As Integer = Val(dgvSubMenu.Rows(dgvSubMenu.SelectedCells(0).RowIndex).Cells(0).Value.ToString)
                    txtSearch.Text = GetTableValue("tblItemStock", "batchunique", "where itemstockid=" & StrItemStocID)
                    txtSearch.Focus()
                    SendKeys.Send("{ENTER}")
                Catch ex As Exception

                End Try
                ' Suppressing the key stops the grid moving to the next row. This happens even
                ' when the lookup above failed silently.
                e.SuppressKeyPress = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub txtMobileNo_TextChanged(sender As Object, e As EventArgs) Handles txtMobileNo.TextChanged

    End Sub

    Private Sub txtpartySearch_Validated(sender As Object, e As EventArgs) Handles txtpartySearch.Validated
        Try
            ' The Tag holds the last confirmed party text. When the text has been edited away from
            ' it, FillParty searches again. An empty Tag skips the check, and a Tag of Nothing
            ' raises an error that is reported.
            If txtpartySearch.Tag.ToString() <> "" Then
                If txtpartySearch.Tag.ToString() <> txtpartySearch.Text.ToString() Then
                    FillParty(txtpartySearch.Text, "")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    ''' <summary>
    ''' Styles 1 to 3 set a 12-point font from settings and a back colour; any other number leaves
    ''' the cell unchanged.
    ''' </summary>
    Private Sub StyleGridCell(ByRef Dgv As DataGridView, gridColumn As String, gridRow As Integer, StyleNUmbers As Integer)
        Try
            Select Case StyleNUmbers
                Case 1
                    Dgv.Item(gridColumn, gridRow).Style.Font = New Drawing.Font(My.Settings.FontName, 12, FontStyle.Italic)
                    Dgv.Item(gridColumn, gridRow).Style.BackColor = Color.FromArgb(156, 194, 232)
                Case 2
                    Dgv.Item(gridColumn, gridRow).Style.Font = New Drawing.Font(My.Settings.FontName, 12, FontStyle.Bold)
                    Dgv.Item(gridColumn, gridRow).Style.BackColor = Color.FromArgb(255, 171, 116)
                Case 3
                    Dgv.Item(gridColumn, gridRow).Style.Font = New Drawing.Font(My.Settings.FontName, 12, FontStyle.Underline)
                    Dgv.Item(gridColumn, gridRow).Style.BackColor = Color.FromArgb(255, 0, 154)
            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the chosen style to every column of the row, creating a new Font per cell. Style 3
    ''' here is italic on a pale colour, unlike style 3 of StyleGridCell, and style 4 is bold on
    ''' GhostWhite.
    ''' </summary>
    Private Sub StyleGridRow(ByRef Dgv As DataGridView, gridRow As Integer, StyleNUmbers As Integer)
        Try
            For ii As Integer = 0 To Dgv.Columns.Count - 1
                Select Case StyleNUmbers
                    Case 1
                        Dgv.Item(ii, gridRow).Style.Font = New Drawing.Font(My.Settings.FontName, 12, FontStyle.Italic)
                        Dgv.Item(ii, gridRow).Style.BackColor = Color.FromArgb(156, 194, 232)
                    Case 2
                        Dgv.Item(ii, gridRow).Style.Font = New Drawing.Font(My.Settings.FontName, 12, FontStyle.Bold)
                        Dgv.Item(ii, gridRow).Style.BackColor = Color.FromArgb(255, 171, 116)
                    Case 3
                        Dgv.Item(ii, gridRow).Style.Font = New Drawing.Font(My.Settings.FontName, 12, FontStyle.Italic)
                        Dgv.Item(ii, gridRow).Style.BackColor = Color.FromArgb(255, 229, 154)
                    Case 4
                        Dgv.Item(ii, gridRow).Style.Font = New Drawing.Font(My.Settings.FontName, 12, FontStyle.Bold)
                        Dgv.Item(ii, gridRow).Style.BackColor = Color.GhostWhite
                End Select
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub DGVItem_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellLeave
        Try
            ' Rows.Count - 2 is the last data row when the grid shows a new-row line. With 5 rows,
            ' leaving row index 4 exits at once.
            If Val(DGVItem.Rows.Count - 2) < e.RowIndex Then Exit Sub


            Dim strValueEntered As String = ""
            If Not IsDBNull(DGVItem.CurrentCell.Value) Then
                strValueEntered = CStr(DGVItem.CurrentCell.Value)
            Else
                ' A DBNull cell is replaced with 0 so later arithmetic on the column sees a
                ' number.
                DGVItem.CurrentCell.Value = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DGVItem_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellValidated
        ' Errors are ignored, so the batch mode Tag is still cleared even if CALCTOTAL fails.
        ' Totals are recalculated after every validated cell.
        On Error Resume Next
        CALCTOTAL()
        DGVItem.Item(cBatchMode, e.RowIndex).Tag = ""
    End Sub

    Private Sub txtVchNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVchNo.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' In manual numbering mode, pressing Enter checks whether the full prefixed number
                ' already exists in the master table. Single quotes are doubled to keep the SQL
                ' literal intact.
                If mytrans.Numberingmode = 2 Then ' 2 if Vchnumber entered manually
                    Dim oRsAlready As New sqlControl
                    oRsAlready.Open("Select INvID,invno from " & StrMastertableName & " where INvNo='" & (txtvchnoPrefix.Text & txtVchNo.Text).Replace("'", "''") & "'")
                    If Not oRsAlready.eof() Then
                        Select Case MsgBox("An invoice with same number already exists. do you want to load it now", vbYesNo)
                            Case vbYes
                                ' Yes loads the existing invoice by its ID into this form. No
                                ' keeps the current entry, and errors are ignored.
                                LoadWindow(mytrans.MVchType, True, Val(oRsAlready.Item("INvID")), "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
                        End Select
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            ' BindSubwindow runs on the worker's thread, and any error is reported from that
            ' thread with a message box.
            BindSubwindow()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
