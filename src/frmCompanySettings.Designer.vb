<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompanySettings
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
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtDatabasePath = New DCSCustomControls.TextBoxDCS()
        Me.lblCompanyCode = New DCSCustomControls.LabelDCS()
        Me.txtCompanyCode = New DCSCustomControls.TextBoxDCS()
        Me.lblCompanyCodeNarration = New DCSCustomControls.LabelDCS()
        Me.lblDatabasePath = New DCSCustomControls.LabelDCS()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.cboExistingCompany = New DCSCustomControls.ComboBoxDCS()
        Me.lblCreateasacopy = New DCSCustomControls.LabelDCS()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 144.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtDatabasePath, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCompanyCode, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCompanyCode, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCompanyCodeNarration, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblDatabasePath, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnBrowse, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cboExistingCompany, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCreateasacopy, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnClose, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSave, 1, 7)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 36.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(506, 254)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'txtDatabasePath
        '
        Me.txtDatabasePath.BackColor = System.Drawing.SystemColors.Window
        Me.txtDatabasePath.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.num
        Me.txtDatabasePath.DecimalPlaces = 0
        Me.txtDatabasePath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDatabasePath.FocusBackColor = System.Drawing.Color.White
        Me.txtDatabasePath.FocusForeColor = System.Drawing.Color.Black
        Me.txtDatabasePath.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDatabasePath.ForeColor = System.Drawing.Color.Silver
        Me.txtDatabasePath.InlineText = Nothing
        Me.txtDatabasePath.IsNegativeAllowed = False
        Me.txtDatabasePath.Location = New System.Drawing.Point(23, 124)
        Me.txtDatabasePath.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDatabasePath.MaxLines = 0.0R
        Me.txtDatabasePath.MaxValue = 0.0R
        Me.txtDatabasePath.MinValue = 0.0R
        Me.txtDatabasePath.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDatabasePath.Name = "txtDatabasePath"
        Me.txtDatabasePath.ShowSearchButton = False
        Me.txtDatabasePath.Size = New System.Drawing.Size(336, 30)
        Me.txtDatabasePath.SuppressNavigation = False
        Me.txtDatabasePath.TabIndex = 2
        Me.txtDatabasePath.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'lblCompanyCode
        '
        Me.lblCompanyCode.AutoSize = True
        Me.lblCompanyCode.DisableRightButtonSwap = False
        Me.lblCompanyCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCompanyCode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyCode.Location = New System.Drawing.Point(23, 7)
        Me.lblCompanyCode.Name = "lblCompanyCode"
        Me.lblCompanyCode.SecondaryText = Nothing
        Me.lblCompanyCode.Size = New System.Drawing.Size(336, 23)
        Me.lblCompanyCode.TabIndex = 0
        Me.lblCompanyCode.Text = "Company Code /File Name"
        '
        'txtCompanyCode
        '
        Me.txtCompanyCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyCode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.num
        Me.txtCompanyCode.DecimalPlaces = 0
        Me.txtCompanyCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCompanyCode.FocusBackColor = System.Drawing.Color.White
        Me.txtCompanyCode.FocusForeColor = System.Drawing.Color.Black
        Me.txtCompanyCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCompanyCode.ForeColor = System.Drawing.Color.Silver
        Me.txtCompanyCode.InlineText = Nothing
        Me.txtCompanyCode.IsNegativeAllowed = False
        Me.txtCompanyCode.Location = New System.Drawing.Point(23, 34)
        Me.txtCompanyCode.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCompanyCode.MaxLength = 15
        Me.txtCompanyCode.MaxLines = 0.0R
        Me.txtCompanyCode.MaxValue = 0.0R
        Me.txtCompanyCode.MinValue = 0.0R
        Me.txtCompanyCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCompanyCode.Name = "txtCompanyCode"
        Me.txtCompanyCode.ShowSearchButton = False
        Me.txtCompanyCode.Size = New System.Drawing.Size(336, 30)
        Me.txtCompanyCode.SuppressNavigation = False
        Me.txtCompanyCode.TabIndex = 1
        Me.txtCompanyCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'lblCompanyCodeNarration
        '
        Me.lblCompanyCodeNarration.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblCompanyCodeNarration, 2)
        Me.lblCompanyCodeNarration.DisableRightButtonSwap = False
        Me.lblCompanyCodeNarration.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCompanyCodeNarration.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyCodeNarration.Location = New System.Drawing.Point(23, 60)
        Me.lblCompanyCodeNarration.Name = "lblCompanyCodeNarration"
        Me.lblCompanyCodeNarration.SecondaryText = Nothing
        Me.lblCompanyCodeNarration.Size = New System.Drawing.Size(480, 30)
        Me.lblCompanyCodeNarration.TabIndex = 2
        Me.lblCompanyCodeNarration.Text = "Use alphabets only Company Code (Ie ABC1617 for the company ABC Marketting 2016-2" & _
    "017) . Company Code should be shortest but greater than 5 characters. CompanyNa" & _
    "me can given given as per your choice"
        '
        'lblDatabasePath
        '
        Me.lblDatabasePath.AutoSize = True
        Me.lblDatabasePath.DisableRightButtonSwap = False
        Me.lblDatabasePath.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDatabasePath.Location = New System.Drawing.Point(23, 95)
        Me.lblDatabasePath.Name = "lblDatabasePath"
        Me.lblDatabasePath.SecondaryText = Nothing
        Me.lblDatabasePath.Size = New System.Drawing.Size(336, 25)
        Me.lblDatabasePath.TabIndex = 3
        Me.lblDatabasePath.Text = "Database Path"
        '
        'btnBrowse
        '
        Me.btnBrowse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBrowse.FlatAppearance.BorderSize = 0
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Image = My.Resources.Resources.Folder_02
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowse.Location = New System.Drawing.Point(365, 124)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(138, 22)
        Me.btnBrowse.TabIndex = 5
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'cboExistingCompany
        '
        Me.cboExistingCompany.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboExistingCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExistingCompany.FocusBackColor = System.Drawing.Color.White
        Me.cboExistingCompany.FocusForeColor = System.Drawing.Color.Black
        Me.cboExistingCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExistingCompany.FormattingEnabled = True
        Me.cboExistingCompany.Location = New System.Drawing.Point(23, 184)
        Me.cboExistingCompany.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboExistingCompany.Name = "cboExistingCompany"
        Me.cboExistingCompany.Size = New System.Drawing.Size(336, 29)
        Me.cboExistingCompany.StrictItemSelect = False
        Me.cboExistingCompany.SuppressNavigation = False
        Me.cboExistingCompany.TabIndex = 3
        '
        'lblCreateasacopy
        '
        Me.lblCreateasacopy.AutoSize = True
        Me.lblCreateasacopy.DisableRightButtonSwap = False
        Me.lblCreateasacopy.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCreateasacopy.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreateasacopy.Location = New System.Drawing.Point(23, 157)
        Me.lblCreateasacopy.Name = "lblCreateasacopy"
        Me.lblCreateasacopy.SecondaryText = Nothing
        Me.lblCreateasacopy.Size = New System.Drawing.Size(336, 23)
        Me.lblCreateasacopy.TabIndex = 6
        Me.lblCreateasacopy.Text = "Create as a copy of Existing Company"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(365, 214)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(138, 28)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdSave.FlatAppearance.BorderSize = 0
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Image = My.Resources.Resources.save211
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(207, 214)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(152, 28)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'frmCompanySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(506, 254)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompanySettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Company Manager"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtCompanyCode As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtDatabasePath As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents cboExistingCompany As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblCompanyCode As DCSCustomControls.LabelDCS
    Friend WithEvents lblCompanyCodeNarration As DCSCustomControls.LabelDCS
    Friend WithEvents lblDatabasePath As DCSCustomControls.LabelDCS
    Friend WithEvents lblCreateasacopy As DCSCustomControls.LabelDCS
End Class
