''' <summary>
''' The totals grid of a voucher window (dgvCalculation). Each field is a numbered total: the window
''' registers it with AddField, stores its value with SetValue after working it out from the item
''' rows, and reads it back with GetValue. A field whose calculate flag is off keeps its value but
''' gets no row; two fields may share a number, and then both rows show that number's value.
''' Grid columns: 0 caption, 1 value, 2 field number, 3 field name, 4 formula (2 to 4 hidden).
''' </summary>
Public Class clsCalculationGrid
    Private mGrid As DataGridView
    Private ReadOnly mValues As New Dictionary(Of Integer, Object)
    Private ReadOnly mRows As New Dictionary(Of Integer, List(Of DataGridViewRow))

    ''' <summary>
    ''' The grid that shows the fields. Setting it starts a new field list, as the windows clear the
    ''' grid's columns (and so its rows) right after this and add every field again.
    ''' </summary>
    Public Property GridName As DataGridView
        Get
            Return mGrid
        End Get
        Set(value As DataGridView)
            mGrid = value
            mValues.Clear()
            mRows.Clear()
        End Set
    End Property

    Public Sub AddField(ByVal FieldName As String, ByVal FieldID As Integer, ByVal Formula As String, ByVal Caption As String, ByVal blnCalculate As Boolean)
        Try
            If Not mValues.ContainsKey(FieldID) Then mValues(FieldID) = "0"
            If Not mRows.ContainsKey(FieldID) Then mRows(FieldID) = New List(Of DataGridViewRow)
            If Not blnCalculate OrElse mGrid Is Nothing OrElse mGrid.ColumnCount < 2 Then Exit Sub
            Dim cells(mGrid.ColumnCount - 1) As Object
            cells(0) = Caption
            cells(1) = mValues(FieldID)
            If cells.Length > 2 Then cells(2) = FieldID
            If cells.Length > 3 Then cells(3) = FieldName
            If cells.Length > 4 Then cells(4) = Formula
            Dim ix As Integer = mGrid.Rows.Add(cells)
            mRows(FieldID).Add(mGrid.Rows(ix))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Public Sub SetValue(ByVal FieldID As Integer, ByVal Value As Object)
        If IsDBNull(Value) OrElse Value Is Nothing Then Value = ""
        mValues(FieldID) = Value
        Dim rows As List(Of DataGridViewRow) = Nothing
        If mRows.TryGetValue(FieldID, rows) Then
            For Each r As DataGridViewRow In rows
                If r.DataGridView IsNot Nothing Then r.Cells(1).Value = Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' The value as text; "0" for a field that was never given one.
    ''' </summary>
    Public Function GetValue(ByVal FieldID As Integer) As String
        Dim v As Object = Nothing
        If mValues.TryGetValue(FieldID, v) Then Return v.ToString
        Return "0"
    End Function
End Class
