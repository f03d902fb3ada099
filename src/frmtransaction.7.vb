' Handles part of a transaction window's lifecycle: a Refresh button, the closing guard, styling
' of the item grids once the window handle exists, and a Hold property that turns free text into a
' save state. The closing path runs FormClosing, which calls CloseForm, which may dispose the form
' and shut the pole display, second screen and weighing machine. Behaviour throughout depends on
' flags held in mytrans, such as edit mode, force close and the custom colour settings, and on the
' balance shown in lblBalance.
Imports DCSCustomControls
Partial Public Class frmtransaction
    Inherits System.Windows.Forms.Form

#Region "windowsKeyPress"
#Region "windowsKeyPress"
#End Region
#End Region
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Any failure moves on to the next statement, so the layout resume, show and focus calls
        ' at the end still run.
        On Error Resume Next
        ' Both tests are always evaluated, since the code uses And rather than AndAlso; the window
        ' resets only outside edit mode with a zero balance, otherwise a five-second notice is
        ' shown.
        If mytrans.BlnEditMode = False And Val(lblBalance.Text) = 0 Then
            SetWindow(mytrans.MVchTypeID)
            clearControl()

            BindSubwindow()
        Else
            NotifyIcon("Refresh", "you are in edit mode or middle  of a transaction. please use Refresh in new mode only", 5000)
        End If
        ResumeLayout()
        Visible = True
        Show()
        Focus()
    End Sub
    ''' <summary>
    ''' Returns True when closing may go ahead and False when it is refused; on refusal it also sets
    ''' e.Cancel itself. ForceClose skips every check.
    ''' </summary>
    Private Function CloseForm(ByRef sender As Object, ByRef e As System.Windows.Forms.FormClosingEventArgs, Optional ByVal ForceClose As Boolean = False) As Boolean
        Try
            If ForceClose = True Then Return True
        Catch ex As Exception

        End Try
        Try
            If mytrans.blnDontCloseSalesWithItems = True Then
                For i As Integer = 0 To DGVItem.RowCount - 1
                    ' A row whose column-1 Tag is positive while column 42 holds zero blocks the
                    ' close when blnDontCloseSalesWithItems is set.
                    If Val(DGVItem(1, i).Tag) > 0 And Val(DGVItem(42, i).Value) = 0 Then
                        MsgBox("You are not able to close the window. Permission denied to close the window without saving new items", MsgBoxStyle.Critical)
                        e.Cancel = True
                        Return False
                    End If
                Next
            End If
            WriteToPoleDisplay("Counter", "CLOSED")
            ' Only a positive balance asks for confirmation. A balance text of "-5" gives Val =
            ' -5, which takes the Else path with no prompt.
            If Val(lblBalance.Text) > 0 Then
                If MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If mytrans.blnShowSecondScreen Then
                        ShowSecondScreen("Closed")
                    End If
                    OpenClosePOledisplay(False)
                    Me.Dispose()
                    Return True
                Else
                    e.Cancel = True
                    Return False
                End If
            Else
                If mytrans.blnShowSecondScreen Then
                    ShowSecondScreen("Closed")
                    ' In this zero-balance branch, the pole display is closed only when the second
                    ' screen is enabled, unlike the confirmed branch above.
                    OpenClosePOledisplay(False)
                End If
                If mytrans.WM_BlnWeighingMachineEnabled = True Then
                    OpenCloseWeighingmachine(False)
                End If

            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            ' After an exception, the close is refused only if e.Cancel was already set before the
            ' failure.
            If e.Cancel = True Then Return False
            Return True
        End Try
    End Function
    Private Sub frmtransaction_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A set ForceClose flag lets the form close with no checks at all.
        If mytrans.ForceClose Then Return
        mytrans.ForceClose = False
        Dim Mcancel As Boolean = CloseForm(sender, e)
        ' A False result keeps the form open; CloseForm may already have disposed the form on a
        ' confirmed close.
        If Mcancel = False Then e.Cancel = True


    End Sub
    Private Sub frmtransaction_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        ' Errors are ignored, so one failing colour or font step does not stop the rest of the
        ' styling.
        On Error Resume Next
        Dim WindowStyle As New WindowStyles()
        WindowStyle.changewindowColor(Me, tlbgrid)
        panelHold.Visible = False
        panelPrintSettings.Visible = False
        tlbgrid.BackColor = My.Settings.MyContrastColor
        flpItem1.BackColor = My.Settings.MyContrastColor
        flpItem2.BackColor = My.Settings.MyContrastColor
        DGVItem.EnableHeadersVisualStyles = False
        DGVItem.RowHeadersVisible = False

