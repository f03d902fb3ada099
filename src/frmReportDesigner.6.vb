' Saves the report currently open in the designer into tblReportXML, keyed by report name and
' voucher type. SaveUpdateReports makes sure there is a report name and stores the formats. It
' then produces the report file and reads that file and the design file as text through
' ReadFileAsync. Next it updates the matching row, falling back to an insert. Last, it stores the
' image settings against the row's ReportID. Settings come from dgvSettings, where column 2 holds
' a database column name and column 1 its value.
Imports System.IO
Imports System.IO.Compression
Imports System.Drawing.Text
Imports System.Text
Imports System.Collections.Generic
Partial Public Class frmReportDesigner
    Inherits System.Windows.Forms.Form

    Private Async Function SaveUpdateReports() As Task
        ' The user is asked for a name only once. If the name is still blank afterwards, the save
        ' is abandoned with nothing written.
        If mReportName = "" Then
            MsgBox("Cannot save with blank report name. Please enter a report name to continue.", MsgBoxStyle.Critical)
            mReportName = InputBox("Please enter a report name.", "Report Name")
            SetMyCaption()
        End If
        If mReportName = "" Then Exit Function
        tab.Focus()
        SaveReportFormats()
        Dim reportDataPath As String = GenerateReport()
        Dim reportData As String = Await ReadFileAsync(reportDataPath)
        Dim designData As String = Await ReadFileAsync(FileNameDesign)
        Try
            Dim db As New sqlControl
            Dim qry As String = ""
            Dim qry1 As String = ""
            Dim qry2 As String = ""
            Dim qry6 As String
            Dim xFieldName As String = ""
            Dim xFieldValue As String = ""
            Dim xFieldValue1 As String = ""
            Dim settingParams As New Dictionary(Of String, String)
            Dim ix As Integer
            ' Each row that has a column name adds matching fragments to three strings: the insert
            ' column list, the insert values list and the update SET list. For example, row 5
            ' named Title adds ",[Title]", ",@Setting5" and ",[Title]=@Setting5". Rows 21 to 32
            ' add empty strings because they hold images, which are saved separately below.
            For ix = 0 To dgvSettings.RowCount - 1
                If dgvSettings(2, ix).Value IsNot Nothing Then
                    If ix >= 21 And ix <= 32 Then
                        xFieldName = ""
                        xFieldValue = ""
                        xFieldValue1 = ""
                    Else
                        ' Doubling any "]" keeps the whole setting name inside one bracketed
                        ' identifier.
                        Dim columnName As String = "[" & dgvSettings(2, ix).Value.ToString.Replace("]", "]]") & "]"
                        Dim paramName As String = "@Setting" & ix
                        xFieldName = "," & columnName
                        xFieldValue = "," & paramName
                        xFieldValue1 = "," & columnName & "=" & paramName
                        settingParams(paramName) = dgvSettings(1, ix).Value.ToString
                    End If
                    qry &= xFieldName
                    qry1 &= xFieldValue
                    qry2 &= xFieldValue1
                End If
            Next

            qry6 = "Update tblReportXML set isBarcode=0,ReportData=@ReportData, DesignData=@DesignData" & qry2 & " Where reportname=@ReportName and VchtypeID=" & mVchtypeID & ""
            db.AddParam("@ReportData", reportData)
            db.AddParam("@DesignData", designData)
            db.AddParam("@ReportName", mReportName)
            For Each settingParam As KeyValuePair(Of String, String) In settingParams
                db.AddParam(settingParam.Key, settingParam.Value)
            Next
            db.Execute(qry6)

            ' A RecordCount of zero or less is treated as meaning no existing row matched, so an
            ' insert follows. It uses a new sqlControl, so every parameter is added again.
            If db.RecordCount <= 0 Then
                db = New sqlControl
                qry6 = "Insert into tblReportXML(ReportName,VchtypeID,isBarcode,ReportData,DesignData" & qry & ") Values (@ReportName," & mVchtypeID & ",0,@ReportData,@DesignData" & qry1 & ")"
                db.AddParam("@ReportData", reportData)
                db.AddParam("@DesignData", designData)
                db.AddParam("@ReportName", mReportName)
                For Each settingParam As KeyValuePair(Of String, String) In settingParams
                    db.AddParam(settingParam.Key, settingParam.Value)
                Next
                db.Execute(qry6)
            End If

            Dim dbSKU As New sqlControl
            ' The ReportID is read back after the update or insert so the images can be attached
            ' to that row.
            dbSKU.Open("Select ReportID From tblReportXML Where ReportName='" & mReportName.Replace("'", "''") & "' and VchtypeID=" & mVchtypeID)
            If Not dbSKU.eof Then
                ' An empty image cell is replaced in the grid with the blank background resource,
                ' so every one of the twelve slots stores an image. Each image is keyed as report
                ' name, voucher type, "_" and setting name, for example "Sales3_Logo". The code
                ' tries an update first and saves a new image when the update returns zero or
                ' less.
                For i1 As Integer = 21 To 32
                    picTemp.Image = Nothing
                    If dgvSettings(1, i1).Value Is Nothing Then
                        dgvSettings(1, i1).Value = My.Resources.ReportBlankBGImage
                    End If
                    picTemp.Image = dgvSettings(1, i1).Value
                    Dim res1 As Integer = ImageSave.UpdateImageBinary(dbSKU("ReportID"), mReportName & mVchtypeID & "_" & dgvSettings(2, i1).Value, "ReportDesigner", picTemp)
                    If res1 <= 0 Then
                        ImageSave.SaveImageBinary(dbSKU("ReportID"), mReportName & mVchtypeID & "_" & dgvSettings(2, i1).Value, "ReportDesigner", picTemp)
                    End If
                Next
            End If

            reportDataPath = Nothing
            reportData = Nothing
            designData = Nothing
        Catch ex As Exception
            ' The error is shown to the user and then rethrown, so the caller still sees the
            ' failure.
            MsgBox(ex.Message & " Designer")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Overwrites the file with the text plus a line break. Errors are shown in a message box and
    ''' not passed on.
    ''' </summary>
    Private Async Function WriteTextAsync(filePath As String, text As String) As Task
        Try
            Dim writer As New StreamWriter(filePath)
            Await writer.WriteLineAsync(text)
            writer.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

    ''' <summary>
    ''' Lines are joined without any separator, so the returned text has no line breaks. On any
    ''' error the function shows a message and returns an empty string, which the caller would then
    ''' save as-is.
    ''' </summary>
    Private Async Function ReadFileAsync(filePath As String) As Task(Of String)
        Try
            Dim dData As New StringBuilder
            Dim reader As New StreamReader(filePath)
            Dim line As String = Await reader.ReadLineAsync()
            If line IsNot Nothing Then
                dData.Append(line)
            End If
            Do While line IsNot Nothing
                line = Await reader.ReadLineAsync()
                dData.Append(line)
            Loop
            reader.Close()
            Return dData.ToString()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return ""
        End Try
    End Function

End Class
