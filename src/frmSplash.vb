''' <summary>
''' The window shown while the program starts: product name, edition name and version, and a
''' line that the start fills with the step it is on.
''' </summary>
Public Class frmSplash

    Private Sub frmSplash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.BackColor = My.Settings.MyTitlebarColor
            lblProductName.Text = My.Settings.MainProductName
            lblSubCodeName.Text = My.Settings.SubCodeName
            lblVersion.Text = "Version " & Application.ProductVersion
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
