<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmlogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblCompany = New DCSCustomControls.LabelDCS()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtusername = New DCSCustomControls.TextBoxDCS()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtpassword = New DCSCustomControls.TextBoxDCS()
        Me.lblDate = New DCSCustomControls.LabelDCS()
        Me.dtpAppDate = New DCSCustomControls.DateTimePickerDCS()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.features
        Me.PictureBox1.Location = New System.Drawing.Point(24, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 32)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'lblCompany
        '
        Me.lblCompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCompany.DisableRightButtonSwap = True
        Me.lblCompany.Font = New System.Drawing.Font("Segoe UI", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(68, 16)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.SecondaryText = Nothing
        Me.lblCompany.Size = New System.Drawing.Size(389, 32)
        Me.lblCompany.TabIndex = 9
        Me.lblCompany.Text = "Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.user
        Me.PictureBox2.Location = New System.Drawing.Point(24, 62)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(35, 32)
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'txtusername
        '
        Me.txtusername.BackColor = System.Drawing.SystemColors.Window
        Me.txtusername.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.dctext
        Me.txtusername.DecimalPlaces = 0
        Me.txtusername.FocusBackColor = System.Drawing.Color.White
        Me.txtusername.FocusForeColor = System.Drawing.Color.Black
        Me.txtusername.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic)
        Me.txtusername.ForeColor = System.Drawing.Color.Silver
        Me.txtusername.InlineText = "User Name here (admin is default user name and pwd)"
        Me.txtusername.IsNegativeAllowed = False
        Me.txtusername.Location = New System.Drawing.Point(68, 62)
        Me.txtusername.MaxLines = 0
        Me.txtusername.MaxValue = 0
        Me.txtusername.MinValue = 0
        Me.txtusername.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtusername.Name = "txtusername"
        Me.txtusername.ShowSearchButton = False
        Me.txtusername.Size = New System.Drawing.Size(389, 29)
        Me.txtusername.SuppressNavigation = False
        Me.txtusername.TabIndex = 0
        Me.txtusername.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.dcNormal
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.password
        Me.PictureBox3.Location = New System.Drawing.Point(24, 106)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(35, 32)
        Me.PictureBox3.TabIndex = 12
        Me.PictureBox3.TabStop = False
        '
        'txtpassword
        '
        Me.txtpassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtpassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.dctext
        Me.txtpassword.DecimalPlaces = 0
        Me.txtpassword.FocusBackColor = System.Drawing.Color.White
        Me.txtpassword.FocusForeColor = System.Drawing.Color.Black
        Me.txtpassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpassword.IsNegativeAllowed = False
        Me.txtpassword.Location = New System.Drawing.Point(68, 106)
        Me.txtpassword.MaxLines = 0
        Me.txtpassword.MaxValue = 0
        Me.txtpassword.MinValue = 0
        Me.txtpassword.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpassword.Name = "txtpassword"
        Me.txtpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpassword.ShowSearchButton = False
        Me.txtpassword.Size = New System.Drawing.Size(389, 29)
        Me.txtpassword.SuppressNavigation = False
        Me.txtpassword.TabIndex = 1
        Me.txtpassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.dcNormal
        '
        'lblDate
        '
        Me.lblDate.DisableRightButtonSwap = False
        Me.lblDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(20, 150)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.SecondaryText = Nothing
        Me.lblDate.Size = New System.Drawing.Size(44, 29)
        Me.lblDate.TabIndex = 13
        Me.lblDate.Text = "Date"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpAppDate
        '
        Me.dtpAppDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpAppDate.FocusBackColor = System.Drawing.Color.White
        Me.dtpAppDate.FocusForeColor = System.Drawing.Color.Black
        Me.dtpAppDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpAppDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAppDate.Location = New System.Drawing.Point(68, 150)
        Me.dtpAppDate.Name = "dtpAppDate"
        Me.dtpAppDate.Size = New System.Drawing.Size(140, 29)
        Me.dtpAppDate.TabIndex = 2
        '
        'btnLogin
        '
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogin.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Image = My.Resources.Resources.ok24
        Me.btnLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLogin.Location = New System.Drawing.Point(189, 196)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(129, 37)
        Me.btnLogin.TabIndex = 3
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = My.Resources.Resources.cancel_NW
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(328, 196)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(129, 37)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmlogin
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 252)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.dtpAppDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtpassword)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.txtusername)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmlogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LOGIN"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblCompany As DCSCustomControls.LabelDCS
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtusername As DCSCustomControls.TextBoxDCS
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtpassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblDate As DCSCustomControls.LabelDCS
    Friend WithEvents dtpAppDate As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
