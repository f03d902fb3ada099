' Holds shared form and settings instances plus separate helpers: an sa login check against the
' configured SQL Server, Arabic numeral formatting, launching an external print program, and
' posting an e-invoice JSON file over HTTP. The helpers do not call one another and share only the
' module fields and My.Settings. Some of them block on message boxes or end the whole process with
' End, so a caller may not get control back.
Imports System.Globalization
Imports System.Net
Imports System.Text

Module mdlPrint
    ''' <summary>
    ''' One shared instance of each object, created with the module and used by every caller.
    ''' </summary>
    Public MyItemMaster As New frmItemMaster
    Public DCSAppSettings As New mdlTransactionTransformation.clsSettings
    Public FRMITEMSUBWINDOW As New frmSubwindow
    ''' <summary>
    ''' VB bounds are inclusive, so this holds 1001 rows by 4 columns.
    ''' </summary>
    Public SettingsTable(1000, 3) As String

    ''' <summary>
    ''' Returns 0 when the first login opens. If a later attempt reaches its state check, it shows a
    ''' message and End stops the process, so a caller only ever sees 0 or 3.
    ''' </summary>
    Public Function ConnectSQl() As Integer
        Dim QuariDorStrConnection As String, QuariDorSQL As sqlControl
        Try
            ' The sqlControl constructor is expected to connect, and the connection State decides
            ' whether the attempt succeeded.
            QuariDorStrConnection = "Data Source=" & My.Settings.SQLServerName & ";Initial Catalog=master;User ID=sa;Password=" & "<SA_PASSWORD>"
            QuariDorSQL = New sqlControl(QuariDorStrConnection, False)
            Application.DoEvents()
            If QuariDorSQL.connection.State = ConnectionState.Open Then
                Return 0
            End If
        Catch ex As Exception

        End Try


        Try
            ' If the first password fails, this tries another one; on success, sp_password sets
            ' the sa password to the one used first, so the next start passes the first attempt.
            QuariDorStrConnection = "Data Source=" & My.Settings.SQLServerName & ";Initial Catalog=master;User ID=sa;Password=" & "<FACTORY_SA_PASSWORD>"
            QuariDorSQL = New sqlControl(QuariDorStrConnection, False)
            Application.DoEvents()
            If QuariDorSQL.connection.State = ConnectionState.Open Then
                QuariDorSQL.Execute(" sp_password '<FACTORY_SA_PASSWORD>' ,'<SA_PASSWORD>', 'sa'")
                MsgBox("Login server credentials changed. Please restart software and test again.")
                End
                Return 1
            End If
        Catch ex As Exception

        End Try
        Try
            QuariDorStrConnection = "Data Source=" & My.Settings.SQLServerName & ";Initial Catalog=master;User ID=sa;Password=" & "<factory_sa_password>"
            QuariDorSQL = New sqlControl(QuariDorStrConnection, False)
            Application.DoEvents()
            If QuariDorSQL.connection.State = ConnectionState.Open Then
                Try
                    QuariDorSQL.Execute(" sp_password '<factory_sa_password>' ,'<SA_PASSWORD>', 'sa'")
                    Application.DoEvents()
                    MsgBox("Login server credentials changed. Please restart software and test again.")
                    End
                Catch ex As Exception

                End Try

                Return 1
            Else
                ' Even when the connection is not open, both password changes are tried, their
                ' errors are ignored, and the process still ends.
                Try
                    QuariDorSQL.Execute(" sp_password '<factory_sa_password>' ,'<SA_PASSWORD>', 'sa'")
                    Application.DoEvents()
                Catch ex As Exception

                End Try
                Try
                    QuariDorSQL.Execute(" sp_password '<FACTORY_SA_PASSWORD>' ,'<SA_PASSWORD>', 'sa'")
                    Application.DoEvents()
                Catch ex As Exception

                End Try
                MsgBox("Login server credentials changed. Please restart software and test again.")
                End
                Return 2
            End If

        Catch ex As Exception

        End Try
        ' Reached only when the third attempt throws before its state check.
        Return 3

    End Function
    ''' <summary>
    ''' Formats the number with N0 under ar-SA: it rounds to a whole number and uses that culture's
    ''' group separator. .NET number formatting writes the digits 0-9, so ConvertToArabicNumerals is
    ''' needed for native digits. intBoth, intenglish and intarabic are not read.
    ''' </summary>
    Public Function TOCONVERTARABIC(ByVal Number As Double, _
       ByVal intBoth As Integer, ByVal intenglish As Integer, ByVal intarabic As Integer) As String
        Dim stringValue As String
        stringValue = ""
        'http://www.c-sharpcorner.com/UploadFile/raghavendrask/converting-to-arabic-numbers/
        ' Convert the number to Arabic numbers.

        ' Get an Arab CultureInfo. "ar-SA" is used here. 
        ' "ar" is the ISO 639-1 two-letter code for Arabic.
        Dim ArabCultInfo As New CultureInfo("ar-SA")

        ' Use the Arab culture as the format provider.
        Dim formatProvider As IFormatProvider
        formatProvider = ArabCultInfo

        ' Convert the number to Arabic numerals.
        Dim arabicNumber As String = Number.ToString("N0", formatProvider)

        ' Every call shows the result in a blocking message box.
        MessageBox.Show(arabicNumber)

        Debug.WriteLine(String.Format("Arabic Number for {0}: {1}", Number, arabicNumber))
        stringValue = Number.ToString("N0", formatProvider)
        Return stringValue

    End Function
    'Function to convert number to Arabic Numerals Eastern Arabic Numerals
    Public Function ConvertToArabicNumerals(input As String) As String

        Dim englishNumerals As String = "0123456789"
        Dim gsl As String() = New String() {"٠", "١", "٢", "٣", "٤", "٥", "٦", "٧", "٨", "٩"}
        ' Each ASCII digit is replaced by the Eastern Arabic digit at the same index, so "45"
        ' becomes "٤٥"; all other characters are kept.
        Dim result As String = Text.RegularExpressions.Regex.Replace(
    input, "[" + englishNumerals + "]", Function(m) gsl(Convert.ToInt32(m.Value)))
        Return result
    End Function
    ''' <summary>
    ''' Starts Print.exe from the startup folder with one argument: the printer name, the character
    ''' æ, then the file path. It does not wait for Print.exe to finish. It returns 0 on both paths,
    ''' because the Catch falls through to the Integer default.
    ''' </summary>
    Public Function SalesPrint(ByVal FILEpATH As String, ByVal PrinterName As String) As Integer
        'Validation for printing sales invoice
        Try
            Dim objFileOperation As New ClsFileOperation
            Dim AppStartPath As String = Application.StartupPath

            If My.Computer.FileSystem.FileExists(AppStartPath & "\Print.exe") = False Then
                MsgBox("Print file is missing", MsgBoxStyle.Exclamation)
            End If
            ' Still runs when Print.exe is missing; the resulting exception is shown by the Catch.
            Shell(AppStartPath & "\Print.exe " & PrinterName & "æ" & FILEpATH, AppWinStyle.NormalFocus, False)
            Return 0
        Catch ex As Exception
            MsgBox((ex.Message), MsgBoxStyle.Information)
        End Try
    End Function
    Public Function PostEinvoice(ByVal url As String, ByVal username As String, ByVal password As String,
                                 ByVal requestid As String, ByVal credential As String, ByVal action As String, ByVal jsonpath As String) As String


        ' The url and action parameters are not read; the endpoint is fixed here. The credentials,
        ' request id and DCSApp.kgst are sent as headers.
        Dim httpRequest As HttpWebRequest = WebRequest.Create("https://gsp.adaequare.com/enriched/ei/api/invoice")
        httpRequest.Method = "POST"
        httpRequest.ContentType = "application/json"
        httpRequest.Accept = "application/json, application/geo+json, application/gpx+xml, img/png; charset=utf-8"
        httpRequest.Headers.Add("user_name", username)
        httpRequest.Headers.Add("password", password)
        httpRequest.Headers.Add("gstin", DCSApp.kgst)
        httpRequest.Headers.Add("requestid", requestid)
        httpRequest.Headers.Add("Authorization", credential)
        httpRequest.PreAuthenticate = True
        httpRequest.ContentType = "application/json; charset=utf-8"
        Dim data As String
        Dim authinfo = "{""path"": ""/Backups""}"
        ' ContentType is set three times, and this last value is the one sent.
        httpRequest.ContentType = "application/json"

        data = IO.File.ReadAllText(jsonpath)
        ' ASCII encoding sends any character outside that range as "?".
        Dim bytes() As Byte = ASCIIEncoding.ASCII.GetBytes(data)
        ' ContentLength must equal the number of bytes written to the request stream.
        httpRequest.ContentLength = bytes.Length
        Dim dataStream As IO.Stream = httpRequest.GetRequestStream
        dataStream.Write(bytes, 0, bytes.Length)
        ' GetResponse throws WebException on an error status; nothing here catches it, so it
        ' reaches the caller.
        Dim resp As HttpWebResponse = httpRequest.GetResponse
        Debug.Print(resp.StatusDescription)
        Dim respStream As System.IO.Stream = resp.GetResponseStream
        Dim sr As New System.IO.StreamReader(respStream)
        Dim result = sr.ReadToEnd
        ' InStr gives a position and any non-zero value counts as True, so "false" anywhere in the
        ' body shows the whole response.
        If InStr(result, "false") Then
            MsgBox(result)
        End If

        sr.Close()
        respStream.Close()
        resp.Close()
        Return (result)

    End Function

End Module
