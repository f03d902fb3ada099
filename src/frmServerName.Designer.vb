<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServerName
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
        Me.lblServer = New DCSCustomControls.LabelDCS()
        Me.txtServerName = New DCSCustomControls.TextBoxDCS()
        Me.lblCompany = New DCSCustomControls.LabelDCS()
        Me.cboCompany = New DCSCustomControls.ComboBoxDCS()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblServer
        '
        Me.lblServer.AutoSize = True
        Me.lblServer.DisableRightButtonSwap = False
        Me.lblServer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServer.Location = New System.Drawing.Point(20, 24)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.SecondaryText = Nothing
        Me.lblServer.Size = New System.Drawing.Size(47, 17)
        Me.lblServer.TabIndex = 4
        Me.lblServer.Text = "Server"
        '
        'txtServerName
        '
        Me.txtServerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtServerName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.dctext
        Me.txtServerName.DecimalPlaces = 0
        Me.txtServerName.FocusBackColor = System.Drawing.Color.White
        Me.txtServerName.FocusForeColor = System.Drawing.Color.Black
        Me.txtServerName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServerName.InlineText = "SQL Server name or address"
        Me.txtServerName.IsNegativeAllowed = False
        Me.txtServerName.Location = New System.Drawing.Point(110, 18)
        Me.txtServerName.MaxLines = 0
        Me.txtServerName.MaxValue = 0
        Me.txtServerName.MinValue = 0
        Me.txtServerName.MyFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.ShowSearchButton = False
        Me.txtServerName.Size = New System.Drawing.Size(330, 29)
        Me.txtServerName.SuppressNavigation = False
        Me.txtServerName.TabIndex = 0
        Me.txtServerName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.dcNormal
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.DisableRightButtonSwap = False
        Me.lblCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(20, 68)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.SecondaryText = Nothing
        Me.lblCompany.Size = New System.Drawing.Size(64, 17)
        Me.lblCompany.TabIndex = 5
        Me.lblCompany.Text = "Company"
        '
        'cboCompany
        '
        Me.cboCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompany.FocusBackColor = System.Drawing.Color.White
        Me.cboCompany.FocusForeColor = System.Drawing.Color.Black
        Me.cboCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Location = New System.Drawing.Point(110, 62)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(330, 29)
        Me.cboCompany.StrictItemSelect = False
        Me.cboCompany.SuppressNavigation = False
        Me.cboCompany.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = My.Resources.Resources.ok24
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(172, 112)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(129, 37)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = My.Resources.Resources.cancel_NW
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(311, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(129, 37)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmServerName
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 168)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cboCompany)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.txtServerName)
        Me.Controls.Add(Me.lblServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmServerName"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Server and Company"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblServer As DCSCustomControls.LabelDCS
    Friend WithEvents txtServerName As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblCompany As DCSCustomControls.LabelDCS
    Friend WithEvents cboCompany As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
