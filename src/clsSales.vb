' Keeps the state of a sales voucher and manages its extra-charges grid, dgvExtraCharges, which
' lists supplier and expense ledgers with taxable, tax and total amounts. InsertDeleteExtraCosts
' adds the grid columns on every call, then does one of three things: it loads stored charges for
' an invoice, deletes them, or writes the grid rows to tblExtraCharges. The running totals ECtax,
' ECtaxable and ECtotal link these steps. A load accumulates them, and a save goes ahead only when
' ECtotal is positive. Loading and deleting filter by mytrans.MVchTypeID and the InvID argument,
' while inserted rows are keyed by the public fields vchtypeID, CCID and MaxID.
Partial Public Class clsSalesDetails
    ''' <summary>
    ''' Supplies MVchTypeID, which filters both the load query and the delete statement.
    ''' </summary>
    Dim mytrans As mdlVouchertype.transSettings
    ''' <summary>
    ''' Running sums of the Tax, Taxable and Total columns. They are reset to zero and rebuilt row
    ''' by row each time the grid is loaded.
    ''' </summary>
    Dim ECtax As Double
    Dim ECtaxable As Double
    Dim ECtotal As Double
    ''' <summary>
    ''' Written into the InvID column of each inserted extra-charge row in place of the InvID
    ''' argument.
    ''' </summary>
    Public MaxID As Long
    Public LAliasName As String
    Public CCID As Long
    Public Taxable As Double
    Public vchtypeID As Long
    Public RefNo As String

    ''' <summary>
    ''' blnLoadGrid takes precedence over Blndelete. When loading, the delete flag is ignored.
    ''' Otherwise Blndelete chooses between deleting the voucher's stored charges and inserting the
    ''' current grid rows. Any exception from the column setup, the query or the inserts is caught
    ''' and discarded, so the caller gets no signal that a step failed.
    ''' </summary>
    Private Sub InsertDeleteExtraCosts(Blndelete As Boolean, ByRef InvID As Long, blnLoadGrid As Boolean)

        Try
            ' Each column's Name matches its DataPropertyName. The loading and saving code finds
            ' cells through Columns("SupplierName") and similar lookups, so these names must not
            ' change.
            Dim CID As System.Windows.Forms.DataGridViewTextBoxColumn
            CID = New System.Windows.Forms.DataGridViewTextBoxColumn()
            CID.HeaderText = "SupplierName"
            CID.DataPropertyName = "SupplierName"
            CID.HeaderText = "SupplierName"
            CID.Name = "SupplierName"
            CID.ReadOnly = False
            CID.MinimumWidth = 100
            CID.SortMode = DataGridViewColumnSortMode.NotSortable
            CID.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Me.dgvExtraCharges.Columns.Add(CID)

            Dim DrLID As System.Windows.Forms.DataGridViewTextBoxColumn
            DrLID = New System.Windows.Forms.DataGridViewTextBoxColumn()
            DrLID.HeaderText = "ExpenseLedger"
            DrLID.DataPropertyName = "ExpenseLedger"
            DrLID.HeaderText = "ExpenseLedger"
            DrLID.Name = "ExpenseLedger"
            DrLID.MinimumWidth = 100
            DrLID.ReadOnly = False
            DrLID.SortMode = DataGridViewColumnSortMode.NotSortable
            DrLID.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Me.dgvExtraCharges.Columns.Add(DrLID)

            Dim DocNo As System.Windows.Forms.DataGridViewTextBoxColumn
            DocNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
            DocNo.HeaderText = "DocumentNo"
            DocNo.DataPropertyName = "DocumentNo"
            DocNo.HeaderText = "DocumentNo"
            DocNo.Name = "DocumentNo"
            DocNo.ReadOnly = False
            DocNo.SortMode = DataGridViewColumnSortMode.NotSortable
            DocNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Me.dgvExtraCharges.Columns.Add(DocNo)

            Dim RefNo As System.Windows.Forms.DataGridViewTextBoxColumn
            RefNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
            RefNo.HeaderText = "RefNo"
            RefNo.DataPropertyName = "RefNo"
            RefNo.HeaderText = "RefNo"
            RefNo.Name = "RefNo"
            RefNo.ReadOnly = False
            RefNo.SortMode = DataGridViewColumnSortMode.NotSortable
            RefNo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Me.dgvExtraCharges.Columns.Add(RefNo)


            Dim VatType As System.Windows.Forms.DataGridViewTextBoxColumn
            VatType = New System.Windows.Forms.DataGridViewTextBoxColumn()
            VatType.HeaderText = "VatType"
            VatType.DataPropertyName = "VatType"
            VatType.HeaderText = "VatType"
            VatType.Name = "VatType"
            VatType.ReadOnly = False
            VatType.SortMode = DataGridViewColumnSortMode.NotSortable
            VatType.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Me.dgvExtraCharges.Columns.Add(VatType)


            Dim Tax As System.Windows.Forms.DataGridViewTextBoxColumn
            Tax = New System.Windows.Forms.DataGridViewTextBoxColumn()
            Tax.HeaderText = "Taxable"
            Tax.DataPropertyName = "Taxable"
            Tax.HeaderText = "Taxable"
            Tax.Name = "Taxable"
            Tax.ReadOnly = False
            Tax.SortMode = DataGridViewColumnSortMode.NotSortable
            Tax.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Me.dgvExtraCharges.Columns.Add(Tax)

            Dim TaxAmt As System.Windows.Forms.DataGridViewTextBoxColumn
            TaxAmt = New System.Windows.Forms.DataGridViewTextBoxColumn()
            TaxAmt.HeaderText = "Tax"
            TaxAmt.DataPropertyName = "Tax"
            TaxAmt.HeaderText = "Tax"
            TaxAmt.Name = "Tax"
            TaxAmt.ReadOnly = False
            TaxAmt.SortMode = DataGridViewColumnSortMode.NotSortable
            TaxAmt.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Me.dgvExtraCharges.Columns.Add(TaxAmt)

            Dim NetAmount As System.Windows.Forms.DataGridViewTextBoxColumn
            NetAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
            NetAmount.HeaderText = "Total"
            NetAmount.DataPropertyName = "Total"
            NetAmount.HeaderText = "Total"
            NetAmount.Name = "Total"
            ' Total is the only read-only data column. Users edit Taxable and Tax, but Total comes
            ' from the database on load.
            NetAmount.ReadOnly = True
            NetAmount.SortMode = DataGridViewColumnSortMode.NotSortable

            NetAmount.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Me.dgvExtraCharges.Columns.Add(NetAmount)

            Dim BtnDel As New DataGridViewButtonColumn
            BtnDel.Width = 10
            BtnDel.UseColumnTextForButtonValue = True
            BtnDel.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            BtnDel.FlatStyle = FlatStyle.Standard

            BtnDel.CellTemplate.Style.BackColor = Color.Red
            BtnDel.Text = "X"
            BtnDel.Name = "ButtonDeleteColumn"
            BtnDel.HeaderText = "Delete"

            ' Inserting at ColumnCount puts the delete button after all the data columns.
            dgvExtraCharges.Columns.Insert(dgvExtraCharges.ColumnCount, BtnDel)

            ' Used only by the delete and insert branches. The load branch opens its own
            ' connection.
            Dim cmds As sqlControl = New sqlControl(DestinationConnectionString, True)
            If blnLoadGrid Then
                Dim cmdECLedger As sqlControl = New sqlControl(DestinationConnectionString, True)
                ' Joins tblLedger twice. The tblLedger_1 alias resolves CrLID to the supplier
                ' name, and the plain join resolves DrLID to the expense ledger. A charge whose
                ' ledger ID has no match in tblLedger drops out of the result.
                Dim strRegFil As String = " SELECT    DrLID,CrLID,     dbo.tblExtraCharges.ECID, tblLedger_1.LAliasName AS SupplierName, dbo.tblLedger.LAliasName AS ExpenseLedger, dbo.tblExtraCharges.RefNo, dbo.tblExtraCharges.DocumentNo, dbo.tblExtraCharges.TaxMode, dbo.tblExtraCharges.Taxable, dbo.tblExtraCharges.Tax, dbo.tblExtraCharges.Total FROM            dbo.tblExtraCharges INNER JOIN  dbo.tblLedger AS tblLedger_1 ON dbo.tblExtraCharges.CrLID = tblLedger_1.LID INNER JOIN dbo.tblLedger ON dbo.tblExtraCharges.DrLID = dbo.tblLedger.LID WHERE        (dbo.tblExtraCharges.InvID = " & InvID & ") AND (dbo.tblExtraCharges.vchTypeID =" & mytrans.MVchTypeID & ")"
                cmdECLedger.Open(strRegFil)
                dgvExtraCharges.Rows.Clear()
                ' Totals restart from zero so that a reload replaces the earlier sums instead of
                ' adding to them.
                ECtax = "0"
                ECtaxable = "0"
                ECtotal = "0"
                With dgvExtraCharges
                    ' With the new-row placeholder off, RowCount - 1 always points at the row just
                    ' added by Rows.Add. With it on, that index would hit the empty placeholder.
                    ' It is turned back on after the loop.
                    .AllowUserToAddRows = False
                    Do While Not cmdECLedger.eof
                        .Rows.Add()
                        .Item(.Columns("SupplierName").Index, Me.dgvExtraCharges.RowCount - 1).Value = cmdECLedger("supplierName")
                        ' Each ledger cell's Tag keeps the ledger ID behind the displayed name.
                        ' The save pass reads the Tag back as ECcrlID and ECDrlID.
                        .Item(.Columns("SupplierName").Index, .RowCount - 1).Tag = cmdECLedger("CrLID")
                        .Item(.Columns("ExpenseLedger").Index, .RowCount - 1).Value = cmdECLedger("ExpenseLedger")
                        .Item(.Columns("ExpenseLedger").Index, .RowCount - 1).Tag = cmdECLedger("DrLID")
                        .Item(.Columns("DocumentNo").Index, .RowCount - 1).Value = cmdECLedger("DocumentNo")
                        .Item(.Columns("RefNo").Index, .RowCount - 1).Value = cmdECLedger("RefNo")
                        .Item(.Columns("VatType").Index, .RowCount - 1).Value = cmdECLedger("TaxMode")
                        ' Val turns a null or non-numeric value into 0 before it is formatted with
                        ' the application's amount format.
                        .Item(.Columns("Taxable").Index, .RowCount - 1).Value = Format(Val(cmdECLedger("Taxable")), DCSApp.GBizAmt)
                        .Item(.Columns("Tax").Index, .RowCount - 1).Value = Format(Val(cmdECLedger("Tax")), DCSApp.GBizAmt)
                        .Item(.Columns("Total").Index, .RowCount - 1).Value = Format(Val(cmdECLedger("Total")), DCSApp.GBizAmt)

                        ' Each total adds the formatted cell value just written. For example, two
                        ' rows with Tax 5 and 7.5 leave ECtax at 12.5.
                        ECtax = Format(Val(ECtax) + Val(.Item(.Columns("Tax").Index, .RowCount - 1).Value), DCSApp.GBizAmt)
                        ECtaxable = Format(Val(ECtaxable) + Val(.Item(.Columns("Taxable").Index, .RowCount - 1).Value), DCSApp.GBizAmt)
                        ECtotal = Format(Val(ECtotal) + Val(.Item(.Columns("Total").Index, .RowCount - 1).Value), DCSApp.GBizAmt)

                        cmdECLedger.MoveNext()
                    Loop
                    .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                    .AllowUserToAddRows = True
                End With
            Else
                If Blndelete Then
                    ' Deletes every stored charge for this voucher type and invoice, whatever the
                    ' grid currently shows.
                    cmds.Execute(" delete from tblExtraCharges where  vchTypeID=" & mytrans.MVchTypeID & "and InvID=" & InvID)
                Else
                    ' Saving stops unless the totals from a previous load are positive. With no
                    ' loaded charges, nothing is inserted even if rows were typed in.
                    If Val(ECtotal) <= 0 Then Exit Sub
                    Dim dblTaxable As Double = 0
                    Dim dblTax As Double = 0
                    Dim dblTotal As Double = 0
                    Dim ECcrlID As Integer = 0
                    Dim ECDrlID As Integer = 0
                    Dim ECrem As String = ""
                    Dim ECRefNo As String = ""
                    Dim ECVatType As String = ""
                    ' Rows.Count includes the new-row placeholder. Its empty Tags give ledger IDs
                    ' of 0, so the check below skips it.
                    For i As Integer = 0 To dgvExtraCharges.Rows.Count - 1
                        dblTax = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Tax").Index, i).Value)
                        dblTaxable = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Taxable").Index, i).Value)
                        dblTotal = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("Total").Index, i).Value)
                        ' Val of a missing Tag is 0. A row whose ledger was never chosen therefore
                        ' fails the ID test and is not saved.
                        ECcrlID = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("SupplierName").Index, i).Tag)
                        ECDrlID = Val(dgvExtraCharges.Item(dgvExtraCharges.Columns("ExpenseLedger").Index, i).Tag)
                        ECrem = dgvExtraCharges.Item(dgvExtraCharges.Columns("DocumentNo").Index, i).Value
                        ECRefNo = dgvExtraCharges.Item(dgvExtraCharges.Columns("RefNo").Index, i).Value
                        ECVatType = dgvExtraCharges.Item(dgvExtraCharges.Columns("VatType").Index, i).Value
                        ' Cells that were never filled return Nothing. Each one is replaced with
                        ' an empty string so the quote escaping below can run.
                        If ECrem Is Nothing Then ECrem = ""
                        If ECRefNo Is Nothing Then ECRefNo = ""
                        If ECVatType Is Nothing Then ECVatType = ""

                        ' A row is written only when both ledgers are set and its total is
                        ' positive. A row with a total of 0, or one missing either ledger, is
                        ' skipped silently.
                        If ECcrlID > 0 And ECDrlID > 0 And dblTotal > 0 Then
                            ' Single quotes in the three text fields are doubled so they stay
                            ' inside their SQL literals. Numeric values are concatenated as they
                            ' are.
                            cmds.Execute(" INSERT INTO [dbo].[tblExtraCharges]           ([vchTypeID]           ,[CCID]           ,[InvID]           ,[CrLID]           ,[DrLID]           ,[DocumentNo]           ,[RefNo]           ,[TaxMode]           ,[Taxable]           ,[Tax]           ,[Total])        Values           ( " & vchtypeID & "," & CCID & "," & Val(MaxID) & "," & ECcrlID & "," & ECDrlID & ",'" & ECrem.Replace("'", "''") & "','" & ECRefNo.Replace("'", "''") & "','" & ECVatType.Replace("'", "''") & "'," & dblTaxable & "," & dblTax & "," & dblTotal & ")")
                        End If

                    Next
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The Try block is empty, so calling this method does nothing and the MsgBox is never reached.
    ''' </summary>
    Public Sub Dispose()

        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
