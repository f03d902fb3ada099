' Stand-in for BSDateLibrary.BsDatePicker: picks a Bikram Sambat date with a year box, a month list
' and a day list. Value is the date (a BsDate), Text its year-first form ("2081-04-25"), and
' DateChanged is raised whenever the date changes. It opens on today's date.
Public Class DateChangedEventArgs
    Inherits EventArgs

    Private ReadOnly mValue As BsDate

    Public Sub New(ByVal value As BsDate)
        mValue = value
    End Sub

    Public ReadOnly Property Value As BsDate
        Get
            Return mValue
        End Get
    End Property
End Class

Public Class BsDatePicker
    Inherits UserControl

    Public Event DateChanged(ByVal sender As Object, ByVal e As DateChangedEventArgs)

    Private ReadOnly mYear As New NumericUpDown()
    Private ReadOnly mMonth As New ComboBox()
    Private ReadOnly mDay As New ComboBox()
    Private mValue As BsDate
    Private mFilling As Boolean

    Public Sub New()
        mYear.Minimum = BsDate.FirstYear
        mYear.Maximum = BsDate.LastYear
        mYear.Width = 70
        mYear.Dock = DockStyle.Left
        mMonth.DropDownStyle = ComboBoxStyle.DropDownList
        mMonth.Width = 120
        mMonth.Dock = DockStyle.Left
        mDay.DropDownStyle = ComboBoxStyle.DropDownList
        mDay.Width = 60
        mDay.Dock = DockStyle.Left
        For m As Integer = 1 To 12
            mMonth.Items.Add(New BsDate(BsDate.FirstYear, m, 1).MonthName())
        Next
        ' Docked left in reverse order: year, month, day from the left.
        Me.Controls.Add(mDay)
        Me.Controls.Add(mMonth)
        Me.Controls.Add(mYear)
        Me.Size = New Size(265, 26)
        AddHandler mYear.ValueChanged, AddressOf Part_Changed
        AddHandler mMonth.SelectedIndexChanged, AddressOf Part_Changed
        AddHandler mDay.SelectedIndexChanged, AddressOf Part_Changed
        Dim today As Date = Date.Today
        If today > New Date(2034, 4, 1) Then today = New Date(2034, 4, 1)
        Me.Value = New BsDate(today)
    End Sub

    Public Property Value As BsDate
        Get
            Return mValue
        End Get
        Set(ByVal value As BsDate)
            If value Is Nothing Then Return
            Dim changed As Boolean = mValue Is Nothing OrElse mValue.EngDate <> value.EngDate
            mValue = value
            ShowValue()
            If changed Then RaiseEvent DateChanged(Me, New DateChangedEventArgs(value))
        End Set
    End Property

    Public Overrides Property Text As String
        Get
            Return If(mValue Is Nothing, "", mValue.ToString())
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) Then Me.Value = New BsDate(value)
        End Set
    End Property

    Private Sub ShowValue()
        mFilling = True
        Try
            mYear.Value = mValue.Year
            mMonth.SelectedIndex = mValue.Month - 1
            FillDays(mValue.Year, mValue.Month)
            mDay.SelectedIndex = mValue.Day - 1
        Finally
            mFilling = False
        End Try
    End Sub

    Private Sub FillDays(ByVal year As Integer, ByVal month As Integer)
        Dim n As Integer = BsDate.DaysInMonth(year, month)
        If mDay.Items.Count = n Then Return
        mDay.Items.Clear()
        For d As Integer = 1 To n
            mDay.Items.Add(d.ToString())
        Next
    End Sub

    ' A part picked by the user: the day is kept within the month's length.
    Private Sub Part_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If mFilling OrElse mMonth.SelectedIndex < 0 Then Return
        Dim y As Integer = CInt(mYear.Value)
        Dim m As Integer = mMonth.SelectedIndex + 1
        Dim d As Integer = Math.Max(1, Math.Min(mDay.SelectedIndex + 1, BsDate.DaysInMonth(y, m)))
        Me.Value = New BsDate(y, m, d)
    End Sub
End Class
