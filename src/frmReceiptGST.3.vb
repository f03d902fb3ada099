' Lets the user drag the borderless form by its heading and close it, and fills the party fields
' from tblLedger. FillParty looks a party up by mobile number or by alias name and returns True
' only when a row filled the controls.
Imports System.Data.SqlClient
Imports System.IO
Imports Google.Apis.Drive.v3
Imports InventoryBiz.LedgerGroupMaster
Imports Newtonsoft
Partial Public Class frmReceiptGST
    Inherits System.Windows.Forms.Form

    Private WithEvents bsDatePicker1 As BSDateLibrary.BsDatePicker
    Private WithEvents BsDatePicker2 As BSDateLibrary.BsDatePicker

    Private Sub headingPanel_MouseDown(sender As Object, e As MouseEventArgs) Handles headingPanel.MouseDown, mecaption.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Mouse capture is released so that the left-button-down message on the caption area
            ' (HTCAPTION = 2) hands the drag to Windows.
            headingPanel.Capture = False
            Dim wMsg As Message =
        Message.Create(Me.Handle, &HA1, New IntPtr(2), IntPtr.Zero)
            Me.DefWndProc(wMsg)
        End If
    End Sub
    Private Sub WindowClose_Click(sender As Object, e As EventArgs) Handles WindowClose.Click
        Me.Close()
    End Sub
    Function FillParty(SearchString As String, Optional MobileNUmber As String = "") As Boolean
        Try
            If Trim(SearchString & MobileNUmber) <> "" Then
                ' A mobile number takes precedence over the alias. TOP 1 with ORDER BY picks the
                ' alphabetically first alias when several ledgers share that number.
                If MobileNUmber <> "" Then
                    rs.Open("Select top 1 LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,MobileNo,isnull(StateID,32)as StateID from tblLedger where MobileNo='" & MobileNUmber.Replace("'", "''") & "' Order by LaliasName")
                Else
                    rs.Open("Select LaliasName,PLID,LID,LName,address,address,FaX,eMAILADDRESS,MobileNo,isnull(StateID,32)as StateID from tblLedger where LaliasName='" & SearchString.Replace("'", "''") & "'")
                End If
                If Not rs.eof Then
                    txtpartySearch.Text = rs("LaliasName")
                    ' The ledger ID is kept in the mobile box's Tag.
                    txtMobileNo.Tag = rs("LID")
                    ' The GST number is stored in the FaX column.
                    txtGSTNo.Text = rs("FaX")
                    txtMobileNo.Text = rs("MobileNo")
                    ' A missing state falls back to 32 through ISNULL in the query.
                    cmbStateCode.SelectItem(CInt(Val(rs("StateID"))))
                    Return True
                End If
            End If
        Catch ex As Exception
            ' After the message, execution reaches Return False.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Return False
    End Function
End Class
