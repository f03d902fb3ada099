' Shows the e-invoice details of a sales voucher looked up by its IRN, and generates an e-way bill
' from that IRN. Load fills the transport-mode list and, when the caller has already put an IRN in
' txtewbirn, looks the voucher up at once. FindIrn reads the tblSales row that matches either IRN
' column and copies its fields into the text boxes, including txtewbirn, so the e-way bill tab
' works on the IRN just found. The generate button checks the input, builds an IRNtoEWB request,
' writes it to a JSON file and posts it through mdlPrint.PostEinvoice with a request id from
' tblEinvoiceid. It then writes the returned e-way bill number and dates back to the same sales
' rows.
Imports Newtonsoft.Json
''' <summary>
''' E-invoice details of a sales voucher found by its IRN (acknowledgement, signed QR code), and the
''' e-way bill generated from that IRN through the GSP, as the voucher window's e-invoice upload
''' does (mdlPrint.PostEinvoice, with the e-invoice settings of DCSApp).
''' </summary>
Public Class FrmEinvoice

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmEinvoice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim style As New InventoryBiz.WindowStyles
            style.changewindowColor(Me)
            cboTransMode.Items.Clear()
            ' The item data 1 to 4, not the caption, is what the e-way bill request sends as
            ' TransMode.
            cboTransMode.AddItem("Road", 1)
            cboTransMode.AddItem("Rail", 2)
            cboTransMode.AddItem("Air", 3)
            cboTransMode.AddItem("Ship", 4)
            cboTransMode.SelectItem(1)
            ' The voucher window opens this with the IRN of its voucher already filled in.
            If Trim(txtewbirn.Text) <> "" Then
                ' Copying the IRN into the find box keeps both tabs showing the same IRN.
                txtIrn.Text = txtewbirn.Text
                FindIrn(txtewbirn.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub FindIrn(ByVal strIrn As String)
        Try
            Dim rs As New sqlControl
            rs.AddParam("@Irn", Trim(strIrn))
            ' Either IRN column may hold the voucher's IRN, so both are matched; the e-way bill
            ' update below uses the same condition.
            rs.Open("select InvNo,InvDate,Party,BillAmt,AckNo,AckDt,Status,SignedQRCode,EwbNo,EwbDt,EwbValidTill from tblSales where EInvoiceIRN = @Irn or Irn = @Irn")
            If rs.eof Then
                MsgBox("No voucher found with this IRN.", MsgBoxStyle.Information)
                Exit Sub
            End If
            txtInvNo.Text = rs("InvNo").ToString
            txtInvDate.Text = Format(rs("InvDate"), "dd/MMM/yyyy")
            txtParty.Text = rs("Party").ToString
            txtBillAmt.Text = FormatAmt(Val(rs("BillAmt").ToString))
            txtAckNo.Text = rs("AckNo").ToString
            txtAckDt.Text = rs("AckDt").ToString
            txtIrnStatus.Text = rs("Status").ToString
            txtSignedQRCode.Text = rs("SignedQRCode").ToString
            ' The trimmed IRN is stored here, so the generate button uses the IRN that was
            ' actually found.
            txtewbirn.Text = Trim(strIrn)
            txtEwbNo.Text = rs("EwbNo").ToString
            txtEwbValidTill.Text = rs("EwbValidTill").ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        If Trim(txtIrn.Text) = "" Then
            MsgBox("Please enter the IRN.", MsgBoxStyle.Information)
            txtIrn.Focus()
            Exit Sub
        End If
        FindIrn(txtIrn.Text)
    End Sub

    Private Sub btnGenerateEwb_Click(sender As Object, e As EventArgs) Handles btnGenerateEwb.Click
        Try
            TabControl2.SelectedIndex = 2
            If Trim(txtewbirn.Text) = "" Then
                MsgBox("Please enter the IRN.", MsgBoxStyle.Information)
                txtewbirn.Focus()
                Exit Sub
            End If
            If Val(txtDistance.Text) <= 0 Then
                MsgBox("Please enter the distance.", MsgBoxStyle.Information)
                txtDistance.Focus()
                Exit Sub
            End If
            ' Either a transporter ID or a vehicle number is enough; the request is refused only
            ' when both are blank.
            If Trim(txtTransId.Text) = "" And Trim(txtVehNo.Text) = "" Then
                MsgBox("Please enter the transporter ID or the vehicle number.", MsgBoxStyle.Information)
                txtTransId.Focus()
                Exit Sub
            End If
            ' Only the user name is checked; the URL, password and credential are passed on as
            ' they are.
            If Trim(DCSApp.einvoiceusername) = "" Then
                MsgBox("E-invoice user name and password are not set in settings.", MsgBoxStyle.Information)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            Dim ewb As New clsEInvoiceAPI.IRNtoEWB
            ewb.Irn = Trim(txtewbirn.Text)
            ewb.TransId = Trim(txtTransId.Text)
            ewb.TransName = Trim(txtTransName.Text)
            ' The code is sent as text; for example, "Ship" carries item data 4 and becomes "4".
            ewb.TransMode = Val(cboTransMode.ItemData(cboTransMode.SelectedIndex).ToString).ToString
            ewb.Distance = CInt(Val(txtDistance.Text))
            ewb.TransDocNo = Trim(txtTransDocNo.Text)
            ' The transport document date is the application's working date in dd/MM/yyyy, sent
            ' only with a document number and left as Nothing otherwise.
            ewb.TransDocDt = IIf(ewb.TransDocNo = "", Nothing, Format(DCSApp.AppDate, "dd/MM/yyyy"))
            ' Spaces are removed from the vehicle number, and vehicle type "R" goes only with a
            ' vehicle number.
            ewb.VehNo = Trim(txtVehNo.Text).Replace(" ", "")
            ewb.VehType = IIf(ewb.VehNo = "", Nothing, "R")

            ' The request goes to a file first, as the e-invoice upload of the voucher window does.
            If Not System.IO.Directory.Exists("C:\DCSData\EInvoice") Then System.IO.Directory.CreateDirectory("C:\DCSData\EInvoice")
            ' The time stamp to the second names each request file, so two requests made in the
            ' same second would share a name.
            Dim sPath As String = "C:\DCSData\EInvoice\EWayBill" & Format(Now, "ddMMyyyyHHmmss") & ".json"
            Dim fileOperation As New ClsFileOperation
            fileOperation.FileOperation(sPath, False, JsonConvert.SerializeObject(ewb), False)

            ' The counter is raised right after the id is taken and before the post, so the next
            ' request gets another id even when this post fails.
            Dim mRequestId As Long = GetMaxID("tblEinvoiceid", "Einvoiceid", "", "") + 2012
            Dim rs As New sqlControl
            rs.Execute("update tblEinvoiceid set Einvoiceid=Einvoiceid+1")
            Dim PostStatus As String = mdlPrint.PostEinvoice(DCSApp.einvoiceurl, DCSApp.einvoiceusername, DCSApp.einvoicepassword, mRequestId, DCSApp.einvoicecredential, "GENERATEEWB", sPath)
            Dim eResult As clsEInvoiceAPI.EInvoiceResultJson = JsonConvert.DeserializeObject(Of clsEInvoiceAPI.EInvoiceResultJson)(PostStatus)
            Cursor = Cursors.Default
            ' Any reply that does not carry a result with an e-way bill number counts as a
            ' failure, and the raw reply is shown to the user.
            If eResult Is Nothing OrElse eResult.result Is Nothing OrElse eResult.result.EwbNo = "" Then
                MsgBox("E-way bill not generated." & vbCrLf & PostStatus, MsgBoxStyle.Information)
                Exit Sub
            End If
            txtEwbNo.Text = eResult.result.EwbNo
            txtEwbValidTill.Text = eResult.result.EwbValidTill
            rs = New sqlControl
            ' Appending "" turns a missing value into an empty string before it is stored.
            rs.AddParam("@EwbNo", eResult.result.EwbNo & "")
            rs.AddParam("@EwbDt", eResult.result.EwbDt & "")
            rs.AddParam("@EwbValidTill", eResult.result.EwbValidTill & "")
            rs.AddParam("@Irn", ewb.Irn)
            rs.Execute("update tblSales set EwbNo = @EwbNo, EwbDt = @EwbDt, EwbValidTill = @EwbValidTill where EInvoiceIRN = @Irn or Irn = @Irn")
            MsgBox("E-way bill " & eResult.result.EwbNo & " generated.", MsgBoxStyle.Information)
        Catch ex As Exception
            ' An exception skips the reset in the normal path, so the cursor is restored here as
            ' well.
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
