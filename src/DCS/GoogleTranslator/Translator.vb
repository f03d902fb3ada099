Namespace DCS.GoogleTranslator
    ''' <summary>
    ''' Translates captions and item names between the languages the program offers, through the
    ''' web translation page that TranslatorArabic.TranslateText reads. When no translation comes
    ''' back (no network, or a reply without a result) the text is returned as it was and Error
    ''' says why; callers test Error after each call.
    ''' </summary>
    Public Class Translator
        Private Shared ReadOnly LanguageCodes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"English", "en"}, {"Arabic", "ar"}, {"Malayalam", "ml"}, {"Chinese", "zh-CN"}, {"Chinees", "zh-CN"},
            {"Tamil", "ta"}, {"French", "fr"}, {"Russian", "ru"}}

        Public ReadOnly Property [Error] As Exception
        Public ReadOnly Property TranslationTime As TimeSpan

        ''' <summary>
        ''' The language names callers may pass (as the settings window lists them).
        ''' </summary>
        Public Shared ReadOnly Property Languages As IEnumerable(Of String)
            Get
                Return New String() {"English", "Arabic", "Malayalam", "Chinese", "Tamil", "French", "Russian"}
            End Get
        End Property

        ''' <summary>
        ''' Translates SourceText from one language name to another. With ShowError the failure is
        ''' also shown to the user.
        ''' </summary>
        Public Function translate(ByVal SourceText As String, ByVal SourceLanguage As String, ByVal TargetLanguage As String, ByVal ShowError As Boolean) As String
            Dim result As String = Run(SourceText, SourceLanguage, TargetLanguage)
            If _Error IsNot Nothing AndAlso ShowError Then MsgBox(_Error.Message, MsgBoxStyle.Information)
            Return result
        End Function

        ''' <summary>
        ''' As translate, but on a failure the user may stop the whole run: Abort returns
        ''' "***EMERGENCY STOP REQUESTED BY USER***", Retry tries again, Ignore keeps the text.
        ''' </summary>
        Public Function translate1(ByVal SourceText As String, ByVal SourceLanguage As String, ByVal TargetLanguage As String, ByVal ShowError As Boolean) As String
            Do
                Dim result As String = Run(SourceText, SourceLanguage, TargetLanguage)
                If _Error Is Nothing OrElse Not ShowError Then Return result
                Select Case MessageBox.Show(_Error.Message, My.Settings.MainProductName, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Warning)
                    Case DialogResult.Abort
                        Return "***EMERGENCY STOP REQUESTED BY USER***"
                    Case DialogResult.Ignore
                        Return result
                End Select
            Loop
        End Function

        Private Function Run(ByVal SourceText As String, ByVal SourceLanguage As String, ByVal TargetLanguage As String) As String
            Dim started As Date = Now
            _Error = Nothing
            Try
                If SourceText Is Nothing OrElse SourceText.Trim = "" Then Return If(SourceText, "")
                Dim fromCode As String = Nothing, toCode As String = Nothing
                If Not LanguageCodes.TryGetValue(If(SourceLanguage, ""), fromCode) Then Throw New ArgumentException("Unknown language " & SourceLanguage)
                If Not LanguageCodes.TryGetValue(If(TargetLanguage, ""), toCode) Then Throw New ArgumentException("Unknown language " & TargetLanguage)
                If fromCode = toCode Then Return SourceText
                Dim reply As String = TranslatorArabic.TranslateText(SourceText, fromCode & "|" & toCode)
                ' TranslateText gives back the whole page when it finds no result in it.
                If reply Is Nothing OrElse reply.Trim = "" OrElse reply.IndexOf("<html", StringComparison.OrdinalIgnoreCase) >= 0 Then
                    Throw New Exception("The translation service gave no translation for """ & SourceText & """.")
                End If
                Return Net.WebUtility.HtmlDecode(reply)
            Catch ex As Exception
                _Error = ex
                Return SourceText
            Finally
                _TranslationTime = Now - started
            End Try
        End Function
    End Class
End Namespace
