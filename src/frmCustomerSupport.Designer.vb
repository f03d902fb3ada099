<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCustomerSupport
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
        Me.lblCompanyCaption = New DCSCustomControls.LabelDCS()
        Me.lblCompany = New DCSCustomControls.LabelDCS()
        Me.lblCDKeyCaption = New DCSCustomControls.LabelDCS()
        Me.lblCDKey = New DCSCustomControls.LabelDCS()
        Me.lblRegistrationCaption = New DCSCustomControls.LabelDCS()
        Me.lblRegistration = New DCSCustomControls.LabelDCS()
        Me.lblAMCCaption = New DCSCustomControls.LabelDCS()
        Me.lblAMC = New DCSCustomControls.LabelDCS()
        Me.lblDealerCaption = New DCSCustomControls.LabelDCS()
        Me.lblDealer = New DCSCustomControls.LabelDCS()
        Me.lblMobileCaption = New DCSCustomControls.LabelDCS()
        Me.lblMobile = New DCSCustomControls.LabelDCS()
        Me.lblProblem = New DCSCustomControls.LabelDCS()
        Me.txtProblem = New DCSCustomControls.TextBoxDCS()
        Me.tlpButtons = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnWhatsApp = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tlpMain.SuspendLayout()
        Me.tlpButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.tlpMain.Controls.Add(Me.lblCompanyCaption, 0, 0)
        Me.tlpMain.Controls.Add(Me.lblCompany, 1, 0)
        Me.tlpMain.Controls.Add(Me.lblCDKeyCaption, 0, 1)
        Me.tlpMain.Controls.Add(Me.lblCDKey, 1, 1)
        Me.tlpMain.Controls.Add(Me.lblRegistrationCaption, 0, 2)
        Me.tlpMain.Controls.Add(Me.lblRegistration, 1, 2)
        Me.tlpMain.Controls.Add(Me.lblAMCCaption, 0, 3)
        Me.tlpMain.Controls.Add(Me.lblAMC, 1, 3)
        Me.tlpMain.Controls.Add(Me.lblDealerCaption, 0, 4)
        Me.tlpMain.Controls.Add(Me.lblDealer, 1, 4)
        Me.tlpMain.Controls.Add(Me.lblMobileCaption, 0, 5)
        Me.tlpMain.Controls.Add(Me.lblMobile, 1, 5)
        Me.tlpMain.Controls.Add(Me.lblProblem, 0, 6)
        Me.tlpMain.SetColumnSpan(Me.lblProblem, 2)
        Me.tlpMain.Controls.Add(Me.txtProblem, 0, 7)
        Me.tlpMain.SetColumnSpan(Me.txtProblem, 2)
        Me.tlpMain.Controls.Add(Me.tlpButtons, 0, 8)
        Me.tlpMain.SetColumnSpan(Me.tlpButtons, 2)
        Me.tlpMain.RowCount = 9
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.TabIndex = 0
        '
        'lblCompanyCaption
        '
        Me.lblCompanyCaption.AutoSize = True
        Me.lblCompanyCaption.DisableRightButtonSwap = False
        Me.lblCompanyCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompanyCaption.Name = "lblCompanyCaption"
        Me.lblCompanyCaption.SecondaryText = Nothing
        Me.lblCompanyCaption.Text = "Company"
        Me.lblCompanyCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompanyCaption.TabIndex = 1
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.DisableRightButtonSwap = False
        Me.lblCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.SecondaryText = Nothing
        Me.lblCompany.Text = ""
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompany.TabIndex = 2
        '
        'lblCDKeyCaption
        '
        Me.lblCDKeyCaption.AutoSize = True
        Me.lblCDKeyCaption.DisableRightButtonSwap = False
        Me.lblCDKeyCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCDKeyCaption.Name = "lblCDKeyCaption"
        Me.lblCDKeyCaption.SecondaryText = Nothing
        Me.lblCDKeyCaption.Text = "CD Key"
        Me.lblCDKeyCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCDKeyCaption.TabIndex = 3
        '
        'lblCDKey
        '
        Me.lblCDKey.AutoSize = True
        Me.lblCDKey.DisableRightButtonSwap = False
        Me.lblCDKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCDKey.Name = "lblCDKey"
        Me.lblCDKey.SecondaryText = Nothing
        Me.lblCDKey.Text = ""
        Me.lblCDKey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCDKey.TabIndex = 4
        '
        'lblRegistrationCaption
        '
        Me.lblRegistrationCaption.AutoSize = True
        Me.lblRegistrationCaption.DisableRightButtonSwap = False
        Me.lblRegistrationCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRegistrationCaption.Name = "lblRegistrationCaption"
        Me.lblRegistrationCaption.SecondaryText = Nothing
        Me.lblRegistrationCaption.Text = "Registration"
        Me.lblRegistrationCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRegistrationCaption.TabIndex = 5
        '
        'lblRegistration
        '
        Me.lblRegistration.AutoSize = True
        Me.lblRegistration.DisableRightButtonSwap = False
        Me.lblRegistration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRegistration.Name = "lblRegistration"
        Me.lblRegistration.SecondaryText = Nothing
        Me.lblRegistration.Text = ""
        Me.lblRegistration.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRegistration.TabIndex = 6
        '
        'lblAMCCaption
        '
        Me.lblAMCCaption.AutoSize = True
        Me.lblAMCCaption.DisableRightButtonSwap = False
        Me.lblAMCCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAMCCaption.Name = "lblAMCCaption"
        Me.lblAMCCaption.SecondaryText = Nothing
        Me.lblAMCCaption.Text = "AMC Valid Till"
        Me.lblAMCCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAMCCaption.TabIndex = 7
        '
        'lblAMC
        '
        Me.lblAMC.AutoSize = True
        Me.lblAMC.DisableRightButtonSwap = False
        Me.lblAMC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAMC.Name = "lblAMC"
        Me.lblAMC.SecondaryText = Nothing
        Me.lblAMC.Text = ""
        Me.lblAMC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAMC.TabIndex = 8
        '
        'lblDealerCaption
        '
        Me.lblDealerCaption.AutoSize = True
        Me.lblDealerCaption.DisableRightButtonSwap = False
        Me.lblDealerCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDealerCaption.Name = "lblDealerCaption"
        Me.lblDealerCaption.SecondaryText = Nothing
        Me.lblDealerCaption.Text = "Your Dealer"
        Me.lblDealerCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDealerCaption.TabIndex = 9
        '
        'lblDealer
        '
        Me.lblDealer.AutoSize = True
        Me.lblDealer.DisableRightButtonSwap = False
        Me.lblDealer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDealer.Name = "lblDealer"
        Me.lblDealer.SecondaryText = Nothing
        Me.lblDealer.Text = ""
        Me.lblDealer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDealer.TabIndex = 10
        '
        'lblMobileCaption
        '
        Me.lblMobileCaption.AutoSize = True
        Me.lblMobileCaption.DisableRightButtonSwap = False
        Me.lblMobileCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMobileCaption.Name = "lblMobileCaption"
        Me.lblMobileCaption.SecondaryText = Nothing
        Me.lblMobileCaption.Text = "Support Mobile"
        Me.lblMobileCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMobileCaption.TabIndex = 11
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.DisableRightButtonSwap = False
        Me.lblMobile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.SecondaryText = Nothing
        Me.lblMobile.Text = ""
        Me.lblMobile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMobile.TabIndex = 12
        '
        'lblProblem
        '
        Me.lblProblem.AutoSize = True
        Me.lblProblem.DisableRightButtonSwap = False
        Me.lblProblem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProblem.Name = "lblProblem"
        Me.lblProblem.SecondaryText = Nothing
        Me.lblProblem.Text = "Describe your problem"
        Me.lblProblem.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProblem.TabIndex = 13
        '
        'txtProblem
        '
        Me.txtProblem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtProblem.FocusBackColor = System.Drawing.Color.White
        Me.txtProblem.FocusForeColor = System.Drawing.Color.Black
        Me.txtProblem.Multiline = True
        Me.txtProblem.Name = "txtProblem"
        Me.txtProblem.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProblem.SuppressNavigation = True
        Me.txtProblem.TabIndex = 14
        '
        'tlpButtons
        '
        Me.tlpButtons.ColumnCount = 3
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpButtons.Controls.Add(Me.btnWhatsApp, 1, 0)
        Me.tlpButtons.Controls.Add(Me.btnClose, 2, 0)
        Me.tlpButtons.RowCount = 1
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpButtons.Name = "tlpButtons"
        Me.tlpButtons.TabIndex = 15
        '
        'btnWhatsApp
        '
        Me.btnWhatsApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnWhatsApp.Name = "btnWhatsApp"
        Me.btnWhatsApp.Text = "Send on &WhatsApp"
        Me.btnWhatsApp.UseVisualStyleBackColor = True
        Me.btnWhatsApp.TabIndex = 16
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 17
        '
        'frmCustomerSupport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 440)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmCustomerSupport"
        Me.Text = "Customer Support"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.tlpButtons.ResumeLayout(False)
        Me.tlpButtons.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tlpMain As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblCompanyCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblCompany As DCSCustomControls.LabelDCS
    Friend WithEvents lblCDKeyCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblCDKey As DCSCustomControls.LabelDCS
    Friend WithEvents lblRegistrationCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblRegistration As DCSCustomControls.LabelDCS
    Friend WithEvents lblAMCCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblAMC As DCSCustomControls.LabelDCS
    Friend WithEvents lblDealerCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblDealer As DCSCustomControls.LabelDCS
    Friend WithEvents lblMobileCaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblMobile As DCSCustomControls.LabelDCS
    Friend WithEvents lblProblem As DCSCustomControls.LabelDCS
    Friend WithEvents txtProblem As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpButtons As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnWhatsApp As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
