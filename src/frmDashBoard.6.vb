' Dashboard click handlers that fill a sales-versus-purchase chart, open the shared
' customer/supplier analysis window, and launch a web page or a companion executable. The chart
' handler refreshes a summary table through a stored procedure, then queries it for a date window
' ending at the application date. The analysis and launcher handlers read their context from the
' shared DCSApp settings, so those values must be loaded before these buttons are used.
#Region "Imports"
Imports BarcodeFree
Imports System.Data.SqlClient
Imports System.EventArgs
Imports System.Drawing.Color

#End Region

Partial Public Class frmDashBoard
    Inherits System.Windows.Forms.Form


    Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox6.Click
        ' Passing an address to Process.Start hands it to the system's default handler, normally
        ' the web browser.
        System.Diagnostics.Process.Start("https://estore.example/estoretest/")
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles btnHighValueDebts.Click

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles btnSalesVsPurchase.Click
        Try
            ' The tab switch happens before the Try body can fail, so on an error the tab stays
            ' selected while the cursor is still reset.
            tbDataDisplay.SelectedIndex = 8
            Me.Cursor = Cursors.AppStarting

            Dim mfrmDate As Date
            Dim mtoDate As Date
            Dim mflgOpening As Date
            Dim strTemp, strVchNoStr As String
            ' Format yields a text date that is converted back to Date, which drops any
            ' time-of-day part.
            mfrmDate = Format(DCSApp.AppDate, "dd-MMM-yyyy")
            mtoDate = Format(DCSApp.FyStartDate, "dd-MMM-yyyy")
            mflgOpening = Format(DCSApp.AppDate, "dd-MMM-yyyy")
            ' Caps the window at twelve months: if the financial year started fifteen months
            ' before the application date, the start moves to twelve months before it.
            If DateDiff(DateInterval.Month, (mtoDate), mflgOpening) > 12 Then mtoDate = DateAdd(DateInterval.Month, -12, mflgOpening)

            Dim objsql = New sqlControl
            ' Rebuilds tblSalesVsPurchase so the query below reads current totals.
            objsql.Execute("spSalesVsPurchase '', ''")
            ' The SQL is followed by tilde-separated fields that GraphGenerated receives together
            ' with the query; the dates are inserted as text.
            strTemp = "Select left(DATENAME(month, vchdate),3) as Month, format(SalesAmt,'" & DCSApp.GBizAmt & "') as SalesAmt, format(PurchaseAmt,'" & DCSApp.GBizAmt & "') as PurchaseAmt " _
                & "FROM tblSalesVsPurchase WHERE VCHDATE BETWEEN '" & mtoDate & "' AND '" & mflgOpening & "' order by vchdate " _
                & " ~SalesAmt,PurchaseAmt~month~SalesAmt,PurchaseAmt~Sales V Purchase~Column"
            GraphGenerated(grSalesVsPurchase, strTemp, True, "", "")
            MstrDisplayType = "SalesVsPurchasse"
            Me.Cursor = Cursors.Default
            lblDisplayHeading.Text = MstrDisplayType


        Catch ex As Exception
            ' Any failure is swallowed and only the cursor is restored.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCustomerAnalysis_Click(sender As System.Object, e As System.EventArgs) Handles btnCustomerAnalysis.Click
        Me.Cursor = Cursors.WaitCursor
        Dim mAcID As Long = 0
        ' The parent is assigned before Show so the form opens inside the MDI parent.
        frmCustomerAnalysis.MdiParent = frmMDIParent
        frmCustomerAnalysis.Show()
        ' An account ID of zero is passed, with "CUSTOMER" here and "SUPPLIER" in the next handler
        ' as the only difference between the two.
        frmCustomerAnalysis.loadwindow(Val(mAcID), "CUSTOMER")
        frmCustomerAnalysis.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSupplierAnalysis_Click(sender As System.Object, e As System.EventArgs) Handles btnSupplierAnalysis.Click
        Me.Cursor = Cursors.WaitCursor
        Dim mAcID As Long = 0
        frmCustomerAnalysis.MdiParent = frmMDIParent
        frmCustomerAnalysis.Show()
        frmCustomerAnalysis.loadwindow(Val(mAcID), "SUPPLIER")
        frmCustomerAnalysis.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnComparisons_Click(sender As System.Object, e As System.EventArgs) Handles btnComparisons.Click

    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles btnFastDeadItems.Click

    End Sub

    Private Sub dgvExpiryItems_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub


    Private Sub picKeralaBiz_Click(sender As System.Object, e As System.EventArgs) Handles picKeralaBiz.Click
        Try
            Try
                ' Each value goes out as Key^^^^^value followed by ;;;;;, with spaces turned into
                ' %20 so a value never splits on a space; blnServer and UserID are appended
                ' without that replacement, and any role other than CLIENT_WITH_REGN is sent as
                ' SERVER.
                Shell("KeralaBiz.exe KeralabizUserID^^^^^" & Replace(DCSApp.KeralabizUserID, " ", "%20") & ";;;;;KeralabizAuthorizationToken^^^^^" & Replace(DCSApp.KeralabizAuthorizationToken, " ", "%20") & ";;;;;CompanyCode^^^^^" & Replace(DCSApp.CompanyCode, " ", "%20") & ";;;;;CompanyName^^^^^" & Replace(DCSApp.CompanyName, " ", "%20") & ";;;;;StateID^^^^^" & Replace(DCSApp.stateID, " ", "%20") & ";;;;;StrComputerName^^^^^" & Replace(DCSApp.StrComputerName, " ", "%20") & ";;;;;UserName^^^^^" & Replace(DCSApp.UserName, " ", "%20") & ";;;;;CDKEY^^^^^" & Replace(DCSApp.CDKEY, " ", "%20") & ";;;;;MobileNumber^^^^^" & Replace(DCSApp.MobileNumber, " ", "%20") & ";;;;;Email^^^^^" & Replace(DCSApp.Email, " ", "%20") & ";;;;;MyWorkingRole^^^^^" & Replace(IIf(DCSApp.MyWorkingRole = WorkingRoles.CLIENT_WITH_REGN, "CLIENT_WITH_REGN", "SERVER"), " ", "%20") & ";;;;;SqlServerName^^^^^" & Replace(DCSApp.SqlServerName, " ", "%20") & ";;;;;ClientID^^^^^" & Replace(DCSApp.ClientID, " ", "%20") & ";;;;;blnServer^^^^^" & DCSApp.blnServer & ";;;;;UserID^^^^^" & DCSApp.strUserID & ";;;;;", AppWinStyle.NormalFocus)
            Catch ex As Exception
                ' A launch failure, such as a missing executable, is shown to the user rather than
                ' raised.
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Catch ex As Exception
        End Try
    End Sub

End Class
