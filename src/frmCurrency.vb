' Lets the user add or edit one currency record in tblCurrency: its formal name, major and minor
' symbols, currency symbol and number-wording style. Loadwindow sets the mode and fills or clears
' the controls. btnSave_Click validates the input and builds an INSERT or UPDATE from that mode.
' On a new record it resets the form for the next entry; in edit mode it closes the form. On load
' the form opens straight into edit mode for CurrencyID 4, and the search handlers hand a fixed
' currency query to ShowSearch.
Imports VB = Microsoft.VisualBasic
Public Class frmCurrency
    ''' <summary>
    ''' True when Loadwindow was called for an existing record. It decides both the SQL that
    ''' btnSave_Click builds and whether saving closes the form.
    ''' </summary>
    Dim MblnEditMode As Boolean

    ''' <summary>
    ''' cn runs the INSERT/UPDATE statements and rs reads the record being edited.
    ''' </summary>
    Dim cn As New sqlControl
    Dim rs As New sqlControl

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Try
            ' An empty name counts as nothing typed, so the form closes without asking.
            If txtFormalName.Text = "" Then
                Me.Close()
                Exit Sub
            End If
            Dim intChoice As Integer
            intChoice = MessageBox.Show("You are in the middle of an entry.Are you sure to close?", My.Settings.MainProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If intChoice = vbYes Then
                Me.Close()
            ElseIf intChoice = vbNo Then
                txtFormalName.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Also called from the F5 key handler. Every path resets the cursor, including the catch
    ''' block, because the wait cursor is set before the database work.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try

            ' Name, major symbol and minor symbol are required. The currency symbol is not checked
            ' and may be saved empty.
            If Trim(txtFormalName.Text.ToString) = "" Then
                MessageBox.Show("Enter Name of Currency")
                txtFormalName.Focus()
                Exit Sub
            End If

            If Trim(txtMajorSymbol.Text.ToString) = "" Then
                MessageBox.Show("Enter Major Currency Symbol")
                txtMajorSymbol.Focus()
                Exit Sub
            End If

            If Trim(txtMiourSymbol.Text.ToString) = "" Then
                MessageBox.Show("Enter Minor Currency Symbol")
                txtMiourSymbol.Focus()
                Exit Sub
            End If

            Dim Sql As String

            Me.Cursor = Cursors.WaitCursor
            If MblnEditMode = False Then
                Dim lngCurrencyID As Integer
                ' The value returned is used directly as the new CurrencyID.
                lngCurrencyID = mdlMain.GetMaxID("tblCurrency", "CurrencyID", "", "")
                ' Each text value has single quotes doubled before it is placed in the SQL
                ' literal, so a'b is sent as 'a''b'. The wording style is stored as the combo's
                ' SelectedIndex. With the three items added in frmCurrency_Load, index 0, 1 and 2
                ' carry ItemData 0, 1 and 2, so this matches the value the UPDATE branch stores.
                Sql = "Insert Into tblCurrency (" & _
                    "CurrencyID" & _
                    ",FormalName" & _
                    ",MajorSymbol" & _
                    ",MinirSymbol" & _
                    ",CurrencySymbol" & _
                    ",blnMillion" & _
                    ",UserID" & _
                    ",SystemName" & _
                    ",LastUpdateDate" & _
                    ",LastUpdateTime" & _
                    ") values (" & _
                    lngCurrencyID & _
                    ",'" & Replace(txtFormalName.Text.ToString, "'", "''") & "'" & _
                    ",'" & Replace(txtMajorSymbol.Text.ToString, "'", "''") & "'" & _
                    ",'" & Replace(txtMiourSymbol.Text.ToString, "'", "''") & "'" & _
                    ",'" & Replace(txtCurrencySymbol.Text.ToString, "'", "''") & "'" & _
                    "," & cboInwords.SelectedIndex & _
                    "," & DCSApp.strUserID & " " & _
                    ", '" & DCSApp.StrComputerName & "' " & _
                    ", '" & VB.Format(VB.Now, "dd/MMM/yyyy") & "'" & _
                    ",'" & VB.Format(VB.Now, "HH:mm:ss") & "')"

            Else
                ' The row is found by txtFormalName.Tag, which Loadwindow fills with the loaded
                ' CurrencyID. Val turns a non-numeric tag into 0.
                Sql = "Update tblCurrency set FormalName = '" & Replace(txtFormalName.Text.ToString, "'", "''") & "'," & _
                    "MajorSymbol ='" & Replace(txtMajorSymbol.Text.ToString, "'", "''") & "'," & _
                    "MinirSymbol ='" & Replace(txtMiourSymbol.Text.ToString, "'", "''") & "'," & _
                    "CurrencySymbol ='" & Replace(txtCurrencySymbol.Text.ToString, "'", "''") & "'," & _
                    "blnMillion = " & cboInwords.ItemData(cboInwords.SelectedIndex) & _
                    " , UserID  = " & DCSApp.strUserID & "," & _
                    "SystemName ='" & DCSApp.StrComputerName & "'," & _
                    "LastUpdateDate ='" & VB.Format(VB.Now, "dd/MMM/yyyy") & "' ," & _
                    "LastUpdateTime ='" & VB.Format(VB.Now, "HH:mm:ss") & "' " & _
                    "where CurrencyID = " & VB.Val(txtFormalName.Tag.ToString)

            End If
            cn.Execute(Sql)
            ' A statement that touches no rows is treated as a failure. A message is shown, and
            ' the thrown exception then reaches the catch block, which restores the cursor and
            ' shows a second message.
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to  Database tables" & cn.Exception)
                Dim ex As New System.Exception("Unable to update to  Database tables")
                Throw ex
            End If

            Me.Cursor = Cursors.Default

            ' After an insert, the form switches to new-record mode with cleared fields so another
            ' currency can be entered.
            If MblnEditMode = False Then
                Call Loadwindow(False)
                If txtFormalName.Enabled = True And txtFormalName.Visible = True Then
                    txtFormalName.Focus()
                End If
            Else
                Me.Close()
            End If


        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In edit mode this loads the row for RefId into the controls. If no row matches, the controls
    ''' keep their current values. In new mode every control is cleared.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode

        Try
            If MblnEditMode = True Then
                rs.Open("select * from tblCurrency where CurrencyID =" & RefId)
                If Not rs.eof Then
                    txtFormalName.Tag = rs.fields("CurrencyID")
                    txtFormalName.Text = rs.fields("FormalName")
                    txtMajorSymbol.Text = rs.fields("MajorSymbol")
                    txtMiourSymbol.Text = rs.fields("MinirSymbol")
                    txtCurrencySymbol.Text = rs.fields("CurrencySymbol")
                    ' The combo selection is changed only when blnMillion holds a value, so a null
                    ' leaves the current choice in place.
                    If Not IsDBNull(rs.Item("blnMillion")) Then
                        cboInwords.SelectItem(rs.Item("blnMillion"))
                    End If
                    txtCurrencySymbol.Focus()
                End If
            Else
                Call ClearControl()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ClearControl()
        Try
            ' A tag of 0 marks the form as holding no loaded record.
            txtFormalName.Tag = 0
            txtFormalName.Text = ""
            txtMajorSymbol.Text = ""
            txtMiourSymbol.Text = ""
            txtCurrencySymbol.Text = ""
            ' The combo is reset only when it has items, since setting SelectedIndex 0 on an empty
            ' list would fail.
            If cboInwords.Items.Count > 0 Then
                cboInwords.SelectedIndex = 0
            End If
            txtFormalName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnSearch.Click
        Try
            ShowSearch(Me, "SELECT CurrencyID,FormalName,MajorSymbol,MinirSymbol,Conversion,Description,CurrencySymbol,blnMillion   FROM tblCurrency Order by FormalName", "CURRENCY", 0, "", "", DateTime.MinValue, DateTime.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub frmCurrency_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F5 saves in the same way as clicking the save button.
        If e.KeyCode = Keys.F5 Then
            Call btnSave_Click(Me, e)
        End If
    End Sub

    Private Sub frmCurrency_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

    End Sub

    Private Sub frmCurrency_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Display Language Convertion
        Dim vbLanguage As mylanguage = New mylanguage
        Try
            ' A language failure is reported but does not stop the rest of the form setup.
            vbLanguage.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        cboInwords.Items.Clear()
        ' The ampersands are doubled so the combo text shows one literal ampersand. The second
        ' argument is the ItemData value that the UPDATE stores.
        cboInwords.AddItem("Lakhs && Crores", 0, "", -1)
        cboInwords.AddItem("Millions && Billions", 1, "", -1)
        cboInwords.AddItem("Millions && Billions Middle East Country", 2, "", -1)
        Dim bln As Boolean = True
        ' The form starts in edit mode with the record whose CurrencyID is 4 already loaded.
        Call Loadwindow(bln, 4)
        Dim clWindows As New WindowStyles
        clWindows.changewindowColor(Me)
    End Sub

    Private Sub txtFormalName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFormalName.KeyDown
        Try
            ' The Down arrow opens the search. Any text already typed is passed as the starting
            ' filter; an empty box passes an empty one.
            If e.KeyCode = Keys.Down Then
                If txtFormalName.Text <> "" Then
                    ShowSearch(Me, "SELECT CurrencyID,FormalName,MajorSymbol,MinirSymbol,Conversion,Description,CurrencySymbol,blnMillion   FROM tblCurrency Order by FormalName", "CURRENCY", 0, txtFormalName.Text, "", DateTime.MinValue, DateTime.MinValue)
                Else
                    ShowSearch(Me, "SELECT CurrencyID,FormalName,MajorSymbol,MinirSymbol,Conversion,Description,CurrencySymbol,blnMillion   FROM tblCurrency Order by FormalName", "CURRENCY", 0, "", "", DateTime.MinValue, DateTime.MinValue)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtFormalName_TextChanged(sender As Object, e As EventArgs) Handles txtFormalName.TextChanged

    End Sub


End Class
