<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgent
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

        Me.TableLayoutPanelCust1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblAgentName = New DCSCustomControls.LabelDCS()
        Me.txtAgentName = New DCSCustomControls.TextBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblAgentCode = New DCSCustomControls.LabelDCS()
        Me.txtAgentCode = New DCSCustomControls.TextBoxDCS()
        Me.lblArea = New DCSCustomControls.LabelDCS()
        Me.txtArea = New DCSCustomControls.TextBoxDCS()
        Me.lblAddress = New DCSCustomControls.LabelDCS()
        Me.txtAddress = New DCSCustomControls.TextBoxDCS()
        Me.lblPhone = New DCSCustomControls.LabelDCS()
        Me.txtPhone = New DCSCustomControls.TextBoxDCS()
        Me.lblEmail = New DCSCustomControls.LabelDCS()
        Me.txtEmail = New DCSCustomControls.TextBoxDCS()
        Me.lblCommission = New DCSCustomControls.LabelDCS()
        Me.txtCommission = New DCSCustomControls.TextBoxDCS()
        Me.lblAgentDiscount = New DCSCustomControls.LabelDCS()
        Me.txtAgentDiscount = New DCSCustomControls.TextBoxDCS()
        Me.lblItemwiseCommission = New DCSCustomControls.LabelDCS()
        Me.chkItemwiseCommission = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanelCust1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelCust1
        '
        Me.TableLayoutPanelCust1.ColumnCount = 3
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanelCust1.RowCount = 10
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAgentName, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAgentName, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAgentCode, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAgentCode, 1, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblArea, 0, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtArea, 1, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAddress, 0, 3)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAddress, 1, 3)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblPhone, 0, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtPhone, 1, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblEmail, 0, 5)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtEmail, 1, 5)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblCommission, 0, 6)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtCommission, 1, 6)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAgentDiscount, 0, 7)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAgentDiscount, 1, 7)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblItemwiseCommission, 0, 8)
        Me.TableLayoutPanelCust1.Controls.Add(Me.chkItemwiseCommission, 1, 8)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 9)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtAgentCode, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtArea, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtAddress, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtPhone, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtEmail, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtCommission, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtAgentDiscount, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.chkItemwiseCommission, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.TabIndex = 0
        '
        'lblAgentName
        '
        Me.lblAgentName.AutoSize = False
        Me.lblAgentName.DisableRightButtonSwap = False
        Me.lblAgentName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAgentName.SecondaryText = Nothing
        Me.lblAgentName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAgentName.Text = "Agent Name"
        Me.lblAgentName.Name = "lblAgentName"
        '
        'txtAgentName
        '
        Me.txtAgentName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtAgentName.DecimalPlaces = 0
        Me.txtAgentName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAgentName.FocusBackColor = System.Drawing.Color.White
        Me.txtAgentName.FocusForeColor = System.Drawing.Color.Black
        Me.txtAgentName.InlineText = "Enter Agent Name"
        Me.txtAgentName.IsNegativeAllowed = False
        Me.txtAgentName.MaxLength = 50
        Me.txtAgentName.MaxLines = 0.0R
        Me.txtAgentName.MaxValue = 0.0R
        Me.txtAgentName.MinValue = 0.0R
        Me.txtAgentName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgentName.ShowSearchButton = False
        Me.txtAgentName.SuppressNavigation = False
        Me.txtAgentName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtAgentName.Name = "txtAgentName"
        Me.txtAgentName.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Text = ""
        Me.btnSearch.UseVisualStyleBackColor = False
        Me.btnSearch.Image = My.Resources.Resources.search21
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.TabStop = False
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.TabIndex = 90
        '
        'lblAgentCode
        '
        Me.lblAgentCode.AutoSize = False
        Me.lblAgentCode.DisableRightButtonSwap = False
        Me.lblAgentCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAgentCode.SecondaryText = Nothing
        Me.lblAgentCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAgentCode.Text = "Agent Code"
        Me.lblAgentCode.Name = "lblAgentCode"
        '
        'txtAgentCode
        '
        Me.txtAgentCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtAgentCode.DecimalPlaces = 0
        Me.txtAgentCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAgentCode.FocusBackColor = System.Drawing.Color.White
        Me.txtAgentCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtAgentCode.InlineText = ""
        Me.txtAgentCode.IsNegativeAllowed = False
        Me.txtAgentCode.MaxLength = 20
        Me.txtAgentCode.MaxLines = 0.0R
        Me.txtAgentCode.MaxValue = 0.0R
        Me.txtAgentCode.MinValue = 0.0R
        Me.txtAgentCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgentCode.ShowSearchButton = False
        Me.txtAgentCode.SuppressNavigation = False
        Me.txtAgentCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtAgentCode.Name = "txtAgentCode"
        Me.txtAgentCode.TabIndex = 2
        '
        'lblArea
        '
        Me.lblArea.AutoSize = False
        Me.lblArea.DisableRightButtonSwap = False
        Me.lblArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArea.SecondaryText = Nothing
        Me.lblArea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblArea.Text = "Area"
        Me.lblArea.Name = "lblArea"
        '
        'txtArea
        '
        Me.txtArea.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtArea.DecimalPlaces = 0
        Me.txtArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtArea.FocusBackColor = System.Drawing.Color.White
        Me.txtArea.FocusForeColor = System.Drawing.Color.Black
        Me.txtArea.InlineText = ""
        Me.txtArea.IsNegativeAllowed = False
        Me.txtArea.MaxLength = 50
        Me.txtArea.MaxLines = 0.0R
        Me.txtArea.MaxValue = 0.0R
        Me.txtArea.MinValue = 0.0R
        Me.txtArea.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtArea.ShowSearchButton = False
        Me.txtArea.SuppressNavigation = False
        Me.txtArea.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtArea.Name = "txtArea"
        Me.txtArea.TabIndex = 3
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = False
        Me.lblAddress.DisableRightButtonSwap = False
        Me.lblAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAddress.SecondaryText = Nothing
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddress.Text = "Address"
        Me.lblAddress.Name = "lblAddress"
        '
        'txtAddress
        '
        Me.txtAddress.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtAddress.DecimalPlaces = 0
        Me.txtAddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAddress.FocusBackColor = System.Drawing.Color.White
        Me.txtAddress.FocusForeColor = System.Drawing.Color.Black
        Me.txtAddress.InlineText = ""
        Me.txtAddress.IsNegativeAllowed = False
        Me.txtAddress.MaxLength = 200
        Me.txtAddress.MaxLines = 0.0R
        Me.txtAddress.MaxValue = 0.0R
        Me.txtAddress.MinValue = 0.0R
        Me.txtAddress.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAddress.ShowSearchButton = False
        Me.txtAddress.SuppressNavigation = False
        Me.txtAddress.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.TabIndex = 4
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = False
        Me.lblPhone.DisableRightButtonSwap = False
        Me.lblPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPhone.SecondaryText = Nothing
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPhone.Text = "Phone"
        Me.lblPhone.Name = "lblPhone"
        '
        'txtPhone
        '
        Me.txtPhone.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtPhone.DecimalPlaces = 0
        Me.txtPhone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPhone.FocusBackColor = System.Drawing.Color.White
        Me.txtPhone.FocusForeColor = System.Drawing.Color.Black
        Me.txtPhone.InlineText = ""
        Me.txtPhone.IsNegativeAllowed = False
        Me.txtPhone.MaxLength = 30
        Me.txtPhone.MaxLines = 0.0R
        Me.txtPhone.MaxValue = 0.0R
        Me.txtPhone.MinValue = 0.0R
        Me.txtPhone.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPhone.ShowSearchButton = False
        Me.txtPhone.SuppressNavigation = False
        Me.txtPhone.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = False
        Me.lblEmail.DisableRightButtonSwap = False
        Me.lblEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEmail.SecondaryText = Nothing
        Me.lblEmail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmail.Text = "Email"
        Me.lblEmail.Name = "lblEmail"
        '
        'txtEmail
        '
        Me.txtEmail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtEmail.DecimalPlaces = 0
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.FocusBackColor = System.Drawing.Color.White
        Me.txtEmail.FocusForeColor = System.Drawing.Color.Black
        Me.txtEmail.InlineText = ""
        Me.txtEmail.IsNegativeAllowed = False
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.MaxLines = 0.0R
        Me.txtEmail.MaxValue = 0.0R
        Me.txtEmail.MinValue = 0.0R
        Me.txtEmail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.ShowSearchButton = False
        Me.txtEmail.SuppressNavigation = False
        Me.txtEmail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.TabIndex = 6
        '
        'lblCommission
        '
        Me.lblCommission.AutoSize = False
        Me.lblCommission.DisableRightButtonSwap = False
        Me.lblCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCommission.SecondaryText = Nothing
        Me.lblCommission.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCommission.Text = "Commission %"
        Me.lblCommission.Name = "lblCommission"
        '
        'txtCommission
        '
        Me.txtCommission.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtCommission.DecimalPlaces = 2
        Me.txtCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCommission.FocusBackColor = System.Drawing.Color.White
        Me.txtCommission.FocusForeColor = System.Drawing.Color.Black
        Me.txtCommission.InlineText = ""
        Me.txtCommission.IsNegativeAllowed = False
        Me.txtCommission.MaxLength = 50
        Me.txtCommission.MaxLines = 0.0R
        Me.txtCommission.MaxValue = 0.0R
        Me.txtCommission.MinValue = 0.0R
        Me.txtCommission.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCommission.ShowSearchButton = False
        Me.txtCommission.SuppressNavigation = False
        Me.txtCommission.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtCommission.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.TabIndex = 7
        '
        'lblAgentDiscount
        '
        Me.lblAgentDiscount.AutoSize = False
        Me.lblAgentDiscount.DisableRightButtonSwap = False
        Me.lblAgentDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAgentDiscount.SecondaryText = Nothing
        Me.lblAgentDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAgentDiscount.Text = "Discount %"
        Me.lblAgentDiscount.Name = "lblAgentDiscount"
        '
        'txtAgentDiscount
        '
        Me.txtAgentDiscount.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtAgentDiscount.DecimalPlaces = 2
        Me.txtAgentDiscount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAgentDiscount.FocusBackColor = System.Drawing.Color.White
        Me.txtAgentDiscount.FocusForeColor = System.Drawing.Color.Black
        Me.txtAgentDiscount.InlineText = ""
        Me.txtAgentDiscount.IsNegativeAllowed = False
        Me.txtAgentDiscount.MaxLength = 50
        Me.txtAgentDiscount.MaxLines = 0.0R
        Me.txtAgentDiscount.MaxValue = 0.0R
        Me.txtAgentDiscount.MinValue = 0.0R
        Me.txtAgentDiscount.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAgentDiscount.ShowSearchButton = False
        Me.txtAgentDiscount.SuppressNavigation = False
        Me.txtAgentDiscount.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtAgentDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAgentDiscount.Name = "txtAgentDiscount"
        Me.txtAgentDiscount.TabIndex = 8
        '
        'lblItemwiseCommission
        '
        Me.lblItemwiseCommission.AutoSize = False
        Me.lblItemwiseCommission.DisableRightButtonSwap = False
        Me.lblItemwiseCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemwiseCommission.SecondaryText = Nothing
        Me.lblItemwiseCommission.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblItemwiseCommission.Text = ""
        Me.lblItemwiseCommission.Name = "lblItemwiseCommission"
        '
        'chkItemwiseCommission
        '
        Me.chkItemwiseCommission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkItemwiseCommission.Text = "Itemwise commission"
        Me.chkItemwiseCommission.UseVisualStyleBackColor = True
        Me.chkItemwiseCommission.Name = "chkItemwiseCommission"
        Me.chkItemwiseCommission.TabIndex = 9
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnSave, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnclose, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.TabIndex = 80
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Text = "&Save [F5]"
        Me.btnSave.UseVisualStyleBackColor = False
        Me.btnSave.Image = My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 81
        '
        'btnclose
        '
        Me.btnclose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnclose.FlatAppearance.BorderSize = 0
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = False
        Me.btnclose.Image = My.Resources.Resources.close21
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnclose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnclose.Name = "btnclose"
        Me.btnclose.TabIndex = 82
        '
        'ToolTip1
        '
        '
        'frmAgent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 358)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmAgent"
        Me.Text = "Agent"
        Me.CancelButton = Me.btnclose
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblAgentName As DCSCustomControls.LabelDCS
    Friend WithEvents txtAgentName As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblAgentCode As DCSCustomControls.LabelDCS
    Friend WithEvents txtAgentCode As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblArea As DCSCustomControls.LabelDCS
    Friend WithEvents txtArea As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblAddress As DCSCustomControls.LabelDCS
    Friend WithEvents txtAddress As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblPhone As DCSCustomControls.LabelDCS
    Friend WithEvents txtPhone As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblEmail As DCSCustomControls.LabelDCS
    Friend WithEvents txtEmail As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblCommission As DCSCustomControls.LabelDCS
    Friend WithEvents txtCommission As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblAgentDiscount As DCSCustomControls.LabelDCS
    Friend WithEvents txtAgentDiscount As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblItemwiseCommission As DCSCustomControls.LabelDCS
    Friend WithEvents chkItemwiseCommission As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
