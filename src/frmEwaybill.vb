' Lists sales invoices in a grid and generates e-way bills for them through a web API. BindData
' fills the grid, either with one invoice when invid is set or with untyped invoices in a date
' range. btnGenerate_Click validates the transport fields and then branches on
' DCSApp.einvoiceuploadtype. In AUTO mode, each grid row gets a tblEwayBill row, its JSON is built
' by clsEWayBill, and postdata sends it. postdata then writes the returned bill number, date and
' validity back to tblSales.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Public Class frmEwaybill
    ''' <summary>
    ''' Builds the request JSON for one invoice from the form's selections.
    ''' </summary>
    Dim mClsEWayBill As New clsEWayBill
    ''' <summary>
    ''' Runs the plain SQL statements built by string concatenation below.
    ''' </summary>
    Dim rs As New sqlControl
    Dim encdec As Object
    Dim public_key As String
    ''' <summary>
    ''' When this is above zero, BindData loads only that invoice. The constructor's BindData runs
    ''' before a caller can set it, but the Load handler calls BindData again, so a value set before
    ''' the form is shown takes effect.
    ''' </summary>
    Public invid As Integer
    Sub New()
        InitializeComponent()
        BindData()
    End Sub
    Public Shared Property PublicKeyFactory As Object
    Private Sub BindData()
        ' The picker values become strings here. The query casts them back to Date and drops the
        ' time, so both end days are included in full.
        Dim fromDate As String = DtpFrmDate.Value
        Dim toDate As String = dtpTodate.Value
        Dim data As New DataTable
        Dim connectionstring As String = "password=YOUR_DB_PASSWORD;User ID=sa;Initial Catalog=" & DCSApp.CompanyCode & ";Data Source=" & My.Settings.SQLServerName
        Using connection As New SqlClient.SqlConnection(connectionstring)
            connection.Open()
            ' This single-invoice path ignores both the date range and the BillType filter.
            If invid > 0 Then
                Dim cmd As New SqlClient.SqlCommand("select InvId,InvNo,InvDate,PartyAddress,PartyGSTIN,party,irn from tblSales where invid=" & invid, connection)
                Dim adapter = New SqlClient.SqlDataAdapter(cmd)
                adapter.Fill(data)

            Else
                ' Only rows with an empty BillType are listed.
                Dim cmd As New SqlClient.SqlCommand("select InvId,InvNo,InvDate,PartyAddress,PartyGSTIN,party,irn from tblSales where BillType='' and CAST(InvDate As Date ) between cast(@fromDate As Date)  and   cast(@toDate As Date)", connection)
                cmd.Parameters.AddWithValue("@fromDate", fromDate)
                cmd.Parameters.AddWithValue("@toDate", toDate)
                Dim adapter = New SqlClient.SqlDataAdapter(cmd)
                adapter.Fill(data)
            End If
            connection.Close()
        End Using
        ' btnGenerate_Click reads grid cell 1 as the invoice id and cell 0 as a selection flag, so
        ' the grid's column order must keep that layout.
        Me.dgvInvdata.DataSource = data
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal; for example, A'B
    ''' becomes A''B.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Index 0 in each combo is the choice that btnGenerate_Click rejects, so the form opens with
    ''' nothing valid selected. Any exception during loading is discarded.
    ''' </summary>
    Private Sub frmEwaybill_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            cmbSubType.SelectedIndex = 0
            cmbTransMode.SelectedIndex = 0
            cmbDocType.SelectedIndex = 0
            cmbVehicleType.SelectedIndex = 0
            BindData()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If pnlSettings.Visible = True Then
            pnlSettings.Visible = False
        Else
            pnlSettings.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order and only the first failure sets exMsg. Passing them all leads to
    ''' generation, with no message shown at the end.
    ''' </summary>
    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles btnGenerate.Click
        Dim exMsg As String = ""
        If cmbSubType.SelectedIndex = 0 Or cmbDocType.SelectedIndex = 0 Or cmbTransMode.SelectedIndex = 0 Or cmbVehicleType.SelectedIndex = 0 Or cmbTransType.SelectedIndex = 0 Then
            exMsg = "Please Select the valid fields.."
        ElseIf txtToPlace.Text = "" Or txtToPlace.Text = "" Or txtTranDistance.Text = "" Or txtVehNumber.Text = "" Then
            exMsg = "Please Enter the Valid fields...."
        ElseIf txttoPinCode.Text = txtFromPincode.Text Then
            exMsg = "Please enter pincodes of source and destination correctly"

        ElseIf txtFromPincode.TextLength <> 6 Or txttoPinCode.TextLength <> 6 Then
            exMsg = "Pincode must have six numbers"
        Else

            Dim result As String = ""

            Dim place As String = txtToPlace.Text
            Dim ToPineCode As String = txttoPinCode.Text
            Dim FromPineCode As String = txtFromPincode.Text
            Dim TranDistance As String = txtTranDistance.Text
            Dim VehnoNumber As String = txtVehNumber.Text
            ' Each SelectedIndex is cast straight to an enum, so the combo item order must match
            ' the enum values.
            Dim subTp As EnumSubType = cmbSubType.SelectedIndex
            Dim docTp As EnumDocType = cmbDocType.SelectedIndex
            Dim tranMd As EnumTransMode = cmbTransMode.SelectedIndex
            Dim vehTp As EnumVehicleType = cmbVehicleType.SelectedIndex
            Dim tranTp As EnumTransType = cmbTransType.SelectedIndex

            Dim ewayBillNumber As String = ""

            ' AUTO posts every grid row. MANUAL only builds JSON for checked rows and reports a
            ' non-empty ewayBillNumber as an error, without posting.
            If DCSApp.einvoiceuploadtype = "AUTO" Then
                Try
                    If dgvInvdata.Rows.Count > 0 Then
                        For i As Integer = 0 To dgvInvdata.Rows.Count - 1
                            ' The new key is taken before the delete, and each invoice keeps a
                            ' single tblEwayBill row because any earlier row for it is removed
                            ' first.
                            Dim ewbid As Long = GetMaxID("tblEwayBill", "EWAYBILLID", "", "")

                            rs.Execute("delete from tblEwayBill where invid='" & Val(dgvInvdata.Rows(i).Cells(1).Value) & "'")
                            ' The consignor fields come from DCSApp, and both state codes use
                            ' stateID. txtToPlace fills both address lines and the consignee
                            ' place, while docNo and the transporter document fields stay empty.
                            rs.Execute("INSERT INTO [dbo].[tblEwayBill] (EWAYBILLID,[InvID] ,[VchtypeID] ,[supplyType] ,
                                  [subSupplyType],[subSypplyDesc],[docType],[docNo],[docDate],[fromGstin],
                                  [LegalNameofconsignor],[fromAddr1],[fromAddr2] ,[fromPlace] ,[fromPincode],
                                  [fromStateCode] ,[actFromStateCode],[toGstin] ,[toTrdname],[toAddr1] ,[toAddr2] ,
                                  [Placeofconsignee] ,[transMode] ,[vehicleType],[transDistance],[transporterId], 
                                  [transporterName] ,[transDocNo] ,[transDocDate] ,[vehicleNo] ,[SubSupplyTypeText] ,
                                  [SupplyTypeText])
                                    VALUES ('" & ewbid & "','" & Val(dgvInvdata.Rows(i).Cells(1).Value) & "','1','O',
                                  '" & subTp & "','" & SqlText(cmbSubType.Text) & "','" & cmbDocType.SelectedValue & "','','" & DCSApp.AppDate.ToShortDateString & "','" & DCSApp.kgst & "',
                                  '" & SqlText(DCSApp.CompanyName) & "','','','','" & DCSApp.PostalCode & "',
                                  '" & DCSApp.stateID & "','" & DCSApp.stateID & "', '" & SqlText(Trim(txtshiptogstin.Text)) & "','" & SqlText(txtshiptotradename.Text) & "','" & SqlText(txtToPlace.Text) & "','" & SqlText(txtToPlace.Text) & "',
                                  '" & SqlText(txtToPlace.Text) & "','" & tranMd & "','" & vehTp & "','" & SqlText(TranDistance) & "','" & SqlText(txttransporterid.Text) & "',
                                  '" & SqlText(txttransportername.Text) & "','','','" & SqlText(txtVehNumber.Text) & "','" & SqlText(cmbSubType.Text) & "','" & SqlText(cmbSubType.Text) & "')")
                            If dgvInvdata.Rows(i).Cells("irn").Value.ToString() <> "" Then

                            End If
                            result = mClsEWayBill.GenerateEWayBillJSON(dgvInvdata.Rows(i).Cells(1).Value, subTp, docTp, tranMd, vehTp, tranTp, place, ToPineCode, FromPineCode, TranDistance, VehnoNumber, Trim(txtshiptogstin.Text), Trim(txtshiptotradename.Text), Trim(txttransporterid.Text), Trim(txttransportername.Text), ewayBillNumber)
                            ' Val turns the cell into a number; non-numeric text gives 0.
                            postdata(result, Val(dgvInvdata.Rows(i).Cells(1).Value))
                        Next
                    End If
                Catch ex As Exception
                    ex.ToString()
                End Try
            ElseIf DCSApp.einvoiceuploadtype = "MANUAL" Then
                Try

                    If dgvInvdata.Rows.Count > 0 Then
                        For i As Integer = 0 To dgvInvdata.Rows.Count - 1

                            If dgvInvdata.Rows(i).Cells(0).Value = True Then
                                result = mClsEWayBill.GenerateEWayBillJSON(dgvInvdata.Rows(i).Cells(1).Value, subTp, docTp, tranMd, vehTp, tranTp, place, ToPineCode, FromPineCode, TranDistance, VehnoNumber, Trim(txtshiptogstin.Text), Trim(txtshiptotradename.Text), Trim(txttransporterid.Text), Trim(txttransportername.Text), ewayBillNumber)
                                If (ewayBillNumber <> "") Then
                                    MsgBox("Error:" & ewayBillNumber)
                                End If
                            End If
                        Next
                    End If
                Catch ex As Exception
                    ex.ToString()
                End Try
            End If

        End If
        If exMsg <> "" Then
            MsgBox(exMsg, MsgBoxStyle.OkCancel)
        End If
    End Sub

    Private Sub btnSearch_Click_1(sender As Object, e As EventArgs)
        BindData()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        BindData()
    End Sub

    ''' <summary>
    ''' Opens a pin-code distance lookup page in the default browser so the user can fill
    ''' txtTranDistance.
    ''' </summary>
    Private Sub btnGetDistance_Click(sender As Object, e As EventArgs) Handles btnGetDistance.Click
        Process.Start("https://gstserver.com/tools/distance-between-pin-codes/")
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

    End Sub

    ''' <summary>
    ''' Posts one invoice's JSON and stores the returned bill details on that invoice's tblSales
    ''' row. Exceptions are not caught here, so they reach btnGenerate_Click's Catch.
    ''' </summary>
    Private Sub postdata(jsondata As String, invid As Integer)
        Dim URL As String = "https://gsp.adaequare.com/enriched/ewb/ewayapi?action=GENEWAYBILL"

        Dim req As HttpWebRequest = DirectCast(WebRequest.Create(URL), HttpWebRequest)
        req.Method = "POST"
        req.ContentType = "application/json; charset=utf-8"
        req.Accept = "application/json, application/geo+json, application/gpx+xml, img/png; charset=utf-8"
        req.Headers.Add("username", DCSApp.einvoiceusername)
        req.Headers.Add("password", DCSApp.einvoicepassword)
        req.Headers.Add("gstin", DCSApp.kgst)
        ' A new GUID per call gives each request its own id.
        req.Headers.Add("requestid", System.Guid.NewGuid.ToString())
        req.Headers.Add("Authorization", DCSApp.einvoicecredential)
        req.PreAuthenticate = True
        Dim data As String
        data = jsondata
        Dim dataStream As Stream
        ' ASCII encoding turns any non-ASCII character in the JSON into '?'. ContentLength must be
        ' set from these bytes before the request stream is opened.
        Dim byteArray As Byte() = Encoding.ASCII.GetBytes(data)
        req.ContentLength = byteArray.Length
        dataStream = req.GetRequestStream()
        dataStream.Write(byteArray, 0, byteArray.Length)
        Dim resp As HttpWebResponse = DirectCast(req.GetResponse(), HttpWebResponse)
        Debug.Print(resp.StatusDescription)
        Dim rStream As Stream = resp.GetResponseStream()
        Dim reader As New StreamReader(rStream)
        Dim output As String = reader.ReadToEnd()
        ' The raw response is always shown before it is parsed.
        MsgBox(output)
        reader.Close()
        rStream.Close()
        resp.Close()
        Dim ewaybill As EwayfromirnResultJson = JsonConvert.DeserializeObject(Of EwayfromirnResultJson)(output)
        ' The success flag is compared as the text "True". On any other value the response is
        ' shown again, and the code still goes on to read result.
        If ewaybill.success <> "True" Then
            MessageBox.Show(output)
        End If
        Dim result As New ewayfromirn
        result.EwbNo = ewaybill.result.EwbNo
        result.EwbDt = ewaybill.result.EwbDt
        result.EwbValidTill = ewaybill.result.EwbValidTill
        ' Writes the bill number, date and validity to the invoice row, quoting each value with
        ' SqlText.
        rs.Execute("update tblsales set ewbno='" & SqlText(result.EwbNo) & "',ewbdt='" & SqlText(result.EwbDt) & "',ewbvalidtill='" & SqlText(result.EwbValidTill) & "' where invid=" & invid)

    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

    End Sub

    Private Sub TableLayoutPanel5_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel5.Paint

    End Sub

    Private Sub dgvInvdata_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvInvdata.CellContentClick

    End Sub

    Private Sub pnlApiSettings_Paint(sender As Object, e As PaintEventArgs) Handles pnlApiSettings.Paint

    End Sub
End Class
