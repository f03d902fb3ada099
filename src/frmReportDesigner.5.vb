' SaveData checks the designer layout before saving the report. It looks for a named, visible text
' box in the page header, then in the body and footer panels. Barcode text boxes in the header and
' footer get the barcode flag and a minimum font size, and any named, visible box with a negative
' left, top, height or width stops the save with a message. It then pins a small footer label to
' the bottom left and disables the panels and menu while it awaits SaveUpdateReports. It
' re-enables them afterwards, or on an error before rethrowing.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class frmReportDesigner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The awaited save runs without blocking the UI thread. When a check fails, the returned Task
    ''' completes after the message is shown and nothing is saved.
    ''' </summary>
    Private Async Function SaveData() As Task
        Try


            ' flag records whether a qualifying control was found. If a scan finds none, the
            ' function shows a message and returns before any control is changed.
            Dim flag = False
            For Each c As Object In Me.pnlPageHeader.Controls
                If TypeOf (c) Is ReportTextBoxDCS Then
                    ' A control qualifies only when its Name is non-empty and it is visible;
                    ' hidden or unnamed boxes are also skipped by the bounds checks below. Because
                    ' c is typed Object, the name and visible accesses are late-bound.
                    If c.name <> "" And c.visible = True Then
                        flag = True
                        Exit For
                    End If
                End If
            Next
            If flag = False Then
                MsgBox("Atleast one header tag should be added. Please add a header tag and try again.")
                Exit Function
            End If

            ' The body panel is scanned for ReportItemTextBoxDCS controls rather than
            ' ReportTextBoxDCS.
            For Each c As Object In Me.pnlBody.Controls
                If TypeOf (c) Is ReportItemTextBoxDCS Then
                    If c.name <> "" And c.visible = True Then
                        flag = True
                        Exit For
                    End If
                End If
            Next
            If flag = False Then
                MsgBox("Atleast one header tag should be added. Please add a header tag and try again.")
                Exit Function
            End If


            For Each c As Object In Me.pnlPageFooter.Controls
                If TypeOf (c) Is ReportTextBoxDCS Then
                    If c.name <> "" And c.visible = True Then
                        flag = True
                        Exit For
                    End If
                End If
            Next
            If flag = False Then
                MsgBox("Atleast one header tag should be added. Please add a header tag and try again.")
                Exit Function
            End If

            ' In the header pass each box is normalised as a barcode before its bounds are
            ' checked. Changes made to earlier boxes in this loop stay in place if a later box
            ' fails a check and the function exits.
            For Each c As Object In Me.pnlPageHeader.Controls
                If TypeOf (c) Is ReportTextBoxDCS Then
                    Dim txt = CType(c, ReportTextBoxDCS)
                    ' A box counts as a barcode when it is already flagged or has one of the two
                    ' invoice-number barcode names. Only boxes that are not yet flagged get the
                    ' flag and the font increase, so an already-flagged box keeps its font.
                    If txt.IsBarcode = True Or txt.Name = "txtHeaderInvNoBarcodeH" Or txt.Name = "txtHeaderInvNoBarcodeF" Then
                        If txt.IsBarcode = False Then
                            txt.IsBarcode = True
                            ' Font objects cannot be changed, so a new Font is built with the same
                            ' family, style, unit and charset at size 40. For example, size 12
                            ' becomes 40, while size 48 is left unchanged.
                            If txt.Font.Size < 40 Then
                                txt.Font = New Font(txt.Font.FontFamily, 40, txt.Font.Style, txt.Font.Unit, txt.Font.GdiCharSet)
                            End If
                        End If

                    End If


                    ' The checks stop at the first negative value. The message names the control
                    ' with its txtHeader, txtFooter or txtFields prefix removed, so txtHeaderInvNo
                    ' is reported as InvNo.
                    If c.name <> "" And c.visible = True Then
                        If c.left < 0 Then
                            MsgBox("Left property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.top < 0 Then
                            MsgBox("Top property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.height < 0 Then
                            MsgBox("Height property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.width < 0 Then
                            MsgBox("Width property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                    End If
                End If
            Next

            ' The footer pass follows the header pass, but matches the footer barcode names
            ' instead.
            For Each c As Object In Me.pnlPageFooter.Controls
                If TypeOf (c) Is ReportTextBoxDCS Then
                    Dim txt = CType(c, ReportTextBoxDCS)
                    If txt.IsBarcode = True Or txt.Name = "txtFooterInvNoBarcodeH" Or txt.Name = "txtFooterInvNoBarcodeF" Then
                        If txt.IsBarcode = False Then
                            txt.IsBarcode = True
                            If txt.Font.Size < 40 Then
                                txt.Font = New Font(txt.Font.FontFamily, 40, txt.Font.Style, txt.Font.Unit, txt.Font.GdiCharSet)
                            End If
                        End If
                    End If

                    If c.name <> "" And c.visible = True Then
                        If c.left < 0 Then
                            MsgBox("Left property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.top < 0 Then
                            MsgBox("Top property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.height < 0 Then
                            MsgBox("Height property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.width < 0 Then
                            MsgBox("Width property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                    End If
                End If
            Next

            ' Body items get only the bounds checks; no barcode handling applies to
            ' ReportItemTextBoxDCS.
            For Each c As Object In Me.pnlBody.Controls
                If TypeOf (c) Is ReportItemTextBoxDCS Then
                    If c.name <> "" And c.visible = True Then
                        If c.left < 0 Then
                            MsgBox("Left property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.top < 0 Then
                            MsgBox("Top property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.height < 0 Then
                            MsgBox("Height property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                        If c.width < 0 Then
                            MsgBox("Width property of the control " & Replace(Replace(Replace(c.name.ToString, "txtHeader", ""), "txtFooter", ""), "txtFields", "") & " is negative. Please correct the value greater than or equal to zero.")
                            Exit Function
                        End If
                    End If
                End If
            Next


            ' The label is moved into pnlPageFooter, made visible, given a 6-point italic Tahoma
            ' font and placed at the left edge, one pixel above the bottom. For example, a footer
            ' 60 high and a label 10 high give a Top of 49.
            If txtPoweredBy.Visible = False Then txtPoweredBy.Visible = True
            txtPoweredBy.Font = New Font("Tahoma", 6, FontStyle.Italic)
            txtPoweredBy.Top = pnlPageFooter.Height - txtPoweredBy.Height - 1
            txtPoweredBy.Left = 0
            txtPoweredBy.Visible = True
            txtPoweredBy.Text = "Powered by www.stockbook.example"
            txtPoweredBy.Parent = pnlPageFooter
            txtPoweredBy.Width = 135
            ' The 135 width is capped at the footer width minus 4, so a footer 100 wide gives a
            ' label width of 96.
            If txtPoweredBy.Width > pnlPageFooter.Width - 4 Then txtPoweredBy.Width = pnlPageFooter.Width - 4

            ' Disabling the properties panel, the main panel and the menu stops the user from
            ' editing the layout or starting another save while the await is pending.
            pnlProperties.Enabled = False
            pnlMain.Enabled = False
            MenuStrip1.Enabled = False

            Await SaveUpdateReports()


            ' The second call runs only when mReportName is non-empty; with an empty name, the
            ' call above is the only save.
            If mReportName = "" Then

            Else
                Await SaveUpdateReports()
            End If

            ' These three controls are re-enabled here only after every awaited save has completed
            ' without an exception.
            Me.pnlProperties.Enabled = True
            Me.pnlMain.Enabled = True
            MenuStrip1.Enabled = True
        Catch ex As Exception
            ' The message is tagged with " Designer", and the same three controls are re-enabled
            ' so the form stays usable. The exception is then rethrown, so the caller's awaited
            ' Task faults.
            MsgBox(ex.Message & " Designer")
            Me.pnlProperties.Enabled = True
            Me.pnlMain.Enabled = True
            MenuStrip1.Enabled = True
            Throw ex

        End Try
    End Function


End Class
