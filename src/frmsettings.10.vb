' Fetches a device's record list from a server over HTTP and reads the first record's payment
' date, showing any failure in a message box.
Imports System.Data.Odbc
Imports System.Net.Http
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Drive.v3
Imports Google.Apis.Services
Imports MessagingToolkit.QRCode.Codec
Imports Newtonsoft.Json
Imports InventoryBiz.clsData
Imports System.Data.OleDb

Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

    Private Async Function GetBillingAppInstDate(Deviceid As Integer) As Task
        Dim responseData As String
        Dim NewList As List(Of clsSalesLocalApp)
        Dim installdate As DateTime
        Try
            Using client As New HttpClient
                Dim response As New HttpResponseMessage
                ' The device id is appended straight to the base URL string, so id 42 requests
                ' that URL followed by "42".
                response = Await client.GetAsync(PostUrlloginlocalLoginDt & Deviceid)

                responseData = Await response.Content.ReadAsStringAsync()
                ' The response body is parsed as a JSON array of clsSalesLocalApp records.
                NewList = JsonConvert.DeserializeObject(Of List(Of clsSalesLocalApp))(responseData)
                ' Only the first record is read, so an empty or null list throws here and goes to
                ' the catch.
                installdate = NewList(0).paymentDate
            End Using

        Catch ex As Exception
            ' Network, parsing and indexing errors all end here, so the caller's awaited task
            ' still completes normally.
            MsgBox("Could not get details from server. " & ex.Message, MsgBoxStyle.Information)
        End Try
    End Function
End Class
