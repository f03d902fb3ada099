' Fills a Windows Forms list-type control from the rows of a query and picks the fill strategy
' from the control's runtime type name. The query is opened through sqlControl, and the control's
' existing contents are cleared unless appending was requested. Rows are then copied in as
' ListView items, text-box autocomplete entries, grid rows or a bound view, or MyList items for
' list and combo boxes. Any runtime error is shown in a critical message box, and the method
' returns without passing the error on.
Imports DCSCustomControls

Partial Module mdlMain


    ''' <summary>
    ''' ctl is late bound, so every member call is resolved at runtime. A type not matched by the
    ''' branches below falls through to the combo-box branch and must expose AutoCompleteMode,
    ''' DropDownStyle and Selectedindex, or the call lands in the error handler.
    ''' </summary>
    Public Sub loadcontrol(ByVal ctl As Object, ByVal Query As String, Optional ByVal blnProgress As Boolean = False, Optional ByVal BlnAppendToCurrent As Boolean = False, Optional ByVal BlnAutoComplete As Boolean = True, Optional BlnFastFill As Boolean = False)
        On Error GoTo L0
        Dim rs As New sqlControl
        rs.Open(Query)
        ' Appending skips only the clearing block below; the ListView, ListBox and DataGridView
        ' branches still clear their own items or columns.
        If BlnAppendToCurrent = True Then
        Else
            If TypeName(ctl) = "ComboBox" Then
                ctl.datasource = Nothing
                ctl.items.Clear()
            End If
            If TypeName(ctl) = "ComboBoxDCS" Then
                ctl.datasource = Nothing
                ctl.items.Clear()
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
        ' An empty result returns here, after the clearing, so the control is left empty rather
        ' than showing earlier rows.
        If rs.RecordCount <= 0 Then Exit Sub
        If blnProgress = True Then
        End If
        If rs.RecordCount > 0 Then
            Dim i As Integer
            If TypeName(ctl) = "ListView" Then

                ctl.Columns.Clear()
                For i = 0 To rs.FieldCount - 1
                    ' Each query field becomes a 100-pixel column whose key and header are both
                    ' the field name.
                    ctl.Columns.Add(rs.FieldName(i).ToString(), rs.FieldName(i).ToString(), 100)
                Next

                ctl.Items.Clear()
                While Not rs.eof

                    ' Column 0 becomes the item key and column 1 its text; columns from index 2
                    ' onward become subitems, so the query needs at least two columns.
                    ctl.Items.Add(rs.fields(0).ToString(), rs.fields(1).ToString(), "")
                    For i = 2 To rs.sqlDT.Columns.Count - 1
                        ctl.Items(ctl.Items.Count - 1).SubItems.Add(rs.fields(i).ToString())
                    Next

                    rs.MoveNext()
                End While
            ElseIf TypeName(ctl) = "TextBox" Or TypeName(ctl) = "TextBoxDCS" Then

                ctl.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                ctl.AutoCompleteSource = AutoCompleteSource.CustomSource

                ' Only a plain TextBox receives the second column's values as suggestions;
                ' TextBoxDCS gets the autocomplete settings but no entries here.
                If TypeName(ctl) <> "TextBoxDCS" Then
                    For Each mrs In rs.sqlDT.Rows
                        ctl.AutoCompleteCustomSource.Add(mrs.Item(1).ToString)
                    Next
                End If

            ElseIf TypeName(ctl) = "DataGridView" Then
                Dim cwid As Double

                cwid = ctl.Width

                ctl.columns.clear()

                If BlnAppendToCurrent = True Then

                Else
                    ctl.DataSource = Nothing
                End If

                If BlnFastFill = False Then
                    ' For example, a 600-pixel-wide grid with a 3-field query gives 200 pixels per
                    ' column.
                    cwid = Val(cwid / rs.FieldCount)
                    ' This extra first column holds a running serial number, so query column i is
                    ' shown at grid column i+1.
                    ctl.Columns.Add("SlNo", "SlNo")
                    For i = 0 To rs.sqlDT.Columns.Count - 1
                        ctl.Columns.Add(rs.sqlDT.Columns(i).Caption, rs.sqlDT.Columns(i).Caption)
                        ctl.Columns(i).Width = cwid
                        ctl.Columns(i).ReadOnly = True

                        Select Case rs.sqlDT.Columns(i).DataType.Name
                            Case "Decimal", "Boolean", "Int32", "Double"
                        End Select
                    Next

                    ' The array has one more slot than the query has columns: slot 0 holds the
                    ' serial and slots 1 to n hold the row values.
                    Dim myStr(rs.sqlDT.Columns.Count) As String
                    ctl.Columns(0).Width = 30
                    For Each dtr In rs.sqlDT.Rows
                        For i = 0 To rs.sqlDT.Columns.Count - 1
                            myStr(i + 1) = dtr.Item(i).ToString
                            ' The serial is the grid's row count taken before the add.
                            myStr(0) = ctl.rows.count
                        Next
                        ctl.Rows.Add(myStr)
                    Next
                    ctl.Columns(i).Width = cwid
                Else
                    ' Fast fill binds the table's default view directly instead of copying rows,
                    ' and it hides column 0 when more than one column is shown.
                    ctl.DataSource = rs.sqlDT.DefaultView
                    If ctl.columns.count > 1 Then
                        ctl.columns(0).visible = False
                    End If

                End If

            Else

                If TypeName(ctl) = "ListBoxDCS" Or TypeName(ctl) = "ListBox" Or TypeName(ctl) = "CheckedListBox" Or TypeName(ctl) = "CheckedListBoxDCS" Then
                    ctl.Items.Clear()
                    For Each mrs In rs.sqlDT.Rows
                        ' Each MyList item takes column 1 as its display text and column 0 as its
                        ' value.
                        ctl.items.Add(New MyList(mrs.Item(1).ToString, mrs.Item(0).ToString, ""))
                    Next
                    ctl.Selectedindex = 0
                Else

                    ' Autocomplete is reset first and turned back on only when requested, and only
                    ' for ComboBox or ComboBoxDCS controls whose style is not DropDownList.
                    ctl.AutoCompleteMode = AutoCompleteMode.None
                    ctl.AutoCompleteSource = AutoCompleteSource.None

                    If BlnAutoComplete = True Then
                        If ctl.DropDownStyle <> ComboBoxStyle.DropDownList Then
                            If TypeName(ctl) = "ComboBox" Or TypeName(ctl) = "ComboBoxDCS" Then
                                ctl.AutoCompleteMode = AutoCompleteMode.SuggestAppend
                                ctl.AutoCompleteSource = AutoCompleteSource.ListItems
                            End If
                        End If
                    End If
                    If TypeName(ctl) = "ComboBox" Then
                        For Each mrs In rs.sqlDT.Rows
                            ctl.items.Add(New MyList(mrs.Item(1).ToString, mrs.Item(0).ToString, ""))
                        Next

                    Else

                        If TypeName(ctl) = "ComboBoxDCS" Then
                            For Each mrs As DataRow In rs.sqlDT.Rows
                                ' The number of query columns sets the item's shape. One column
                                ' serves as both text and value, two take the text from column 1
                                ' and the value from column 0, and three or more add column 2 as a
                                ' third field. Val turns a non-numeric key into 0; for example,
                                ' the row ("12","Apple") gives text Apple and value 12.
                                If rs.sqlDT.Columns.Count = 1 Then
                                    ctl.items.Add(New MyList(mrs(0).ToString(), Val(mrs(0).ToString()), ""))
                                Else
                                    If rs.sqlDT.Columns.Count = 2 Then
                                        ctl.items.Add(New MyList(mrs(1).ToString(), Val(mrs(0).ToString()), ""))
                                    Else
                                        If rs.sqlDT.Columns.Count >= 3 Then
                                            ctl.items.Add(New MyList(mrs(1).ToString(), Val(mrs(0).ToString()), mrs(2).ToString()))
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If

                    ' Selecting index 0 picks the first loaded item.
                    ctl.Selectedindex = 0
                End If
            End If
        End If

        Exit Sub
L0:
        ' Only the error description is shown, and a partly filled control is left as it is.
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Exit Sub
        Resume
    End Sub

End Module
