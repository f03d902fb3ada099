<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostCentre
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanelCust1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.TxtCostCentre = New DCSCustomControls.TextBoxDCS()
        Me.lblDescription3 = New DCSCustomControls.LabelDCS()
        Me.TxtDescription3 = New DCSCustomControls.TextBoxDCS()
        Me.lblCostCenter = New DCSCustomControls.LabelDCS()
        Me.lblDescription1 = New DCSCustomControls.LabelDCS()
        Me.TxtDescription2 = New DCSCustomControls.TextBoxDCS()
        Me.TxtDescription1 = New DCSCustomControls.TextBoxDCS()
        Me.lblDescription2 = New DCSCustomControls.LabelDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanelCust1.SuspendLayout()
        Me.TableLayoutPanelDCS1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelCust1
        '
        Me.TableLayoutPanelCust1.ColumnCount = 2
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelCust1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelCust1.Controls.Add(Me.TxtCostCentre, 0, 1)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblDescription3, 0, 6)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TxtDescription3, 0, 7)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblCostCenter, 0, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblDescription1, 0, 2)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TxtDescription2, 0, 5)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TxtDescription1, 0, 3)
        Me.TableLayoutPanelCust1.Controls.Add(Me.lblDescription2, 0, 4)
        Me.TableLayoutPanelCust1.Controls.Add(Me.btnSearch, 1, 0)
        Me.TableLayoutPanelCust1.Controls.Add(Me.TableLayoutPanelDCS1, 0, 8)
        Me.TableLayoutPanelCust1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelCust1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelCust1.Margin = New System.Windows.Forms.Padding(10)
        Me.TableLayoutPanelCust1.Name = "TableLayoutPanelCust1"
        Me.TableLayoutPanelCust1.RowCount = 9
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.375!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.625!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.375!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.625!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.375!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.625!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.375!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.625!))
        Me.TableLayoutPanelCust1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanelCust1.Size = New System.Drawing.Size(597, 410)
        Me.TableLayoutPanelCust1.TabIndex = 11
        '
        'TxtCostCentre
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TxtCostCentre, 2)
        Me.TxtCostCentre.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.TxtCostCentre.DecimalPlaces = 0
        Me.TxtCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCostCentre.FocusBackColor = System.Drawing.Color.White
        Me.TxtCostCentre.FocusForeColor = System.Drawing.Color.Black
        Me.TxtCostCentre.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtCostCentre.ForeColor = System.Drawing.Color.Silver
        Me.TxtCostCentre.InlineText = "Enter Cost Centre Name"
        Me.TxtCostCentre.IsNegativeAllowed = False
        Me.TxtCostCentre.Location = New System.Drawing.Point(3, 36)
        Me.TxtCostCentre.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtCostCentre.MaxLength = 50
        Me.TxtCostCentre.MaxLines = 0R
        Me.TxtCostCentre.MaxValue = 0R
        Me.TxtCostCentre.MinValue = 0R
        Me.TxtCostCentre.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtCostCentre.Name = "TxtCostCentre"
        Me.TxtCostCentre.ShowSearchButton = False
        Me.TxtCostCentre.Size = New System.Drawing.Size(591, 30)
        Me.TxtCostCentre.SuppressNavigation = False
        Me.TxtCostCentre.TabIndex = 1
        Me.TxtCostCentre.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'lblDescription3
        '
        Me.lblDescription3.AutoSize = True
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.lblDescription3, 2)
        Me.lblDescription3.DisableRightButtonSwap = False
        Me.lblDescription3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDescription3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription3.Location = New System.Drawing.Point(3, 267)
        Me.lblDescription3.Name = "lblDescription3"
        Me.lblDescription3.SecondaryText = Nothing
        Me.lblDescription3.Size = New System.Drawing.Size(591, 23)
        Me.lblDescription3.TabIndex = 7
        Me.lblDescription3.Text = "Description3 : "
        '
        'TxtDescription3
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TxtDescription3, 2)
        Me.TxtDescription3.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.TxtDescription3.DecimalPlaces = 0
        Me.TxtDescription3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtDescription3.FocusBackColor = System.Drawing.Color.White
        Me.TxtDescription3.FocusForeColor = System.Drawing.Color.Black
        Me.TxtDescription3.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtDescription3.ForeColor = System.Drawing.Color.Silver
        Me.TxtDescription3.InlineText = "Enter Description About The CostCentre"
        Me.TxtDescription3.IsNegativeAllowed = False
        Me.TxtDescription3.Location = New System.Drawing.Point(3, 294)
        Me.TxtDescription3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtDescription3.MaxLength = 500
        Me.TxtDescription3.MaxLines = 0R
        Me.TxtDescription3.MaxValue = 0R
        Me.TxtDescription3.MinValue = 0R
        Me.TxtDescription3.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtDescription3.Name = "TxtDescription3"
        Me.TxtDescription3.ShowSearchButton = False
        Me.TxtDescription3.Size = New System.Drawing.Size(591, 30)
        Me.TxtDescription3.SuppressNavigation = False
        Me.TxtDescription3.TabIndex = 4
        Me.TxtDescription3.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'lblCostCenter
        '
        Me.lblCostCenter.AutoSize = True
        Me.lblCostCenter.DisableRightButtonSwap = False
        Me.lblCostCenter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostCenter.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCostCenter.Location = New System.Drawing.Point(3, 9)
        Me.lblCostCenter.Name = "lblCostCenter"
        Me.lblCostCenter.SecondaryText = Nothing
        Me.lblCostCenter.Size = New System.Drawing.Size(292, 23)
        Me.lblCostCenter.TabIndex = 0
        Me.lblCostCenter.Text = "Cost Centre Name : "
        '
        'lblDescription1
        '
        Me.lblDescription1.AutoSize = True
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.lblDescription1, 2)
        Me.lblDescription1.DisableRightButtonSwap = False
        Me.lblDescription1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDescription1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription1.Location = New System.Drawing.Point(3, 95)
        Me.lblDescription1.Name = "lblDescription1"
        Me.lblDescription1.SecondaryText = Nothing
        Me.lblDescription1.Size = New System.Drawing.Size(591, 23)
        Me.lblDescription1.TabIndex = 3
        Me.lblDescription1.Text = "Description1 : "
        '
        'TxtDescription2
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TxtDescription2, 2)
        Me.TxtDescription2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.TxtDescription2.DecimalPlaces = 0
        Me.TxtDescription2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtDescription2.FocusBackColor = System.Drawing.Color.White
        Me.TxtDescription2.FocusForeColor = System.Drawing.Color.Black
        Me.TxtDescription2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtDescription2.ForeColor = System.Drawing.Color.Silver
        Me.TxtDescription2.InlineText = "Enter Description About The CostCentre"
        Me.TxtDescription2.IsNegativeAllowed = False
        Me.TxtDescription2.Location = New System.Drawing.Point(3, 208)
        Me.TxtDescription2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtDescription2.MaxLength = 500
        Me.TxtDescription2.MaxLines = 0R
        Me.TxtDescription2.MaxValue = 0R
        Me.TxtDescription2.MinValue = 0R
        Me.TxtDescription2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtDescription2.Name = "TxtDescription2"
        Me.TxtDescription2.ShowSearchButton = False
        Me.TxtDescription2.Size = New System.Drawing.Size(591, 30)
        Me.TxtDescription2.SuppressNavigation = False
        Me.TxtDescription2.TabIndex = 3
        Me.TxtDescription2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'TxtDescription1
        '
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TxtDescription1, 2)
        Me.TxtDescription1.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Text
        Me.TxtDescription1.DecimalPlaces = 0
        Me.TxtDescription1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtDescription1.FocusBackColor = System.Drawing.Color.White
        Me.TxtDescription1.FocusForeColor = System.Drawing.Color.Black
        Me.TxtDescription1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtDescription1.ForeColor = System.Drawing.Color.Silver
        Me.TxtDescription1.InlineText = "Enter Description About The CostCentre"
        Me.TxtDescription1.IsNegativeAllowed = False
        Me.TxtDescription1.Location = New System.Drawing.Point(3, 122)
        Me.TxtDescription1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TxtDescription1.MaxLength = 500
        Me.TxtDescription1.MaxLines = 0R
        Me.TxtDescription1.MaxValue = 0R
        Me.TxtDescription1.MinValue = 0R
        Me.TxtDescription1.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtDescription1.Name = "TxtDescription1"
        Me.TxtDescription1.ShowSearchButton = False
        Me.TxtDescription1.Size = New System.Drawing.Size(591, 30)
        Me.TxtDescription1.SuppressNavigation = False
        Me.TxtDescription1.TabIndex = 2
        Me.TxtDescription1.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'lblDescription2
        '
        Me.lblDescription2.AutoSize = True
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.lblDescription2, 2)
        Me.lblDescription2.DisableRightButtonSwap = False
        Me.lblDescription2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblDescription2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription2.Location = New System.Drawing.Point(3, 181)
        Me.lblDescription2.Name = "lblDescription2"
        Me.lblDescription2.SecondaryText = Nothing
        Me.lblDescription2.Size = New System.Drawing.Size(591, 23)
        Me.lblDescription2.TabIndex = 6
        Me.lblDescription2.Text = "Description2  : "
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = My.Resources.Resources.search21
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(557, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(37, 26)
        Me.btnSearch.TabIndex = 12
        Me.btnSearch.TabStop = False
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelCust1.SetColumnSpan(Me.TableLayoutPanelDCS1, 2)
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cmdSave, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnClose, 1, 0)
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(3, 347)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 1
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(274, 50)
        Me.TableLayoutPanelDCS1.TabIndex = 13
        '
        'cmdSave
        '
        Me.cmdSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Image = My.Resources.Resources.save211
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(3, 4)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(131, 42)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "&Save [F5]"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(140, 4)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(131, 42)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmCostCentre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(597, 410)
        Me.Controls.Add(Me.TableLayoutPanelCust1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmCostCentre"
        Me.Text = "Cost Centre"
        Me.TableLayoutPanelCust1.ResumeLayout(False)
        Me.TableLayoutPanelCust1.PerformLayout()
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TxtDescription3 As DCSCustomControls.TextBoxDCS
    Friend WithEvents TxtCostCentre As DCSCustomControls.TextBoxDCS
    Friend WithEvents TxtDescription1 As DCSCustomControls.TextBoxDCS
    Friend WithEvents TxtDescription2 As DCSCustomControls.TextBoxDCS
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanelCust1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblDescription3 As DCSCustomControls.LabelDCS
    Friend WithEvents lblDescription2 As DCSCustomControls.LabelDCS
    Friend WithEvents lblCostCenter As DCSCustomControls.LabelDCS
    Friend WithEvents lblDescription1 As DCSCustomControls.LabelDCS
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
