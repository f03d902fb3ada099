<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSubwindow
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
        Me.cboSearchType = New DCSCustomControls.ComboBoxDCS()
        Me.txtSearch = New DCSCustomControls.TextBoxDCS()
        Me.Label1 = New DCSCustomControls.LabelDCS()
        Me.lblcaption = New DCSCustomControls.LabelDCS()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.DGVsearch = New System.Windows.Forms.DataGridView()
        Me.lblItemCode = New DCSCustomControls.LabelDCS()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.panelSettings = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.btnapply = New System.Windows.Forms.Button()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.LSTSettings = New DCSCustomControls.CheckedListBoxDCS()
        Me.lblItemName = New DCSCustomControls.LabelDCS()
        Me.btnView = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.lblQoh = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboSearchType
        '
        Me.cboSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchType.FocusBackColor = System.Drawing.Color.White
        Me.cboSearchType.FocusForeColor = System.Drawing.Color.Black
        Me.cboSearchType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Items.AddRange(New Object() {"Anywhere"})
        Me.cboSearchType.Location = New System.Drawing.Point(12, 27)
        Me.cboSearchType.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(130, 29)
        Me.cboSearchType.StrictItemSelect = False
        Me.cboSearchType.SuppressNavigation = False
        Me.cboSearchType.TabIndex = 7
        '
        'txtSearch
        '
        Me.txtSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.StringType
        Me.txtSearch.DecimalPlaces = 0
        Me.txtSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtSearch.InlineText = Nothing
        Me.txtSearch.IsNegativeAllowed = False
        Me.txtSearch.Location = New System.Drawing.Point(148, 27)
        Me.txtSearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.txtSearch.MaxLines = 0.0R
        Me.txtSearch.MaxValue = 0.0R
        Me.txtSearch.MinValue = 0.0R
        Me.txtSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.ShowSearchButton = False
        Me.txtSearch.Size = New System.Drawing.Size(341, 30)
        Me.txtSearch.SuppressNavigation = False
        Me.txtSearch.TabIndex = 0
        Me.txtSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.BlankForm
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.DisableRightButtonSwap = False
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.SecondaryText = Nothing
        Me.Label1.Size = New System.Drawing.Size(121, 23)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Search Criteria"
        '
        'lblcaption
        '
        Me.lblcaption.AutoSize = True
        Me.lblcaption.DisableRightButtonSwap = False
        Me.lblcaption.Location = New System.Drawing.Point(145, 5)
        Me.lblcaption.Name = "lblcaption"
        Me.lblcaption.SecondaryText = Nothing
        Me.lblcaption.Size = New System.Drawing.Size(357, 23)
        Me.lblcaption.TabIndex = 13
        Me.lblcaption.Text = "Item Name   [F8 to refresh window and stock]"
        '
        'btnNew
        '
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Image = My.Resources.Resources.new1
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(558, 5)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(57, 58)
        Me.btnNew.TabIndex = 9
        Me.btnNew.Text = "New"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.edit21
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.Location = New System.Drawing.Point(615, 6)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(57, 58)
        Me.btnEdit.TabIndex = 10
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close3030
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(786, 5)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 58)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'DGVsearch
        '
        Me.DGVsearch.BackgroundColor = System.Drawing.Color.PaleTurquoise
        Me.DGVsearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGVsearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVsearch.Location = New System.Drawing.Point(-1, 106)
        Me.DGVsearch.Margin = New System.Windows.Forms.Padding(3, 7, 3, 7)
        Me.DGVsearch.MinimumSize = New System.Drawing.Size(16, 0)
        Me.DGVsearch.Name = "DGVsearch"
        Me.DGVsearch.ReadOnly = True
        Me.DGVsearch.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVsearch.Size = New System.Drawing.Size(847, 249)
        Me.DGVsearch.TabIndex = 11
        '
        'lblItemCode
        '
        Me.lblItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItemCode.DisableRightButtonSwap = False
        Me.lblItemCode.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemCode.Location = New System.Drawing.Point(12, 57)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.SecondaryText = Nothing
        Me.lblItemCode.Size = New System.Drawing.Size(214, 23)
        Me.lblItemCode.TabIndex = 18
        Me.lblItemCode.Text = "ItemCode"
        Me.lblItemCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSettings
        '
        Me.btnSettings.FlatAppearance.BorderSize = 0
        Me.btnSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSettings.Image = My.Resources.Resources.setting3030
        Me.btnSettings.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSettings.Location = New System.Drawing.Point(750, 5)
        Me.btnSettings.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(36, 58)
        Me.btnSettings.TabIndex = 19
        Me.btnSettings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'panelSettings
        '
        Me.panelSettings.AutoScroll = True
        Me.panelSettings.Controls.Add(Me.cmdClose)
        Me.panelSettings.Controls.Add(Me.btnapply)
        Me.panelSettings.Controls.Add(Me.LabelDCS1)
        Me.panelSettings.Controls.Add(Me.LSTSettings)
        Me.panelSettings.Location = New System.Drawing.Point(555, 62)
        Me.panelSettings.MinimumSize = New System.Drawing.Size(130, 300)
        Me.panelSettings.Name = "panelSettings"
        Me.panelSettings.Size = New System.Drawing.Size(278, 300)
        Me.panelSettings.TabIndex = 20
        Me.panelSettings.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.close_NW
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(133, 263)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(116, 27)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'btnapply
        '
        Me.btnapply.Image = My.Resources.Resources.ok3030
        Me.btnapply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnapply.Location = New System.Drawing.Point(11, 263)
        Me.btnapply.Name = "btnapply"
        Me.btnapply.Size = New System.Drawing.Size(116, 27)
        Me.btnapply.TabIndex = 4
        Me.btnapply.Text = "Apply"
        Me.btnapply.UseVisualStyleBackColor = True
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Location = New System.Drawing.Point(8, 7)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(108, 23)
        Me.LabelDCS1.TabIndex = 3
        Me.LabelDCS1.Text = "FieldsToshow"
        '
        'LSTSettings
        '
        Me.LSTSettings.CheckOnClick = True
        Me.LSTSettings.FocusBackColor = System.Drawing.Color.White
        Me.LSTSettings.FocusForeColor = System.Drawing.Color.Black
        Me.LSTSettings.FormattingEnabled = True
        Me.LSTSettings.Location = New System.Drawing.Point(3, 33)
        Me.LSTSettings.Name = "LSTSettings"
        Me.LSTSettings.Size = New System.Drawing.Size(269, 220)
        Me.LSTSettings.StrictItemSelect = False
        Me.LSTSettings.TabIndex = 2
        '
        'lblItemName
        '
        Me.lblItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblItemName.DisableRightButtonSwap = False
        Me.lblItemName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemName.Location = New System.Drawing.Point(232, 57)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.SecondaryText = Nothing
        Me.lblItemName.Size = New System.Drawing.Size(317, 23)
        Me.lblItemName.TabIndex = 21
        Me.lblItemName.Text = "ItemCode"
        Me.lblItemName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnView
        '
        Me.btnView.FlatAppearance.BorderSize = 0
        Me.btnView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnView.Image = My.Resources.Resources.analysis1
        Me.btnView.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnView.Location = New System.Drawing.Point(672, 6)
        Me.btnView.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(79, 57)
        Me.btnView.TabIndex = 22
        Me.btnView.Text = "Analysis"
        Me.btnView.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnView.UseVisualStyleBackColor = True
        '
        'lblQoh
        '
        Me.lblQoh.BackColor = System.Drawing.Color.Black
        Me.lblQoh.DisableRightButtonSwap = False
        Me.lblQoh.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblQoh.Location = New System.Drawing.Point(496, 27)
        Me.lblQoh.Margin = New System.Windows.Forms.Padding(4)
        Me.lblQoh.Name = "lblQoh"
        Me.lblQoh.SecondaryText = Nothing
        Me.lblQoh.Size = New System.Drawing.Size(53, 26)
        Me.lblQoh.TabIndex = 97
        Me.lblQoh.Text = "0"
        Me.lblQoh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS2
        '
        Me.LabelDCS2.BackColor = System.Drawing.Color.Gray
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS2.ForeColor = System.Drawing.Color.Yellow
        Me.LabelDCS2.Location = New System.Drawing.Point(12, 82)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(537, 17)
        Me.LabelDCS2.TabIndex = 98
        Me.LabelDCS2.Text = "Press ctrl button or click on QTY box to show current qty"
        '
        'frmSubwindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(845, 354)
        Me.Controls.Add(Me.LabelDCS2)
        Me.Controls.Add(Me.lblQoh)
        Me.Controls.Add(Me.lblItemName)
        Me.Controls.Add(Me.panelSettings)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.lblItemCode)
        Me.Controls.Add(Me.DGVsearch)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.cboSearchType)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblcaption)
        Me.Controls.Add(Me.btnView)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmSubwindow"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item View"
        Me.TopMost = True
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSettings.ResumeLayout(False)
        Me.panelSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cboSearchType As DCSCustomControls.ComboBoxDCS
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents DGVsearch As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSettings As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents btnapply As System.Windows.Forms.Button
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents LSTSettings As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents panelSettings As System.Windows.Forms.Panel
    Friend WithEvents Label1 As DCSCustomControls.LabelDCS
    Friend WithEvents lblcaption As DCSCustomControls.LabelDCS
    Friend WithEvents lblItemCode As DCSCustomControls.LabelDCS
    Friend WithEvents lblItemName As DCSCustomControls.LabelDCS
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblQoh As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
End Class
