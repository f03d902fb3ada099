' Fills a Windows Forms control with the result of a SQL query run against the DCSONLINE database
' on the server named in My.Settings. The control is late-bound and its runtime type name picks
' how rows are loaded: ListView items, TextBox autocomplete entries, DataGridView rows, or MyList
' entries in list boxes and combo boxes. Unless appending, the control is emptied first. Any
' runtime error is reported in a message box rather than raised to the caller.
Imports BSDateLibrary
Imports System.Windows.Controls
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DCSCustomControls
Imports System.Windows.Forms
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Windows.Forms.DataVisualization.Charting
Imports Tulpep
Imports System.Math
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Partial Module mdlMain
    ''' <summary>
    ''' Takes ctl as Object so one routine can serve several control classes; every member call on
    ''' it is late-bound and is resolved at run time.
    ''' </summary>
    Sub loadcontrolweb(ByVal ctl As Object, ByVal Query As String, Optional ByVal blnProgress As Boolean = False, Optional ByVal BlnAppendToCurrent As Boolean = False, Optional ByVal BlnAutoComplete As Boolean = True, Optional ByVal BlnFastFill As Boolean = False)
        ' Any failure, including a late-bound member the control lacks or a failed CInt, jumps to
        ' L0, so the control may be left partly filled.
        On Error GoTo L0

        ' Only the server name comes from settings; the catalog is fixed to DCSONLINE.
        Dim sql As New sqlControl("Data Source=" & My.Settings.OnlineServerName & ";Initial Catalog=DCSONLINE;User ID=<user>;password=<password>", True)

        ' Rows are later read two ways: through the cursor (eof, fields, MoveNext) for ListView
        ' and through the sqlDT DataTable for every other control.
        sql.Open(Query)
        If Not BlnAppendToCurrent Then
            ' TypeName gives the exact runtime class name, so a subclass with a different name
            ' matches none of these branches.
            If TypeName(ctl) = "ComboBox" Then
                ctl.datasource = Nothing
                ctl.items.clear()
            End If
            If TypeName(ctl) = "ComboBoxDCS" Then
                ctl.datasource = Nothing
                ctl.items.clear()
            End If
            If TypeName(ctl) = "ListView" Then
                ctl.Items.Clear()
            End If
            If TypeName(ctl) = "ListBox" Then
                ctl.Items.Clear()

            End If
            If TypeName(ctl) = "ListBoxCust" Then
                ctl.Items.Clear()

            End If
            If TypeName(ctl) = "DataGridView" Then
                ctl.DataSource = Nothing
                ctl.Refresh()

            End If
        End If
        ' With zero rows the method stops here, leaving the control cleared, or unchanged when
        ' appending.
        If sql.RecordCount > 0 Then

            If blnProgress Then
            End If
            If sql.RecordCount > 0 Then


                Dim I As Integer
                ' Field 0 becomes the item key, field 1 its text and fields 2 onward its subitems;
                ' a query returning Id, Name, City gives key Id, text Name and one City subitem.
                If TypeName(ctl) = "ListView" Then
                    ctl.Columns.Clear()
                    For I = 0 To sql.FieldCount - 1
                        ctl.Columns.Add(sql.FieldName(I).ToString, sql.FieldName(I).ToString, 100)
                    Next

                    ctl.Items.Clear()
                    Do While Not sql.eof()
                        ctl.Items.Add(sql.fields(0).ToString, sql.fields(1).ToString, "")
                        For I = 2 To sql.sqlDT.Columns.Count() - 1

                            ctl.Items(ctl.Items.Count - 1).SubItems.Add(sql.fields(I).ToString)
                        Next
                        sql.MoveNext()
                    Loop
                Else
                    ' Autocomplete suggestions come from column 1; for TextBoxDCS only the mode
                    ' and source are set and no entries are added here.
                    If TypeName(ctl) = "TextBox" Or TypeName(ctl) = "TextBoxDCS" Then
                        ctl.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                        ctl.AutoCompleteSource = AutoCompleteSource.CustomSource
                        If TypeName(ctl) <> "TextBoxDCS" Then
                            For Each row As Object In sql.sqlDT.Rows
                                ctl.AutoCompleteCustomSource.Add(row.Item(1).ToString())
                            Next
                        End If
                    Else
                        If TypeName(ctl) = "DataGridView" Then
                            Dim ColWidth As Double = ctl.Width
                            ctl.columns.clear()
                            If Not BlnAppendToCurrent Then ctl.DataSource = Nothing
                            If Not BlnFastFill Then

                                ' Grid width is split evenly by field count; a 600 pixel grid with
                                ' 3 fields gives 200 each.
                                ColWidth = Val(ColWidth / sql.FieldCount)
                                ctl.Columns.Add("SlNo", "SlNo")
                                For I = 0 To sql.sqlDT.Columns.Count - 1
                                    ctl.Columns.Add(sql.sqlDT.Columns(I).Caption, sql.sqlDT.Columns(I).Caption)
                                    ctl.Columns(I).Width = ColWidth
                                    ctl.Columns(I).ReadOnly = True
                                    Select Case sql.sqlDT.Columns(I).DataType.Name
                                        Case "Decimal"
                                        Case "Boolean"
                                        Case "Int32"
                                        Case "Double"
                                    End Select

                                Next
                                ' A VB array bound is its upper index, so this holds Columns.Count
                                ' + 1 values: the serial number plus one per data column.
                                Dim values(sql.sqlDT.Columns.Count) As String
                                ctl.Columns(0).Width = 30

                                For Each row As Object In sql.sqlDT.Rows
                                    For I = 0 To sql.sqlDT.Columns.Count - 1
                                        values(I + 1) = (row.Item(I)).ToString()
                                        ' The serial number is the grid's row count at the moment
                                        ' the row is built.
                                        values(0) = CStr(ctl.rows.count)

                                    Next

                                    ctl.Rows.Add(values)
                                Next
                                ctl.Columns(I).Width = ColWidth


                            Else
                                ' Fast fill binds the DataView directly instead of copying rows;
                                ' with more than one column the first one is hidden.
                                ctl.DataSource = sql.sqlDT.DefaultView
                                If ctl.columns.count > 1 Then
                                    ctl.columns(0).visible = False
                                End If
                            End If

                        Else
                            ' Each row becomes a MyList with column 1 as text and column 0
                            ' converted by CInt, so a non-numeric column 0 lands in the error
                            ' handler.
                            If TypeName(ctl) = "ListBoxDCS" Or TypeName(ctl) = "ListBox" Or TypeName(ctl) = "CheckedListBox" Or TypeName(ctl) = "CheckedListBoxDCS" Then
                                ctl.Items.Clear()
                                For Each row As Object In sql.sqlDT.Rows
                                    ctl.items.Add(New DCSCustomControls.MyList(row.Item(1).ToString, CInt(row.Item(0).ToString), ""))

                                Next
                                ctl.Selectedindex = 0
                            Else

                                ' Autocomplete is reset first and turned back on only when
                                ' requested, for an editable combo box; a DropDownList style keeps
                                ' it off.
                                ctl.AutoCompleteMode = AutoCompleteMode.None
                                ctl.AutoCompleteSource = AutoCompleteSource.None
                                If BlnAutoComplete Then
                                    If ctl.DropDownStyle <> ComboBoxStyle.DropDownList Then
                                        If TypeName(ctl) = "ComboBox" Or TypeName(ctl) = "ComboBoxDCS" Then
                                            ctl.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                                            ctl.AutoCompleteSource = AutoCompleteSource.ListItems
                                        End If
                                    End If
                                End If

                                ' A plain ComboBox needs at least two columns: column 0 numeric
                                ' and column 1 as the text.
                                If TypeName(ctl) = "ComboBox" Then
                                    For Each row As Object In sql.sqlDT.Rows
                                        ctl.items.Add(New DCSCustomControls.MyList(row.Item(1).ToString, CInt(row.Item(0).ToString), ""))
                                    Next
                                Else
                                    ' ComboBoxDCS adapts to the column count, and Val makes the
                                    ' number lenient: "12abc" gives 12 and "abc" gives 0. One
                                    ' column gives text and number from column 0, two columns give
                                    ' text from column 1, and three or more also pass column 2 as
                                    ' the third value.
                                    If TypeName(ctl) = "ComboBoxDCS" Then

                                        For Each row As DataRow In sql.sqlDT.Rows
                                            If sql.sqlDT.Columns.Count = 1 Then

                                                ctl.items.Add(New DCSCustomControls.MyList(row(0).ToString, CInt(Val(row(0).ToString)), ""))
                                            Else
                                                If sql.sqlDT.Columns.Count = 2 Then

                                                    ctl.items.Add(New DCSCustomControls.MyList(row(1).ToString, CInt(Val(row(0).ToString)), ""))
                                                Else
                                                    If sql.sqlDT.Columns.Count >= 3 Then
                                                        ctl.items.Add(New DCSCustomControls.MyList(row(1).ToString, CInt(Val(row(0).ToString)), row(2).ToString))
                                                    End If

                                                End If

                                            End If
                                        Next
                                    End If

                                End If
                                ' Selects the first loaded item, so a filled combo box never
                                ' starts without a selection.
                                ctl.Selectedindex = 0

                            End If

                        End If


                    End If


                End If


            End If
        End If
        ' Skips the handler on the normal path.
        Exit Sub
L0:
        ' The error is only shown, not raised again, so callers cannot tell that loading failed.
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    
End Module
