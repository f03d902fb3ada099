' Issues cash to a cashier's counter. Load builds the systems tree with this computer first, fills
' the history filters, the printers and the users, and selects the signed-in user.
' CheckCounterState looks up the newest open counter for a user on a system and sets MCounterID,
' which btnSaveIssue reads both before and after saving. CounterDetails fills the fields from one
' counter row while mblnShowingCounter is set, which keeps CheckCounterState from running again
' during the fill. Choosing the issue or receipt panel depends on whether an open counter was
' found.
Imports System.Drawing.Printing

Partial Public Class frmCounterMaster
    Inherits System.Windows.Forms.Form

    ' Set while a counter's details are shown, so selecting its user does not look up the open
    ' counter of that user again.
    Private mblnShowingCounter As Boolean

    Private Sub frmCounterMaster_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Icon = frmMDIParent.Icon
            lblSystemName.Text = DCSApp.StrComputerName
            ' The systems are this computer and every computer that has had a counter.
            trvMain.Nodes.Clear()
            ' This computer is added first so that it is always present, even before it has any
            ' counters. The loop then skips its name, compared without case, so it is not added
            ' twice.
            trvMain.Nodes.Add(DCSApp.StrComputerName)
            Dim rsSystems As New sqlControl
            rsSystems.Open("SELECT DISTINCT SystemName FROM tblCounterMaster WHERE ISNULL(SystemName,'')<>'' ORDER BY SystemName")
            Do While Not rsSystems.eof
                If Not (rsSystems("SystemName") & "").Equals(DCSApp.StrComputerName, StringComparison.OrdinalIgnoreCase) Then trvMain.Nodes.Add(rsSystems("SystemName") & "")
                rsSystems.MoveNext()
            Loop
            ' Index 0 of the history filters stands for all systems and all users.
            cboSystem.Items.Clear()
            ' "<ALL>" is added before loadcontrol fills the list, so it stays at index 0, where
            ' SelectedIndex is set below.
            cboSystem.AddItem("<ALL>", 0)
            loadcontrol(cboSystem, "SELECT DISTINCT 0 AS ID, SystemName FROM tblCounterMaster WHERE ISNULL(SystemName,'')<>'' ORDER BY SystemName", False, True, False, False)
            cboUser.Items.Clear()
            cboUser.AddItem("<ALL>", 0)
            loadcontrol(cboUser, "SELECT UserID, UserName FROM tblUserMaster ORDER BY UserName", False, True, False, False)
            cboActivePrinter.Items.Clear()
            For Each strPrinter As String In PrinterSettings.InstalledPrinters
                cboActivePrinter.Items.Add(strPrinter)
            Next
            ' The default printer is preselected by name, but only when any printers are
            ' installed.
            If cboActivePrinter.Items.Count > 0 Then cboActivePrinter.Text = New PrinterSettings().PrinterName
            dtpTo.Value = DCSApp.AppDate
            ' The history range starts as the 30 days up to the application date.
            dtpfrom.Value = DateAdd(DateInterval.Day, -30, DCSApp.AppDate)
            cboSystem.SelectedIndex = 0
            cboUser.SelectedIndex = 0
            ' The counter user is the one signed in.
            loadcontrol(cbouserledger, "SELECT UserID, UserName FROM tblUserMaster ORDER BY UserName", False, False, False, False)
            cbouserledger.SelectItem(DCSApp.strUserID)
            ' When no cost centre is chosen yet, the first one becomes the default.
            If cmbCostCentre.Items.Count > 0 AndAlso cmbCostCentre.SelectedIndex < 0 Then cmbCostCentre.SelectedIndex = 0
            ClearData()
            FillCounterHistory()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Shows whether the user has a counter open on the system: an open counter is shown and can be
    ''' closed (receipt panel); otherwise a new one can be opened (issue panel).
    ''' </summary>
    Private Sub CheckCounterState(ByVal UserID As Long, ByVal SystemName As String)
        Try
            If mblnShowingCounter Then Exit Sub
            Dim rsCounter As New sqlControl
            rsCounter.AddParam("@UserID", UserID)
            rsCounter.AddParam("@SystemName", SystemName)
            ' If several counters are open for the same user and system, TOP 1 with CounterID DESC
            ' picks the newest one.
            rsCounter.Open("SELECT TOP 1 CounterID FROM tblCounterMaster WHERE BLNOpen=1 AND UserID=@UserID AND SystemName=@SystemName ORDER BY CounterID DESC")
            ' No open counter means MCounterID is 0 and "#?" marks that no number has been given
            ' yet. Only the issue panel is usable in this state.
            If rsCounter.eof Then
                MCounterID = 0
                txtCounterID.Text = "#?"
                lblStatus.Text = "Counter Closed"
                PANELISSUE.Enabled = True
                PANELRECEIPT.Enabled = False
            Else
                ' The details are filled first, and then MCounterID is set to the same ID.
                CounterDetails(Val(rsCounter("CounterID") & ""))
                MCounterID = Val(rsCounter("CounterID") & "")
                PANELISSUE.Enabled = False
                PANELRECEIPT.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>Shows a counter: its system, user, cost centre, opening cash and, once closed, its receipt.</summary>
    Private Sub CounterDetails(ByVal lngCounterID As Long)
        Try
            Dim rsCounter As New sqlControl
            rsCounter.AddParam("@CounterID", lngCounterID)
            rsCounter.Open("SELECT * FROM tblCounterMaster WHERE CounterID=@CounterID")
            ' Exit Sub inside the Try still runs Finally. Because the flag is set only after a row
            ' is found, it is always false again when this returns.
            If rsCounter.eof Then Exit Sub
            ' The flag is set before the SelectItem calls below, because changing the selection
            ' there can raise the combos' selection events.
            mblnShowingCounter = True
            txtCounterID.Text = rsCounter("CounterID") & ""
            lblSystemName.Text = rsCounter("SystemName") & ""
            cbouserledger.SelectItem(Val(rsCounter("UserID") & ""))
            cmbCostCentre.SelectItem(Val(rsCounter("CCID") & ""))
            If IsDate(rsCounter("IssueDate")) Then DtpIssueDate.Value = CDate(rsCounter("IssueDate")).Date
            ' The stored time of day is joined to the issue date, so the time picker holds that
            ' day rather than the one it held before. The receipt time below is built the same
            ' way.
            If IsDate(rsCounter("IssueTime")) Then dtpIssueTime.Value = DtpIssueDate.Value.Date + CDate(rsCounter("IssueTime")).TimeOfDay
            txtIssueamount.Text = Val(rsCounter("IssueAmount") & "")
            MstrIssueDeno = rsCounter("IssueDenominations") & ""
            ' The receipt fields are filled only when the counter has a receipt date.
            If IsDate(rsCounter("ReceiptDate")) Then
                dtpreceiptdate.Value = CDate(rsCounter("ReceiptDate")).Date
                If IsDate(rsCounter("ReceiptTime")) Then dtpReceiptTime.Value = dtpreceiptdate.Value.Date + CDate(rsCounter("ReceiptTime")).TimeOfDay
                txtReceiptAmount.Text = Val(rsCounter("ReceiptAmount") & "")
                MstrRecieptDeno = rsCounter("ReceiptDenominations") & ""
            End If
            ' Only a BLNOpen of 1 counts as open.
            lblStatus.Text = IIf(Val(rsCounter("BLNOpen") & "") = 1, "Counter Open", "Counter Closed")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            ' Finally clears the flag on success, on error and on the early exit alike.
            mblnShowingCounter = False
        End Try
    End Sub

    ''' <summary>
    ''' Opens a counter for the user on the system with its opening cash; when that is this
    ''' computer's user, billing takes this counter from now on.
    ''' </summary>
    Private Sub btnSaveIssue_Click(sender As Object, e As EventArgs) Handles btnSaveIssue.Click
        Try
            If lblSystemName.Text = "" Then
                MsgBox("Select System Name", MsgBoxStyle.Critical)
                trvMain.Focus()
                Exit Sub
            End If
            If cmbCostCentre.SelectedIndex = -1 Then
                MsgBox("Select cost centre", MsgBoxStyle.Critical)
                cmbCostCentre.Focus()
                Exit Sub
            End If
            If cbouserledger.SelectedIndex = -1 Then
                MsgBox("Select user ledger ", MsgBoxStyle.Critical)
                cbouserledger.Focus()
                Exit Sub
            End If
            ' The database is checked again just before saving, so a counter opened since the
            ' screen was loaded blocks a second one. When one exists, that counter is also shown.
            CheckCounterState(cbouserledger.ItemData(cbouserledger.SelectedIndex), lblSystemName.Text)
            If MCounterID > 0 Then
                MsgBox("A counter is already open for this user on this system.", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Val of an empty box is 0, so an empty amount asks the same question as a typed 0.
            ' Saving with no amount is allowed once the user confirms.
            If Val(txtIssueamount.Text) = 0 Then
                If MsgBox("Amount not entered. Do you want to proceed", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    txtIssueamount.Focus()
                    Exit Sub
                End If
            End If
            If SaveTotblCounterMaster(True) Then
                ' Looking the counter up again after saving loads the new counter. This puts its
                ' ID into MCounterID and txtCounterID, which are used by the next two statements.
                CheckCounterState(cbouserledger.ItemData(cbouserledger.SelectedIndex), lblSystemName.Text)
                ' Billing is switched to the new counter only when it was opened for the signed-in
                ' user on this computer, with the system name compared without case.
                If lblSystemName.Text.Equals(DCSApp.StrComputerName, StringComparison.OrdinalIgnoreCase) AndAlso Val(cbouserledger.ItemData(cbouserledger.SelectedIndex)) = Val(DCSApp.strUserID) Then
                    DCSApp.CounterID = MCounterID
                End If
                ShowMessage("Counter Management Activated", "Counter Opened / cash issued to Counter " & txtCounterID.Text & ".", MsgBoxStyle.OkCancel)
            End If
            ' The history is refreshed whether or not the save succeeded.
            FillCounterHistory()
        Catch ex As Exception
            MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
