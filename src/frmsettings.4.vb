' Saves the company details typed on the settings form into tblcompanyMAster and copies the name
' into the DCSStartup company table. It also provides a recursive search that gathers every
' control of one exact type under a parent. insertcompanydetails builds its SQL text directly from
' the form's fields, doubling each single quote so that a value like O'Brien becomes O''Brien
' inside the literal. CreateTable passes a new list to FindControlRecursive to walk the form's
' TextBox controls.
Partial Public Class frmsettings
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' If validation fails, the method stops before any statement runs. Otherwise a delete, an
    ''' update, a conditional insert and the startup-table rename run in that order. Any exception
    ''' is shown in a message box rather than raised to the caller.
    ''' </summary>
    Public Sub insertcompanydetails()
        Try
            ' Trim makes a name of only spaces count as empty, so focus returns to the name box
            ' and nothing is written.
            If Trim(txtCompanyName.Text.ToString) = "" Then MessageBox.Show("Please Enter CompanyName") : txtCompanyName.Focus() : Exit Sub
            cn.execute("delete from tblcompanyMAster")
            ' Dates are written as day, abbreviated month name and four-digit year. The
            ' CompanyCode column takes DCSApp.CompanyName, not DCSApp.CompanyCode.
            Dim str As String = "update tblcompanyMAster  set CompanyName='" & Replace(txtCompanyName.Text.ToString, "'", "''") & "',Address='" & Replace(txtaddress.Text.ToString, "'", "''") & "',City='" & Replace(txtCity.Text.ToString, "'", "''") & "',StateOrProvince='" & Replace(cmbState.Text, "'", "''") & "',PostalCode='" & Replace(txtPostalCode.Text.ToString, "'", "''") & "',Country='" & Replace(cmbCountry.Text.ToString, "'", "''") & "',PhoneNumber='" & Replace(txtLandPhoneNumber.Text.ToString, "'", "''") & "',MobileNumber='" & Replace(txtMobileNumbers.Text.ToString, "'", "''") & "',FaxNumber='" & Replace(txtFax.Text.ToString, "'", "''") & "',Email_id='" & Replace(txtEmail.Text.ToString, "'", "''") & "',cst='" & Replace(txtCStNum.Text.ToString, "'", "''") & "',kgst='" & Replace(txtGStNumber.Text.ToString, "'", "''") & "',CompanyCode='" & Replace(DCSApp.CompanyName, "'", "''") & "',FystartDate='" & Format(dtpfyStart.Value, "dd-MMM-yyyy") & "',FyEndDate='" & Format(dtpfyEnd.Value, "dd-MMM-yyyy") & "',RegNo='" & Replace(txtRegistrationNumbers.Text.ToString, "'", "''") & "',ContactPersonName='" & Replace(txtcontactPersonName.Text.ToString, "'", "''") & "',ContactPersonUnicodeName='" & Replace(txtContactPersonUnicodeName.Text.ToString, "'", "''") & "' , Einvoiceuploadtype	= '" & Replace(CboEinvoiceType.Text, "'", "''") & "' , einvoiceurl = '" & Replace(TxtEinvoiceUrl.Text, "'", "''") & "' ,einvoiceusername= '" & Replace(txteinvoiceusername.Text, "'", "''") & "' , einvoicepassword	= '" & Replace(txteinvoicepassword.Text, "'", "''") & "' , einvoicecredential	= '" & Replace(txteinvoicecredentials.Text, "'", "''") & "' "
            cn.execute(str)
            ' The insert with the fixed CompanyId 1 runs only when cn.RecordCount reads zero after
            ' the update.
            If cn.RecordCount = 0 Then
                str = "insert into tblcompanyMAster (CompanyId,CompanyName,Address,City,StateOrProvince,PostalCode,Country,PhoneNumber,MobileNumber,FaxNumber,Email_id,cst,kgst,CompanyCode,FystartDate,FyEndDate,RegNo,ContactPersonName,ContactPersonUnicodeName,einvoiceuploadtype,einvoiceurl,einvoiceusername,einvoicepassword,einvoicecredential)  values('" & Val(1) & "','" & Replace(txtCompanyName.Text.ToString, "'", "''") & "','" & Replace(txtaddress.Text.ToString, "'", "''") & "','" & Replace(txtCity.Text.ToString, "'", "''") & "','" & Replace(cmbState.Text, "'", "''") & "','" & Replace(txtPostalCode.Text.ToString, "'", "''") & "','" & Replace(cmbCountry.Text.ToString, "'", "''") & "','" & Replace(txtLandPhoneNumber.Text.ToString, "'", "''") & "','" & Replace(txtMobileNumbers.Text.ToString, "'", "''") & "','" & Replace(txtFax.Text.ToString, "'", "''") & "','" & Replace(txtEmail.Text.ToString, "'", "''") & "','" & Replace(txtCStNum.Text.ToString, "'", "''") & "','" & Replace(txtGStNumber.Text.ToString, "'", "''") & "','" & Replace(DCSApp.CompanyName, "'", "''") & "','" & Format(dtpfyStart.Value, "dd-MMM-yyyy") & "','" & Format(dtpfyEnd.Value, "dd-MMM-yyyy") & "','" & Replace(txtRegistrationNumbers.Text.ToString, "'", "''") & "','" & Replace(txtcontactPersonName.Text.ToString, "'", "''") & "','" & Replace(txtContactPersonUnicodeName.Text.ToString, "'", "''") & "','" & Replace(CboEinvoiceType.Text, "'", "''") & "','" & Replace(TxtEinvoiceUrl.Text, "'", "''") & "' ,'" & Replace(txteinvoiceusername.Text, "'", "''") & "' , '" & Replace(txteinvoicepassword.Text, "'", "''") & "' ,'" & Replace(txteinvoicecredentials.Text, "'", "''") & "' )"
                cn.execute(str)
            End If
            ' This update is keyed by DCSApp.CompanyCode and changes only the name column in the
            ' DCSStartup database.
            cn.execute("update DCSStartup.dbo.tblcompany Set CompanyName='" & txtCompanyName.Text.Replace("'", "''") & "' where CompanyCode='" & Replace(DCSApp.CompanyCode, "'", "''") & "'")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Restores the normal cursor after an error.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Walks depth-first, checking the parent before its children, and adds matches to the same
    ''' list it returns. A Nothing parent returns the list unchanged.
    ''' </summary>
    Public Shared Function FindControlRecursive(ByVal list As List(Of Control), ByVal parent As Control, ByVal ctrlType As System.Type) As List(Of Control)
        Try
            If parent Is Nothing Then Return list

            ' GetType Is compares the exact runtime type, so a control derived from ctrlType is
            ' not collected.
            If parent.GetType Is ctrlType Then
                list.Add(parent)
            End If

            ' For example, searching a form that holds a Panel with two TextBoxes for TextBox
            ' skips the form and the Panel and adds both boxes in child order.
            For Each child As Control In parent.Controls
                FindControlRecursive(list, child, ctrlType)
            Next
        Catch ex As Exception
            ' An error is shown, and the list gathered so far is still returned.
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Return list
    End Function

    Private Sub CreateTable(ByVal TableName As Object)
        Try
            Dim list = New List(Of Control)()
            ' Each item in the returned list is cast to TextBox as the loop reads it.
            For Each temp As TextBox In FindControlRecursive(list, Me, GetType(TextBox))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.MainProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
