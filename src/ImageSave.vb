Imports System.IO

''' <summary>
''' Pictures kept in tblImageData: one row per TemplateID (the owner's id: item, employee or report
''' layout), ImageName and SourceWindow ("Item", "Employee", "ReportDesigner"), the picture as PNG
''' bytes in Picture.
''' </summary>
Public Module ImageSave
    ''' <summary>
    ''' Shows the stored picture in pic and sets its Tag to "YESIMAGE". With none stored the box
    ''' keeps its picture when blnKeepDefault is True and is cleared otherwise.
    ''' </summary>
    Public Sub RetriveBinaryImage(ByVal TemplateID As Object, ByVal ImageName As String, ByVal SourceWindow As String, ByVal pic As PictureBox, ByVal blnKeepDefault As Boolean)
        Try
            Dim rs As New sqlControl
            rs.AddParam("@TemplateID", Val(TemplateID & ""))
            rs.AddParam("@ImageName", ImageName)
            rs.AddParam("@SourceWindow", SourceWindow)
            rs.Open("Select Picture From tblImageData Where TemplateID=@TemplateID and ImageName=@ImageName and SourceWindow=@SourceWindow")
            If Not rs.eof AndAlso TypeOf rs("Picture") Is Byte() Then
                Using ms As New MemoryStream(CType(rs("Picture"), Byte()))
                    pic.Image = New Bitmap(Image.FromStream(ms))
                End Using
                pic.Tag = "YESIMAGE"
            ElseIf Not blnKeepDefault Then
                pic.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Public Sub SaveImageBinary(ByVal TemplateID As Object, ByVal ImageName As String, ByVal SourceWindow As String, ByVal pic As PictureBox)
        Try
            If pic.Image Is Nothing Then Exit Sub
            Dim rs As New sqlControl
            rs.AddParam("@TemplateID", Val(TemplateID & ""))
            rs.AddParam("@ImageName", ImageName)
            rs.AddParam("@SourceWindow", SourceWindow)
            rs.AddParam("@Picture", ToBytes(pic.Image))
            rs.Execute("Insert Into tblImageData (TemplateID,ImageName,SourceWindow,Picture) Values (@TemplateID,@ImageName,@SourceWindow,@Picture)")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the stored picture and returns the number of rows changed (0 when none was stored).
    ''' With no picture in the box the stored one is removed.
    ''' </summary>
    Public Function UpdateImageBinary(ByVal TemplateID As Object, ByVal ImageName As String, ByVal SourceWindow As String, ByVal pic As PictureBox) As Integer
        Try
            Dim rs As New sqlControl
            rs.AddParam("@TemplateID", Val(TemplateID & ""))
            rs.AddParam("@ImageName", ImageName)
            rs.AddParam("@SourceWindow", SourceWindow)
            If pic.Image Is Nothing Then
                rs.Execute("Delete From tblImageData Where TemplateID=@TemplateID and ImageName=@ImageName and SourceWindow=@SourceWindow")
            Else
                rs.AddParam("@Picture", ToBytes(pic.Image))
                rs.Execute("Update tblImageData Set Picture=@Picture Where TemplateID=@TemplateID and ImageName=@ImageName and SourceWindow=@SourceWindow")
            End If
            Return rs.RecordCount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            Return 0
        End Try
    End Function

    Private Function ToBytes(ByVal img As Image) As Byte()
        Using ms As New MemoryStream, bmp As New Bitmap(img)
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function
End Module
