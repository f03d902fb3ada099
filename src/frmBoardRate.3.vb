' Holds the part of the board-rate form that loads a voucher, fills the rate grid and exports
' query results to delimited text files. Outside code calls LoadWindow with an edit flag; it fills
' the voucher-type settings into mytrans and the cost-centre and machine-model lists. In edit mode
' it then calls LoadDisplay, reads the saved master row and calls grid(""); otherwise it calls
' ClearControl. The form-level rs is shared by grid, which opens it and binds its table, and
' txtsearch_TextChanged, which filters it, so filtering only works after grid has opened a result.
' MblnEditMode is set by LoadWindow and decides which query grid runs.
Partial Public Class frmBoardRate
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lists the four rate sources with ItemData 0 to 3 and selects the one stored as DisplayRate
    ''' on the selected cost centre's most recent master row (latest InvDate, then InvTime). For
    ''' example, a stored 2 selects "Default ItemRates".
    ''' </summary>
    Private Sub LoadDisplay()
        Try
            cmbDisplayRatesFrom.Items.Clear()
            cmbDisplayRatesFrom.AddItem("None", 0, "", -1)
            cmbDisplayRatesFrom.AddItem("Last BoardRate Rates", 1, "", -1)
            cmbDisplayRatesFrom.AddItem("Default ItemRates", 2, "", -1)
            cmbDisplayRatesFrom.AddItem("Last Purchase Rates", 3, "", -1)
            ' The source can only be changed when the voucher type held in mytrans allows editing
            ' sale rates.
            cmbDisplayRatesFrom.Enabled = mytrans.BLNEDITSALERATE
            cmbDisplayRatesFrom.SelectItem(CInt(Val(GetTableValue("tblBoardRateMaster", "top 1 DisplayRate", "where CCID = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex) & " order by INvdate  desc ,  InvTime  desc"))))
            If cmbDisplayRatesFrom.Items.Count > 0 Then
                ' Falls back to "None" when SelectItem found no entry matching the stored value.
                If cmbDisplayRatesFrom.SelectedIndex < 0 Then cmbDisplayRatesFrom.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Centres the form inside the MDI parent's client area, raised by 30 pixels. For example, a
    ''' 1200x700 parent and an 800x500 form give left 200 and top (700-500)/2-30 = 70.
    ''' </summary>
    Private Sub frmBoardRate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            tlpAdvanced.Visible = False
            ' The cost-centre controls are shown only when the application has cost centres
            ' switched on.
            cmbCostCentre.Visible = DCSApp.BlnCostCentre
            lblCostCentre.Visible = DCSApp.BlnCostCentre

            Dim lleft, ttop As Single
            lleft = (frmMDIParent.ClientSize.Width - Me.Width) / 2
            ttop = ((frmMDIParent.ClientSize.Height - Me.Height) / 2) - 30
            Me.SetBounds(CInt(lleft), CInt(ttop), Me.Width, Me.Height)
            Me.MdiParent = frmMDIParent
            Me.Icon = frmMDIParent.Icon
            Dim wnd As New WindowStyles
            wnd.changewindowColor(Me)
            Dim lang As New mylanguage
            lblhelp.BackColor = My.MySettings.Default.MyContrastColor
            ' The language step has its own handler, so a failure there is reported without
            ' stopping the item-list step below.
            Try
                lang.SetLanguageinForm(Me)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' A failure here shows a specific message, and the rest of the load is not affected.
            Try
                CreatePLUView(1)

            Catch ex As Exception
                MsgBox("Unable to create Board Rate Item List. " & ControlChars.CrLf & ControlChars.CrLf & "Error Details" & ControlChars.CrLf & ex.Message)
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Writes each row of the query as comma-separated values, each value followed by a comma, so
    ''' every line ends with a trailing comma. Columns whose names occur anywhere in SumFields get a
    ''' running total, written as a quoted footer line after a blank line. For example, with
    ''' SumFields "Qty" and rows holding 2 and 3, the footer is "" for every other column and "5"
    ''' for Qty.
    ''' </summary>
    Sub createCSV(ByVal SQLSTRing As String, ByVal strcsvpath As String, Optional ByVal SumFields As String = "", Optional ByVal blnSkipHeader As Boolean = False)
        Dim rs As New sqlControl
        Dim intCount, intFieldcount As Integer
        Dim ConnstString As String = My.MySettings.Default.ConnectionString
        Dim strHead As String = ""
        Dim strCSVDIR As String = strcsvpath
        ' FileMode.Create replaces any existing file at the path.
        Dim fs As New IO.FileStream(strCSVDIR, IO.FileMode.Create, IO.FileAccess.Write)
        Dim sw As New IO.StreamWriter(fs)
        Dim sql As String
        sql = SQLSTRing
        rs.Open(sql)
        intFieldcount = rs.FieldCount - 1
        ' One slot per column; unmarked slots stay Nothing, which VB's <> "" comparison treats as
        ' empty, so only columns marked "0" below are totalled.
        Dim strSumFields(intFieldcount) As String
        ' Summed columns are marked only inside this header loop, so with blnSkipHeader True the
        ' footer holds only empty quoted cells.
        If blnSkipHeader = False Then


            For intCount = 0 To rs.FieldCount - 1
                strHead &= If(strHead Is Nothing, "", "")
                strHead &= rs.FieldName(intCount).ToString

                strHead = strHead & If(strHead Is Nothing, "", "")
                strHead = strHead & ","

                If SumFields <> "" Then
                    ' InStr does a substring match, so a column is summed if its name appears
                    ' anywhere inside SumFields, not just as a whole entry.
                    If InStr(1, SumFields, rs.FieldName(intCount).ToString) > 0 Then strSumFields(intCount) = CStr(0)
                End If
            Next
            sw.WriteLine(strHead)

        End If
        strHead = ""
        Do While Not rs.eof
            For intCount = 0 To rs.FieldCount - 1
                If SumFields <> "" Then
                    If strSumFields(intCount) <> "" Then
                        ' Both values go through CDbl, so a non-numeric value in a summed column
                        ' raises an exception that this method does not catch.
                        strSumFields(intCount) = CStr(CDbl(strSumFields(intCount)) + CDbl(rs.fields(intCount)))
                    End If
                End If
                strHead &= If(strHead Is Nothing, "", "") & rs.fields(intCount)
                strHead = strHead & If(strHead Is Nothing, "", "")
                strHead = strHead & ","
            Next
            sw.WriteLine(strHead)
            strHead = ""
            rs.MoveNext()
        Loop
        ' A blank line separates the data rows from the totals line.
        If SumFields <> "" Then
            sw.WriteLine(strHead)
            For intCount = 0 To intFieldcount
                strHead = strHead & """"
                strHead = strHead & strSumFields(intCount)
                strHead = strHead & """"
                strHead = strHead & ","
            Next
            sw.WriteLine(strHead)

        End If
        ' The notification is shown before the reader and file are closed.
        Dim nfchange As New notifier
        nfchange.shownotification("Board Rate Update", strcsvpath & " CSV File is created ")

        rs.Close()
        sw.Close()
        fs.Close()
    End Sub
    ''' <summary>
    ''' Same export as createCSV but tab-separated, and always with a header row. The output is
    ''' plain text despite the "xls" wording in the notification.
    ''' </summary>
    Sub createTabExcel(ByVal SQLSTRing As String, ByVal strcsvpath As String, Optional ByVal SumFields As String = "")
        Dim rs As New sqlControl
        Dim intCount, intFieldcount As Integer
        Dim ConnstString As String = My.MySettings.Default.ConnectionString
        Dim strHead As String = ""
        Dim strCSVDIR As String = strcsvpath
        Dim fs As New IO.FileStream(strCSVDIR, IO.FileMode.Create, IO.FileAccess.Write)
        Dim sw As New IO.StreamWriter(fs)
        Dim sql As String
        sql = SQLSTRing
        rs.Open(sql)
        intFieldcount = rs.FieldCount - 1
        Dim strSumFields(intFieldcount) As String
        For intCount = 0 To rs.FieldCount - 1
            strHead &= If(strHead Is Nothing, "", "")
            strHead &= rs.FieldName(intCount).ToString

            strHead = strHead & If(strHead Is Nothing, "", "")
            strHead = strHead & vbTab

            ' The same substring match on column names as in createCSV decides which columns get
            ' totals.
            If SumFields <> "" Then
                If InStr(1, SumFields, rs.FieldName(intCount).ToString) > 0 Then strSumFields(intCount) = CStr(0)
            End If
        Next
        sw.WriteLine(strHead)
        strHead = ""
        Do While Not rs.eof
            For intCount = 0 To rs.FieldCount - 1
                If SumFields <> "" Then
                    If strSumFields(intCount) <> "" Then
                        strSumFields(intCount) = CStr(CDbl(strSumFields(intCount)) + CDbl(rs.fields(intCount)))
                    End If
                End If
                strHead &= If(strHead Is Nothing, "", "") & rs.fields(intCount)
                strHead = strHead & If(strHead Is Nothing, "", "")
                strHead = strHead & vbTab
            Next
            sw.WriteLine(strHead)
            strHead = ""
            rs.MoveNext()
        Loop
        ' The footer repeats the quoted totals layout of createCSV, with tabs between cells.
        If SumFields <> "" Then
            sw.WriteLine(strHead)
            For intCount = 0 To intFieldcount
                strHead = strHead & """"
                strHead = strHead & strSumFields(intCount)
                strHead = strHead & """"
                strHead = strHead & vbTab
            Next
            sw.WriteLine(strHead)

        End If
        Dim nfchange As New notifier
        nfchange.shownotification("Board Rate Update", strcsvpath & " xls File is created ")

        rs.Close()
        sw.Close()
        fs.Close()
    End Sub
    ''' <summary>
    ''' MblnEditMode is set first because grid reads it to choose between saved detail rows and a
    ''' rebuilt list. The voucher type is loaded into mytrans before the cost-centre query, which
    ''' appends mytrans.strPrimaryCCIDS to limit the list.
    ''' </summary>
    Sub LoadWindow(ByVal blnedit As Boolean, Optional ByVal InvId As Long = 0, Optional ByVal VchTypeID As Long = 0, Optional ByVal ParentVchID As Long = 0)
        MblnEditMode = blnedit
        FillVchTypeClass(VchTypeID, mytrans)
        mytrans.MVchTypeID = CInt(VchTypeID)
        tlpAdvanced.Visible = False
        Try
            ' The Tag is "NoLoad" only while the cost-centre list is being filled and is reset
            ' right after.
            cmbCostCentre.Tag = "NoLoad"
            loadcontrol(cmbCostCentre, "Select CCID,CCName from tblCostCentre where 1=1" & mytrans.strPrimaryCCIDS & " and CCID>0 Order by CCName", False, False, False, False)
            cmbCostCentre.Tag = ""
            loadcontrol(cmbMachineModel, "Select ID, ModelName From tblWMDetails Order BY ModelName", False, False, True, False)
            cmbMachineModel.SelectedIndex = 0
            If blnedit Then
                txtVoucherNo.Tag = InvId
                ' LoadDisplay must run before the master row is read so that cmbDisplayRatesFrom
                ' has entries. Its choice from the latest master is then replaced by this
                ' voucher's own DisplayRate.
                LoadDisplay()
                rs = New sqlControl
                ' The left join still returns a master whose machine model has no tblWMDetails
                ' row; ID then reads as 0.
                rs.Open("select InvNo,InvDate,InvTime,CCID,MachineModel,MachineModelID,DisplayRate,isnull(CSVPath,'') as CSVPath ,isnull([SqlQuery],'') as SqlQuery ,isnull(id,0) as ID,ExportFileType ,ExportFileFormat  from tblBoardRateMaster left outer Join tblWMDetails on  tblBoardRateMaster.MachineModelID = tblWMDetails.ID where InvId=" & InvId)
                If Not rs.eof Then
                    txtVoucherNo.Text = rs("InvNo")
                    txtVoucherNo.Tag = InvId
                    dtpVoucherdate.Value = CDate(rs("InvDate"))
                    dtpVchTime.Value = CDate(rs("InvTime"))
                    cmbCostCentre.SelectItem(CInt(Val(rs("CCID"))))
                    cmbMachineModel.SelectItem(CInt(Val(rs("MachineModelID"))))
                    cmbDisplayRatesFrom.SelectItem(CInt(Val(rs("DisplayRate"))))
                    ' The Tag keeps the joined machine-model ID.
                    txtAdvanceSql.Tag = CInt(Val(rs("ID")))
                    txtAdvanceSql.Text = rs("SqlQuery")
                    ' A stored query locks the text box; an empty one leaves it editable.
                    If txtAdvanceSql.Text = "" Then
                        txtAdvanceSql.Enabled = True
                    Else
                        txtAdvanceSql.Enabled = False
                    End If

                    ' An empty stored path leaves whatever txtCsvPath already holds.
                    If (rs("CSVPath") & "") <> "" Then
                        txtCsvPath.Text = (rs("CSVPath") & "")
                    End If
                    cboExcelFormat.Text = rs("ExportFileFormat") & ""
                    cboExportType.Text = rs("ExportFileType") & ""
                End If
                ' Passing "" skips the rebuild prompt in grid, so the saved detail rows are shown.
                grid("")
            Else
                ClearControl()
            End If


        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Filters the open result as the user types; apostrophes are doubled so, for example, Baker's
    ''' becomes Baker''s inside the LIKE pattern.
    ''' </summary>
    Private Sub txtsearch_TextChanged(sender As Object, e As EventArgs) Handles txtsearch.TextChanged

        rs.Filter(String.Format("ItemName  like  '%{0}%' ", txtsearch.Text.ToString.Replace("'", "''")))

    End Sub
    ''' <summary>
    ''' In edit mode this shows the voucher's saved detail rows; with strRateEdit "True" it asks
    ''' whether to rebuild them instead. Otherwise it builds rows from the source named in
    ''' cmbDisplayRatesFrom. Every query returns the same column names, so the column set-up after
    ''' the queries works for each one.
    ''' </summary>
    Sub grid(ByVal strRateEdit As String)
        Dim strCostCentreId As String = ""
        Dim intres As Integer
        If cmbCostCentre.Items.Count > 0 Then
            ' The cost-centre condition is used only inside the subqueries below, where Replace
            ' swaps the table name for the subquery alias. For example, " and tblitemStock.CCId =
            ' 5" becomes " and pit.CCId = 5" or " and p.CCId = 5".
            strCostCentreId = " and tblitemStock.CCId = " & cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)
        End If
        Try
            If MblnEditMode Then

                rs.Open("select b.ItemID,ItemCode,ItemName,B.BATCHUNIQUE,PluNo as PLUNumber,t.unit1 as  Unit ,t.Prate, T.Crate, b.MRP as MRP ,b.srate1 as SRATE1,b.srate2 as SRATE2,b.srate3 as SRATE3,b.srate4 as SRATE4,b.srate5 as SRATE5 from tblBoardRatedetail b inner join tblItemMaster i on b.ItemID=i.ItemID inner join tblitemstock T on T.Itemid = b.itemid and T.Batchunique = b.Batchunique  where InvId=" & Val(txtVoucherNo.Tag) & "")
                If strRateEdit = "True" Then
                    intres = (MessageBox.Show("BoardRate Invoice is on Edit Mode, Do You Want to update Board Rate according to Boardrate Filter", My.MySettings.Default.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information))
                    ' Yes jumps into the Else block to rebuild from the selected source; No keeps
                    ' the saved rows.
                    If intres = vbYes Then GoTo RefreshGrid
                End If

            Else
RefreshGrid:
                ' The match is on display text, so these Case strings must equal the entries added
                ' in LoadDisplay; text matching none of them leaves rs as it was.
                Select Case cmbDisplayRatesFrom.Text.ToString
                    Case "None"
                        ' Lists active board-rate products with all sale rates and MRP set to
                        ' zero.
                        rs.Open("Select tblitemmaster.ItemID,ItemCode,ItemName, BATCHUNIQUE,PluNo as PLUNumber " &
                                ",tblItemStock.unit1 as  Unit, dbo.tblItemStock.Prate, dbo.tblItemStock.Crate,0 as MRP,0.00 as SRATE1,0.00 as SRATE2,0.00 as SRATE3,0.00 as SRATE4,0.00 as SRATE5" &
                                " from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId  " &
                                " Where  isnull(tblitemstock.ActiveStatus,1) = 1 and tblitemmaster.ActiveStatus = 1 and tblItemMaster.BatchMode like 'BoardRate Product%' " &
                                " Order by ItemCode")
                    ' Each rate is the value from the latest board-rate entry for the same batch,
                    ' by InvDate and then InvId descending, or zero when the batch has none.
                    Case "Last BoardRate Rates"
                        rs.Open(" Select tblitemmaster.ItemID,ItemCode,ItemName, tblItemStock.BATCHUNIQUE,PluNo as PLUNumber " &
                                ",tblItemStock.unit1 as  Unit , dbo.tblItemStock.Prate, dbo.tblItemStock.Crate" &
                                ", isnull((Select top 1 mrp from VWBOARDRATENEW as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE " & Replace(strCostCentreId, "tblitemStock", "pit") & " order by pit.invdate desc , pit.invid desc ),0) as MRP" &
                                ", isnull( (Select top 1 Srate1 from VWBOARDRATENEW as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE " & Replace(strCostCentreId, "tblitemStock", "pit") & " order by pit.invdate desc , pit.invid desc  ),0.00) as SRATE1" &
                                ",  isnull((Select top 1 Srate2 from VWBOARDRATENEW as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE " & Replace(strCostCentreId, "tblitemStock", "pit") & " order by pit.invdate desc , pit.invid desc  ),0.00) as SRATE2" &
                                ",   isnull((Select top 1 Srate3 from VWBOARDRATENEW as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE  " & Replace(strCostCentreId, "tblitemStock", "pit") & " order by pit.invdate desc , pit.invid desc  ),0.00) as SRATE3" &
                                ",  isnull((Select top 1 SRATE4 from VWBOARDRATENEW as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE " & Replace(strCostCentreId, "tblitemStock", "pit") & " order by pit.invdate desc , pit.invid desc  ),0.00) as SRATE4" &
                                ",  isnull((Select top 1 SRATE5 from VWBOARDRATENEW as pit where tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE " & Replace(strCostCentreId, "tblitemStock", "pit") & " order by pit.invdate desc , pit.invid desc  ),0.00) as SRATE5" &
                                " from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId  where isnull(tblitemstock.ActiveStatus,1) = 1 and tblitemmaster.ActiveStatus = 1  and tblItemMaster.BatchMode like 'BoardRate Product%'" &
                                " Order by ItemCode")
                    ' Takes MRP and rates straight from the item's stock row, with nulls shown as
                    ' zero.
                    Case "Default ItemRates"
                        rs.Open("Select tblitemmaster.ItemID,ItemCode,ItemName, tblItemStock.BATCHUNIQUE,PluNo as PLUNumber ,tblItemStock.unit1 as  Unit , dbo.tblItemStock.Prate, dbo.tblItemStock.Crate, isnull(tblItemStock.MRP,0) as MRP,isnull(SRATE1,0.00) as SRATE1,isnull(SRATE2,0.00) as SRATE2, isnull(SRATE3,0.00) as SRATE3,isnull(SRATE4,0.00) as SRATE4, isnull(SRATE5,0.00) as SRATE5 from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId   where isnull(tblitemstock.ActiveStatus,1) = 1 and tblitemmaster.ActiveStatus = 1  and tblItemMaster.BatchMode like 'BoardRate Product%'  Order by ItemCode")
                    ' Only MRP and SRATE1 come from the latest purchase of the batch; SRATE2 to
                    ' SRATE5 are always zero here.
                    Case "Last Purchase Rates"
                        rs.Open("Select tblitemmaster.ItemID,ItemCode,ItemName, tblItemStock.BATCHUNIQUE,PluNo as PLUNumber ,tblItemStock.unit1 as  Unit , dbo.tblItemStock.Prate, dbo.tblItemStock.Crate,isnull((Select top 1 mrp from tblPurchaseItem as pit, tblPurchase as p where p.invid=pit.invid and tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE " & Replace(strCostCentreId, "tblitemStock", "p") & " order by invdate desc,pit.invid desc),0) as MRP ,isnull((Select top 1 pit.Srate1 as  rate from tblPurchaseItem as pit, tblPurchase as p where p.invid=pit.invid and tblItemStock.BATCHUNIQUE=pit.BATCHUNIQUE " & Replace(strCostCentreId, "tblitemStock", "p") & " order by invdate desc,pit.invid desc),0.00) as SRATE1,0.00 as SRATE2, 0.00 as SRATE3,0.00 as SRATE4, 0.00 as SRATE5  from tblitemmaster inner join tblitemstock on tblitemstock.ItemId =tblitemmaster.ItemId   where isnull(tblitemstock.ActiveStatus,1) = 1 and tblitemmaster.ActiveStatus = 1  and tblItemMaster.BatchMode like 'BoardRate Product%'  Order by ItemCode")
                End Select
            End If
            ' The grid binds to rs's table, so the search filter and later reads of the grid work
            ' on this same data.
            dgvview.DataSource = rs.sqlDT
            dgvview.Columns("ItemID").Visible = False
            dgvview.Columns("ItemCode").ReadOnly = True
            dgvview.Columns("ItemName").ReadOnly = True
            dgvview.Columns("Unit").ReadOnly = True
            dgvview.Columns("BatchUnique").ReadOnly = True
            dgvview.Columns("PLUNumber").ReadOnly = True
            ' Column i of the price list supplies the header from Pricelist(i,0), and a nonzero
            ' Pricelist(i,2) shows the column. Srate1 uses the business amount format; the others
            ' use "n" plus the decimal setting, so 2 gives "n2", for example 1,234.50.
            dgvview.Columns("Srate1").HeaderText = DCSApp.Pricelist(0, 0).ToString
            dgvview.Columns("Srate1").Visible = (Val(DCSApp.Pricelist(0, 2)) <> 0)
            dgvview.Columns("Srate1").DefaultCellStyle.Format = DCSApp.GBizAmt
            dgvview.Columns("Srate1").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvview.Columns("Srate2").HeaderText = DCSApp.Pricelist(1, 0).ToString
            dgvview.Columns("Srate2").Visible = (Val(DCSApp.Pricelist(1, 2)) <> 0)
            dgvview.Columns("Srate2").DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            dgvview.Columns("Srate2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvview.Columns("Srate3").HeaderText = DCSApp.Pricelist(2, 0).ToString
            dgvview.Columns("Srate3").Visible = (Val(DCSApp.Pricelist(2, 2)) <> 0)
            dgvview.Columns("Srate3").DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            dgvview.Columns("Srate3").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvview.Columns("Srate4").HeaderText = DCSApp.Pricelist(3, 0).ToString
            dgvview.Columns("Srate4").Visible = (Val(DCSApp.Pricelist(3, 2)) <> 0)
            dgvview.Columns("Srate4").DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            dgvview.Columns("Srate4").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvview.Columns("Srate5").HeaderText = DCSApp.Pricelist(4, 0).ToString
            dgvview.Columns("Srate5").Visible = (Val(DCSApp.Pricelist(4, 2)) <> 0)
            dgvview.Columns("Srate5").DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            dgvview.Columns("Srate5").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvview.Columns("Srate5").HeaderText = DCSApp.Pricelist(4, 0).ToString

            ' Stock purchase and cost rates are read-only, and Prate is highlighted in cyan.
            dgvview.Columns("Prate").ReadOnly = True
            dgvview.Columns("Prate").DefaultCellStyle.BackColor = System.Drawing.Color.Cyan
            dgvview.Columns("Prate").DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            dgvview.Columns("Prate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvview.Columns("Prate").HeaderText = "StockPrate"
            dgvview.Columns("Crate").ReadOnly = True
            dgvview.Columns("Crate").HeaderText = "StockCrate"
            dgvview.Columns("Crate").DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            dgvview.Columns("Crate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvview.Columns("Crate").HeaderText = "StockCrate"

            ' With price lists switched off, columns 2 to 5 are hidden whatever Pricelist says;
            ' Srate1 still follows its Pricelist flag.
            If DCSApp.BlnPriceList = False Then
                dgvview.Columns("Srate2").Visible = False
                dgvview.Columns("Srate3").Visible = False
                dgvview.Columns("Srate4").Visible = False
                dgvview.Columns("Srate5").Visible = False
            End If
            dgvview.Columns("MRP").DefaultCellStyle.Format = "n" & DCSApp.Gdecimal
            dgvview.Columns("MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvview.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Catch ex As Exception
            ' Any failure while loading or laying out the grid ends up in this one message.
            MsgBox(ex.Message, MsgBoxStyle.Critical, " KIndly save a entry and check again")
        End Try
    End Sub

    ''' <summary>
    ''' A single click starts editing at once, and BeginEdit(True) selects the cell's whole content.
    ''' </summary>
    Private Sub dgvview_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvview.CellClick
        dgvview.BeginEdit(True)


    End Sub

End Class
