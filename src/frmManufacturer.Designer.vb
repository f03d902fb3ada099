<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManufacturer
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
        Me.lblMnfName = New DCSCustomControls.LabelDCS()
        Me.txtMnfName = New DCSCustomControls.TextBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblDiscPer = New DCSCustomControls.LabelDCS()
        Me.txtDiscPer = New DCSCustomControls.TextBoxDCS()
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
        Me.TableLayoutPanelCust1.RowCount = 3
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblMnfName, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtMnfName, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblDiscPer, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtDiscPer, 1, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtDiscPer, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.TabIndex = 0
        '
        'lblMnfName
        '
        Me.lblMnfName.AutoSize = False
        Me.lblMnfName.DisableRightButtonSwap = False
        Me.lblMnfName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMnfName.SecondaryText = Nothing
        Me.lblMnfName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMnfName.Text = "Manufacturer Name"
        Me.lblMnfName.Name = "lblMnfName"
        '
        'txtMnfName
        '
        Me.txtMnfName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtMnfName.DecimalPlaces = 0
        Me.txtMnfName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMnfName.FocusBackColor = System.Drawing.Color.White
        Me.txtMnfName.FocusForeColor = System.Drawing.Color.Black
        Me.txtMnfName.InlineText = "Enter Manufacturer Name"
        Me.txtMnfName.IsNegativeAllowed = False
        Me.txtMnfName.MaxLength = 50
        Me.txtMnfName.MaxLines = 0.0R
        Me.txtMnfName.MaxValue = 0.0R
        Me.txtMnfName.MinValue = 0.0R
        Me.txtMnfName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMnfName.ShowSearchButton = False
        Me.txtMnfName.SuppressNavigation = False
        Me.txtMnfName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtMnfName.Name = "txtMnfName"
        Me.txtMnfName.TabIndex = 1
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
        'lblDiscPer
        '
        Me.lblDiscPer.AutoSize = False
        Me.lblDiscPer.DisableRightButtonSwap = False
        Me.lblDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDiscPer.SecondaryText = Nothing
        Me.lblDiscPer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDiscPer.Text = "Discount %"
        Me.lblDiscPer.Name = "lblDiscPer"
        '
        'txtDiscPer
        '
        Me.txtDiscPer.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtDiscPer.DecimalPlaces = 2
        Me.txtDiscPer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDiscPer.FocusBackColor = System.Drawing.Color.White
        Me.txtDiscPer.FocusForeColor = System.Drawing.Color.Black
        Me.txtDiscPer.InlineText = ""
        Me.txtDiscPer.IsNegativeAllowed = False
        Me.txtDiscPer.MaxLength = 50
        Me.txtDiscPer.MaxLines = 0.0R
        Me.txtDiscPer.MaxValue = 0.0R
        Me.txtDiscPer.MinValue = 0.0R
        Me.txtDiscPer.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDiscPer.ShowSearchButton = False
        Me.txtDiscPer.SuppressNavigation = False
        Me.txtDiscPer.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtDiscPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDiscPer.Name = "txtDiscPer"
        Me.txtDiscPer.TabIndex = 2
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
        'frmManufacturer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 120)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmManufacturer"
        Me.Text = "Manufacturer"
        Me.CancelButton = Me.btnclose
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblMnfName As DCSCustomControls.LabelDCS
    Friend WithEvents txtMnfName As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblDiscPer As DCSCustomControls.LabelDCS
    Friend WithEvents txtDiscPer As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
