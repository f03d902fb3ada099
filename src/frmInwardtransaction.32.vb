' Handles the print, export and re-save actions of the inward transaction form. btnTestPrint1
' picks a print path from the scheme type stored on the selected print-scheme entry.
' ResaveIntegrity reloads flagged invoices one at a time through LoadWindow, recalculates totals
' and saves each one again through SaveToDatabase. btnExcel passes a fixed report file and a
' per-voucher .doc path to PrintBill. getresponse sends a GET request and reports the JSON
' "success" value in a message box.
Imports InventoryBiz.DatabaseUpdateSp
Imports System.IO
Imports System.Drawing.Printing
Imports System.Web.Http
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net
Imports System.Web.Script.Serialization
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel

Partial Public Class frmInwardtransaction
    Inherits System.Windows.Forms.Form

    Private Async Sub btnTestPrint1_Click(sender As Object, e As EventArgs) Handles btnTestPrint1.Click

        Try

            ' The scheme type is read from ItemDataString. Types 2 and 3 call
            ' FillPrintDetails(False) and then open a designer form, type 1 opens the barcode
            ' window, and any other value goes to ShowWindowsPrint.
            If cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 2 Then
                FillPrintDetails(False)
                Dim sd As New frmPrintDesigner
                ' The arguments are the parent voucher type, the scheme ID from ItemData, the
                ' voucher type and the scheme name.
                sd.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)
                sd.Show()
                sd.Focus()
            ElseIf Val(cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex)) = 3 Then
                FillPrintDetails(False)
                Dim sd As New frmWindowsPrintDesigner
                sd.SetformType(mytrans.MParentVchTypeID, Val(cmbPrintScheme1.ItemData(cmbPrintScheme1.SelectedIndex)), mytrans.MVchTypeID, cmbPrintScheme1.Text, True, False)
                sd.Show()
                sd.Focus()
            ElseIf cmbPrintScheme1.ItemDataString(cmbPrintScheme1.SelectedIndex) = 1 Then

                Dim strDesign As String = cmbPrintScheme1.Text

                Dim sd As New frmBarCode
                sd.MdiParent = frmMDIParent
                ' The form goes through DockChildForm as a Form variable and is then assigned back
                ' to sd, so the instance shown and loaded below is the one held in that variable
                ' afterwards.
                Dim form As Form = sd
                DockChildForm(form, "")
                sd = form
                sd.Show()
                ' The voucher ID comes from txtVchNo.Tag, and the display number is the prefix
                ' followed by the numeric value of the text. For example, prefix "IN" with text
                ' "0045" gives "IN45".
                sd.loadwindow(mytrans.MVchTypeID, Val(txtVchNo.Tag), txtvchnoPrefix.Text & Val(txtVchNo.Text), strDesign)
                sd.Focus()

            Else
                Await ShowWindowsPrint(True)

            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Each call handles at most ten uncancelled, unheld invoices that have a non-empty
    ''' IntegrityStatus, taken in Invdate order.
    ''' </summary>
    Public Async Sub ResaveIntegrity(VchtypeID As Long, ParentVchTypeID As Long, Optional ByVal blnMObileSynch As Boolean = False)

        Try
            Dim rsData As New sqlControl
            Dim rsvch As New sqlControl
            Dim rsInv As New sqlControl
            ' SetWindow runs before the query is built, and the query uses StrMastertableName.
            SetWindow(ParentVchTypeID)

            frmProgress.Show()

            Dim strmobileQry As String = ""
            ' During a mobile sync, only rows whose SystemName is null are selected.
            If blnMObileSynch Then strmobileQry = " and SystemName IS NULL "

            rsData.Open("Select top 10 *  from " & StrMastertableName & " where isnull(IntegrityStatus,'')<>'' and  CANCeLLED =0 AND BLNHOLD=0 AND VchTypeID=" & VchtypeID & strmobileQry & " Order by Invdate")

            frmProgress.Show()

            Do While Not rsData.eof


                LoadWindow("", True, rsData!INvID, "", True, VchtypeID, ParentVchTypeID, -1, False)
                CALCTOTAL()

                Me.Focus()

                ' The tblvoucher rows for this invoice and voucher type are deleted before
                ' SaveToDatabase runs.
                rsvch.Execute("Delete from tblvoucher where refid=" & Val(rsData!INvID) & " and vchtypeID=" & VchtypeID)

                Await SaveToDatabase("", True)
                frmProgress.lblStatus.Text = rsData!inVnO
                frmProgress.changeprgValue(0)
                ' Each row adds a four-second pause, so a full batch of ten rows waits at least
                ' forty seconds.
                Threading.Thread.Sleep(4000)
                rsData.MoveNext()

            Loop
            frmProgress.Close()

            MsgBox("Finished. ")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    Private Async Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim strFileName As String = "C:\DCSData\Report1.rdlc"
            Dim strPrintName As String = cmbPrintScheme1.Text
            ' The output path joins the prefix and the number text. For example, "IN" and "12"
            ' give C:\DCSData\invIN12.doc.
            Await PrintBill(False, strFileName, strPrintName, False, "Word", "C:\DCSData\inv" & txtvchnoPrefix.Text + txtVchNo.Text & ".doc", 1)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    Private Async Sub btnEmail_Click(sender As Object, e As EventArgs)

        Try


        Catch ex As Exception

        End Try

    End Sub
    Private Async Sub btnSMS_Click(sender As Object, e As EventArgs)

        Try


        Catch ex As Exception

        End Try

    End Sub
    Public Async Function getresponse(url As String) As Task

        Try

            Dim response As HttpWebResponse = Nothing
            ' The whole URL is lowercased, including any query values, before the request is
            ' created.
            url = url.ToLower
            Dim request = DirectCast(WebRequest.Create(url), HttpWebRequest)
            response = DirectCast(request.GetResponse(), HttpWebResponse)
            Dim sr As New StreamReader(response.GetResponseStream())

            Dim data As String = sr.ReadToEnd

            Dim js As JavaScriptSerializer = New JavaScriptSerializer()

            ' The body must be a flat JSON object whose values deserialize as strings.
            Dim blog As Dictionary(Of String, String) = js.Deserialize(Of Dictionary(Of String, String))(data)

            ' If the "success" key is missing, the lookup throws and the exception message is
            ' shown. Only the exact string "True" produces the sent message.
            Dim strresult As String = blog("success")

            If strresult = "True" Then
                MessageBox.Show("Message Sent", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Cant sent message now.Please check your whats app connection", My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
    Private Async Sub btnWhatsApp_Click(sender As Object, e As EventArgs)

        Try

        Catch ex As Exception

        End Try

    End Sub


End Class
