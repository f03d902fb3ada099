' Converts an English (AD) date to the Nepali Bikram Sambat date through BSDateLibrary.BsDate;
' frmDepartment asks for it as a Date made of the BS year, month and day.
Public Class NepaliDateConverter

    Public Shared Function ConvertEnglishToFormattedNepaliDate(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer) As Date
        Dim bs As New BSDateLibrary.BsDate(New Date(Year, Month, Day))
        Return New Date(bs.Year, bs.Month, bs.Day)
    End Function

End Class
