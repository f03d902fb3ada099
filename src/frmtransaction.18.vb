' Fills a bill-search grid with vouchers read from the database and lets the user open one from it
' or tick it for processing. LOADCONVERTVOUCHERS rebuilds the grid columns, picks a source table
' and row filter from whichever view toggle is checked, and copies each result row into the grid;
' pressing Enter in the voucher-number box runs it with the typed text. The cell-click handler
' then reads the hidden InvID of the clicked row and either loads that voucher through LoadForm or
' points the user to the Convert button. The click handler looks up columns by the names the
' loader gives them, so the two must change together.
Imports InventoryBiz.mdlVouchertype
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form


#Region "BILLSEARCH"


    ''' <summary>
    ''' Rebuilds DGVBillSearch from scratch on every call. When Vchids holds a comma-separated list
    ''' of InvIds, the query is limited to those ids and drops the not-yet-converted condition, so
    ''' listed vouchers appear even if already converted.
    ''' </summary>
    Private Sub LOADCONVERTVOUCHERS(searchfield As String, Optional Vchids As String = "")
        Dim myquery As String = ""
        Dim filterMOP As String = ""

        Dim mysql As New sqlControl
        Dim strfilter As String


        If searchfield <> "" Then
            ' Concatenates invoice number, date, MOP, party and amount into one string and matches
            ' the search text anywhere inside it. Apostrophes are doubled so the text stays inside
            ' the SQL literal; for example O'Neil becomes O''Neil.
            strfilter = " and (InvNo + CAST(InvDate AS varchar(50)) + MOP + Party + CAST(BillAmt AS varchar(50)))  like '%" & Trim(searchfield).Replace("'", "''") & "%'"
        End If


        ' The query needs the selected voucher type's ItemData, so nothing can be loaded without a
        ' selection.
        If cmbVchtype.SelectedIndex < 0 Then
            Exit Sub
        End If
        ' When selected voucher ids are already shown in the label, only a call that passes its
        ' own id list may reload the grid. A plain text search, such as the one run from the Enter
        ' key, exits here.
        If lblSelectedVChIDS.Text <> "" And Vchids = "" Then
            Exit Sub
        End If

        ' The hold and cancelled views read from this table name, so the whole load is refused
        ' while it is empty, even for the other views.
        If StrMastertableName = "" Then
            Exit Sub
        End If

        Try

            ' Columns are removed and added again on each load, which also clears all existing
            ' rows.
            DGVBillSearch.Columns.Clear()

            ' Column 0 holds the voucher id. It stays hidden, but the click handler reads it by
            ' position to know which voucher to open.
            Dim dgInvIDCol As New DataGridViewTextBoxColumn
            dgInvIDCol.HeaderText = "InvID"
            dgInvIDCol.Width = CSrate2
            dgInvIDCol.Name = "InvID"
            dgInvIDCol.Visible = False
            DGVBillSearch.Columns.Add(dgInvIDCol)

            'Code For adding 1st column
            Dim dgRowNo As New DataGridViewTextBoxColumn
            ' The hold query returns the user name aliased as InvNo, so this column shows a user
            ' in that view while keeping the name InvNo that the fill loop writes to.
            If btnholdshow.Checked Then
                dgRowNo.HeaderText = "User"
            Else
                dgRowNo.HeaderText = "InvNo"
            End If

            dgRowNo.Width = CSrate2
            dgRowNo.Name = "InvNo"
            DGVBillSearch.Columns.Add(dgRowNo)

            Dim dgInvDateCol As New DataGridViewTextBoxColumn
            dgInvDateCol.HeaderText = "InvDate"
            dgInvDateCol.Width = CSrate2
            dgInvDateCol.Name = "InvDate"
            DGVBillSearch.Columns.Add(dgInvDateCol)


            Dim dgPartyCol As New DataGridViewTextBoxColumn
            dgPartyCol.HeaderText = "Party"
            dgPartyCol.Width = CSrate2
            dgPartyCol.Name = "Party"
            DGVBillSearch.Columns.Add(dgPartyCol)


            Dim dgBillAmountCol As New DataGridViewTextBoxColumn
            dgBillAmountCol.HeaderText = "BillAmount"
            dgBillAmountCol.Width = CSrate2
            dgBillAmountCol.Name = "BillAmount"
            DGVBillSearch.Columns.Add(dgBillAmountCol)


            'Code For adding cancelled column

            Dim dgcancelledCol As New DataGridViewTextBoxColumn
            dgcancelledCol.HeaderText = "Cancelled"
            dgcancelledCol.Width = CSrate2
            dgcancelledCol.Name = "cancelled"

            DGVBillSearch.Columns.Add(dgcancelledCol)


            Dim dgHoldCol As New DataGridViewTextBoxColumn
            dgHoldCol.HeaderText = "HOLD"
            dgHoldCol.Width = CSrate2
            dgHoldCol.Name = "Hold"

            DGVBillSearch.Columns.Add(dgHoldCol)


            ' The only editable column, shown as a checkbox filled from blnconverted. It is hidden
            ' in the hold view, where rows are only opened.
            Dim DGProcColumn As New DataGridViewCheckBoxColumn

            DGProcColumn.HeaderText = "Process"
            DGProcColumn.Width = CSrate2
            DGProcColumn.Name = "Processed"
            DGProcColumn.ReadOnly = False
            If btnholdshow.Checked = True Then
                DGProcColumn.Visible = False
            End If
            DGVBillSearch.Columns.Add(DGProcColumn)

            ''Add a button column
            Dim Newbutton As New DataGridViewButtonColumn
            ' Clicking a cell in this button column makes the click handler load the voucher.
            Newbutton.HeaderText = "Show"
            Newbutton.Width = CSrate2
            Newbutton.Name = "Show"
            DGVBillSearch.Columns.Add(Newbutton)

            Dim ledgerfilterqry As String = ""
            ' The party filter is applied only when the party box has text and its Tag holds an id
            ' above 101. Otherwise every ledger is included.
            If txtpartySearch.Text.Trim <> "" Then
                If Val(txtpartySearch.Tag) > 101 Then
                    ledgerfilterqry = " and ledgerID=" & Val(txtpartySearch.Tag)
                End If
            End If

            ' Only the first checked toggle, in the order NotesProcessing, Order, Quotation,
            ' transform, hold, cancelled, decides the table and filters. If none is checked, no
            ' query is built.
            If btnNotesProcessing.Checked Then
                If Vchids = "" Then
                    ' Notes processing reads tblStockJournal, aliased as tblSales. It left-joins
                    ' tblVchType so that rows without a converted voucher type are still returned.
                    myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, Party, BillAmt, Cancelled, blnHold,blnconverted,tblVchType.VchType, ConvertedParentVchTypeID, ConvertedVchTypeID, ConvertedVchNo, ConvertedVchID " & " " & _
            "FROM     " & "tblStockJournal" & " AS        tblSales LEFT OUTER JOIN dbo.tblVchType ON tblSales.ConvertedVchTypeID = dbo.tblVchType.VchTypeID  " & _
            " where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and  invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & filterMOP & " tblsales.VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & ledgerfilterqry & strfilter & " and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                Else
                    myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, Party, BillAmt, Cancelled, blnHold,blnconverted,tblVchType.VchType, ConvertedParentVchTypeID, ConvertedVchTypeID, ConvertedVchNo, ConvertedVchID " & " " & _
            "FROM     " & "tblStockJournal" & " AS        tblSales LEFT OUTER JOIN dbo.tblVchType ON tblSales.ConvertedVchTypeID = dbo.tblVchType.VchTypeID  " & _
            " where   Cancelled=0 and blnHold =0 and  invid in(" & Vchids & ") and " & filterMOP & " tblsales.VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & ledgerfilterqry & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "'  Order by Sortnumber Desc "
                End If

                ''REMOVE CANCELLED AND HOLD COLUMN
                dgcancelledCol.Visible = False
                ' The loader's queries only return uncancelled, unheld rows here, so these two
                ' flag columns would carry no information.
                dgHoldCol.Visible = False

                ' The delivery-note and order detail boxes are shown for the notes-processing,
                ' order and transform-to-invoice style views. The transform, hold and cancelled
                ' views hide them.
                txtDeliveryNoteDetails.Visible = True
                txtOrderDetails.Visible = True

            ElseIf btnOrder.Checked Then
                If Vchids = "" Then
                    myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
              "FROM     " & "tblOrder" & " AS        tblorder  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & ledgerfilterqry & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                Else
                    myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
    "FROM     " & "tblOrder" & " AS        tblorder  where  Cancelled=0 and blnHold =0  and invid in(" & Vchids & ") and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & ledgerfilterqry & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                End If

                'remove cancelledand Hold columns
                dgcancelledCol.Visible = False
                dgHoldCol.Visible = False

                txtDeliveryNoteDetails.Visible = True
                txtOrderDetails.Visible = True

            ElseIf btnQuotation.Checked Then

                ' For quotations, a parent voucher type of 15 reads from tblOrder. Every other
                ' parent type reads from tblsales.
                If mytrans.MParentVchTypeID = 15 Then

                    If Vchids = "" Then
                        myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
                  "FROM     " & "tblOrder" & " AS        tblorder  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & ledgerfilterqry & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                    Else
                        myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
       "FROM     " & "tblOrder" & " AS        tblorder  where  Cancelled=0 and blnHold =0  and invid in(" & Vchids & ") and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & ledgerfilterqry & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                    End If


                Else

                    If Vchids = "" Then
                        myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
                    "FROM     " & "tblsales" & " AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & ledgerfilterqry & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "

                    Else
                        myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
    "FROM     " & "tblsales" & " AS        tblSales  where  Cancelled=0 and blnHold =0 and invid in(" & Vchids & ") and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & ledgerfilterqry & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                    End If
                End If
                ''REMOVE CANCELLED AND HOLD COLUMNS
                dgcancelledCol.Visible = False
                dgHoldCol.Visible = False


            ElseIf btntransform.Checked Then

                ' The transform view picks its table from the numeric value of the selected item's
                ' ItemDataString: 0, 1, 3 and 18 read tblsales, 2 and 4 read tblPurchase, and 5,
                ' 6, 16 and 90 read tblStockJournal. Any other value leaves no query. This branch
                ' does not apply the party filter.
                Select Case Val(cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex))
                    Case 1, 3, 0, 18
                        myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
                    "FROM     " & "tblsales" & " AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                    Case 2, 4
                        myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
                  "FROM     " & "tblPurchase" & " AS        tblPurchase  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                    Case 5, 6, 16, 90
                        myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & " " & _
                  "FROM     " & "tblStockJournal" & " AS        tblStockJournal  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & filterMOP & "  VchtypeID=" & cmbVchtype.ItemData(cmbVchtype.SelectedIndex) & strfilter & "  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                End Select


                ''REMOVE CANCELLED AND HOLD COLUMNS
                dgcancelledCol.Visible = False
                dgHoldCol.Visible = False

                txtDeliveryNoteDetails.Visible = False
                txtOrderDetails.Visible = False

            ElseIf btnholdshow.Checked Then
                ' In the hold view, any non-empty search text is replaced by a CounterID filter
                ' taken from the item selected in the search box, instead of the text match built
                ' above.
                If searchfield <> "" Then
                    strfilter = " and CounterID=" & Val(txtSearchVchNo.ItemData(txtSearchVchNo.SelectedIndex)) & " "
                Else
                    strfilter = " "
                End If


                ' Held bills are joined to tblUserMaster to show who holds them. The voucher type
                ' comes from mytrans.MVchTypeID rather than from the combo box.
                myquery = "  SELECT  InvId, UserName as InvNo, InvDate, BillAmt, Party,Cancelled, blnHold,blnconverted" & " " & _
           "FROM     " & StrMastertableName & " AS        tblSales , tblUserMaster  where tblSales.UserID=tblUserMaster.UserID and isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =1 and invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and  " & filterMOP & "  VchtypeID=" & mytrans.MVchTypeID & strfilter & " and BlnHold=1  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "


                dgcancelledCol.Visible = False
                dgHoldCol.Visible = True


                txtDeliveryNoteDetails.Visible = False
                txtOrderDetails.Visible = False

            ElseIf btnCancelledShow.Checked Then

                ' The cancelled view lists only cancelled, unheld, unconverted bills of the
                ' current transaction's voucher type, with the Cancelled column shown.
                myquery = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, BillAmt, Party,Cancelled, blnHold,blnconverted" & " " & _
              "FROM    " & StrMastertableName & " AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=1 and blnHold =0 and invdate between " & "'" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtptodate.Value, "dd/MMM/yyyy") & "' and " & filterMOP & "  VchtypeID=" & mytrans.MVchTypeID & strfilter & " and cancelled=1  and InvDate Between '" & Format(dtpFromDate.Value, "dd-MMM-yyyy") & "' and '" & Format(dtptodate.Value, "dd-MMM-yyyy") & "' Order by Sortnumber Desc "
                dgcancelledCol.Visible = True
                dgHoldCol.Visible = False



                txtDeliveryNoteDetails.Visible = False
                txtOrderDetails.Visible = False


            End If

            mysql.Open(myquery)
            Dim Rowcount As Boolean = False

            ' One blank row is added before reading, and another after each record, so records
            ' always fill the last row. With 2 records, for example, the grid ends with 3 rows,
            ' the last one blank.
            AddRow(DGVBillSearch)
            Do While Not mysql.eof
                ' Column names are looked up case-insensitively by the DataGridView, so "Invdate"
                ' and "Cancelled" still find the InvDate and cancelled columns.
                DGVBillSearch.Item(DGVBillSearch.Columns("InvID").Index, DGVBillSearch.Rows.Count - 1).Value = CStr(mysql.data("INvID").ToString)
                DGVBillSearch.Item(DGVBillSearch.Columns("InvNo").Index, DGVBillSearch.Rows.Count - 1).Value = CStr(mysql.data("InvNo").ToString)
                DGVBillSearch.Item(DGVBillSearch.Columns("Invdate").Index, DGVBillSearch.Rows.Count - 1).Value = mysql.data("INvDate")
                DGVBillSearch.Item(DGVBillSearch.Columns("Party").Index, DGVBillSearch.Rows.Count - 1).Value = CStr(mysql.data("Party").ToString)
                DGVBillSearch.Item(DGVBillSearch.Columns("BillAmount").Index, DGVBillSearch.Rows.Count - 1).Value = CStr(mysql.data("BillAmt").ToString)

                DGVBillSearch.Item(DGVBillSearch.Columns("Cancelled").Index, DGVBillSearch.Rows.Count - 1).Value = CStr(mysql.data("Cancelled").ToString)
                DGVBillSearch.Item(DGVBillSearch.Columns("Hold").Index, DGVBillSearch.Rows.Count - 1).Value = CStr(mysql.data("BlnHold").ToString)
                ' Val turns the blnconverted text into a number, so a converted row shows as
                ' ticked and an unconverted or null one as unticked.
                DGVBillSearch.Item(DGVBillSearch.Columns("Processed").Index, DGVBillSearch.Rows.Count - 1).Value = Val(mysql.data("blnconverted").ToString)
                DGVBillSearch.Item(DGVBillSearch.Columns("Show").Index, DGVBillSearch.Rows.Count - 1).Value = "Show"

                AddRow(DGVBillSearch)

                mysql.MoveNext()
                ' Set after the first record is read, so it is True only when the query returned
                ' at least one row.
                Rowcount = True
            Loop
            If Rowcount = False Then

            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub txtSearchVchNo_TextChanged(sender As Object, e As EventArgs) Handles txtSearchVchNo.TextChanged

        Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Enter runs the search with the typed text and no id list, so the current view's filters
    ''' apply to the new text.
    ''' </summary>
    Private Sub txtSearchVchNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchVchNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            LOADCONVERTVOUCHERS(txtSearchVchNo.Text, "")

        End If
    End Sub
#End Region

#Region "Page Changes"
    ''' <summary>
    ''' Hides all seven side panels at once, so a caller can show just one afterwards. Any error is
    ''' reported in a message box rather than thrown.
    ''' </summary>
    Private Sub hideallpanels()
        Try
            PanelSettings.Visible = False
            panelsearch.Visible = False

            panelProfit.Visible = False
            panelHold.Visible = False

            panelPrintSettings.Visible = False
            PanelExtraDetails.Visible = False
            panelExtraCharges.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Refused while the transaction is in edit mode, because opening or converting a voucher on
    ''' top of an edited bill would replace its details.
    ''' </summary>
    Private Sub DGVBillSearch_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBillSearch.CellClick

        If mytrans.BlnEditMode Then
            MsgBox("Please open a new bill and try to convert or processs. Converting on a edited bill will result in loss of details in the bill.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Try

            Dim Mainrowindex As Integer

            Dim Vid As Integer

            Try


                ' In the hold, quotation, order and cancelled views, every Processed tick is
                ' cleared on each click, so no row stays marked for processing in those views.
                If btnholdshow.Checked Or btnQuotation.Checked Or btnOrder.Checked Or btnCancelledShow.Checked Then
                    For Each Row In DGVBillSearch.Rows
                        If Row.Cells(DGVBillSearch.Columns("Processed").Index).Value = True Then
                            Row.Cells(DGVBillSearch.Columns("Processed").Index).Value = False
                        End If
                    Next
                End If


                Mainrowindex = Convert.ToInt64(DGVBillSearch.CurrentCell.RowIndex)


                ' Cell 3 is Party. The trailing blank row added by the loader has no value there,
                ' so clicking it does nothing.
                If IsNothing(DGVBillSearch.Rows(Mainrowindex).Cells(3).Value) Then
                    Exit Sub
                End If
                ' Reads the hidden InvID from column 0 of the clicked row.
                Vid = Convert.ToInt64(DGVBillSearch.Rows(Mainrowindex).Cells(0).Value)

                If DGVBillSearch.CurrentCell.ColumnIndex = DGVBillSearch.Columns("Show").Index Then


                    ' Opens the voucher in the form, passing the selected voucher type's text, its
                    ' ItemData id and the numeric value of its ItemDataString along with the
                    ' voucher id. The hold panel is then hidden so the loaded bill is visible.
                    LoadForm(cmbVchtype.Text, True, Vid, False, Val(cmbVchtype.ItemData(cmbVchtype.SelectedIndex)), Val(cmbVchtype.ItemDataString(cmbVchtype.SelectedIndex)), False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")

                    panelHold.Visible = False
                End If
                ' A click in the Processed column does not convert anything itself. It only shows
                ' a balloon telling the user to press the Convert button.
                If DGVBillSearch.CurrentCell.ColumnIndex = DGVBillSearch.Columns("Processed").Index Then
                    Dim mProcessedvalue As Long = IIf(IsDBNull(DGVBillSearch.Rows(Mainrowindex).Cells(DGVBillSearch.Columns("Processed").Index).Value), 0, DGVBillSearch.Rows(Mainrowindex).Cells(DGVBillSearch.Columns("Processed").Index).Value)

                    NotifyasBaloon("Convert Assitant", "Click Convert Button to convert these vouchers processed. ")

                End If


                Exit Sub

            Catch ex As Exception
                ' Errors from the inner block are shown as a warning titled with the product name
                ' from settings. The outer catch only reports what escapes that block.
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Sub


End Class
