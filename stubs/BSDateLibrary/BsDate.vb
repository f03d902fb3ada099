' Stand-in for BSDateLibrary.BsDate: a date of the Nepali Bikram Sambat (BS) calendar with its
' Gregorian (AD) equivalent (EngDate). BS months have 29 to 32 days that vary from year to year, so
' conversion walks a table of month lengths, here for BS 2000 to 2090 (14 Apr 1943 to 13 Apr 2034
' AD); 2000-01-01 BS is 14 April 1943 AD.
'
' New BsDate(value) takes an AD Date, or text: BS text written year first with "-", "/" or "."
' between the parts ("2081-04-25", what ToString and the picker give and what the program stores),
' or else any AD date text (e.g. Date.ToString()), which is converted.
Public Class BsDate
    Friend Const FirstYear As Integer = 2000
    Friend Const LastYear As Integer = 2090
    Private Shared ReadOnly FirstEngDate As New Date(1943, 4, 14)

    ' Days in each month of BS years 2000 to 2090, one string per year, one digit per month from
    ' Baisakh to Chaitra: 0 = 29 days, 1 = 30, 2 = 31, 3 = 32.
    Private Shared ReadOnly MonthLengths As String() = {
            "132321110102", "223222101011", "223321101011", "232321110012", "132321110102",  ' 2000-2004
            "223222101011", "223321101011", "232321110012", "222322011002", "223222101011",  ' 2005-2009
            "223321101011", "232321110012", "222322011011", "223222101011", "223321101011",  ' 2010-2014
            "232321110012", "222322011011", "223222101011", "232321101011", "232321110102",  ' 2015-2019
            "222322101011", "223222101011", "232321110011", "232321110102", "222322101011",  ' 2020-2024
            "223222101011", "232321110012", "132321110102", "223222101011", "223231101011",  ' 2025-2029
            "232321110012", "132321110102", "223222101011", "223321101011", "232321110012",  ' 2030-2034
            "132322011002", "223222101011", "223321101011", "232321110012", "222322011011",  ' 2035-2039
            "223222101011", "223321101011", "232321110012", "222322011011", "223222101011",  ' 2040-2044
            "232321101011", "232321110012", "222322101011", "223222101011", "232321110011",  ' 2045-2049
            "232321110102", "222322101011", "223222101011", "232321110011", "232321110102",  ' 2050-2054
            "223222101011", "223231101011", "232321110012", "132321110102", "223222101011",  ' 2055-2059
            "223321101011", "232321110012", "132322010102", "223222101011", "223321101011",  ' 2060-2064
            "232321110012", "222322011002", "223222101011", "223321101011", "232321110012",  ' 2065-2069
            "222322011011", "223222101011", "232321101011", "232321110012", "222322101011",  ' 2070-2074
            "223222101011", "232321110011", "232321110102", "222322101011", "223222101011",  ' 2075-2079
            "232321110011", "232321110102", "223222101011", "223222101011", "232321110012",  ' 2080-2084
            "132321110102", "223222101011", "223222110111", "123312110111", "132321110111",  ' 2085-2089
            "132321110111"  ' 2090-2090
        }

    Private Shared ReadOnly MonthNames As String() = {"Baisakh", "Jestha", "Asar", "Shrawan", "Bhadra", "Asoj",
        "Kartik", "Mangsir", "Poush", "Magh", "Falgun", "Chaitra"}
    Private Shared ReadOnly NepaliMonthNames As String() = {"बैशाख", "जेठ", "असार", "साउन", "भदौ", "असोज",
        "कार्तिक", "मंसिर", "पुस", "माघ", "फागुन", "चैत"}
    Private Shared ReadOnly NepaliDayNames As String() = {"आइतबार", "सोमबार", "मंगलबार", "बुधबार", "बिहीबार",
        "शुक्रबार", "शनिबार"}

    Private ReadOnly mYear As Integer
    Private ReadOnly mMonth As Integer
    Private ReadOnly mDay As Integer
    Private ReadOnly mEngDate As Date

    ' Value is an AD Date, or text as described above (callers pass dates, strings and row values).
    Public Sub New(ByVal Value As Object)
        Me.New(ToEngDate(Value), False)
    End Sub

    Private Sub New(ByVal EngDate As Date, ByVal unused As Boolean)
        mEngDate = EngDate.Date
        Dim days As Integer = CInt((mEngDate - FirstEngDate).TotalDays)
        If days < 0 Then Throw New ArgumentOutOfRangeException("EngDate", "Dates before 14 April 1943 (BS 2000) are not supported.")
        Dim y As Integer = FirstYear
        Dim m As Integer = 1
        Do While days >= DaysInMonth(y, m)
            days -= DaysInMonth(y, m)
            m += 1
            If m > 12 Then
                m = 1
                y += 1
            End If
        Loop
        mYear = y
        mMonth = m
        mDay = days + 1
    End Sub

    Friend Sub New(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer)
        Me.New(ToEngDate(Year, Month, Day), False)
    End Sub

    Public ReadOnly Property Year As Integer
        Get
            Return mYear
        End Get
    End Property

    Public ReadOnly Property Month As Integer
        Get
            Return mMonth
        End Get
    End Property

    Public ReadOnly Property Day As Integer
        Get
            Return mDay
        End Get
    End Property

    Public ReadOnly Property EngDate As Date
        Get
            Return mEngDate
        End Get
    End Property

    Public Function MonthName() As String
        Return MonthNames(mMonth - 1)
    End Function

    ' "2081-04-25"
    Public Overrides Function ToString() As String
        Return ToString("-")
    End Function

    ' Year, month and day joined by Separator; with NepaliDigits in Devanagari digits.
    Public Overloads Function ToString(ByVal Separator As String, Optional ByVal NepaliDigits As Boolean = False) As String
        Dim s As String = mYear.ToString("0000") & Separator & mMonth.ToString("00") & Separator & mDay.ToString("00")
        Return If(NepaliDigits, ToNepaliDigits(s), s)
    End Function

    ' "Friday, 25 Shrawan 2081"; WithoutWeekday gives "25 Shrawan 2081".
    Public Function ToStringLong(Optional ByVal WithoutWeekday As Boolean = False) As String
        Dim s As String = mDay & " " & MonthName() & " " & mYear
        If WithoutWeekday Then Return s
        Return mEngDate.DayOfWeek.ToString() & ", " & s
    End Function

    ' The date in Nepali: "शुक्रबार, २५ साउन २०८१".
    Public Function ToNepaliText() As String
        Return NepaliDayNames(CInt(mEngDate.DayOfWeek)) & ", " & ToNepaliDigits(mDay.ToString()) & " " &
            NepaliMonthNames(mMonth - 1) & " " & ToNepaliDigits(mYear.ToString())
    End Function

    Friend Shared Function DaysInMonth(ByVal Year As Integer, ByVal Month As Integer) As Integer
        If Year < FirstYear OrElse Year > LastYear Then Throw New ArgumentOutOfRangeException("Year", "BS years " & FirstYear & " to " & LastYear & " are supported.")
        If Month < 1 OrElse Month > 12 Then Throw New ArgumentOutOfRangeException("Month")
        Return 29 + AscW(MonthLengths(Year - FirstYear)(Month - 1)) - AscW("0"c)
    End Function

    Private Shared Function ToEngDate(ByVal Year As Integer, ByVal Month As Integer, ByVal Day As Integer) As Date
        If Day < 1 OrElse Day > DaysInMonth(Year, Month) Then Throw New ArgumentOutOfRangeException("Day")
        Dim days As Integer = Day - 1
        For y As Integer = FirstYear To Year
            For m As Integer = 1 To If(y = Year, Month - 1, 12)
                days += DaysInMonth(y, m)
            Next
        Next
        Return FirstEngDate.AddDays(days)
    End Function

    Private Shared Function ToEngDate(ByVal Value As Object) As Date
        If TypeOf Value Is Date Then Return CDate(Value)
        Dim t As String = If(Value Is Nothing OrElse IsDBNull(Value), "", Value.ToString()).Trim()
        Dim parts As String() = t.Split("-"c, "/"c, "."c)
        If parts.Length = 3 AndAlso parts(0).Length = 4 AndAlso AllDigits(parts) Then
            Dim y As Integer = CInt(parts(0))
            If y >= FirstYear AndAlso y <= LastYear Then Return ToEngDate(y, CInt(parts(1)), CInt(parts(2)))
        End If
        Return CDate(t)
    End Function

    Private Shared Function AllDigits(ByVal parts As String()) As Boolean
        For Each p As String In parts
            If p.Length = 0 OrElse p.Length > 4 Then Return False
            For Each c As Char In p
                If Not Char.IsDigit(c) Then Return False
            Next
        Next
        Return True
    End Function

    Private Shared Function ToNepaliDigits(ByVal s As String) As String
        Dim chars As Char() = s.ToCharArray()
        For i As Integer = 0 To chars.Length - 1
            If chars(i) >= "0"c AndAlso chars(i) <= "9"c Then chars(i) = ChrW(&H966 + AscW(chars(i)) - AscW("0"c))
        Next
        Return New String(chars)
    End Function
End Class
