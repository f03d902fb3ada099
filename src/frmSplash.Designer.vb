<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
        Me.lblProductName = New DCSCustomControls.LabelDCS()
        Me.lblSubCodeName = New DCSCustomControls.LabelDCS()
        Me.lblVersion = New DCSCustomControls.LabelDCS()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.SuspendLayout()
        '
        'lblProductName
        '
        Me.lblProductName.BackColor = System.Drawing.Color.Transparent
        Me.lblProductName.DisableRightButtonSwap = True
        Me.lblProductName.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.ForeColor = System.Drawing.Color.White
        Me.lblProductName.Location = New System.Drawing.Point(24, 52)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.SecondaryText = Nothing
        Me.lblProductName.Size = New System.Drawing.Size(432, 56)
        Me.lblProductName.TabIndex = 0
        Me.lblProductName.Text = "Product"
        Me.lblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSubCodeName
        '
        Me.lblSubCodeName.BackColor = System.Drawing.Color.Transparent
        Me.lblSubCodeName.DisableRightButtonSwap = True
        Me.lblSubCodeName.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubCodeName.ForeColor = System.Drawing.Color.White
        Me.lblSubCodeName.Location = New System.Drawing.Point(24, 112)
        Me.lblSubCodeName.Name = "lblSubCodeName"
        Me.lblSubCodeName.SecondaryText = Nothing
        Me.lblSubCodeName.Size = New System.Drawing.Size(432, 32)
        Me.lblSubCodeName.TabIndex = 1
        Me.lblSubCodeName.Text = "ERP"
        Me.lblSubCodeName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.DisableRightButtonSwap = True
        Me.lblVersion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(24, 152)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.SecondaryText = Nothing
        Me.lblVersion.Size = New System.Drawing.Size(432, 24)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.DisableRightButtonSwap = True
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(0, 236)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.Size = New System.Drawing.Size(480, 24)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Loading..."
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(480, 260)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblSubCodeName)
        Me.Controls.Add(Me.lblProductName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplash"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblProductName As DCSCustomControls.LabelDCS
    Friend WithEvents lblSubCodeName As DCSCustomControls.LabelDCS
    Friend WithEvents lblVersion As DCSCustomControls.LabelDCS
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
End Class
