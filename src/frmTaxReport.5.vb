' Exports the tax report grids to CSV, computes a stock value from stock history, and handles the
' events that reload the report or drill into a row. The Excel button chooses which grids go to
' exportGridToCSV from MStrDisplayType, upper-cased and stripped of spaces. Leaving either date
' picker, the Refresh button and the detail toggle all call RefreshAccountingVoucher with that
' same display type. Row drill-down reads the hidden DrillDownID, DrillDownType and Nature
' columns, so InitialiseGridforDrilling must build dgvDetails before a double-click can work.
Imports System.Net.Mime.MediaTypeNames
Imports Newtonsoft.Json.Linq
Partial Public Class frmTaxReport
    Inherits System.Windows.Forms.Form

#Region "Export to Excel"
    ''' <summary>
    ''' For the four statutory report types, the main detail grid and each section grid are written
    ''' as separate CSVs, each tagged with a section name. Every other display type exports dgvTax
    ''' alone.
    ''' </summary>
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        Dim strCrit As String
        ' Builds the criteria text from the short-date range and the checked cost centres and
        ' voucher types. Only the dgvTax exports receive it, together with the caption.
        strCrit = "From " + dtpfrom.Value.ToShortDateString + " To " + dtpto.Value.ToShortDateString + " CostCentre : " + LstCostCentre.GetCheckedItemString + " VchType : " + LstVchtype.GetCheckedItemString
        ' Normalising lets a display type such as "GSTR1 Report" become "GSTR1REPORT" and match a
        ' case label. Labels built with .ToUpper, like "TaxSplitSummary".ToUpper, compare against
        ' the same upper-case form.
        Select Case MStrDisplayType.ToUpper.Replace(" ", "")
            Case "VATREPORT", "GSTR1REPORT", "GSTR2REPORT", "GSTR3BREPORT"
                ' Here the last argument names the export after the report type itself, not after
                ' a section.
                exportGridToCSV(dgvDetails, "", "", "", MStrDisplayType.ToUpper.Replace(" ", ""))


                exportGridToCSV(dvgb2b, "", "", "", "B2B")
                exportGridToCSV(dvgB2CL, "", "", "", "B2CL")
                exportGridToCSV(dvgB2CS, "", "", "", "B2CS")
                exportGridToCSV(dvgb2bur, "", "", "", "B2BUR")
                exportGridToCSV(dvgimps, "", "", "", "IMPS")
                exportGridToCSV(dvgimpg, "", "", "", "IMPG")
                exportGridToCSV(dvgHSN, "", "", "", "HSN")
                exportGridToCSV(dvgCDNR, "", "", "", "CDNR")
                exportGridToCSV(dvgCDNUR, "", "", "", "CDNUR")
                exportGridToCSV(dvgEXP, "", "", "", "EXP")
                exportGridToCSV(dvgAT, "", "", "", "AT")
                exportGridToCSV(dvgAtAdj, "", "", "", "ATADJ")
                exportGridToCSV(dvgDocs, "", "", "", "DOCS")
                exportGridToCSV(dvgeligibleITC, "", "", "", "ELITC")
                exportGridToCSV(dvgExemp, "", "", "", "EXEMP")
                exportGridToCSV(dvgimpg, "", "", "", "IMPG")
                exportGridToCSV(dvgimps, "", "", "", "IMPS")
                ' dgvTax goes last and is the only grid in this branch exported with the caption
                ' and criteria.
                exportGridToCSV(dgvTax, lblCaption.Text, strCrit, "", MStrDisplayType.ToUpper.Replace(" ", ""))


            ' This branch, the next one and Case Else all make the same single dgvTax export, so
            ' they differ only by label.
            Case "TaxSplitSummaryHSN".ToUpper
                exportGridToCSV(dgvTax, lblCaption.Text, strCrit, "", "")
            Case "TaxSplitSummary".ToUpper, "TaxSplitDetail".ToUpper
                exportGridToCSV(dgvTax, lblCaption.Text, strCrit, "", "")
            Case Else
                exportGridToCSV(dgvTax, lblCaption.Text, strCrit, "", "")

        End Select
    End Sub
#End Region


#Region " Calucating Other Losses "


    ''' <summary>
    ''' Returns the sum of inward quantity times BaseWACrate minus the sum of outward quantity times
    ''' BaseWACrate. For example, 10 in and 4 out at a rate of 5 gives 50 - 20 = 30. Opening value
    ''' counts vouchers dated strictly before fromDate, and closing value counts vouchers up to and
    ''' including fromDate. mstrCCIDsql is appended right after the date condition, so it has to be
    ''' empty or begin with its own connector. On an exception the message is shown and the result
    ''' stays 0, because it was set to 0 first.
    ''' </summary>
    Public Function GetStockValue(ByVal fromDate As Date, ByVal blnisOpening As Boolean) As Double
        Dim mStrSql As String
        Dim rsStock As sqlControl
        Try
            GetStockValue = 0
            rsStock = New sqlControl

            If blnisOpening = True Then
                ' The date is embedded as dd/MMM/yyyy text. The extra "<>" test excludes the same
                ' day the "<" test already excludes.
                mStrSql = "select sum(TotalPieceQtyIn * BaseWACrate) - Sum(TotalPieceQtyOut * BaseWACrate)   as TotalStockValue from [MyStockHistory] where vchdate < '" + Format(fromDate, "dd/MMM/yyyy") + "' and vchdate <> '" + Format(fromDate, "dd/MMM/yyyy") + "' " + mstrCCIDsql
            Else
                mStrSql = "select sum(TotalPieceQtyIn * BaseWACrate) - Sum(TotalPieceQtyOut * BaseWACrate)  as TotalStockValue from [MyStockHistory] where  vchdate <= '" + Format(fromDate, "dd/MMM/yyyy") + "'  " + mstrCCIDsql
            End If

            rsStock.Open(mStrSql)
            ' An empty result gives 0. Otherwise Val turns the single aggregate value into a
            ' Double.
            If rsStock.RecordCount = 0 Then
                GetStockValue = 0
            Else
                GetStockValue = Val(rsStock!TotalStockValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

#End Region


    ''' <summary>
    ''' No Handles clause is attached here. When it is called, it reloads the report unless no
    ''' display type has been set. On Error Resume Next means any failure inside the reload is
    ''' ignored.
    ''' </summary>
    Private Sub tgsDetailed_CheckedChanged(sender As Object, e As System.EventArgs)
        On Error Resume Next
        If MStrDisplayType Is Nothing Then Exit Sub
        RefreshAccountingVoucher(MStrDisplayType)

    End Sub

    ''' <summary>
    ''' Reloads only if the form's ActiveControl still has dtpfrom's name when focus is lost.
    ''' Otherwise it exits without querying.
    ''' </summary>
    Private Sub dtpfrom_LostFocus(sender As Object, e As System.EventArgs) Handles dtpfrom.LostFocus
        On Error Resume Next
        If Not ActiveControl.Name = dtpfrom.Name Then Exit Sub
        RefreshAccountingVoucher(MStrDisplayType)
    End Sub

    ''' <summary>
    ''' Left empty, so changing the date alone triggers nothing. The reload waits for the picker to
    ''' lose focus.
    ''' </summary>
    Private Sub dtpfrom_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpfrom.ValueChanged
    End Sub

    ''' <summary>
    ''' Mirrors dtpfrom_LostFocus for the end date, with the same ActiveControl name test.
    ''' </summary>
    Private Sub dtpto_LostFocus(sender As Object, e As System.EventArgs) Handles dtpto.LostFocus
        On Error Resume Next
        If Not ActiveControl.Name = dtpto.Name Then Exit Sub
        RefreshAccountingVoucher(MStrDisplayType)


    End Sub

   Private Sub dtpto_ValueChanged(sender As Object, e As System.EventArgs) Handles dtpto.ValueChanged

   End Sub

  Private Sub LstCostCentre_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles LstCostCentre.SelectedIndexChanged
  End Sub

  Private Sub dgvDetails_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetails.CellContentClick

  End Sub

  ''' <summary>
  ''' Drill-down is skipped when the first dgvSettings cell reads "VAT Report". Otherwise Nature
  ''' picks the target. OPENTRANS goes to LoadForm with the row's id and type, LEDGER and
  ''' ACCOUNTGROUP open an account display for the current date range, and any other nature does
  ''' nothing. Errors, such as a header double-click with RowIndex -1, show a tray notification
  ''' instead of a dialog.
  ''' </summary>
  Private Sub dgvDetails_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDetails.CellDoubleClick
    Try
      If dgvSettings(0, 0).Value = "VAT Report" Then
        Cursor = Cursors.Default
        Exit Sub
      End If
      Dim mstrNature As String = dgvDetails("Nature", e.RowIndex).Value
      ' Val turns a blank or non-numeric hidden cell into 0.
      Dim lngDrillID As Integer = Val(dgvDetails.Item("DrillDownID", e.RowIndex).Value)
      Dim lngDrillType As Integer = Val(dgvDetails.Item("DrillDownType", e.RowIndex).Value)
      Dim lngItemID As Integer = 0

        Select Case mstrNature.ToUpper
            Case "Opentrans".ToUpper
                Call LoadForm("NOIdea", True, lngDrillID, False, lngDrillType, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")

            Case "LEDGER"
                ' The child form is parented, docked and shown before FillLedger runs, so it loads
                ' into a visible MDI child.
                Dim Ledgerform As New frmAccountsDisplay
                Ledgerform.MdiParent = frmMDIParent
                DockChildForm(Ledgerform, "full")
                Ledgerform.Show()
                Ledgerform.Focus()
                Ledgerform.FillLedger(lngDrillID, dtpfrom.Value, dtpto.Value)
            Case "ACCOUNTGROUP"
                ' Follows the same steps as the ledger case but calls FillAccountgroup.
                Dim AccountGroupform As New frmAccountsDisplay
                AccountGroupform.MdiParent = frmMDIParent
                DockChildForm(AccountGroupform, "full")
                AccountGroupform.Show()
                AccountGroupform.Visible = True
                AccountGroupform.Focus()
                AccountGroupform.FillAccountgroup(lngDrillID, dtpfrom.Value, dtpto.Value)
        End Select

    Catch ex As Exception
      NotifyIcon("Accounts Drill Down", "Sorry We are unable to Dill down this area", 5000)
    End Try
  End Sub

  ''' <summary>
  ''' Clears dgvDetails and rebuilds its columns in a fixed order. The caption also gets the date
  ''' range. The debit and credit columns are named DebitSub and CreditSub, so any code addressing
  ''' them by name must use those names.
  ''' </summary>
  Public Sub InitialiseGridforDrilling()
    dgvDetails.Columns.Clear()
    lblCaption.Text = "Ledger between " + Format(dtpfrom.Value, "dd/MMM/yyyy") + "  and " + Format(dtpto.Value, "dd/MMM/yyyy")

    Dim text1 As New DataGridViewTextBoxColumn
    text1.HeaderText = "Date"
    text1.Name = "Date"
    text1.ReadOnly = True
    text1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    text1.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    text1.SortMode = DataGridViewColumnSortMode.NotSortable
    text1.DefaultCellStyle.BackColor = Color.LightSkyBlue
    dgvDetails.Columns.Add(text1)

    Dim text As New DataGridViewTextBoxColumn
    text.HeaderText = "Particulars"
    text.Name = "Particulars"
    text.ReadOnly = True
    text.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    text.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    text.SortMode = DataGridViewColumnSortMode.NotSortable
    text.DefaultCellStyle.BackColor = Color.LightSkyBlue
    dgvDetails.Columns.Add(text)

    Dim text2 As New DataGridViewTextBoxColumn
    text2.HeaderText = "Vchtype"
    text2.Name = "Vchtype"
    text2.ReadOnly = True
    text2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    text2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
    dgvDetails.Columns.Add(text2)

    Dim text3 As New DataGridViewTextBoxColumn
    text3.HeaderText = "VchNo"
    text3.Name = "VchNo"
    text3.ReadOnly = True
    text3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    text3.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
    dgvDetails.Columns.Add(text3)

    Dim text4 As New DataGridViewTextBoxColumn
    text4.HeaderText = "Narration"
    text4.Name = "Narration"
    text4.ReadOnly = True
    text4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    text4.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
    dgvDetails.Columns.Add(text4)

    Dim text5 As New DataGridViewTextBoxColumn
    text5.HeaderText = "Debit"
    text5.Name = "DebitSub"
    text5.ReadOnly = True
    text5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    text5.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
    dgvDetails.Columns.Add(text5)

    Dim text6 As New DataGridViewTextBoxColumn
    text6.HeaderText = "Credit"
    text6.Name = "CreditSub"
    text6.ReadOnly = True
    text6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    text6.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
    dgvDetails.Columns.Add(text6)

    Dim text7 As New DataGridViewTextBoxColumn
    text7.HeaderText = "Balance"
    text7.Name = "Balance"
    text7.ReadOnly = True
    text7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    text7.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
    dgvDetails.Columns.Add(text7)

    ' This column and the next two are hidden. They carry the drill-down values that
    ' dgvDetails_CellDoubleClick reads by name.
    Dim text8 As New DataGridViewTextBoxColumn
    text8.HeaderText = "DrillDownID"
    text8.Name = "DrillDownID"
    text8.ReadOnly = True
    text8.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    text8.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    text8.Visible = False
    dgvDetails.Columns.Add(text8)

    Dim text9 As New DataGridViewTextBoxColumn
    text9.HeaderText = "DrillDownType"
    text9.Name = "DrillDownType"
    text9.ReadOnly = True
    text9.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    text9.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    text9.Visible = False
    dgvDetails.Columns.Add(text9)

    Dim text10 As New DataGridViewTextBoxColumn
    text10.HeaderText = "Nature"
    text10.Name = "Nature"
    text10.ReadOnly = True
    text10.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    text9.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    text10.Visible = False
    dgvDetails.Columns.Add(text10)


  End Sub

  ''' <summary>
  ''' Sets every cost centre's check mark to match the checkbox. The export criteria text later
  ''' reads these checked items.
  ''' </summary>
  Private Sub ChkCostCentre_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkCostCentre.CheckedChanged
    Try
      If ChkCostCentre.Checked Then
        For i As Integer = 0 To LstCostCentre.Items.Count - 1
          LstCostCentre.SetItemChecked(i, True)
        Next
      Else
        For i As Integer = 0 To LstCostCentre.Items.Count - 1
          LstCostCentre.SetItemChecked(i, False)
        Next
      End If
    Catch ex As Exception
      MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Try
  End Sub

  ''' <summary>
  ''' Reloads the report on demand with the current display type.
  ''' </summary>
  Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
		RefreshAccountingVoucher(MStrDisplayType)
	End Sub


End Class
