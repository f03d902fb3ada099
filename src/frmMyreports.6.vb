' Handles part of a reports form. Two "select all" checkboxes tick or untick every entry of their
' checked list boxes. AddReportNodes rebuilds the report tree for one voucher name and reads
' application-wide flags on DCSApp to decide which optional reports appear. SetFilterOrder
' rearranges the filter panels inside a flow layout panel to suit a report type. The first three
' methods show any exception in a warning box titled with the product name, while SetFilterOrder
' ignores exceptions.
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

#Region "Comment"
 

    ''' <summary>
    ''' Copies the checked state of ChkCostCentre onto every item of LstCostCentre, so one click
    ''' selects or clears all cost centres. With an empty list the loop body never runs.
    ''' </summary>
    Private Sub ChkCostCentre_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCostCentre.CheckedChanged
        Try
            If ChkCostCentre.Checked = True Then
                For i As Integer = 0 To LstCostCentre.Items.Count - 1
                    LstCostCentre.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstCostCentre.Items.Count - 1
                    LstCostCentre.SetItemChecked(i, False)
                Next
            End If
        Catch EX As Exception
            MessageBox.Show(EX.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub


    ''' <summary>
    ''' Works like the cost-centre handler but applies ChkVoucherType's state to every item in
    ''' LstVchType.
    ''' </summary>
    Private Sub ChkVoucherType_CheckedChanged(sender As Object, e As EventArgs) Handles ChkVoucherType.CheckedChanged
        Try
            If ChkVoucherType.Checked = True Then
                For i As Integer = 0 To LstVchType.Items.Count - 1
                    LstVchType.SetItemChecked(i, True)
                Next
            Else
                For i As Integer = 0 To LstVchType.Items.Count - 1
                    LstVchType.SetItemChecked(i, False)
                Next
            End If
        Catch EX As Exception
            MessageBox.Show(EX.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds the report list for one voucher name. For "Sales", the caption becomes "Sales
    ''' Reports" and the first node is "Sales Day Book". Each Nodes.Add passes a key, the display
    ''' text, image index 0 for the unselected state and image index 1 for the selected state.
    ''' </summary>
    Public Sub AddReportNodes(parentvoucher As String)
        Try
            lblcaption.Text = parentvoucher + " Reports"
            ' Clearing first stops nodes from an earlier call piling up when the form is reused
            ' for another voucher.
            trvReports.Nodes.Clear()
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " Day Book", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " Detail", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book ", parentvoucher + " Summary", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " Item Wise", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " Category Wise", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " Manufacturer Wise", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", "HSNCODE Wise TaxSplit", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", "HSNCODE Wise TaxSplit Without Unit", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " MOP Wise", 0, 1)
            ' The BillType node is added only when the tax mode value is exactly 2. The State node
            ' further down is added when the value is 1 or 2.
            If DCSApp.IntTaxmodeNONEVATGST = 2 Then trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " BillType Wise", 0, 1)
            If DCSApp.blnAgent Then trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " Agent Wise", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " SalesStaff Wise", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " User Wise", 0, 1)
            ' Optional nodes depend on flags read at the moment of the call. A flag changed later
            ' has no effect until AddReportNodes runs again.
            If DCSApp.BlnCostCentre Then trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " CostCentre Wise", 0, 1)
            If DCSApp.IntTaxmodeNONEVATGST = 2 Or DCSApp.IntTaxmodeNONEVATGST = 1 Then trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " State Wise", 0, 1)
            trvReports.Nodes.Add(parentvoucher + " Day Book", parentvoucher + " Customer Wise", 0, 1)
            ' The On Hold node has an empty key and is always added last, after every optional
            ' node.
            trvReports.Nodes.Add("", parentvoucher + " On Hold", 0, 1)
            ' Selects the Day Book node, which is always at index 0. Setting SelectedNode raises
            ' the tree's selection events, so any handler for those events runs here.
            trvReports.SelectedNode = trvReports.Nodes(0)
        Catch EX As Exception
            MessageBox.Show(EX.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' A FlowLayoutPanel lays out its children in the order of its Controls collection, so index 0
    ''' appears first. Each case assigns the indexes 0 to 21 in ascending order, which leaves those
    ''' 22 panels in exactly the listed sequence.
    ''' </summary>
    Private Sub SetFilterOrder(ReportType As String)
        Try
            Select Case ReportType
                ' For Stock, the product filters (category, manufacturer, product type, group and
                ' department) come straight after item, party and ledger.
                Case "Stock"
                    flpFilters.Controls.SetChildIndex(tlpItem, 0)
                    flpFilters.Controls.SetChildIndex(tlpParty, 1)
                    flpFilters.Controls.SetChildIndex(tlpLedger, 2)
                    flpFilters.Controls.SetChildIndex(tlpCategory, 3)
                    flpFilters.Controls.SetChildIndex(tlpManufacturer, 4)
                    flpFilters.Controls.SetChildIndex(tlpProductType, 5)
                    flpFilters.Controls.SetChildIndex(tlpProductGroup, 6)
                    flpFilters.Controls.SetChildIndex(tlpDepartment, 7)
                    flpFilters.Controls.SetChildIndex(tlpOrderStatus, 8)
                    flpFilters.Controls.SetChildIndex(tlpState, 9)
                    flpFilters.Controls.SetChildIndex(tlpComputer, 10)
                    flpFilters.Controls.SetChildIndex(tlpArea, 11)
                    flpFilters.Controls.SetChildIndex(tlpGstType, 12)
                    flpFilters.Controls.SetChildIndex(tlpTaxClass, 13)
                    flpFilters.Controls.SetChildIndex(tlpTaxMode, 14)
                    flpFilters.Controls.SetChildIndex(tlpUser, 15)
                    flpFilters.Controls.SetChildIndex(tlpBillType, 16)
                    flpFilters.Controls.SetChildIndex(tlpPriceList, 17)
                    flpFilters.Controls.SetChildIndex(tlpSalesStaff, 18)
                    flpFilters.Controls.SetChildIndex(tlpAgent, 19)
                    flpFilters.Controls.SetChildIndex(tlpMOP, 20)
                    flpFilters.Controls.SetChildIndex(tlpAccountGroup, 21)
                ' For voucher-based reports, payment and tax filters sit at indexes 3 to 7 (MOP,
                ' GST type, tax mode, sales staff and agent). The product filters move down to
                ' indexes 16 to 20.
                Case "Sales", "Purchase", "SalesReturn", "PurchaseReturn", "DeliveryNote", "PhysicalStock", "ReceiptNote", "SalesOrder", "PurchaseOrder", "Repacking", "StockTransferReports"
                    flpFilters.Controls.SetChildIndex(tlpItem, 0)
                    flpFilters.Controls.SetChildIndex(tlpParty, 1)
                    flpFilters.Controls.SetChildIndex(tlpLedger, 2)
                    flpFilters.Controls.SetChildIndex(tlpMOP, 3)
                    flpFilters.Controls.SetChildIndex(tlpGstType, 4)
                    flpFilters.Controls.SetChildIndex(tlpTaxMode, 5)
                    flpFilters.Controls.SetChildIndex(tlpSalesStaff, 6)
                    flpFilters.Controls.SetChildIndex(tlpAgent, 7)
                    flpFilters.Controls.SetChildIndex(tlpOrderStatus, 8)
                    flpFilters.Controls.SetChildIndex(tlpState, 9)
                    flpFilters.Controls.SetChildIndex(tlpTaxClass, 10)
                    flpFilters.Controls.SetChildIndex(tlpComputer, 11)
                    flpFilters.Controls.SetChildIndex(tlpArea, 12)
                    flpFilters.Controls.SetChildIndex(tlpUser, 13)
                    flpFilters.Controls.SetChildIndex(tlpBillType, 14)
                    flpFilters.Controls.SetChildIndex(tlpPriceList, 15)
                    flpFilters.Controls.SetChildIndex(tlpCategory, 16)
                    flpFilters.Controls.SetChildIndex(tlpManufacturer, 17)
                    flpFilters.Controls.SetChildIndex(tlpProductType, 18)
                    flpFilters.Controls.SetChildIndex(tlpProductGroup, 19)
                    flpFilters.Controls.SetChildIndex(tlpDepartment, 20)
                    flpFilters.Controls.SetChildIndex(tlpAccountGroup, 21)
                ' AccountsReports, AnalysisReports and any unlisted type leave the current panel
                ' order as it is.
                Case "AccountsReports"

                Case "AnalysisReports"

            End Select
        Catch ex As Exception

        End Try
    End Sub

End Class
