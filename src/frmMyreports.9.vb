' Lets the user choose a party and an item for a report, and builds report parameters from these
' choices. Each text box keeps the chosen record's ID in its Tag, and the handlers share that
' value. For the party box, Enter, other keys and leaving the box resolve the typed alias through
' FillParty. F12 instead opens the ledger lookup window. In the item box, a letter, digit or Enter
' opens the item lookup window, which receives this text box and this form.
Imports Microsoft.Reporting.WinForms
Partial Public Class frmMyreports
    Inherits System.Windows.Forms.Form

    Private Sub lstFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnCLose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged

        Try
            ' An empty box means no item is chosen, so the stored ID falls back to 0.
            If txtItem.Text = "" Then txtItem.Tag = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub txtItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown

        Try
            ' Chr maps the key code to a character. Key A (65) gives "A" and opens the lookup,
            ' while arrow keys or Tab do not.
            If Char.IsLetterOrDigit(Chr(e.KeyValue)) Or e.KeyCode = Keys.Enter Then

                frmSubwindow.Show()
                With frmSubwindow
                    .MdiParent = frmMDIParent
                    Dim ItemID As Integer = Val(txtItem.Tag)
                    ' The subwindow gets references to this text box and this form, then
                    ' SetFormType is called only after they are set.
                    .CONTROLPASSED = txtItem
                    .Text = txtItem.Text
                    .Frmreport = Me
                End With

                frmSubwindow.SetFormType(Me, "", "ITEMMASTER", 0)
                frmSubwindow.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A non-empty mobile number takes priority over the alias. When several active ledgers share
    ''' that number, the TOP 1 ordered by alias keeps the alphabetically first. Quotes are stripped
    ''' from both inputs. A match sets the text to the alias and Tag to LID, then returns True.
    ''' Blank input, no row or an error return False.
    ''' </summary>
    Public Function FillParty(ByVal SearchString As String, Optional ByVal MobileNUmber As String = "") As Boolean

        Dim Sq1 As New sqlControl
        Try
            If Trim(SearchString & MobileNUmber) <> "" Then
                If MobileNUmber <> "" Then
                    Sq1.Open("Select top 1 LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,MobileNo,isnull(StateID,32)as StateID from tblLedger where ActiveStatus=1 and MobileNo='" & MobileNUmber.Replace("'", "") & "' Order by LaliasName")
                Else
                    Sq1.Open("Select LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,MobileNo,isnull(StateID,32)as StateID from tblLedger where ActiveStatus=1 and   LaliasName='" & SearchString.Replace("'", "") & "'")
                End If
                ' Only the first returned row is read.
                If Not Sq1.eof Then
                    txtParty.Text = Sq1("LaliasName")
                    txtParty.Tag = Sq1("LID")

                    Return True
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False
    End Function

    Private Function FillItem(ByVal SearchString As String) As Boolean

        Try
            Dim Sq1 As New sqlControl
            If SearchString <> "" Then
                ' Here quotes are doubled rather than stripped. When no row matches, Tag keeps its
                ' previous value.
                Sq1.Open("Select itemid from vwstockQty where ItemCode='" & SearchString.Replace("'", "''") & "'")
                If Not Sq1.eof Then
                    txtItem.Tag = Sq1("ItemID")
                    Return True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return False

    End Function
    Private Function CheckAllFields()
        Try
            Dim i As Integer
            ' Rows without a FieldName value, such as an empty new row, keep their View cell
            ' unchanged.
            For i = 0 To dgvFields.Rows.Count - 1
                If Not dgvFields.Item("FieldName", i).Value Is Nothing Then
                    dgvFields.Item("View", i).Value = chkReporFields.Checked
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Public Function ReportParameter(ByVal Name As String, ByVal Value As String) As ReportParameter
        Try
            ' Empty strings become a single space, so ("Party", "") yields parameter Party with
            ' value " ". After a caught error the function returns Nothing.
            If Value = "" Then Value = " "
            If Name = "" Then Name = " "
            Return New ReportParameter(Name, Value)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function


    Private Sub tlpmain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tlpmain.Paint

    End Sub

    Private Sub txtParty_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParty.GotFocus
        textboxgotfocus(txtParty)
    End Sub
    Private Sub txtParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtParty.KeyDown

        Try
            ' Enter re-resolves the typed alias; focus stays in the box whether or not a ledger
            ' matched.
            If e.KeyCode = Keys.Enter Then
                If FillParty(txtParty.Text.ToString) Then
                    txtParty.Focus()
                Else
                    txtParty.Focus()
                End If
            ElseIf e.KeyCode = Keys.F12 Then

                frmsubWindowLedger.Show()
                With frmsubWindowLedger
                    ' The search box is cleared so the lookup starts unfiltered.
                    .txtSearch.Text = ""
                    .MdiParent = frmMDIParent
                    .Location = Me.PointToScreen(New Point(txtParty.Left, txtParty.Top + 190))
                    Dim LedgerID As Integer = Val(txtParty.Tag)
                    .CONTROLPASSED = txtParty
                    .formpassedreport = Me
                    .PassedCCID = 0
                    ' This second Location assignment, based on the saved subwindow offsets,
                    ' replaces the one set from the text box position.
                    .Location = Me.PointToScreen(New Point(My.Settings.SubWindowleft + 220, My.Settings.SubWindowTop + 140))
                End With
                frmsubWindowLedger.SetFormType("", "PARTY", 0, "")
                frmsubWindowLedger.Focus()
                frmsubWindowLedger.txtSearch.Focus()

            Else
                ' KeyDown runs before the pressed character reaches Text, so the lookup uses the
                ' text as it was before this keystroke.
                If FillParty(txtParty.Text.ToString) Then
                    txtParty.Focus()
                Else
                    txtParty.Focus()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub txtParty_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParty.LostFocus

        textboxlostfocus(txtParty)
        ' If the text no longer matches a ledger, Tag is reset to 0 while the typed text stays.
        If FillParty(txtParty.Text.ToString) Then
        Else
            txtParty.Tag = 0
        End If
    End Sub
End Class
