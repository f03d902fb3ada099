<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUser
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
        Me.lblUserName = New DCSCustomControls.LabelDCS()
        Me.txtUserName = New DCSCustomControls.TextBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblPassword = New DCSCustomControls.LabelDCS()
        Me.txtPassword = New DCSCustomControls.TextBoxDCS()
        Me.lblConfirmPassword = New DCSCustomControls.LabelDCS()
        Me.txtConfirmPassword = New DCSCustomControls.TextBoxDCS()
        Me.lblUserGroup = New DCSCustomControls.LabelDCS()
        Me.cboUserGroup = New DCSCustomControls.ComboBoxDCS()
        Me.lblHintQuestion = New DCSCustomControls.LabelDCS()
        Me.txtHintQuestion = New DCSCustomControls.TextBoxDCS()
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
        Me.TableLayoutPanelCust1.RowCount = 6
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblUserName, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtUserName, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblPassword, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtPassword, 1, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblConfirmPassword, 0, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtConfirmPassword, 1, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblUserGroup, 0, 3)
        Me.TableLayoutPanelCust1.Controls.Add(Me.cboUserGroup, 1, 3)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblHintQuestion, 0, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtHintQuestion, 1, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 5)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtPassword, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtConfirmPassword, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.cboUserGroup, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtHintQuestion, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.TabIndex = 0
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = False
        Me.lblUserName.DisableRightButtonSwap = False
        Me.lblUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUserName.SecondaryText = Nothing
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUserName.Text = "User Name"
        Me.lblUserName.Name = "lblUserName"
        '
        'txtUserName
        '
        Me.txtUserName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtUserName.DecimalPlaces = 0
        Me.txtUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserName.FocusBackColor = System.Drawing.Color.White
        Me.txtUserName.FocusForeColor = System.Drawing.Color.Black
        Me.txtUserName.InlineText = "Enter User Name"
        Me.txtUserName.IsNegativeAllowed = False
        Me.txtUserName.MaxLength = 50
        Me.txtUserName.MaxLines = 0.0R
        Me.txtUserName.MaxValue = 0.0R
        Me.txtUserName.MinValue = 0.0R
        Me.txtUserName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUserName.ShowSearchButton = False
        Me.txtUserName.SuppressNavigation = False
        Me.txtUserName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.TabIndex = 1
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
        'lblPassword
        '
        Me.lblPassword.AutoSize = False
        Me.lblPassword.DisableRightButtonSwap = False
        Me.lblPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPassword.SecondaryText = Nothing
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPassword.Text = "Password"
        Me.lblPassword.Name = "lblPassword"
        '
        'txtPassword
        '
        Me.txtPassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtPassword.DecimalPlaces = 0
        Me.txtPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPassword.FocusBackColor = System.Drawing.Color.White
        Me.txtPassword.FocusForeColor = System.Drawing.Color.Black
        Me.txtPassword.InlineText = ""
        Me.txtPassword.IsNegativeAllowed = False
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.MaxLines = 0.0R
        Me.txtPassword.MaxValue = 0.0R
        Me.txtPassword.MinValue = 0.0R
        Me.txtPassword.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPassword.ShowSearchButton = False
        Me.txtPassword.SuppressNavigation = False
        Me.txtPassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.TabIndex = 2
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.AutoSize = False
        Me.lblConfirmPassword.DisableRightButtonSwap = False
        Me.lblConfirmPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblConfirmPassword.SecondaryText = Nothing
        Me.lblConfirmPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblConfirmPassword.Text = "Confirm Password"
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtConfirmPassword.DecimalPlaces = 0
        Me.txtConfirmPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtConfirmPassword.FocusBackColor = System.Drawing.Color.White
        Me.txtConfirmPassword.FocusForeColor = System.Drawing.Color.Black
        Me.txtConfirmPassword.InlineText = ""
        Me.txtConfirmPassword.IsNegativeAllowed = False
        Me.txtConfirmPassword.MaxLength = 50
        Me.txtConfirmPassword.MaxLines = 0.0R
        Me.txtConfirmPassword.MaxValue = 0.0R
        Me.txtConfirmPassword.MinValue = 0.0R
        Me.txtConfirmPassword.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtConfirmPassword.ShowSearchButton = False
        Me.txtConfirmPassword.SuppressNavigation = False
        Me.txtConfirmPassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.TabIndex = 3
        '
        'lblUserGroup
        '
        Me.lblUserGroup.AutoSize = False
        Me.lblUserGroup.DisableRightButtonSwap = False
        Me.lblUserGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUserGroup.SecondaryText = Nothing
        Me.lblUserGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUserGroup.Text = "User Group"
        Me.lblUserGroup.Name = "lblUserGroup"
        '
        'cboUserGroup
        '
        Me.cboUserGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboUserGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserGroup.FocusBackColor = System.Drawing.Color.White
        Me.cboUserGroup.FocusForeColor = System.Drawing.Color.Black
        Me.cboUserGroup.FormattingEnabled = True
        Me.cboUserGroup.StrictItemSelect = False
        Me.cboUserGroup.SuppressNavigation = False
        Me.cboUserGroup.Name = "cboUserGroup"
        Me.cboUserGroup.TabIndex = 4
        '
        'lblHintQuestion
        '
        Me.lblHintQuestion.AutoSize = False
        Me.lblHintQuestion.DisableRightButtonSwap = False
        Me.lblHintQuestion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHintQuestion.SecondaryText = Nothing
        Me.lblHintQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHintQuestion.Text = "Hint Question"
        Me.lblHintQuestion.Name = "lblHintQuestion"
        '
        'txtHintQuestion
        '
        Me.txtHintQuestion.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtHintQuestion.DecimalPlaces = 0
        Me.txtHintQuestion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtHintQuestion.FocusBackColor = System.Drawing.Color.White
        Me.txtHintQuestion.FocusForeColor = System.Drawing.Color.Black
        Me.txtHintQuestion.InlineText = ""
        Me.txtHintQuestion.IsNegativeAllowed = False
        Me.txtHintQuestion.MaxLength = 100
        Me.txtHintQuestion.MaxLines = 0.0R
        Me.txtHintQuestion.MaxValue = 0.0R
        Me.txtHintQuestion.MinValue = 0.0R
        Me.txtHintQuestion.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtHintQuestion.ShowSearchButton = False
        Me.txtHintQuestion.SuppressNavigation = False
        Me.txtHintQuestion.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtHintQuestion.Name = "txtHintQuestion"
        Me.txtHintQuestion.TabIndex = 5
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
        'frmUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 222)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmUser"
        Me.Text = "User"
        Me.CancelButton = Me.btnclose
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblUserName As DCSCustomControls.LabelDCS
    Friend WithEvents txtUserName As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblPassword As DCSCustomControls.LabelDCS
    Friend WithEvents txtPassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblConfirmPassword As DCSCustomControls.LabelDCS
    Friend WithEvents txtConfirmPassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblUserGroup As DCSCustomControls.LabelDCS
    Friend WithEvents cboUserGroup As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblHintQuestion As DCSCustomControls.LabelDCS
    Friend WithEvents txtHintQuestion As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
