<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArea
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
        Me.lblArea = New DCSCustomControls.LabelDCS()
        Me.txtArea = New DCSCustomControls.TextBoxDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblRemarks = New DCSCustomControls.LabelDCS()
        Me.txtRemarks = New DCSCustomControls.TextBoxDCS()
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
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblArea, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtArea, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 2, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblRemarks, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.txtRemarks, 1, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanel1, 0, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.txtRemarks, 2)
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanel1, 3)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.TabIndex = 0
        '
        'lblArea
        '
        Me.lblArea.AutoSize = False
        Me.lblArea.DisableRightButtonSwap = False
        Me.lblArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblArea.SecondaryText = Nothing
        Me.lblArea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblArea.Text = "Area Name"
        Me.lblArea.Name = "lblArea"
        '
        'txtArea
        '
        Me.txtArea.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtArea.DecimalPlaces = 0
        Me.txtArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtArea.FocusBackColor = System.Drawing.Color.White
        Me.txtArea.FocusForeColor = System.Drawing.Color.Black
        Me.txtArea.InlineText = "Enter Area Name"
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
        Me.txtArea.TabIndex = 1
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
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = False
        Me.lblRemarks.DisableRightButtonSwap = False
        Me.lblRemarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRemarks.SecondaryText = Nothing
        Me.lblRemarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRemarks.Text = "Remarks"
        Me.lblRemarks.Name = "lblRemarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Varchar
        Me.txtRemarks.DecimalPlaces = 0
        Me.txtRemarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRemarks.FocusBackColor = System.Drawing.Color.White
        Me.txtRemarks.FocusForeColor = System.Drawing.Color.Black
        Me.txtRemarks.InlineText = ""
        Me.txtRemarks.IsNegativeAllowed = False
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.MaxLines = 0.0R
        Me.txtRemarks.MaxValue = 0.0R
        Me.txtRemarks.MinValue = 0.0R
        Me.txtRemarks.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRemarks.ShowSearchButton = False
        Me.txtRemarks.SuppressNavigation = False
        Me.txtRemarks.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UpperCase
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.TabIndex = 2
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
        'frmArea
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 120)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmArea"
        Me.Text = "Area"
        Me.CancelButton = Me.btnclose
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblArea As DCSCustomControls.LabelDCS
    Friend WithEvents txtArea As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblRemarks As DCSCustomControls.LabelDCS
    Friend WithEvents txtRemarks As DCSCustomControls.TextBoxDCS
    Friend WithEvents TableLayoutPanel1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
