<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmErpConnect
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tlpMain = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblServer = New DCSCustomControls.LabelDCS()
        Me.txtServer = New DCSCustomControls.TextBoxDCS()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.lblCompany = New DCSCustomControls.LabelDCS()
        Me.cmbCompany = New DCSCustomControls.ComboBoxDCS()
        Me.lblStatusCaption = New DCSCustomControls.LabelDCS()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.tlpButtons = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tlpMain.SuspendLayout()
        Me.tlpButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 3
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpMain.Controls.Add(Me.lblServer, 0, 0)
        Me.tlpMain.Controls.Add(Me.txtServer, 1, 0)
        Me.tlpMain.Controls.Add(Me.btnConnect, 2, 0)
        Me.tlpMain.Controls.Add(Me.lblCompany, 0, 1)
        Me.tlpMain.Controls.Add(Me.cmbCompany, 1, 1)
        Me.tlpMain.Controls.Add(Me.lblStatusCaption, 0, 2)
        Me.tlpMain.Controls.Add(Me.lblStatus, 1, 2)
        Me.tlpMain.SetColumnSpan(Me.lblStatus, 2)
        Me.tlpMain.Controls.Add(Me.tlpButtons, 0, 4)
        Me.tlpMain.SetColumnSpan(Me.tlpButtons, 3)
        Me.tlpMain.RowCount = 5
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.TabIndex = 0
        '
        'lblServer
        '
        Me.lblServer.AutoSize = True
        Me.lblServer.DisableRightButtonSwap = False
        Me.lblServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblServer.Name = "lblServer"
        Me.lblServer.SecondaryText = Nothing
        Me.lblServer.Text = "ERP Server"
        Me.lblServer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblServer.TabIndex = 1
        '
        'txtServer
        '
        Me.txtServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtServer.FocusBackColor = System.Drawing.Color.White
        Me.txtServer.FocusForeColor = System.Drawing.Color.Black
        Me.txtServer.Name = "txtServer"
        Me.txtServer.TabIndex = 2
        '
        'btnConnect
        '
        Me.btnConnect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Text = "C&onnect"
        Me.btnConnect.UseVisualStyleBackColor = True
        Me.btnConnect.TabIndex = 3
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.DisableRightButtonSwap = False
        Me.lblCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.SecondaryText = Nothing
        Me.lblCompany.Text = "ERP Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompany.TabIndex = 4
        '
        'cmbCompany
        '
        Me.cmbCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompany.FocusBackColor = System.Drawing.Color.White
        Me.cmbCompany.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCompany.FormattingEnabled = True
        Me.cmbCompany.Name = "cmbCompany"
        Me.cmbCompany.StrictItemSelect = False
        Me.cmbCompany.SuppressNavigation = False
        Me.cmbCompany.TabIndex = 5
        '
        'lblStatusCaption
        '
        Me.lblStatusCaption.AutoSize = True
        Me.lblStatusCaption.DisableRightButtonSwap = False
        Me.lblStatusCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatusCaption.Name = "lblStatusCaption"
        Me.lblStatusCaption.SecondaryText = Nothing
        Me.lblStatusCaption.Text = "Status"
        Me.lblStatusCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatusCaption.TabIndex = 6
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.DisableRightButtonSwap = False
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.Text = "Not Connected"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.TabIndex = 7
        '
        'tlpButtons
        '
        Me.tlpButtons.ColumnCount = 3
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpButtons.Controls.Add(Me.btnSave, 1, 0)
        Me.tlpButtons.Controls.Add(Me.btnClose, 2, 0)
        Me.tlpButtons.RowCount = 1
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpButtons.Name = "tlpButtons"
        Me.tlpButtons.TabIndex = 8
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.TabIndex = 9
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 10
        '
        'frmErpConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 240)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmErpConnect"
        Me.Text = "ERP Connect"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.tlpButtons.ResumeLayout(False)
        Me.tlpButtons.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblServer As DCSCustomControls.LabelDCS
    Friend WithEvents txtServer As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents lblCompany As DCSCustomControls.LabelDCS
    Friend WithEvents cmbCompany As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblStatusCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
    Friend WithEvents tlpButtons As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
