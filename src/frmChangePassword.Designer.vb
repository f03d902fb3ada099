<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmChangePassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPanelCust1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblPAssword = New DCSCustomControls.LabelDCS()
        Me.txtOldPassword = New DCSCustomControls.TextBoxDCS()
        Me.lblUserName = New DCSCustomControls.LabelDCS()
        Me.txtUsername = New DCSCustomControls.TextBoxDCS()
        Me.lblConfirmPassword = New DCSCustomControls.LabelDCS()
        Me.lblNewPassword = New DCSCustomControls.LabelDCS()
        Me.txtNewPassword = New DCSCustomControls.TextBoxDCS()
        Me.txtConfirmPassword = New DCSCustomControls.TextBoxDCS()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.TableLayoutPanelCust1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelCust1
        '
        Me.TableLayoutPanelCust1.ColumnCount = 2
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 51.47348!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 48.52652!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblPAssword, 0, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtOldPassword, 0, 3)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblUserName, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtUsername, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblConfirmPassword, 0, 6)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblNewPassword, 0, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtNewPassword, 0, 5)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtConfirmPassword, 0, 7)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 8)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelCust1.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.RowCount = 10
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090909!))
        Me.TableLayoutPanelCust1.Size = New System.Drawing.Size(351, 304)
        Me.TableLayoutPanelCust1.TabIndex = 5
        '
        'lblPAssword
        '
        Me.lblPAssword.AutoSize = True
        Me.lblPAssword.DisableRightButtonSwap = False
        Me.lblPAssword.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPAssword.Location = New System.Drawing.Point(3, 67)
        Me.lblPAssword.Name = "lblPAssword"
        Me.lblPAssword.SecondaryText = Nothing
        Me.lblPAssword.Size = New System.Drawing.Size(174, 23)
        Me.lblPAssword.TabIndex = 20
        Me.lblPAssword.Text = "Old Password"
        '
        'txtOldPassword
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtOldPassword, 2)
        Me.txtOldPassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtOldPassword.DecimalPlaces = 0
        Me.txtOldPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOldPassword.FocusBackColor = System.Drawing.Color.White
        Me.txtOldPassword.FocusForeColor = System.Drawing.Color.Black
        Me.txtOldPassword.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtOldPassword.ForeColor = System.Drawing.Color.Silver
        Me.txtOldPassword.InlineText = "Enter Discount % Of The Category"
        Me.txtOldPassword.IsNegativeAllowed = False
        Me.txtOldPassword.Location = New System.Drawing.Point(3, 97)
        Me.txtOldPassword.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.txtOldPassword.MaxLength = 15
        Me.txtOldPassword.MaxLines = 0R
        Me.txtOldPassword.MaxValue = 0R
        Me.txtOldPassword.MinValue = 0R
        Me.txtOldPassword.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOldPassword.Name = "txtOldPassword"
        Me.txtOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPassword.ShowSearchButton = False
        Me.txtOldPassword.Size = New System.Drawing.Size(345, 30)
        Me.txtOldPassword.SuppressNavigation = False
        Me.txtOldPassword.TabIndex = 2
        Me.txtOldPassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.DisableRightButtonSwap = False
        Me.lblUserName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUserName.Location = New System.Drawing.Point(3, 7)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.SecondaryText = Nothing
        Me.lblUserName.Size = New System.Drawing.Size(174, 23)
        Me.lblUserName.TabIndex = 0
        Me.lblUserName.Text = "UserName"
        '
        'txtUsername
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtUsername, 2)
        Me.txtUsername.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtUsername.DecimalPlaces = 0
        Me.txtUsername.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUsername.FocusBackColor = System.Drawing.Color.White
        Me.txtUsername.FocusForeColor = System.Drawing.Color.Black
        Me.txtUsername.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtUsername.ForeColor = System.Drawing.Color.Silver
        Me.txtUsername.InlineText = "Enter Category Name"
        Me.txtUsername.IsNegativeAllowed = False
        Me.txtUsername.Location = New System.Drawing.Point(3, 37)
        Me.txtUsername.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.txtUsername.MaxLength = 50
        Me.txtUsername.MaxLines = 0R
        Me.txtUsername.MaxValue = 0R
        Me.txtUsername.MinValue = 0R
        Me.txtUsername.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.ShowSearchButton = False
        Me.txtUsername.Size = New System.Drawing.Size(345, 30)
        Me.txtUsername.SuppressNavigation = False
        Me.txtUsername.TabIndex = 1
        Me.txtUsername.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.AutoSize = True
        Me.lblConfirmPassword.DisableRightButtonSwap = False
        Me.lblConfirmPassword.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblConfirmPassword.Location = New System.Drawing.Point(3, 187)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.SecondaryText = Nothing
        Me.lblConfirmPassword.Size = New System.Drawing.Size(174, 23)
        Me.lblConfirmPassword.TabIndex = 24
        Me.lblConfirmPassword.Text = "Confirm Password"
        '
        'lblNewPassword
        '
        Me.lblNewPassword.AutoSize = True
        Me.lblNewPassword.DisableRightButtonSwap = False
        Me.lblNewPassword.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblNewPassword.Location = New System.Drawing.Point(3, 127)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.SecondaryText = Nothing
        Me.lblNewPassword.Size = New System.Drawing.Size(174, 23)
        Me.lblNewPassword.TabIndex = 22
        Me.lblNewPassword.Text = "New Password"
        '
        'txtNewPassword
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtNewPassword, 2)
        Me.txtNewPassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtNewPassword.DecimalPlaces = 0
        Me.txtNewPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNewPassword.FocusBackColor = System.Drawing.Color.White
        Me.txtNewPassword.FocusForeColor = System.Drawing.Color.Black
        Me.txtNewPassword.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtNewPassword.ForeColor = System.Drawing.Color.Silver
        Me.txtNewPassword.InlineText = Nothing
        Me.txtNewPassword.IsNegativeAllowed = False
        Me.txtNewPassword.Location = New System.Drawing.Point(3, 154)
        Me.txtNewPassword.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNewPassword.MaxLength = 15
        Me.txtNewPassword.MaxLines = 0R
        Me.txtNewPassword.MaxValue = 0R
        Me.txtNewPassword.MinValue = 0R
        Me.txtNewPassword.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.ShowSearchButton = False
        Me.txtNewPassword.Size = New System.Drawing.Size(345, 30)
        Me.txtNewPassword.SuppressNavigation = False
        Me.txtNewPassword.TabIndex = 25
        Me.txtNewPassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'txtConfirmPassword
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtConfirmPassword, 2)
        Me.txtConfirmPassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Alphanumeric
        Me.txtConfirmPassword.DecimalPlaces = 0
        Me.txtConfirmPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtConfirmPassword.FocusBackColor = System.Drawing.Color.White
        Me.txtConfirmPassword.FocusForeColor = System.Drawing.Color.Black
        Me.txtConfirmPassword.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtConfirmPassword.ForeColor = System.Drawing.Color.Silver
        Me.txtConfirmPassword.InlineText = Nothing
        Me.txtConfirmPassword.IsNegativeAllowed = False
        Me.txtConfirmPassword.Location = New System.Drawing.Point(3, 214)
        Me.txtConfirmPassword.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtConfirmPassword.MaxLength = 15
        Me.txtConfirmPassword.MaxLines = 0R
        Me.txtConfirmPassword.MaxValue = 0R
        Me.txtConfirmPassword.MinValue = 0R
        Me.txtConfirmPassword.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.ShowSearchButton = False
        Me.txtConfirmPassword.Size = New System.Drawing.Size(345, 30)
        Me.txtConfirmPassword.SuppressNavigation = False
        Me.txtConfirmPassword.TabIndex = 26
        Me.txtConfirmPassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnclose, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 245)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanelCust1.SetRowSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(262, 54)
        Me.TableLayoutPanel1.TabIndex = 28
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.Transparent
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Image = My.Resources.Resources.close21
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.Location = New System.Drawing.Point(134, 5)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(125, 44)
        Me.btnclose.TabIndex = 4
        Me.btnclose.Text = "Close"
        Me.btnclose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(3, 5)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(125, 44)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save [F5]"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'frmChangePassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnclose
        Me.ClientSize = New System.Drawing.Size(351, 304)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmChangePassword"
        Me.Text = "ChangePassword"
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtOldPassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtUsername As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblNewPassword As DCSCustomControls.LabelDCS
    Friend WithEvents txtNewPassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtConfirmPassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblConfirmPassword As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents btnclose As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents lblPAssword As DCSCustomControls.LabelDCS
    Friend WithEvents lblUserName As DCSCustomControls.LabelDCS
End Class
