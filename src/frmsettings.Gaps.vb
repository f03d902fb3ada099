' Gathers helpers of the settings window. The voucher-type grid on the Advanced page writes each
' Active switch to tblVchType as soon as it is toggled, so that list needs no Save. FixSettings
' copies the saved controls into DCSApp and the colours into My.Settings. btnResend_Click and
' btnOk_Click share the OTP field, which is set when a code is sent and cleared when it is
' verified. The settings search walks the labels and check boxes of every tab page and keeps the
' last match in txtSearchSettings.Tag, so Enter or the box's button moves to the next match while
' new text starts again from the first.
Imports System.IO

Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    ''' <summary>Whether a program of this file name ("name.exe") is running.</summary>
    Private Function IsProcessOpen(ByVal name As String) As Boolean
        ' GetProcessesByName takes a process name without ".exe", so "name.exe" becomes "name".
        ' Any count above zero means at least one instance is running.
        Return Process.GetProcessesByName(Path.GetFileNameWithoutExtension(name)).Length > 0
    End Function

#Region "Voucher types (Advanced page)"

    ''' <summary>Lists the voucher types with a switch that makes each active or inactive.</summary>
    Private Sub bindgrid()
        Try
            ' Rows are cleared on every call, but the columns are built only on the first, so
            ' calling again reloads the list without adding duplicate columns.
            dgvVouchertype.Rows.Clear()
            If dgvVouchertype.Columns.Count = 0 Then
                dgvVouchertype.Columns.Add("VchTypeID", "VchTypeID")
                ' The hidden column 0 carries the key that SaveVoucherTypeActive uses in its WHERE
                ' clause.
                dgvVouchertype.Columns(0).Visible = False
                dgvVouchertype.Columns.Add("VchType", "Voucher Type")
                dgvVouchertype.Columns(1).ReadOnly = True
                dgvVouchertype.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Dim chk As New DataGridViewCheckBoxColumn
                chk.Name = "ActiveStatus"
                chk.HeaderText = "Active"
                chk.Width = 60
                dgvVouchertype.Columns.Add(chk)
            End If
            Dim rsVch As New sqlControl
            ' The text from getoptionalvoucherIDlist is placed inside the IN list before the
            ' closing parenthesis, so it must be empty or begin with a comma for the SQL to stay
            ' valid. isnull turns a missing status into 0, which means inactive.
            rsVch.Open("Select VchTypeID, VchType, isnull(ActiveStatus,0) as ActiveStatus from tblVchType where ParentID in(1,2,3,4,5,6,7,8,9,10,14,15,16,40,41,1005" & getoptionalvoucherIDlist() & ") order by SortOrder")
            Do While Not rsVch.eof
                ' Val of the value joined with "" turns a null or blank status into 0, so the box
                ' is ticked only for a non-zero status.
                dgvVouchertype.Rows.Add(rsVch("VchTypeID"), rsVch("VchType"), Val(rsVch("ActiveStatus") & "") <> 0)
                rsVch.MoveNext()
            Loop
            bindstatus = 1
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>Stores a voucher type's active switch as it now stands.</summary>
    Private Sub SaveVoucherTypeActive(ByVal rowIndex As Integer)
        ' A row index of -1 is the header row, which has no voucher type to save.
        If rowIndex < 0 Then Exit Sub
        Dim rsVch As New sqlControl
        ' The switch is stored as 1 or 0 and written at once.
        rsVch.AddParam("@Active", IIf(CBool(dgvVouchertype("ActiveStatus", rowIndex).Value), 1, 0))
        rsVch.AddParam("@VchTypeID", dgvVouchertype("VchTypeID", rowIndex).Value)
        rsVch.Execute("update tblVchType set ActiveStatus=@Active where VchTypeID=@VchTypeID")
    End Sub

    Private Sub dgvVouchertype_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVouchertype.CellContentClick
        If e.RowIndex < 0 OrElse dgvVouchertype.Columns(e.ColumnIndex).Name <> "ActiveStatus" Then Exit Sub
        ' On CellContentClick the check box cell still holds its new value as a pending edit.
        ' Committing first makes SaveVoucherTypeActive read the ticked state rather than the old
        ' one.
        dgvVouchertype.CommitEdit(DataGridViewDataErrorContexts.Commit)
        SaveVoucherTypeActive(e.RowIndex)
    End Sub

    ''' <summary>A click beside the box of the active switch turns it too.</summary>
    Private Sub dgvVouchertype_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvVouchertype.CellClick
        If e.RowIndex < 0 OrElse dgvVouchertype.Columns(e.ColumnIndex).Name <> "ActiveStatus" Then Exit Sub
        ' While the cell is in edit mode, the click is the box's own and CellContentClick handles
        ' it. Flipping the value here as well would undo that change.
        If dgvVouchertype.IsCurrentCellInEditMode Then Exit Sub
        dgvVouchertype("ActiveStatus", e.RowIndex).Value = Not CBool(dgvVouchertype("ActiveStatus", e.RowIndex).Value)
        SaveVoucherTypeActive(e.RowIndex)
    End Sub

#End Region

    ''' <summary>Puts the settings just saved into effect for this session.</summary>
    Private Sub FixSettings()
        With DCSApp
            .BlnCostCentre = tgsCostCentre.Checked
            .Blnarea = tgsArea.Checked
            .blnunit = tgsUnit.Checked
            .BLNUnicodeAutoConvert = tgsUnicodeAutoConvert.Checked
            .blnManuUnit = ChkManTypeSettings.Checked
            ' blnVSDate is kept as 1 or 0 rather than as a Boolean.
            .blnVSDate = IIf(ChkVSDate.Checked, 1, 0)
            .BlnMessaging = tgsSMS.Checked
            .blnAgent = tgsAgent.Checked
            .blnCustomerOffers = tgsCustomerCardOffers.Checked
            .BlnPriceList = tgsPriceList.Checked
            .blnBatchCode = tgsBarCode.Checked
            .StrbatchcodePrefix = txtBarcodeprefix.Text
            .BlnExpiry = tgsExpiry.Checked
            .BlnSerialNo = tgsSerialNotracking.Checked
            .blnCurrency = tgsMultiCurrency.Checked
            .BlnMiddleEastCurrency = tgsMiddleEastCurrency.Checked
            .blnlanguagerightToLeft = tgsLanguageRightToleft.Checked
            .Strlanguage = cmbLanguage.Text
            .StrAlternatelanguage = cmbAlternateLanguage.Text
            .FormatText = cboFormatText.Text
            .Denomination = txtDenominations.Text
            .MajorCurrency = txtMajorCurrency.Text
            .MinorCurrency = txtMinorCurrency.Text
            ' IndexOf gives 0 for None, 1 for VAT and 2 for GST. Any other text, including an
            ' empty one, gives -1.
            .IntTaxmodeNONEVATGST = Array.IndexOf({"None", "VAT", "GST"}, cmbTaxAndDuties.Text)
            ' With nothing selected, the state and country keep their earlier values in DCSApp.
            If cmbState.SelectedIndex >= 0 Then .stateID = cmbState.ItemData(cmbState.SelectedIndex)
            If cmbCountry.SelectedIndex >= 0 Then .CountryID = cmbCountry.ItemData(cmbCountry.SelectedIndex)
            .ApiClientID = txtAPIClientID.Text
            .Secretkey = txtSecretKey.Text
            .MelvovanUserID = Val(txtMelvoVanUserID.Text)
            .MelvovanAuthorizationToken = txtMelvovanAuthorizationToken.Text
            .FromMailTosend = txtEmailIDToSentMaills.Text
            .passwordmail = txtPasswordofEmail.Text
            .BlockPreviousDateLogin = chkBlockPreviousDateLogin.Checked
        End With
        My.Settings.MyBGColor = lblwindowBlackColor.BackColor
        My.Settings.MyContrastColor = lblContrastBackColor.BackColor
        ' Save writes the two colours to the user settings so they apply on the next start as
        ' well.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Adds a device (mobile number) of the billing app (AppType "Local") or of the report app to
    ''' its list; a new device starts on trial until it is paid for.
    ''' </summary>
    Private Sub fillDgvPaidAsync(ByVal AppType As String, ByVal Mobile As String)
        Try
            ' The AppType test ignores case. Any value other than "Local" adds the row to the
            ' report app's grid, dgvDevices.
            Dim dgv As DataGridView = IIf(AppType.ToUpper = "LOCAL", dgvDevicesApp, dgvDevices)
            ' The two columns are created the first time a grid gets a device, and their presence
            ' is checked by clmDeviceID.
            If Not dgv.Columns.Contains("clmDeviceID") Then
                dgv.Columns.Add("clmDeviceID", "Mobile No")
                dgv.Columns.Add("clmPaidStatus", "Paid Status")
                dgv.Columns("clmDeviceID").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgv.Columns("clmPaidStatus").ReadOnly = True
            End If
            ' Rows.Add returns the new row's index. That index is used to move the current cell
            ' onto the mobile number just added.
            Dim i As Integer = dgv.Rows.Add(Mobile, "Trial")
            dgv.CurrentCell = dgv("clmDeviceID", i)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#Region "Events"

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' The link's own text is handed to the shell, which opens it with the default handler.
        Process.Start(LinkLabel2.Text)
    End Sub

    Private Sub linkYOutube_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkYOutube.LinkClicked
        Process.Start("https://tutorials.vendor.example/channel")
    End Sub

    ''' <summary>The menu row follows the page shown.</summary>
    Private Sub tabSettings_Click(sender As Object, e As EventArgs) Handles tabSettings.Click
        ' Tab page n is matched with row n of dgvSettings. An index with no matching row leaves
        ' the menu as it is.
        If tabSettings.SelectedIndex >= 0 And tabSettings.SelectedIndex < dgvSettings.Rows.Count Then
            dgvSettings.CurrentCell = dgvSettings(0, tabSettings.SelectedIndex)
        End If
    End Sub

    Private Sub cmbCCodeLocal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCCodeLocal.SelectedIndexChanged
        If cmbCCodeLocal.SelectedIndex >= 0 Then txtLanCCode.Text = cmbCCodeLocal.Text
    End Sub

    Private Sub cmbRptContrycode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRptContrycode.SelectedIndexChanged
        If cmbRptContrycode.SelectedIndex >= 0 Then txtRpCCode.Text = cmbRptContrycode.Text
    End Sub

    ''' <summary>Batch code prefix and expiry belong to bar codes.</summary>
    Private Sub tgsBarCode_CheckedChanged(sender As Object, e As EventArgs) Handles tgsBarCode.CheckedChanged
        tplBatch.Enabled = tgsBarCode.Checked
    End Sub

    ''' <summary>Middle East currencies have three decimals and are read in millions.</summary>
    Private Sub tgsMiddleEastCurrency_CheckedChanged(sender As Object, e As EventArgs) Handles tgsMiddleEastCurrency.CheckedChanged
        ' Focused is true only when the user flips the switch. Setting it while saved values are
        ' loaded therefore leaves the decimals and the in-words choice alone.
        If tgsMiddleEastCurrency.Checked And tgsMiddleEastCurrency.Focused Then
            cmbCurrencyDecimals.Text = "3"
            cmbInWords.Text = "Millions & Billions"
        End If
    End Sub

    ''' <summary>The price lists can be named and switched only while price lists are on.</summary>
    Private Sub tgsPriceList_CheckedChanged(sender As Object, e As EventArgs) Handles tgsPriceList.CheckedChanged
        dgvPricelist.Enabled = tgsPriceList.Checked
    End Sub

    ''' <summary>OTP sent for the mobile number in hand; the one entered must match it.</summary>
    Private Sub btnResend_Click(sender As Object, e As EventArgs) Handles btnResend.Click
        ' In VB, rnd(3) declares four bytes, which is exactly what ToUInt32 reads.
        Dim rnd(3) As Byte
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            rng.GetBytes(rnd)
        End Using
        ' Mod keeps 0 to 999999 and the format pads with zeros to six digits. For example,
        ' 4000000042 Mod 1000000 = 42, shown as "000042".
        OTP = (BitConverter.ToUInt32(rnd, 0) Mod 1000000UI).ToString("000000")
        ' The code goes to ExeMobileno, with a null number read as "". The sender and password
        ' come from the values FixSettings placed in DCSApp.
        SendSMSWHATSAPP("SMS", DCSApp.FromMailTosend, DCSApp.passwordmail, ExeMobileno & "", "OTP", "OTP " & OTP & " for mobile number verification from " & My.Settings.MainProductName)
        txtOTP.Text = ""
        paOTP.Visible = True
        txtOTP.Focus()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' A blank entry never passes, even when no code has been sent and OTP is empty.
        If Trim(txtOTP.Text) <> "" AndAlso Trim(txtOTP.Text) = OTP Then
            paOTP.Visible = False
            ' Clearing OTP stops the same code from verifying a second time.
            OTP = ""
            MsgBox("Successfully Verified  Mobile Number ")
        Else
            MsgBox("OTP You have entered is Incorrect or Invalid..")
        End If
    End Sub

    ''' <summary>The "Add" of the settings search: saves every setting, as the Save button does.</summary>
    Private Sub btnSaveAppSettings_Click(sender As Object, e As EventArgs) Handles btnSaveAppSettings.Click
        ' PerformClick runs btnSave's Click handler, so both buttons save in the same way.
        btnSave.PerformClick()
    End Sub

    ''' <summary>Finds the first option whose caption holds the text typed, after the one found last.</summary>
    Private Sub SearchSettings(ByVal blnNext As Boolean)
        ' The typed text and the captions (see CollectCaptions) are both upper-cased, so the
        ' search ignores case.
        Dim strFind As String = Trim(txtSearchSettings.Text).ToUpper
        If strFind = "" Then Exit Sub
        Dim found As New List(Of Control)
        For Each page As TabPage In tabSettings.TabPages
            CollectCaptions(page, strFind, found)
        Next
        If found.Count = 0 Then Exit Sub
        Dim i As Integer = 0
        ' found is rebuilt on each call in the same tab and control order. IndexOf gives -1 when
        ' the last match is gone, so (-1+1) Mod n restarts at 0. With three matches and the last
        ' at index 2, (2+1) Mod 3 = 0 wraps back to the first match.
        If blnNext AndAlso txtSearchSettings.Tag IsNot Nothing Then i = (found.IndexOf(txtSearchSettings.Tag) + 1) Mod found.Count
        Dim c As Control = found(i)
        txtSearchSettings.Tag = c
        Dim p As Control = c.Parent
        ' The match may sit inside panels or group boxes, so the loop climbs parents until it
        ' reaches the tab page that holds it.
        Do While p IsNot Nothing AndAlso Not TypeOf p Is TabPage
            p = p.Parent
        Loop
        If p IsNot Nothing Then
            tabSettings.SelectedTab = p
            ' Setting SelectedTab in code does not raise Click, so the menu row is synced by
            ' calling the handler directly.
            tabSettings_Click(tabSettings, EventArgs.Empty)
        End If
        ' The caption is shown for three seconds just below the matched control.
        ToolTip1.Show(c.Text, c, 0, c.Height, 3000)
    End Sub

    Private Sub CollectCaptions(ByVal parent As Control, ByVal strFind As String, ByVal found As List(Of Control))
        For Each c As Control In parent.Controls
            ' Matches are collected depth first in Controls order, and that order decides which
            ' match counts as next.
            If (TypeOf c Is Label Or TypeOf c Is CheckBox) AndAlso c.Text.ToUpper.Contains(strFind) Then found.Add(c)
            If c.HasChildren Then CollectCaptions(c, strFind, found)
        Next
    End Sub

    Private Sub txtSearchSettings_TextChanged(sender As Object, e As EventArgs) Handles txtSearchSettings.TextChanged
        ' New text drops the remembered match, so the search starts again from the first hit.
        txtSearchSettings.Tag = Nothing
        SearchSettings(False)
    End Sub

    Private Sub txtSearchSettings_TButtonClick(sender As Object, e As EventArgs) Handles txtSearchSettings.TButtonClick
        SearchSettings(True)
    End Sub

    Private Sub txtSearchSettings_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchSettings.KeyDown
        If e.KeyCode = Keys.Enter Then SearchSettings(True)
    End Sub

#End Region

End Class
