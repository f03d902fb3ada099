<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendSMS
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()

        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblTemplate = New DCSCustomControls.LabelDCS()
        Me.cboTemplate = New DCSCustomControls.ComboBoxDCS()
        Me.lblMobileNo = New DCSCustomControls.LabelDCS()
        Me.txtMobileNo = New DCSCustomControls.TextBoxDCS()
        Me.lblMessage = New DCSCustomControls.LabelDCS()
        Me.txtMessage = New DCSCustomControls.TextBoxDCS()
        Me.lblStatus = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowCount = 5
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblTemplate, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cboTemplate, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblMobileNo, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtMobileNo, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblMessage, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtMessage, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblStatus, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanel1, 0, 4)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblStatus, 2)
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.TableLayoutPanel1, 2)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'lblTemplate
        '
        Me.lblTemplate.AutoSize = False
        Me.lblTemplate.DisableRightButtonSwap = False
        Me.lblTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTemplate.SecondaryText = Nothing
        Me.lblTemplate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTemplate.Text = "Template"
        Me.lblTemplate.Name = "lblTemplate"
        '
        'cboTemplate
        '
        Me.cboTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTemplate.FocusBackColor = System.Drawing.Color.White
        Me.cboTemplate.FocusForeColor = System.Drawing.Color.Black
        Me.cboTemplate.FormattingEnabled = True
        Me.cboTemplate.StrictItemSelect = False
        Me.cboTemplate.SuppressNavigation = False
        Me.cboTemplate.Name = "cboTemplate"
        Me.cboTemplate.TabIndex = 1
        '
        'lblMobileNo
        '
        Me.lblMobileNo.AutoSize = False
        Me.lblMobileNo.DisableRightButtonSwap = False
        Me.lblMobileNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMobileNo.SecondaryText = Nothing
        Me.lblMobileNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMobileNo.Text = "Mobile No(s)"
        Me.lblMobileNo.Name = "lblMobileNo"
        '
        'txtMobileNo
        '
        Me.txtMobileNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtMobileNo.DecimalPlaces = 0
        Me.txtMobileNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMobileNo.FocusBackColor = System.Drawing.Color.White
        Me.txtMobileNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtMobileNo.InlineText = ""
        Me.txtMobileNo.IsNegativeAllowed = False
        Me.txtMobileNo.MaxLength = 500
        Me.txtMobileNo.MaxLines = 0.0R
        Me.txtMobileNo.MaxValue = 0.0R
        Me.txtMobileNo.MinValue = 0.0R
        Me.txtMobileNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMobileNo.ShowSearchButton = False
        Me.txtMobileNo.SuppressNavigation = False
        Me.txtMobileNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.TabIndex = 2
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = False
        Me.lblMessage.DisableRightButtonSwap = False
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.SecondaryText = Nothing
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMessage.Text = "Message"
        Me.lblMessage.Name = "lblMessage"
        '
        'txtMessage
        '
        Me.txtMessage.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtMessage.DecimalPlaces = 0
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMessage.FocusBackColor = System.Drawing.Color.White
        Me.txtMessage.FocusForeColor = System.Drawing.Color.Black
        Me.txtMessage.InlineText = ""
        Me.txtMessage.IsNegativeAllowed = False
        Me.txtMessage.MaxLength = 2000
        Me.txtMessage.MaxLines = 0.0R
        Me.txtMessage.MaxValue = 0.0R
        Me.txtMessage.MinValue = 0.0R
        Me.txtMessage.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMessage.ShowSearchButton = False
        Me.txtMessage.SuppressNavigation = False
        Me.txtMessage.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtMessage.Multiline = True
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = False
        Me.lblStatus.DisableRightButtonSwap = False
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.SecondaryText = Nothing
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblStatus.Text = ""
        Me.lblStatus.Name = "lblStatus"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnSend, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'btnSend
        '
        Me.btnSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSend.FlatAppearance.BorderSize = 0
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSend.Text = "&Send"
        Me.btnSend.UseVisualStyleBackColor = False
        Me.btnSend.Name = "btnSend"
        Me.btnSend.TabIndex = 5
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 6
        '
        'frmSendSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 360)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "frmSendSMS"
        Me.Text = "Send SMS"
        Me.CancelButton = Me.btnClose
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblTemplate As DCSCustomControls.LabelDCS
    Friend WithEvents cboTemplate As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblMobileNo As DCSCustomControls.LabelDCS
    Friend WithEvents txtMobileNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblMessage As DCSCustomControls.LabelDCS
    Friend WithEvents txtMessage As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblStatus As DCSCustomControls.LabelDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
