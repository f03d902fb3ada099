' Builds and edits a report layout on three panels: body, page header and page footer.
' PlaceItemControls runs a query and creates a hidden body text box for each column, plus a hidden
' Sum total box in the page footer for numeric columns. PlaceControls creates hidden boxes for the
' entries of the header or footer checklist. The ItemCheck handlers then find a box by a name
' prefix plus the item's name, show or hide it, and attach its key, focus and mouse handlers only
' while it is shown. The "PlacingControls" Tag on each checklist makes these handlers return early
' while the lists are being rebuilt. ReorderItemList returns the visible body boxes in
' left-to-right order.
Partial Public Class frmReportDesigner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ItemCheck is raised before the checked state changes, so the new state is read from
    ''' e.NewValue rather than from the list.
    ''' </summary>
    Private Sub chkFields_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles chkFields.ItemCheck
        Try
            '---> Skip the events when loading settings box...
            If chkFields.Tag = "PlacingControls" Then Exit Sub

            If e.NewValue = CheckState.Checked Then
                ' The body box was created by PlaceItemControls under the name "txtFields" plus
                ' the item's name, so the lookup works only after that method has run for the
                ' current query.
                pnlBody.Controls.Item("txtFields" & chkFields.ItemName(e.Index)).Visible = True
                With pnlBody.Controls.Item("txtFields" & chkFields.ItemName(e.Index))
                    AddHandler .KeyDown, AddressOf ReportItemTextBox_KeyDown
                    AddHandler .SizeChanged, AddressOf ReportItemTextBox_SizeChanged
                    AddHandler .MouseUp, AddressOf ReportItemTextBox_MouseUp
                    AddHandler .GotFocus, AddressOf txtGotFocus
                    AddHandler .LostFocus, AddressOf txtLostFocus
                End With
            Else
                pnlBody.Controls.Item("txtFields" & chkFields.ItemName(e.Index)).Visible = False
                With pnlBody.Controls.Item("txtFields" & chkFields.ItemName(e.Index))
                    ' Each check adds one subscription and each uncheck removes one, so the
                    ' handlers stay single while checks and unchecks alternate; removing a handler
                    ' that was never added does nothing.
                    RemoveHandler .KeyDown, AddressOf ReportItemTextBox_KeyDown
                    RemoveHandler .SizeChanged, AddressOf ReportItemTextBox_SizeChanged
                    RemoveHandler .MouseUp, AddressOf ReportItemTextBox_MouseUp
                    RemoveHandler .GotFocus, AddressOf txtGotFocus
                    RemoveHandler .LostFocus, AddressOf txtLostFocus
                End With
            End If

            ' Runs after every check or uncheck, so the layout is recalculated with the box's new
            ' visibility.
            AlignItemTextBox()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the visible ReportItemTextBoxDCS controls of pnlBody in ascending Left order. It
    ''' works as a repeated minimum search: each pass starts from one unsorted box, walks all
    ''' controls, and moves to any unsorted visible box lying at or left of the current one.
    ''' </summary>
    Private Function ReorderItemList() As List(Of ReportItemTextBoxDCS)
        Try
            Dim rItem As ReportItemTextBoxDCS
            Dim lItem As ReportItemTextBoxDCS
            Dim itemcount As Integer = pnlBody.Controls.Count
            Dim key As String = ""
            rItem = New ReportItemTextBoxDCS()
            lItem = New ReportItemTextBoxDCS()
            Dim sortedList As New List(Of ReportItemTextBoxDCS)
            Dim location As Double = 0

            ' An empty panel gives an empty list rather than Nothing.
            If itemcount <= 0 Then
                Return sortedList
            End If
            location = 0

            Dim add2List As Boolean = False
            Dim skipOuter As Boolean = False
            ' The upper bound is read once, so the loop covers the controls present at entry.
            For l = 0 To pnlBody.Controls.Count - 1

                ' When the previous pass added a box other than the one at its own index, the
                ' index is stepped back, so that unsorted box is tried again on the next pass.
                If skipOuter = True Then
                    l = l - 1
                End If

                If TypeOf (pnlBody.Controls.Item(l)) Is ReportItemTextBoxDCS Then
                    skipOuter = False
                    rItem = CType(pnlBody.Controls.Item(l), ReportItemTextBoxDCS)
                    add2List = False
                    If rItem.Visible = True Then
                        lItem = Nothing
                        ' Boxes already placed in the list are skipped, so each box is added at
                        ' most once.
                        If sortedList IsNot Nothing Then lItem = sortedList.Find(Function(x) x.Equals(rItem))

                        If lItem Is Nothing Then
                            For Each Ctrl As Control In pnlBody.Controls
                                If TypeOf (Ctrl) Is ReportItemTextBoxDCS Then

                                    If Ctrl.Visible = True Then
                                        ' Ties go to the later control in panel order. Example
                                        ' with Lefts 200, 5 and 100 at indexes 0, 1 and 2: the
                                        ' first pass walks 200, then 5, and adds 5. The index
                                        ' steps back, and the next pass from 200 adds 100. The
                                        ' third pass adds 200. The result is [5, 100, 200].
                                        If rItem.Left >= Ctrl.Left Then
                                            lItem = Nothing
                                            If sortedList IsNot Nothing Then lItem = sortedList.Find(Function(x) x.Equals(Ctrl))
                                            If lItem Is Nothing Then
                                                ' A different box was chosen, so the outer index
                                                ' must revisit this position.
                                                If Not rItem Is Ctrl Then skipOuter = True

                                                rItem = DirectCast(Ctrl, ReportItemTextBoxDCS)
                                                add2List = True
                                            End If
                                        End If
                                    End If
                                End If
                            Next

                        End If
                    End If
                End If

                'Add to sorted List
                If add2List = True Then
                    If sortedList Is Nothing Then sortedList = New List(Of ReportItemTextBoxDCS)
                    ' rItem is now the leftmost unsorted visible box found in this pass.
                    sortedList.Add(rItem)
                End If

            Next
            Return sortedList

        Catch ex As Exception
            ' No Return follows, so after the message the function gives Nothing to its caller.
            MsgBox(ex.Message, MsgBoxStyle.Information)

        End Try
    End Function

    ''' <summary>
    ''' Body boxes share the panel width evenly; footer totals reuse the same width and Left values,
    ''' so each total sits under its column.
    ''' </summary>
    Private Sub PlaceItemControls(section As clsReportControls.Sections, sql As String)
        Try
            '---> Skip the events when loading settings box...
            chkFields.Tag = "PlacingControls"
            chkTotalFields.Tag = "PlacingControls"

            mrs.Open(sql)

            ' With no rows the lists and boxes stay as they were.
            If mrs.eof Then
                Exit Sub
            ElseIf mrs.FieldCount <= 0 Then
            Else  'Having data the run it...
                Dim reportItem As ReportItemTextBoxDCS = New ReportItemTextBoxDCS
                Dim totalItem As ReportTextBoxDCS = New ReportTextBoxDCS
                ' Ten pixels of margin are split among the columns. Example: a width of 810 with 4
                ' fields gives w = 200, with Lefts 5, 205, 405 and 605.
                Dim w As Double = ((pnlBody.Width - 10) / mrs.FieldCount)
                Dim l As Double = 5

                chkFields.Items.Clear()
                chkTotalFields.Items.Clear()

                ' The list index and the field index match, so ItemName(i) and ItemDataString(i)
                ' below refer to the item just added.
                For i = 0 To mrs.FieldCount - 1
                    chkFields.AddItem(mrs.FieldName(i), i, mrs.FieldName(i))
                    reportItem = New ReportItemTextBoxDCS()
                    reportItem.Parent = pnlBody
                    reportItem.Name = "txtFields" & chkFields.ItemName(i).ToString
                    reportItem.Text = chkFields.ItemDataString(i).ToString
                    reportItem.Tag = chkFields.ItemDataString(i).ToString
                    reportItem.Top = 0
                    reportItem.Height = pnlBody.Height - 10
                    reportItem.Width = CInt(w)
                    ' l stays a Double and is rounded only here, so rounding does not build up
                    ' across columns.
                    reportItem.Left = CInt(l)
                    reportItem.BringToFront()
                    reportItem.ReadOnly = False
                    reportItem.BorderStyle = BorderStyle.None
                    reportItem.AutoSize = False

                    If pnlBody.Contains(reportItem) Then
                        pnlBody.Controls.Remove(reportItem)
                    End If

                    pnlBody.Controls.Add(reportItem)
                    ' Boxes start hidden; checking the field in chkFields shows them.
                    reportItem.Visible = False

                    'Adding fields for total...
                    If mrs.sqlDT(0).Table.Columns.Item(i).DataType.ToString IsNot Nothing Then

                        ' Only columns whose .NET type name matches one of these strings exactly
                        ' get a total box.
                        If mrs.sqlDT(0).Table.Columns.Item(i).DataType.ToString = "System.Double" Or
                            mrs.sqlDT(0).Table.Columns.Item(i).DataType.ToString = "System.Decimal" Or
                                mrs.sqlDT(0).Table.Columns.Item(i).DataType.ToString = "System.integer" Or
                                    mrs.sqlDT(0).Table.Columns.Item(i).DataType.ToString = "System.Int32" Or
                                        mrs.sqlDT(0).Table.Columns.Item(i).DataType.ToString = "System.Int64" Then

                            chkTotalFields.AddItem(mrs.FieldName(i), i, mrs.FieldName(i))
                            totalItem = New ReportTextBoxDCS()
                            totalItem.Parent = pnlPageFooter
                            totalItem.Name = "txtTotal" & chkFields.ItemName(i)
                            ' Text and Tag both hold a report expression that sums the field over
                            ' the "DSSales" dataset.
                            totalItem.Text = "=Sum(Fields!" & chkFields.ItemDataString(i) & ".Value,""DSSales"")"
                            totalItem.Tag = "=Sum(Fields!" & chkFields.ItemDataString(i) & ".Value,""DSSales"")"
                            totalItem.Top = 0
                            totalItem.Height = pnlPageFooter.Height - 10
                            totalItem.Width = CInt(w)
                            totalItem.Left = CInt(l)
                            totalItem.BringToFront()
                            totalItem.ReadOnly = False
                            totalItem.BorderStyle = BorderStyle.None
                            totalItem.AutoSize = False

                            If pnlPageFooter.Contains(totalItem) Then
                                pnlPageFooter.Controls.Remove(totalItem)
                            End If

                            pnlPageFooter.Controls.Add(totalItem)
                            totalItem.Visible = False
                        End If
                    End If

                    l = l + w
                Next

                '---> Unskip the events when loading settings box...
                chkFields.Tag = ""
                chkTotalFields.Tag = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Creates one hidden box for each entry in the header or footer checklist. The names match the
    ''' ones AddHeaderControl and chkFooter_ItemCheck search for, so those handlers reuse these
    ''' boxes instead of creating new ones.
    ''' </summary>
    Private Sub PlaceControls(section As clsReportControls.Sections)  'For Headers and Footers
        Try
            '---> Skip the events when loading settings box...
            chkHeader.Tag = "PlacingControls"
            chkFooter.Tag = "PlacingControls"

            Dim checkbox As DCSCustomControls.CheckedListBoxDCS = Nothing
            Dim panel As ReportPanelDCS = Nothing
            Dim controlname As String = "txtHeader"

            ' Any section other than PageHeader or PageFooter leaves checkbox as Nothing and
            ' returns below.
            If section = clsReportControls.Sections.PageHeader Then
                checkbox = chkHeader
                panel = pnlPageHeader
                controlname = "txtHeader"
            ElseIf section = clsReportControls.Sections.PageFooter Then
                checkbox = chkFooter
                panel = pnlPageFooter
                controlname = "txtFooter"
            End If

            If checkbox Is Nothing Then
                Exit Sub
            End If

            Dim reportTextBox As ReportTextBoxDCS
            reportTextBox = New ReportTextBoxDCS()

            ' Boxes are placed at Top 0 with default size and Left; they become visible when their
            ' list item is checked.
            For i = 0 To checkbox.Items.Count - 1
                reportTextBox = New ReportTextBoxDCS()
                reportTextBox.Parent = panel
                reportTextBox.Name = controlname & checkbox.ItemName(i).ToString
                reportTextBox.Text = checkbox.ItemDataString(i).ToString
                reportTextBox.Tag = checkbox.ItemDataString(i).ToString
                reportTextBox.Top = 0
                reportTextBox.BringToFront()
                reportTextBox.ReadOnly = False
                reportTextBox.BorderStyle = BorderStyle.None
                reportTextBox.AutoSize = False

                If panel.Contains(reportTextBox) Then
                    panel.Controls.Remove(reportTextBox)
                End If

                panel.Controls.Add(reportTextBox)
                reportTextBox.Visible = False
            Next

            '---> Unskip the events when loading settings box...
            checkbox.Tag = ""
            chkTotalFields.Tag = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Total boxes are looked up by "txtTotal" plus the item's data string, while PlaceItemControls
    ''' names them from chkFields.ItemName.
    ''' </summary>
    Private Sub chkTotalFields_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles chkTotalFields.ItemCheck
        Try
            '---> Skip the events when loading settings box...
            If chkTotalFields.Tag = "PlacingControls" Then Exit Sub

            If e.NewValue = CheckState.Checked Then
                pnlPageFooter.Controls.Item("txtTotal" & chkTotalFields.ItemDataString(e.Index)).Visible = True
                With pnlPageFooter.Controls.Item("txtTotal" & chkTotalFields.ItemDataString(e.Index))
                    ' A box left outside the footer's bounds is moved back to the edge before it
                    ' is shown.
                    If .Left > pnlPageFooter.Width Then .Left = 0
                    If .Top > pnlPageFooter.Height Then .Top = 0
                    .BringToFront()
                    .BackColor = Color.Gray

                    ' Total boxes get key and focus handlers only, with no size or mouse handlers
                    ' as body boxes have.
                    AddHandler .KeyDown, AddressOf ReportItemTextBox_KeyDown
                    AddHandler .GotFocus, AddressOf txtGotFocus
                    AddHandler .LostFocus, AddressOf txtLostFocus

                End With
            Else
                pnlPageFooter.Controls.Item("txtTotal" & chkTotalFields.ItemDataString(e.Index)).Visible = False
                With pnlPageFooter.Controls.Item("txtTotal" & chkTotalFields.ItemDataString(e.Index))

                    RemoveHandler .KeyDown, AddressOf ReportItemTextBox_KeyDown
                    RemoveHandler .GotFocus, AddressOf txtGotFocus
                    RemoveHandler .LostFocus, AddressOf txtLostFocus

                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub


    Private Sub chkHeader_ControlRemoved(sender As Object, e As ControlEventArgs) Handles chkHeader.ControlRemoved

    End Sub

    ''' <summary>
    ''' Shows or hides the header box for the checked item, creating it first if none exists. It
    ''' returns the box, or a new unparented ReportTextBoxDCS when the lists are being rebuilt or an
    ''' error occurs.
    ''' </summary>
    Private Function AddHeaderControl(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) As ReportTextBoxDCS
        Dim nullReportTextBox As ReportTextBoxDCS = New ReportTextBoxDCS()
        Dim reportTextBox As ReportTextBoxDCS = nullReportTextBox
        Try
            '---> Skip the events when loading settings box...
            If chkHeader.Tag = "PlacingControls" Then Return reportTextBox

            'Try to see if the control is already there...
            Dim foundControl As Control = Nothing
            Dim cl() As Control
            ' The search includes nested controls, and the exact name check below keeps the last
            ' match.
            cl = pnlPageHeader.Controls.Find("txtHeader" & chkHeader.ItemName(e.Index), True)

            For i = 0 To UBound(cl)
                If cl(i).Name = "txtHeader" & chkHeader.ItemName(e.Index) Then
                    foundControl = cl(i)
                    If foundControl.Left > pnlPageHeader.Width Then foundControl.Left = 0
                    If foundControl.Top > pnlPageHeader.Height Then foundControl.Top = 0
                    foundControl.BringToFront()
                    foundControl.BackColor = Color.Gray
                End If
            Next

            'IF FIELD DOES NOT EXIST, ADD TEXT BOX TO DESIGN...
            reportTextBox = New ReportTextBoxDCS()

            ' A box made here is added already visible at 0, 0 with a grey background; the check
            ' state below then decides its final visibility.
            If foundControl Is Nothing Then
                reportTextBox.Parent = pnlPageHeader
                reportTextBox.Name = "txtHeader" & chkHeader.ItemName(e.Index)
                reportTextBox.Text = chkHeader.ItemDataString(e.Index)
                reportTextBox.Tag = chkHeader.ItemDataString(e.Index)
                reportTextBox.Top = 0
                reportTextBox.Left = 0
                reportTextBox.BringToFront()
                reportTextBox.ReadOnly = False
                reportTextBox.BorderStyle = BorderStyle.None
                reportTextBox.AutoSize = False
                reportTextBox.BackColor = Color.Gray

                pnlPageHeader.Controls.Add(reportTextBox)
                reportTextBox.Visible = True
                foundControl = reportTextBox
            End If


            ' Grey marks a shown header box and white a hidden one.
            If e.NewValue = CheckState.Checked Then
                foundControl.Visible = True
                foundControl.BackColor = Color.Gray

                AddHandler foundControl.KeyDown, AddressOf ReportItemTextBox_KeyDown
                AddHandler foundControl.GotFocus, AddressOf txtGotFocus
                AddHandler foundControl.LostFocus, AddressOf txtLostFocus
            Else
                foundControl.Visible = False
                foundControl.BackColor = Color.White

                RemoveHandler foundControl.KeyDown, AddressOf ReportItemTextBox_KeyDown
                RemoveHandler foundControl.GotFocus, AddressOf txtGotFocus
                RemoveHandler foundControl.LostFocus, AddressOf txtLostFocus
            End If

            ' Throws if the box found by name is not a ReportTextBoxDCS; the Catch below then
            ' shows the message and returns the unparented box.
            Return DirectCast(foundControl, ReportTextBoxDCS)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return nullReportTextBox
        End Try

    End Function
    Private Sub chkHeader_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles chkHeader.ItemCheck
        ' The returned box is not used here.
        AddHeaderControl(sender, e)
    End Sub

    ''' <summary>
    ''' Works like AddHeaderControl for the page footer, but sets no background colour on check or
    ''' uncheck and returns nothing.
    ''' </summary>
    Private Sub chkFooter_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles chkFooter.ItemCheck
        Try
            '---> Skip the events when loading settings box...
            If chkFooter.Tag = "PlacingControls" Then Exit Sub

            'SEARCH FOR THE Header TO SEE IF IT IS ALREADY THERE...
            Dim foundControl As Control = Nothing
            ' The search includes nested controls; if several names match, the last one is used.
            Dim cl() As Control = pnlPageFooter.Controls.Find("txtFooter" & chkFooter.ItemName(e.Index), True)

            For i = 0 To UBound(cl)
                If cl(i).Name = "txtFooter" & chkFooter.ItemName(e.Index) Then
                    foundControl = cl(i)
                    If foundControl.Left > pnlPageFooter.Width Then foundControl.Left = 0
                    If foundControl.Top > pnlPageFooter.Height Then foundControl.Top = 0
                    foundControl.BringToFront()
                    foundControl.BackColor = Color.Gray
                End If
            Next

            'IF FIELD DOES NOT EXIST, ADD TEXT BOX TO DESIGN...
            Dim reportTextBox As ReportTextBoxDCS = New ReportTextBoxDCS()

            If foundControl Is Nothing Then
                reportTextBox.Parent = pnlPageFooter
                reportTextBox.Name = "txtFooter" & chkFooter.ItemName(e.Index)
                reportTextBox.Text = chkFooter.ItemDataString(e.Index)
                reportTextBox.Tag = chkFooter.ItemDataString(e.Index)
                reportTextBox.Top = 0
                reportTextBox.Left = 0
                reportTextBox.BringToFront()
                reportTextBox.ReadOnly = False
                reportTextBox.BorderStyle = BorderStyle.None
                reportTextBox.AutoSize = False

                reportTextBox.BringToFront()

                pnlPageFooter.Controls.Add(reportTextBox)
                reportTextBox.Visible = True
                foundControl = reportTextBox
            End If

            ' For a box just created, this either keeps it shown with handlers attached or hides
            ' it straight away.
            If e.NewValue = CheckState.Checked Then
                foundControl.Visible = True

                AddHandler foundControl.KeyDown, AddressOf ReportItemTextBox_KeyDown
                AddHandler foundControl.GotFocus, AddressOf txtGotFocus
                AddHandler foundControl.LostFocus, AddressOf txtLostFocus
            Else
                foundControl.Visible = False

                RemoveHandler foundControl.KeyDown, AddressOf ReportItemTextBox_KeyDown
                RemoveHandler foundControl.GotFocus, AddressOf txtGotFocus
                RemoveHandler foundControl.LostFocus, AddressOf txtLostFocus
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

End Class
