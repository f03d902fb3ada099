' Stand-in for BarcodeFree.Code128: encodes text as Code 128 (start code, data, modulo-103 check
' symbol, stop) and returns it as characters for a "Code 128" barcode font, which the program's
' reports print the text with. Font mapping: symbol value 0 is character 194, values 1 to 94 are
' characters 33 to 126, values 95 to 106 are characters 195 to 206.
Namespace BarcodeFree

    Public Class Code128
        Private Const StartB As Integer = 104
        Private Const StartC As Integer = 105
        Private Const CodeB As Integer = 100
        Private Const CodeC As Integer = 99
        Private Const StopSymbol As Integer = 106

        ''' <summary>
        ''' Code set B for text; code set C (two digits a symbol) for runs of at least 4 digits (6 inside
        ''' the text). Characters outside printable ASCII are left out. Empty text gives "".
        ''' </summary>
        Public Function Encode(ByVal Text As String) As String
            Dim s = New String(If(Text, "").Where(Function(ch) AscW(ch) >= 32 And AscW(ch) <= 126).ToArray())
            If s = "" Then Return ""
            Dim values As New List(Of Integer)
            Dim inC As Boolean
            Dim i = 0
            While i < s.Length
                Dim run = DigitRun(s, i)
                Dim wantC = run >= 4 AndAlso (i = 0 OrElse i + run = s.Length OrElse run >= 6)
                If wantC And Not inC Then
                    If i = 0 Then values.Add(StartC) Else values.Add(CodeC)
                    inC = True
                    If run Mod 2 = 1 And i > 0 Then
                        ' An odd run inside the text: its first digit goes in set B before the switch.
                        values.RemoveAt(values.Count - 1)
                        values.Add(AscW(s(i)) - 32) : i += 1 : run -= 1
                        values.Add(CodeC)
                    End If
                End If
                If inC Then
                    While run >= 2
                        values.Add(CInt(s.Substring(i, 2)))
                        i += 2 : run -= 2
                    End While
                    If i >= s.Length Then Exit While
                    values.Add(CodeB)
                    inC = False
                End If
                If values.Count = 0 Then values.Add(StartB)
                values.Add(AscW(s(i)) - 32)
                i += 1
            End While
            Dim check = values(0)
            For k = 1 To values.Count - 1
                check += k * values(k)
            Next
            values.Add(check Mod 103)
            values.Add(StopSymbol)
            Return String.Concat(values.Select(Function(v) ChrW(If(v = 0, 194, If(v <= 94, v + 32, v + 100)))))
        End Function

        Private Shared Function DigitRun(ByVal s As String, ByVal start As Integer) As Integer
            Dim n = 0
            While start + n < s.Length AndAlso Char.IsDigit(s(start + n)) AndAlso AscW(s(start + n)) < 128
                n += 1
            End While
            Return n
        End Function
    End Class

End Namespace
