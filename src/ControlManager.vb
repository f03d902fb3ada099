' Saves a form's layout and appearance to an XML file and later puts it back. SaveProperties
' records the form's own values, then walks every nested child control into a list of ControlInfo
' records and serializes that list. RestoreProperties reads the list back, applies the entry whose
' name matches the form to the form itself, and for each other entry finds the control by name and
' applies values through a type-specific AssignPropertyToControl overload. Each property is read
' or written inside its own empty Try/Catch, so a member a control lacks, or a value that will not
' convert, skips only that one property. SaveProperties must set lstExceptControls before
' AddControls runs, because AddControls reads that field.
Imports System.Windows.Forms
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Public Class ControlManager
    ''' <summary>
    ''' Holds the records being saved or restored. SaveProperties and RestoreProperties each replace
    ''' it with a new list, and Dispose empties it.
    ''' </summary>
    Public lstCtlInfo As List(Of ControlInfo) = Nothing
    ''' <summary>
    ''' Controls that AddControls leaves out of the saved list, together with everything nested
    ''' inside them. SaveProperties sets it from its argument; AddControls calls Contains on it for
    ''' every child, so it must not be Nothing when saving.
    ''' </summary>
    Public lstExceptControls As List(Of Control) = Nothing
    ''' <summary>
    ''' The form is passed ByRef but only read. Each call builds a fresh list, so an earlier save's
    ''' records never carry over into the file.
    ''' </summary>
    Public Sub SaveProperties(ByRef Form As Form,
                           ByVal ExceptControls As List(Of Control),
                           Optional ByVal FilePath As String = "")

        lstCtlInfo = New List(Of ControlInfo)
        lstExceptControls = ExceptControls
        Dim strFilePath As String = ""
        ' With no path given, the file goes to the user's application-data folder under the form's
        ' name. For a form named Form1 that is Form1.config in that folder, the same default
        ' RestoreProperties uses.
        If FilePath.Length = 0 Then
            strFilePath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, Form.Name & ".config")
        Else
            strFilePath = FilePath
        End If

        ' The form's own record goes into the list first and carries the form's Name.
        ' RestoreProperties tells this record apart from child records only by comparing names.
        Dim ctlInfo As New ControlInfo
        With ctlInfo
            .Name = Form.Name

            ' Each property is copied in its own Try so that one failing read does not stop the
            ' rest of the form's values from being saved.
            Try
                .BackColor = Form.BackColor
            Catch
            End Try

            Try
                .Font = Form.Font
            Catch
            End Try

            Try
                .ForeColor = Form.ForeColor
            Catch
            End Try

            Try
                .Location = Form.Location
            Catch

            End Try

            Try
                .Size = Form.Size
            Catch
            End Try

            Try
                .Text = Form.Text
            Catch
            End Try

        End With

        'for each controls
        lstCtlInfo.Add(ctlInfo)
        ' Passing False saves every child whatever its visibility, so hidden controls are restored
        ' hidden rather than left out.
        AddControls(Form, False)
        ' XmlWriter.Create with a path creates the file or overwrites an existing one, so the
        ' previous save is replaced.
        Serialize(lstCtlInfo, strFilePath)

    End Sub

    ''' <summary>
    ''' Restores only what the file holds. Controls that have no entry, and entries whose control is
    ''' not found, are left as they are.
    ''' </summary>
    Public Sub RestoreProperties(ByRef Form As Form,
                             Optional ByVal FilePath As String = "")

        Dim strFilePath As String = ""
        If FilePath.Length = 0 Then
            strFilePath = Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, Form.Name & ".config")
        Else
            strFilePath = FilePath
        End If

        ' With no saved file the form is left untouched. This is the normal case the first time a
        ' form opens.
        If Not My.Computer.FileSystem.FileExists(strFilePath) Then Exit Sub
        ' The file must hold a serialized List(Of ControlInfo), the shape SaveProperties writes.
        lstCtlInfo = Deserialize(Of List(Of ControlInfo))(strFilePath)

        For Each l In lstCtlInfo
            ' The name check ignores case. A child whose name matched the form's name in this way
            ' would have its values applied to the form instead.
            If l.Name.ToUpper = Form.Name.ToUpper Then
                With Form
                    Try
                        .BackColor = l.BackColor
                    Catch
                    End Try

                    Try
                        .Font = l.Font
                    Catch
                    End Try

                    Try
                        .ForeColor = l.ForeColor
                    Catch
                    End Try

                    Try
                        .Location = l.Location
                    Catch

                    End Try

                    Try
                        .Size = l.Size
                    Catch
                    End Try

                    Try
                        .Text = l.Text
                    Catch
                    End Try

                End With
            Else
                ' Searches the whole control tree, not only the form's direct children, so nested
                ' controls are found by name alone.
                Dim ctl As Control = GetTextBoxDCS(Form, l.Name)
                If ctl IsNot Nothing Then
                    ' These are separate If blocks, not ElseIf, so a control that passes more than
                    ' one type test gets one assignment for each match. A control of any other
                    ' type is skipped.
                    If TypeOf ctl Is ReportTextBoxDCS Then
                        AssignPropertyToControl(DirectCast(ctl, ReportTextBoxDCS), l)
                    End If
                    If TypeOf ctl Is ReportItemTextBoxDCS Then
                        AssignPropertyToControl(DirectCast(ctl, ReportItemTextBoxDCS), l)
                    End If
                    If TypeOf ctl Is ReportShapesDCS Then
                        AssignPropertyToControl(DirectCast(ctl, ReportShapesDCS), l)
                    End If

                    If TypeOf ctl Is ReportPanelDCS Then
                        AssignPropertyToControl(DirectCast(ctl, ReportPanelDCS), l)
                    End If

                    If TypeOf ctl Is Panel Then
                        AssignPropertyToControl(DirectCast(ctl, Panel), l)
                    End If

                End If

            End If

        Next


    End Sub

    ''' <summary>
    ''' The DirectCast at the call site picks this overload at compile time. It applies the text,
    ''' border and flag values, then the common Control properties.
    ''' </summary>
    Private Sub AssignPropertyToControl(ByVal ctl As ReportTextBoxDCS, ByVal ctlinfo As ControlInfo)

        With ctl

            Try
                .TextAlign = ctlinfo.TextAlign
            Catch
            End Try

            Try
                .Multiline = ctlinfo.Multiline
            Catch
            End Try

            Try
                .LeftBorder = ctlinfo.LeftBorder
            Catch
            End Try

            Try
                .TopBorder = ctlinfo.TopBorder
            Catch
            End Try

            Try
                .RightBorder = ctlinfo.RightBorder
            Catch
            End Try

            Try
                .BottomBorder = ctlinfo.BottomBorder
            Catch

            End Try

            Try
                .IsBox = ctlinfo.IsBox
            Catch
            End Try


            Try
                .IsImage = ctlinfo.IsImage
            Catch
            End Try

            Try
                .IsBarcode = ctlinfo.IsBarcode
            Catch
            End Try
            Try
                .Visible = ctlinfo.Visible
            Catch
            End Try

            ' Anchor and Dock are saved as Integer by AddControls, so they are converted back to
            ' their enums here.
            Try
                .Anchor = CType(ctlinfo.Anchor, System.Windows.Forms.AnchorStyles)
            Catch
            End Try

            Try
                .BackColor = ctlinfo.BackColor
            Catch
            End Try

            Try
                .Dock = CType(ctlinfo.Dock, System.Windows.Forms.DockStyle)
            Catch
            End Try

            Try
                .Font = ctlinfo.Font
            Catch
            End Try

            Try
                .ForeColor = DirectCast(ctlinfo.ForeColor, Global.System.Drawing.Color)
            Catch
            End Try

            ' Location is applied before Size. When Dock is not None, the container's layout may
            ' override both values.
            Try
                .Location = DirectCast(ctlinfo.Location, Global.System.Drawing.Point)
            Catch

            End Try

            Try
                .Size = DirectCast(ctlinfo.Size, Global.System.Drawing.Size)
            Catch
            End Try

            ' Restored TabIndex values are assigned one by one, so two siblings with the same
            ' saved value keep that value.
            Try
                .TabIndex = ctlinfo.TabIndex
            Catch
            End Try

            Try
                .Text = ctlinfo.Text
            Catch
            End Try

        End With

    End Sub
    ''' <summary>
    ''' Applies the same set of properties, in the same order, as the ReportTextBoxDCS overload.
    ''' </summary>
    Private Sub AssignPropertyToControl(ByVal ctl As ReportItemTextBoxDCS, ByVal ctlinfo As ControlInfo)

        With ctl

            Try
                .TextAlign = ctlinfo.TextAlign
            Catch
            End Try

            Try
                .Multiline = ctlinfo.Multiline
            Catch
            End Try

            Try
                .LeftBorder = ctlinfo.LeftBorder
            Catch
            End Try

            Try
                .TopBorder = ctlinfo.TopBorder
            Catch
            End Try

            Try
                .RightBorder = ctlinfo.RightBorder
            Catch
            End Try

            Try
                .BottomBorder = ctlinfo.BottomBorder
            Catch

            End Try

            Try
                .IsBox = ctlinfo.IsBox
            Catch
            End Try


            Try
                .IsImage = ctlinfo.IsImage
            Catch
            End Try

            Try
                .IsBarcode = ctlinfo.IsBarcode
            Catch
            End Try
            Try
                .Visible = ctlinfo.Visible
            Catch
            End Try

            Try
                .Anchor = CType(ctlinfo.Anchor, System.Windows.Forms.AnchorStyles)
            Catch
            End Try

            Try
                .BackColor = ctlinfo.BackColor
            Catch
            End Try

            Try
                .Dock = CType(ctlinfo.Dock, System.Windows.Forms.DockStyle)
            Catch
            End Try

            Try
                .Font = ctlinfo.Font
            Catch
            End Try

            Try
                .ForeColor = DirectCast(ctlinfo.ForeColor, Global.System.Drawing.Color)
            Catch
            End Try

            Try
                .Location = DirectCast(ctlinfo.Location, Global.System.Drawing.Point)
            Catch

            End Try

            Try
                .Size = DirectCast(ctlinfo.Size, Global.System.Drawing.Size)
            Catch
            End Try

            Try
                .TabIndex = ctlinfo.TabIndex
            Catch
            End Try

            Try
                .Text = ctlinfo.Text
            Catch
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Differs from the text-box overloads: it has no Multiline, and it converts the stored
    ''' TextAlign to ContentAlignment before assigning it.
    ''' </summary>
    Private Sub AssignPropertyToControl(ByVal ctl As ReportShapesDCS, ByVal ctlinfo As ControlInfo)

        With ctl

            Try
                .TextAlign = CType(ctlinfo.TextAlign, System.Drawing.ContentAlignment)
            Catch
            End Try

            Try
                .LeftBorder = ctlinfo.LeftBorder
            Catch
            End Try

            Try
                .TopBorder = ctlinfo.TopBorder
            Catch
            End Try

            Try
                .RightBorder = ctlinfo.RightBorder
            Catch
            End Try

            Try
                .BottomBorder = ctlinfo.BottomBorder
            Catch

            End Try

            Try
                .IsBox = ctlinfo.IsBox
            Catch
            End Try

            Try
                .IsImage = ctlinfo.IsImage
            Catch
            End Try

            Try
                .IsBarcode = ctlinfo.IsBarcode
            Catch
            End Try

            Try
                .Visible = ctlinfo.Visible
            Catch
            End Try

            Try
                .Anchor = CType(ctlinfo.Anchor, System.Windows.Forms.AnchorStyles)
            Catch
            End Try

            Try
                .BackColor = ctlinfo.BackColor
            Catch
            End Try

            Try
                .Dock = CType(ctlinfo.Dock, System.Windows.Forms.DockStyle)
            Catch
            End Try

            Try
                .Font = ctlinfo.Font
            Catch
            End Try

            Try
                .ForeColor = DirectCast(ctlinfo.ForeColor, Global.System.Drawing.Color)
            Catch
            End Try

            Try
                .Location = DirectCast(ctlinfo.Location, Global.System.Drawing.Point)
            Catch

            End Try

            Try
                .Size = DirectCast(ctlinfo.Size, Global.System.Drawing.Size)
            Catch
            End Try

            Try
                .TabIndex = ctlinfo.TabIndex
            Catch
            End Try

            Try
                .Text = ctlinfo.Text
            Catch
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Applies Visible, the border and flag values, and the common Control properties. It sets no
    ''' TextAlign or Multiline.
    ''' </summary>
    Private Sub AssignPropertyToControl(ByVal ctl As ReportPanelDCS, ByVal ctlinfo As ControlInfo)

        With ctl

            Try
                .Visible = ctlinfo.Visible
            Catch
            End Try

            Try
                .LeftBorder = ctlinfo.LeftBorder
            Catch
            End Try

            Try
                .TopBorder = ctlinfo.TopBorder
            Catch
            End Try

            Try
                .RightBorder = ctlinfo.RightBorder
            Catch
            End Try

            Try
                .BottomBorder = ctlinfo.BottomBorder
            Catch

            End Try

            Try
                .IsBox = ctlinfo.IsBox
            Catch
            End Try

            Try
                .IsImage = ctlinfo.IsImage
            Catch
            End Try

            Try
                .IsBarcode = ctlinfo.IsBarcode
            Catch
            End Try

            Try
                .Anchor = CType(ctlinfo.Anchor, System.Windows.Forms.AnchorStyles)
            Catch
            End Try

            Try
                .BackColor = ctlinfo.BackColor
            Catch
            End Try

            Try
                .Dock = CType(ctlinfo.Dock, System.Windows.Forms.DockStyle)
            Catch
            End Try

            Try
                .Font = ctlinfo.Font
            Catch
            End Try

            Try
                .ForeColor = DirectCast(ctlinfo.ForeColor, Global.System.Drawing.Color)
            Catch
            End Try

            Try
                .Location = DirectCast(ctlinfo.Location, Global.System.Drawing.Point)
            Catch

            End Try

            Try
                .Size = DirectCast(ctlinfo.Size, Global.System.Drawing.Size)
            Catch
            End Try

            Try
                .TabIndex = ctlinfo.TabIndex
            Catch
            End Try

            Try
                .Text = ctlinfo.Text
            Catch
            End Try

        End With

    End Sub

    ''' <summary>
    ''' A plain Panel gets only standard Control properties and Visible; none of the border or flag
    ''' values are applied.
    ''' </summary>
    Private Sub AssignPropertyToControl(ByVal ctl As Panel, ByVal ctlinfo As ControlInfo)

        With ctl

            Try
                .Visible = ctlinfo.Visible
            Catch
            End Try

            Try
                .Anchor = CType(ctlinfo.Anchor, System.Windows.Forms.AnchorStyles)
            Catch
            End Try

            Try
                .BackColor = ctlinfo.BackColor
            Catch
            End Try

            Try
                .Dock = CType(ctlinfo.Dock, System.Windows.Forms.DockStyle)
            Catch
            End Try

            Try
                .Font = ctlinfo.Font
            Catch
            End Try

            Try
                .ForeColor = DirectCast(ctlinfo.ForeColor, Global.System.Drawing.Color)
            Catch
            End Try

            Try
                .Location = DirectCast(ctlinfo.Location, Global.System.Drawing.Point)
            Catch

            End Try

            Try
                .Size = DirectCast(ctlinfo.Size, Global.System.Drawing.Size)
            Catch
            End Try

            Try
                .TabIndex = ctlinfo.TabIndex
            Catch
            End Try

            Try
                .Text = ctlinfo.Text
            Catch
            End Try

        End With

    End Sub


    ''' <summary>
    ''' A plain method, not a Dispose from an interface the class implements. It releases only the
    ''' record list and leaves lstExceptControls set.
    ''' </summary>
    Public Sub Dispose()

        If lstCtlInfo IsNot Nothing Then
            lstCtlInfo.Clear()
            lstCtlInfo = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The container is typed Object, so every member access below is late-bound and resolved by
    ''' name at run time. A control without a given member, such as LeftBorder, raises an error that
    ''' the surrounding Try swallows, and that field of the record keeps its default.
    ''' </summary>
    Private Sub AddControls(ByVal ctlContainer As Object, Optional ByVal blnAddVisibleControlsOnly As Boolean = False)
        Dim blnAddControl As Boolean = True
        For Each ctl In ctlContainer.Controls
            ' In Windows Forms, Visible reads False when any parent is hidden. So with filtering
            ' on, children of a hidden container are skipped even if their own flag is set.
            If blnAddVisibleControlsOnly Then
                If ctl.visible = True Then

                    blnAddControl = True
                Else
                    blnAddControl = False
                End If
            Else
                blnAddControl = True
            End If

            ' The recursion sits inside this If, so an excluded control's whole subtree is also
            ' left out.
            If lstExceptControls.Contains(CType(ctl, Control)) = False And blnAddControl Then

                Dim ctlInfo As New ControlInfo
                With ctlInfo
                    .Name = CType(ctl.Name, String)

                    Try
                        ' The value is converted to HorizontalAlignment on save. RestoreProperties
                        ' hands it back to each control type as that type expects.
                        .TextAlign = CType(ctl.TextAlign, HorizontalAlignment)
                    Catch

                    End Try

                    Try
                        .Multiline = CType(ctl.Multiline, Boolean)
                    Catch
                    End Try

                    Try
                        .LeftBorder = CType(ctl.LeftBorder, Boolean)
                    Catch

                    End Try

                    Try
                        .TopBorder = CType(ctl.TopBorder, Boolean)
                    Catch
                    End Try

                    Try
                        .RightBorder = CType(ctl.RightBorder, Boolean)
                    Catch
                    End Try

                    Try
                        .BottomBorder = CType(ctl.BottomBorder, Boolean)
                    Catch
                    End Try

                    Try
                        .IsBox = CType(ctl.isbox, Boolean)
                    Catch
                    End Try

                    Try
                        .IsImage = CType(ctl.IsImage, Boolean)
                    Catch
                    End Try

                    Try
                        .IsBarcode = CType(ctl.IsBarcode, Boolean)
                    Catch
                    End Try

                    Try
                        .Visible = CType(ctl.Visible, Boolean)
                    Catch
                    End Try

                    Try
                        ' Anchor is stored as its integer value, and Dock is handled the same way
                        ' below; the Assign overloads cast both back to their enums.
                        .Anchor = CType(ctl.Anchor, Integer)
                    Catch
                    End Try

                    Try
                        .BackColor = CType(ctl.BackColor, System.Drawing.Color)
                    Catch
                    End Try

                    Try
                        .Dock = CType(ctl.Dock, Integer)
                    Catch
                    End Try

                    Try
                        .Font = CType(ctl.Font, System.Drawing.Font)
                    Catch
                    End Try

                    Try
                        .ForeColor = CType(ctl.ForeColor, System.Drawing.Color)
                    Catch
                    End Try

                    Try
                        .Location = CType(ctl.Location, Point)
                    Catch

                    End Try

                    Try
                        .Size = CType(ctl.Size, Size)
                    Catch
                    End Try

                    Try
                        .TabIndex = CType(ctl.TabIndex, Integer)
                    Catch
                    End Try

                    Try
                        .Text = CType(ctl.Text, String)
                    Catch
                    End Try

                End With

                ' Each parent is added before its children, so the list is in pre-order. For
                ' example, Panel1 is listed before the TextBox inside it.
                lstCtlInfo.Add(ctlInfo)

                ' The recursion goes down through every level of nesting and passes the visibility
                ' filter on unchanged.
                If ctl.Controls.Count > 0 Then

                    AddControls(CType(ctl, Object), blnAddVisibleControlsOnly)
                End If

            End If
        Next
    End Sub


    ''' <summary>
    ''' A depth-first search that returns the first control whose name matches ignoring case, or
    ''' Nothing when none does. For example, to find txtTotal inside Panel1, it checks Panel1,
    ''' searches Panel1's subtree, and stops there before looking at Panel1's later siblings.
    ''' </summary>
    Private Function GetTextBoxDCS(ByVal ctlContainer As Object, ByVal ControlName As String) As Control
        Dim ctlTextBox As Control = Nothing
        For Each ctl As Control In ctlContainer.Controls
            If ctl.Name.ToUpper = ControlName.ToUpper Then
                ctlTextBox = ctl
            Else
                If ctl.Controls.Count > 0 Then
                    ' A subtree with no match returns Nothing, which leaves ctlTextBox Nothing so
                    ' the loop moves on to the next sibling.
                    ctlTextBox = GetTextBoxDCS(ctl, ControlName)
                End If
            End If
            If ctlTextBox IsNot Nothing Then Exit For
        Next

        Return ctlTextBox
    End Function

    ''' <summary>
    ''' Writes indented XML for the whole object graph. XmlSerializer only handles public members of
    ''' T that it can read and write.
    ''' </summary>
    Private Sub Serialize(Of T)(ByVal objToSave As T, ByVal FilePath As String)
        Dim xmlser As New XmlSerializer(GetType(T))

        Dim wcSettings As New XmlWriterSettings

        With wcSettings
            .Indent = True
            ' CloseOutput makes closing the writer also close the file stream that
            ' XmlWriter.Create opened.
            .CloseOutput = True
        End With
        Dim WC As XmlWriter = XmlWriter.Create(FilePath, wcSettings)

        xmlser.Serialize(WC, objToSave)
        With WC
            .Flush()
            .Close()
        End With

    End Sub

    Private Function Deserialize(Of T)(ByVal FilePath As String) As T
        Dim xmlser As New XmlSerializer(GetType(T))
        ' FileMode.Open requires the file to exist. RestoreProperties checks that before it calls
        ' this function.
        Dim fs As New FileStream(FilePath, FileMode.Open)
        Dim xmlr As New Xml.XmlTextReader(fs)
        ' Without a resolver, the reader does not load external resources, such as DTDs, that the
        ' file refers to.
        xmlr.XmlResolver = Nothing
        ' CanDeserialize checks whether the root element matches what the serializer expects. If
        ' it does not, the function returns Nothing, the default for a reference type T.
        If xmlser.CanDeserialize(xmlr) Then
            Dim lst = CType(xmlser.Deserialize(xmlr), T)
            xmlr.Close()
            Return lst
        End If
        Return Nothing
    End Function

End Class
