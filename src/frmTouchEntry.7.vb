' Handles the offer, gift-voucher, save-permission, messaging and search parts of the touch-entry
' form. createNewRowForOffer copies an existing grid row into an offer row and then runs the
' grid's RowsAdded handler so a blank entry row stays at the end. checkgiftVoucherapplicable loads
' the first matching gift offer into MyOfferDetails. GetEmailIDwithPassword reads credentials, a
' template and an API string. APIDataReplacement then uses createOrginalMessagingBody to fill the
' template and puts the result into that API string. The Hold setter reduces any status text to
' "Hold", "NoSave" or "" by checking user permissions, and the quantity, free and rate boxes
' recompute the item amount on every change.
Imports InventoryBiz.mdlMain
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports InventoryBiz.MessagingSend
Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the item's identity, pricing and cess or commission columns from SourceRowIndex into
    ''' the last grid row and sets that row's quantity and rate by OfferType. It zeroes the row's
    ''' tax and net amount and sets cBlnOfferItem to 1. OfferType is compared with upper-case text,
    ''' so a caller must pass "FIXED RATE" or "RATE DISCOUNT %". Any other value zeroes the Qty and
    ''' Rate columns. The function returns Nothing, and an exception partway through leaves the row
    ''' partly filled.
    ''' </summary>
    Private Function createNewRowForOffer(ByVal SourceRowIndex As Integer, ByVal OfferType As String, ByVal Qty As Double, ByVal Rate As Double, RateDiscPer As Double)
        Try

            ' With no rows, RowCount - 1 would be -1, so one row is added first.
            If dgvItem.Rows.Count = 0 Then
                AddRow(dgvItem)
            End If
            ' The last row is reused only while its column-1 Tag is unset. Otherwise a new row is
            ' appended so an item already on the last row is not overwritten.
            If dgvItem.Item(1, dgvItem.RowCount - 1).Tag <> Nothing Then AddRow(dgvItem)

            ' Column 0 gets the 1-based row count as its serial number, e.g. a fourth row gets 4.
            dgvItem(0, (dgvItem.Rows.Count - 1)).Value = dgvItem.Rows.Count
            dgvItem(1, (dgvItem.Rows.Count - 1)).Value = dgvItem(1, SourceRowIndex).Value
            dgvItem(1, (dgvItem.Rows.Count - 1)).Tag = dgvItem(1, SourceRowIndex).Tag
            dgvItem(2, (dgvItem.Rows.Count - 1)).Value = dgvItem(2, SourceRowIndex).Value
            dgvItem(2, (dgvItem.Rows.Count - 1)).Tag = dgvItem(2, SourceRowIndex).Tag
            dgvItem(3, (dgvItem.Rows.Count - 1)).Value = dgvItem(3, SourceRowIndex).Value
            dgvItem(4, (dgvItem.Rows.Count - 1)).Value = dgvItem(4, SourceRowIndex).Value
            ' Both offer cases write Qty to column 7 and Rate to column 9. Only the "RATE DISCOUNT
            ' %" case also writes RateDiscPer to column 13; the fixed-rate case writes 0 there.
            Select Case OfferType
                Case "Fixed Rate".ToUpper
                    dgvItem(7, (dgvItem.Rows.Count - 1)).Value = Qty
                    dgvItem(8, (dgvItem.Rows.Count - 1)).Value = 0
                    dgvItem(9, (dgvItem.Rows.Count - 1)).Value = Rate
                    dgvItem(13, (dgvItem.Rows.Count - 1)).Value = 0

                Case "RATE DISCOUNT %".ToUpper
                    dgvItem(7, (dgvItem.Rows.Count - 1)).Value = Qty
                    dgvItem(8, (dgvItem.Rows.Count - 1)).Value = 0
                    dgvItem(9, (dgvItem.Rows.Count - 1)).Value = Rate
                    dgvItem(13, (dgvItem.Rows.Count - 1)).Value = RateDiscPer

                Case Else
                    dgvItem(7, (dgvItem.Rows.Count - 1)).Value = 0
                    dgvItem(8, (dgvItem.Rows.Count - 1)).Value = 0
                    dgvItem(9, (dgvItem.Rows.Count - 1)).Value = 0
                    dgvItem(13, (dgvItem.Rows.Count - 1)).Value = 0
            End Select
            ' Val turns a blank source cell into 0, and FormatAmt then rounds the value to
            ' DCSApp.Gdecimal places, so a source value of "" becomes zero in that format.
            dgvItem(12, (dgvItem.Rows.Count - 1)).Value = FormatAmt(Val(dgvItem(12, SourceRowIndex).Value), DCSApp.Gdecimal)
            dgvItem(cStockMRP, (dgvItem.Rows.Count - 1)).Value = dgvItem(cStockMRP, SourceRowIndex).Value
            dgvItem(14, (dgvItem.Rows.Count - 1)).Value = 0
            dgvItem(15, (dgvItem.Rows.Count - 1)).Value = 0
            dgvItem(16, (dgvItem.Rows.Count - 1)).Value = 0
            ' Columns 17 and 18 get fixed text labels instead of values copied from the source
            ' row.
            dgvItem(17, (dgvItem.Rows.Count - 1)).Value = "BillDisc"
            dgvItem(18, (dgvItem.Rows.Count - 1)).Value = "dbltaxableValueAfterItemDiscount"
            ' The tax mode comes from the combo's item data. With 0, column 19 becomes 0; with 1
            ' or 2, it is copied from the source row; any other number leaves it untouched. A
            ' non-numeric value makes CDbl throw, and the outer Catch then stops the copy here.
            If CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 0 Then  'if taxable
                dgvItem(19, (dgvItem.Rows.Count - 1)).Value = 0
            ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 1 Then  'if inclusive
                dgvItem(19, (dgvItem.Rows.Count - 1)).Value = dgvItem(19, SourceRowIndex).Value
            ElseIf CDbl(cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex)) = 2 Then  'if Composite, as on today its same as inclusive
                dgvItem(19, (dgvItem.Rows.Count - 1)).Value = dgvItem(19, SourceRowIndex).Value
            End If
            ' Tax values and their Tags are all zeroed, so the offer row carries no tax amounts of
            ' its own.
            dgvItem(ctax, (dgvItem.Rows.Count - 1)).Value = 0
            dgvItem(cIGST, (dgvItem.Rows.Count - 1)).Value = 0
            dgvItem(cSGST, (dgvItem.Rows.Count - 1)).Value = 0
            dgvItem(cCGST, (dgvItem.Rows.Count - 1)).Value = 0
            dgvItem(ctax, (dgvItem.Rows.Count - 1)).Tag = 0
            dgvItem(cIGST, (dgvItem.Rows.Count - 1)).Tag = 0
            dgvItem(cSGST, (dgvItem.Rows.Count - 1)).Tag = 0
            dgvItem(cCGST, (dgvItem.Rows.Count - 1)).Tag = 0


            dgvItem(cNetAmount, (dgvItem.Rows.Count - 1)).Value = 0
            ' The item ID value is copied but its Tag is reset to 0 instead of taken from the
            ' source row.
            dgvItem(cItemID, (dgvItem.Rows.Count - 1)).Value = dgvItem(cItemID, SourceRowIndex).Value

            dgvItem(cItemID, (dgvItem.Rows.Count - 1)).Tag = 0
            dgvItem(cRateinclusive, (dgvItem.Rows.Count - 1)).Value = dgvItem(cRateinclusive, SourceRowIndex).Value
            dgvItem(cPrate, (dgvItem.Rows.Count - 1)).Value = dgvItem(cPrate, SourceRowIndex).Value

            dgvItem(10, (dgvItem.Rows.Count - 1)).Value = dgvItem(10, SourceRowIndex).Value
            dgvItem(11, (dgvItem.Rows.Count - 1)).Value = dgvItem(11, SourceRowIndex).Value
            dgvItem(5, (dgvItem.Rows.Count - 1)).Tag = dgvItem(5, SourceRowIndex).Tag
            dgvItem(cCCessPer, (dgvItem.Rows.Count - 1)).Value = dgvItem(cCCessPer, SourceRowIndex).Value
            dgvItem(cCCompCessQty, (dgvItem.Rows.Count - 1)).Value = dgvItem(cCCompCessQty, SourceRowIndex).Value
            dgvItem(cAgentCommPer, (dgvItem.Rows.Count - 1)).Value = dgvItem(cAgentCommPer, SourceRowIndex).Value
            dgvItem(cCoolie, (dgvItem.Rows.Count - 1)).Value = 0
            ' The value 1 in cBlnOfferItem is what marks this row as an offer row rather than a
            ' normal item row.
            dgvItem(cBlnOfferItem, (dgvItem.Rows.Count - 1)).Value = 1
            StyleGridRow(dgvItem, dgvItem.Rows.Count - 1, 3)
            ' The RowsAdded handler is called directly with Nothing arguments. Since this row now
            ' has text in column 2, the handler appends a fresh blank row after it.
            DGVItem_RowsAdded(Nothing, Nothing)
        Catch ex As Exception

        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Finds an active offer whose start and end dates include the voucher date and whose
    ''' GiftWhenBillAmtGreater is strictly below the bill balance, with a positive gift amount. For
    ''' example, a balance of 1500 qualifies against 1000, but a balance of 1000 does not. Rows come
    ''' back earliest OfferStartDate first. The first one is copied into MyOfferDetails and the
    ''' function returns True. With no match, or on an exception, it returns False.
    ''' </summary>
    Private Function checkgiftVoucherapplicable() As Boolean
        Try
            Dim cn As New sqlControl
            'offer and Invoicewise Discount Exists Check.Infuture if any invioce wise gift or Discount Comes add below qry
            'Added Giftvalidityfrom and valid to in group by
            '17/2/2020
            cn.Open(" SELECT        TOP (100) PERCENT dbo.tblOffer.OfferName,tblOfferGift.OfferstartDaysFromInvdate,tblOfferGift.OfferEndDaysFromInvdate, dbo.tblOffer.OfferStartDate, dbo.tblOffer.OfferEndDate, dbo.tblOffer.ID, dbo.tblOfferGift.GiftVoucherName, dbo.tblOfferGift.GiftWhenBillAmtGreater, dbo.tblOfferGift.ID as OfferGiftID, dbo.tblOfferGift.GiftVchAmt, dbo.tblOfferGift.EligibilityBillAmount, dbo.tblOfferGift.GiftCategoryWise, dbo.tblOfferGift.GiftCategoryID, dbo.tblOfferGift.GiftDescription, dbo.tblOffer.activestatus, dbo.tblOfferGift.ValidityStartDate, dbo.tblOfferGift.ValidityEndDate " & _
              " FROM            dbo.tblOffer INNER JOIN dbo.tblOfferGift ON dbo.tblOffer.ID = dbo.tblOfferGift.ID and isnull(tblOffer.ActiveStatus,0)=1 " & _
              " WHERE        isnull(tblOffer.ActiveStatus,0)=1 and ('" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' BETWEEN dbo.tblOffer.OfferStartDate AND dbo.tblOffer.OfferEndDate) AND (" & Val(lblBalance.Text) & " > dbo.tblOfferGift.GiftWhenBillAmtGreater) " & _
               " GROUP BY dbo.tblOfferGift.ValidityStartDate, dbo.tblOfferGift.ValidityEndDate, dbo.tblOffer.OfferName,tblOfferGift.OfferstartDaysFromInvdate,tblOfferGift.OfferEndDaysFromInvdate, dbo.tblOffer.OfferStartDate, dbo.tblOffer.OfferEndDate, dbo.tblOffer.ID,dbo.tblOfferGift.ID, dbo.tblOfferGift.GiftVoucherName, dbo.tblOfferGift.GiftWhenBillAmtGreater, dbo.tblOfferGift.GiftVchAmt, dbo.tblOfferGift.EligibilityBillAmount, dbo.tblOfferGift.GiftCategoryWise, dbo.tblOfferGift.GiftCategoryID, dbo.tblOfferGift.GiftDescription, dbo.tblOffer.activestatus" & _
              " HAVING        (dbo.tblOfferGift.GiftVchAmt > 0) AND (dbo.tblOffer.activestatus = 1) " & _
              " ORDER BY dbo.tblOffer.OfferStartDate ")

            ' Only the first row, the earliest-starting offer, is used; later matches are ignored.
            If Not cn.eof Then
                MyOfferDetails.OfferID = Trim(cn("ID"))
                MyOfferDetails.OfferGiftID = Trim(cn("OfferGiftID"))
                MyOfferDetails.OfferName = Trim(cn("OfferName"))
                ' The offer start and end fields are filled from the gift's ValidityStartDate and
                ' ValidityEndDate, not from the offer's own dates.
                MyOfferDetails.OfferStartDate = cn("ValidityStartDate")
                MyOfferDetails.OfferEndDate = cn("ValidityEndDate")
                MyOfferDetails.GiftVoucherName = Trim(cn("GiftVoucherName"))
                MyOfferDetails.GiftWhenBillAmtGreater = Val(cn("GiftWhenBillAmtGreater"))
                MyOfferDetails.GiftVchAmt = Val(cn("GiftVchAmt"))
                MyOfferDetails.EligibilityBillAmount = Val(cn("EligibilityBillAmount"))
                MyOfferDetails.GiftDescription = Trim(cn("GiftDescription"))
                MyOfferDetails.OfferEndDaysFromInvdate = Val(cn("OfferEndDaysFromInvdate"))
                MyOfferDetails.OfferstartDaysFromInvdate = Val(cn("OfferstartDaysFromInvdate"))
                Return True
            Else
                Return False
            End If
        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Keeps a blank entry row at the end of the grid by appending one whenever the last row has
    ''' text in column 2. If that cell's value is Nothing, ToString throws, the Catch swallows it,
    ''' and no row is added.
    ''' </summary>
    Private Sub DGVItem_RowsAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvItem.RowsAdded
        Try
            'Check if last row is null then dont add any row because last row is alreday empty row. please dont touch this bug is found in many place, added at 2/2/2020
            If dgvItem(2, dgvItem.Rows.Count - 1).Value.ToString <> "" Then
                AddRow(dgvItem)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The getter returns the value the setter has normalised: "Hold", "NoSave" or "". The
    ''' permission key is MVchTypeID followed by "Key".
    ''' </summary>
    Private Property Hold() As String
        Get
            Return MSTRhold
        End Get
        Set(ByVal value As String)
            MSTRhold = value
            ' "Hold" is tested before "Cancel", so a value such as "Cancel Hold" takes this branch
            ' and gets its permission check.
            If InStr(MSTRhold, "Hold", CompareMethod.Text) > 0 Then
                MSTRhold = "Hold"
                If Not CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key", False, "") Then MSTRhold = "NoSave"
            ElseIf InStr(MSTRhold, "Cancel", CompareMethod.Text) > 0 Then
                ' A value containing "Cancel" becomes "Hold" without any permission check.
                MSTRhold = "Hold"
            Else
                MSTRhold = ""
                ' A held bill being saved needs only the new-entry permission. Otherwise the
                ' update permission is needed in edit mode and the new-entry permission in all
                ' other cases. Without the needed permission the result is "NoSave".
                If Not BlnHeldBillForSave Then
                    If Not CheckUserPermission(IIf(mytrans.BlnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), MVchTypeID & "Key", False, "") Then MSTRhold = "NoSave"
                Else
                    If Not CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key", False, "") Then MSTRhold = "NoSave"
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fills the template's placeholder tokens from the form's invoice, date, balance, mobile,
    ''' voucher, party and narration fields, returning the result through strOrginalMessage. The
    ''' balance, cheque and download-link tokens are replaced with empty text. String.Replace is
    ''' case-sensitive, so only the exact upper-case tokens are replaced. "&lt;PARTY&gt;" includes
    ''' its closing bracket, so replacing it does not touch "&lt;PARTYNAME&gt;". On an error the
    ''' message box is shown and strOrginalMessage keeps whatever was built so far.
    ''' </summary>
    Public Sub createOrginalMessagingBody(ByVal StrMessageBody As String, ByRef strOrginalMessage As String)
        Try
            strOrginalMessage = StrMessageBody
            strOrginalMessage = strOrginalMessage.Replace("<INVNO>", txtvchnoPrefix.Text & txtVchNo.Text)
            ' CStr renders the date in the current culture's format.
            strOrginalMessage = strOrginalMessage.Replace("<INVDATE>", CStr(dtpVchDate.Value))
            strOrginalMessage = strOrginalMessage.Replace("<AMOUNT>", lblBalance.Text)
            strOrginalMessage = strOrginalMessage.Replace("<MOBNO>", txtMobileNo.Text)
            strOrginalMessage = strOrginalMessage.Replace("<VOUCHERNAME>", mytrans.MVchType)
            strOrginalMessage = strOrginalMessage.Replace("<PARTY>", txtpartySearch.Text)
            strOrginalMessage = strOrginalMessage.Replace("<PARTYNAME>", txtpartyName.Text)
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
    ''' For strType "EMAIL", "SMS" or "WHATSAPP", loads the first tblMessagingMaster row set up for
    ''' this voucher type under the "On Making Transaction" scenario. The row's UserName is returned
    ''' through strEmailAddress for every type. EMAIL returns a subject and a blank API string; SMS
    ''' and WHATSAPP return an API string and a blank subject. If no row matches, all the ByRef
    ''' outputs are cleared. If IntVchTypeId is 0 or strType is anything else, they keep the
    ''' caller's values.
    ''' </summary>
    Private Sub GetEmailIDwithPassword(ByVal strType As String, ByVal IntVchTypeId As Integer, ByRef strEmailAddress As String, ByRef StrEmailPassword As String, ByRef StrMessageBody As String, Optional ByRef StrSubject As String = "", Optional ByRef StrAPI As String = "")
        Try
            Dim cn As New sqlControl
            If Not Val(IntVchTypeId) = 0 Then
                If strType = "EMAIL" Then
                    cn.Open("Select UserName, Password ,MessageBody,MessageSubject from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'Gmail Sharing Settings' and API= 'Email' and SendingScenarios = 'On Making Transaction'")
                    If Not cn.eof Then
                        strEmailAddress = cn("UserName").ToString
                        StrEmailPassword = cn("Password").ToString
                        StrMessageBody = cn("MessageBody".ToString)
                        StrSubject = cn("MessageSubject").ToString
                        StrAPI = ""
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                ElseIf strType = "SMS" Then
                    cn.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'SMS ( Short Messaging Service) API'  and SendingScenarios = 'On Making Transaction'")
                    If Not cn.eof Then
                        strEmailAddress = cn("UserName").ToString
                        StrEmailPassword = cn("Password").ToString
                        StrMessageBody = cn("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = cn("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                ElseIf strType = "WHATSAPP" Then
                    cn.Open("Select UserName, Password ,MessageBody,API from tblMessagingMaster where vchtypeids in ('" & IntVchTypeId & "') and MessagingAppName = 'WhatsApp Messaging App API' and SendingScenarios = 'On Making Transaction'")
                    If Not cn.eof Then
                        strEmailAddress = cn("UserName").ToString
                        StrEmailPassword = cn("Password").ToString
                        StrMessageBody = cn("MessageBody").ToString
                        StrSubject = ""
                        StrAPI = cn("API").ToString
                    Else
                        strEmailAddress = ""
                        StrEmailPassword = ""
                        StrMessageBody = ""
                        StrSubject = ""
                        StrAPI = ""
                    End If
                End If
            End If
            ' Close runs on every path that does not throw, including when no query was opened.
            cn.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the message template and then substitutes the result and the account details into the
    ''' API string, which is also the return value. The SMS branch only builds and returns the
    ''' string. The other branch also passes the string to getresponse. On an error a message box is
    ''' shown.
    ''' </summary>
    Private Function APIDataReplacement(ByVal strSMSorWhatsapp As String, ByVal API As String, ByVal StrMessage As String, Optional ByVal StrUserName As String = "", Optional ByVal StrPassword As String = "") As String
        Try
            Dim StrOrginalMessage As String = ""
            If strSMSorWhatsapp = "SMS" Then
                createOrginalMessagingBody(StrMessage, StrOrginalMessage)
                APIDataReplacement = ""
                APIDataReplacement = API
                APIDataReplacement = APIDataReplacement.Replace("<UserName>", StrUserName)
                APIDataReplacement = APIDataReplacement.Replace("<PASSWORD>", StrPassword)
                ' The same mobile number fills both <MOBNO> and <TOMOBNO>.
                APIDataReplacement = APIDataReplacement.Replace("<MOBNO>", txtMobileNo.Text)
                APIDataReplacement = APIDataReplacement.Replace("<MESSAGE>", StrOrginalMessage)
                APIDataReplacement = APIDataReplacement.Replace("<TOMOBNO>", txtMobileNo.Text)
            Else
                createOrginalMessagingBody(StrMessage, StrOrginalMessage)
                APIDataReplacement = ""
                APIDataReplacement = API
                ' The customer number is written as "91" followed by the text in the mobile box.
                APIDataReplacement = APIDataReplacement.Replace("<CUSTOMERMOBNO>", "91" & txtMobileNo.Text)
                APIDataReplacement = APIDataReplacement.Replace("<MESSAGE>", StrOrginalMessage)
                ' Next(1, 1000) returns 1 to 999. The literal "MSG-7321" is replaced by prefix,
                ' number and that value, e.g. "S" & "25" & 417 gives "S25417".
                Dim intRandomNo As Integer = randomuid.Next(1, 1000)
                APIDataReplacement = APIDataReplacement.Replace("MSG-7321", txtvchnoPrefix.Text & txtVchNo.Text & intRandomNo)
                getresponse(APIDataReplacement)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

    ''' <summary>
    ''' Writes every row of dt into tblSalesItem over its own connection, and any error propagates
    ''' to the caller. With no column mappings set, SqlBulkCopy matches columns by position, so dt's
    ''' column order must follow the table's.
    ''' </summary>
    Public Sub PerformBulkCopy(ByVal dt As DataTable)
        Using cn As New SqlConnection(mycn.ConnectionString)
            cn.Open()
            Using bulkCopy As New SqlBulkCopy(cn)
                bulkCopy.DestinationTableName = "tblSalesItem"
                bulkCopy.WriteToServer(dt)
                bulkCopy.Close()
            End Using
            cn.Close()
        End Using
    End Sub

    Private Sub txtSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.LostFocus
        textboxlostfocus(txtSearch)
    End Sub

    ''' <summary>
    ''' Filters bsdata and shows the search panel. Search type 0 matches the text anywhere in the
    ''' ANYWHERE column; any other type matches values starting with the text in the column named by
    ''' cboSearchType.Text. For example, "ab" gives "ANYWHERE like '%ab%'" or "Name like 'ab%'".
    ''' </summary>
    Private Sub ShowSubWindow(ByVal SearchString As String)
        Try
            ' The first column is hidden only when the grid has more than two columns. Errors here
            ' are swallowed so that the filtering below still runs.
            If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
        Catch
        End Try
        Try
            ' An empty search gives the pattern '%%', which matches any row whose value is not
            ' null.
            If SearchString = "" Then bsdata.Filter(String.Format("ANYWHERE like  '%{0}%' ", ""))
            If SearchString <> "" Then
                ' A "%" typed by the user is prefixed with a backslash, and single quotes are
                ' doubled below so they cannot end the quoted pattern.
                If InStr(SearchString, "%") > 0 Then SearchString = SearchString.Replace("%", "\%")
                If cboSearchType.SelectedIndex = 0 Then
                    bsdata.Filter(String.Format("ANYWHERE  like  '%{0}%' ", SearchString.ToString.Replace("'", "''")))
                Else
                    bsdata.Filter(String.Format(cboSearchType.Text & "  like  '{0}%' ", SearchString.ToString.Replace("'", "''")))
                End If
                panelsearch.Visible = True
                panelsearch.BringToFront()
                dgvSubMenu.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                dgvSubMenu.Visible = True
                If dgvSubMenu.Columns.Count > 2 Then dgvSubMenu.Columns(0).Visible = False
            Else
                panelsearch.Visible = True
                panelsearch.BringToFront()
            End If
            ' The panel background is set to the grid's alternating row colour.
            panelsearch.BackColor = dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Clearing the search box resets the small grid and every item-entry field. Setting
    ''' txtSearch.Text to "" again changes nothing, so the handler is not raised a second time.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If txtSearch.Text.Length = 0 Then
            InitSmallGrid()
            txtItemName.Text = ""
            txtSearch.Text = ""
            txtItemName.Tag = ""
            txtSearch.Tag = ""
            txtItemDiscAmount.Text = ""
            txtRateDiscPer.Text = ""
            txtItemDiscPer.Text = ""
            txtNetAmount.Text = ""
            txtRate.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Each change to the quantity, free or rate box recomputes the item amount at once, keystroke
    ''' by keystroke.
    ''' </summary>
    Private Sub txtQty_TextChanged(sender As Object, e As EventArgs) Handles TXTqTY.TextChanged
        calcItemAmount()


    End Sub

    Private Sub txtFree_TextChanged(sender As Object, e As EventArgs) Handles txtFree.TextChanged
        calcItemAmount()
    End Sub

    Private Sub txtRate_TextChanged(sender As Object, e As EventArgs) Handles txtRate.TextChanged
        calcItemAmount()
    End Sub

End Class
