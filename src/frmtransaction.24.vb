' Code for the transaction form's side tools. It shows a hold/convert panel that lists source
' vouchers for conversion, filtering the voucher-type combo by order, quotation, transform or
' held-bill mode before LOADCONVERTVOUCHERS reloads the list. It fills message templates with
' voucher and party fields and builds SMS or WhatsApp request strings from the sender settings in
' tblMessagingMaster. It also looks up a slab-based tax rate, filters staff by cost centre, and
' applies agent discount and commission before CALCTOTAL recomputes. Other handlers pick item
' batches from the sub-menu grid, keep the voucher date inside the financial year and reload the
' party when its search text changes.
Imports Google.Apis.Drive.v3.Data
Imports System.Net.Mail

Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overlays panelHold at the top of the form at three quarters of the form width, centred. For
    ''' example, a form 1000 wide gives a panel 750 wide with Left 125. On any error the cursor is
    ''' still restored.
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
            ' With no vouchers already selected, the type combo is narrowed to the current voucher
            ' type only, and cancelled vouchers are set to show.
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
    Private Sub btnOrder_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnOrder.CheckedChanged
        ' For these parent voucher type IDs the order toggle does nothing at all.
        If MParentVchTypeID = 1005 Or MParentVchTypeID = 3 Or MParentVchTypeID = 4 Or MParentVchTypeID = 18 Or MParentVchTypeID = 14 Or MParentVchTypeID = 15 Then Exit Sub
        If mytrans.strOrderVchTypeIDS = "" Then
            MsgBox("Please goto vchtype Settings and select concerned Order Voucher types to proceed")
        Else
            cmbVchtype.Items.Clear()
            ' The IDs in strOrderVchTypeIDS are pasted into the IN list as they stand, so the
            ' setting must hold a comma-separated list of numeric IDs. The search list is cleared
            ' and vouchers reload with no filter.
            loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,ParentID from tblvchtype where vchtypeID in(" & mytrans.strOrderVchTypeIDS & ")", False, False, True, False)
            txtSearchVchNo.Items.Clear()
            LOADCONVERTVOUCHERS("", "")
        End If
    End Sub

    ''' <summary>
    ''' Changing the voucher type reruns the listing through the All-show handler, which keeps the
    ''' current search text as the filter.
    ''' </summary>
    Private Sub cmbVchtype_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbVchtype.SelectedIndexChanged
        BtnAllShow_CheckedChanged(sender, e)
    End Sub
    Private Sub btnQuotation_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnQuotation.CheckedChanged
        If mytrans.strQuotationVchTypeIDS = "" Then
            MsgBox("Please goto vchtype Settings and select concerned Order Voucher types ro proceed")
        Else
            ' Loads the same columns as the order mode, but here the ID list comes from
            ' strQuotationVchTypeIDS.
            loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,parentID from tblvchtype where vchtypeID in(" & mytrans.strQuotationVchTypeIDS & ")", False, False, True, False)
            txtSearchVchNo.Items.Clear()
            LOADCONVERTVOUCHERS("", "")
        End If
    End Sub
    ''' <summary>
    ''' The guard checks strNoteVchTypeIDS, but the query below filters by a fixed ParentID list and
    ''' does not use that setting.
    ''' </summary>
    Private Sub btntransform_CheckedChanged(sender As System.Object, e As EventArgs) Handles btntransform.CheckedChanged
        lblSearchVchtype.Text = "Source Voucher Type"
        If mytrans.strNoteVchTypeIDS = "" Then
            MsgBox("Please goto vchtype Settings and select concerned Order Voucher types ro proceed")
        Else
            loadcontrol(cmbVchtype, "Select vchtypeID,vchtype,ParentID from tblvchtype where ParentID in (1,2,3,4,5,6,7,16 ) ", False, False, True, False)
            txtSearchVchNo.Items.Clear()
            LOADCONVERTVOUCHERS("", "")

        End If
    End Sub
    Private Sub btnholdshow_Click(sender As System.Object, e As System.EventArgs) Handles btnholdshow.Click
        On Error Resume Next
        ' Acts only when the button itself holds focus, so a Click raised while focus is elsewhere
        ' does not reload held bills.
        If Me.ActiveControl.Name <> btnholdshow.Name Then Exit Sub
        ShowHoldBills()
    End Sub
    ''' <summary>
    ''' Narrows the type combo to the current voucher type and fills txtSearchVchNo with the open
    ''' counters of the current user on this machine. The computer name has single quotes doubled
    ''' for the SQL literal. The held vouchers are then listed.
    ''' </summary>
    Private Sub ShowHoldBills()
        On Error Resume Next
        cmbVchtype.Items.Clear()
        cmbVchtype.AddItem(mytrans.MVchType, mytrans.MVchTypeID, mytrans.MVchType, -1)
        cmbVchtype.SelectedIndex = 0
        txtSearchVchNo.Items.Clear()
        loadcontrol(txtSearchVchNo, "Select distinct counterid, SystemName from tblcountermaster where UserID=" & DCSApp.strUserID & " and systemname='" & DCSApp.StrComputerName.Replace("'", "''") & "' and blnOpen=1", False, False, True, False)

        LOADCONVERTVOUCHERS("", "")
    End Sub

    ''' <summary>
    ''' Fills a message template by plain, case-sensitive token replacement and returns the result
    ''' through strOrginalMessage. "&lt;PARTY&gt;" is replaced before "&lt;PARTYNAME&gt;" without
    ''' clashing, because the closing "&gt;" stops "&lt;PARTY&gt;" from matching inside
    ''' "&lt;PARTYNAME&gt;".
    ''' </summary>
    Public Sub createOrginalMessagingBody(StrMessageBody As String, ByRef strOrginalMessage As String)
        Try
            strOrginalMessage = StrMessageBody
            If InStr(strOrginalMessage, "<INVOICEDOWNLOADLINK>") > 0 Then
            End If
            strOrginalMessage = strOrginalMessage.Replace("<INVNO>", Me.txtvchnoPrefix.Text & Me.txtVchNo.Text)
            ' The date is turned into text by implicit conversion, so its format follows the
            ' current culture.
            strOrginalMessage = strOrginalMessage.Replace("<INVDATE>", Me.dtpVchDate.Value)
            strOrginalMessage = strOrginalMessage.Replace("<AMOUNT>", Me.lblBalance.Text)
            strOrginalMessage = strOrginalMessage.Replace("<MOBNO>", Me.txtMobileNo.Text)
            strOrginalMessage = strOrginalMessage.Replace("<VOUCHERNAME>", mytrans.MVchType)
            strOrginalMessage = strOrginalMessage.Replace("<PARTY>", Me.txtpartySearch.Text)
            strOrginalMessage = strOrginalMessage.Replace("<PARTYNAME>", Me.txtpartyName.Text)
            ' Tokens with no source on this form are blanked so they do not reach the recipient as
            ' literal placeholders.
            strOrginalMessage = strOrginalMessage.Replace("<PREVBALAMOUNT>", "")
            strOrginalMessage = strOrginalMessage.Replace("<CURBALAMT>", "")
            strOrginalMessage = strOrginalMessage.Replace("<NARRATION>", txtNarration.Text)
            strOrginalMessage = strOrginalMessage.Replace("<CHEQNO>", "")
            strOrginalMessage = strOrginalMessage.Replace("<CHEQDATE>", "")
            strOrginalMessage = strOrginalMessage.Replace("<INVOICEDOWNLOADLINK>", "")

        Catch ex As Exception
            ' On error the output keeps whatever replacements had already been made.
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the first matching tblMessagingMaster row for the channel named by strType ("EMAIL",
    ''' "SMS" or "WHATSAPP"). It returns the user name, password, body, subject and API template
    ''' through ByRef parameters. If the voucher type ID is zero or the type matches none of these,
    ''' no output is assigned, and the caller's values stay as they were.
    ''' </summary>
    Private Sub GetEmailIDwithPassword(strType As String, IntVchTypeId As Integer, ByRef strEmailAddress As String, ByRef StrEmailPassword As String, ByRef StrMessageBody As String, Optional ByRef StrSubject As String = "", Optional ByRef StrAPI As String = "")
        Try


            Dim SqlCmd As New sqlControl
            If Val(IntVchTypeId) <> 0 Then
                If strType = "EMAIL" Then
                    ' The ID is quoted as a single string, so a row matches only when vchtypeids
                    ' equals that ID as text. For example, ID 7 matches '7'.
                    SqlCmd.Open("Select UserName, Password ,MessageBody,MessageSubject from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'Gmail Sharing Settings' and API= 'Email' and SendingScenarios = " & "'" & "On Making Transaction" & "'")
                    If Not SqlCmd.eof Then
                        strEmailAddress = SqlCmd.Value("UserName").ToString
                        StrEmailPassword = SqlCmd.Value("Password").ToString
                        StrMessageBody = SqlCmd.Value("MessageBody").ToString
                        StrSubject = SqlCmd.Value("MessageSubject").ToString
                        ' E-mail rows have no API template, so it is blanked. The SMS and WhatsApp
                        ' branches blank the subject instead.
                        StrAPI = ""
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                ElseIf strType = "SMS" Then
                    SqlCmd.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'SMS ( Short Messaging Service) API'  and SendingScenarios = " & "'" & "On Making Transaction" & "'")
                    If Not SqlCmd.eof Then
                        strEmailAddress = SqlCmd.Value("UserName").ToString
                        StrEmailPassword = SqlCmd.Value("Password").ToString
                        StrMessageBody = SqlCmd.Value("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = SqlCmd.Value("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                ElseIf strType = "WHATSAPP" Then
                    SqlCmd.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'WhatsApp Messaging App API' and SendingScenarios = " & "'" & "On Making Transaction" & "'")
                    If Not SqlCmd.eof Then
                        strEmailAddress = SqlCmd.Value("UserName").ToString
                        StrEmailPassword = SqlCmd.Value("Password").ToString
                        StrMessageBody = SqlCmd.Value("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = SqlCmd.Value("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                End If
            End If
            SqlCmd.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
    ''' <summary>
    ''' Turns an API template into a request string. For "SMS" it fills the credential, number and
    ''' message tokens and returns the string without sending it. Any other value is treated as
    ''' WhatsApp: the string is both sent through getresponse and returned. On error the result is
    ''' whatever had been built so far.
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
                APIDataReplacement = APIDataReplacement.Replace("<MOBNO>", Me.txtMobileNo.Text)
                APIDataReplacement = APIDataReplacement.Replace("<MESSAGE>", strOrginalMessage)
                APIDataReplacement = APIDataReplacement.Replace("<TOMOBNO>", Me.txtMobileNo.Text)
            Else
                createOrginalMessagingBody(StrMessage, strOrginalMessage)
                APIDataReplacement = ""
                APIDataReplacement = API
                ' The number is prefixed with the digits "91" exactly as written.
                APIDataReplacement = APIDataReplacement.Replace("<CUSTOMERMOBNO>", "91" & Me.txtMobileNo.Text)
                APIDataReplacement = APIDataReplacement.Replace("<MESSAGE>", strOrginalMessage)
                Dim unique_No As Integer
                ' Next(1, 1000) returns 1 to 999, because the upper bound is exclusive.
                unique_No = randomuid.Next(1, 1000)
                ' The literal "MSG-7321" in the template is replaced by prefix, number and random
                ' suffix. For example, prefix "INV", number "25" and random 42 give "INV2542".
                APIDataReplacement = APIDataReplacement.Replace("MSG-7321", Me.txtvchnoPrefix.Text & Me.txtVchNo.Text & unique_No)
                Call getresponse(APIDataReplacement)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Function
    ''' <summary>
    ''' Parses four "//"-separated slabs, each "low&lt;-&gt;high&lt;-&gt;taxclassID", and takes the
    ''' first slab whose inclusive range contains rate. It then returns IGSTTaxPer for that tax
    ''' class. For example, with "0&lt;-&gt;999&lt;-&gt;2//1000&lt;-&gt;4999&lt;-&gt;3//..." a rate
    ''' of 1200 matches slab 1, so class 3 is looked up. If no slab matches, class 0 is queried.
    ''' Fewer than four slabs throw, and the catch leaves the result at 0.
    ''' </summary>
    Private Function getSlabbasedTaxRate(slabtaxString As String, rate As Double) As Double
        Try
            Dim strRowvalues(4) As String
            Dim slabTaxClassArray(4) As String
            Dim TmpChar() = Split(slabtaxString, "//")
            strRowvalues(0) = TmpChar(0)
            strRowvalues(1) = TmpChar(1)
            strRowvalues(2) = TmpChar(2)
            strRowvalues(3) = TmpChar(3)
            Dim ActualSlabValue = rate
            Dim ColumnValues() As String
            Dim i As Int64
            Dim singletaxclass As Int64
            Dim matchingIndex As Integer
            For i = 0 To 3
                ColumnValues = Split(TmpChar(i), "<->")
                If ActualSlabValue >= Val(ColumnValues(0)) And ActualSlabValue <= Val(ColumnValues(1)) Then
                    matchingIndex = i
                    singletaxclass = CLng(Val(ColumnValues(2)))
                    ' Exit For makes the earlier slab win when two ranges share a boundary value.
                    Exit For
                End If
            Next
            Dim SqlCmd As New sqlControl
            SqlCmd.Open("select  * from tbltaxclass where TaxClassID=" & Val(singletaxclass))
            If Not SqlCmd.eof Then
                getSlabbasedTaxRate = Val(SqlCmd.Value("IGSTTaxPer"))
                getSlabbasedTaxRate = Val(SqlCmd.Value("IGSTTaxPer"))

            Else
                getSlabbasedTaxRate = 0
            End If
        Catch ex As Exception

        End Try
    End Function
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        frmCustomerAnalysis.MdiParent = frmMDIParent
        frmCustomerAnalysis.Show()
        ' The party ID is read from txtpartyName.Tag, and Val gives 0 when the tag is empty.
        frmCustomerAnalysis.loadwindow(Val(Me.txtpartyName.Tag), "")
        frmCustomerAnalysis.Focus()
    End Sub

    Private Sub btnsettings_MouseHover(sender As Object, e As EventArgs) Handles btnsettings.MouseHover
        ToolTip1.SetToolTip(Me.btnsettings, "Click here to open the settings of the Voucher")
    End Sub

    Private Sub btnEdit_MouseHover(sender As Object, e As EventArgs) Handles btnEdit.MouseHover
        ToolTip1.SetToolTip(Me.btnEdit, "Click here for loading general EDIT window")
    End Sub

    Private Sub btngrid_MouseHover(sender As Object, e As EventArgs) Handles btngrid.MouseHover
        ToolTip1.SetToolTip(Me.btngrid, "Click here for watching Expanded View of items grid")
    End Sub

    ''' <summary>
    ''' Clamps the voucher date into the financial year. Setting Value raises this event again, but
    ''' the second pass is already in range, so it stops there.
    ''' </summary>
    Private Sub dtpVchDate_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpVchDate.ValueChanged
        Try
            If Me.dtpVchDate.Value < DCSApp.FyStartDate Then Me.dtpVchDate.Value = DCSApp.FyStartDate
            If Me.dtpVchDate.Value > DCSApp.FyEndDate Then Me.dtpVchDate.Value = DCSApp.FyEndDate
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnAllShow_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles BtnAllShow.CheckedChanged
        Try
            ' Reloads convertible vouchers using the current search text as the filter.
            LOADCONVERTVOUCHERS(txtSearchVchNo.Text, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    Private Sub cmbCostCentre_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbCostCentre.KeyDown
        If e.KeyCode = Keys.Enter Then
            LabelDCS3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With cost centres off, all sales staff are listed. Otherwise the staff list is limited to
    ''' the chosen cost centre when its ID is above zero.
    ''' </summary>
    Private Sub cmbCostCentre_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbCostCentre.SelectedIndexChanged
        Try
            If DCSApp.BlnCostCentre = False Then
                loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)
                Exit Sub
            Else
                Dim CCId As Integer = 0
                CCId = cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)
                If Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)) > 0 Then
                    ' The ID sits inside LIKE brackets, which form a character set, so a row
                    ' matches when CostCentreID contains any one of the ID's digits. For example,
                    ' ID 3 matches "1,3".
                    loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 AND  CostCentreID Like '%[" & CCId & "]%' Order by Name ", False, False, False, False)
                Else
                    loadcontrol(cmbStaff, "select EmpID,Name from tblEmployee where blnSalesStaff=1 Order by Name ", False, False, False, False)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub cboDestCostCentre_KeyDown(sender As Object, e As KeyEventArgs) Handles cboDestCostCentre.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSearch.Focus()
        End If
    End Sub
    Private Sub cboDestCostCentre_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboDestCostCentre.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Recomputes agent-related values from tblAgent. The value set under cNetAmount is reset to
    ''' "NONE" and cmbagent.Tag to 0, then the agent's ledger ID goes into the Tag.
    ''' </summary>
    Private Sub cmbagent_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbagent.SelectedIndexChanged
        Try
            dgv.SetValue(cNetAmount, "NONE")
            cmbagent.Tag = 0
            Dim sqlCmd As New sqlControl
            sqlCmd.Open("Select [AgentID] ,[blnItemwiseCommission] ,[AgentDiscount],Commission,LID   FROM [tblAgent] WHERE AgentID=" & cmbagent.ItemData(cmbagent.SelectedIndex))
            If Not sqlCmd.eof Then
                cmbagent.Tag = IIf(IsDBNull(sqlCmd.Value("lid")), 0, sqlCmd.Value("lid"))

                ' The agent discount is copied only in fill mode 2 and only while the discount box
                ' is editable; a null or non-positive value writes 0.
                If mytrans.IntFillBillDiscountNoneCA = 2 Then

                    If txtDiscper.Enabled Then
                        If Val(IIf(IsDBNull(sqlCmd.Value("AgentDiscount")), 0, sqlCmd.Value("AgentDiscount"))) > 0 Then
                            txtDiscper.Text = IIf(IsDBNull(sqlCmd.Value("AgentDiscount")), 0, sqlCmd.Value("AgentDiscount"))
                        Else
                            txtDiscper.Text = 0
                        End If

                    End If
                End If
                If Val(sqlCmd.Value("blnItemwiseCommission")) = 1 Then
                    dgv.SetValue(cNetAmount, "ITEM")
                End If
                If Val(sqlCmd.Value("Commission")) > 0 Then
                    dgv.SetValue(cNetAmount, "BILL@" & Val(sqlCmd.Value("Commission")))
                End If
            End If
            ' Totals are always recomputed, even when no agent row was found.
            CALCTOTAL(False)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub dgvSubMenu_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSubMenu.CellContentClick
        Try
            ' Selecting the whole row is needed because the non-cost-centre branch below reads
            ' SelectedRows(0).
            dgvSubMenu.Rows(dgvSubMenu.SelectedCells(0).RowIndex).Selected = True
            lblQty.Text = ""

            If DCSApp.BlnCostCentre Then
                ' Column 0 holds the item stock ID. Without cost centres, centre 1 is passed
                ' instead. The result is formatted with the app's amount format into both quantity
                ' labels.
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu(0, dgvSubMenu.SelectedCells(0).RowIndex).Value), Val(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)), 0)

            Else
                lblQty.Text = getQtyCCIDwise(Val(dgvSubMenu.SelectedRows(0).Cells(0).Value), 1, 0)
            End If
            lblQty.Text = Format(Val(lblQty.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQty.Text
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' On Enter, puts the row's batchunique code into txtSearch, focuses it, and sends Enter so the
    ''' search box's own Enter handling loads the item.
    ''' </summary>
    Private Sub dgvSubMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvSubMenu.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                NotifyasBaloon("", "Please focus to search text box. you cant click enter from here")
                Dim tmpint As Integer = Val(dgvSubMenu.Rows(dgvSubMenu.SelectedCells(0).RowIndex).Cells(0).Value.ToString)
                txtSearch.Text = GetTableValue("tblItemStock", "batchunique", "where itemstockid=" & tmpint)
                txtSearch.Focus()
                SendKeys.Send("{ENTER}")

            Catch ex As Exception

            End Try
            ' Runs even when the lookup fails, so the grid never moves to the next row on Enter.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtpartyAddress_GotFocus(sender As Object, e As EventArgs) Handles txtpartyAddress.GotFocus
        Try
            ' Puts the caret after the existing address text so typing appends to it.
            txtpartyAddress.SelectionStart = txtpartyAddress.Text.Length
            txtpartyAddress.Focus()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtMobileNo_TextChanged(sender As Object, e As EventArgs) Handles txtMobileNo.TextChanged
    End Sub
    Private Sub txtpartySearch_Validated(sender As Object, e As EventArgs) Handles txtpartySearch.Validated
        ' The Tag holds the party text last loaded. An empty or unset Tag skips the reload, and
        ' FillParty runs only when the typed text differs from it.
        If txtpartySearch.Tag <> "" Then
            If txtpartySearch.Tag <> txtpartySearch.Text Then
                FillParty(txtpartySearch.Text, "")
            End If
        End If
    End Sub
End Class
