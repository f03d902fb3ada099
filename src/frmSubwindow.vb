''' <summary>
''' Item lookup window that loads every item with its stock-weighted average rates into a grid,
''' narrows the rows as the user types, and hands the chosen item back to whichever form opened it.
''' loaditems fills the grid from one SQL query through rsbind, and txtSearch_TextChanged then
''' filters rsbind. Enter or a double-click runs btnEnter_Click, which writes the item code and ID
''' into CONTROLPASSED, hides the window and returns focus to the first caller form that is set.
''' Before that step the caller must assign CONTROLPASSED and one of the caller-form properties.
''' Closing is cancelled and turned into hiding, so one instance and its loaded data are reused, and
''' mblnReloadItems stops the query from running again until F8 sets it. Column choice and column
''' widths are kept through AppSettingsManage.
''' </summary>
Public Class frmSubwindow

#Region "Form property settings of other forms"

    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

    Private Structure pageDetails
        Dim columns As Integer
        Dim rows As Integer
        Dim startCol As Integer
        Dim startRow As Integer
    End Structure

    ''' <summary>
    ''' Receives the picked item: Text gets the item code and Tag gets the ItemID in btnEnter_Click.
    ''' If it is Nothing, btnEnter_Click throws, and its handler only hides the window.
    ''' </summary>
    Public CONTROLPASSED As System.Windows.Forms.TextBox
    Public _formpassed As frmtransaction
    Public _frmMyGoupItem As frmGroupItem
    Public _frmMyitemanalysis As frmItemAnalysis
    Public _frmMyGroupSMS As frmGroupSMS
    Private _frmreport As frmMyreports
    Public _frmOffers As frmOffers
    Public _frmmyonline As frmOnlineIntegration2

    ''' <summary>
    ''' Gate for loaditems. It starts True so the first Load runs the query, and loaditems sets it
    ''' False on success and on failure. Only F8 in frmSubwindow_KeyDown sets it True again.
    ''' </summary>
    Dim mblnReloadItems As Boolean = True

    Private pages As Dictionary(Of Integer, pageDetails)
    Private maxPagesWide As Integer
    Private maxPagesTall As Integer
    ''' <summary>
    ''' Holds the table bound to DGVsearch, which is also what txtSearch_TextChanged filters.
    ''' loaditems replaces it with a new instance on each reload, so the filter always applies to
    ''' the latest result.
    ''' </summary>
    Private rsbind As New sqlControl

    Public MSearchFormtype As String
    ''' <summary>
    ''' Filled by loaditems with a concatenation expression of every grid column except ItemID.
    ''' </summary>
    Public MSearchQuery As String
    Public MSearchFields As String
    ''' <summary>
    ''' Passed on to LoadForm by btnEdit_Click when the item master opens for editing.
    ''' </summary>
    Public MVchtypeID As Integer
    Public MParentVchtypeID As Integer

    ''' <summary>
    ''' Each caller-form setter first calls SetFormsNothing and then stores its value, so setting
    ''' one caller drops the earlier ones that SetFormsNothing clears.
    ''' </summary>
    Public Property formpassed As frmtransaction
        Get
            Return _formpassed
        End Get
        Set(value As frmtransaction)
            SetFormsNothing()
            _formpassed = value
        End Set
    End Property

    Public Property frmMyGoupItem As frmGroupItem
        Get
            Return _frmMyGoupItem
        End Get
        Set(value As frmGroupItem)
            SetFormsNothing()
            _frmMyGoupItem = value
        End Set
    End Property

    Public Property frmMyitemanalysis As frmItemAnalysis
        Get
            Return _frmMyitemanalysis
        End Get
        Set(value As frmItemAnalysis)
            SetFormsNothing()
            _frmMyitemanalysis = value
        End Set
    End Property

    Public Property frmMyGroupSMS As frmGroupSMS
        Get
            Return _frmMyGroupSMS
        End Get
        Set(value As frmGroupSMS)
            SetFormsNothing()
            _frmMyGroupSMS = value
        End Set
    End Property

    Public Property Frmreport As frmMyreports
        Get
            Return _frmreport
        End Get
        Set(value As frmMyreports)
            SetFormsNothing()
            _frmreport = value
        End Set
    End Property

    Public Property frmOffers As frmOffers
        Get
            Return _frmOffers
        End Get
        Set(value As frmOffers)
            SetFormsNothing()
            _frmOffers = value
        End Set
    End Property

    Public Property frmmyonline As frmOnlineIntegration2
        Get
            Return _frmmyonline
        End Get
        Set(value As frmOnlineIntegration2)
            SetFormsNothing()
            _frmmyonline = value
        End Set
    End Property

    ''' <summary>
    ''' Clears the transaction, group item, item analysis, group SMS and report references. It does
    ''' not touch _frmOffers or _frmmyonline, so those keep their last value until assigned again.
    ''' </summary>
    Private Sub SetFormsNothing()
        Try
            _formpassed = Nothing
            _frmMyGoupItem = Nothing
            _frmMyitemanalysis = Nothing
            _frmMyGroupSMS = Nothing
            _frmreport = Nothing
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub frmSubwindow_HandleCreated(sender As Object, e As EventArgs) Handles MyBase.HandleCreated
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shortcut keys: F3 creates an item, F4 edits the selected one, F6 opens its analysis, Ctrl
    ''' shows its stock and F8 reloads from the database. lblQoh is cleared on every key, so stock
    ''' shows again only after a Ctrl press or a grid click.
    ''' </summary>
    Private Sub frmSubwindow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            lblQoh.Text = ""
            Me.Cursor = Cursors.AppStarting
            If e.KeyCode = Keys.F3 Then
                btnNew_Click(sender, e)
            ElseIf e.KeyCode = Keys.ControlKey Then
                FetchCurrentQty()
            ElseIf e.KeyCode = Keys.F4 Then
                btnEdit_Click(sender, e)
            ElseIf e.KeyCode = Keys.F6 Then
                btnView_Click(sender, e)
            ElseIf e.KeyCode = Keys.F8 Then
                Me.Cursor = Cursors.WaitCursor
                Me.Text = "Item View (Refreshing Items. Please wait.)"
                Application.DoEvents()
                ' loaditems returns at once while the flag is False, so F8 must set it first to
                ' force a requery.
                mblnReloadItems = True
                Call loaditems()
                Me.DGVsearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                Me.DGVsearch.Cursor = Cursors.Default
                Me.Cursor = Cursors.Default
                frmMDIParent.Cursor = Cursors.Default
                Application.DoEvents()
                Me.Text = "Item View (Refresh Completed)"
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown


    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

    End Sub

    ''' <summary>
    ''' Stores the SubWindowleft and SubWindowTop values from My.Settings through AppSettingsManage
    ''' each time the mouse button is released over the form.
    ''' </summary>
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Try
            drag = False

            AppSettingsManage("SubWindowleft", True, My.Settings.SubWindowleft)
            AppSettingsManage("SubWindowtop", True, My.Settings.SubWindowTop)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Styles the form and grid, applies language text, then loads items and restores saved widths.
    ''' A language failure is shown in its own message box so that loading still goes on.
    ''' </summary>
    Private Sub frmSearchFast_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim objStyle As New WindowStyles
            objStyle.changewindowColor(Me)
            objStyle.GridDefaultsStyle2(DGVsearch)
            DGVsearch.EnableHeadersVisualStyles = False
            cboSearchType.SelectedIndex = 0
            Dim objlang As New mylanguage
            Try
                objlang.SetLanguageinForm(Me)
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information)
            End Try
            lblQoh.Text = ""
            Call loaditems()
            Me.DGVsearch.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ' Runs after loaditems because widths are applied by column index and need the bound
            ' columns to exist.
            Call SetColWidth()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Public Sub SetFormType(ByVal Myform As Form, ByVal mySearchQuery As String, ByVal vchtype As String, ByVal vchtypeID As Integer)

    End Sub

    ''' <summary>
    ''' Runs the item query, builds the settings list and the search-type list, binds the grid, and
    ''' applies saved column visibility and widths. It does nothing while mblnReloadItems is False.
    ''' </summary>
    Private Sub loaditems()
        Try
            If mblnReloadItems = False Then
                Return
            End If
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            Dim strSQl As String = ""

            frmMDIParent.Cursor = Cursors.AppStarting
            ' Each average is weighted by quantity: stock rows of qty 2 at PRate 10 and qty 3 at
            ' 15 give (20+45)/5 = 13. A zero total qty divides by 1 instead of 0. The LEFT JOIN
            ' keeps items with no stock rows, and their sums come out NULL. Results are rounded to
            ' DCSApp.Gdecimal places and cast to varchar. Anywhere joins the text fields with no
            ' separator, and in SQL Server a NULL in any part makes the whole Anywhere value NULL.
            strSQl = " SELECT   tblItemMaster.ItemID," &
                             "ItemCode,ItemName,ItemCodeUniCode,ItemNameUniCode,UPC,PLUNo,Description,Rack, " &
                             "cast(round(sum(dbo.tblItemStock.PRate*dbo.tblItemStock.qty)/(case when sum(tblitemstock.qty) = 0 then 1 else sum(tblitemstock.qty) end)," & DCSApp.Gdecimal & ") as varchar) as AvgPRate, " &
                             "cast(round(sum(dbo.tblItemStock.SRate1*dbo.tblItemStock.qty)/(case when sum(tblitemstock.qty) = 0 then 1 else sum(tblitemstock.qty) end)," & DCSApp.Gdecimal & ") as varchar) as AvgSRate1, " &
                             "cast(round(sum(dbo.tblItemStock.MRP*dbo.tblItemStock.qty)/(case when sum(tblitemstock.qty) = 0 then 1 else sum(tblitemstock.qty) end)," & DCSApp.Gdecimal & ") as varchar) as MRP, " &
                             "tblManufacturer.mnfname as Manufacturer ,tblproductgroup.pgname as ProductGroup , ItemCode  + ItemName + Description + ItemCodeUniCode + ItemNameUniCode  +  UPC + tblManufacturer.mnfname + tblproductgroup.pgname  as Anywhere " &
                             "      FROM            dbo.tblItemMaster inner join tblproductgroup on tblproductgroup.pgid =tblItemMaster.pgid inner join tblManufacturer on tblManufacturer.mnfid = tblitemmaster.mnfid    LEFT OUTER JOIN TBLITEMSTOCK ON TBLITEMMASTER.ITEMID=TBLITEMSTOCK.ITEMID " &
                             "group by tblItemMaster.ItemID,ItemCode,ItemName,ItemCodeUniCode,ItemNameUniCode,UPC,PLUNo,Description,Rack,  tblManufacturer.mnfname,tblproductgroup.pgname  " &
                             "order by  ItemCode,ItemName "
            ' Item data values 1 to 13 are what GetCheckedItemdata saves under
            ' ItemSubwindowFields. The default "1,2,11,12" refers to these numbers.
            LSTSettings.Items.Clear()
            LSTSettings.AddItem("ItemCode", 1, "")
            LSTSettings.AddItem("ItemName", 2, "")
            LSTSettings.AddItem("ItemCodeUniCode", 3, "")
            LSTSettings.AddItem("ItemNameUniCode", 4, "")
            LSTSettings.AddItem("UPC", 5, "")
            LSTSettings.AddItem("PLUNo", 6, "")
            LSTSettings.AddItem("Description", 7, "")
            LSTSettings.AddItem("Rack", 8, "")
            LSTSettings.AddItem("AvgSRate1", 9, "")
            LSTSettings.AddItem("AvgPRate", 10, "")
            LSTSettings.AddItem("MRP", 11, "")
            LSTSettings.AddItem("Manufacturer", 12, "")
            LSTSettings.AddItem("ProductGroup", 13, "")
            cboSearchType.Items.Clear()
            cboSearchType.AddItem("AnyWhere", 0, "AnyWhere", -1)
            cboSearchType.AddItem("ItemCode", 1, "", -1)
            cboSearchType.AddItem("ItemName", 2, "", -1)
            cboSearchType.AddItem("ItemCodeUniCode", 3, "", -1)
            cboSearchType.AddItem("ItemNameUniCode", 4, "", -1)
            cboSearchType.AddItem("UPC", 5, "", -1)
            cboSearchType.AddItem("PLUNo", 6, "", -1)
            cboSearchType.AddItem("Description", 7, "", -1)
            cboSearchType.AddItem("Rack", 8, "", -1)
            cboSearchType.AddItem("AvgSRate1", 9, "", -1)
            cboSearchType.AddItem("AvgPRate", 10, "", -1)
            cboSearchType.AddItem("MRP", 11, "", -1)
            cboSearchType.AddItem("Manufacturer", 12, "", -1)
            cboSearchType.AddItem("ProductGroup", 13, "", -1)

            Dim fields() As String = {"ItemID", "ItemCode", "ItemName", "ItemCodeUniCode", "ItemNameUniCode", "UPC", "PLUNo", "Description", "Rack", "AvgSRate1",
                                                "AvgPRate", "MRP", "Manufacturer", "ProductGroup"}

            ' This rebuild replaces the list filled just above with plain strings. Index 0 is
            ' AnyWhere, and each later entry is a grid column name that txtSearch_TextChanged uses
            ' directly as the filter column.
            cboSearchType.Items.Clear()
            cboSearchType.Items.Add("AnyWhere")
            MSearchFields = ""
            ' Starting at 1 skips ItemID. Each pass appends the name plus " + ' ' +  ", and
            ' cutting the last four characters leaves an expression ending in ItemName + ' ' style
            ' pairs, with a trailing + ' ' after ProductGroup.
            For k As Integer = 1 To UBound(fields)
                cboSearchType.Items.Add(fields(k).ToString)
                MSearchFields = MSearchFields & fields(k) & " + ' ' +  "
            Next
            If MSearchFields.Length > 0 Then MSearchFields = Microsoft.VisualBasic.Left(MSearchFields, MSearchFields.Length - 4)
            If cboSearchType.Items.Count > 0 Then cboSearchType.SelectedIndex = 0
            If strSQl <> "" Then
                ' A fresh sqlControl per load, so rsbind always refers to the table now bound to
                ' the grid.
                rsbind = New sqlControl
                rsbind.Open(strSQl)
                Application.DoEvents()
                Try
                    DGVsearch.Visible = True
                    DGVsearch.Enabled = True
                    Application.DoEvents()
                Catch ex As Exception

                End Try
                ' The grid is rebound only once its handle exists; otherwise it keeps its previous
                ' source. Clearing DataSource first makes the grid build its columns again from
                ' the new table.
                If DGVsearch.IsHandleCreated = True Then
                    DGVsearch.DataSource = Nothing
                    Application.DoEvents()
                    DGVsearch.DataSource = rsbind.sqlDT
                    Application.DoEvents()
                End If
                Application.DoEvents()

            End If
            If DGVsearch.Columns.Count > 1 Then
                ' ItemID stays hidden but is still read through Cells(0) wherever an item ID is
                ' needed.
                DGVsearch.Columns(0).Visible = False
                Application.DoEvents()
            End If
            Dim CompanyDefault As String = AppSettingsManage("ItemSubwindowFields", False, "1,2,11,12")
            Application.DoEvents()
            LSTSettings.SelectItem(CompanyDefault, False)
            Application.DoEvents()
            Dim strfieldnames As String = LSTSettings.GetCheckedItemString()
            Application.DoEvents()
            ' A column stays visible only if its name followed by a comma occurs in the
            ' comma-wrapped list. With "ItemCode,MRP", the text ",ItemCode,MRP," contains "MRP,"
            ' but not "Rack,", so Rack is hidden. The Anywhere column never appears in the
            ' settings list, so it is always hidden. The match is case-sensitive.
            For k As Integer = 1 To DGVsearch.Columns.Count - 1
                DGVsearch.Columns(k).Visible = True
                If InStr("," & strfieldnames & ",", DGVsearch.Columns(k).Name & ",", vbBinaryCompare) = 0 Then
                    DGVsearch.Columns(k).Visible = False
                End If
            Next
            Call SetColWidth()
            frmMDIParent.Cursor = Cursors.Default
            Application.DoEvents()
            Me.Cursor = Cursors.Default
            Application.DoEvents()
            txtSearch.Focus()
            Application.DoEvents()
            ' Later Load or background calls now skip the query until F8.
            mblnReloadItems = False
        Catch ex As Exception
            mblnReloadItems = False
            frmMDIParent.Cursor = Cursors.Default
            Application.DoEvents()
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Enter picks the item, and Down (40) and Up (38) move the grid selection while focus stays in
    ''' the search box. At the last row, Down leaves iSel at 0, so the selection wraps to row 0 and
    ''' scrolls to the top. Moving down onto row 24 makes 24 the first shown row. Moving up onto row
    ''' 12 scrolls to row 0. Up from row 0 clamps to 0.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        Dim iSel As Integer
        Try
            If e.KeyCode = Keys.Enter Then
                Call btnEnter_Click(sender, e)
                Exit Sub
            End If
            If DGVsearch.Rows.Count = 0 Then Exit Sub
            If DGVsearch.SelectedRows.Count = 0 Then DGVsearch.Rows(0).Selected = True


            If e.KeyValue = 40 Then
                If DGVsearch.SelectedRows(0).Index < DGVsearch.RowCount - 1 Then iSel = DGVsearch.SelectedRows(0).Index + 1
                DGVsearch.ClearSelection()
                If iSel > -1 Then
                    DGVsearch.Rows(iSel).Selected = True
                End If

                If iSel Mod 12 = 0 Then
                    DGVsearch.FirstDisplayedScrollingRowIndex = iSel

                    DGVsearch.Refresh()
                End If

                e.Handled = True
            ElseIf e.KeyValue = 38 Then
                If DGVsearch.SelectedRows(0).Index < DGVsearch.RowCount Then iSel = DGVsearch.SelectedRows(0).Index - 1
                If iSel < 0 Then iSel = 0
                DGVsearch.ClearSelection()
                If iSel > -1 Then DGVsearch.Rows(iSel).Selected = True
                If iSel Mod 12 = 0 And iSel <> 0 Then
                    DGVsearch.FirstDisplayedScrollingRowIndex = iSel - 12
                    DGVsearch.Refresh()
                End If
            End If
            If Not DGVsearch.SelectedRows Is Nothing Then
                ' Cells 1, 0 and 2 are ItemCode, ItemID and ItemName, as in the query's column
                ' order.
                lblItemCode.Text = DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(1).Value
                lblItemCode.Tag = DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value
                lblItemName.Text = DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(2).Value
            End If
            FetchCurrentQty()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Each keystroke refilters rsbind with a like-contains pattern. Single quotes are doubled, so
    ''' typing O'Neil gives Anywhere like '%O''Neil%'. Any index other than 0 uses the combo text as
    ''' the column name.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtSearch.TextChanged

        Try
            If cboSearchType.SelectedIndex < 0 Then cboSearchType.SelectedIndex = 0
            Dim SearchAll As String = ""
            Dim strsearch As String = ""
            If cboSearchType.SelectedIndex = 0 Then ' For All Search
                rsbind.Filter(String.Format("Anywhere  like  '%{0}%' ", txtSearch.Text.ToString.Replace("'", "''")))

            Else
                rsbind.Filter(String.Format(cboSearchType.Text & "  like  '%{0}%' ", txtSearch.Text.ToString.Replace("'", "''")))
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Hides rather than closes, keeping the loaded data, then saves the current column widths.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            Me.Hide()
            Call SaveColWidth()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes one width for every column, hidden ones included, in column order, so that
    ''' SetColWidth can map them back by index. A visible column whose width is 0 or less is first
    ''' set to 50. Widths 100, 80 and 60 are stored as "100,80,60".
    ''' </summary>
    Private Sub SaveColWidth()
        Try
            Dim strcolwidth As String = ""
            For J As Integer = 0 To DGVsearch.ColumnCount - 1
                If DGVsearch.Columns(J).Visible Then
                    If DGVsearch.Columns(J).Width <= 0 Then
                        DGVsearch.Columns(J).Width = 50
                    End If
                End If
                strcolwidth = strcolwidth & DGVsearch.Columns(J).Width & ","
            Next
            If strcolwidth <> "" Then
                strcolwidth = Mid(strcolwidth, 1, Len(strcolwidth) - 1)
                AppSettingsManage("SubWindowColWidth", True, strcolwidth)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Applies stored widths by column index, and only when at least two values are stored. If
    ''' fewer values are stored than there are columns, the index error is swallowed after the
    ''' earlier columns have been set. Val turns a non-numeric entry into 0.
    ''' </summary>
    Private Sub SetColWidth()
        Try
            Dim strcolwidth As String = ""
            strcolwidth = AppSettingsManage("SubWindowColWidth", False, "")
            Dim separatingChars As Char() = {","c}
            Dim words As String() = strcolwidth.Split(separatingChars)
            If words.GetUpperBound(0) > 0 Then
                For J As Integer = 0 To DGVsearch.ColumnCount - 1
                    DGVsearch.Columns(J).Width = Val(words(J))
                Next

            End If

        Catch ex As Exception

        End Try


    End Sub


    Private Sub btnprint_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the item master in edit mode for the ItemID of the first selected row. With no
    ''' selected row, SelectedRows(0) throws and the error text is shown.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            If Val(DGVsearch.Rows.Count.ToString) < 1 Then
                Exit Sub
            End If
            If DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(1).Value Is Nothing Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Dim IntItemID As Long = Val(DGVsearch.Rows(DGVsearch.SelectedRows(0).Index).Cells(0).Value)
            LoadForm("ItemMaster", True, IntItemID, False, MVchtypeID, MParentVchtypeID, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnNew.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Opens the item master with no item ID, as a new item.
            Call LoadForm("ItemMaster", False, 0, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' A double-click on any cell picks the item, the same as Enter.
    ''' </summary>
    Private Sub DGVsearch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DGVsearch.CellDoubleClick
        Try

            btnEnter_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Calls ReleaseComObject until the count reaches zero, ignoring errors. Setting o to Nothing
    ''' changes only this ByVal parameter, not the caller's variable.
    ''' </summary>
    Private Sub ReleaseObject(ByVal o As Object)
        Try
            Do While Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0
            Loop
        Catch
        Finally
            o = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Copies the last shown selection from lblItemCode into CONTROLPASSED, hides, saves widths,
    ''' then checks callers in a fixed order: transaction form, item analysis, report, online
    ''' integration. Only the first one that is set gets focus. The group item, group SMS and offers
    ''' references have no branch here.
    ''' </summary>
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            CONTROLPASSED.Text = lblItemCode.Text
            CONTROLPASSED.Tag = lblItemCode.Tag

            Me.Hide()
            Call SaveColWidth()
            If Not formpassed Is Nothing Then
                formpassed.Focus()
                ' Focus moves to the transaction's quantity box, the next field after choosing an
                ' item.
                formpassed.txtQty.Focus()
            ElseIf Not frmMyitemanalysis Is Nothing Then
                frmMyitemanalysis.Show()
                frmMyitemanalysis.Focus()
                ' Re-runs the analysis form's own search handler with these same event arguments
                ' so that it acts on the item just written into CONTROLPASSED.
                Call frmMyitemanalysis.txtSearch_KeyDown(sender, e)
                frmMyitemanalysis.cboVchtype.Focus()


            ElseIf Not Frmreport Is Nothing Then
                Frmreport.Show()
                Frmreport.Focus()
            ElseIf Not frmmyonline Is Nothing Then
                frmmyonline.Show()
                frmmyonline.Focus()

            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The window is hidden even when handing back to the caller fails.
            Me.Hide()
        End Try
    End Sub

    Private Sub DGVsearch_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVsearch.CellContentClick
        FetchCurrentQty()

    End Sub

    ''' <summary>
    ''' Errors are ignored here. Labels update only while the form and search box can take focus and
    ''' the background worker is idle. This handler uses CurrentRow, while the key handler uses
    ''' SelectedRows.
    ''' </summary>
    Private Sub DGVsearch_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles DGVsearch.SelectionChanged
        On Error Resume Next

        If Not Me.CanFocus Or Not txtSearch.CanFocus Then Exit Sub
        If BackgroundWorker1.IsBusy = True Then Exit Sub
        If Not DGVsearch.CurrentRow Is Nothing Then
            lblItemCode.Text = DGVsearch.Rows(DGVsearch.CurrentRow.Index).Cells(1).Value
            lblItemCode.Tag = DGVsearch.Rows(DGVsearch.CurrentRow.Index).Cells(0).Value
            lblItemName.Text = DGVsearch.Rows(DGVsearch.CurrentRow.Index).Cells(2).Value
        End If
    End Sub

    Private Sub btnEnter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        Try
            ' Shows the column-choice panel, and cmdClose hides it again.
            Me.panelSettings.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Try
            Me.panelSettings.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the checked item data, reapplies visibility to the grid already loaded, then saves
    ''' widths and hides the panel.
    ''' </summary>
    Private Sub btnapply_Click(sender As Object, e As EventArgs) Handles btnapply.Click
        Try
            AppSettingsManage("ItemSubwindowFields", True, LSTSettings.GetCheckedItemdata())
            Call AdjustColumns()
            Call SaveColWidth()
            Me.panelSettings.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#Region "Adjust Columns as per settings"

    ''' <summary>
    ''' Shows every column from index 1 and then hides those whose name is not in the checked list,
    ''' using the same name-plus-comma match as loaditems. Column 0 is never touched, so ItemID
    ''' stays hidden.
    ''' </summary>
    Private Sub AdjustColumns()
        Dim strfieldnames As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            strfieldnames = LSTSettings.GetCheckedItemString()
            For k As Integer = 1 To DGVsearch.Columns.Count - 1
                DGVsearch.Columns(k).Visible = True
            Next
            For k As Integer = 1 To DGVsearch.Columns.Count - 1
                If InStr("," & strfieldnames & ",", DGVsearch.Columns(k).Name & ",", vbBinaryCompare) = 0 Then
                    DGVsearch.Columns(k).Visible = False
                End If
            Next
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
#End Region

    Private Sub LSTSettings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LSTSettings.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Enter inside the grid picks the current item, the same as in the search box.
    ''' </summary>
    Private Sub DGVsearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        DGVsearch.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Call btnEnter_Click(sender, e)
            End If
        Catch ex As Exception

        End Try

    End Sub

#Region "SubWindow Search saveds"

    ''' <summary>
    ''' Re-centres over the MDI parent on each resize. A 1200-wide parent and an 800-wide form give
    ''' Left = 200.
    ''' </summary>
    Private Sub frmSubwindow_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            Me.Left = (frmMDIParent.Width - Me.Width) / 2
            Me.Top = (frmMDIParent.Height - Me.Height) / 2
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

    Private Sub frmSubwindow_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles Me.Closing
        Try
            ' Cancelling the close and hiding keeps this instance and its loaded grid for the next
            ' lookup.
            e.Cancel = True
            Me.Visible = False

        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmSubwindow_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the analysis view for the first selected row's ItemID. Any failure, including no
    ''' selection, is ignored.
    ''' </summary>
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Try
            If Val(DGVsearch.Rows.Count.ToString) < 1 Then Exit Sub
            Dim IntItemID As Integer = Val(DGVsearch.SelectedRows(0).Cells(0).Value.ToString)
            Dim iRowID As Integer = Val(DGVsearch.SelectedRows(0).Cells(0).Value.ToString)
            LoadForm("ITEMANALYSIS", True, iRowID, False, 0, 0, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "ItemView", 0, "")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Calls loaditems, which returns at once unless mblnReloadItems is True, then reapplies
    ''' widths. Errors are swallowed.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Call loaditems()
            Application.DoEvents()
            Call SetColWidth()
            Application.DoEvents()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

    End Sub

    Private Sub frmSubwindow_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblQoh_Click(sender As Object, e As EventArgs) Handles lblQoh.Click
        Call FetchCurrentQty()
    End Sub
    ''' <summary>
    ''' Shows stock on hand for the first selected row's ItemID: getQtyCCIDwise(0, 0, id), formatted
    ''' with DCSApp.GBizAmtClc. The label is cleared first, so on any error it stays blank rather
    ''' than showing the previous item's quantity.
    ''' </summary>
    Private Sub FetchCurrentQty()
        Try
            lblQoh.Text = ""
            If Val(DGVsearch.Rows.Count.ToString) < 1 Then
                Exit Sub
            End If
            Dim IntItemID As Integer = Val(DGVsearch.SelectedRows(0).Cells(0).Value.ToString)
            lblQoh.Text = ""
            lblQoh.Text = getQtyCCIDwise(0, 0, IntItemID)
            lblQoh.Text = Format(Val(lblQoh.Text), DCSApp.GBizAmtClc)
            lblQoh.Text = lblQoh.Text
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cboSearchType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSearchType.SelectedIndexChanged

    End Sub

    Private Sub DGVsearch_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DGVsearch.ColumnWidthChanged


    End Sub

    ''' <summary>
    ''' Saves widths on every close attempt, including those that frmSubwindow_Closing cancels into
    ''' hiding.
    ''' </summary>
    Private Sub frmSubwindow_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Call SaveColWidth()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any cell click refreshes the stock figure for the selected row.
    ''' </summary>
    Private Sub DGVsearch_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVsearch.CellClick
        Call FetchCurrentQty()
    End Sub

    Private Sub lblcaption_Click(sender As Object, e As EventArgs) Handles lblcaption.Click

    End Sub

    Private Sub lblItemName_Click(sender As Object, e As EventArgs) Handles lblItemName.Click

    End Sub
End Class
