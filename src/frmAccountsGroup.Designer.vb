<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountsGroup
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
        Me.lblAccountGroup = New DCSCustomControls.LabelDCS()
        Me.txtAccountGroup = New DCSCustomControls.TextBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblUnder = New DCSCustomControls.LabelDCS()
        Me.cboParentGroup = New DCSCustomControls.ComboBoxDCS()
        Me.lblNature = New DCSCustomControls.LabelDCS()
        Me.txtNature = New DCSCustomControls.TextBoxDCS()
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
        Me.TableLayoutPanelCust1.RowCount = 4
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAccountGroup, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAccountGroup, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblUnder, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.cboParentGroup, 1, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblNature, 0, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtNature, 1, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.cboParentGroup, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtNature, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.TabIndex = 0
        '
        'lblAccountGroup
        '
        Me.lblAccountGroup.AutoSize = False
        Me.lblAccountGroup.DisableRightButtonSwap = False
        Me.lblAccountGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAccountGroup.SecondaryText = Nothing
        Me.lblAccountGroup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAccountGroup.Text = "Account Group"
        Me.lblAccountGroup.Name = "lblAccountGroup"
        '
        'txtAccountGroup
        '
        Me.txtAccountGroup.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtAccountGroup.DecimalPlaces = 0
        Me.txtAccountGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAccountGroup.FocusBackColor = System.Drawing.Color.White
        Me.txtAccountGroup.FocusForeColor = System.Drawing.Color.Black
        Me.txtAccountGroup.InlineText = "Enter Account Group Name"
        Me.txtAccountGroup.IsNegativeAllowed = False
        Me.txtAccountGroup.MaxLength = 50
        Me.txtAccountGroup.MaxLines = 0.0R
        Me.txtAccountGroup.MaxValue = 0.0R
        Me.txtAccountGroup.MinValue = 0.0R
        Me.txtAccountGroup.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAccountGroup.ShowSearchButton = False
        Me.txtAccountGroup.SuppressNavigation = False
        Me.txtAccountGroup.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtAccountGroup.Name = "txtAccountGroup"
        Me.txtAccountGroup.TabIndex = 1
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
        'lblUnder
        '
        Me.lblUnder.AutoSize = False
        Me.lblUnder.DisableRightButtonSwap = False
        Me.lblUnder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUnder.SecondaryText = Nothing
        Me.lblUnder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnder.Text = "Under"
        Me.lblUnder.Name = "lblUnder"
        '
        'cboParentGroup
        '
        Me.cboParentGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboParentGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParentGroup.FocusBackColor = System.Drawing.Color.White
        Me.cboParentGroup.FocusForeColor = System.Drawing.Color.Black
        Me.cboParentGroup.FormattingEnabled = True
        Me.cboParentGroup.StrictItemSelect = False
        Me.cboParentGroup.SuppressNavigation = False
        Me.cboParentGroup.Name = "cboParentGroup"
        Me.cboParentGroup.TabIndex = 2
        '
        'lblNature
        '
        Me.lblNature.AutoSize = False
        Me.lblNature.DisableRightButtonSwap = False
        Me.lblNature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNature.SecondaryText = Nothing
        Me.lblNature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNature.Text = "Nature"
        Me.lblNature.Name = "lblNature"
        '
        'txtNature
        '
        Me.txtNature.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtNature.DecimalPlaces = 0
        Me.txtNature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNature.FocusBackColor = System.Drawing.Color.White
        Me.txtNature.FocusForeColor = System.Drawing.Color.Black
        Me.txtNature.InlineText = ""
        Me.txtNature.IsNegativeAllowed = False
        Me.txtNature.MaxLength = 50
        Me.txtNature.MaxLines = 0.0R
        Me.txtNature.MaxValue = 0.0R
        Me.txtNature.MinValue = 0.0R
        Me.txtNature.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtNature.ShowSearchButton = False
        Me.txtNature.SuppressNavigation = False
        Me.txtNature.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtNature.ReadOnly = True
        Me.txtNature.Name = "txtNature"
        Me.txtNature.TabIndex = 3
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
        'frmAccountsGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 154)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmAccountsGroup"
        Me.Text = "Account Group"
        Me.CancelButton = Me.btnclose
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblAccountGroup As DCSCustomControls.LabelDCS
    Friend WithEvents txtAccountGroup As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblUnder As DCSCustomControls.LabelDCS
    Friend WithEvents cboParentGroup As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblNature As DCSCustomControls.LabelDCS
    Friend WithEvents txtNature As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