#Region "Grid Style"
        ' Custom colours are read as names through Color.FromName, so the mytrans settings must
        ' hold colour names, not numbers.
        If mytrans.BlnEnableCustomFormColor = True Then
            With mytrans
                Me.BackColor = Color.FromName(mytrans.WindowBackColor)
                tlbgrid.BackColor = Color.FromName(mytrans.ContrastBackColor)
                tlbgrid.ForeColor = Color.FromName(mytrans.GridFontColor)

                For Each col In DGVItem.Columns
                    col.HeaderCell.Style.BackColor = Color.FromName(.GridHeaderColor)
                    col.HeaderCell.Style.ForeColor = Color.FromName(.GridHeaderFont)
                Next
                DGVItem.DefaultCellStyle.SelectionBackColor = Color.FromName(.GridselectedRow)
                DGVItem.DefaultCellStyle.SelectionForeColor = Color.FromName(.GridFontColor)


                DGVItem.RowsDefaultCellStyle.BackColor = Color.FromName(.GridColor)
                DGVItem.RowsDefaultCellStyle.ForeColor = Color.FromName(.GridFontColor)
                DGVItem.AlternatingRowsDefaultCellStyle.BackColor = Color.FromName(.GridAlternatCellColor)
                DGVItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromName(.GridHeaderColor)
                DGVItem.ColumnHeadersDefaultCellStyle.BackColor = Color.FromName(.GridBackColor)
                DGVItem.BackgroundColor = Color.FromName(.GridBackColor)
                DGVItem.GridColor = Color.FromName(.GridCellColor)
            End With

        Else
            For Each col In DGVItem.Columns
                col.HeaderCell.Style.BackColor = Color.FromArgb(60, 68, 79)
                col.HeaderCell.Style.ForeColor = Color.WhiteSmoke
            Next
            DGVItem.DefaultCellStyle.SelectionBackColor = Color.FromArgb(202, 236, 207)
            DGVItem.DefaultCellStyle.SelectionForeColor = Color.Black
            DGVItem.RowsDefaultCellStyle.BackColor = Color.FromArgb(215, 212, 223)
            DGVItem.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(244, 244, 247)
            DGVItem.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            DGVItem.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(60, 68, 79)
            DGVItem.BackgroundColor = Color.FromArgb(255, 255, 255)
        End If
        dgvItemMaster.BackgroundColor = My.Settings.MyContrastColor
        dgvItemMaster.RowsDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        dgvItemMaster.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.MyContrastColor
        dgvCalculation.RowsDefaultCellStyle.BackColor = My.Settings.MyBGColor
        dgvCalculation.RowsDefaultCellStyle.BackColor = My.Settings.MyBGColor
        dgvCalculation.AlternatingRowsDefaultCellStyle.BackColor = My.Settings.MyBGColor
#End Region
        DGVItem.EditMode = DataGridViewEditMode.EditOnEnter

        DGVItem.RowHeadersDefaultCellStyle.SelectionBackColor = Color.Empty
        DGVItem.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DGVItem.AllowUserToAddRows = False
        ' The sub-window position is reset to 100,100 each time the handle is created.
        My.Settings.SubWindowleft = 100
        My.Settings.SubWindowTop = 100
        ' Touch screens get a 16-point grid font and rows at least 50 pixels high.
        If DCSApp.blnTouchScreen = True Then
            DGVItem.Font = New Font(My.Settings.FontName, Convert.ToSingle(16), Drawing.FontStyle.Regular) 'Item grid.
            DGVItem.RowTemplate.MinimumHeight = 50
        End If
        lblVirtuaSearch.Font = New Font("Bookman Old Style", 14.25, System.Drawing.FontStyle.Bold)
    End Sub

#Region "Hold"
#Region "Declarations"

    ''' <summary>
    ''' The setter normalises the text. If it contains "Hold" in any case, the value becomes "Hold".
    ''' Otherwise, if it contains "Cancel", the value becomes "Cancel". Anything else becomes "".
    ''' "Hold" is tested first, so "Cancel Hold" becomes "Hold". A failed permission check then
    ''' replaces the value with "NoSave".
    ''' </summary>
    Private Property Hold() As String
        Get
            Return MSTRhold
        End Get
        Set(ByVal value As String)
            MSTRhold = value
            If InStr(MSTRhold, "Hold", CompareMethod.Text) > 0 Then
                MSTRhold = "Hold"
                If CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key") = False Then
                    MSTRhold = "NoSave"
                End If
            ElseIf InStr(MSTRhold, "Cancel", CompareMethod.Text) > 0 Then
                MSTRhold = "Cancel"
            Else
                MSTRhold = ""
                ' For a bill that is not a held bill being saved, the parent voucher type is
                ' copied to DCSApp before the permission check.
                If BlnHeldBillForSave = False Then
                    DCSApp.SalePvchtype = MParentVchTypeID
                    ' A nonzero password status skips the permission check and keeps the value "";
                    ' CDbl throws if the label text is not numeric.
                    If CDbl(frmpasswordSales.lblPwdStatus.Text) = 0 Then

                        ' In edit mode the update permission is checked, otherwise the new-entry
                        ' permission.
                        If CheckUserPermission(IIf(mytrans.BlnEditMode = True, UserActivity.UpdateEntry, UserActivity.new_Entry), MVchTypeID & "Key") = False Then
                            MSTRhold = "NoSave"
                        End If
                    End If
                Else
                    If CheckUserPermission(UserActivity.new_Entry, MVchTypeID & "Key") = False Then
                        MSTRhold = "NoSave"
                    End If
                End If
            End If
        End Set
    End Property

#End Region

#End Region


End Class
