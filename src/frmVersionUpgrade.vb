''' <summary>
''' Shows the current software edition and lets the user write a new one into the company table:
''' loading fills the combo with four edition names and preselects the current edition, typing the
''' matching special password hides the Password control, and Convert saves the chosen edition.
''' </summary>
Public Class frmVersionUpgrade

    Private Sub frmVersionUpgrade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbosoftwareType.Items.Clear()
        cbosoftwareType.AddItem("FREE", 1, "", -1)
        cbosoftwareType.AddItem("BASIC", 1, "", -1)
        cbosoftwareType.AddItem("STANDARD", 1, "", -1)
        cbosoftwareType.AddItem("PREMIUM", 1, "", -1)
        cbosoftwareType.Text = DCSApp.SoftwareType
        lblSoftwareType.Text = DCSApp.SoftwareType
    End Sub

    Private Sub txtSpecialPassword_TextChanged(sender As Object, e As EventArgs) Handles txtSpecialPassword.TextChanged
        ' The input is upper-cased before the compare, so any letter case matches.
        If txtSpecialPassword.Text.ToUpper = "SPECIAL_PASSWORD_PLACEHOLDER" Then
            Password.Visible = False
        Else
        End If
    End Sub
    Private Sub btnConvert_Click(sender As Object, e As EventArgs) Handles btnConvert.Click
        Try
            Dim db As New sqlControl
            ' The update has no WHERE clause, so it sets the edition on every row of
            ' tblCompanyMaster.
            db.Execute(" update tblCompanyMaster  set SoftwareType='" & cbosoftwareType.Text.Replace("'", "''") & "'")
            MsgBox(db.RecordCount.ToString & "Affected")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
