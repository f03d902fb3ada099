' Lets the user choose items for an offer by looking up active stock rows in vwstockQty and
' writing the match into form controls. SetWindow loads voucher-type settings into the shared
' mytrans object, and the txtSellingitem key and text handlers branch on its
' IntSmartSearchBehavourMode. Enter resolves the typed text or the selected grid row through
' FillItem. The arrow keys open panelsearch, whose grid dgvSubMenu is bound by BindSubwindow, and
' move its selection. The Fill functions share the form-level recordset rs, so each lookup
' replaces the previous result. A match stores the item code in the text box's Text, the ItemID in
' its Tag, and the itemstockID in the Tag of a label.
Partial Public Class frmOffers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form stays hidden while settings load and is shown at the end. With On Error GoTo L0 and
    ''' Resume Next, a failing step is skipped and execution continues with the next statement, so
    ''' Me.Visible = True still runs after a failed query.
    ''' </summary>
    Public Sub SetWindow(MVchTypeID)
        On Error GoTo L0
        Me.Visible = False

        ' The untyped parameter is stored before FillVchTypeClass runs, because that call receives
        ' both the id and mytrans.
        mytrans.MVchTypeID = MVchTypeID
        FillVchTypeClass(mytrans.MVchTypeID, mytrans)
        Dim MyInteger As Integer = mytrans.StrgridColor
        Me.Text = mytrans.mvchtype

        ' Mode 0 switches off the taxable and non-taxable amount calculation flags on mytrans.
        If DCSApp.IntTaxmodeNONEVATGST = 0 Then
            mytrans.blnCalcTaxableAmount = False
            mytrans.blnCalcNonTaxableAmount = False
            mytrans.blnCalcTaxableAmount = False

        End If

        Dim BlnNoTaxVchType As Boolean = False

        ' Only mode 2 sets BlnNoTaxVchType to True; modes 0 and 1, and any other value, leave it
        ' False.
        If DCSApp.IntTaxmodeNONEVATGST = 1 Or DCSApp.IntTaxmodeNONEVATGST = 0 Then
            BlnNoTaxVchType = False
        ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
            BlnNoTaxVchType = True
        End If

        rs.Open("Select * from vwstockQty where iTEMid= 1 ")

        dgvSubMenu.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        dvgData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        mytrans.BlnEditMode = False
        Me.Visible = True
        Dim BlnShowAlphaInDropDown As Boolean = True
        ' The alias names come from the spq_readledger result, one entry per row, via the
        ' LaliasName column.
        Dim dt As DataTable = rs.readbind("spq_readledger")
        Dim ledgerdetails = New AutoCompleteStringCollection
        For i = 0 To dt.Rows.Count - 1
            ledgerdetails.Add(dt.Rows(i)("LaliasName").ToString())
        Next
        ' Both item boxes start white; the GotFocus and LostFocus handlers switch txtSellingitem
        ' between light green and white.
        txtSellingitem.BackColor = Color.White
        txtofferitem.BackColor = Color.White
        Exit Sub
L0:
        Resume Next
    End Sub
    Private Sub txtSellingitem_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSellingitem.GotFocus
        txtSellingitem.BackColor = Color.LightGreen
        ' Stores 1 in the form-level IntSerach whenever the selling-item box gains focus.
        IntSerach = 1
    End Sub
    ''' <summary>
    ''' Handles KeyDown for txtSellingitem. Two Try blocks run in sequence: the first resolves Enter
    ''' and opens the search panel on the arrow keys, and the second moves the grid selection and
    ''' cycles the search column while the panel is visible.
    ''' </summary>
    Private Sub txtoffereditem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSellingitem.KeyDown

        Try
            If e.KeyCode = Keys.F3 Then
            Else
                If e.KeyCode = Keys.Enter Then

                    ' An empty box with no panel open shows a notification and leaves the handler,
                    ' so the second block does not run either.
                    If txtSellingitem.Text.Trim = "" And Not panelsearch.Visible Then
                        Dim itemNotifier As New Notifier
                        itemNotifier.shownotification("Searching items", "Could not find any item")
                        Exit Sub
                    End If
                    ' Mode 0 ignores the typed text and always resolves the selected grid row,
                    ' falling back to the first row when nothing is selected.
                    If mytrans.IntSmartSearchBehavourMode = 0 Then
                        'search operation on entering the data
                        panelsearch.Visible = False
                        If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                        If dgvSubMenu.SelectedRows.Count = 0 Then
                            dgvSubMenu.Rows(0).Selected = True
                        End If
                        ' Cells(0) is the ID column that BindSubwindow aliases from ItemStockID,
                        ' so the value passed to FillItem is a stock id. On success FillItem
                        ' replaces this Tag with the ItemID.
                        txtSellingitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                        If FillItem("", 0, Val(txtSellingitem.Tag), "", "") Then
                            panelsearch.Visible = False
                            cboTypeofoffer.Focus()
                        End If
                        panelsearch.Visible = False
                    ElseIf mytrans.IntSmartSearchBehavourMode = 1 Then
                        ' pressing enter will search stock 
                        ' if stock is not found it will show search bar
                        If panelsearch.Visible Then
                            ' Mode 1 takes the grid row only while the panel is open; otherwise
                            ' the current Tag is reused. Because FillItem gives Itemstockid
                            ' precedence, a Tag of 57 looks up ItemstockID 57 regardless of the
                            ' typed code.
                            txtSellingitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                        End If
                        ' If the item code matches none or several rows, the smart search window
                        ' opens with the whole typed text.
                        If FillItem(txtSellingitem.Text, 0, Val(txtSellingitem.Tag), "", "") = True Then
                            panelsearch.Visible = False
                            cboTypeofoffer.Focus()
                        Else
                            ' field code is not giving stock search entire token
                            ShowSubWindowSmar(txtSellingitem.Text)
                        End If

                    ElseIf mytrans.IntSmartSearchBehavourMode = 2 Then
                        ' Mode 2 passes the typed text as BatchCode, so with a zero Tag the lookup
                        ' is by batch code rather than item code.
                        If panelsearch.Visible Then
                            txtSellingitem.Tag = Val(dgvSubMenu.SelectedRows(0).Cells(0).Value.ToString)
                        End If
                        If mytrans.BCString = "" Then

                        End If
                        If FillItem("", 0, Val(txtSellingitem.Tag), txtSellingitem.Text, "") = True Then
                            panelsearch.Visible = False
                            cboTypeofoffer.Focus()
                        Else
                            ShowSubWindowSmar(txtSellingitem.Text)

                        End If
                    End If
                End If

                ' Key values 40 and 38 are Down and Up. They open the panel under the text box and
                ' fill it with ShowSubWindow for the current text.
                If e.KeyValue = 40 Or e.KeyValue = 38 Then
                    panelsearch.Visible = True
                    panelsearch.BringToFront()
                    ShowSubWindow(txtSellingitem.Text)
                    panelsearch.Left = txtSellingitem.Left + 10
                    ' The panel's top is taken from TabOffer plus the box height and a fixed
                    ' 60-pixel offset.
                    panelsearch.Top = TabOffer.Top + txtSellingitem.Height + 60
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Try
            Dim sen As TextBox = sender

            If panelsearch.Visible = True Then
                If dgvSubMenu.Rows.Count = 0 Then Exit Sub
                If dgvSubMenu.SelectedRows.Count = 0 Then
                    dgvSubMenu.Rows(0).Selected = True
                End If
                ' sel starts at 0, so any case below that leaves it unassigned selects the first
                ' row.
                Dim sel As Integer

                If e.KeyValue = 40 Then
                    ' At the last row sel keeps its 0, so Down wraps to the top. For example, with
                    ' 5 rows and index 4, the test 4 < 4 fails and row 0 is selected.
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount - 1 Then
                        sel = dgvSubMenu.SelectedRows(0).Index + 1
                    End If

                    dgvSubMenu.ClearSelection()
                    If sel > -1 Then
                        dgvSubMenu.Rows(sel).Selected = True
                    End If
                    ' Marking the key handled stops the text box from also acting on the arrow
                    ' key.
                    e.Handled = True
                ElseIf e.KeyValue = 38 Then
                    ' The selected index is always below RowCount, so Up always yields index - 1.
                    ' At row 0 that gives -1, which is clamped to 0, so Up stops at the first row.
                    If dgvSubMenu.SelectedRows(0).Index < dgvSubMenu.RowCount Then
                        sel = dgvSubMenu.SelectedRows(0).Index - 1
                    End If
                    If sel < 0 Then sel = 0
                    dgvSubMenu.ClearSelection()
                    If sel > -1 Then
                        dgvSubMenu.Rows(sel).Selected = True
                    End If
                    e.Handled = True
                End If
                ' Column 1 is ItemCode, the column that follows the ID alias in the smart-search
                ' query.
                lblSelected.Text = dgvSubMenu.SelectedRows(0).Cells(1).Value
                ' The grid scrolls when the row below the selection is off screen. On the last
                ' row, Index + 1 is out of range, and the catch below ignores the resulting
                ' exception.
                If dgvSubMenu.Rows(dgvSubMenu.SelectedRows(0).Index + 1).Displayed = False Then
                    dgvSubMenu.FirstDisplayedScrollingRowIndex = dgvSubMenu.SelectedRows(0).Index
                End If
                ' Keys.Next is Page Down and Keys.Prior is Page Up. Page Down wraps from the last
                ' criterion to index 0, while Page Up at index 0 jumps to index 1. For example,
                ' with 4 items, Page Up from 0 gives 1.
                If e.KeyCode = Keys.Next Then
                    If cboSearchType.SelectedIndex < cboSearchType.Items.Count - 1 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex + 1
                    Else
                        cboSearchType.SelectedIndex = 0
                    End If
                ElseIf e.KeyCode = Keys.Prior Then
                    If cboSearchType.SelectedIndex > 0 Then
                        cboSearchType.SelectedIndex = cboSearchType.SelectedIndex - 1
                    Else
                        cboSearchType.SelectedIndex = 1
                    End If
                End If

            End If
        Catch ex As Exception
            ' Exceptions whose message contains "Index", such as out-of-range row lookups, are
            ' silently ignored. All other exceptions are shown with the product name as the
            ' caption.
            If InStr(ex.Message, "Index") > 0 Then
            Else
                MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Uses its own sqlControl, so the shared rs is left untouched. An empty code returns False
    ''' without a query. Single quotes are doubled before the value goes into the SQL literal.
    ''' </summary>
    Private Function FillItemPO(SearchString As String) As Boolean
        Try
            Dim lrs As New sqlControl
            If SearchString <> "" Then
                lrs.Open("Select * from vwstockQty where ItemCode='" & SearchString.Replace("'", "''") & "'")
                If Not lrs.eof Then
                    txtItem.Tag = lrs("ItemID")
                    Return True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Looks up an active stock row with this precedence: Itemstockid above 0, then ItemID above 0,
    ''' then item code, then batch code. An offertype of exactly "billwiseoffer" fills the bill-wise
    ''' controls; any other value fills the selling-item controls. Returns True only when a row was
    ''' written to the form.
    ''' </summary>
    Private Function FillItem(SearchStringItemCode As String, ItemID As Integer, Itemstockid As Integer, BatchCode As String, offertype As String) As Boolean
        Try
            Dim SearchCode As String = BatchCode

            Dim Amount As Double = 0
            Dim Qty As Double = 0
            Dim BarcodeWeight As Long = 1000
            Dim IsWeighingmachineCode As Boolean = False

            ' With weighing-machine barcodes disabled, the stored weighing value on mytrans is
            ' cleared.
            If mytrans.BLNEnableBarCodeWeighingMachine = False Then
                mytrans.StrBarCodeWeighingMachineValue = ""
            ElseIf myleft(Trim(BatchCode), 2) = myleft("", 2) Then

            Else
                ' Amount is still 0 at this point, so this branch leaves IsWeighingmachineCode
                ' False.
                If Amount > 0 Then
                    IsWeighingmachineCode = True
                End If
            End If

            ' Integer ToString always yields digits, so this concatenation is never empty and the
            ' test always passes. For example, "" & "0" & "0" & "" gives "00".
            If SearchStringItemCode & Itemstockid.ToString & ItemID.ToString & BatchCode.ToString <> "" Then
                If Itemstockid > 0 Then
                    ' Every query also requires activestatus = 1 and StockActiveStatus = 1. When
                    ' no branch opens a query, because both ids are 0 and both strings are blank,
                    ' rs still holds the previous result.
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemstockID=" & Itemstockid & "")
                Else
                    If ItemID > 0 Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemID=" & ItemID & "")
                    ElseIf SearchStringItemCode.Trim <> "" Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemCode='" & SearchStringItemCode.ToString.Replace("'", "''") & "'")
                        ' More than one row for an item code counts as ambiguous. Returning False
                        ' lets the Enter handler open the search window instead of picking a row.
                        If rs.RecordCount > 1 And Not IsWeighingmachineCode Then
                            Return False
                        End If
                    ElseIf SearchCode.Trim <> "" Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and BatchCode='" & SearchCode.ToString.Replace("'", "''") & "'")
                        If rs.RecordCount > 1 And Not IsWeighingmachineCode Then
                            Return False
                        End If
                    End If
                End If

                Dim brs As New sqlControl
                If Not rs.eof Then
                    If offertype = "billwiseoffer" Then
                        ' Only the first row of rs is read.
                        Me.txtbillwiseitem.Text = rs("Itemcode")
                        Me.lblDcsitemOffered.Tag = rs("itemstockID")
                        txtbillwiseitem.Tag = rs("ItemID")
                        ' The caption joins name, batch, unit and rates. For example: "Soap B1
                        ' [PCS] Prate : [10 ] Srate : [ 12] MRP : [ 15]".
                        Me.lblDcsitemOffered.Text = rs("itemname") & " " & rs("batchUnique") & " [" & rs("Unit1") & "] Prate : [" & rs("Prate") & " ] Srate : [ " & rs("Srate1") & "] MRP : [ " & rs("MRP") & "]"

                        Return True

                    Else
                        ' Replacing the text raises txtSellingitem.TextChanged whenever the code
                        ' differs from what was typed.
                        Me.txtSellingitem.Text = rs("Itemcode")
                        Me.lblDcsitemOffered.Tag = rs("itemstockID")
                        ' After this the box's Tag holds the ItemID, while lblDcsitemOffered.Tag
                        ' keeps the itemstockID.
                        txtSellingitem.Tag = rs("ItemID")
                        Me.lblDcsitemOffered.Text = rs("itemname") & " " & rs("batchUnique") & " [" & rs("Unit1") & "] Prate : [" & rs("Prate") & " ] Srate : [ " & rs("Srate1") & "] MRP : [ " & rs("MRP") & "]"

                        Return True
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        ' Reached when nothing matched, a code was ambiguous, or an error was shown.
        Return False

    End Function
    ''' <summary>
    ''' Uses the same lookup precedence and active-status filters as FillItem. On a match it fills
    ''' txtItem with the code and ItemID and copies the purchase rate and MRP into their boxes.
    ''' </summary>
    Private Function FillItemWise(SearchStringItemCode As String, ItemID As Integer, Itemstockid As Integer, BatchCode As String) As Boolean
        Try
            Dim SearchCode As String = BatchCode

            Dim Amount As Double = 0
            Dim Qty As Double = 0
            Dim BarcodeWeight As Long = 1000
            Dim IsWeighingmachineCode As Boolean = False

            If mytrans.BLNEnableBarCodeWeighingMachine = False Then
                mytrans.StrBarCodeWeighingMachineValue = ""
            ElseIf myleft(Trim(BatchCode), 2) = myleft("", 2) Then

            Else
                If Amount > 0 Then
                    IsWeighingmachineCode = True
                End If
            End If

            If SearchStringItemCode & Itemstockid.ToString & ItemID.ToString & BatchCode.ToString <> "" Then
                If Itemstockid > 0 Then
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemstockID=" & Itemstockid & "")
                Else
                    If ItemID > 0 Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemID=" & ItemID & "")
                    ElseIf SearchStringItemCode.Trim <> "" Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemCode='" & SearchStringItemCode.ToString.Replace("'", "''") & "'")
                        If rs.RecordCount > 1 And Not IsWeighingmachineCode Then
                            Return False
                        End If
                    ElseIf SearchCode.Trim <> "" Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and BatchCode='" & SearchCode.ToString.Replace("'", "''") & "'")
                        If rs.RecordCount > 1 And Not IsWeighingmachineCode Then
                            Return False
                        End If
                    End If
                End If

                Dim brs As New sqlControl
                If Not rs.eof Then
                    txtItem.Text = rs("Itemcode")
                    txtItem.Tag = rs("ItemID")
                    ' Prate and MRP come from the first row of rs.
                    txtPrate.Text = rs("Prate")
                    TxtMrp.Text = rs("MRP")

                    Return True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Return False

    End Function
    ''' <summary>
    ''' Uses the same lookup as FillItem but writes to the offered-item controls. The caption holds
    ''' only name, batch and unit, with no rates.
    ''' </summary>
    Private Function FillItemOffer(SearchStringItemCode As String, ItemID As Integer, Itemstockid As Integer, BatchCode As String) As Boolean
        Try
            Dim SearchCode As String = BatchCode

            Dim Amount As Double = 0
            Dim Qty As Double = 0
            Dim BarcodeWeight As Long = 1000
            Dim IsWeighingmachineCode As Boolean = False

            If mytrans.BLNEnableBarCodeWeighingMachine = False Then
                mytrans.StrBarCodeWeighingMachineValue = ""
            ElseIf myleft(Trim(BatchCode), 2) = myleft("", 2) Then

            Else
                If Amount > 0 Then
                    IsWeighingmachineCode = True
                End If
            End If

            If SearchStringItemCode & Itemstockid.ToString & ItemID.ToString & BatchCode.ToString <> "" Then
                If Itemstockid > 0 Then
                    rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemstockID=" & Itemstockid & "")
                Else
                    If ItemID > 0 Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemID=" & ItemID & "")
                    ElseIf SearchStringItemCode.Trim <> "" Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and ItemCode='" & SearchStringItemCode.ToString.Replace("'", "''") & "'")
                        If rs.RecordCount > 1 And Not IsWeighingmachineCode Then
                            Return False
                        End If
                    ElseIf SearchCode.Trim <> "" Then
                        rs.Open("Select * from vwstockQty where activestatus =1 and StockActiveStatus=1 and BatchCode='" & SearchCode.ToString.Replace("'", "''") & "'")
                        If rs.RecordCount > 1 And Not IsWeighingmachineCode Then
                            Return False
                        End If
                    End If
                End If

                Dim brs As New sqlControl
                If Not rs.eof Then
                    Me.txtofferitem.Text = rs("Itemcode")
                    Me.lblitemoffer.Tag = rs("itemstockID")
                    txtofferitem.Tag = rs("ItemID")
                    Me.lblitemoffer.Text = rs("itemname") & " " & rs("batchUnique") & " [" & rs("Unit1") & "]"
                    Return True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Return False

    End Function
    ''' <summary>
    ''' Builds or reuses the smart-search query, binds its rows to dgvSubMenu, and fills
    ''' cboSearchType with column names the user can search by. The chosen query is kept in mytrans
    ''' for later calls.
    ''' </summary>
    Private Sub BindSubwindow()
        Try
            ' The default query joins the shown columns into one ANYWHERE column, so a single text
            ' match can hit any of them.
            If mytrans.strsmartsearchQuery = "" Then
                mytrans.strsmartsearchQuery = "Select ItemCode,BatchUnique,APRate,MRP,Srate1,Srate2,Srate3,Srate4,Srate5, 
(cast(iSNULL(ItemCode,'') As varchar(50)) + cast(iSNULL(BatchUnique,'') As varchar(50)) + 
cast(iSNULL(APRate,'') As varchar(50)) + cast(iSNULL(MRP,'') As varchar(50))
+ cast(iSNULL(Srate1,'') As varchar(50)) + cast(iSNULL(Srate2,'') As varchar(50)) +
cast(iSNULL(Srate3,'') As varchar(50)) + cast(iSNULL(Srate4,''
) As varchar(50)) + cast(iSNULL(Srate5,'') As varchar(50))) As Anywhere,
ItemId,itemStockID from  vwsmartSearch order by ItemCode,BatchUnique,APRate,MRP,Srate1,Srate2,Srate3,Srate4,Srate5,ItemId,itemStockID"
            End If


            ' The whole query is upper-cased before the replace, so only a query starting with
            ' "select ItemCode" gains the ID column. On a later call the text already starts with
            ' "SELECT ITEMSTOCKID AS ID", the replace finds nothing, and no second ID is added.
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.ToUpper.Replace("select ItemCode".ToUpper, "Select ItemStockID as ID,ItemCode")
            ' A query without the ID alias raises only a message and is still bound, but then
            ' Cells(0) in the key handler is no longer a stock id.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "ItemStockID as".ToUpper) = 0 Then
                MsgBox("Query not working")
            End If
            mytrans.strsmartsearchQuery = mytrans.strsmartsearchQuery.Replace("Anywhere", "ANYWHERE")
            bsdata.Open(mytrans.strsmartsearchQuery)
            ' With no rows, a fallback query with ItemName and Unit is stored in mytrans, so later
            ' calls also use it.
            If bsdata.RecordCount = 0 Then
                mytrans.strsmartsearchQuery = " select ItemStockID as ID, ItemCode,ItemName,Batchunique,Srate1 as Srate,Unit,MRP, (cast(ItemCode as varchar(50)) + cast(ItemName as varchar(50)) +  cast(Batchunique as varchar(50))+  cast(Srate1 as varchar(50)) +  cast(Unit as varchar(50)) + cast(MRP as varchar(50))) AS Anywhere,ItemId,itemStockID from  vwsmartSearch order by ItemCode,ItemName,BatchUnique,Srate1 ,Unit,MRP,ItemId,itemStockID"
                bsdata.Open(mytrans.strsmartsearchQuery)
            End If
            ' A QTY column sets the form-level BlnrefreshItemSearchWindow flag.
            If InStr(mytrans.strsmartsearchQuery.ToUpper, "QTY", CompareMethod.Text) > 0 Then
                BlnrefreshItemSearchWindow = True
            End If
            ' Comma-separated tokens without a space are plain column names and become search
            ' choices. A token with a space is skipped, and the loop stops at the first such token
            ' containing FROM. The final token is never examined. For example, "...AS
            ' ID,ITEMCODE,BATCHUNIQUE,..." adds ITEMCODE and BATCHUNIQUE.
            Dim st() As String = mytrans.strsmartsearchQuery.Split(","c)
            cboSearchType.Items.Clear()

            ' AnyWhere is always index 0, so the count check below always passes and the default
            ' selection is AnyWhere.
            cboSearchType.Items.Add("AnyWhere")

            For i = 0 To UBound(st) - 1
                If InStr(st(i), " ") = 0 Then
                    cboSearchType.Items.Add(st(i))
                ElseIf InStr(st(i).ToUpper, "FROM") > 0 Then
                    Exit For
                End If
            Next
            If cboSearchType.Items.Count > 0 Then
                cboSearchType.SelectedIndex = 0
            End If
            If mytrans.defaultcriteria <> "" Then
                ' A configured default criterion overrides the selection by matching the item's
                ' text.
                cboSearchType.Text = mytrans.defaultcriteria
            End If
            dgvSubMenu.DataSource = bsdata.bsData

            ' Column 0 is the ID column; it is hidden only when the grid has more than two
            ' columns.
            If dgvSubMenu.Columns.Count > 2 Then
                dgvSubMenu.Columns(0).Visible = False
            End If
            ' Starting at 1 leaves column 0 to the check above. Helper columns are hidden, and MRP
            ' and QTY are right-aligned and tinted.
            For i = 1 To dgvSubMenu.Columns.Count - 1
                If dgvSubMenu.Columns(i).Name.ToUpper = "ANYWHERE" Then
                    dgvSubMenu.Columns(i).Visible = False
                ElseIf dgvSubMenu.Columns(i).Name.ToUpper = "ITEMID" Or dgvSubMenu.Columns(i).Name.ToUpper = "ITEMSTOCKID" Then
                    dgvSubMenu.Columns(i).Visible = False
                ElseIf dgvSubMenu.Columns(i).Name.ToUpper = "MRP" Or dgvSubMenu.Columns(i).Name.ToUpper = "QTY" Then
                    dgvSubMenu.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    dgvSubMenu.Columns(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    dgvSubMenu.Columns(i).DefaultCellStyle.BackColor = Color.LightPink
                End If
            Next
            ' The panel takes the grid's alternating row colour as it stands before
            ' GridDefaultsStyle2 runs.
            panelsearch.BackColor = dgvSubMenu.AlternatingRowsDefaultCellStyle.BackColor

            Dim BTC As New WindowStyles
            BTC.GridDefaultsStyle2(dgvSubMenu)

        Catch ex As Exception
            MsgBox("SubwindowBinding " & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Sub txtSellingitem_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles txtSellingitem.Layout

    End Sub

    Private Sub txtSellingitem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSellingitem.LostFocus
        txtSellingitem.BackColor = Color.White
    End Sub

    Private Sub txtSellingitem_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSellingitem.SizeChanged

    End Sub

    ''' <summary>
    ''' Handles TextChanged for txtSellingitem. It exits unless that box is the active control, so
    ''' text set while focus is elsewhere does not trigger a search. Mode 0 searches on every
    ''' change; modes 1 and 2 refresh only while the grid is visible.
    ''' </summary>
    Private Sub txtoffereditem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSellingitem.TextChanged
        If Me.ActiveControl.Name <> txtSellingitem.Name Then
            Exit Sub
        End If
        Dim sen As TextBox = sender
        If mytrans.IntSmartSearchBehavourMode = 0 Then
            ShowSubWindowSmar(sen.Text)
        ElseIf mytrans.IntSmartSearchBehavourMode = 1 Or mytrans.IntSmartSearchBehavourMode = 2 Then
            If Me.dgvSubMenu.Visible Then
                ShowSubWindowSmar(sen.Text)
            End If
        End If
        panelsearch.Left = txtSellingitem.Left + 10
        panelsearch.Top = TabOffer.Top + txtSellingitem.Height + 60

        Try
            ' Clearing the box also clears the stored ids and caption. Val("") is 0, so a later
            ' Enter in mode 1 with the panel hidden does not reuse a stale stock id.
            If txtSellingitem.Text.Length = 0 Then
                txtSellingitem.Text = ""
                txtSellingitem.Tag = ""
                lblDcsitemOffered.Tag = ""
                lblDcsitemOffered.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

End Class
