''' <summary>
''' Lists cheque entries from VwChequeRegister for a date range and lets the user narrow them by
''' voucher type, cost centre, status and a search text. Load fills the three combos, adds an "All"
''' entry to each and sets both dates to the application date. Show turns the selections into SQL
''' fragments, appends them to the date condition and binds the result to the grid through Rsbind.
''' Typing in the search box filters the rows Show already loaded. Double-clicking a row opens its
''' voucher using the hidden id columns.
''' </summary>
Public Class frmChequeRegister

    ''' <summary>
    ''' Each of these four fragments is rebuilt on every Show click. Each begins with " and " so it
    ''' can follow the date condition in any order, and each is empty when its filter is blank or
    ''' "All".
    ''' </summary>
    Private StrVchType As String
    Private StrCostcenter As String
    Private strStatus As String
    Private StrChequeno As String
    Private Rs As New sqlControl
    ''' <summary>
    ''' Holds the grid's data source. The search-box filter acts on this same object, so it only
    ''' narrows rows from the last Show.
    ''' </summary>
    Private Rsbind As New sqlControl

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        Try
            ' A blank or "All" selection adds no condition. Otherwise the value stored with the
            ' selected item is used, not its displayed text.
            If CboVchType.Text <> "" And CboVchType.Text <> "All" Then
                StrVchType = " and vchtypeId = " & Trim(CboVchType.ItemData(CboVchType.SelectedIndex))
            Else
                StrVchType = ""
            End If

            If cboCostCenter.Text <> "" And cboCostCenter.Text <> "All" Then
                StrCostcenter = " and CCID = " & Trim(cboCostCenter.ItemData(cboCostCenter.SelectedIndex))
            Else
                StrCostcenter = ""
            End If

            If CboStatus.Text <> "" And CboStatus.Text <> "All" Then
                ' Doubling single quotes keeps a status containing an apostrophe a valid SQL
                ' string literal.
                strStatus = " and Status = '" & Trim(CboStatus.Text.ToString.Replace("'", "''")) & "'"
            Else
                strStatus = ""
            End If

            If Trim(Me.txtChequeNumber.Text) <> "" Then
                ' The leading and trailing % match the text anywhere in AnyWhere, so "123" also
                ' finds "A1234".
                StrChequeno = " and  AnyWhere like  '%" & Trim(Me.txtChequeNumber.Text).Replace("'", "''") & "%'"
            Else
                StrChequeno = ""
            End If

            ' The grid hides columns by position and the double-click handler reads cells 0, 1 and
            ' 2, so this select list's column order must stay fixed.
            Rsbind.Open("Select id, vchtypeid , parentid,CCID,Costcentre, [Inv No], vchtype as [Voucher Type] ,[Credit Ledger],[Debit Ledger],[Inv Date]" _
            & ",[Cheque Date],[Bill Amount],[Cheque No],[Bank Name],Status,[User Narration],anywhere " _
             & " from VwChequeRegister " _
             & "where [Cheque date] between '" & Format(dtpFromDate.Value, "dd/MMM/yyyy") & "' and '" & Format(dtpToDate.Value, "dd/MMM/yyyy") & "' " & StrChequeno & StrCostcenter & strStatus & StrVchType)

            dgvChequeDetails.DataSource = Rsbind.bsData

            ' These indexes follow the select list: id, vchtypeid, parentid, CCID, Costcentre and
            ' anywhere (16).
            dgvChequeDetails.Columns(0).Visible = False
            dgvChequeDetails.Columns(1).Visible = False
            dgvChequeDetails.Columns(2).Visible = False
            dgvChequeDetails.Columns(3).Visible = False
            dgvChequeDetails.Columns(4).Visible = False
            dgvChequeDetails.Columns(16).Visible = False

            dgvChequeDetails.Columns(5).Width = 80
        Catch ex As Exception
            MsgBox("Cheque register " & ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub


    Private Sub frmChequeReg_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = frmMDIParent.Icon
        '----------------------------------   Language Settings   --------------------------------------------
        Try
            Dim objLang As New mylanguage()
            objLang.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox("Cheque register " & ex.Message, MsgBoxStyle.Information)
        End Try
        Try
            loadcontrol(CboVchType, "Select distinct VchTypeId , VchType from tblvchtype where ParentId in (7,8,9,10) And activestatus = 1", False, False, True, False)
            ' "All" is added after loading, so Show sees it by its text and adds no condition.
            CboVchType.AddItem("All", 0, "", -1)
            CboVchType.Text = "All"
            ' Without cost centres the combo's column is shrunk to width 0 rather than removed. It
            ' still gets "All", so Show adds no cost-centre condition.
            If DCSApp.BlnCostCentre Then
                loadcontrol(cboCostCenter, "Select distinct ccid as Id , CCName from tblCostCentre", False, False, True, False)
                tlpChequeReg.ColumnStyles(1).SizeType = SizeType.Absolute
                tlpChequeReg.ColumnStyles(1).Width = 200
            Else
                tlpChequeReg.ColumnStyles(1).SizeType = SizeType.Absolute
                tlpChequeReg.ColumnStyles(1).Width = 0
            End If
            cboCostCenter.AddItem("All", 0, "", -1)
            cboCostCenter.Text = "All"

            loadcontrol(CboStatus, "Select distinct 1 as Id , Status from tblAccVoucher order by Id", False, False, True, False)
            CboStatus.AddItem("All", 0, "", -1)
            CboStatus.Text = "All"

            Dim style As New WindowStyles
            style.changewindowColor(Me)
            style.GridDefaults(dgvChequeDetails)

            ' With both dates on the application date, the first Show lists only that day's
            ' cheques.
            dtpFromDate.Value = DCSApp.AppDate
            dtpToDate.Value = DCSApp.AppDate
        Catch ex As Exception
            MsgBox("Cheque Register " & ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub


    Private Sub dgvChequeDetails_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvChequeDetails.CellDoubleClick
        Try
            ' Val turns empty or non-numeric text into 0. A VchTypeID of 0 opens nothing.
            Dim VchID As Integer = CInt(Val(dgvChequeDetails.Rows(e.RowIndex).Cells(0).Value.ToString))
            Dim VchTypeID As Integer = CInt(Val(dgvChequeDetails.Rows(e.RowIndex).Cells(1).Value.ToString))
            Dim ParentID As Integer = CInt(Val(dgvChequeDetails.Rows(e.RowIndex).Cells(2).Value.ToString))

            If VchTypeID > 0 Then
                LoadForm("", True, VchID, False, VchTypeID, ParentID, False, False, Nothing, False, Nothing, "", Date.MinValue, Date.MinValue, "", 0, "")
            End If

        Catch ex As Exception
            MsgBox("Cheque Register " & ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub


    Private Sub txtChequeNumber_TextChanged(sender As Object, e As EventArgs) Handles txtChequeNumber.TextChanged
        Try
            ' The cheque number is tried first. If that leaves the grid empty, the filter is
            ' replaced by one on AnyWhere. With blank text and an empty grid, the pattern becomes
            ' '%%'.
            If Trim(txtChequeNumber.Text) <> "" Then
                Rsbind.Filter(String.Format("[Cheque no]  like  '%{0}%' ", Trim(txtChequeNumber.Text.ToString.Replace("'", "''"))))
            End If

            If dgvChequeDetails.Rows.Count = 0 Then
                Rsbind.Filter(String.Format("AnyWhere  like  '%{0}%' ", Trim(txtChequeNumber.Text.ToString.Replace("'", "''"))))
            End If
        Catch ex As Exception
            MsgBox("Cheque register " & ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Private Sub frmChequeReg_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form the same way as the close button.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
