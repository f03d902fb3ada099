' Turns the controls laid out on the designer form into a report definition, and manages the
' form's layout-editing mode. Clicking the designer menu item switches the form into design mode
' by building a ControlDesigner over it. Closing the form while in that mode saves the layout to
' FileNameDesign through ControlManager. GenerateReport walks the control tree with
' CreateReportControlList, tags each visible text box or panel with the page section it sits in,
' and passes the list to clsReportDesigner.CreateReport. CheckVisibleItems keeps the section
' checklists and each report text box's event handlers in step with which boxes are visible.
Imports System.IO

Partial Public Class frmReportDesigner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The menu caption doubles as the mode flag: it reads "Done" only after CheckDesignMode has
    ''' entered design mode, so a layout is saved only when controls could have been moved.
    ''' </summary>
    Private Sub frmReportDesigner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.mnuDesigner.Text = "Done" Then
            SaveReportFormats()
        End If
    End Sub

    Private Sub SaveReportFormats()
        Dim cm As New ControlManager
        ' This list differs from the ones used for design mode and report generation by leaving
        ' out pnlMain.
        cm.SaveProperties(Me, New List(Of Control)(New Control() {MenuStrip1, Me, pnlProperties, chkHeader, chkFields, chkFooter, chkTotalFields, tab, lblHeader, lblItemFields, lblTotalFields, dgvSettings, lblRuler}), FileNameDesign)
        ' A fresh manager is created for each save and disposed straight after its single call.
        cm.Dispose() : cm = Nothing
    End Sub
    Private Sub DesignerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDesigner.Click
        CheckDesignMode()
    End Sub
    ''' <summary>
    ''' Reads the menu caption to pick the transition; from "Designer" it changes the caption to
    ''' "Done", sets bolDesignMode and creates the ControlDesigner held in objCD.
    ''' </summary>
    Private Sub CheckDesignMode()
        Dim Mode As String = Me.mnuDesigner.Text
        Select Case Mode
            Case "Designer"
                Me.mnuDesigner.Text = "Done"
                bolDesignMode = True
                ' The control list here is the same one GenerateReport passes to
                ' CreateReportControlList.
                objCD = New ControlDesigner(Me, New List(Of Control)(New Control() {MenuStrip1, Me, pnlProperties, pnlMain, chkHeader, chkFields, chkFooter, chkTotalFields, tab, lblHeader, lblItemFields, lblTotalFields, dgvSettings, lblRuler}), Color.DarkGray, 350, 500, 8)
            Case "Done"
        End Select
    End Sub
    Private Function GenerateReport() As String
        Try
            ' The Report folder under the startup path is created only when it does not exist yet.
            If Not IO.Directory.Exists(Application.StartupPath + "\Report") Then
                IO.Directory.CreateDirectory(Application.StartupPath + "\Report")
            End If

            '================================REPORT PROGRAME STARTS========================
            Dim rptControls As New List(Of clsReportControls)
            ' The loop body is empty; the call fills rptControls by reference, starting at the
            ' form itself with Body as the default section.
            For Each rep As clsReportControls In CreateReportControlList(rptControls, Me, New List(Of Control)(New Control() {MenuStrip1, Me, pnlProperties, pnlMain, chkHeader, chkFields, chkFooter, chkTotalFields, tab, lblHeader, lblItemFields, lblTotalFields, dgvSettings, lblRuler}), clsReportControls.Sections.Body)
            Next
            Dim objRptDesigner2 As New clsReportDesigner
            With objRptDesigner2
                ' Fixed file, dataset and identifier values configure the data source; only the
                ' report name, company name and address come from the current state.
                .FilePath = "C:\DCSData\Report1.rdlc"
                .DataSetName = "DSSales"
                .DataSetPath = "C:\DCSData\IBizERPDemo36DataSet.xsd"
                .DataSourceName = "IBizERPDemo36DataSet"
                .TableName = "SalesItem"
                .TableAdapter = "SalesItemTableAdapter"
                .DataSourceID = "49072f4b-846a-4a95-a366-09c58c4a316d"
                .ReportID = "a52234b8-7569-42c4-9a15-1b19be3c1bb3"
                .ReportCriteriaString = "Kollam to Calicut"
                .ReportName = mReportName
                .CompanyName = DCSApp.CompanyName + " "
                .CompanyAddress = DCSApp.Address + " "

                ' The collected controls go in along with mrs, mparams and mVchtypeID, and the
                ' string CreateReport returns becomes this function's result.
                Dim rdlcFile As String = .CreateReport(mrs, mReportName, rptControls, mparams, mVchtypeID)
                objRptDesigner2 = Nothing
                Return rdlcFile
            End With
            '================================REPORT PROGRAME ENDS==========================

        Catch ex As Exception
            ' Any failure, including folder creation, is shown in a message box and yields an
            ' empty string, so callers must treat "" as no report.
            MsgBox(ex.Message)
            Return ""
        End Try

    End Function
    Private Sub SetMyCaption()
        ' For example, mReportName "Sales" and mVchtypeID 5 give the caption "Flexi Print
        ' [Sales_5] ".
        Text = "Flexi Print [" & mReportName & "_" & mVchtypeID & "] "
    End Sub
    Private Sub RestoreFirstTimeReport()
        Try
            ' Acts only on the first design of a report, ticking the first header item; any
            ' exception is ignored, so a header list with no items leaves the form unchanged.
            If Not mblnFirstTimeReportDesign Then Exit Sub

            Dim txt As New ReportTextBoxDCS
            chkHeader.SetItemChecked(0, True)

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs four passes, one per checklist, matching each item to the text box named by a prefix
    ''' plus the item name.
    ''' </summary>
    Private Sub CheckVisibleItems()
        Try

            ' The four checklists carry this tag while their checks are set from code, and it is
            ' reset to an empty string after the last pass; if a pass throws, the catch shows the
            ' message and the tags keep this value.
            chkHeader.Tag = "PlacingControls"
            chkFields.Tag = "PlacingControls"
            chkTotalFields.Tag = "PlacingControls"
            chkFooter.Tag = "PlacingControls"
            Dim col As Control() = Nothing
            Dim cntrl As Control = Nothing
            For i As Integer = 0 To chkHeader.Items.Count - 1
                ' Find also searches nested controls and compares names without regard to case, so
                ' the exact comparison below keeps only the box named exactly like this; for
                ' example, item "Date" matches "txtHeaderDate".
                col = pnlPageHeader.Controls.Find("txtHeader" & chkHeader.ItemName(i), True)
                For j As Integer = 0 To UBound(col)
                    If col(j).Name = "txtHeader" & chkHeader.ItemName(i) Then
                        If col(j).Visible Then
                            chkHeader.SetItemChecked(i, True)
                            ' A visible box gets its item checked and gains key and focus
                            ' handlers, while a hidden box has the same handlers removed; a hidden
                            ' box's check is not cleared here.
                            AddHandler col(j).KeyDown, AddressOf ReportItemTextBox_KeyDown
                            AddHandler col(j).GotFocus, AddressOf txtGotFocus
                            AddHandler col(j).LostFocus, AddressOf txtLostFocus
                        Else
                            RemoveHandler col(j).KeyDown, AddressOf ReportItemTextBox_KeyDown
                            RemoveHandler col(j).GotFocus, AddressOf txtGotFocus
                            RemoveHandler col(j).LostFocus, AddressOf txtLostFocus
                        End If
                    End If
                Next
            Next

            For i As Integer = 0 To chkFields.Items.Count - 1
                ' Body field boxes also get SizeChanged and MouseUp handlers, on top of the three
                ' that the header, total and footer boxes receive.
                col = pnlBody.Controls.Find("txtFields" & chkFields.ItemName(i), True)
                For j As Integer = 0 To UBound(col)
                    If col(j).Name = "txtFields" & chkFields.ItemName(i) Then
                        If col(j).Visible Then
                            chkFields.SetItemChecked(i, True)
                            AddHandler col(j).KeyDown, AddressOf ReportItemTextBox_KeyDown
                            AddHandler col(j).SizeChanged, AddressOf ReportItemTextBox_SizeChanged
                            AddHandler col(j).MouseUp, AddressOf ReportItemTextBox_MouseUp
                            AddHandler col(j).GotFocus, AddressOf txtGotFocus
                            AddHandler col(j).LostFocus, AddressOf txtLostFocus
                        Else
                            RemoveHandler col(j).KeyDown, AddressOf ReportItemTextBox_KeyDown
                            RemoveHandler col(j).SizeChanged, AddressOf ReportItemTextBox_SizeChanged
                            RemoveHandler col(j).MouseUp, AddressOf ReportItemTextBox_MouseUp
                            RemoveHandler col(j).GotFocus, AddressOf txtGotFocus
                            RemoveHandler col(j).LostFocus, AddressOf txtLostFocus
                        End If
                    End If
                Next
            Next

            For i As Integer = 0 To chkTotalFields.Items.Count - 1
                ' Total boxes are looked up inside pnlPageFooter, the same panel the footer items
                ' use; only the "txtTotal" and "txtFooter" prefixes keep them apart.
                col = pnlPageFooter.Controls.Find("txtTotal" & chkTotalFields.ItemName(i), True)
                For j As Integer = 0 To UBound(col)
                    If col(j).Name = "txtTotal" & chkTotalFields.ItemName(i) Then
                        If col(j).Visible Then
                            chkTotalFields.SetItemChecked(i, True)
                            AddHandler col(j).KeyDown, AddressOf ReportItemTextBox_KeyDown
                            AddHandler col(j).GotFocus, AddressOf txtGotFocus
                            AddHandler col(j).LostFocus, AddressOf txtLostFocus
                        Else
                            RemoveHandler col(j).KeyDown, AddressOf ReportItemTextBox_KeyDown
                            RemoveHandler col(j).GotFocus, AddressOf txtGotFocus
                            RemoveHandler col(j).LostFocus, AddressOf txtLostFocus
                        End If
                    End If
                Next
            Next

            For i As Integer = 0 To chkFooter.Items.Count - 1
                col = pnlPageFooter.Controls.Find("txtFooter" & chkFooter.ItemName(i), True)
                For j As Integer = 0 To UBound(col)
                    If col(j).Name = "txtFooter" & chkFooter.ItemName(i) Then
                        If col(j).Visible Then
                            chkFooter.SetItemChecked(i, True)
                            AddHandler col(j).KeyDown, AddressOf ReportItemTextBox_KeyDown
                            AddHandler col(j).GotFocus, AddressOf txtGotFocus
                            AddHandler col(j).LostFocus, AddressOf txtLostFocus
                        Else
                            RemoveHandler col(j).KeyDown, AddressOf ReportItemTextBox_KeyDown
                            RemoveHandler col(j).GotFocus, AddressOf txtGotFocus
                            RemoveHandler col(j).LostFocus, AddressOf txtLostFocus
                        End If
                    End If
                Next
            Next
            chkHeader.Tag = ""
            chkFields.Tag = ""
            chkTotalFields.Tag = ""
            chkFooter.Tag = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first walk that adds each visible, non-ignored TextBox or Panel to rptControls with
    ''' its section and that section's offsets, then returns the same list it was given.
    ''' </summary>
    Private Function CreateReportControlList(ByRef rptControls As List(Of clsReportControls), ByVal parent As Control, ByRef ignoredlist As List(Of Control), ByVal section As clsReportControls.Sections) As Object
        Try
            If parent Is Nothing Then
                Return rptControls
            End If

            Dim childTop As Long = 0
            Dim childLeft As Long = 0
            Dim childHeight As Long = 0

            ' A control counts as inside a section only when it is that section panel or one of
            ' its direct children. Deeper descendants, and the form itself, keep the section
            ' passed in by the caller, with all three offsets left at zero.
            If parent.Parent IsNot Nothing Then
                If parent.Name = pnlPageHeader.Name Or parent.Parent.Name = pnlPageHeader.Name Then
                    section = clsReportControls.Sections.PageHeader
                    childTop = pnlPageHeader.Top
                    childLeft = pnlPageHeader.Left
                    childHeight = pnlPageHeader.Height
                ElseIf parent.Name = pnlPageFooter.Name Or parent.Parent.Name = pnlPageFooter.Name Then
                    section = clsReportControls.Sections.PageFooter
                    ' The footer's top is measured from pnlBody's top, unlike header and body,
                    ' which use their own Top; for example, footer Top 400 with body Top 100 gives
                    ' 300.
                    childTop = pnlPageFooter.Top - pnlBody.Top
                    childLeft = pnlPageFooter.Left
                    childHeight = pnlPageFooter.Height
                ElseIf parent.Name = pnlBody.Name Or parent.Parent.Name = pnlBody.Name Then
                    section = clsReportControls.Sections.Body
                    childTop = pnlBody.Top
                    childLeft = pnlBody.Left
                    childHeight = pnlBody.Height
                End If
            End If

            ' Ignored controls, including the form itself, are not added, but the loop below still
            ' walks their children.
            If Not ignoredlist.Contains(parent) And parent.Visible Then
                If TypeOf parent Is TextBox Or TypeOf parent Is Panel Then
                    If parent.Name = "pnlPageHeader" Then
                    End If
                    If parent.Name = "pnlPageFooter" Then
                    End If
                    If parent.Name = "pnlBody" Then
                    End If
                    ' Every match is recorded as ControlDef.TextBox, panels included.
                    rptControls.Add(New clsReportControls(clsReportControls.ControlDef.TextBox, section, parent, childTop, childLeft, childHeight))
                End If
            End If


            For Each child As Control In parent.Controls
                ' Passing the current section down lets deeper descendants inherit it.
                CreateReportControlList(rptControls, child, ignoredlist, section)
            Next

            Return rptControls

        Catch ex As Exception
            ' On error the message is shown and the list filled so far is returned.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        Return rptControls
    End Function


End Class
