' Stand-in for the vendor's DcsDll.NoConversion: writes an amount in words, e.g. 1250.5 with "Rupees"
' and "Paise" gives "Rupees One Thousand Two Hundred Fifty and Fifty Paise". The callers print it
' as the bill's amount in words and add " Only" themselves.
Namespace DcsDll

    Public Class NoConversion
        Private Shared ReadOnly Ones As String() = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
            "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
        Private Shared ReadOnly Tens As String() = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}

        ''' <summary>
        ''' Amount in words with the major currency name before the whole part and the minor one
        ''' after the fraction (rounded to two places). IndianSystem groups as crore, lakh, thousand;
        ''' otherwise as billion, million, thousand. AddOnly ends the words with " Only".
        ''' </summary>
        Public Function NoConvertion(ByVal Amount As Double, ByVal IndianSystem As Boolean, ByVal MajorCurrency As String, ByVal MinorCurrency As String, ByVal AddOnly As Boolean) As String
            Dim value = Math.Round(Math.Abs(CDec(Amount)), 2, MidpointRounding.AwayFromZero)
            Dim whole = Decimal.Truncate(value)
            Dim fraction = CInt((value - whole) * 100)
            Dim words = Trim(MajorCurrency) & " " & If(whole = 0, "Zero", Group(whole, IndianSystem))
            If fraction > 0 Then words &= " and " & Below100(fraction) & " " & Trim(MinorCurrency)
            If Amount < 0 Then words = "Minus " & words
            If AddOnly Then words &= " Only"
            Return Trim(words)
        End Function

        Private Shared Function Group(ByVal n As Decimal, ByVal indian As Boolean) As String
            Dim scales As (Size As Decimal, Name As String)()
            If indian Then
                scales = {(10000000D, "Crore"), (100000D, "Lakh"), (1000D, "Thousand")}
            Else
                scales = {(1000000000000D, "Trillion"), (1000000000D, "Billion"), (1000000D, "Million"), (1000D, "Thousand")}
            End If
            Dim parts As New List(Of String)
            For Each sc In scales
                If n >= sc.Size Then
                    Dim count = Decimal.Truncate(n / sc.Size)
                    ' Above the largest unit the count is itself grouped, e.g. "One Hundred Crore".
                    parts.Add(If(count >= 1000, Group(count, indian), Below1000(CInt(count))) & " " & sc.Name)
                    n -= count * sc.Size
                End If
            Next
            If n > 0 Then parts.Add(Below1000(CInt(n)))
            Return String.Join(" ", parts)
        End Function

        Private Shared Function Below1000(ByVal n As Integer) As String
            If n >= 100 Then Return Trim(Ones(n \ 100) & " Hundred " & Below100(n Mod 100))
            Return Below100(n)
        End Function

        Private Shared Function Below100(ByVal n As Integer) As String
            If n < 20 Then Return Ones(n)
            Return Trim(Tens(n \ 10) & " " & Ones(n Mod 10))
        End Function
    End Class

End Namespace
