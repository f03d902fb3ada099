''' <summary>
''' Binds Chart controls to query results and builds their series. GraphGenerated unpacks a
''' tilde-separated spec and creates one series per listed name. GraphGeneratedMulti adds one column
''' series per distinct user-log action. FillGraph builds a single titled series from separate
''' arguments. Each method opens its own sqlControl, sets its sqlDT as the chart's DataSource,
''' removes old series, then sets value members, value types and the background colour from
''' settings. Any exception is shown as a warning box and is not passed on to the caller.
''' </summary>
Module mdlGraph


    ''' <summary>
    ''' strgraphQry needs at least six tilde-separated parts: 0 query, 1 comma-separated series
    ''' names, 2 X column, 3 comma-separated Y columns, 4 chart name, 5 chart type. For example
    ''' "q~Sales,Cost~OrderDate~S,C~C1~Line" gives two Line series, Sales on S and Cost on C, both
    ''' on OrderDate as dates. The ChartType and ChartName parameters are not read.
    ''' </summary>
    Public Sub GraphGenerated(ByVal Gr As System.Windows.Forms.DataVisualization.Charting.Chart, ByVal strgraphQry As String, _
    Optional ByVal blnShowLabel As Boolean = False, Optional ByVal ChartType As String = "", Optional ByVal ChartName As String = "")
        Try
            ' A spec with fewer than six parts raises an index error, which lands in the Catch
            ' below.
            Dim Str() As String = Split(strgraphQry, "~")
            Dim sqlLoc As New sqlControl
            sqlLoc.Open(Str(0))
            Gr.DataSource = sqlLoc.sqlDT
            Gr.BackColor = My.Settings.MyBGColor

            ' Clears every existing series so that the ones built below replace them instead of
            ' joining them.
            While Gr.Series.Count > 0
                Gr.Series.RemoveAt(0)
                If Not Gr.Series.Count > 0 Then Exit While
            End While

            Dim aryLegends() As String = Split(Str(1), ",")

            Dim aryYvalues() As String = Split(Str(3), ",")

            ' Y columns are matched to names by position, so Str(3) needs at least as many entries
            ' as Str(1); a shorter list throws and stops adding series.
            For i As Integer = 0 To aryLegends.GetUpperBound(0)
                Dim StrSeriesName As String = aryLegends(i)

                Gr.Series.Add(StrSeriesName)

                Gr.Series(StrSeriesName).XValueMember = Str(2)
                ' The X type is guessed from the column name, ignoring case: DATE is checked
                ' first, then TIME, else String, so "OrderDateTime" becomes Date.
                If InStr(1, UCase(Str(2)), "DATE") > 0 Then
                    Gr.Series(StrSeriesName).XValueType = DataVisualization.Charting.ChartValueType.Date
                ElseIf InStr(1, UCase(Str(2)), "TIME") > 0 Then
                    Gr.Series(StrSeriesName).XValueType = DataVisualization.Charting.ChartValueType.Time
                Else
                    Gr.Series(StrSeriesName).XValueType = DataVisualization.Charting.ChartValueType.String
                End If

                Gr.Series(StrSeriesName).YValueMembers = aryYvalues(i)
                Gr.Series(StrSeriesName).YValueType = DataVisualization.Charting.ChartValueType.Int32
                ' Parsing ignores case, so "line" works; an unknown type name throws and ends the
                ' loop.
                Gr.Series(StrSeriesName).ChartType = DirectCast([Enum].Parse(GetType(DataVisualization.Charting.SeriesChartType), Str(5), True), _
                   DataVisualization.Charting.SeriesChartType)
                If (blnShowLabel) Then
                    Gr.Series(StrSeriesName).IsValueShownAsLabel = True
                End If

            Next

            Gr.ChartAreas(0).AxisX.MinorTickMark.Enabled = True
            ' Interval 1 labels every X point, and DecreaseFont shrinks the labels to fit.
            Gr.ChartAreas(0).AxisX.Interval = 1
            Gr.ChartAreas(0).AxisX.IsLabelAutoFit = True
            Gr.ChartAreas(0).AxisX.LabelAutoFitStyle = DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont
            Gr.ChartAreas(0).AxisX.MajorGrid.LineWidth = 0
            Gr.ChartAreas(0).AxisY.MajorGrid.LineWidth = 0
            ' Needs an area named ChartArea1 and a legend named Legend1; if they are missing, it
            ' fails after the series are already built.
            Gr.ChartAreas("ChartArea1").BackColor = My.Settings.MyBGColor
            Gr.Legends("Legend1").BackColor = My.Settings.MyBGColor
            Gr.Name = Str(4)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Gr is late-bound, so its members resolve at run time. Each distinct non-empty Action in
    ''' tblUserLog becomes a Column series with the query's first column as X and a column of the
    ''' same name as that action as Y. The query must therefore return one column per action.
    ''' </summary>
    Public Sub GraphGeneratedMulti(ByVal Gr As Object, ByVal strgraphQry As String, ByVal StrTitle As String)
        Try

            Dim SqlMain As New sqlControl
            Dim SqlMain2 As New sqlControl
            SqlMain.Open(strgraphQry)
            Gr.DataSource = SqlMain.sqlDT
            Gr.DataBind()

            If Gr.series.count > 0 Then
                ' Removes from the last index down so that the indexes still to be removed stay
                ' valid.
                For intCount As Integer = Gr.series.count - 1 To 0 Step -1
                    Gr.series.removeAt(intCount)
                Next
            End If

            ' isnull maps NULL to an empty string, so both NULL and empty actions are left out;
            ' the series come in alphabetical order.
            SqlMain2.Open("select distinct (Action) as Type  from tblUserLog  where isnull(action, '' ) <> '' order by action ")
            While Not SqlMain2.eof
                ' Add returns the new series, so its chart type is set in the same statement.
                Gr.Series.Add(SqlMain2("Type")).ChartType = DataVisualization.Charting.SeriesChartType.Column
                Gr.Series(SqlMain2("Type")).XValueMember = SqlMain.FieldName(0)
                Gr.Series(SqlMain2("Type")).XValueType = DataVisualization.Charting.ChartValueType.String
                Gr.Series(SqlMain2("Type")).YValueMembers = SqlMain2("Type")
                Gr.Series(SqlMain2("Type")).YValueType = DataVisualization.Charting.ChartValueType.Int32
                SqlMain2.MoveNext()
            End While
            Gr.ChartAreas("ChartArea1").BackColor = My.Settings.MyBGColor
            Gr.Legends("Legend1").BackColor = My.Settings.MyBGColor

            ' Only the first existing title is removed before Title1 is added with StrTitle.
            If Gr.Titles.Count > 0 Then
                Gr.Titles.removeAt(0)
            End If
            Gr.Titles.Add("Title1")
            Gr.Titles("Title1").text = StrTitle

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Builds one series named after the Y column, and uses cHARTnAME for both the chart Name and
    ''' the title. An empty SqlQry only removes a lone series and title.
    ''' </summary>
    Public Sub FillGraph(Gr As DataVisualization.Charting.Chart, ByVal SqlQry As String, ByVal StrChartType As String, ByVal cHARTnAME As String, ByVal xcOLUMNnAME As String, ByVal yCOLUMNnAME As String)
        Try
            Dim strXcol As String = xcOLUMNnAME
            Dim strYcol As String = yCOLUMNnAME
            Dim strSeriesName As String = yCOLUMNnAME
            ' Removes a series or title only when exactly one exists; with two or more, nothing is
            ' removed and the new ones are added alongside.
            If Gr.Series.Count = 1 Then Gr.Series.RemoveAt(0)
            If Gr.Titles.Count = 1 Then Gr.Titles.RemoveAt(0)

            If SqlQry <> "" Then
                Dim sqlLoc As New sqlControl
                sqlLoc.Open(SqlQry)
                Gr.DataSource = Nothing
                Gr.DataSource = sqlLoc.sqlDT
                ' DataBind reads the rows from the newly assigned table now.
                Gr.DataBind()
                Gr.BackColor = My.Settings.MyBGColor
                If Gr.Series.Count = 1 Then Gr.Series.RemoveAt(0)
                If Gr.Titles.Count = 1 Then Gr.Titles.RemoveAt(0)
                Gr.Series.Add(strSeriesName)
                Gr.Series(strSeriesName).XValueMember = strXcol
                ' Same name-based X type rule as GraphGenerated: DATE first, then TIME, else
                ' String.
                If InStr(1, UCase(strXcol), "DATE") > 0 Then
                    Gr.Series(strSeriesName).XValueType = DataVisualization.Charting.ChartValueType.Date
                ElseIf InStr(1, UCase(strXcol), "TIME") > 0 Then
                    Gr.Series(strSeriesName).XValueType = DataVisualization.Charting.ChartValueType.Time
                Else
                    Gr.Series(strSeriesName).XValueType = DataVisualization.Charting.ChartValueType.String
                End If
                Gr.Series(strSeriesName).YValueMembers = strYcol
                Gr.Series(strSeriesName).YValueType = DataVisualization.Charting.ChartValueType.Int32
                Gr.ChartAreas("ChartArea1").BackColor = My.Settings.MyBGColor

                Gr.Series(strSeriesName).ChartType = DirectCast([Enum].Parse(GetType(DataVisualization.Charting.SeriesChartType), StrChartType, True), _
                     DataVisualization.Charting.SeriesChartType)
                Gr.Legends("Legend1").BackColor = My.Settings.MyBGColor

                Gr.Name = cHARTnAME
                Gr.Titles.Add("Title1")
                Gr.Titles("Title1").Text = cHARTnAME
                ' Hides slice labels when the type is Pie; it is set whatever type was chosen.
                Gr.Series(strSeriesName)("PieLabelStyle") = "Disabled"

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

End Module
