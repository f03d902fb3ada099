''' <summary>
''' Settings of a master window: the switches kept in tblVchType.GeneralSettings of the master's
''' voucher type (502 item master, 504 ledger; the masters of the settings list have their own).
''' The master windows turn a field or an option on when its key appears in that text, so the
''' checked keys are saved as a comma list. The item master and ledger offer the keys they read;
''' another master shows the keys its text already holds.
''' </summary>
Public Class frmMasterSettings
    ''' <summary>
    ''' Master name from SetVchSettings; it is cleared after each Loadwindow, so a later load
    ''' without a new SetVchSettings picks the keys by RefID.
    ''' </summary>
    Private mMasterName As String = ""
    ''' <summary>
    ''' Voucher type whose GeneralSettings btnSave_Click updates.
    ''' </summary>
    Private mVchTypeID As Long
    ''' <summary>
    ''' False leaves the list view-only: Save is disabled and btnSave_Click returns at once.
    ''' </summary>
    Private mblnEditMode As Boolean

    ''' <summary>
    ''' Keys listed for the item master, in display order; they must match the text stored in
    ''' GeneralSettings exactly, case included.
    ''' </summary>
    Private Shared ReadOnly ItemMasterKeys As String() = {"blnNormalItemSingleBarcode", "blnBoardRateProductSingleBarcode", "blnBatchWithSingleMRP", "blnBatchWithMultiMRP", "blnBatchWithMultiMRP&Expiry",
        "blnmanufacturer", "blnCategory", "blnDepartment", "blnProductGroup", "blnunit", "blnUnicodeItemcode", "blnUnicodeItemName", "blnProductDescription", "blnProductType", "blnROL", "blnPartNumber",
        "blnUAC", "blnNotes", "blnMinimumqty", "blnMaximumqty", "blnMinimumRate", "blnMaximumRate", "blnRack", "blnOnlineMOQ", "blnOnlineMRP", "blnOnlineOfferPrice", "blnOnlinePrice", "blnOnlineRating",
        "blnOnlineWarranty", "blnOnlineWholeSalePrice", "blnOnlineOfferStartOn", "blnOnlineOfferExpOn", "blnAgentCommission", "blnAdditionalCharge"}

    ''' <summary>
    ''' Keys listed for the ledger master; matching against stored text is case-sensitive.
    ''' </summary>
    Private Shared ReadOnly LedgerKeys As String() = {"BlnBlockDuplicateMobileNo", "blnUnicodeAliasName", "blnAccountGroupTree", "blnAccountGroupList", "blnShowBillWiseDiscount", "blnShowBankLedger",
        "blnShowWalletLedger", "blnShowCouponLedger", "blnShowTransCommission", "blnShowOpeningBalance", "blnShowAddress", "blnShowEmail", "blnShowMobileNumber", "blnShowLandPhone",
        "blnShowTaxRegistrationNo", "blnShowDateofBirth", "blnShowCreditDays", "blnShowCreditAmount", "blnShowCustomerCard", "blnShowDiscountOnBill", "blnShowTDSPercentage", "blnShowSMSScheme",
        "blnShowSendWelcomeSMS", "blnShowLedgerNameUnicode", "blnShowAliasNameUnicode", "blnShowContactPerson", "blnShowBankAccount", "blnShowDrivingLicence", "blnShowWhatAppNo"}

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Which master the settings are for: "ItemMaster" or "Ledger".</summary>
    Public Sub SetVchSettings(ByVal MasterName As String)
        mMasterName = MasterName
    End Sub

    ''' <summary>Loads the settings of master voucher type RefID.</summary>
    Public Sub Loadwindow(ByVal EditMode As Boolean, ByVal RefID As Long)
        Try
            mblnEditMode = EditMode
            mVchTypeID = RefID
            Dim keys As String()
            ' With no master name, RefID 502 picks the item keys and 504 the ledger keys; any
            ' other case gets an empty list and shows only the stored keys.
            If mMasterName.ToUpper = "ITEMMASTER" OrElse (mMasterName = "" AndAlso RefID = 502) Then
                keys = ItemMasterKeys
            ElseIf mMasterName.ToUpper = "LEDGER" OrElse (mMasterName = "" AndAlso RefID = 504) Then
                keys = LedgerKeys
            Else
                keys = New String() {}
            End If
            mMasterName = ""

            Dim rs As New sqlControl
            rs.AddParam("@VchTypeID", RefID)
            rs.Open("Select VchType, GeneralSettings From tblVchType Where VchTypeID=@VchTypeID")
            Dim settings As String = ""
            ' With no row, settings stay empty and the caption keeps its designer text.
            If Not rs.eof Then
                settings = rs("GeneralSettings").ToString()
                lblMaster.Text = rs("VchType").ToString() & " Settings"
                Me.Text = lblMaster.Text
            End If
            Dim stored As New List(Of String)
            ' Any run of characters other than letters, digits, & and _ splits the text, so
            ' "blnRack, blnNotes;blnRack" yields blnRack and blnNotes, with the repeat dropped.
            For Each k As String In System.Text.RegularExpressions.Regex.Split(settings, "[^A-Za-z0-9&_]+")
                If k <> "" AndAlso Not stored.Contains(k) Then stored.Add(k)
            Next

            clstSettings.Items.Clear()
            ' Known keys come first in array order, ticked when stored.
            For Each k As String In keys
                clstSettings.AddItem(Describe(k), 0, k)
                clstSettings.SetItemChecked(clstSettings.Items.Count - 1, stored.Contains(k))
            Next
            ' Stored keys outside the known list are appended ticked, so a save keeps them unless
            ' they are unticked.
            For Each k As String In stored
                If Array.IndexOf(keys, k) < 0 Then
                    clstSettings.AddItem(Describe(k), 0, k)
                    clstSettings.SetItemChecked(clstSettings.Items.Count - 1, True)
                End If
            Next
            btnSave.Enabled = EditMode
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    ''' <summary>"blnShowBankLedger" reads "Show Bank Ledger".</summary>
    Private Shared Function Describe(ByVal Key As String) As String
        Dim s As String = Key
        ' The prefix is matched in any case, so "BlnBlockDuplicateMobileNo" reads "Block Duplicate
        ' Mobile No".
        If s.ToLower.StartsWith("bln") Then s = s.Substring(3)
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To s.Length - 1
            ' A space goes before an uppercase letter that follows a non-uppercase one, so runs of
            ' capitals such as MRP stay together.
            If i > 0 AndAlso Char.IsUpper(s(i)) AndAlso Not Char.IsUpper(s(i - 1)) Then sb.Append(" "c)
            sb.Append(If(i = 0, Char.ToUpper(s(i)), s(i)))
        Next
        ' "blnBatchWithMultiMRP&Expiry" becomes "Batch With Multi MRP& Expiry" in the loop;
        ' padding & makes a double space, collapsed here to "Batch With Multi MRP & Expiry".
        Return sb.ToString().Replace("&", " & ").Replace("  ", " ")
    End Function

    Private Sub frmMasterSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim wic As New WindowStyles
            wic.changewindowColor(Me)
            ' The heading is bold and two points larger than the configured font size.
            lblMaster.Font = New Font(My.Settings.FontName, Convert.ToSingle(My.Settings.FontSize) + 2, FontStyle.Bold)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If Not mblnEditMode Then Exit Sub
            Dim keys As New List(Of String)
            ' Ticked rows are joined by commas in list order from their ItemDataString; with none
            ' ticked an empty string is saved.
            For i As Integer = 0 To clstSettings.Items.Count - 1
                If clstSettings.GetItemChecked(i) Then keys.Add(clstSettings.ItemDataString(i))
            Next
            Dim rs As New sqlControl
            rs.AddParam("@GeneralSettings", String.Join(",", keys))
            rs.AddParam("@VchTypeID", mVchTypeID)
            rs.Execute("Update tblVchType set GeneralSettings=@GeneralSettings Where VchTypeID=@VchTypeID")
            ' The window closes, and the change is logged and announced, only when the update
            ' raised no exception text; otherwise it stays open.
            If rs.Exception = "" Then
                writeuserlog(UserActivity.UpdateEntry, String.Join(",", keys), "", lblMaster.Text & " updated", CInt(mVchTypeID), CInt(mVchTypeID), lblMaster.Text, CInt(mVchTypeID), "MasterSettings")
                NotifyIcon(My.Settings.MainProductName, lblMaster.Text & " saved. They apply when the window opens next.", 3000)
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, My.Settings.MainProductName)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
