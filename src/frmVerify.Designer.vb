<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerify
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
        Me.lblSearch = New DCSCustomControls.LabelDCS()
        Me.txtEmail = New DCSCustomControls.TextBoxDCS()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.txtMobile = New DCSCustomControls.TextBoxDCS()
        Me.lblVerifyEmail = New DCSCustomControls.LabelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.lblVerifyMobile = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.lblEmail = New DCSCustomControls.LabelDCS()
        Me.lblMobileNumber = New DCSCustomControls.LabelDCS()
        Me.SuspendLayout()
        '
        'lblSearch
        '
        Me.lblSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSearch.DisableRightButtonSwap = False
        Me.lblSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSearch.Font = New System.Drawing.Font("Square721 BT", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearch.Location = New System.Drawing.Point(0, 0)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.SecondaryText = Nothing
        Me.lblSearch.Size = New System.Drawing.Size(433, 30)
        Me.lblSearch.TabIndex = 8
        Me.lblSearch.Text = "Verify your email and mobile"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String_Type
        Me.txtEmail.DecimalPlaces = 0
        Me.txtEmail.FocusBackColor = System.Drawing.Color.White
        Me.txtEmail.FocusForeColor = System.Drawing.Color.Black
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtEmail.ForeColor = System.Drawing.Color.Silver
        Me.txtEmail.InlineText = "Type & Enter to Search"
        Me.txtEmail.IsNegativeAllowed = False
        Me.txtEmail.Location = New System.Drawing.Point(119, 90)
        Me.txtEmail.MaxLines = 0R
        Me.txtEmail.MaxValue = 0R
        Me.txtEmail.MinValue = 0R
        Me.txtEmail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ShowSearchButton = False
        Me.txtEmail.Size = New System.Drawing.Size(196, 25)
        Me.txtEmail.SuppressNavigation = True
        Me.txtEmail.TabIndex = 9
        Me.txtEmail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(319, 185)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(97, 33)
        Me.btnSubmit.TabIndex = 11
        Me.btnSubmit.Text = "Submit"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'txtMobile
        '
        Me.txtMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobile.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.String_Type
        Me.txtMobile.DecimalPlaces = 0
        Me.txtMobile.FocusBackColor = System.Drawing.Color.White
        Me.txtMobile.FocusForeColor = System.Drawing.Color.Black
        Me.txtMobile.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMobile.ForeColor = System.Drawing.Color.Silver
        Me.txtMobile.InlineText = "Type & Enter to Search"
        Me.txtMobile.IsNegativeAllowed = False
        Me.txtMobile.Location = New System.Drawing.Point(119, 141)
        Me.txtMobile.MaxLines = 0R
        Me.txtMobile.MaxValue = 0R
        Me.txtMobile.MinValue = 0R
        Me.txtMobile.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.ShowSearchButton = False
        Me.txtMobile.Size = New System.Drawing.Size(196, 25)
        Me.txtMobile.SuppressNavigation = True
        Me.txtMobile.TabIndex = 12
        Me.txtMobile.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllCaps
        '
        'lblVerifyEmail
        '
        Me.lblVerifyEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblVerifyEmail.DisableRightButtonSwap = False
        Me.lblVerifyEmail.Font = New System.Drawing.Font("Square721 BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerifyEmail.Location = New System.Drawing.Point(333, 87)
        Me.lblVerifyEmail.Name = "lblVerifyEmail"
        Me.lblVerifyEmail.SecondaryText = Nothing
        Me.lblVerifyEmail.Size = New System.Drawing.Size(79, 30)
        Me.lblVerifyEmail.TabIndex = 13
        Me.lblVerifyEmail.Text = "Verify"
        Me.lblVerifyEmail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Font = New System.Drawing.Font("Square721 BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS1.Location = New System.Drawing.Point(62, 146)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(45, 15)
        Me.LabelDCS1.TabIndex = 14
        Me.LabelDCS1.Text = "Mobile"
        Me.LabelDCS1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.BackColor = System.Drawing.Color.Transparent
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Font = New System.Drawing.Font("Square721 BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS2.Location = New System.Drawing.Point(68, 95)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(39, 15)
        Me.LabelDCS2.TabIndex = 15
        Me.LabelDCS2.Text = "Email"
        Me.LabelDCS2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVerifyMobile
        '
        Me.lblVerifyMobile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblVerifyMobile.DisableRightButtonSwap = False
        Me.lblVerifyMobile.Font = New System.Drawing.Font("Square721 BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerifyMobile.Location = New System.Drawing.Point(333, 138)
        Me.lblVerifyMobile.Name = "lblVerifyMobile"
        Me.lblVerifyMobile.SecondaryText = Nothing
        Me.lblVerifyMobile.Size = New System.Drawing.Size(79, 30)
        Me.lblVerifyMobile.TabIndex = 16
        Me.lblVerifyMobile.Text = "Verify"
        Me.lblVerifyMobile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS4
        '
        Me.LabelDCS4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Font = New System.Drawing.Font("Square721 BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS4.Location = New System.Drawing.Point(0, 41)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(433, 34)
        Me.LabelDCS4.TabIndex = 17
        Me.LabelDCS4.Text = "We have sent and OTP to your email and mobile. Please provide them below and click" &
    " verify"
        Me.LabelDCS4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.DisableRightButtonSwap = False
        Me.lblEmail.Font = New System.Drawing.Font("Square721 BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(119, 118)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.SecondaryText = Nothing
        Me.lblEmail.Size = New System.Drawing.Size(0, 15)
        Me.lblEmail.TabIndex = 18
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMobileNumber
        '
        Me.lblMobileNumber.AutoSize = True
        Me.lblMobileNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNumber.DisableRightButtonSwap = False
        Me.lblMobileNumber.Font = New System.Drawing.Font("Square721 BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNumber.Location = New System.Drawing.Point(119, 169)
        Me.lblMobileNumber.Name = "lblMobileNumber"
        Me.lblMobileNumber.SecondaryText = Nothing
        Me.lblMobileNumber.Size = New System.Drawing.Size(0, 15)
        Me.lblMobileNumber.TabIndex = 19
        Me.lblMobileNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmVerify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(433, 226)
        Me.Controls.Add(Me.lblMobileNumber)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.LabelDCS4)
        Me.Controls.Add(Me.lblVerifyMobile)
        Me.Controls.Add(Me.LabelDCS2)
        Me.Controls.Add(Me.LabelDCS1)
        Me.Controls.Add(Me.lblVerifyEmail)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmVerify"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verify"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSearch As DCSCustomControls.LabelDCS
    Friend WithEvents txtEmail As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSubmit As Button
    Friend WithEvents txtMobile As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblVerifyEmail As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblVerifyMobile As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents lblEmail As DCSCustomControls.LabelDCS
    Friend WithEvents lblMobileNumber As DCSCustomControls.LabelDCS
End Class