''' <summary>
''' A plain holder of public fields for one sales line, with no methods. Its fields cover item and
''' batch identity, quantities, rates, discounts, the IGST, SGST and CGST tax split, cess amounts
''' and net amounts.
''' </summary>
Public Class clsSalesItem
    Public ItemCode As String
    Public Category As String
    Public MaxID As Long
    Public itemid As Long
    Public SlNo As Long
    Public BatchCode As String
    Public Expiry As DateTime
    Public UnitId As Long
    Public SerialNos As String
    Public Qty As Double
    Public Free As Double
    Public Rate As Double
    Public MRP As Double
    Public IrateDiscPer As Double
    Public IRateDiscount As Double
    Public ItemDiscountPer As Double
    Public ItemDiscount As Double
    Public SalesItemDiscount As Double
    Public ITaxableAmount As Double
    Public TaxPer As Double
    Public TaxAmount As Double
    Public IGSTTaxAmt As Double
    Public SGSTTaxAmt As Double
    Public CGSTTaxAmt As Double
    Public INetAmount As Double
    Public RateInclusive As Integer
    Public Prate As Double
    Public CRate As Double
    Public srate1 As Double
    Public srate2 As Double
    Public srate3 As Double
    Public srate4 As Double
    Public srate5 As Double
    Public BatchUnique As String
    Public blnQtyIN As Integer
    Public Unit As String
    Public ItemStockID As Long
    Public IcessPercent As Double
    Public IcessAmt As Double
    Public IQtyCompCessPer As Double
    Public IQtyCompCessAmt As Double
    Public CGSTTaxPer As Double
    Public SGSTTaxPer As Double
    Public IGSTTaxPer As Double
    Public StockMRP As Double
    Public BaseCRate As Double
    Public BaseCrateTaxInclusive As Double
    Public InonTaxableAmount As Double
    Public IAgentCommPercent As Double
    Public StrOfferDetails As String
    Public BlnOfferItem As Integer
    ''' <summary>
    ''' Declared as Integer, like RateInclusive, blnQtyIN and BlnOfferItem, even though the names
    ''' suggest flags.
    ''' </summary>
    Public blndelete As Integer
    Public BalQty As Double
    Public GrossAmount As Double
    Public IFloodCessPer As Double
    Public iFloodCessAmt As Double
    Public CRateTaxInclusive As Double
    Public GrossValueAfterRateDiscount As Double
End Class
