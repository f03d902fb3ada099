Imports InventoryBiz
Partial Class frmReportDesigner
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuDesigner = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportDesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportDesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblRuler = New DCSCustomControls.LabelDCS()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlBody = New ReportPanelDCS(Me.components)
        Me.pnlPageFooter = New ReportPanelDCS(Me.components)
        Me.txtPoweredBy = New ReportTextBoxDCS(Me.components)
        Me.pnlPageHeader = New ReportPanelDCS(Me.components)
        Me.pnlProperties = New ReportPanelDCS(Me.components)
        Me.tab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblHeader = New DCSCustomControls.LabelDCS()
        Me.chkHeader = New DCSCustomControls.CheckedListBoxDCS()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkFields = New DCSCustomControls.CheckedListBoxDCS()
        Me.lblItemFields = New DCSCustomControls.LabelDCS()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkFooter = New DCSCustomControls.CheckedListBoxDCS()
        Me.chkTotalFields = New DCSCustomControls.CheckedListBoxDCS()
        Me.lblTotalFields = New DCSCustomControls.LabelDCS()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgvSettings = New System.Windows.Forms.DataGridView()
        Me.picTemp = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlPageFooter.SuspendLayout()
        Me.pnlProperties.SuspendLayout()
        Me.tab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowMerge = False
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDesigner, Me.mnuSave, Me.mnuPreview, Me.ExportImportToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(938, 48)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "Designer"
        '
        'mnuDesigner
        '
        Me.mnuDesigner.Image = My.Resources.Resources.save_Small
        Me.mnuDesigner.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuDesigner.Name = "mnuDesigner"
        Me.mnuDesigner.Size = New System.Drawing.Size(105, 44)
        Me.mnuDesigner.Text = "Designer"
        '
        'mnuSave
        '
        Me.mnuSave.Image = My.Resources.Resources.save_Small
        Me.mnuSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(83, 44)
        Me.mnuSave.Text = "Save"
        '
        'mnuPreview
        '
        Me.mnuPreview.Image = My.Resources.Resources.show
        Me.mnuPreview.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(90, 44)
        Me.mnuPreview.Text = "Preview"
        '
        'ExportImportToolStripMenuItem
        '
        Me.ExportImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportDesignToolStripMenuItem, Me.ImportDesignToolStripMenuItem})
        Me.ExportImportToolStripMenuItem.Image = My.Resources.Resources.Export_Import
        Me.ExportImportToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExportImportToolStripMenuItem.Name = "ExportImportToolStripMenuItem"
        Me.ExportImportToolStripMenuItem.Size = New System.Drawing.Size(144, 44)
        Me.ExportImportToolStripMenuItem.Text = "Export && Import"
        '
        'ExportDesignToolStripMenuItem
        '
        Me.ExportDesignToolStripMenuItem.Image = My.Resources.Resources.export
        Me.ExportDesignToolStripMenuItem.Name = "ExportDesignToolStripMenuItem"
        Me.ExportDesignToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ExportDesignToolStripMenuItem.Text = "Export Design"
        '
        'ImportDesignToolStripMenuItem
        '
        Me.ImportDesignToolStripMenuItem.Image = My.Resources.Resources.import
        Me.ImportDesignToolStripMenuItem.Name = "ImportDesignToolStripMenuItem"
        Me.ImportDesignToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ImportDesignToolStripMenuItem.Text = "Import Design"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Image = My.Resources.Resources.save_as_small
        Me.SaveAsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(99, 44)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Image = My.Resources.Resources.close21
        Me.CloseToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(88, 44)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'lblRuler
        '
        Me.lblRuler.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRuler.DisableRightButtonSwap = False
        Me.lblRuler.Location = New System.Drawing.Point(251, 48)
        Me.lblRuler.Name = "lblRuler"
        Me.lblRuler.SecondaryText = Nothing
        Me.lblRuler.Size = New System.Drawing.Size(675, 9)
        Me.lblRuler.TabIndex = 53
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlBody)
        Me.pnlMain.Controls.Add(Me.pnlPageFooter)
        Me.pnlMain.Controls.Add(Me.pnlPageHeader)
        Me.pnlMain.Location = New System.Drawing.Point(253, 60)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(672, 340)
        Me.pnlMain.TabIndex = 54
        '
        'pnlBody
        '
        Me.pnlBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBody.BottomBorder = False
        Me.pnlBody.IsBarcode = False
        Me.pnlBody.IsBox = False
        Me.pnlBody.IsImage = False
        Me.pnlBody.LeftBorder = False
        Me.pnlBody.Location = New System.Drawing.Point(0, 132)
        Me.pnlBody.Multiline = False
        Me.pnlBody.Name = "pnlBody"
        Me.pnlBody.RightBorder = False
        Me.pnlBody.Size = New System.Drawing.Size(671, 33)
        Me.pnlBody.TabIndex = 54
        Me.pnlBody.TextAlign = System.Drawing.StringAlignment.Near
        Me.pnlBody.TopBorder = False
        '
        'pnlPageFooter
        '
        Me.pnlPageFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPageFooter.BottomBorder = False
        Me.pnlPageFooter.Controls.Add(Me.txtPoweredBy)
        Me.pnlPageFooter.IsBarcode = False
        Me.pnlPageFooter.IsBox = False
        Me.pnlPageFooter.IsImage = False
        Me.pnlPageFooter.LeftBorder = False
        Me.pnlPageFooter.Location = New System.Drawing.Point(0, 166)
        Me.pnlPageFooter.Multiline = False
        Me.pnlPageFooter.Name = "pnlPageFooter"
        Me.pnlPageFooter.RightBorder = False
        Me.pnlPageFooter.Size = New System.Drawing.Size(671, 56)
        Me.pnlPageFooter.TabIndex = 53
        Me.pnlPageFooter.TextAlign = System.Drawing.StringAlignment.Near
        Me.pnlPageFooter.TopBorder = False
        '
        'txtPoweredBy
        '
        Me.txtPoweredBy.BackColor = System.Drawing.Color.White
        Me.txtPoweredBy.BottomBorder = False
        Me.txtPoweredBy.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoweredBy.IsBarcode = False
        Me.txtPoweredBy.IsBox = False
        Me.txtPoweredBy.IsImage = False
        Me.txtPoweredBy.LeftBorder = False
        Me.txtPoweredBy.Location = New System.Drawing.Point(1, 34)
        Me.txtPoweredBy.Name = "txtPoweredBy"
        Me.txtPoweredBy.ReadOnly = True
        Me.txtPoweredBy.RightBorder = False
        Me.txtPoweredBy.Size = New System.Drawing.Size(134, 17)
        Me.txtPoweredBy.TabIndex = 31
        Me.txtPoweredBy.Text = "Powered by www.vendor.example"
        Me.txtPoweredBy.TextBoxFunctions = Nothing
        Me.txtPoweredBy.TextBoxValue = Nothing
        Me.txtPoweredBy.TopBorder = False
        '
        'pnlPageHeader
        '
        Me.pnlPageHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPageHeader.BottomBorder = False
        Me.pnlPageHeader.IsBarcode = False
        Me.pnlPageHeader.IsBox = False
        Me.pnlPageHeader.IsImage = False
        Me.pnlPageHeader.LeftBorder = False
        Me.pnlPageHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlPageHeader.Multiline = False
        Me.pnlPageHeader.Name = "pnlPageHeader"
        Me.pnlPageHeader.RightBorder = False
        Me.pnlPageHeader.Size = New System.Drawing.Size(671, 131)
        Me.pnlPageHeader.TabIndex = 52
        Me.pnlPageHeader.TextAlign = System.Drawing.StringAlignment.Near
        Me.pnlPageHeader.TopBorder = False
        '
        'pnlProperties
        '
        Me.pnlProperties.BackColor = System.Drawing.Color.White
        Me.pnlProperties.BottomBorder = False
        Me.pnlProperties.Controls.Add(Me.tab)
        Me.pnlProperties.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlProperties.IsBarcode = False
        Me.pnlProperties.IsBox = False
        Me.pnlProperties.IsImage = False
        Me.pnlProperties.LeftBorder = False
        Me.pnlProperties.Location = New System.Drawing.Point(0, 48)
        Me.pnlProperties.Multiline = False
        Me.pnlProperties.Name = "pnlProperties"
        Me.pnlProperties.RightBorder = False
        Me.pnlProperties.Size = New System.Drawing.Size(246, 372)
        Me.pnlProperties.TabIndex = 52
        Me.pnlProperties.TextAlign = System.Drawing.StringAlignment.Near
        Me.pnlProperties.TopBorder = False
        '
        'tab
        '
        Me.tab.Controls.Add(Me.TabPage1)
        Me.tab.Controls.Add(Me.TabPage2)
        Me.tab.Controls.Add(Me.TabPage3)
        Me.tab.Controls.Add(Me.TabPage4)
        Me.tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab.Location = New System.Drawing.Point(0, 0)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.Size = New System.Drawing.Size(246, 372)
        Me.tab.TabIndex = 55
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblHeader)
        Me.TabPage1.Controls.Add(Me.chkHeader)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(238, 346)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Header"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.DisableRightButtonSwap = False
        Me.lblHeader.Location = New System.Drawing.Point(3, 3)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.SecondaryText = Nothing
        Me.lblHeader.Size = New System.Drawing.Size(45, 13)
        Me.lblHeader.TabIndex = 58
        Me.lblHeader.Text = "Header:"
        '
        'chkHeader
        '
        Me.chkHeader.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkHeader.CheckOnClick = True
        Me.chkHeader.FocusBackColor = System.Drawing.Color.White
        Me.chkHeader.FocusForeColor = System.Drawing.Color.Black
        Me.chkHeader.FormattingEnabled = True
        Me.chkHeader.IntegralHeight = False
        Me.chkHeader.Location = New System.Drawing.Point(0, 19)
        Me.chkHeader.Name = "chkHeader"
        Me.chkHeader.Size = New System.Drawing.Size(238, 321)
        Me.chkHeader.StrictItemSelect = False
        Me.chkHeader.TabIndex = 57
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkFields)
        Me.TabPage2.Controls.Add(Me.lblItemFields)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(238, 346)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Item"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkFields
        '
        Me.chkFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFields.CheckOnClick = True
        Me.chkFields.FocusBackColor = System.Drawing.Color.White
        Me.chkFields.FocusForeColor = System.Drawing.Color.Black
        Me.chkFields.FormattingEnabled = True
        Me.chkFields.IntegralHeight = False
        Me.chkFields.Location = New System.Drawing.Point(0, 19)
        Me.chkFields.Name = "chkFields"
        Me.chkFields.Size = New System.Drawing.Size(238, 324)
        Me.chkFields.StrictItemSelect = False
        Me.chkFields.TabIndex = 55
        '
        'lblItemFields
        '
        Me.lblItemFields.AutoSize = True
        Me.lblItemFields.DisableRightButtonSwap = False
        Me.lblItemFields.Location = New System.Drawing.Point(3, 3)
        Me.lblItemFields.Name = "lblItemFields"
        Me.lblItemFields.SecondaryText = Nothing
        Me.lblItemFields.Size = New System.Drawing.Size(60, 13)
        Me.lblItemFields.TabIndex = 54
        Me.lblItemFields.Text = "Item Fields:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.chkFooter)
        Me.TabPage3.Controls.Add(Me.chkTotalFields)
        Me.TabPage3.Controls.Add(Me.lblTotalFields)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(238, 346)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Footer"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'chkFooter
        '
        Me.chkFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFooter.CheckOnClick = True
        Me.chkFooter.FocusBackColor = System.Drawing.Color.White
        Me.chkFooter.FocusForeColor = System.Drawing.Color.Black
        Me.chkFooter.FormattingEnabled = True
        Me.chkFooter.IntegralHeight = False
        Me.chkFooter.Location = New System.Drawing.Point(0, 195)
        Me.chkFooter.Name = "chkFooter"
        Me.chkFooter.Size = New System.Drawing.Size(238, 152)
        Me.chkFooter.StrictItemSelect = False
        Me.chkFooter.TabIndex = 57
        '
        'chkTotalFields
        '
        Me.chkTotalFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTotalFields.CheckOnClick = True
        Me.chkTotalFields.FocusBackColor = System.Drawing.Color.White
        Me.chkTotalFields.FocusForeColor = System.Drawing.Color.Black
        Me.chkTotalFields.FormattingEnabled = True
        Me.chkTotalFields.IntegralHeight = False
        Me.chkTotalFields.Location = New System.Drawing.Point(0, 19)
        Me.chkTotalFields.Name = "chkTotalFields"
        Me.chkTotalFields.Size = New System.Drawing.Size(238, 173)
        Me.chkTotalFields.StrictItemSelect = False
        Me.chkTotalFields.TabIndex = 56
        '
        'lblTotalFields
        '
        Me.lblTotalFields.AutoSize = True
        Me.lblTotalFields.DisableRightButtonSwap = False
        Me.lblTotalFields.Location = New System.Drawing.Point(3, 3)
        Me.lblTotalFields.Name = "lblTotalFields"
        Me.lblTotalFields.SecondaryText = Nothing
        Me.lblTotalFields.Size = New System.Drawing.Size(34, 13)
        Me.lblTotalFields.TabIndex = 55
        Me.lblTotalFields.Text = "Total:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgvSettings)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(238, 346)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Settings"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgvSettings
        '
        Me.dgvSettings.AllowUserToAddRows = False
        Me.dgvSettings.AllowUserToDeleteRows = False
        Me.dgvSettings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSettings.Location = New System.Drawing.Point(3, 3)
        Me.dgvSettings.Name = "dgvSettings"
        Me.dgvSettings.Size = New System.Drawing.Size(232, 340)
        Me.dgvSettings.TabIndex = 0
        '
        'picTemp
        '
        Me.picTemp.Location = New System.Drawing.Point(672, 20)
        Me.picTemp.Name = "picTemp"
        Me.picTemp.Size = New System.Drawing.Size(75, 27)
        Me.picTemp.TabIndex = 55
        Me.picTemp.TabStop = False
        Me.picTemp.Visible = False
        '
        'frmReportDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(938, 420)
        Me.Controls.Add(Me.picTemp)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.lblRuler)
        Me.Controls.Add(Me.pnlProperties)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmReportDesigner"
        Me.Text = "9"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlPageFooter.ResumeLayout(False)
        Me.pnlPageFooter.PerformLayout()
        Me.pnlProperties.ResumeLayout(False)
        Me.tab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
