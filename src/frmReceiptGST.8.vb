' Part of a GST receipt voucher form that handles its toolbar buttons, party lookup by mobile
' number and tax-mode switching. Party fields feed FillParty, and the party's ledger ID is read
' from txtMobileNo.Tag to open the ledger form for a new or existing Customer or Supplier.
' Changing the tax mode shows or hides the party and tax layout. When the user makes that change,
' it also rewrites each item row's tax rate from the ledger view and calls CALCTOTAL. Helpers
' format amounts and SQL decimals to the application-wide DCSApp.Gdecimal places.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic

Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column index in DGVItem that holds each item row's ledger ID, used to look up that row's
    ''' IGST rate.
    ''' </summary>
    Const CledgerID As Integer = 12


    Private Sub btnEdit_Click(sender As Object, e As EventArgs)

        ' Same LoadForm call as btnNew, but with "EDIT WINDOW" and True in place of "LEDGER" and
        ' False.
        LoadForm("EDIT WINDOW", True, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
    End Sub

    Private Sub txtDiscper_TextChanged(sender As Object, e As EventArgs)
        ' Any error while recalculating is skipped, so typing a partial or invalid discount never
        ' raises.
        On Error Resume Next
        CALCTOTAL()
    End Sub
    Private Sub txtMobileNo_GotFocus(sender As Object, e As EventArgs) Handles txtMobileNo.GotFocus
        textboxgotfocus(txtMobileNo)
    End Sub

    Private Sub txtMobileNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMobileNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter looks the party up by mobile number only, then always tabs on, whether or not
            ' a party was found.
            If FillParty("", txtMobileNo.Text.ToString) Then

            End If
            SendKeys.Send("{TAB}")

        ElseIf e.KeyCode = Keys.Down Then
            ' Down arrow reloads every ledger through sp_readledger and builds a suggest list from
            ' its MobileNo column, so new ledgers appear without reopening the form.
            Dim dtMobiles As DataTable = rs.readbind("sp_readledger")

            Dim acSource As New AutoCompleteStringCollection()
            For counter As Integer = 0 To dtMobiles.Rows.Count - 1
                acSource.Add(dtMobiles.Rows(counter)("MobileNo").ToString)
            Next
            txtMobileNo.AutoCompleteSource = AutoCompleteSource.CustomSource
            txtMobileNo.AutoCompleteCustomSource = acSource
            txtMobileNo.AutoCompleteMode = AutoCompleteMode.Suggest

        End If

    End Sub

    Private Sub txtMobileNo_LostFocus(sender As Object, e As EventArgs) Handles txtMobileNo.LostFocus
        textboxlostfocus(txtMobileNo)
    End Sub

    Private Sub btnPartyNew_Click(sender As Object, e As EventArgs) Handles btnPartyNew.Click
        Try
            Dim bform As New frmLedger
            bform.MdiParent = frmMDIParent
            Dim mStyle As WindowStyles
            With bform
                .formpassed = Nothing
            End With
            ' The party is a Customer for Sales and a Supplier for Purchase; for any other voucher
            ' type the ledger form is created but never shown. If FillParty finds the typed name,
            ' the ledger opens in edit mode on the ID held in txtMobileNo.Tag, otherwise as a
            ' blank new ledger.
            Select Case MParentVchTypeID
                Case DCSApp.CsViewType.Sales
                    If FillParty(txtpartySearch.Text, "") Then

                        bform.Show()
                        bform.Loadwindow(True, txtMobileNo.Tag, "Customer")
                    Else

                        bform.Show()
                        bform.Loadwindow(False, 0, "Customer")
                    End If
                Case DCSApp.CsViewType.Purchase
                    If FillParty(txtpartySearch.Text, "") Then

                        bform.Show()
                        bform.Loadwindow(True, txtMobileNo.Tag, "Supplier")
                    Else

                        bform.Show()
                        bform.Loadwindow(False, 0, "Supplier")
                    End If
            End Select
            mStyle = New WindowStyles
            mStyle.changewindowColor(bform)
            bform.Focus()
            With bform
                .formpassed = Nothing
            End With
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPartyEdit_Click(sender As Object, e As EventArgs) Handles btnPartyEdit.Click
        Try
            ' Both a party name and a positive ledger ID in txtMobileNo.Tag are required; Val
            ' turns an empty or non-numeric tag into 0, which fails the check.
            If txtpartySearch.Text <> "" And Val(txtMobileNo.Tag) > 0 Then
                Dim LID As Integer = Val(txtMobileNo.Tag)
                Dim bform As New frmLedger
                bform.MdiParent = frmMDIParent
                Dim mStyle As WindowStyles
                Select Case MParentVchTypeID
                    ' Voucher types where the party is a customer (sales side, purchase returns,
                    ' credit notes) open the ledger as Customer; the mirror set below opens it as
                    ' Supplier.
                    Case DCSApp.CsViewType.Sales, DCSApp.CsViewType.Purchase_Return, DCSApp.CsViewType.Sales_Order, DCSApp.CsViewType.Sales_Estimate, DCSApp.CsViewType.Credit_Note

                        bform.Show()
                        bform.Loadwindow(True, LID, "Customer")
                    Case DCSApp.CsViewType.Purchase, DCSApp.CsViewType.Sales_Return, DCSApp.CsViewType.Purchase_Estimate, DCSApp.CsViewType.Purchase_Order, DCSApp.CsViewType.Debit_Note

                        bform.Show()
                        bform.Loadwindow(True, LID, "Supplier")
                End Select
                bform.Focus()
                With bform
                    .formpassed = Nothing
                End With

                mStyle = New WindowStyles
                mStyle.changewindowColor(bform)
                bform.Focus()
            Else
                MsgBox("Select PartyName And Edit", MsgBoxStyle.Information)
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Looks for a vertical scrollbar among the grid's child controls and reports its visibility;
    ''' if none is found it returns True.
    ''' </summary>
    Private Function VScrollBarVisible() As Boolean
        Dim t As New Control
        For Each t In dgvSubMenu.Controls
            If t.GetType Is GetType(VScrollBar) Then
                If t.Visible = True Then Return True Else Return False
            End If
        Next t
        Return True
    End Function

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Try

            LoadForm("LEDGER", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' A fresh sqlControl is assigned to the shared rs before deleting.
        rs = New sqlControl
        If mblnEditMode = True Then
            If MsgBox("Are you sure you want to delete this Voucher", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' Deletion needs an open voucher (edit mode) and a Yes answer; the voucher's
                ' record ID comes from txtVchNo.Tag. After a successful delete the action is
                ' logged and the window is reloaded empty for the same voucher type.
                If DeletemasterTrans(mytrans.MVchType, Val(txtVchNo.Tag), mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False) = True Then
                    writeuserlog(UserActivity.Delete_Entry, "DELETED", "", txtVchNo.Text & "Deleted manually", mytrans.MVchTypeID, mytrans.MParentVchTypeID, txtVchNo.Text, Val(txtVchNo.Tag), mytrans.MVchType)
                    LoadWindow(mytrans.MVchType, False, 0, "", False, mytrans.MVchTypeID, mytrans.MParentVchTypeID, -1, False)
                    NotifyIcon("Voucher Delete", "Transaction Deleted ", 5000)

                End If
            End If
        Else
            NotifyIcon("Voucher Delete", "Please open a voucher to delete", 5000)

        End If
    End Sub
    ''' <summary>
    ''' Builds a SQL CASE expression that turns zero into NULL and rounds other values, e.g.
    ''' "Amount" with Gdecimal 2 gives " case Amount when 0.0 then null else  convert(decimal(20,2),
    ''' Amount) end".
    ''' </summary>
    Public Function FormatSQL(StrField As String)

        Dim decimalplaces As Integer = DCSApp.Gdecimal

        Return " case " & StrField & " when 0.0 then null else  convert(decimal(20," & decimalplaces & "), " & StrField & ") end"

    End Function
    ''' <summary>
    ''' Replaces an empty name or value with a single space, so a report parameter is never built
    ''' from an empty string.
    ''' </summary>
    Public Function ReportParameter(Name As String, Value As String) As ReportParameter
        If Value = "" Then
            Value = " "
        End If
        If Name = "" Then
            Name = " "
        End If

        Return New ReportParameter(Name, Value)
    End Function
    ''' <summary>
    ''' Formats with the fixed-point "f" specifier at Gdecimal places, e.g. 12.5 with Gdecimal 2
    ''' gives "12.50". MyFormat is not consulted, and if formatting throws, the raw number is
    ''' returned.
    ''' </summary>
    Public Function FormatAmt(myValue As Double, Optional MyFormat As String = "#0.00") As String
        Dim myAmount As String

        Try
            myAmount = Format(Val(myValue), "f" & DCSApp.Gdecimal.ToString & "")
            Return myAmount
        Catch ex As Exception
            Return myValue
        End Try
    End Function


    Private Sub DtpEffectiveDate_KeyDown(sender As Object, e As KeyEventArgs) Handles DtpEffectiveDate.KeyDown
        KeyDownCode(e)
    End Sub
    Private Sub DtpEffectiveDate_ValueChanged(sender As Object, e As EventArgs) Handles DtpEffectiveDate.ValueChanged
    End Sub

    Private Sub cmbTaxMode_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTaxMode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves straight to the item search box and puts the caret after any existing
            ' text.
            cmbTaxMode.SuppressNavigation = True
            txtSearch.Focus()
            txtSearch.SelectionStart = (txtSearch.Text.Length + 1)

        End If
    End Sub


    Private Sub cmbTaxMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTaxMode.SelectedIndexChanged
        On Error Resume Next
        Dim vis As Boolean
        ' Index 0 is treated as "no tax mode": the tax-type row collapses to height 0 and all
        ' party, state, GST and transaction-type controls are hidden; any other index restores the
        ' row to 121 and shows them.
        If cmbTaxMode.SelectedIndex > 0 Then vis = True Else vis = False
        If vis = False Then
            tlpTaxType.Visible = False
            tlpmaintable.RowStyles(1).Height = 0
            tlpmaintable.RowStyles(0).SizeType = SizeType.Absolute
        Else
            tlpTaxType.Visible = True
            tlpmaintable.RowStyles(1).Height = 121
            tlpmaintable.RowStyles(0).SizeType = SizeType.Absolute

        End If
        ' Re-runs the form's resize logic so the layout adapts to the changed row heights.
        frmReceiptGST_Resize(Nothing, Nothing)


        lblParty.Visible = vis
        txtpartySearch.Visible = vis
        dgvCalculation.Visible = vis

        LBLsTATE.Visible = vis
        cmbStateCode.Visible = vis
        txtMobileNo.Visible = vis
        lbltransType.Visible = vis
        cboTranstype.Visible = vis

        btnPartyNew.Visible = vis
        btnPartyEdit.Visible = vis

        txtGSTNo.Visible = vis
        lblGSTNo.Visible = vis

        lblMobile.Visible = vis

        Dim isine As Boolean
        ' The rest runs only when the combo box itself has focus, so a programmatic change of
        ' selection does not clear entries or rewrite tax rates. If ActiveControl is Nothing, On
        ' Error Resume Next skips the failing check.
        If Me.ActiveControl.Name = cmbTaxMode.Name Then
            If Val(txtNetAmount.Text) > 0 Then
                txtSearch.Text = ""
                txtSearch.Tag = ""
                txtLedgerName.Text = ""
                txtLedgerName.Tag = ""

                NotifyIcon("Tax Change ", "You are in the middle of a transaction. Clearing the item and changing tax percentage ", 5000)
            End If
            ' Inclusive collapses the tax-type row again. Extra_IGST sets isine, which hides the
            ' tax-type, bill-type and transaction-type panels. Extra keeps the tax-type panel
            ' visible.
            Select Case cmbTaxMode.ItemData(cmbTaxMode.SelectedIndex)
                Case mdlMain.TaxMode.Inclusive

                    Me.tlpTaxType.Visible = False
                    isine = False
                    tlpmaintable.RowStyles(1).Height = 0
                    tlpmaintable.RowStyles(0).SizeType = SizeType.Absolute
                Case mdlMain.TaxMode.Extra_IGST
                    Me.tlpTaxType.Visible = True
                    isine = True
                Case mdlMain.TaxMode.Extra
                    Me.tlpTaxType.Visible = True
                    isine = False
            End Select
            If isine = True Then
                Me.tlpTaxType.Visible = False
                Me.tlpBillType.Visible = False
                Me.tlptranstype.Visible = False
            End If
            Dim x As New sqlControl
            ' For every item row with a ledger ID, reads IGSTTaxPer and writes it into column 6.
            ' ItemDataString "1" or "2" copies the formatted rate, while "0" or any other value
            ' writes 0. CALCTOTAL then recomputes the totals from the new rates.
            For i As Integer = 0 To DGVItem.RowCount - 1
                If Val(DGVItem.Item(CledgerID, i).Value) > 0 Then
                    x.Open("Select IGSTTaxPer from VwLedgerBalance where LedgerID=" & Val(DGVItem.Item(CledgerID, i).Value))
                    Do While Not x.eof
                        If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = "0" Then
                            DGVItem.Item(6, i).Value = 0
                            DGVItem.Item(6, i).Value = 0
                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = "1" Then
                            DGVItem.Item(6, i).Value = FormatAmt(Val(x.Item("IGSTTaxPer")), DCSApp.Gdecimal)

                        ElseIf cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = "2" Then
                            DGVItem.Item(6, i).Value = FormatAmt(Val(x.Item("IGSTTaxPer")), DCSApp.Gdecimal)

                        Else
                            DGVItem.Item(6, i).Value = 0
                        End If
                        x.MoveNext()
                    Loop
                End If
            Next
            CALCTOTAL()
        End If
    End Sub
    Private Sub btngrid_Click(sender As Object, e As EventArgs)
        frmGrid.Show()
        frmGrid.showgrid(DGVItem)
    End Sub

    Private Sub btnVersion_Click(sender As Object, e As EventArgs)
        Try
            panelPrintSettings.Visible = Not panelPrintSettings.Visible
            ' Toggles the print settings panel and centres it on the form, e.g. form width 800 and
            ' panel width 400 give Left 200.
            panelPrintSettings.Left = (Me.Width - panelPrintSettings.Width) / 2
            panelPrintSettings.Top = (Me.Height - panelPrintSettings.Height) / 2
            panelPrintSettings.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
End Class
