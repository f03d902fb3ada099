''' <summary>
''' Adds and edits agents in tblAgent: name, code, area, address, phone, email, commission, discount
''' and an item-wise commission flag. Loadwindow sets the mode and, for an edit, loads the row and
''' keeps its id in txtAgentName.Tag. btnSave_Click, also run by F5, needs only a name. It inserts
''' with an id from GetMaxID or updates the row of the Tag id, then clears the form for the next
''' agent, or closes it after an edit. The search window opens from the Search button or from the
''' Down arrow in the name box.
''' </summary>
Public Class frmAgent
    Dim MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' AnyWhere joins area, code and name into one column for the search window; the first column
    ''' is the id.
    ''' </summary>
    Const SearchQuery As String = "SELECT AgentID,AgentCode,AgentName,Area+AgentCode+AgentName+Area as AnyWhere FROM tblAgent order by AgentCode"

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Edit mode asks for the update right and new mode for the new-entry right; a refusal
        ' exits before any check.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "Agent", False, "") = False Then Exit Sub
        Dim newid As Long
        Try
            If Trim(txtAgentName.Text) = "" Then
                MessageBox.Show("Please Enter Agent Name.")
                txtAgentName.Focus()
                Exit Sub
            End If
            ' The code identifies the agent elsewhere; without one the name is used.
            If Trim(txtAgentCode.Text) = "" Then txtAgentCode.Text = Trim(txtAgentName.Text)
            Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                newid = GetMaxID("tblAgent", "AgentID", "", "")
            Else
                ' The Tag holds the id loaded by Loadwindow, and the update is made on that row.
                newid = Val(txtAgentName.Tag.ToString)
            End If
            ' A fresh sqlControl carries only this save's parameters.
            cn = New sqlControl
            cn.AddParam("@AgentID", newid)
            cn.AddParam("@AgentName", Trim(txtAgentName.Text))
            cn.AddParam("@AgentCode", Trim(txtAgentCode.Text))
            cn.AddParam("@Area", Trim(txtArea.Text))
            cn.AddParam("@ADDRESS", Trim(txtAddress.Text))
            cn.AddParam("@PHONE", Trim(txtPhone.Text))
            cn.AddParam("@EMAIL", Trim(txtEmail.Text))
            ' Val reads the leading number, so "12.5%" saves 12.5, and a blank box or plain text
            ' saves 0.
            cn.AddParam("@Commission", Val(txtCommission.Text))
            cn.AddParam("@AgentDiscount", Val(txtAgentDiscount.Text))
            ' The check box is stored as 1 or 0.
            cn.AddParam("@blnItemwiseCommission", IIf(chkItemwiseCommission.Checked, 1, 0))
            cn.AddParam("@UserID", Val(DCSApp.strUserID))
            cn.AddParam("@SystemName", DCSApp.StrComputerName)
            cn.AddParam("@LastUpdateDate", Now.Date)
            ' Only the time of day is kept here, on a fixed base date, apart from the date in
            ' LastUpdateDate.
            cn.AddParam("@LastUpdateTime", New Date(1900, 1, 1).Add(Now.TimeOfDay))
            If MblnEditMode = False Then
                cn.Execute("Insert Into tblAgent (AgentID,AgentName,AgentCode,Area,ADDRESS,PHONE,EMAIL,Commission,AgentDiscount,blnItemwiseCommission,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (@AgentID,@AgentName,@AgentCode,@Area,@ADDRESS,@PHONE,@EMAIL,@Commission,@AgentDiscount,@blnItemwiseCommission,@UserID,@SystemName,@LastUpdateDate,@LastUpdateTime)")
            Else
                cn.Execute("Update tblAgent set AgentName = @AgentName, AgentCode = @AgentCode, Area = @Area, ADDRESS = @ADDRESS, PHONE = @PHONE, EMAIL = @EMAIL, Commission = @Commission, AgentDiscount = @AgentDiscount, blnItemwiseCommission = @blnItemwiseCommission, UserID = @UserID, SystemName = @SystemName, LastUpdateDate = @LastUpdateDate, LastUpdateTime = @LastUpdateTime where AgentID = @AgentID")
            End If
            ' Zero affected rows means nothing was written.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                ' The Catch below resets the cursor and shows this message as well.
                Throw New Exception("Unable to update to  Database tables")
            End If
            If MblnEditMode = False Then
                ' Clearing through Loadwindow keeps new-entry mode for the next agent.
                Call Loadwindow(False)
                If txtAgentName.Enabled = True And txtAgentName.Visible = True Then txtAgentName.Focus()
            Else
                ' An edit closes the window after one save.
                Me.Close()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmAgent_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmAgent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myLanguage As New mylanguage
        Try
            myLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim style As New InventoryBiz.WindowStyles
        style.changewindowColor(Me)
    End Sub

    Private Sub ClearControl()
        Try
            ' Tag 0 marks that no stored agent is loaded.
            txtAgentName.Tag = 0
            txtAgentName.Text = ""
            txtAgentCode.Text = ""
            txtArea.Text = ""
            txtAddress.Text = ""
            txtPhone.Text = ""
            txtEmail.Text = ""
            txtCommission.Text = ""
            txtAgentDiscount.Text = ""
            chkItemwiseCommission.Checked = False
            txtAgentName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With blnEditMode True, agent RefId is loaded; with False, every box is cleared and RefId is
    ''' unused.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If MblnEditMode = True Then
                rs = New sqlControl
                rs.AddParam("@AgentID", RefId)
                rs.Open("select * from tblAgent where AgentID = @AgentID")
                ' An id with no row leaves the boxes as they were.
                If Not rs.eof Then
                    txtAgentName.Tag = rs("AgentID")
                    txtAgentName.Text = rs("AgentName").ToString
                    txtAgentCode.Text = rs("AgentCode").ToString
                    txtArea.Text = rs("Area").ToString
                    txtAddress.Text = rs("ADDRESS").ToString
                    txtPhone.Text = rs("PHONE").ToString
                    txtEmail.Text = rs("EMAIL").ToString
                    ' Passing through Val shows a missing value as 0 and a stored number without
                    ' its formatting.
                    txtCommission.Text = Val(rs("Commission").ToString)
                    txtAgentDiscount.Text = Val(rs("AgentDiscount").ToString)
                    ' Any non-zero stored value ticks the box.
                    chkItemwiseCommission.Checked = (Val(rs("blnItemwiseCommission").ToString) <> 0)
                End If
            Else
                ClearControl()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Try
            ' A blank name counts as no entry, so the window closes without asking.
            If txtAgentName.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            If MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                txtAgentName.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ShowSearch(Me, SearchQuery, "AGENT", 0, "", "", Date.MinValue, Date.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtAgentName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAgentName.KeyDown
        Try
            If e.KeyCode = Keys.Down Then
                ' The Down arrow opens the search window starting from the name typed so far.
                ShowSearch(Me, SearchQuery, "AGENT", 0, txtAgentName.Text, "", Date.MinValue, Date.MinValue)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.Show("To open search window of existing agent name", btnSearch)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click here to save the agent name.F5 is the keyboard shortcut", btnSave)
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.Show("Click here to close this window", btnclose)
    End Sub
End Class
