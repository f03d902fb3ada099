<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnit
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
        Me.lblUnitName = New DCSCustomControls.LabelDCS()
        Me.txtUnitName = New DCSCustomControls.TextBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblDefaultUnitName = New DCSCustomControls.LabelDCS()
        Me.txtDefaultUnitName = New DCSCustomControls.TextBoxDCS()
        Me.lblDefaultUnitConv = New DCSCustomControls.LabelDCS()
        Me.txtDefaultUnitConv = New DCSCustomControls.TextBoxDCS()
        Me.lblAlterUnitName = New DCSCustomControls.LabelDCS()
        Me.txtAlterUnitName = New DCSCustomControls.TextBoxDCS()
        Me.lblAlterUnitConv = New DCSCustomControls.LabelDCS()
        Me.txtAlterUnitConv = New DCSCustomControls.TextBoxDCS()
        Me.lblAlter2UnitName = New DCSCustomControls.LabelDCS()
        Me.txtAlter2UnitName = New DCSCustomControls.TextBoxDCS()
        Me.lblAlter2UnitConv = New DCSCustomControls.LabelDCS()
        Me.txtAlter2UnitConv = New DCSCustomControls.TextBoxDCS()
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
        Me.TableLayoutPanelCust1.RowCount = 8
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblUnitName, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtUnitName, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblDefaultUnitName, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtDefaultUnitName, 1, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblDefaultUnitConv, 0, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtDefaultUnitConv, 1, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAlterUnitName, 0, 3)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAlterUnitName, 1, 3)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAlterUnitConv, 0, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAlterUnitConv, 1, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAlter2UnitName, 0, 5)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAlter2UnitName, 1, 5)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblAlter2UnitConv, 0, 6)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtAlter2UnitConv, 1, 6)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 7)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtDefaultUnitName, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtDefaultUnitConv, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtAlterUnitName, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtAlterUnitConv, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtAlter2UnitName, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtAlter2UnitConv, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.TabIndex = 0
        '
        'lblUnitName
        '
        Me.lblUnitName.AutoSize = False
        Me.lblUnitName.DisableRightButtonSwap = False
        Me.lblUnitName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUnitName.SecondaryText = Nothing
        Me.lblUnitName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUnitName.Text = "Unit Name"
        Me.lblUnitName.Name = "lblUnitName"
        '
        'txtUnitName
        '
        Me.txtUnitName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtUnitName.DecimalPlaces = 0
        Me.txtUnitName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUnitName.FocusBackColor = System.Drawing.Color.White
        Me.txtUnitName.FocusForeColor = System.Drawing.Color.Black
        Me.txtUnitName.InlineText = "Enter Unit Name"
        Me.txtUnitName.IsNegativeAllowed = False
        Me.txtUnitName.MaxLength = 50
        Me.txtUnitName.MaxLines = 0.0R
        Me.txtUnitName.MaxValue = 0.0R
        Me.txtUnitName.MinValue = 0.0R
        Me.txtUnitName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUnitName.ShowSearchButton = False
        Me.txtUnitName.SuppressNavigation = False
        Me.txtUnitName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtUnitName.Name = "txtUnitName"
        Me.txtUnitName.TabIndex = 1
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
        'lblDefaultUnitName
        '
        Me.lblDefaultUnitName.AutoSize = False
        Me.lblDefaultUnitName.DisableRightButtonSwap = False
        Me.lblDefaultUnitName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefaultUnitName.SecondaryText = Nothing
        Me.lblDefaultUnitName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDefaultUnitName.Text = "Default Unit"
        Me.lblDefaultUnitName.Name = "lblDefaultUnitName"
        '
        'txtDefaultUnitName
        '
        Me.txtDefaultUnitName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtDefaultUnitName.DecimalPlaces = 0
        Me.txtDefaultUnitName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDefaultUnitName.FocusBackColor = System.Drawing.Color.White
        Me.txtDefaultUnitName.FocusForeColor = System.Drawing.Color.Black
        Me.txtDefaultUnitName.InlineText = ""
        Me.txtDefaultUnitName.IsNegativeAllowed = False
        Me.txtDefaultUnitName.MaxLength = 50
        Me.txtDefaultUnitName.MaxLines = 0.0R
        Me.txtDefaultUnitName.MaxValue = 0.0R
        Me.txtDefaultUnitName.MinValue = 0.0R
        Me.txtDefaultUnitName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDefaultUnitName.ShowSearchButton = False
        Me.txtDefaultUnitName.SuppressNavigation = False
        Me.txtDefaultUnitName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtDefaultUnitName.Name = "txtDefaultUnitName"
        Me.txtDefaultUnitName.TabIndex = 2
        '
        'lblDefaultUnitConv
        '
        Me.lblDefaultUnitConv.AutoSize = False
        Me.lblDefaultUnitConv.DisableRightButtonSwap = False
        Me.lblDefaultUnitConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDefaultUnitConv.SecondaryText = Nothing
        Me.lblDefaultUnitConv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDefaultUnitConv.Text = "Default Unit Conv."
        Me.lblDefaultUnitConv.Name = "lblDefaultUnitConv"
        '
        'txtDefaultUnitConv
        '
        Me.txtDefaultUnitConv.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtDefaultUnitConv.DecimalPlaces = 3
        Me.txtDefaultUnitConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDefaultUnitConv.FocusBackColor = System.Drawing.Color.White
        Me.txtDefaultUnitConv.FocusForeColor = System.Drawing.Color.Black
        Me.txtDefaultUnitConv.InlineText = ""
        Me.txtDefaultUnitConv.IsNegativeAllowed = False
        Me.txtDefaultUnitConv.MaxLength = 50
        Me.txtDefaultUnitConv.MaxLines = 0.0R
        Me.txtDefaultUnitConv.MaxValue = 0.0R
        Me.txtDefaultUnitConv.MinValue = 0.0R
        Me.txtDefaultUnitConv.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDefaultUnitConv.ShowSearchButton = False
        Me.txtDefaultUnitConv.SuppressNavigation = False
        Me.txtDefaultUnitConv.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtDefaultUnitConv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDefaultUnitConv.Name = "txtDefaultUnitConv"
        Me.txtDefaultUnitConv.TabIndex = 3
        '
        'lblAlterUnitName
        '
        Me.lblAlterUnitName.AutoSize = False
        Me.lblAlterUnitName.DisableRightButtonSwap = False
        Me.lblAlterUnitName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlterUnitName.SecondaryText = Nothing
        Me.lblAlterUnitName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlterUnitName.Text = "Alternate Unit"
        Me.lblAlterUnitName.Name = "lblAlterUnitName"
        '
        'txtAlterUnitName
        '
        Me.txtAlterUnitName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtAlterUnitName.DecimalPlaces = 0
        Me.txtAlterUnitName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAlterUnitName.FocusBackColor = System.Drawing.Color.White
        Me.txtAlterUnitName.FocusForeColor = System.Drawing.Color.Black
        Me.txtAlterUnitName.InlineText = ""
        Me.txtAlterUnitName.IsNegativeAllowed = False
        Me.txtAlterUnitName.MaxLength = 50
        Me.txtAlterUnitName.MaxLines = 0.0R
        Me.txtAlterUnitName.MaxValue = 0.0R
        Me.txtAlterUnitName.MinValue = 0.0R
        Me.txtAlterUnitName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAlterUnitName.ShowSearchButton = False
        Me.txtAlterUnitName.SuppressNavigation = False
        Me.txtAlterUnitName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtAlterUnitName.Name = "txtAlterUnitName"
        Me.txtAlterUnitName.TabIndex = 4
        '
        'lblAlterUnitConv
        '
        Me.lblAlterUnitConv.AutoSize = False
        Me.lblAlterUnitConv.DisableRightButtonSwap = False
        Me.lblAlterUnitConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlterUnitConv.SecondaryText = Nothing
        Me.lblAlterUnitConv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlterUnitConv.Text = "Alternate Unit Conv."
        Me.lblAlterUnitConv.Name = "lblAlterUnitConv"
        '
        'txtAlterUnitConv
        '
        Me.txtAlterUnitConv.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtAlterUnitConv.DecimalPlaces = 3
        Me.txtAlterUnitConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAlterUnitConv.FocusBackColor = System.Drawing.Color.White
        Me.txtAlterUnitConv.FocusForeColor = System.Drawing.Color.Black
        Me.txtAlterUnitConv.InlineText = ""
        Me.txtAlterUnitConv.IsNegativeAllowed = False
        Me.txtAlterUnitConv.MaxLength = 50
        Me.txtAlterUnitConv.MaxLines = 0.0R
        Me.txtAlterUnitConv.MaxValue = 0.0R
        Me.txtAlterUnitConv.MinValue = 0.0R
        Me.txtAlterUnitConv.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAlterUnitConv.ShowSearchButton = False
        Me.txtAlterUnitConv.SuppressNavigation = False
        Me.txtAlterUnitConv.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtAlterUnitConv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAlterUnitConv.Name = "txtAlterUnitConv"
        Me.txtAlterUnitConv.TabIndex = 5
        '
        'lblAlter2UnitName
        '
        Me.lblAlter2UnitName.AutoSize = False
        Me.lblAlter2UnitName.DisableRightButtonSwap = False
        Me.lblAlter2UnitName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlter2UnitName.SecondaryText = Nothing
        Me.lblAlter2UnitName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlter2UnitName.Text = "Alternate Unit 2"
        Me.lblAlter2UnitName.Name = "lblAlter2UnitName"
        '
        'txtAlter2UnitName
        '
        Me.txtAlter2UnitName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtAlter2UnitName.DecimalPlaces = 0
        Me.txtAlter2UnitName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAlter2UnitName.FocusBackColor = System.Drawing.Color.White
        Me.txtAlter2UnitName.FocusForeColor = System.Drawing.Color.Black
        Me.txtAlter2UnitName.InlineText = ""
        Me.txtAlter2UnitName.IsNegativeAllowed = False
        Me.txtAlter2UnitName.MaxLength = 50
        Me.txtAlter2UnitName.MaxLines = 0.0R
        Me.txtAlter2UnitName.MaxValue = 0.0R
        Me.txtAlter2UnitName.MinValue = 0.0R
        Me.txtAlter2UnitName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAlter2UnitName.ShowSearchButton = False
        Me.txtAlter2UnitName.SuppressNavigation = False
        Me.txtAlter2UnitName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtAlter2UnitName.Name = "txtAlter2UnitName"
        Me.txtAlter2UnitName.TabIndex = 6
        '
        'lblAlter2UnitConv
        '
        Me.lblAlter2UnitConv.AutoSize = False
        Me.lblAlter2UnitConv.DisableRightButtonSwap = False
        Me.lblAlter2UnitConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAlter2UnitConv.SecondaryText = Nothing
        Me.lblAlter2UnitConv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlter2UnitConv.Text = "Alternate Unit 2 Conv."
        Me.lblAlter2UnitConv.Name = "lblAlter2UnitConv"
        '
        'txtAlter2UnitConv
        '
        Me.txtAlter2UnitConv.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtAlter2UnitConv.DecimalPlaces = 3
        Me.txtAlter2UnitConv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtAlter2UnitConv.FocusBackColor = System.Drawing.Color.White
        Me.txtAlter2UnitConv.FocusForeColor = System.Drawing.Color.Black
        Me.txtAlter2UnitConv.InlineText = ""
        Me.txtAlter2UnitConv.IsNegativeAllowed = False
        Me.txtAlter2UnitConv.MaxLength = 50
        Me.txtAlter2UnitConv.MaxLines = 0.0R
        Me.txtAlter2UnitConv.MaxValue = 0.0R
        Me.txtAlter2UnitConv.MinValue = 0.0R
        Me.txtAlter2UnitConv.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAlter2UnitConv.ShowSearchButton = False
        Me.txtAlter2UnitConv.SuppressNavigation = False
        Me.txtAlter2UnitConv.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtAlter2UnitConv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAlter2UnitConv.Name = "txtAlter2UnitConv"
        Me.txtAlter2UnitConv.TabIndex = 7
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
        'frmUnit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 290)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmUnit"
        Me.Text = "Unit"
        Me.CancelButton = Me.btnclose
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblUnitName As DCSCustomControls.LabelDCS
    Friend WithEvents txtUnitName As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblDefaultUnitName As DCSCustomControls.LabelDCS
    Friend WithEvents txtDefaultUnitName As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblDefaultUnitConv As DCSCustomControls.LabelDCS
    Friend WithEvents txtDefaultUnitConv As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblAlterUnitName As DCSCustomControls.LabelDCS
    Friend WithEvents txtAlterUnitName As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblAlterUnitConv As DCSCustomControls.LabelDCS
    Friend WithEvents txtAlterUnitConv As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblAlter2UnitName As DCSCustomControls.LabelDCS
    Friend WithEvents txtAlter2UnitName As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblAlter2UnitConv As DCSCustomControls.LabelDCS
    Friend WithEvents txtAlter2UnitConv As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
