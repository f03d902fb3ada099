' Translates command-line text from Arabic to English by requesting a Google Translate web page
' and pulling the translation out of its HTML. Main passes its first argument and the language
' pair to TranslateText and prints the string that comes back.
Imports ReportBiz.ReportMasterBiz
Imports System.Text.RegularExpressions
Imports System.Net
Imports DcsDll
Imports System.Web
Imports Google.Apis.Drive.v3
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.Drive.v3.Data

Public Class TranslatorArabic
    Public Shared Sub Main(args As String())
        Dim inputText As String = args(0)

        ' Set the target language to English.
        Dim targetLanguage As String = "ar|en"

        ' Call the function to translate the text.
        Dim translatedText As String = TranslateText(inputText, targetLanguage)

        ' Print the translated text to the console.
        Console.WriteLine(translatedText)
    End Sub

    Public Shared Function TranslateText(input As String, languagePair As String) As String
        Dim url As String = String.Format("http://www.google.com/translate_t?hl=en&ie=UTF8&text={0}&langpair={1}",
            Uri.EscapeDataString(input), languagePair)
        Dim result As String = String.Empty
        Dim resultMatch As Match
        Using WebClient As New System.Net.WebClient()
            WebClient.Encoding = System.Text.Encoding.UTF8
            result = WebClient.DownloadString(url)
        End Using
        ' The lookbehind and lookahead keep only the text between the result div's opening tag and
        ' the next closing div; if nothing matches, the whole downloaded page is returned
        ' unchanged.
        resultMatch = Regex.Match(result, "(?<=<div id=result_box dir=""ltr"">)(.*?)(?=</div>)")
        If resultMatch.Success Then
            result = resultMatch.Value
        End If
        Return result
    End Function
End Class
