' Lets a user create, view and edit tax class rows in tblTaxClass. A caller first runs Loadwindow,
' which sets the shared MblnEditMode flag and either clears the controls or fills them from the
' row whose TaxClassID matches RefId. The save handler reads that flag to choose between an UPDATE
' of the loaded ID and an INSERT under a new ID from GetMaxID. In new mode it can also push the
' saved class into the combo box held in ControlPassed. The form's Load handler shows only the VAT
' or only the GST controls, depending on DCSApp.IntTaxmodeNONEVATGST.
Option Explicit On

Public Class frmTaxClass
    ''' <summary>
    ''' True after Loadwindow is called for an existing row; it decides both the permission checked
    ''' and whether save updates or inserts.
    ''' </summary>
    Dim MblnEditMode As Boolean
    ''' <summary>
    ''' cn runs the INSERT and UPDATE statements, while rs is used only to read a row in Loadwindow.
    ''' </summary>
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    ''' <summary>
    ''' Set by the caller before a new entry is saved; when it is set, the new class is added to
    ''' this combo and selected.
    ''' </summary>
    Public ControlPassed As DCSCustomControls.ComboBoxDCS


    Private Sub cmdClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' Edit mode checks UpdateEntry and new mode checks new_Entry; without the permission the
        ' save returns silently.
        If CheckUserPermission(IIf(MblnEditMode, UserActivity.UpdateEntry, UserActivity.new_Entry), "TaxClass", False, "") = False Then Exit Sub

        Try
            Dim lngselectedID As Integer
            If Trim(txtTaxName.Text.ToString) = "" Then
                MessageBox.Show("Please enter taxclass to continue.")
                txtTaxName.Focus()
                Exit Sub
            End If

            ' txtVatPer is visible only in tax mode 1, so the fields of the hidden scheme are
            ' blanked here and stored as 0 by Val. Cess and CompCessQty are kept in both modes.
            If txtVatPer.Visible = True Then
                txtSGSTTaxPer.Text = ""
                txtCGSTTaxPer.Text = ""
                txtIGSTTaxPer.Text = ""
                txtFloodCess.Text = ""
            Else
                txtVatPer.Text = ""

            End If

            Me.Cursor = Cursors.WaitCursor
            If MblnEditMode = True Then
                ' The Tag was set by Loadwindow from the loaded row's TaxClassID, so the UPDATE
                ' targets that row.
                lngselectedID = Val(txtTaxName.Tag)

                ' Numbers go through Val, so non-numeric text is written as 0. Quotes in the name
                ' are doubled to keep the SQL literal intact. ActiveStatus is stored as 1 when
                ' Deactivate is unchecked and 0 when it is checked.
                cn.Execute("update tblTaxClass set floodcessper=" & Val(txtFloodCess.Text) & ",CompCessQty=" & Val(txtCompCessQty.Text) & ", TaxName='" & Replace(txtTaxName.Text, "'", "''") & "',SGSTTaxPer=" & Val(txtSGSTTaxPer.Text) & ",CGSTTaxPer=" & Val(txtCGSTTaxPer.Text) & ",IGSTTaxPer=" & Val(txtIGSTTaxPer.Text) & ",RateInclusive=" & Val(IIf(chkRateInclusiveOfTax.Checked, 1, 0)) & ",VAT=" & Val(txtVatPer.Text) & ",CessPer=" & Val(txtCess.Text) & ",RateInclusivePurchase=" & Val(IIf(chkRateInclusiveOfTaxPurchase.Checked, 1, 0)) & ",blnCessOntax=" & Val(IIf(chkCessOnTax.Checked, 1, 0)) & ",ActiveStatus=" & Val(IIf(chkDeactivate.Checked = False, 1, 0)) & " , UserID  = " & DCSApp.strUserID & ",SystemName ='" & DCSApp.StrComputerName & "',LastUpdateDate ='" & Format(Now, "dd/MMM/yyyy") & "' ,LastUpdateTime ='" & Format(Now, "HH:mm:ss") & "' where TaxClassID = " & lngselectedID & "")
            Else
                ' The new ID is taken from GetMaxID on TaxClassID. It goes into the Tag and then
                ' into lngselectedID for the INSERT and the combo entry.
                txtTaxName.Tag = GetMaxID("tblTaxClass", "TaxClassID", "", "")
                If lngselectedID = 0 Then
                    txtTaxName.Tag = GetMaxID("tblTaxClass", "TaxClassID", "", "")
                End If
                lngselectedID = Val(txtTaxName.Tag)
                ' use for change validation if state =1 then active state=0 then deactivate
                cn.Execute(" insert into tblTaxClass(TaxClassID,TaxName,RateInclusive,VAT,RateInclusivePurchase,blnCessOntax,CGSTTaxPer,SGSTTaxPer , IGSTTaxPer, CessPer,ActiveStatus,CompCessQty,UserID,SystemName,LastUpdateDate,LastUpdateTime,floodCessper)   values (" & lngselectedID & ",'" & Replace(txtTaxName.Text, "'", "''") & "'," & Val(IIf(chkRateInclusiveOfTax.Checked, 1, 0)) & "," & Val(txtVatPer.Text) & "," & Val(IIf(chkRateInclusiveOfTaxPurchase.Checked, 1, 0)) & "," & Val(IIf(chkCessOnTax.Checked, 1, 0)) & "," & Val(txtCGSTTaxPer.Text) & "," & Val(txtSGSTTaxPer.Text) & "," & Val(txtIGSTTaxPer.Text) & "," & Val(txtCess.Text) & "," & Val(IIf(chkDeactivate.Checked = False, 1, 0)) & "," & Val(txtCompCessQty.Text) & "," & DCSApp.strUserID & " , '" & DCSApp.StrComputerName & "' , '" & Format(Now, "dd/MMM/yyyy") & "','" & Format(Now, "HH:mm:ss") & "'," & Val(txtFloodCess.Text) & ") ")
            End If
            Me.Cursor = Cursors.Default

            ' After an edit the form is disposed and closed. After an insert it adds the class to
            ' the caller's combo when one was passed, then resets to a blank new entry.
            If MblnEditMode Then
                Dispose()
                Me.Close()
            Else
                If ControlPassed IsNot Nothing Then
                    ControlPassed.AddItem(txtTaxName.Text, lngselectedID, "", -1)
                    ControlPassed.SelectItem(Val(lngselectedID))
                    ' Focus is moved only when the combo can take it; Focus on a disabled or
                    ' hidden control has no effect.
                    If ControlPassed.Enabled = True And ControlPassed.Visible = True Then ControlPassed.Focus()
                    Me.Close()
                End If
                ' k is a variable because Loadwindow takes its flag ByRef; False sends Loadwindow
                ' down its ClearControl path.
                Dim k As Boolean = False

                Loadwindow(k)
            End If


        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' A False blnEditMode clears the controls for a new entry. True reads the tblTaxClass row for
    ''' RefId, and if none is found the controls keep whatever they held.
    ''' </summary>
    Public Sub Loadwindow(ByRef blnEditMode As Boolean, Optional ByVal RefId As Integer = 0)
        MblnEditMode = blnEditMode
        Try
            If blnEditMode = False Then
                ClearControl()
            Else


                rs.Open("Select * from tblTaxClass where TaxClassID=" & RefId)
                If Not rs.eof() Then
                    txtTaxName.Text = rs("TaxName")
                    txtTaxName.Tag = IIf(IsNothing(rs("TaxClassID")) = True, 0, rs("TaxClassID"))
                    ' Appending "" before Val turns a missing value into 0, so any value other
                    ' than 1 leaves the box unchecked.
                    chkRateInclusiveOfTax.Checked = IIf(Val(rs("rateInClusive") & "") = 1, True, False)
                    chkRateInclusiveOfTaxPurchase.Checked = IIf(Val(rs("RateInclusivePurchase") & "") = 1, True, False)
                    chkCessOnTax.Checked = IIf(Val(rs("blnCessOnTax") & "") = 1, True, False)
                    ' Numeric columns go through Val, so an empty column shows as "0" instead of
                    ' blank.
                    txtCGSTTaxPer.Text = Val(rs("CGSTTaxPer") & "")
                    txtSGSTTaxPer.Text = Val(rs("SGSTTaxPer") & "")
                    txtIGSTTaxPer.Text = Val(rs("IGSTTaxPer") & "")
                    txtCess.Text = Val(rs("CessPer") & "")
                    txtFloodCess.Text = Val(rs("FloodCessPer") & "")
                    txtCompCessQty.Text = Val(rs("CompCessQty") & "")
                    txtVatPer.Text = Val(rs("VAT") & "")
                    chkDeactivate.Checked = False
                    ' Only an ActiveStatus of 0 marks the class as deactivated; any other value
                    ' leaves Deactivate unchecked.
                    If IsNothing(rs("ActiveStatus")) = False Then
                        If Val(rs("ActiveStatus")) = 0 Then
                            chkDeactivate.Checked = True
                        End If
                    End If

                End If
            End If
            If txtTaxName.Enabled = True And txtTaxName.Visible = True Then txtTaxName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub frmTaxClass_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F5 runs the same save path as the save button, including the permission check.
        If e.KeyCode = Keys.F5 Then
            Call cmdSave_Click(Me, e)
            Exit Sub
        End If
    End Sub

    Private Sub frmTaxClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objMyLanguage As New mylanguage()

        Try

            objMyLanguage.SetLanguageinForm(Me)
            ' Mode 1 hides the GST rates and flood cess, leaving VAT. Mode 2 hides VAT and shows
            ' flood cess. Any other value leaves the designer's visibility unchanged.
            If DCSApp.IntTaxmodeNONEVATGST = 1 Then
                txtCGSTTaxPer.Visible = False
                txtSGSTTaxPer.Visible = False
                txtIGSTTaxPer.Visible = False
                lblCGSTPer.Visible = False
                lblSGSTPer.Visible = False
                lblIGSTPer.Visible = False
                lblFloodCess.Visible = False
                txtFloodCess.Visible = False


            ElseIf DCSApp.IntTaxmodeNONEVATGST = 2 Then
                txtVatPer.Visible = False
                lblVat.Visible = False
                lblFloodCess.Visible = True
                txtFloodCess.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Dim Obj As New mdlMain.WindowStyles
        ' The window colours are applied after the language and tax-mode setup, even if that setup
        ' raised an error.
        Obj.changewindowColor(Me)
    End Sub
    Private Sub ClearControl()
        Try
            txtTaxName.Text = ""
            ' With an empty Tag, Val gives 0 for the ID.
            txtTaxName.Tag = ""
            txtCGSTTaxPer.Text = ""
            txtSGSTTaxPer.Text = ""
            txtVatPer.Text = ""
            txtCess.Text = ""
            txtFloodCess.Text = ""
            chkDeactivate.Checked = False
            chkRateInclusiveOfTax.Checked = False
            chkRateInclusiveOfTaxPurchase.Checked = False
            chkCessOnTax.Checked = False
            ' Setting IGST fires txtIGSTTaxPer_TextChanged, which writes "0" into SGST and CGST,
            ' so they end up "0" rather than the blank set just above.
            txtIGSTTaxPer.Text = 0
            txtCompCessQty.Text = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub CmdSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ' Lists every tax class ordered by name, with the inclusive and cess flags given
            ' readable column aliases.
            ShowSearch(Me, "SELECT TaxClassID,TaxName,Vat,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,CessPer,CompCessQty,RateInclusive as SalesInclusive,RateInclusivePurchase as PurchaseInclusive,blnCessOntax CessOnTax,ActiveStatus FROM tblTaxClass Order by TaxName", "TaxClass", 0, "", "", DateTime.MinValue, DateTime.MinValue)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' An empty name closes without a prompt; otherwise the user must confirm, and No returns
        ' focus to the name box.
        If txtTaxName.Text = "" Then
            Me.Close()
            Exit Sub
        End If

        If MsgBox("You Are About To Close The Window.Are You Sure?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
            Me.Close()
            Exit Sub
        Else
            txtTaxName.Focus()
        End If


    End Sub

    Private Sub cmdSave_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtIGSTTaxPer_TextChanged(sender As Object, e As EventArgs) Handles txtIGSTTaxPer.TextChanged
        Try
            ' IGST is split evenly into SGST and CGST. For example, IGST 18 gives 9 and 9, and
            ' non-numeric text gives 0 and 0. Typing directly into SGST or CGST is overwritten the
            ' next time IGST changes.
            txtSGSTTaxPer.Text = (Val(txtIGSTTaxPer.Text) / 2).ToString
            txtCGSTTaxPer.Text = (Val(txtIGSTTaxPer.Text) / 2).ToString
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub chkRateInclusiveOfTax_KeyDown(sender As Object, e As KeyEventArgs) Handles chkRateInclusiveOfTax.KeyDown
        ' The three checkboxes share KeyDownCode for their key handling.
        KeyDownCode(e)
    End Sub

    Private Sub chkRateInclusiveOfTaxPurchase_KeyDown(sender As Object, e As KeyEventArgs) Handles chkRateInclusiveOfTaxPurchase.KeyDown
        KeyDownCode(e)
    End Sub

    Private Sub chkCessOnTax_KeyDown(sender As Object, e As KeyEventArgs) Handles chkCessOnTax.KeyDown
        KeyDownCode(e)
    End Sub

    Private Sub txtTaxName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTaxName.KeyDown
        Try
            ' The Down arrow opens the same search as the search button, and also passes along any
            ' text already typed in the name box.
            If e.KeyCode = Keys.Down Then
                If txtTaxName.Text <> "" Then
                    ShowSearch(Me, "SELECT TaxClassID,TaxName,Vat,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,CessPer,CompCessQty,RateInclusive as SalesInclusive,RateInclusivePurchase as PurchaseInclusive,blnCessOntax CessOnTax,ActiveStatus FROM tblTaxClass Order by TaxName", "TaxClass", 0, txtTaxName.Text, "", DateTime.MinValue, DateTime.MinValue)
                Else
                    ShowSearch(Me, "SELECT TaxClassID,TaxName,Vat,CGSTTaxPer,SGSTTaxPer,IGSTTaxPer,CessPer,CompCessQty,RateInclusive as SalesInclusive,RateInclusivePurchase as PurchaseInclusive,blnCessOntax CessOnTax,ActiveStatus FROM tblTaxClass Order by TaxName", "TaxClass", 0, "", "", DateTime.MinValue, DateTime.MinValue)
                End If
                Exit Sub

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtTaxName_TextChanged(sender As Object, e As EventArgs) Handles txtTaxName.TextChanged

    End Sub

    Private Sub btnSearch_MouseHover(sender As Object, e As EventArgs) Handles btnSearch.MouseHover
        ' The tooltip is re-assigned on every hover.
        ToolTip1.SetToolTip(Me.btnSearch, "Click here to open search window of available TaxClass")
    End Sub

    Private Sub cmdSave_MouseHover(sender As Object, e As EventArgs) Handles cmdSave.MouseHover
        ToolTip1.SetToolTip(Me.cmdSave, "Click here to save this TaxClass.F5 is the keyboard shortcut")
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        ToolTip1.SetToolTip(Me.btnClose, "Click here to close the this window")
    End Sub

    Private Sub txtFloodCess_TextChanged(sender As Object, e As EventArgs) Handles txtFloodCess.TextChanged

    End Sub
End Class
