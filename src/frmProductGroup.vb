' Maintains product group records (a name and a discount percentage) in tblProductGroup through a
' single add-or-edit form. A caller first invokes Loadwindow with an edit flag and optional ID,
' which stores the mode in MblnEditMode and fills or clears the fields. The save handler reads
' that mode to choose the permission check and to build either an insert or an update, which it
' runs through cn. After a successful insert, the new group is pushed into the caller's
' ControlPassed combo when one was supplied. When DCSApp.blnManuUnit is set, the same form and
' search are presented as a line number master.
Imports InventoryBiz.mdlMain
Public Class frmProductGroup
    ''' <summary>
    ''' Set only by Loadwindow and kept until its next call, so after a successful add the form
    ''' stays in add mode for the next entry.
    ''' </summary>
    Private MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl

    ''' <summary>
    ''' Optional combo supplied by the caller; when set, a newly inserted group is added to it and
    ''' selected there, and the form closes.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The activity checked follows the mode: UpdateEntry when editing, new_Entry when adding.
        ' A refused check exits before any validation or cursor change.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "ProductGroup", False, "") = False Then Exit Sub

        Dim Str As String
        Dim MintID As Integer
        Try
            If Trim(txtProductGroupName.Text.ToString) = "" Then
                MessageBox.Show("Please Enter Name.")
                txtProductGroupName.Focus()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                ' The new key comes from GetMaxID on the PGID column. Doubling single quotes keeps
                ' the name a single SQL literal, so O'Neil is written as O''Neil. Val turns the
                ' discount text into a number, for example "12.5" becomes 12.5 and a blank box
                ' becomes 0.
                MintID = GetMaxID("tblProductGroup", "PGID", "", "")
                Str = "Insert Into tblProductGroup (PGID,PGName,PGDiscPer,UserID,SystemName,LastUpdateDate,LastUpdateTime) values (" & MintID & ",'" & Replace(txtProductGroupName.Text.ToString, "'", "''") & "'," & Val(txtDiscPer.Text.ToString) & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now(), "dd/MMM/yyyy") & "','" & Format(Now(), "HH:mm:ss") & "')"
            Else
                ' The row to update is found by the PGID that Loadwindow stored in the name box's
                ' Tag in edit mode.
                Str = "Update tblProductGroup set PGName = '" & Replace(txtProductGroupName.Text.ToString, "'", "''") & "',PGDiscPer=" & Val(txtDiscPer.Text) & ", UserID  = " & DCSApp.strUserID & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now(), "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now(), "HH:mm:ss") & "'  where PGID =" & Val(txtProductGroupName.Tag.ToString)
            End If

            cn.Execute(Str)
            ' A RecordCount of zero is treated as nothing written. The exception thrown here lands
            ' in the Catch below, which resets the cursor and shows the message a second time.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception, , )
                Dim ex As New Exception("Unable to update to  Database tables")
                Throw ex
            Else
                If MblnEditMode = False Then
                    ' Without a caller combo the form stays open and is cleared for another entry.
                    ' With one, Close runs first and Loadwindow(False) still runs afterwards.
                    If ControlPassed IsNot Nothing Then
                        ControlPassed.AddItem(Me.txtProductGroupName.Text, MintID, "", -1)
                        ControlPassed.SelectItem(CInt(Val(MintID)))
                        If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                        Me.Close()
                    End If
                    Loadwindow(False)
                Else
                    Me.Close()
                End If
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub frmProductGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F5 reuses the save handler, so the same permission check and validation apply.
        If e.KeyCode = Keys.F5 Then btnSave_Click(Me, e)
    End Sub

    Private Sub frmProductGroupMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyLang As New mylanguage
        Dim wc As WindowStyles
        Try
            MyLang.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        wc = New WindowStyles
        wc.changewindowColor(Me)
    End Sub

    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode

        Try
            If MblnEditMode = True Then
                ' If no row matches RefId, the fields keep their earlier values but the form is
                ' still in edit mode.
                rs.Open("select * from tblProductGroup where PGID =" & RefId)
                If Not rs.eof Then
                    txtProductGroupName.Tag = rs.fields("PGID")
                    txtProductGroupName.Text = rs.fields("PGName")
                    txtDiscPer.Text = rs.fields("PGDiscPer")
                End If
            Else
                ClearControl()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ClearControl()
        Try
            ' Resetting Tag to 0 keeps a PGID from an earlier edit from lingering in the form.
            txtProductGroupName.Tag = 0
            txtProductGroupName.Text = ""
            txtDiscPer.Text = ""
            txtProductGroupName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Asks for confirmation only when the name box holds text; an empty form closes at once.
        If (Trim(txtProductGroupName.Text.ToString) <> "") Then
            If MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub


    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Try
            If DCSApp.blnManuUnit = True Then
                ' In manufacturing-unit mode, PGName is aliased as LineNo and the search is titled
                ' LINENO; otherwise it is titled Product Group.
                mdlMain.ShowSearch(Me, "select PGID,PGName'LineNo',PGDiscPer from tblproductgroup order by PGName", "LINENO", 0, "", "", Date.MinValue, Date.MinValue)
            Else
                mdlMain.ShowSearch(Me, "select PGID,PGName,PGDiscPer from tblproductgroup order by PGName", "Product Group", 0, "", "", Date.MinValue, Date.MinValue)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtProductGroupName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProductGroupName.KeyDown

        Try

            ' The Down arrow opens the search, passing the current text as the starting value when
            ' it is not empty.
            If e.KeyCode = Keys.Down Then
                If txtProductGroupName.Text <> "" Then
                    mdlMain.ShowSearch(Me, "select PGID,PGName,PGDiscPer from tblproductgroup order by PGName", "Product Group", 0, txtProductGroupName.Text, "", Date.MinValue, Date.MinValue)
                Else
                    mdlMain.ShowSearch(Me, "select PGID,PGName,PGDiscPer from tblproductgroup order by PGName", "Product Group", 0, "", "", Date.MinValue, Date.MinValue)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ToolTip1.SetToolTip(Me.btnSearch, "Click here to open the search window of existing ProductGroup")
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.SetToolTip(Me.btnSave, "Click here to save Product Group.F5 is the keyboard shortcut")
    End Sub

    Private Sub btnclose_MouseHover(sender As Object, e As EventArgs) Handles btnclose.MouseHover
        ToolTip1.SetToolTip(Me.btnclose, "Click here to close the this window")
    End Sub

    Private Sub frmProductGroup_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so the caption and label always match the current value of the
        ' flag.
        If DCSApp.blnManuUnit = True Then
            Me.Text = "LineNoMaster"
            lblProductGroupName.Text = "Line No"
        Else
            Me.Text = "ProductGroupMaster"
            lblProductGroupName.Text = "ProductGroup Name"
        End If
    End Sub
End Class
