Imports Microsoft.Reporting.WinForms

Partial Public Class frmReportDesigner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values a header or footer box can show besides the report parameters; CreateTextRun turns
    ''' them into report globals.
    ''' </summary>
    Private Shared ReadOnly GlobalTags As String() = {"ExecDate", "ExecTime", "PageNo", "TotalPages"}

    ''' <summary>
    ''' Opens the designer on a print layout: the header and footer lists offer every report
    ''' parameter (shown as &lt;Name&gt;, which CreateTextRun binds) and the page globals, the field
    ''' lists offer the columns of SQL, and a layout saved before under ReportName and VchtypeID
    ''' is put back with its page settings and pictures. DesignFile names the layout file (by
    ''' default Report\ReportName_VchtypeID.xml beside the program). Returns True when the
    ''' layout was loaded.
    ''' </summary>
    Public Async Function LoadWindow(ByVal SQL As String, ByVal ReportType As String, ByVal VchtypeID As Integer, ByVal ReportName As String, ByVal blnNew As Boolean,
                                     ByVal Params As List(Of ReportParameter), ByVal DesignFile As String, ByVal NoOfItems As Integer) As Task(Of Boolean)
        Try
            mSQL = SQL
            mReportType = ReportType
            mVchtypeID = VchtypeID
            mReportName = ReportName
            mblnNew = blnNew
            mparams = If(Params, New List(Of ReportParameter))
            mNoOfItems = NoOfItems
            SetMyCaption()

            If Not IO.Directory.Exists(Application.StartupPath & "\Report") Then IO.Directory.CreateDirectory(Application.StartupPath & "\Report")
            If DesignFile <> "" Then
                FileNameDesign = DesignFile
            Else
                FileNameDesign = Application.StartupPath & "\Report\" & MakeFileName(mReportName & "_" & mVchtypeID) & ".xml"
            End If

            chkHeader.Items.Clear()
            chkFooter.Items.Clear()
            Dim i As Integer = 0
            For Each p As ReportParameter In mparams
                chkHeader.AddItem(p.Name, i, "<" & p.Name & ">")
                chkFooter.AddItem(p.Name, i, "<" & p.Name & ">")
                i += 1
            Next
            For Each strTag As String In GlobalTags
                chkHeader.AddItem(strTag, i, "<" & strTag & ">")
                chkFooter.AddItem(strTag, i, "<" & strTag & ">")
                i += 1
            Next
            PlaceControls(clsReportControls.Sections.PageHeader)
            PlaceControls(clsReportControls.Sections.PageFooter)
            PlaceItemControls(clsReportControls.Sections.Body, mSQL)

            Dim rs As New sqlControl
            rs.AddParam("@ReportName", mReportName)
            rs.AddParam("@VchtypeID", mVchtypeID)
            rs.Open("Select * From tblReportXML Where ReportName=@ReportName and VchtypeID=@VchtypeID")
            mblnFirstTimeReportDesign = rs.eof OrElse (rs("DesignData") & "") = ""
            If Not mblnFirstTimeReportDesign Then
                Await WriteTextAsync(FileNameDesign, rs("DesignData") & "")
                Dim cm As New ControlManager
                cm.RestoreProperties(Me, FileNameDesign)
                cm.Dispose() : cm = Nothing
                SetMyCaption()
                ' Settings are read back from the columns named in the hidden FieldName column;
                ' rows 21 to 32 are the pictures, kept in tblImageData.
                For ix As Integer = 0 To dgvSettings.RowCount - 1
                    Dim strField As String = dgvSettings(2, ix).Value & ""
                    If strField = "" Then Continue For
                    If ix >= 21 And ix <= 32 Then
                        picTemp.Image = Nothing
                        ImageSave.RetriveBinaryImage(rs("ReportID"), mReportName & mVchtypeID & "_" & strField, "ReportDesigner", picTemp, False)
                        If picTemp.Image IsNot Nothing Then dgvSettings(1, ix).Value = picTemp.Image
                    ElseIf rs.sqlDT.Columns.Contains(strField) AndAlso Not IsDBNull(rs(strField)) Then
                        dgvSettings(1, ix).Value = rs(strField).ToString
                    End If
                Next
            ElseIf mNoOfItems > 0 Then
                dgvSettings(1, 7).Value = mNoOfItems.ToString
            End If
            CheckVisibleItems()
            RestoreFirstTimeReport()
            AlignPanels()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & " Designer")
            Return False
        End Try
    End Function

    Private Shared Function MakeFileName(ByVal s As String) As String
        For Each c As Char In IO.Path.GetInvalidFileNameChars()
            s = s.Replace(c, "_"c)
        Next
        Return s
    End Function

    ''' <summary>
    ''' Shows the layout as it stands with the data of the query in the report viewer. Page size
    ''' and margins come from the saved row of the report, so a new layout is saved first.
    ''' </summary>
    Private Async Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        Try
            Dim rs As New sqlControl
            rs.AddParam("@ReportName", mReportName)
            rs.AddParam("@VchtypeID", mVchtypeID)
            rs.Open("Select ReportID From tblReportXML Where ReportName=@ReportName and VchtypeID=@VchtypeID")
            If rs.eof Then
                If MsgBox("The layout has to be saved before it can be previewed. Save it now?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
                Await SaveData()
            End If
            SaveReportFormats()
            Dim rdlcFile As String = GenerateReport()
            If rdlcFile = "" Then Exit Sub
            Dim rsData As New sqlControl
            rsData.Open(mSQL)
            Dim rv As New frmReportViewer
            rv.MdiParent = Me.MdiParent
            If rv.MdiParent IsNot Nothing Then DockChildForm(rv, "full")
            rv.Show()
            rv.LoadReport(rdlcFile, mReportName, rsData, mReportType, mVchtypeID, mparams, False, False, True, False, mNoOfItems)
            rv.Focus()
        Catch ex As Exception
            MsgBox(ex.Message & " Designer")
        End Try
    End Sub

    ''' <summary>
    ''' Writes the layout (the same file that is saved as DesignData) to a file of the user's
    ''' choice.
    ''' </summary>
    Private Sub ExportDesignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportDesignToolStripMenuItem.Click
        Try
            Dim dlg As New SaveFileDialog
            dlg.Filter = "Design Files|*.xml"
            dlg.FileName = MakeFileName(mReportName & "_" & mVchtypeID) & ".xml"
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            SaveReportFormats()
            IO.File.Copy(FileNameDesign, dlg.FileName, True)
            MsgBox("Design exported to " & dlg.FileName, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Puts back a layout exported before; it is kept when the report is saved.
    ''' </summary>
    Private Sub ImportDesignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportDesignToolStripMenuItem.Click
        Try
            Dim dlg As New OpenFileDialog
            dlg.Filter = "Design Files|*.xml"
            dlg.CheckFileExists = True
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            If Not String.Equals(IO.Path.GetFullPath(dlg.FileName), IO.Path.GetFullPath(FileNameDesign), StringComparison.OrdinalIgnoreCase) Then
                IO.File.Copy(dlg.FileName, FileNameDesign, True)
            End If
            Dim cm As New ControlManager
            cm.RestoreProperties(Me, FileNameDesign)
            cm.Dispose() : cm = Nothing
            SetMyCaption()
            CheckVisibleItems()
            AlignPanels()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the layout under another report name for the same voucher type; the window goes on
    ''' with the new name.
    ''' </summary>
    Private Async Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Try
            Dim strName As String = Trim(InputBox("Please enter a report name.", "Save As", mReportName))
            If strName = "" Then Exit Sub
            mReportName = strName
            FileNameDesign = IO.Path.Combine(IO.Path.GetDirectoryName(FileNameDesign), MakeFileName(mReportName & "_" & mVchtypeID) & ".xml")
            SetMyCaption()
            Await SaveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

End Class
