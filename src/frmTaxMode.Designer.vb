<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaxMode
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
        Me.lblTaxMode = New DCSCustomControls.LabelDCS()
        Me.txtTaxMode = New DCSCustomControls.TextBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSortNo = New DCSCustomControls.LabelDCS()
        Me.txtSortNo = New DCSCustomControls.TextBoxDCS()
        Me.lblActive = New DCSCustomControls.LabelDCS()
        Me.chkActive = New System.Windows.Forms.CheckBox()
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
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblTaxMode, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtTaxMode, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblSortNo, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtSortNo, 1, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblActive, 0, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.chkActive, 1, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 3)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtSortNo, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.chkActive, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.TabIndex = 0
        '
        'lblTaxMode
        '
        Me.lblTaxMode.AutoSize = False
        Me.lblTaxMode.DisableRightButtonSwap = False
        Me.lblTaxMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTaxMode.SecondaryText = Nothing
        Me.lblTaxMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTaxMode.Text = "Tax Mode"
        Me.lblTaxMode.Name = "lblTaxMode"
        '
        'txtTaxMode
        '
        Me.txtTaxMode.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtTaxMode.DecimalPlaces = 0
        Me.txtTaxMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTaxMode.FocusBackColor = System.Drawing.Color.White
        Me.txtTaxMode.FocusForeColor = System.Drawing.Color.Black
        Me.txtTaxMode.InlineText = "Enter Tax Mode"
        Me.txtTaxMode.IsNegativeAllowed = False
        Me.txtTaxMode.MaxLength = 50
        Me.txtTaxMode.MaxLines = 0.0R
        Me.txtTaxMode.MaxValue = 0.0R
        Me.txtTaxMode.MinValue = 0.0R
        Me.txtTaxMode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTaxMode.ShowSearchButton = False
        Me.txtTaxMode.SuppressNavigation = False
        Me.txtTaxMode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtTaxMode.Name = "txtTaxMode"
        Me.txtTaxMode.TabIndex = 1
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
        'lblSortNo
        '
        Me.lblSortNo.AutoSize = False
        Me.lblSortNo.DisableRightButtonSwap = False
        Me.lblSortNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSortNo.SecondaryText = Nothing
        Me.lblSortNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSortNo.Text = "Sort No"
        Me.lblSortNo.Name = "lblSortNo"
        '
        'txtSortNo
        '
        Me.txtSortNo.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtSortNo.DecimalPlaces = 0
        Me.txtSortNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSortNo.FocusBackColor = System.Drawing.Color.White
        Me.txtSortNo.FocusForeColor = System.Drawing.Color.Black
        Me.txtSortNo.InlineText = ""
        Me.txtSortNo.IsNegativeAllowed = False
        Me.txtSortNo.MaxLength = 50
        Me.txtSortNo.MaxLines = 0.0R
        Me.txtSortNo.MaxValue = 0.0R
        Me.txtSortNo.MinValue = 0.0R
        Me.txtSortNo.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSortNo.ShowSearchButton = False
        Me.txtSortNo.SuppressNavigation = False
        Me.txtSortNo.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.None
        Me.txtSortNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSortNo.Name = "txtSortNo"
        Me.txtSortNo.TabIndex = 2
        '
        'lblActive
        '
        Me.lblActive.AutoSize = False
        Me.lblActive.DisableRightButtonSwap = False
        Me.lblActive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblActive.SecondaryText = Nothing
        Me.lblActive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblActive.Text = ""
        Me.lblActive.Name = "lblActive"
        '
        'chkActive
        '
        Me.chkActive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = True
        Me.chkActive.Checked = True
        Me.chkActive.Name = "chkActive"
        Me.chkActive.TabIndex = 3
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
        'frmTaxMode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 154)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmTaxMode"
        Me.Text = "Tax Mode"
        Me.CancelButton = Me.btnclose
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblTaxMode As DCSCustomControls.LabelDCS
    Friend WithEvents txtTaxMode As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSortNo As DCSCustomControls.LabelDCS
    Friend WithEvents txtSortNo As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblActive As DCSCustomControls.LabelDCS
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
