' Runs the touch entry form's lifecycle: refreshing the window, placing the starting focus when
' the form is activated, styling the item grid once its handle exists, and deciding whether the
' form may close. A close request goes from the FormClosing handler to CloseForm. CloseForm checks
' the item grid and the balance label, then cancels the close, disposes the form, or releases the
' form's objects through DisposeMyObjects. Most steps read the mytrans settings object.
' DisposeMyObjects sets mytrans to Nothing, so nothing that reads it should run after that.
Imports InventoryBiz.frmTouchEntry
Imports InventoryBiz.mVariables
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math
Imports DCSCustomControls

Partial Public Class frmTouchEntry
    Inherits System.Windows.Forms.Form

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Errors are skipped, so the wait cursor is still reset at the end even if a rebuild step
        ' fails.
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Both conditions must hold. A new entry whose balance label reads 0 is rebuilt, while an
        ' edit-mode entry, or one showing 12.50, only gets a notification. Val gives 0 for blank
        ' or non-numeric text, so a blank label counts as zero.
        If mytrans.BlnEditMode = False And Val(lblBalance.Text) = 0 Then
            ' The window is first set up for the current voucher type, then its controls are
            ' cleared, then the sub window is bound again.
            SetWindow(mytrans.MVchTypeID, MblnBlnOpenIndividual)
            clearControl()
            BindSubwindow()
        Else
            mdlMain.NotifyIcon("Refresh", "you are in edit mode or middle  of a transaction. please use Refresh in new mode only", 5000)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmTouchEntry_Activated(sender As Object, e As EventArgs)
        ' The setting picks the starting control: 1 is the date, 2 is party search and 3 is the
        ' batch code search. Any other value leaves focus where it is. Focus is moved only to an
        ' enabled, visible control, but the Party or batch code toggle is set either way.
        If mytrans.IntdefaultFocusColumnID = 1 Then
            If dtpVchDate.Enabled = True And dtpVchDate.Visible = True Then
                dtpVchDate.Focus()
            End If
        ElseIf mytrans.IntdefaultFocusColumnID = 2 Then
            If txtpartySearch.Enabled = True And txtpartySearch.Visible = True Then
                txtpartySearch.Focus()
            End If
            btnParty.Checked = True
            lblActiveSearh.Text = "Party"
        ElseIf mytrans.IntdefaultFocusColumnID = 3 Then
            btnBatchCode.Checked = True
            If txtSearch.Enabled = True And txtSearch.Visible = True Then
                txtSearch.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each disposable field is disposed before it is set to Nothing. Everything runs in one Try,
    ''' so if any step throws, the fields after it keep their values and the error is dropped
    ''' silently.
    ''' </summary>
    Private Sub DisposeMyObjects()
        Try
            LogFileName = Nothing
            objStreamWriter.Dispose()
            Q = Nothing
            MyOfferDetails = Nothing
            StrLastAddeddItemForPOleDisplay = Nothing
            frmPassedForm = Nothing
            rv.Dispose()
            rd.Dispose()
            PD.Dispose()
            Wp.Dispose()
            rsHold.Dispose()
            bsdata.Dispose()
            rs.Dispose()
            rv = Nothing
            rd = Nothing
            PD = Nothing
            Wp = Nothing
            rsHold = Nothing
            bsdata = Nothing
            rs = Nothing
            MWM_IdentifierLen = Nothing
            Hold = Nothing
            SaveCount = Nothing
            BlnrefreshItemSearchWindow = Nothing
            StrMastertableName = Nothing
            StrDetailTableName = Nothing
            mConvertionTYpe = Nothing
            BlnHeldBillForSave = Nothing
            MVchType = Nothing
            MVchTypeID = Nothing
            MParentVchTypeID = Nothing
            mblnNoStartTrans = Nothing
            Mrowindex = Nothing
            mblnCancelled = Nothing
            mDataField = Nothing
            IsChanged = Nothing
            mstrOldData = Nothing
            MblnBlnOpenIndividual = Nothing
            mytrans = Nothing
            DblRate = Nothing
            DblRateAfterRDiscount = Nothing
            DblRateExclusive = Nothing
            dblQty = Nothing
            dblGrossValue = Nothing
            dblGrossValueAfterRateDiscount = Nothing
            dblGrossValueExclusive = Nothing
            dbltaxableValueAfterItemDiscount = Nothing
            dbltaxAmount = Nothing
            dblInetamount = Nothing
            dblTaxPer = Nothing
            dblItemDiscper = Nothing
            MblnSubWindowLoaded = Nothing
            mIntHold = Nothing
            mintcancel = Nothing
            mledgerID = Nothing
            mMaxID = Nothing
            mBlnStockinsert = Nothing
            mholdOrCancel = Nothing
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True to let the form close and False after setting e.Cancel. ForceClose skips every
    ''' check.
    ''' </summary>
    Private Function CloseForm(ByRef sender As System.Object, ByRef e As System.Windows.Forms.FormClosingEventArgs, Optional ForceClose As Boolean = False) As Boolean
        If ForceClose Then Return True
        Try
            WriteToPoleDisplay("Counter", "CLOSED")
            If mytrans.blnDontCloseSalesWithItems = True Then
                ' A row counts as a new unsaved item when column 1's Tag is positive and the
                ' COldItem cell is 0. For example, Tag 57 with COldItem 0 blocks the close, while
                ' Tag 57 with COldItem 1 does not.
                For lngI As Integer = 0 To dgvItem.RowCount - 1

                    If Val(dgvItem.Item(1, lngI).Tag) > 0 And Val(dgvItem.Item(COldItem, lngI).Value) = 0 Then
                        MsgBox("You are not able to close the window. Permission denied to close the window without saving new items", vbCritical)
                        e.Cancel = True
                        Return False
                    End If
                Next
            End If
            ' A positive balance needs confirmation, and on Yes the form is disposed directly. A
            ' zero or negative balance closes without asking and releases the fields through
            ' DisposeMyObjects.
            If Val(lblBalance.Text) > 0 Then
                Select Case MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    Case MsgBoxResult.Yes
                        If mytrans.blnShowSecondScreen Then
                            ShowSecondScreen("Closed")
                        End If
                        OpenClosePOledisplay(False)
                        Me.Dispose()
                        Return True
                    Case Else
                        e.Cancel = True
                        Return False
                End Select
            Else
                ' The pole display is closed here only when the second screen is in use.
                If mytrans.blnShowSecondScreen = True Then
                    ShowSecondScreen("Closed")
                    OpenClosePOledisplay(False)
                End If
                If mytrans.WM_BlnWeighingMachineEnabled = True Then OpenCloseWeighingmachine(False)
                DisposeMyObjects()
                Return True
            End If
        Catch ex As Exception
            ' After an error, the result follows e.Cancel, so a cancel set before the error still
            ' stops the close.
            MsgBox(ex.Message, vbInformation)
            If e.Cancel = True Then
                Return False
            Else
                Return True
            End If
        End Try
        Return True
    End Function
    Private Sub frmTouchEntry_FormClosing(sender As Object, e As FormClosingEventArgs)

        ' A forced close lets the form close with no checks. Otherwise CloseForm decides, and a
        ' False result cancels the close.
        If mytrans.ForceClose = True Then Exit Sub
        mytrans.ForceClose = False
        If CloseForm(sender, e) = False Then e.Cancel = True

    End Sub

    ''' <summary>
    ''' Errors are skipped, so one bad colour name does not stop the rest of the grid setup.
    ''' </summary>
    Private Sub frmtransaction_HandleCreated(sender As Object, e As EventArgs)
        On Error Resume Next
        panelHold.Visible = False
        panelPrintSettings.Visible = False
        dgvItem.EnableHeadersVisualStyles = False
        dgvItem.RowHeadersVisible = False
        If mytrans.BlnEnableCustomFormColor = True Then
            With mytrans
                ' Colours are looked up by name with Color.FromName, using the names stored in the
                ' mytrans settings.
                Me.BackColor = Drawing.Color.FromName(mytrans.WindowBackColor)
                tlbgrid.BackColor = Drawing.Color.FromName(mytrans.ContrastBackColor)
                tlbgrid.ForeColor = Drawing.Color.FromName(mytrans.GridFontColor)
                For Each r In dgvItem.Columns
                    r.HeaderCell.Style.BackColor = Drawing.Color.FromName(.GridHeaderColor)
                    r.HeaderCell.Style.ForeColor = Drawing.Color.FromName(.GridHeaderFont)
                Next
                dgvItem.DefaultCellStyle.SelectionBackColor = Drawing.Color.FromName(.GridselectedRow)
                dgvItem.DefaultCellStyle.SelectionForeColor = Drawing.Color.Black
                dgvItem.RowsDefaultCellStyle.BackColor = Drawing.Color.FromName(.GridColor) ' BackColor
                dgvItem.AlternatingRowsDefaultCellStyle.BackColor = Drawing.Color.FromName(.GridAlternatCellColor) 'AlternatingbackColor
                dgvItem.ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White
                dgvItem.ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.Black
                dgvItem.BackgroundColor = Drawing.Color.FromName(.GridBackColor)
                dgvItem.GridColor = Drawing.Color.FromName(.GridCellColor) 'GridlineColor
            End With
        Else


        End If
        ' Cells enter edit mode as soon as they are selected, while selection still covers whole
        ' rows. Users cannot add rows, so only code adds item rows.
        dgvItem.EditMode = DataGridViewEditMode.EditOnEnter
        dgvItem.RowHeadersDefaultCellStyle.SelectionBackColor = Drawing.Color.Empty
        dgvItem.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvItem.AllowUserToAddRows = False
        ' The sub window position is reset to 100,100 every time the form's handle is created.
        My.Settings.SubWindowleft = 100
        My.Settings.SubWindowTop = 100
    End Sub


End Class
