' Builds and writes the ledger postings for a voucher form and supports the form's balance
' displays. AccountsPosting reads the saved voucher's item rows and fills the dgvAccounts grid
' with a taxable row and tax rows for each rate group. It then inserts each non-zero grid row
' through VoucherInsert. btnExcel_Click and ResaveVouchers both drive AccountsPosting;
' ResaveVouchers first loads each stored voucher with LoadWindow, because posting reads the form's
' controls. cmbLedger_SelectedIndexChanged shows the chosen ledger's balance with a Dr or Cr
' prefix, and GetOutstandingAmount builds a previous, current and total outstanding text.
Imports System.Data.SqlClient

Imports MessagingToolkit.Barcode
Imports Google.Apis.Drive.v3
Imports System.Web.Script.Serialization
Imports Gma.QrCodeNet.Encoding
Imports System.Drawing.Bitmap

Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Web
Imports System.Web.UI
Imports QRCoder
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Microsoft.Reporting.WinForms
Imports System.IO.File
Imports System.Drawing.Printing
Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    Private Sub AccountsPosting()
        ' Posting runs only when the parent voucher type is 7, 8, 9 or cCGST; any other type
        ' returns before the grid or the database is touched.
        If mytrans.MParentVchTypeID = 7 Or mytrans.MParentVchTypeID = 8 Or mytrans.MParentVchTypeID = 9 Or mytrans.MParentVchTypeID = cCGST Then
        Else
            Return
        End If
        ' Any exception ends posting silently, and rows already inserted stay in place.
        Try
            Dim DrI As New sqlControl
            ' Sums the saved item rows of the current voucher, whose id is held in txtVchNo.Tag,
            ' for each combination of tax rates, item ledger and header ledger. The header ledger
            ' becomes the debit side and the item ledger the credit side of the rows built below.
            DrI.Open("SELECT        TOP (100) PERCENT tblAccVoucherItem.TaxPer, SUM(tblAccVoucherItem.TaxAmount) AS TaxAmount, SUM(tblAccVoucherItem.ITaxableAmount) AS ITaxableAmount, " _
                               & "SUM(tblAccVoucherItem.INetAmount) AS INetAmount, tblAccVoucherItem.CGSTTaxPer, SUM(tblAccVoucherItem.CGSTTaxAmt) AS CGSTTaxAmt, " _
                               & "tblAccVoucherItem.SGSTTaxPer, SUM(tblAccVoucherItem.SGSTTaxAmt) AS SGSTTaxAmt, tblAccVoucherItem.IGSTTaxPer, SUM(tblAccVoucherItem.IGSTTaxAmt) AS IGSTTaxAmt, " _
                               & "tblAccVoucherItem.LID AS CreditID, tblAccVoucher.ACCLedgerID AS DebitID, tblLedger_1.LAliasName AS DebitLedger, dbo.tblLedger.LAliasName AS Creditledger " _
                               & "FROM            dbo.tblAccVoucherItem AS tblAccVoucherItem INNER JOIN " _
                                         & "dbo.tblAccVoucher AS tblAccVoucher ON tblAccVoucherItem.InvID = tblAccVoucher.InvId INNER JOIN " _
                                         & " dbo.tblLedger AS tblLedger_1 ON tblAccVoucher.ACCLedgerID = tblLedger_1.LID INNER JOIN " _
                                         & " dbo.tblLedger ON tblAccVoucherItem.LID = dbo.tblLedger.LID " _
                                         & " WHERE(tblAccVoucherItem.InvID = " & Val(txtVchNo.Tag) & ") GROUP BY tblAccVoucherItem.TaxPer, tblAccVoucherItem.SGSTTaxPer, " _
                               & "tblAccVoucherItem.IGSTTaxPer, tblAccVoucherItem.CGSTTaxPer, tblAccVoucherItem.LID, " _
                               & "tblAccVoucher.ACCLedgerID, tblLedger_1.LAliasName,  dbo.tblLedger.LAliasName ORDER BY IGSTTaxAmt ")

            ' The grid is rebuilt on every call, so the posting loop sees only the rows built in
            ' this run.
            dgvAccounts.Rows.Clear()
            Dim TmpDRAmount, TmpCrAmount As Double
            Dim TmpDRLID As Long
            Dim TmpCRLID As Integer
            ' IsSales defaults to True, so cboDrCr text other than DEBIT or CREDIT is treated like
            ' DEBIT.
            Dim IsSales As Boolean = True
            If cboDrCr.Text.ToUpper = "DEBIT" Then
                IsSales = True
            ElseIf cboDrCr.Text.ToUpper = "CREDIT" Then
                IsSales = False
            End If
            Dim Dre As New sqlControl
            Dim TmpTaxledgerID As Long = 0
            Dim Tmpledger As String = ""
            ' Only SALES or PURCHASE tax ledgers are loaded, and TaxParameter comes back with the
            ' IGST rate appended; the Find calls below search that combined text.
            If IsSales Then
                Dre.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='SALES'   ORDER BY LID DESC")
            Else
                Dre.Open("SELECT   [LID]       ,[LName]       ,[LAliasName]      ,[GroupName]      ,IGSTTaxPer, TaxParameter  + cast(IGSTTaxPer as varchar(50)) as TaxParameter   FROM [tblLedger] WHERE TaxParameter <>'DEFAULT' and TaxParameterType='PURCHASE'   ORDER BY LID DESC")
            End If

            Dim TmpTAXID As String
            Dim TmpTaxableAMount As Double
            While Not DrI.eof
                ' Rewinds so that each Find searches the whole ledger list again for this rate
                ' group.
                Dre.MoveFirst()
                TmpTAXID = DrI("TaxPer")
                TmpTaxableAMount = Val(DrI("iTaxableAmount"))
                ' Falls back to the net amount when no taxable amount was stored.
                If TmpTaxableAMount = 0 Then TmpTaxableAMount = Val(DrI("INetAmount"))
                'Key ,Tax,Amount,DID,D name,C ID,C Name
                Dim aRow As String() = New String() {"VATTaxable", TmpTAXID, TmpTaxableAMount, DrI("debitID"), DrI("DebitLedger"), DrI("CreditID"), DrI("CreditLedger")}
                dgvAccounts.Rows.Add(aRow)
                ' Tax mode item data 1 posts a single tax row, found by TAX plus the rate. Any
                ' other mode posts an IGST row, or an SGST/CGST pair, depending on whether
                ' dgv.GetValue(14) is INTERSTATE.
                If cmbTaxMode.ItemDataString(cmbTaxMode.SelectedIndex) = 1 Then

                    TmpTAXID = Val(DrI("Taxper"))
                    Dre.Find("TaxParameter", "TAX" & TmpTAXID, True, False, -1)
                    ' When Find ends at eof, Tmpledger and TmpTaxledgerID keep the values of the
                    ' previous match, or 0 and empty on the first pass, and the row is added with
                    ' them.
                    If Not Dre.eof Then
                        Tmpledger = Dre("LaliasName")
                        TmpTaxledgerID = Dre("lid")
                    End If
                    aRow = New String() {"VATTax", TmpTAXID, DrI("TaxAmount"), DrI("debitID"), DrI("DebitLedger"), TmpTaxledgerID, Tmpledger}
                    dgvAccounts.Rows.Add(aRow)
                Else
                    If dgv.GetValue(14).ToString = "INTERSTATE" Then
                        TmpTAXID = Val(DrI("IGSTTaxPer"))
                    Else
                        TmpTAXID = Val(DrI("SGSTTaxPer"))
                    End If

                    If dgv.GetValue(14).ToString = "INTERSTATE" Then
                        Dre.Find("TaxParameter", "TAXIGST" & TmpTAXID, True, False, -1)
                        If Not Dre.eof Then
                            Tmpledger = Dre("LaliasName")
                            TmpTaxledgerID = Dre("lid")
                        End If
                        aRow = New String() {"IGSTTax", TmpTAXID, DrI("TaxAmount"), DrI("debitID"), DrI("DebitLedger"), TmpTaxledgerID, Tmpledger}
                        dgvAccounts.Rows.Add(aRow)
                    Else
                        Dre.Find("TaxParameter", "TAXSGST" & TmpTAXID, True, False, -1)
                        If Not Dre.eof Then
                            Tmpledger = Dre("LaliasName")
                            TmpTaxledgerID = Dre("lid")
                        End If
                        ' Intrastate tax is split evenly between the SGST and CGST rows, and both
                        ' ledgers are looked up with the SGST rate; a TaxAmount of 18 gives 9 on
                        ' each row.
                        aRow = New String() {"SGSTTax", TmpTAXID, DrI("TaxAmount") * 0.5, DrI("debitID"), DrI("DebitLedger"), TmpTaxledgerID, Tmpledger}
                        dgvAccounts.Rows.Add(aRow)
                        Dre.Find("TaxParameter", "TAXCGST" & TmpTAXID, True, False, -1)
                        If Not Dre.eof Then
                            Tmpledger = Dre("LaliasName")
                            TmpTaxledgerID = Dre("lid")
                        End If
                        aRow = New String() {"CGSTTax", TmpTAXID, DrI("TaxAmount") * 0.5, DrI("debitID"), DrI("DebitLedger"), TmpTaxledgerID, Tmpledger}
                        dgvAccounts.Rows.Add(aRow)
                    End If
                End If


                DrI.MoveNext()


            End While

            ' In edit mode the voucher's earlier postings of this type are deleted first, so the
            ' inserts below replace them rather than add to them.
            If mytrans.BlnEditMode Then
                DrI.Execute(" Delete from tblvoucher where refID=" & Val(txtVchNo.Tag) & " and vchtypeID =" & mytrans.MVchTypeID)
            Else

            End If

            For Ctr = 0 To dgvAccounts.RowCount - 1
                ' Rows with a zero amount post nothing.
                If Val(dgvAccounts.Item("Amount", Ctr).Value) = 0 Then Continue For
                ' For sales the grid ledgers are used as they stand, and a positive amount goes to
                ' the debit side: 100 gives Dr 100 and Cr 0, while -40 gives Cr 40.
                If IsSales = True Then
                    TmpCRLID = Val(dgvAccounts.Item("CrLID", Ctr).Value)
                    TmpDRLID = Val(dgvAccounts.Item("DrLID", Ctr).Value)
                    If Val(Val(dgvAccounts.Item("Amount", Ctr).Value)) > 0 Then
                        TmpDRAmount = Val(dgvAccounts.Item("Amount", Ctr).Value)
                        TmpCrAmount = 0.0
                    Else
                        TmpCrAmount = Math.Abs(Val(dgvAccounts.Item("Amount", Ctr).Value))
                        TmpDRAmount = 0.0
                    End If

                Else
                    ' For the other direction the two ledgers swap and the sign rule inverts: 100
                    ' gives Cr 100 and Dr 0, while -40 gives Dr 40.
                    TmpCRLID = Val(dgvAccounts.Item("DrLID", Ctr).Value)
                    TmpDRLID = Val(dgvAccounts.Item("CrLID", Ctr).Value)
                    If Val(Val(dgvAccounts.Item("Amount", Ctr).Value)) < 0 Then
                        TmpDRAmount = Math.Abs(Val(dgvAccounts.Item("Amount", Ctr).Value))
                        TmpCrAmount = 0.0
                    Else
                        TmpCrAmount = Math.Abs(Val(dgvAccounts.Item("Amount", Ctr).Value))
                        TmpDRAmount = 0.0
                    End If

                End If

                Dim TmpStatus As Integer = 0
                ' Status is 0 only for Collected; any other cmbStatus text posts as 1.
                If cmbStatus.Text = "Collected" Then
                    TmpStatus = 0
                Else
                    TmpStatus = 1
                End If
                If TmpCrAmount <> 0 Or TmpDRAmount <> 0 Then
                    Dim Vchdate As Date = dtpVchDate.Value
                    ' Posts on the effective date when the transaction flag is set, otherwise on
                    ' the voucher date; the date is formatted dd/MMM/yyyy for the insert.
                    If mytrans.BLNPOSTONEFFECTIVEDATE Then
                        Vchdate = DtpEffectiveDate.Value
                    Else
                        Vchdate = dtpVchDate.Value
                    End If
                    ' Makes one insert per row, with the current time, cost centre, staff,
                    ' prefixed voucher number and narration. A False return shows a message, but
                    ' the loop goes on with the next row.
                    If VoucherInsert(cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex), mytrans.MVchTypeID, Format(Vchdate, "dd/MMM/yyyy"), Date.Now.ToLongTimeString.ToString, Val(TmpDRLID.ToString), Val(TmpCRLID.ToString), Val(txtVchNo.Tag), txtvchnoPrefix.Text & txtVchNo.Text, "", Val(TmpCrAmount), TmpDRAmount, 0, cmbStaff.ItemData(cmbStaff.SelectedIndex), TmpStatus, 0, False, txtNarration.Text, "") = False Then
                        MsgBox("failed to update accounts " & DrI.RecordCount)
                    End If
                End If
            Next


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every click reposts the voucher to the database before the accounts panel is toggled, so the
    ''' panel shows freshly built grid rows.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs)
        AccountsPosting()
        If (panelAccounts.Visible = False) Then
            panelAccounts.BringToFront()
            panelAccounts.Visible = True
        Else
            panelAccounts.SendToBack()
            panelAccounts.Visible = False
        End If
    End Sub
    Private Sub lblEmail_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub cbotaxType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbotaxType.SelectedIndexChanged

    End Sub

    Private Sub tlpPrint_Paint(sender As Object, e As PaintEventArgs) Handles tlpPrint.Paint

    End Sub

    Private Sub DGVItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVItem.CellContentClick

    End Sub

    Private Sub cmbLedger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLedger.SelectedIndexChanged
        ' Empty ledger text leaves the balance label unchanged.
        If cmbLedger.Text = "" Or cmbLedger.Text = String.Empty Then Exit Sub
        Try
            lblLedgerBalance.Text = 0
            ' The label is reset to 0 before a negative item data value exits.
            If cmbLedger.ItemData(cmbLedger.SelectedIndex) < 0 Then Exit Sub
            Dim TmpBalance As Decimal = 0.0

            Dim TmpCC As Integer = 0
            Try
                ' The cost centre is 0 when none is chosen, and 1 if reading its item data throws.
                If cmbCostCentre.Text = "" Then
                Else
                    TmpCC = cmbCostCentre.ItemData(cmbCostCentre.SelectedIndex)
                End If
            Catch ex As Exception
                TmpCC = 1
            End Try

            Dim TmpStrSql As String = ""
            Dim Tmp As String

            Dim TmpledgerID As Integer = 0
            Dim Sqly As New sqlControl
            ' Looks up the selected ledger only within AccountGroupID 10. A match selects the
            ' database balance-function path below, and a miss reads VwLedgerBalance instead.
            Dim TmpLedger As String = GetTableValue("tblLedger", "LID", " where  AccountGroupID =10 and LID='" & cmbLedger.ItemData(cmbLedger.SelectedIndex) & "'")
            If TmpLedger = "" Then
            Else
                TmpledgerID = TmpLedger
            End If
            If Not Val(TmpledgerID > 0) = False Then
                Tmp = CreateAutoViewLedgerCustOpening(DCSApp.FyStartDate, Date.Now, Val(TmpledgerID))
                ' The function's balance is rounded in SQL to DCSApp.Gdecimal places; TOP 1
                ' against tblLedger returns it as a single row.
                TmpStrSql = " SELECT  top 1 round(CONVERT(float, dbo.getCurrentBalanceCust(" & Val(TmpledgerID) & "," & TmpCC & "))," & DCSApp.Gdecimal & ") as CurrentBalance FROM tblLedger "
                Dim Sqld1 As New sqlControl
                Sqld1.Open(TmpStrSql)
                TmpBalance = IIf(IsDBNull(Sqld1("CurrentBalance")), 0, Sqld1("CurrentBalance"))
            Else
                Sqly.Open("Select * from VwLedgerBalance where activestatus =1  and LedgerID='" & cmbLedger.ItemData(cmbLedger.SelectedIndex) & "'")
                ' On either path a null balance counts as 0, and only active rows are read from
                ' the view.
                TmpBalance = IIf(IsDBNull(Sqly("CurrentBalance")), 0, Sqly("CurrentBalance"))

            End If

            lblLedgerBalance.Text = Format(Val(TmpBalance), DCSApp.GBizAmt)
            Dim dr2 As New sqlControl
            If Not dr2.eof Then
                lblLedgerBalance.Font = New Drawing.Font(My.Settings.FontName, 7, FontStyle.Bold)

                ' The sign picks the prefix and the absolute value is shown in DCSApp.GBizAmt
                ' format: 250 becomes Dr 250 and -250 becomes Cr 250, while zero shows as Cr.
                If Val(lblLedgerBalance.Text) > 0 Then
                    If Not Val(TmpledgerID > 0) = False Then

                        lblLedgerBalance.Text = "Dr " & Format(Math.Abs(Val(lblLedgerBalance.Text)), DCSApp.GBizAmt)
                    Else

                        lblLedgerBalance.Text = "Dr " & Format(Math.Abs(Val(lblLedgerBalance.Text)), DCSApp.GBizAmt)
                    End If
                Else
                    If Not Val(TmpledgerID > 0) = False Then
                        lblLedgerBalance.Text = "Cr " & Format(Math.Abs(Val(lblLedgerBalance.Text)), DCSApp.GBizAmt)

                    Else
                        lblLedgerBalance.Text = "Cr " & Format(Math.Abs(Val(lblLedgerBalance.Text)), DCSApp.GBizAmt)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Reposts every non-cancelled, non-held voucher of one type; with blnMObileSynch, only rows
    ''' whose SystemName is null are included.
    ''' </summary>
    Public Sub ResaveVouchers(VchtypeID As Long, ParentVchTypeID As Long, Optional blnMObileSynch As Boolean = False)

        ' An exception stops the loop and shows its message, and vouchers already processed stay
        ' reposted.
        Try
            Dim DrM As New sqlControl
            Dim Drs As New sqlControl
            SetWindow(ParentVchTypeID)
            Dim tmp As String = ""
            If blnMObileSynch = True Then
                tmp = " and SystemName IS NULL "
            End If

            DrM.Open("Select *  from " & StrMastertableName & " where CANCeLLED =0 AND BLNHOLD=0 AND VchTypeID=" & VchtypeID & tmp)
            frmProgress.Show()
            While Not DrM.eof
                ' The voucher must be loaded into the form first, because AccountsPosting reads
                ' the voucher id, combo boxes and dates from the form's controls.
                LoadWindow("", True, DrM("INvID"), "", True, VchtypeID, ParentVchTypeID, -1, False)
                Me.Focus()
                ' Old postings are removed for each voucher here, not only in edit mode, so
                ' repeated resaves do not stack entries.
                Drs.Execute("Delete from tblvoucher where refid=" & Val(DrM("INvID")) & " and vchtypeID=" & VchtypeID)
                AccountsPosting()
                ' The progress window shows the number of the voucher just reposted.
                frmProgress.lblStatus.Text = DrM("inVnO")
                frmProgress.changeprgValue(0)
                DrM.MoveNext()

            End While
            frmProgress.Close()
            MsgBox("Finished. ")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try


    End Sub

    ''' <summary>
    ''' Each hover handler sets its button's tooltip text when the pointer rests on it.
    ''' </summary>
    Private Sub btnPartyNew_MouseHover(sender As Object, e As EventArgs) Handles btnPartyNew.MouseHover
        ToolTip1.SetToolTip(btnPartyNew, "Click here To Create New Party")
    End Sub

    Private Sub btnPartyEdit_MouseHover(sender As Object, e As EventArgs) Handles btnPartyEdit.MouseHover
        ToolTip1.SetToolTip(btnPartyEdit, "Click here to edit the party")
    End Sub

    Private Sub btnPrevious_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(btnPrevious, "Click here to open prvious Voucher")
    End Sub

    Private Sub btnNext_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(btnNext, "Click here to open next Voucher")
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(btnSearch, "Click here to open search window of available vouchers")
    End Sub

    Private Sub btnsettings_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(btnSettings, "Click here to change any settings of this voucher")
    End Sub

    Private Sub btnTestPrint1_MouseHover(sender As Object, e As EventArgs) Handles btnTestPrint1.MouseHover
        ToolTip1.SetToolTip(btnTestPrint1, "Click here test the selected print scheme1")
    End Sub

    Private Sub btnTestPrint2_MouseHover(sender As Object, e As EventArgs) Handles btnTestPrint2.MouseHover
        ToolTip1.SetToolTip(btnTestPrint2, "Click here test the selected print scheme2")
    End Sub

    Private Sub btnCloseprintSettings_MouseHover(sender As Object, e As EventArgs) Handles btnCloseprintSettings.MouseHover
        ToolTip1.SetToolTip(btnCloseprintSettings, "Click here to close print settings window")
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.SetToolTip(btnSave, "Click here to save this voucher.F5 is the keyboard shortcut")
    End Sub

    Private Sub btnPrint_MouseHover(sender As Object, e As EventArgs) Handles btnPrint.MouseHover
        ToolTip1.SetToolTip(btnPrint, "Click here to print this voucher.F6 is the keyboard shortcut")
    End Sub

    Private Sub btnCancel_MouseHover(sender As Object, e As EventArgs) Handles btnCancel.MouseHover
        ToolTip1.SetToolTip(btnCancel, "Click here to cancel this voucher.F7 is the keyboard shortcut")
    End Sub

    Private Sub btnRefresh_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(btnRefresh, "Click here to refresh content of this voucher.F8 is the keyboard shortcut")
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles WindowClose.MouseHover
        ToolTip1.SetToolTip(WindowClose, "Click here to close this voucher.ESC is the keyboard shortcut")
    End Sub

    Private Sub btnFill_MouseHover(sender As Object, e As EventArgs) Handles btnFill.MouseHover
        ToolTip1.SetToolTip(btnFill, "Click here")
    End Sub

    ''' <summary>
    ''' Returns a three-line text of previous balance, this voucher's amount and total outstanding,
    ''' or an empty string on any exception.
    ''' </summary>
    Private Function GetOutstandingAmount() As String
        Try

            Dim SqlPendingbill As New sqlControl
            ' TmpLedgerID is fixed at 102, so the check below passes and the balance query runs.
            Dim TmpLedgerID As Long = 102
            Dim TmpOutstandingLedgerString As String = ""
            ' The subquery takes a ledger of this voucher, from the header or the items, that
            ' belongs to AccountGroupID 10 or 11; TOP 1 keeps a single id when both match.
            TmpOutstandingLedgerString = "SELECT        TOP (1) ACCLedgerID " _
                                   & "FROM   (SELECT        dbo.tblAccVoucher.ACCLedgerID FROM            dbo.tblAccVoucher INNER JOIN " _
                                                             & " dbo.tblLedger ON dbo.tblAccVoucher.ACCLedgerID = dbo.tblLedger.LID " _
                                                             & " WHERE    invID =" & Val(txtVchNo.Tag) & " and    (dbo.tblLedger.AccountGroupID IN (10, 11))   " _
                    & " UNION " _
                                                         & "Select dbo.tblAccVoucherItem.LID FROM            dbo.tblAccVoucherItem INNER JOIN " _
                       & "dbo.tblLedger AS tblLedger_1 ON dbo.tblAccVoucherItem.LID = tblLedger_1.LID " _
                                   & " WHERE   invID =" & Val(txtVchNo.Tag) & " and        (tblLedger_1.AccountGroupID IN (10, 11))) AS derivedtbl_1"
            If TmpLedgerID > 101 Then

                ' The previous balance is the debit-minus-credit total for that ledger up to the
                ' voucher date, excluding this voucher's own postings so they are not counted
                ' twice.
                SqlPendingbill.Open("SELECT sum([AmountD] - [AmountC]) as Balance " _
                                    & " FROM [tblVoucher] where DrLID in (" & TmpOutstandingLedgerString & ") and VchDate <='" & Format(dtpVchDate.Value, "dd/MMM/yyyy") & "' and  not  (RefID  = " & Val(txtVchNo.Tag) & " and vchtypeID=" & mytrans.MVchTypeID & ") ")
                If Not SqlPendingbill.eof Then

                    ' For voucher type 7 the current amount reduces the outstanding, otherwise it
                    ' adds to it: a previous balance of 1000 and lblBalance of 300 give 700 for
                    ' type 7 and 1300 for other types.
                    If mytrans.MVchTypeID = "7" Then
                        GetOutstandingAmount = "Previous Balance :" & Format(Val(SqlPendingbill("Balance")), DCSApp.GBizAmt) & vbNewLine & "Current  Receipt :" & Format(Val(lblBalance.Text), DCSApp.GBizAmt) & vbNewLine & "TotalOutstanding :" & Format((Val(SqlPendingbill("Balance")) - Format(Val(lblBalance.Text), DCSApp.GBizAmt)), DCSApp.GBizAmt)

                    Else
                        GetOutstandingAmount = "Previous Balance :" & Format(Val(SqlPendingbill("Balance")), DCSApp.GBizAmt) & vbNewLine & "Current  Receipt :" & Format(Val(lblBalance.Text), DCSApp.GBizAmt) & vbNewLine & "TotalOutstanding :" & Format((Val(SqlPendingbill("Balance")) + Format(Val(lblBalance.Text), DCSApp.GBizAmt)), DCSApp.GBizAmt)

                    End If

                End If
            Else
                GetOutstandingAmount = ""
            End If

        Catch ex As Exception
            GetOutstandingAmount = ""
        End Try

    End Function


    Private Sub dgvCalculation_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCalculation.CellContentClick

    End Sub

End Class
