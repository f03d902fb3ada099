Partial Module mdlMain

    ''' <summary>
    ''' Takes this installation's details from the vendor's online record of its CD key (strCDKey,
    ''' "" for the key in use; the caller has opened myOnlinecn): the outstanding amount and its
    ''' details and the AMC end date, into the session and the explorer's labels, and with
    ''' blnUpdateLocal into the company row (dcsStartup tblCompany, CompanyID 101) as well.
    ''' </summary>
    Public Sub SynchSoftwareDetails(ByVal blnUpdateLocal As Boolean, ByVal strCDKey As String)
        Try
            If Trim(strCDKey) = "" Then strCDKey = DCSApp.CDKEY & ""
            If Trim(strCDKey) = "" Then Exit Sub
            Dim rsOnline As New sqlControl(myOnlinecn.ConnectionString, False)
            rsOnline.AddParam("@CDKey", Trim(strCDKey))
            rsOnline.Open("select isnull(OutstandAmount,0) as OutstandAmount, isnull(OutstandDetails,'') as OutstandDetails, AMCENDdate from tblClientDetails where CDKey=@CDKey")
            If rsOnline.eof Then Exit Sub
            DCSApp.OutstandingAmt = Val(rsOnline("OutstandAmount") & "")
            DCSApp.OutstandingDetails = rsOnline("OutstandDetails") & ""
            If IsDate(rsOnline("AMCENDdate")) Then DCSApp.AMCENDDate = CDate(rsOnline("AMCENDdate")).ToString("dd/MMM/yyyy")
            frmExplorer.lblOutstanding.Text = "Outstanding Amt : " & DCSApp.OutstandingAmt
            frmExplorer.lblOutstanding.Tag = DCSApp.OutstandingDetails
            If DCSApp.AMCENDDate <> "" Then frmExplorer.lblAMCTaken.Text = "AMC Expire On : " & DCSApp.AMCENDDate
            If blnUpdateLocal Then
                Dim rsLocal As New sqlControl
                rsLocal.AddParam("@Amt", Val(DCSApp.OutstandingAmt))
                rsLocal.AddParam("@Details", DCSApp.OutstandingDetails)
                rsLocal.AddParam("@AMC", IIf(IsDate(rsOnline("AMCENDdate")), rsOnline("AMCENDdate"), DBNull.Value))
                rsLocal.Execute("update dcsstartup.dbo.tblCompany set OutstandingAmt=@Amt, OutstandingDetails=@Details, AMCExpirydate=isnull(@AMC,AMCExpirydate) where CompanyID=101")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Module
