' Edits one cost-centre record in tblCostCentre, either creating a new row or updating an existing
' one. Callers must call Loadwindow first to choose the mode, and in edit mode it also fills the
' text boxes from the row. The save handler reads the mode flag and the ccid kept in the name
' box's Tag to build either an INSERT or an UPDATE. That statement also stamps the current user,
' machine name, date and time. After a new row is saved the form clears itself for the next entry,
' while a saved edit closes the form.
Option Explicit On

Imports System.Data.SqlClient
Public Class frmCostCentre
    ''' <summary>
    ''' Set only by Loadwindow; True makes save issue an UPDATE against the ccid in
    ''' TxtCostCentre.Tag, False makes it INSERT a fresh id.
    ''' </summary>
    Dim MblnEditMode As Boolean
    ''' <summary>
    ''' Used for the INSERT/UPDATE statements; rs is kept separate for reading a row in Loadwindow.
    ''' </summary>
    Private cn As New sqlControl
    Private rs As New sqlControl

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click

        ' The permission checked depends on mode, update rights for edits and new-entry rights
        ' otherwise; a failed check leaves the form untouched.
        If CheckUserPermission(IIf(MblnEditMode = True, UserActivity.UpdateEntry, UserActivity.new_Entry), "CostCentre", False, "") = False Then Exit Sub

        Dim stSQL As String
        Dim inRecordID As Integer


        Try
            ' Trim means a name of only spaces is rejected as empty; the descriptions may stay
            ' blank.
            If Trim(TxtCostCentre.Text.ToString) = "" Then
                MessageBox.Show("Enter Cost Center Name")
                TxtCostCentre.Focus()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            If Not MblnEditMode Then
                ' The new row's ccid comes from GetMaxID on the CCID column, worked out just
                ' before the insert.
                inRecordID = GetMaxID("tblCostCentre", "CCID", "", "")
                ' Every single quote in user text is doubled so it stays inside its SQL literal,
                ' e.g. O'Neil becomes 'O''Neil'. Date and time are stored as separate text, such
                ' as a time of 14:05:09.
                stSQL = "Insert Into tblCostCentre " _
                        & "(ccid,ccName,Description1,Description2,Description3,UserID,SystemName,LastUpdateDate,LastUpdateTime) " _
                        & "values (" _
                        & inRecordID _
                        & ",'" & Replace(TxtCostCentre.Text.ToString, "'", "''") & "'" _
                        & ",'" & Replace(TxtDescription1.Text.ToString, "'", "''") & "'" _
                        & ",'" & Replace(TxtDescription2.Text.ToString, "'", "''") & "'" _
                        & ",'" & Replace(TxtDescription3.Text.ToString, "'", "''") & "'" _
                        & "," & DCSApp.strUserID & " , " _
                        & "'" & DCSApp.StrComputerName & "' , " _
                        & "'" & Format(Now, "dd/MMM/yyyy") & "'," _
                        & "'" & Format(Now, "HH:mm:ss") & "')"
            Else
                ' The row to change is picked by Val of the Tag that Loadwindow set; a Tag of 0
                ' from ClearControl gives "where ccid = 0".
                stSQL = "Update tblCostCentre set ccName = '" & Replace(TxtCostCentre.Text.ToString, "'", "''") & "'" _
                                & ",Description1 ='" & Replace(TxtDescription1.Text.ToString, "'", "''") & "'" _
                                & ",Description2 ='" & Replace(TxtDescription2.Text.ToString, "'", "''") & "'" _
                                & ",Description3 ='" & Replace(TxtDescription3.Text.ToString, "'", "''") & "'" _
                                & ", UserID  = " & DCSApp.strUserID _
                                & ",SystemName ='" & DCSApp.StrComputerName & "'" _
                                & ",LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' " _
                                & ",LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "'" _
                                & " where ccid = " & Val(TxtCostCentre.Tag.ToString)
            End If
            cn.Execute(stSQL)
            ' A zero row count counts as failure. The message box shows the connection's error
            ' text, then the throw sends control to the Catch, which shows a second message and
            ' restores the cursor.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Dim exp As New Exception("Unable to update to  Database tables")
                Throw exp
            End If
            Me.Cursor = Cursors.Default

            ' New-entry mode resets the fields for another entry instead of closing; edit mode
            ' closes once the save succeeds.
            If Not MblnEditMode Then
                Loadwindow(False)
                If TxtCostCentre.Enabled = True And TxtCostCentre.Visible = True Then TxtCostCentre.Focus()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' In edit mode, loads the row whose ccid equals RefId into the boxes and keeps its ccid in the
    ''' Tag for the later UPDATE. If no row matches, the boxes keep whatever they held. In new mode
    ''' it only clears the boxes.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)

        MblnEditMode = blnEditMode

        Try
            If MblnEditMode Then
                rs.Open("select * from tblcostcentre where ccid =" & RefId)
                If Not rs.eof Then
                    TxtCostCentre.Tag = rs.fields("CCID")
                    TxtCostCentre.Text = rs.fields("CCNAME")
                    TxtDescription1.Text = rs.fields("Description1")
                    TxtDescription2.Text = rs.fields("Description2")
                    TxtDescription3.Text = rs.fields("Description3")
                End If
            Else
                ClearControl()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Language errors are reported but do not stop the colour styling, which runs outside the Try.
    ''' </summary>
    Private Sub frmCostCentre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim oLanguage As New mylanguage
        Dim oWindowStyle As WindowStyles
        Try
            oLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        oWindowStyle = New WindowStyles
        Call oWindowStyle.changewindowColor(Me)
    End Sub
    ''' <summary>
    ''' Resetting Tag to 0 matters because save reads the Tag for the UPDATE key.
    ''' </summary>
    Private Sub ClearControl()
        Try
            TxtCostCentre.Tag = 0
            TxtCostCentre.Text = ""
            TxtDescription1.Text = ""
            TxtDescription2.Text = ""
            TxtDescription3.Text = ""
            TxtCostCentre.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub CmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Lists every cost centre by id and name, sorted by name, with no filter text passed.
            ShowSearch(Me, "select ccid,ccname from tblcostcentre order by ccname", "CostCentre", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            ' An empty name counts as no entry in progress, so the form closes without asking,
            ' even if the descriptions hold text.
            If TxtCostCentre.Text = "" Then
                Me.Close()
            Else
                Dim inRetval As Integer
                inRetval = MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If inRetval = vbYes Then
                    Me.Close()
                ElseIf inRetval = vbNo Then
                    TxtCostCentre.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub frmCostCentre_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F5 runs the same save path as the button, including its permission and name checks.
            If e.KeyCode = Keys.F5 Then cmdSave_Click(Me, e)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub TxtCostCentre_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCostCentre.KeyDown
        Try

            ' The down arrow opens the same search list, passing the typed name as the fifth
            ' argument when there is one.
            If e.KeyCode = Keys.Down Then
                If TxtCostCentre.Text <> "" Then
                    ShowSearch(Me, "select ccid,ccname from tblcostcentre order by ccname", "CostCentre", 0, TxtCostCentre.Text, "", Date.MinValue, Date.MinValue)
                Else
                    ShowSearch(Me, "select ccid,ccname from tblcostcentre order by ccname", "CostCentre", 0, "", "", Date.MinValue, Date.MinValue)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub TxtCostCentre_TextChanged(sender As Object, e As EventArgs) Handles TxtCostCentre.TextChanged

    End Sub
    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ' The tooltip text is set again on each hover rather than once at load.
        ToolTip1.SetToolTip(btnSearch, "Click here to open search window of available CostCentre")
    End Sub
    Private Sub cmdSave_MouseHover(sender As Object, e As EventArgs) Handles cmdSave.MouseHover
        ToolTip1.SetToolTip(cmdSave, "Click here to save this CostCentre.F5 is the keyboard shortcut")
    End Sub
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        ToolTip1.SetToolTip(btnClose, "Click here to close the this window")
    End Sub

End Class
