<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVersionUpgrade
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
        Me.cbosoftwareType = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.lblSoftwareType = New DCSCustomControls.LabelDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.btnConvert = New System.Windows.Forms.Button()
        Me.Password = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSpecialPassword = New System.Windows.Forms.TextBox()
        Me.Password.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbosoftwareType
        '
        Me.cbosoftwareType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbosoftwareType.FocusBackColor = System.Drawing.Color.White
        Me.cbosoftwareType.FocusForeColor = System.Drawing.Color.Black
        Me.cbosoftwareType.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbosoftwareType.FormattingEnabled = True
        Me.cbosoftwareType.Items.AddRange(New Object() {"FREE", "BASIC", "STANDARD", "PREMIUM"})
        Me.cbosoftwareType.Location = New System.Drawing.Point(18, 119)
        Me.cbosoftwareType.Name = "cbosoftwareType"
        Me.cbosoftwareType.Size = New System.Drawing.Size(382, 28)
        Me.cbosoftwareType.StrictItemSelect = False
        Me.cbosoftwareType.SuppressNavigation = False
        Me.cbosoftwareType.TabIndex = 25
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS2.Location = New System.Drawing.Point(18, 96)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(187, 20)
        Me.LabelDCS2.TabIndex = 24
        Me.LabelDCS2.Text = "Destination Software Type"
        '
        'lblSoftwareType
        '
        Me.lblSoftwareType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSoftwareType.DisableRightButtonSwap = False
        Me.lblSoftwareType.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftwareType.ForeColor = System.Drawing.Color.DimGray
        Me.lblSoftwareType.Location = New System.Drawing.Point(18, 42)
        Me.lblSoftwareType.Name = "lblSoftwareType"
        Me.lblSoftwareType.SecondaryText = Nothing
        Me.lblSoftwareType.Size = New System.Drawing.Size(382, 22)
        Me.lblSoftwareType.TabIndex = 26
        Me.lblSoftwareType.Text = "PREMIUM"
        Me.lblSoftwareType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS1.Location = New System.Drawing.Point(18, 22)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(162, 20)
        Me.LabelDCS1.TabIndex = 27
        Me.LabelDCS1.Text = "Existing Software Type"
        '
        'btnConvert
        '
        Me.btnConvert.Location = New System.Drawing.Point(164, 172)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(94, 26)
        Me.btnConvert.TabIndex = 28
        Me.btnConvert.Text = "Convert"
        Me.btnConvert.UseVisualStyleBackColor = True
        '
        'Password
        '
        Me.Password.Controls.Add(Me.txtSpecialPassword)
        Me.Password.Controls.Add(Me.Label1)
        Me.Password.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Password.Location = New System.Drawing.Point(12, 12)
        Me.Password.Name = "Password"
        Me.Password.Size = New System.Drawing.Size(400, 198)
        Me.Password.TabIndex = 29
        Me.Password.TabStop = False
        Me.Password.Text = "Enter password"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(373, 92)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "This should be done by Contoso programmers after scruitny of data only. software Shou" & _
    "ld not be downgraded. Upgrade only can be done ( Enter Special Password)"
        '
        'txtSpecialPassword
        '
        Me.txtSpecialPassword.Location = New System.Drawing.Point(72, 141)
        Me.txtSpecialPassword.Name = "txtSpecialPassword"
        Me.txtSpecialPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSpecialPassword.Size = New System.Drawing.Size(252, 27)
        Me.txtSpecialPassword.TabIndex = 1
        '
        'frmVersionUpgrade
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 222)
        Me.Controls.Add(Me.Password)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.LabelDCS1)
        Me.Controls.Add(Me.lblSoftwareType)
        Me.Controls.Add(Me.cbosoftwareType)
        Me.Controls.Add(Me.LabelDCS2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVersionUpgrade"
        Me.Text = "VersionUpgrade"
        Me.Password.ResumeLayout(False)
        Me.Password.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cbosoftwareType As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblSoftwareType As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents Password As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSpecialPassword As System.Windows.Forms.TextBox
End Class
