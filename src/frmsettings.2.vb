' Builds and initialises the settings form. On load it applies the saved language and colours,
' fills the combo boxes from database lookups and fixed lists, builds the left-hand grid of
' settings sections, and loads the stored settings, company details and price lists. It then locks
' or hides feature switches: stock already on record locks options that would change how existing
' items are stored, and features missing from SoftwareFEatures are hidden or unchecked. Everything
' runs from the Load handler in a fixed order, with the feature pass last so it overrides the
' loaded values. Load errors are shown in a message box and loading carries on.
Imports BarcodeFree
Imports System.Drawing.Printing
Imports ToggleSwitch
Imports Microsoft.Win32
Imports Newtonsoft.Json

Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    'DECALARATIONS

    Dim rs As New sqlControl
    Dim cn As New sqlControl
    ''' <summary>
    ''' These endpoint strings are built from the configured online server name when the form is
    ''' constructed. A later change to that setting is not picked up until a new form is created.
    ''' </summary>
    Dim PostgrayUrllogin As String = "http://" & My.Settings.OnlineServerName & ":8001/login"
    Dim PostgrayUrl As String = "http://" & My.Settings.OnlineServerName & ":8001/appdata"
    Dim PostUrlloginlocalLoginDt As String = "http://" & My.Settings.OnlineServerName & ":8001/logindetails/"
    Dim PostUrlloglocalLoginDtDevice As String = "http://" & My.Settings.OnlineServerName & ":8001/"
    Dim PostgrayUrllocal As String = "http://" & My.Settings.OnlineServerName & ":8001/appdata"
    Dim OtpType As String = ""
    Dim loginupdatteID As Integer = 0
    Dim loginupdatteIDGlobal As Integer = 0

    ''' <summary>
    ''' InitializeComponent creates the designer controls. It must run before any handler below
    ''' touches a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' For each feature that SoftwareFEatures reports as off, the matching switch and label are
    ''' hidden and usually unchecked, so a stored value cannot stay active behind a hidden control.
    ''' Some areas, such as the accounts panel and the e-mail tab, are disabled rather than hidden.
    ''' </summary>
    Private Sub FixSoftwareFEatures()
        If SoftwareFEatures.BlnCostCentre = False Then
            lblCostCenter.Visible = False
            tgsCostCentre.Checked = False
            tgsCostCentre.Visible = False
        End If
        If SoftwareFEatures.UnitConversion = False Then
            lblUnitConversion.Visible = False
            tgsUnit.Checked = False
            tgsUnit.Visible = False
        End If
        If SoftwareFEatures.CustomerOffer = False Then
            lblCustomerCard.Visible = False
            tgsCustomerCardOffers.Checked = False
            tgsCustomerCardOffers.Visible = False

        End If
        If SoftwareFEatures.WhatsappEmailSMS = False Then
            lblSMS.Visible = False
            tgsSMS.Visible = False
            tgsSMS.Checked = False
        End If
        If SoftwareFEatures.BarCode = False Then
            lblBarcodeEnable.Visible = False
            tgsBarCode.Visible = False
            tgsBarCode.Checked = False
            lblbarcodeprefix.Visible = False
            txtBarcodeprefix.Visible = False
            lblExpiry.Visible = False
            tgsExpiry.Visible = False
        End If
        If SoftwareFEatures.pricelist = False Then
            lblPriceList.Visible = False
            tgsPriceList.Visible = False
            tgsPriceList.Checked = False
        End If
        ' The whole mobile-app layout panel is hidden here and also disabled further down.
        If SoftwareFEatures.MobileAppSolbedexConnect = False Then
            tlpMobileApp.Visible = False
        End If
        If SoftwareFEatures.Agent = False Then
            lblAgent.Visible = False
            tgsAgent.Visible = False
            tgsAgent.Checked = False

        End If
        If SoftwareFEatures.Area = False Then
            lblArea.Visible = False
            tgsArea.Visible = False
            tgsArea.Checked = True
        End If
        ' Only the currency-exchange block makes the control visible again when the feature is on.
        ' The other blocks leave visibility as the designer set it.
        If SoftwareFEatures.CurrencyExchange = False Then
            lblMultiCurrency.Visible = False
            tgsMultiCurrency.Visible = False
            tgsMultiCurrency.Checked = False
        Else
            lblMultiCurrency.Visible = True
            tgsMultiCurrency.Visible = True
        End If
        If SoftwareFEatures.UnitConversion = False Then
            lblUnitConversion.Visible = False
            tgsUnit.Visible = False
            tgsUnit.Checked = False
        End If
        If SoftwareFEatures.FinancialAccounts = False Then
            panelAccounts.Enabled = False
        End If
        If SoftwareFEatures.WhatsappEmailSMS = False Then
            tbEMail.Enabled = False
        End If
        If SoftwareFEatures.MobileAppSolbedexConnect = False Then
            tlpMobileApp.Enabled = False
        End If
        ' Serial-number tracking is tied to the barcode feature flag rather than a flag of its
        ' own.
        If SoftwareFEatures.BarCode = False Then
            lblSerielNoTracking.Visible = False
            tgsSerialNotracking.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets default selections and loads the lookup lists. Any exception stops the rest of the
    ''' method and is shown as a warning, so the later combos may stay empty.
    ''' </summary>
    Public Sub fillCombo()
        Try
            cmbLanguage.SelectedItem = "English"

            ' SelectedIndex is assigned after SelectedItem, so the first list entry ends up
            ' selected whatever the text match found.
            cmbLanguage.SelectedIndex = 0
            ' The translator's language names are appended to whatever the list already holds,
            ' then the first entry is selected.
            cmbAlternateLanguage.Items.AddRange(DCS.GoogleTranslator.Translator.Languages.ToArray)
            cmbAlternateLanguage.SelectedItem = "English"
            cmbAlternateLanguage.SelectedIndex = 0

            cboFormatText.SelectedItem = "Sentence Case"
            cboFormatText.SelectedIndex = 0
            cmbCurrencyDecimals.SelectedIndex = 0

            cmbInWords.SelectedIndex = 0
            cmbDefaultDatePeriodForReport.SelectedIndex = 0
            cmbDefaultDatePeriodForSearch.SelectedIndex = 0
            cmbCommaSeparated.SelectedIndex = 0
            cmbQtyDecimalFormat.SelectedIndex = 0

            ' Each state is shown as its name and state code joined by a hyphen, and its stateid
            ' comes from the same query row.
            loadcontrol(cmbState, "select stateid,state+'-'+stateCode from tblStates order by state", False, False, False, False)
            loadcontrol(cmbCountry, "select countryid,country from tblcountry order by country", False, False, False, False)
            loadcontrol(chkLSupplierAccgrps, "Select AccountGroupID,AccountGroup from tblAccountGroup ", False, False, False, False)
            loadcontrol(chkLCustomerAccGrps, "Select AccountGroupID,AccountGroup from tblAccountGroup  ", False, False, False, False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub frmsettings_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub


    Private Sub frmsettings_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                ' Escape asks for confirmation before closing. Answering No keeps the form open
                ' and returns focus to the company name box.
                Select Case MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes
                        Me.Close()
                    Case Windows.Forms.DialogResult.No
                        txtCompanyName.Focus()
                        Exit Sub
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub frmsettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Any error jumps to L0, shows its description and resumes at the statement after the
        ' failing one, so one failure does not stop the rest of the load.
        On Error GoTo L0

        Dim mylang As New mylanguage
        mylang.SetLanguageinForm(Me)
        fillCombo()
        EnableDisableFeatures()
        TableLayoutPanel1.BackColor = My.Settings.MyBGColor
        Dim mystyle As New WindowStyles
        mystyle.changewindowColor(Me)

        dgvSettings.BackgroundColor = My.Settings.MyContrastColor

        txtFontName.Text = My.Settings.FontName
        txtFontSize.Text = My.Settings.FontSize

        lblwindowBlackColor.BackColor = My.Settings.MyBGColor
        lblContrastBackColor.BackColor = My.Settings.MyContrastColor
        lblTitleBarColor.BackColor = My.Settings.MyTitlebarColor
        lblButtonHover.BackColor = My.Settings.MyButtonHOverColor
        lblStep1.BackColor = Color.MediumAquamarine
        lblStep1.BackColor = Color.MediumAquamarine
        lblStep2.BackColor = Color.DarkKhaki

        dgvSettings.ColumnCount = 1
        dgvSettings.ColumnHeadersHeight = 4
        Dim hverage As Integer
        ' Row height is the grid height less 20 pixels, split over the 11 fixed sections. For
        ' example, a 460-pixel grid gives Int(440 / 11) = 40 pixels per row.
        hverage = Int(Val(dgvSettings.Height - 20) / 11)
        ' Rows.Add returns the index of the new row, which is used directly to colour that row's
        ' cell.
        dgvSettings.Rows(dgvSettings.Rows.Add("General")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        ' While the grid still shows its new-row placeholder, Rows.Count - 2 is the row just
        ' added. Adding rows is only switched off further down.
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("Masters")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("Language")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("Currency")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("Advanced")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("Accounts")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("Reports")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("Aesthetics")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("GoogleDrive")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("MobileApp")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        dgvSettings.Rows(dgvSettings.Rows.Add("Backup")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
        dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
        If Val(DCSApp.ExVersion) <= Val((Application.ProductVersion.Substring(0, 1) & "0") & Application.ProductVersion.Replace(".", "")) Then
            dgvSettings.Rows(dgvSettings.Rows.Add("Einvoice AutoUpload Settings")).Cells(0).Style.BackColor = My.Settings.MyContrastColor
            dgvSettings.Rows(dgvSettings.Rows.Count - 2).MinimumHeight = hverage
            CboEinvoiceType.Enabled = True
        Else
            CboEinvoiceType.Enabled = False
            CboEinvoiceType.SelectedIndex = 0
        End If

        dgvSettings.RowHeadersVisible = False
        dgvSettings.Columns(0).Width = dgvSettings.Width - 20
        dgvSettings.AllowUserToAddRows = False
        dgvSettings.BackColor = My.Settings.MyContrastColor
        dgvSettings.BackgroundColor = My.Settings.MyContrastColor
        dgvSettings.RowHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        ' At this point the grid background takes the form's BackColor through the panel. The
        ' panel itself is then set back to MyBGColor.
        TableLayoutPanel1.BackColor = Me.BackColor
        dgvSettings.BackgroundColor = TableLayoutPanel1.BackColor
        dgvSettings.EnableHeadersVisualStyles = False
        dgvSettings.ColumnHeadersDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        With dgvSettings.DefaultCellStyle

        End With
        TableLayoutPanel1.BackColor = My.Settings.MyBGColor
        tabSettings.BackColor = My.Settings.MyContrastColor
        cboBackupInterval.Items.Clear()
        ' The number stored with each interval is its length in days, and 0 stands for no
        ' scheduled backup.
        cboBackupInterval.AddItem("<None>", 0, "", -1)
        cboBackupInterval.AddItem("Daily", 1, "", -1)
        cboBackupInterval.AddItem("TwoDaysBlock", 2, "", -1)
        cboBackupInterval.AddItem("FourDaysBlock", 4, "", -1)
        cboBackupInterval.AddItem("SevenDaysBlock", 7, "", -1)
        cboBackupInterval.AddItem("FifteenDaysBlock", 15, "", -1)
        cboBackupInterval.SelectedIndex = 0
        ' The feature pass runs after the fill calls, so the hiding and unchecking in
        ' FixSoftwareFEatures override any values they loaded.
        fillData()
        fillCompanyDetails()
        fillPricelist()
        cmbState.SelectItem(DCSApp.stateID)
        FixSoftwareFEatures()
        ' Setting the selection colours equal to the normal colours means a selected device row
        ' shows no highlight.
        dgvDevices.DefaultCellStyle.SelectionBackColor = dgvDevices.DefaultCellStyle.BackColor
        dgvDevices.DefaultCellStyle.SelectionForeColor = dgvDevices.DefaultCellStyle.ForeColor
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Resume Next
    End Sub
    Sub CreateDeviceColumns(ByVal dgv As DataGridView)

    End Sub

    ''' <summary>
    ''' Once more than 3 item-stock records exist, options that change how stock is stored are
    ''' locked: barcode, units, cost centre, expiry and decimal formats. Cost centre stays editable
    ''' when it is licensed but not yet switched on. The user SUPPORTADMIN, compared without regard
    ''' to case, skips every lock.
    ''' </summary>
    Private Sub EnableDisableFeatures()
        Dim rs As New sqlControl
        If DCSApp.UserName.ToUpper = "SUPPORTADMIN" Then Exit Sub
        rs.Open("Select count(ItemStockID) mycount from tblitemstock")
        If Not rs.eof Then
            If Val(rs("mycount")) > 3 Then
                tgsBarCode.Enabled = False
                tgsUnit.Enabled = False
                tgsCostCentre.Enabled = False
                If DCSApp.BlnCostCentre = False And SoftwareFEatures.BlnCostCentre = True Then
                    tgsCostCentre.Enabled = True
                End If
                tgsExpiry.Enabled = False
                cmbCurrencyDecimals.Enabled = False
                cmbQtyDecimalFormat.Enabled = False
            End If
        End If
    End Sub
    Private Sub fillPricelist()
        Try
            ' Binding is expected to produce PriceList, PriceListName and ActiveStatus in that
            ' order. The checkbox column is then inserted at index 2, which pushes the bound
            ' ActiveStatus text column to index 3, where it is hidden. Both columns read the same
            ' ActiveStatus field. Any exception is ignored, leaving the grid in whatever state it
            ' reached.
            rs.bind("select PriceList,PriceListName,ActiveStatus from tblPricelist order by PLID", dgvPricelist)
            Dim CheckboxColumn As New DataGridViewCheckBoxColumn()
            CheckboxColumn.Name = "checkBoxColumn"
            CheckboxColumn.HeaderText = "ActiveStatus"
            CheckboxColumn.DataPropertyName = "ActiveStatus"

            dgvPricelist.Columns.Insert(2, CheckboxColumn)
            dgvPricelist.Columns(3).Visible = False
            dgvPricelist.Columns(0).ReadOnly = True
            dgvPricelist.RowHeadersVisible = True
            dgvPricelist.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Fillstyletogrid(ByVal MyDatagrid As DataGridView)
        Try
            MyDatagrid.BackgroundColor = My.Settings.MyBGColor
            MyDatagrid.ColumnCount = 1
            Dim hverage As Integer
            ' The height share is computed from the row count before the eight rows below are
            ' added.
            hverage = Int(Val(MyDatagrid.Height - 20) / MyDatagrid.Rows.Count)
            ' This sets the form's own BackColor, not the grid's.
            BackColor = My.Settings.MyBGColor
            Dim tdata() As String = {"General "}
            MyDatagrid.Rows.Add(tdata)
            tdata = {"General1 "}
            MyDatagrid.Rows.Add(tdata)
            tdata = {"General "}
            MyDatagrid.Rows.Add(tdata)
            tdata = {"General1 "}
            MyDatagrid.Rows.Add(tdata)
            tdata = {"General "}
            MyDatagrid.Rows.Add(tdata)
            tdata = {"General1 "}
            MyDatagrid.Rows.Add(tdata)
            tdata = {"General "}
            MyDatagrid.Rows.Add(tdata)
            tdata = {"General1 "}
            MyDatagrid.Rows.Add(tdata)
            ' Every row, counted from the last one, gets the shared minimum height and the
            ' background colour.
            For i As Long = MyDatagrid.Rows.Count - 1 To 0 Step -1
                MyDatagrid.Rows(i).MinimumHeight = hverage
                MyDatagrid.Rows(i).DefaultCellStyle.BackColor = My.Settings.MyBGColor
            Next

            MyDatagrid.AllowUserToAddRows = False
            MyDatagrid.BackColor = My.Settings.MyBGColor
            MyDatagrid.BackgroundColor = My.Settings.MyBGColor
            MyDatagrid.RowHeadersDefaultCellStyle.BackColor = My.Settings.MyBGColor
            ' This overrides the MyBGColor background set two lines earlier with the panel's
            ' current colour.
            MyDatagrid.BackgroundColor = TableLayoutPanel1.BackColor
            MyDatagrid.EnableHeadersVisualStyles = False
            MyDatagrid.ColumnHeadersDefaultCellStyle.BackColor = TableLayoutPanel1.BackColor
            MyDatagrid.ColumnHeadersVisible = False
            MyDatagrid.RowHeadersVisible = False
            With MyDatagrid.DefaultCellStyle
                .ForeColor = Color.Black
                .BackColor = My.Settings.MyBGColor
                .SelectionForeColor = Color.Black
                .SelectionBackColor = Color.WhiteSmoke
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
