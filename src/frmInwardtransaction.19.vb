' Lists vouchers for conversion, hold or cancellation review in the DGVBillSearch grid and lets
' the user open or tick them. LOADCONVERTVOUCHERS rebuilds the grid columns, picks a source table
' and filter from whichever mode button is checked, runs one SQL query through sqlControl and
' copies each record into a grid row. Pressing Enter in the voucher search box reruns that load,
' using the typed text as a free-text filter. DGVBillSearch_CellClick reads the clicked row's
' InvID from column 0 and either opens the voucher through LoadForm or shows a conversion hint.
' Its fixed cell indices depend on the column order the load method creates.
Imports System.Windows.Forms
Imports System.Net.Mime.MediaTypeNames
Imports BarcodeLib.Barcode
Imports System.Math
Imports System.Data.OleDb

Partial Public Class frmInwardtransaction
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Rebuilds the bill-search grid for the current mode. searchfield adds a substring filter over
	''' several columns joined together. Vchids, a comma-separated list of InvIds, replaces the
	''' date-range and not-yet-converted filters with an explicit id list.
	''' </summary>
	Private Sub LOADCONVERTVOUCHERS(searchfield As String, Optional Vchids As String = "")
		Try
			Dim str1, str2 As String
			str1 = ""
			str2 = ""
			Dim rs As New sqlControl
			Dim OREd As String
			' Example: searchfield " INV12 " is trimmed and becomes like '%INV12%' against InvNo,
			' InvDate, MOP, Party and BillAmt run together as one string. A quote, as in O'Neil,
			' is doubled to O''Neil so the literal stays closed.
			If searchfield <> "" Then
				OREd = " and (InvNo + CAST(InvDate AS varchar(50)) + MOP + Party + CAST(BillAmt AS varchar(50)))  like '%" & Trim(searchfield).Replace("'", "''") & "%'"
			End If
			' The voucher-type combo supplies the VchtypeID in most queries, so nothing loads
			' until a type is selected.
			If cmbVchtype.SelectedIndex < 0 Then Exit Sub
			' While a selection of voucher ids is shown in lblSelectedVChIDS, a plain search
			' without ids is ignored, which keeps that selection in the grid.
			If lblSelectedVChIDS.Text <> "" And Vchids = "" Then Exit Sub
			If StrMastertableName = "" Then Exit Sub

			Try
				' Columns are dropped and recreated on every call, so their order is always InvID,
				' InvNo, InvDate, Party, BillAmount, cancelled, Hold, Processed, Show. CellClick
				' depends on this order through the indices 0 and 3.
				DGVBillSearch.Columns.Clear()

				''InvID
				Dim ColInvID As New DataGridViewTextBoxColumn
				ColInvID.HeaderText = "InvID"
				ColInvID.Width = cCoolie
				ColInvID.Name = "InvID"
				' Hidden but still filled; CellClick reads the voucher id from this cell.
				ColInvID.Visible = False
				Me.DGVBillSearch.Columns.Add(ColInvID)

				Dim COlInvNO As New DataGridViewTextBoxColumn
				COlInvNO.HeaderText = "InvNo"
				COlInvNO.Width = cCoolie
				COlInvNO.Name = "InvNo"
				Me.DGVBillSearch.Columns.Add(COlInvNO)

				Dim colinvdate As New DataGridViewTextBoxColumn
				colinvdate.HeaderText = "InvDate"
				colinvdate.Width = cCoolie
				colinvdate.Name = "InvDate"
				Me.DGVBillSearch.Columns.Add(colinvdate)

				Dim COLPARTY As New DataGridViewTextBoxColumn
				COLPARTY.HeaderText = "Party"
				COLPARTY.Width = cCoolie
				COLPARTY.Name = "Party"
				Me.DGVBillSearch.Columns.Add(COLPARTY)

				Dim COLBillAmount As New DataGridViewTextBoxColumn
				COLBillAmount.HeaderText = "BillAmount"
				COLBillAmount.Width = cCoolie
				COLBillAmount.Name = "BillAmount"
				Me.DGVBillSearch.Columns.Add(COLBillAmount)

				Dim colCancelled As New DataGridViewTextBoxColumn
				colCancelled.HeaderText = "Cancelled"
				colCancelled.Width = cCoolie
				colCancelled.Name = "cancelled"
				Me.DGVBillSearch.Columns.Add(colCancelled)

				Dim colHold As New DataGridViewTextBoxColumn
				colHold.HeaderText = "HOLD"
				colHold.Width = cCoolie
				colHold.Name = "Hold"
				Me.DGVBillSearch.Columns.Add(colHold)

				' Processed is the only column explicitly made editable, so the user can tick
				' vouchers there.
				Dim colProcessed As New DataGridViewCheckBoxColumn
				colProcessed.HeaderText = "Process"
				colProcessed.Width = cCoolie
				colProcessed.Name = "Processed"
				colProcessed.ReadOnly = False
				Me.DGVBillSearch.Columns.Add(colProcessed)

				Dim Colshow As New DataGridViewButtonColumn
				Colshow.HeaderText = "Show"
				Colshow.Width = cCoolie
				Colshow.Name = "Show"
				Me.DGVBillSearch.Columns.Add(Colshow)
				Dim StrLedger As String = ""
				If Me.txtpartySearch.Text.Trim <> "" Then
					' A party filter is added only when the party box has text and its Tag is
					' above 101. For example, Tag "150" adds " and ledgerID=150", while Tag "101"
					' or an empty Tag adds nothing.
					If Val(Me.txtpartySearch.Tag) > 101 Then
						StrLedger = " and ledgerID=" & Val(Me.txtpartySearch.Tag)
					End If
				End If

				' Only the first checked mode button is used. If none is checked, str1 stays empty
				' when it is passed to rs.Open.
				If Me.btnNotesProcessing.Checked Then
					' Without ids, only unconverted, active, unheld stock-journal vouchers dated
					' in the from/to range are listed. The join adds the name of the voucher type
					' each row was converted into.
					If Vchids = "" Then
						str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, Party, BillAmt, Cancelled, blnHold,blnconverted,tblVchType.VchType, " & _
														"ConvertedParentVchTypeID, ConvertedVchTypeID, ConvertedVchNo, ConvertedVchID " & _
														" FROM     tblStockJournal AS        tblSales LEFT OUTER JOIN " & _
														"dbo.tblVchType ON tblSales.ConvertedVchTypeID = dbo.tblVchType.VchTypeID  " & _
														" where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and  invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and " & str2 & " tblsales.VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & StrLedger & OREd & "  Order by Sortnumber Desc "
					Else
						' With an id list, the date range and the blnconverted check are dropped.
						' Vouchers that were already converted can therefore reappear, and their
						' Processed box is shown ticked.
						str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, Party, BillAmt, Cancelled, blnHold,blnconverted,tblVchType.VchType, " & _
														"ConvertedParentVchTypeID, ConvertedVchTypeID, ConvertedVchNo, ConvertedVchID " & _
														" FROM     tblStockJournal AS        tblSales LEFT OUTER JOIN " & _
														"dbo.tblVchType ON tblSales.ConvertedVchTypeID = dbo.tblVchType.VchTypeID  " & _
														" where   Cancelled=0 and blnHold =0 and  invid in(" & Vchids & ") and " & str2 & " tblsales.VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & StrLedger & OREd & "  Order by Sortnumber Desc "
					End If
					' Every row here is filtered to Cancelled=0 and blnHold=0, so those two
					' columns would only show zeros and are hidden.
					colCancelled.Visible = False
					colHold.Visible = False
					txtDeliveryNoteDetails.Visible = True
					txtOrderDetails.Visible = True

				ElseIf Me.btnOrder.Checked Then
					If Vchids = "" Then
						str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
														" FROM     tblOrder AS        tblorder  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & StrLedger & OREd & "  Order by Sortnumber Desc "
					Else
						str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
														" FROM     tblOrder AS        tblorder  where  Cancelled=0 and blnHold =0  and invid in(" & Vchids & ") and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & StrLedger & OREd & "  Order by Sortnumber Desc "
					End If
					colCancelled.Visible = False
					colHold.Visible = False
					txtDeliveryNoteDetails.Visible = True
					txtOrderDetails.Visible = True
				ElseIf Me.btnQuotation.Checked Then

					' For quotations, a parent voucher type of 15 reads from tblOrder. Any other
					' parent type reads from tblsales.
					If Me.mytrans.MParentVchTypeID = 15 Then
						If Vchids = "" Then
							str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
														" FROM     tblOrder AS        tblorder  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & StrLedger & OREd & "  Order by Sortnumber Desc "
						Else
							str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
															" FROM     tblOrder AS        tblorder  where  Cancelled=0 and blnHold =0  and invid in(" & Vchids & ") and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & StrLedger & OREd & "  Order by Sortnumber Desc "
						End If
					Else
						If Vchids = "" Then
							str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
														" FROM     tblsales AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & StrLedger & OREd & "  Order by Sortnumber Desc "
						Else
							str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
															" FROM     tblsales AS        tblSales  where  Cancelled=0 and blnHold =0 and invid in(" & Vchids & ") and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & StrLedger & OREd & "  Order by Sortnumber Desc "
						End If
					End If
					colCancelled.Visible = False
					colHold.Visible = False
				ElseIf Me.btntransform.Checked Then
					' In transform mode, the combo's string data holds the parent type, and that
					' value chooses the table. Parent types 1, 3, 0 and 18 read tblsales, 2 and 4
					' read tblPurchase, and 5, 6 and 16 read tblStockJournal. Any other value
					' leaves str1 empty. These three queries never add the party filter.
					Dim VchtypeParentID As Double = Val(Me.cmbVchtype.ItemDataString(Me.cmbVchtype.SelectedIndex))

					If (VchtypeParentID = 1 OrElse VchtypeParentID = 3 OrElse VchtypeParentID = 0 OrElse VchtypeParentID = 18) Then
						str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
												" FROM     tblsales AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & OREd & "  Order by Sortnumber Desc "
					ElseIf (VchtypeParentID = 2 OrElse VchtypeParentID = 4) Then
						str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
												" FROM     tblPurchase AS        tblPurchase  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & OREd & "  Order by Sortnumber Desc "
					ElseIf (VchtypeParentID = 5 OrElse VchtypeParentID = 6 OrElse VchtypeParentID = 16) Then
						str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate,Party, BillAmt, Cancelled, blnHold,blnconverted" & _
												" FROM     tblStockJournal AS        tblStockJournal  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =0 and invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and " & str2 & "  VchtypeID=" & Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex) & OREd & "  Order by Sortnumber Desc "
					End If
					colCancelled.Visible = False
					colHold.Visible = False
					txtDeliveryNoteDetails.Visible = False
					txtOrderDetails.Visible = False
				ElseIf Me.btnholdshow.Checked Then
					' The hold and cancelled views query the form's own master table and take the
					' voucher type from mytrans rather than from the combo. Their SELECT column
					' order differs, which is harmless because every field is read back by name.
					str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, BillAmt, Party,Cancelled, blnHold,blnconverted" & _
														" FROM     " & StrMastertableName & " AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=0 and blnHold =1 and invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and  " & str2 & "  VchtypeID=" & Me.mytrans.MVchTypeID & OREd & " and BlnHold=1 " & " Order by Sortnumber Desc "
					colCancelled.Visible = False
					' Only the flag that defines this view is shown: Hold here, Cancelled in the
					' next branch.
					colHold.Visible = True
					txtDeliveryNoteDetails.Visible = False
					txtOrderDetails.Visible = False
				ElseIf Me.btnCancelledShow.Checked Then
					str1 = "  SELECT  InvId, cast(InvNo as varchar(50)) as InvNo, InvDate, BillAmt, Party,Cancelled, blnHold,blnconverted" & _
														" FROM    " & StrMastertableName & " AS        tblSales  where isnull(blnconverted,0)=0  and Cancelled=1 and blnHold =0 and invdate between '" & Format(Me.dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(Me.dtptodate.Value, "dd/MMM/yyyy") & "' and " & str2 & "  VchtypeID=" & Me.mytrans.MVchTypeID & OREd & " and cancelled=1 " & " Order by Sortnumber Desc "
					colCancelled.Visible = True
					colHold.Visible = False
					txtDeliveryNoteDetails.Visible = False
					txtOrderDetails.Visible = False
				End If

				' Each record is written into the last grid row, and AddRow is called again before
				' the next record. As a result, a row with empty cells follows the last voucher,
				' and CellClick exits when that row is clicked.
				rs.Open(str1)
				Dim BlnNotEof As Boolean = False
				Me.AddRow(Me.DGVBillSearch)
				Do While Not rs.eof
					Me.DGVBillSearch.Item(DGVBillSearch.Columns("InvID").Index, Me.DGVBillSearch.Rows.Count - 1).Value = rs("INvID").ToString
					Me.DGVBillSearch.Item(Me.DGVBillSearch.Columns("InvNo").Index, Me.DGVBillSearch.Rows.Count - 1).Value = rs("InvNo").ToString
					' The date is stored as the raw field value rather than as a string, unlike
					' the other cells.
					Me.DGVBillSearch.Item(Me.DGVBillSearch.Columns("Invdate").Index, Me.DGVBillSearch.Rows.Count - 1).Value = rs("INvDate")
					Me.DGVBillSearch.Item(Me.DGVBillSearch.Columns("Party").Index, Me.DGVBillSearch.Rows.Count - 1).Value = rs("Party").ToString
					Me.DGVBillSearch.Item(Me.DGVBillSearch.Columns("BillAmount").Index, Me.DGVBillSearch.Rows.Count - 1).Value = rs("BillAmt").ToString
					Me.DGVBillSearch.Item(Me.DGVBillSearch.Columns("Cancelled").Index, Me.DGVBillSearch.Rows.Count - 1).Value = rs("Cancelled").ToString
					Me.DGVBillSearch.Item(Me.DGVBillSearch.Columns("Hold").Index, Me.DGVBillSearch.Rows.Count - 1).Value = rs("BlnHold").ToString
					' Val turns the converted flag into 1 or 0 for the checkbox. A NULL
					' blnconverted becomes "" through ToString, so Val gives 0 and the box is left
					' unticked.
					Me.DGVBillSearch.Item(Me.DGVBillSearch.Columns("Processed").Index, Me.DGVBillSearch.Rows.Count - 1).Value = Val(rs("blnconverted").ToString)
					Me.DGVBillSearch.Item(Me.DGVBillSearch.Columns("Show").Index, Me.DGVBillSearch.Rows.Count - 1).Value = "Show"
					Me.AddRow(Me.DGVBillSearch)
					rs.MoveNext()
					BlnNotEof = True
				Loop
				If BlnNotEof = False Then
				End If
			Catch ex As Exception
			End Try
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information)
		End Try
	End Sub


	''' <summary>
	''' Enter reloads with the typed text and no id list, so the selected-ids guard in
	''' LOADCONVERTVOUCHERS still applies.
	''' </summary>
	Private Sub txtSearchVchNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearchVchNo.KeyDown
		Try
			If e.KeyCode = Keys.Enter Then
				Me.LOADCONVERTVOUCHERS(txtSearchVchNo.Text)
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information)
		End Try
	End Sub

	Private Sub txtSearchVchNo_TextChanged(sender As Object, e As EventArgs) Handles txtSearchVchNo.TextChanged
		Try

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical)
		End Try
	End Sub

	''' <summary>
	''' Hides the search, profit, hold, print-settings, extra-details and rate-calculation panels
	''' together, so one of them can then be shown on its own.
	''' </summary>
	Private Sub hideallpanels()
		Try

			Me.panelsearch.Visible = False
			Me.panelProfit.Visible = False
			Me.panelHold.Visible = False
			Me.panelPrintSettings.Visible = False
			Me.PanelExtraDetails.Visible = False
			Me.PanelRateCalc.Visible = False
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation)
		End Try
	End Sub

	Private Sub DGVBillSearch_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVBillSearch.CellClick
		Try

			Dim i As Integer
			Dim intInvID As Integer
			Try
				' In the hold, quotation, order and cancelled views, every Processed tick is
				' cleared on each click. Ticks therefore only persist in the notes-processing and
				' transform views.
				If btnholdshow.Checked = True Or Me.btnQuotation.Checked = True Or Me.btnOrder.Checked = True Or btnCancelledShow.Checked = True Then
					For Each r In DGVBillSearch.Rows
						If r.Cells(Me.DGVBillSearch.Columns("Processed").Index).Value = True Then
							r.Cells(Me.DGVBillSearch.Columns("Processed").Index).Value = False
						End If
					Next
				End If

				i = DGVBillSearch.CurrentCell.RowIndex
				' Cell 3 is Party. It is Nothing only in the empty row the loader leaves at the
				' end of the grid, so clicks on that row do nothing.
				If IsNothing(DGVBillSearch.Rows(i).Cells(3).Value) Then Exit Sub
				' Cell 0 is the hidden InvID. Appending "" lets Val return 0 instead of failing
				' when the cell is Nothing.
				intInvID = Val(DGVBillSearch.Rows(i).Cells(0).Value & "")
				If DGVBillSearch.CurrentCell.ColumnIndex = Me.DGVBillSearch.Columns("Show").Index Then

					' The Show button opens the voucher with the combo's type text, the InvID, the
					' type id from ItemData and the parent type from ItemDataString. The remaining
					' arguments are passed as fixed defaults.
					LoadForm(Me.cmbVchtype.Text, True, intInvID, False, Val(Me.cmbVchtype.ItemData(Me.cmbVchtype.SelectedIndex)), Val(Me.cmbVchtype.ItemDataString(Me.cmbVchtype.SelectedIndex)), False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
				End If
				If DGVBillSearch.CurrentCell.ColumnIndex = Me.DGVBillSearch.Columns("Processed").Index Then
					' A DBNull checkbox value is read as 0. The result is not used further here;
					' the click only leads to a notification pointing the user to the Convert
					' button, passed the value 5000.
					Dim BlnProcessed As Long = IIf(IsDBNull(DGVBillSearch.Rows(i).Cells(Me.DGVBillSearch.Columns("Processed").Index).Value), 0, DGVBillSearch.Rows(i).Cells(Me.DGVBillSearch.Columns("Processed").Index).Value)
					NotifyIcon("Convert Assitant", "Click Convert Button to convert these vouchers processed. ", 5000)
				End If

			Catch ex As Exception
				MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			End Try
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Information)
		End Try
	End Sub


End Class
