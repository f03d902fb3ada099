Public Class frmMessagingMaster


    Private MblnEditMode As Boolean
    Dim cn As New sqlControl
    Dim rs As New sqlControl
    Dim rs1 As New sqlControl
    Private CurRowPos As Integer

    Sub Loadwindow(ByRef blnEditMode As Boolean, Optional RefId As Integer = 0)

        Try

            ClearControl()
            FillDetails(blnEditMode, RefId)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub
    Private Sub FillDetails(ByVal blnEditMode As Boolean, ByVal RefID As Integer)

        MblnEditMode = blnEditMode
        Dim i As String = 0
        Try

            If MblnEditMode = True Then

                rs1.Open("select *  from tblMessagingMaster where  UniQueID =" & RefID)

                If Not rs1.eof Then
                    Me.rbtnWhatsapp.Tag = Val(rs1.fields("UniQueID"))
                    txtSMSAPI.Text = rs1.fields("API").ToString
                    Me.txtUserName.Text = rs1.fields("UserName").ToString
                    Me.txtpassword.Text = rs1.fields("password").ToString
                    Me.cboExportFileType.Text = rs1.fields("ExportFileType").ToString
                    If CDbl(rs1.fields("ActiveStatus")) = 1 Then
                        TgsActive.Checked = True
                    Else
                        TgsActive.Checked = False
                    End If

                    i = 0
                    dgvSMSTemplates.Rows.Clear()
                    Do While Not rs1.eof
                        dgvSMSTemplates.Rows.Add()
                        dgvSMSTemplates.Rows(i).Cells("WhentoSend").Value = rs1.fields("SendingScenarios").ToString
                        dgvSMSTemplates.Rows(i).Cells("VchType").Value = rs1.fields("vchtypeids").ToString
                        dgvSMSTemplates.Rows(i).Cells("MessageSubJect").Value = rs1.fields("MessageSubject").ToString
                        dgvSMSTemplates.Rows(i).Cells("MessageBody").Value = rs1.fields("MessageBody").ToString
                        i = i + 1
                        rs1.MoveNext()
                    Loop

                    OpenDetails()
                End If
            Else
                ClearControl()
            End If

            dgvSMSTemplates.Columns(1).Visible = False

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub frmShareMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Dim MylanguageModule As New mylanguage
            MylanguageModule.SetLanguageinForm(Me)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            Me.cbowhentosendsms.Items.Clear()

            Me.cbowhentosendsms.AddItem("On Making Transaction", 1, "", -1)
            Me.cbowhentosendsms.AddItem("On Deleting Transaction", 2, "", -1)
            Me.cbowhentosendsms.AddItem("On Creation of Customer", 3, "", -1)
            Me.cbowhentosendsms.AddItem("On Selecting Customer for sales", 4, "", -1)
            Me.cbowhentosendsms.AddItem("On Editing Transaction", 5, "", -1)

            cboExportFileType.SelectedIndex = 0

            SetdgvSMSTemplates()
            OpenDetails()

            btnaddSMStoGrid.Text = "Add Template to Grid"
            Call Loadwindow(True, 1)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub clearGridSide()
        Try
            cbowhentosendsms.SelectedIndex = 0
            txtSubject.Text = ""
            txtTemplate.Text = ""
            lstVchtypes.Items.Clear()
            cbowhentosendsms.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ClearControl()
        Try
            Me.cbowhentosendsms.Items.Clear()

            Me.cbowhentosendsms.AddItem("On Making Transaction", 1, "", -1)
            Me.cbowhentosendsms.AddItem("On Deleting Transaction", 2, "", -1)
            Me.cbowhentosendsms.AddItem("On Creation of Customer", 3, "", -1)
            Me.cbowhentosendsms.AddItem("On Selecting Customer for sales", 4, "", -1)
            Me.cbowhentosendsms.AddItem("On Editing Transaction", 5, "", -1)

            rbtnEmail.Checked = False
            rbtnSMS.Checked = False
            rbtnWhatsapp.Checked = True
            rbtnWhatsapp.Tag = 1
            txtSMSAPI.Text = ""
            Me.cboExportFileType.SelectedIndex = 0

            Me.txtUserName.Text = ""
            Me.txtpassword.Text = ""

            cbowhentosendsms.SelectedIndex = 0
            Me.lstVchtypes.Items.Clear()

            If cbowhentosendsms.ItemData(cbowhentosendsms.SelectedIndex) = 1 Or cbowhentosendsms.ItemData(cbowhentosendsms.SelectedIndex) = 2 Then
                mdlMain.loadcontrol(Me.lstVchtypes, "select VchTypeId , VchType from tblVchType where ActiveStatus = 1 and ParentId< 100 ", False, False, True, False)
            Else

                Me.lstVchtypes.Items.Clear()

            End If

            txtSubject.Text = ""

            txtTemplate.Text = ""

            dgvSMSTemplates.Rows.Clear()
            TgsActive.Checked = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try

            If Trim(txtSMSAPI.Text.ToString) <> "" Or dgvSMSTemplates.Rows.Count > 1 Then
                If MsgBox("You Are About To Close The Window.Are You Sure?", vbQuestion + vbYesNo) = vbYes Then
                    Me.Close()
                End If
            Else
                Me.Close()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtSMSAPI_LostFocus(sender As Object, e As EventArgs) Handles txtSMSAPI.LostFocus
        Try

            If rbtnWhatsapp.Checked = True Then


                If txtSMSAPI.Text = "" Then
                    txtSMSAPI.Text = "https://www.waboxapp.com/api/send/chat?token=<TOKEN>&uid=<COMPANYMOBNO>&to=<CUSTOMERMOBNO>&custom_uid=msg-7321&text=<MESSAGE>"


                End If

                Me.txtSubject.Visible = False
            ElseIf rbtnSMS.Checked = True Then

                If txtSMSAPI.Text = "" Then
                    txtSMSAPI.Text = "http://bulksms.smsgateway.example/httpapi/smsapi?uname=<UserName>&password=<PASSWORD>&sender=<SENDERID>&receiver=<MOBNO>&route=TA&msgtype=1&sms=<MESSAGE>"

                End If
                Me.txtSubject.Visible = False
            ElseIf rbtnEmail.Checked = True Then
                txtSMSAPI.Text = "Email"
                Me.txtSubject.Visible = True

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cbowhentosendsms_GotFocus(sender As Object, e As EventArgs) Handles cbowhentosendsms.GotFocus
        cbowhentosendsms_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub cbowhentosendsms_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbowhentosendsms.SelectedIndexChanged
        Try
            If cbowhentosendsms.SelectedIndex >= 0 Then

                If cbowhentosendsms.ItemData(cbowhentosendsms.SelectedIndex) = 1 Or cbowhentosendsms.ItemData(cbowhentosendsms.SelectedIndex) = 2 Or cbowhentosendsms.ItemData(cbowhentosendsms.SelectedIndex) = 5 Then
                    mdlMain.loadcontrol(Me.lstVchtypes, "select VchTypeId , VchType from tblVchType where ActiveStatus = 1 and ParentId< 100 ", False, False, True, False)
                Else

                    Me.lstVchtypes.Items.Clear()

                End If
            Else

                Me.lstVchtypes.Items.Clear()

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnaddSMStoGrid_Click(sender As Object, e As EventArgs) Handles btnaddSMStoGrid.Click
        Try

            If Me.btnaddSMStoGrid.Text = "Update" Then
                Me.btnaddSMStoGrid.Text = "Add Template to Grid"
            Else

                Me.dgvSMSTemplates.Rows.Add()
                CurRowPos = Me.dgvSMSTemplates.Rows.Count - 2
            End If

            Me.dgvSMSTemplates.Item(0, CurRowPos).Value = Me.cbowhentosendsms.Text
            Me.dgvSMSTemplates.Item(1, CurRowPos).Value = Me.lstVchtypes.GetCheckedItemdata
            Me.dgvSMSTemplates.Item(2, CurRowPos).Value = Me.txtSubject.Text.ToString
            Me.dgvSMSTemplates.Item(3, CurRowPos).Value = Me.txtTemplate.Text.ToString

            Dim BtnCell As DataGridViewButtonCell = New DataGridViewButtonCell()
            BtnCell = DirectCast(dgvSMSTemplates.Rows(CurRowPos).Cells(4), DataGridViewButtonCell)
            BtnCell.Value = "Delete"

            Call clearGridSide()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvSMSTemplates_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSMSTemplates.CellClick
        Try
            If e.RowIndex < 0 Then Exit Sub

            Dim CellVal As String = ""
            CellVal = dgvSMSTemplates.CurrentCell.Value

            If e.ColumnIndex = 4 And CellVal = "Delete" And dgvSMSTemplates.Rows.Count - 1 > 0 Then
                dgvSMSTemplates.Rows.RemoveAt(e.RowIndex)

            End If

            If CellVal <> "Delete" Then
                dgvSMSTemplates_CellContentClick(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub SetdgvSMSTemplates()
        Try
            If dgvSMSTemplates.Columns.Count = 6 Then
                Dim c1 As New DataGridViewTextBoxColumn
                c1.HeaderText = "When to Send Message"

                c1.DataPropertyName = "WhentoSendMessage"

                c1.HeaderText = "When to Send Message"
                c1.Name = "WhentoSend"
                c1.ReadOnly = True
                c1.Visible = False
                dgvSMSTemplates.Columns.Add(c1)


                Dim c2 As New DataGridViewTextBoxColumn
                c2.HeaderText = "Voucher Types"

                c2.DataPropertyName = "VoucherTypes"

                c2.HeaderText = "Voucher Types"
                c2.Name = "Voucher Types"
                c2.ReadOnly = True
                c2.Visible = False
                dgvSMSTemplates.Columns.Add(c2)


                Dim c3 As New DataGridViewTextBoxColumn
                c3.HeaderText = "Message Subject"

                c3.DataPropertyName = "MessageSubject"

                c3.HeaderText = "Message Subject"
                c3.Name = "MessageSubject"
                c3.ReadOnly = True
                c3.Visible = False
                dgvSMSTemplates.Columns.Add(c3)

                Dim c4 As New DataGridViewTextBoxColumn
                c4.HeaderText = "Message Body"

                c4.DataPropertyName = "MessageBody"

                c4.HeaderText = "Message Body"
                c4.Name = "MessageBody"
                c4.ReadOnly = True
                c4.Visible = False
                dgvSMSTemplates.Columns.Add(c4)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OpenDetails()
        Try

            Dim cboCell As New DataGridViewComboBoxCell
            Dim BtnCell As DataGridViewButtonCell = New DataGridViewButtonCell()
            Dim BtnCell2 As DataGridViewButtonCell = New DataGridViewButtonCell()


            For i As Integer = 0 To dgvSMSTemplates.Rows.Count - 1


                BtnCell2 = DirectCast(dgvSMSTemplates.Rows(i).Cells(4), DataGridViewButtonCell)
                BtnCell2.Value = "Delete"

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub dgvSMSTemplates_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSMSTemplates.CellContentClick

        Try

            Me.btnaddSMStoGrid.Text = "Update"
            CurRowPos = e.RowIndex

            cbowhentosendsms.Text = Me.dgvSMSTemplates.Item(0, e.RowIndex).Value
            lstVchtypes.SelectItem(Me.dgvSMSTemplates(1, e.RowIndex).Value, False)
            txtSubject.Text = Me.dgvSMSTemplates.Item(2, e.RowIndex).Value
            txtTemplate.Text = Me.dgvSMSTemplates.Item(3, e.RowIndex).Value

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click


        If CheckUserPermission(IIf(MblnEditMode = True, UserActivity.UpdateEntry, UserActivity.new_Entry), "MessagingMaster", False, "") = False Then Exit Sub

        Dim lsql As String
        Dim i As Integer
        Try
            If Me.dgvSMSTemplates.Rows.Count - 1 = 0 Then
                MessageBox.Show("Please enter atleast on messaging template.")
                Me.cbowhentosendsms.Focus()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            If MblnEditMode = False Then

                MessageBox.Show("Unable to create a new entry ")
                Exit Sub
            End If


            If MblnEditMode = True Then
                rs.Execute("delete from tblMessagingMaster where UniQueID =" & Val(rbtnWhatsapp.Tag.ToString))
            End If

            Dim MessagingAppName As String = ""
            Dim UniqueID As Integer

            If rbtnWhatsapp.Checked = True Then
                MessagingAppName = "WhatsApp Messaging App API"
                rbtnWhatsapp.Tag = 1
            ElseIf rbtnSMS.Checked = True Then
                MessagingAppName = "SMS ( Short Messaging Service) API"
                rbtnWhatsapp.Tag = 3
            ElseIf rbtnEmail.Checked = True Then
                MessagingAppName = "Gmail Sharing Settings"
                rbtnWhatsapp.Tag = 4
            End If

            If MblnEditMode = False Then
            Else
                UniqueID = Val(rbtnWhatsapp.Tag.ToString)
            End If

            For i = 0 To Me.dgvSMSTemplates.Rows.Count - 2

                If InStr(1, Me.dgvSMSTemplates.Item(3, i).Value, "<INVOICEDOWNLOADLINK>") > 0 Then
                    Me.txtSMSAPI.Text = Replace(Me.txtSMSAPI.Text, "chat", "media")
                End If

                lsql = "Insert Into tblMessagingMaster (UniQueID,MessagingAppName,API,UserName,password,SendingScenarios,vchtypeids,MessageSubject,MessageBody,ActiveStatus,ExportFileType) values (" & UniqueID & ",'" & Replace(MessagingAppName, "'", "") & "','" & Replace(txtSMSAPI.Text, "'", "") & "' ,'" & Replace(txtUserName.Text, "'", "") & "','" & Replace(txtpassword.Text, "'", "") & "','" & Replace(Me.dgvSMSTemplates.Item(0, i).Value, "'", "") & "','" & Replace(Me.dgvSMSTemplates.Item(1, i).Value, "'", "") & "','" & Replace(Me.dgvSMSTemplates.Item(2, i).Value, "'", "") & "','" & Replace(Me.dgvSMSTemplates.Item(3, i).Value, "'", "") & "'," & IIf(TgsActive.Checked = True, 1, 0) & ",'" & Replace(cboExportFileType.Text, "'", "") & "')"

                cn.Execute(lsql)

            Next i
            If cn.RecordCount = 0 Then
                MsgBox("Unable to update to Message table" & cn.Exception)
                Throw New Exception("Unable to update to Message tables")
            End If

            Me.Cursor = Cursors.Default
            Loadwindow(False)
            rbtnWhatsapp.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub rbtnWhatsapp_Click(sender As Object, e As EventArgs) Handles rbtnWhatsapp.Click
        Try

            ClearControl()
            rbtnWhatsapp.Checked = True

            If rbtnWhatsapp.Checked = True Then


                txtSMSAPI.Text = "https://www.waboxapp.com/api/send/chat?token=<TOKEN>&uid=<COMPANYMOBNO>&to=<CUSTOMERMOBNO>&custom_uid=msg-7321&text=<MESSAGE>"

                Me.txtSubject.Visible = False
                txtUserName.Visible = False
                txtpassword.Visible = False
                LabelDCS9.Visible = False
                LabelDCS10.Visible = False
                FillDetails(True, 1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub rbtnSMS_Click(sender As Object, e As EventArgs) Handles rbtnSMS.Click
        Try


            ClearControl()
            rbtnSMS.Checked = True

            If rbtnSMS.Checked = True Then

                txtSMSAPI.Text = "http://bulksms.smsgateway.example/httpapi/smsapi?uname=<UserName>&password=<PASSWORD>&sender=<SENDERID>&receiver=<MOBNO>&route=TA&msgtype=1&sms=<MESSAGE>"

                Me.txtSubject.Visible = False
                txtUserName.Visible = False
                txtpassword.Visible = False
                LabelDCS9.Visible = False
                LabelDCS10.Visible = False
            End If
            FillDetails(True, 3)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub rbtnEmail_Click(sender As Object, e As EventArgs) Handles rbtnEmail.Click
        Try
            ClearControl()
            rbtnEmail.Checked = True

            If rbtnEmail.Checked = True Then
                txtSMSAPI.Text = "Email"
                Me.txtSubject.Visible = True
                txtUserName.Visible = True
                txtpassword.Visible = True
                LabelDCS9.Visible = True
                LabelDCS10.Visible = True

                FillDetails(True, 4)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TableLayoutPanelDCS1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanelDCS1.Paint

    End Sub

    Private Sub rbtnWhatsapp_MouseHover(sender As Object, e As EventArgs) Handles rbtnWhatsapp.MouseHover
        ToolTip1.Show("Click to get the WhatsApp Settings", Me.rbtnWhatsapp)
    End Sub

    Private Sub rbtnSMS_MouseHover(sender As Object, e As EventArgs) Handles rbtnSMS.MouseHover
        ToolTip1.Show("Click to get the SMS Settings", Me.rbtnSMS)
    End Sub

    Private Sub rbtnEmail_MouseHover(sender As Object, e As EventArgs) Handles rbtnEmail.MouseHover
        ToolTip1.Show("Click to get the Email Settings", Me.rbtnEmail)
    End Sub

    Private Sub btnaddSMStoGrid_MouseHover(sender As Object, e As EventArgs) Handles btnaddSMStoGrid.MouseHover
        ToolTip1.Show("Click to add messaging template to grid", Me.btnaddSMStoGrid)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        ToolTip1.Show("Click to save the messaging settings", Me.btnSave)
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        ToolTip1.Show("Click to close this window", Me.btnClose)
    End Sub

    Private Sub rbtnWhatsapp_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnWhatsapp.CheckedChanged
        txtUserName.Visible = False
        txtpassword.Visible = False
        LabelDCS9.Visible = False
        LabelDCS10.Visible = False
    End Sub

    Private Sub LabelDCS9_Click(sender As Object, e As EventArgs) Handles LabelDCS9.Click

    End Sub

    Private Sub LabelDCS10_Click(sender As Object, e As EventArgs) Handles LabelDCS10.Click

    End Sub

    Private Sub lstTags_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstTags.SelectedIndexChanged
        txtTemplate.Text = txtTemplate.Text & Me.lstTags.GetItemText(Me.lstTags.SelectedItem)

    End Sub
End Class
