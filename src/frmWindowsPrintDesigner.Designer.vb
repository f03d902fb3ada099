<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmWindowsPrintDesigner
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tlpSettings = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblScheme = New DCSCustomControls.LabelDCS()
        Me.txtScheme = New DCSCustomControls.TextBoxDCS()
        Me.lblPaperWidth = New DCSCustomControls.LabelDCS()
        Me.txtPaperWidth = New DCSCustomControls.TextBoxDCS()
        Me.lblPaperHeight = New DCSCustomControls.LabelDCS()
        Me.txtPaperHeight = New DCSCustomControls.TextBoxDCS()
        Me.lblItemsPerPage = New DCSCustomControls.LabelDCS()
        Me.txtItemsPerPage = New DCSCustomControls.TextBoxDCS()
        Me.lblItemTop = New DCSCustomControls.LabelDCS()
        Me.txtItemTop = New DCSCustomControls.TextBoxDCS()
        Me.lblRowHeight = New DCSCustomControls.LabelDCS()
        Me.txtRowHeight = New DCSCustomControls.TextBoxDCS()
        Me.lblPrinter = New DCSCustomControls.LabelDCS()
        Me.cmbPrinter = New DCSCustomControls.ComboBoxDCS()
        Me.lblSection = New DCSCustomControls.LabelDCS()
        Me.cmbSection = New DCSCustomControls.ComboBoxDCS()
        Me.chkShowSerialNo = New System.Windows.Forms.CheckBox()
        Me.chkShowDescription = New System.Windows.Forms.CheckBox()
        Me.chkDontSplit = New System.Windows.Forms.CheckBox()
        Me.lblItemNameWidth = New DCSCustomControls.LabelDCS()
        Me.txtItemNameWidth = New DCSCustomControls.TextBoxDCS()
        Me.flpButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.lstFields = New DCSCustomControls.ListBoxDCS()
        Me.splMain = New System.Windows.Forms.SplitContainer()
        Me.pnlPage = New System.Windows.Forms.Panel()
        Me.picPaper = New System.Windows.Forms.PictureBox()
        Me.dgvFields = New System.Windows.Forms.DataGridView()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.tlpSettings.SuspendLayout()
        Me.flpButtons.SuspendLayout()
        Me.pnlPage.SuspendLayout()
        CType(Me.splMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPaper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpSettings
        '
        Me.tlpSettings.ColumnCount = 8
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpSettings.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpSettings.Controls.Add(Me.lblScheme, 0, 0)
        Me.tlpSettings.Controls.Add(Me.txtScheme, 0, 1)
        Me.tlpSettings.Controls.Add(Me.lblPaperWidth, 1, 0)
        Me.tlpSettings.Controls.Add(Me.txtPaperWidth, 1, 1)
        Me.tlpSettings.Controls.Add(Me.lblPaperHeight, 2, 0)
        Me.tlpSettings.Controls.Add(Me.txtPaperHeight, 2, 1)
        Me.tlpSettings.Controls.Add(Me.lblItemsPerPage, 3, 0)
        Me.tlpSettings.Controls.Add(Me.txtItemsPerPage, 3, 1)
        Me.tlpSettings.Controls.Add(Me.lblItemTop, 4, 0)
        Me.tlpSettings.Controls.Add(Me.txtItemTop, 4, 1)
        Me.tlpSettings.Controls.Add(Me.lblRowHeight, 5, 0)
        Me.tlpSettings.Controls.Add(Me.txtRowHeight, 5, 1)
        Me.tlpSettings.Controls.Add(Me.lblPrinter, 6, 0)
        Me.tlpSettings.Controls.Add(Me.cmbPrinter, 6, 1)
        Me.tlpSettings.Controls.Add(Me.lblSection, 7, 0)
        Me.tlpSettings.Controls.Add(Me.cmbSection, 7, 1)
        Me.tlpSettings.Controls.Add(Me.chkShowSerialNo, 0, 2)
        Me.tlpSettings.Controls.Add(Me.chkShowDescription, 1, 2)
        Me.tlpSettings.Controls.Add(Me.chkDontSplit, 2, 2)
        Me.tlpSettings.SetColumnSpan(Me.chkDontSplit, 2)
        Me.tlpSettings.Controls.Add(Me.lblItemNameWidth, 4, 2)
        Me.tlpSettings.Controls.Add(Me.txtItemNameWidth, 5, 2)
        Me.tlpSettings.RowCount = 3
        Me.tlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpSettings.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpSettings.Name = "tlpSettings"
        Me.tlpSettings.Size = New System.Drawing.Size(984, 84)
        Me.tlpSettings.TabIndex = 0
        '
        'lblScheme
        '
        Me.lblScheme.AutoSize = True
        Me.lblScheme.DisableRightButtonSwap = False
        Me.lblScheme.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblScheme.Name = "lblScheme"
        Me.lblScheme.SecondaryText = Nothing
        Me.lblScheme.Text = "Print Scheme"
        Me.lblScheme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblScheme.TabIndex = 1
        '
        'txtScheme
        '
        Me.txtScheme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtScheme.FocusBackColor = System.Drawing.Color.White
        Me.txtScheme.FocusForeColor = System.Drawing.Color.Black
        Me.txtScheme.Name = "txtScheme"
        Me.txtScheme.ReadOnly = True
        Me.txtScheme.TabIndex = 2
        '
        'lblPaperWidth
        '
        Me.lblPaperWidth.AutoSize = True
        Me.lblPaperWidth.DisableRightButtonSwap = False
        Me.lblPaperWidth.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPaperWidth.Name = "lblPaperWidth"
        Me.lblPaperWidth.SecondaryText = Nothing
        Me.lblPaperWidth.Text = "Paper Width (inch)"
        Me.lblPaperWidth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPaperWidth.TabIndex = 3
        '
        'txtPaperWidth
        '
        Me.txtPaperWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPaperWidth.FocusBackColor = System.Drawing.Color.White
        Me.txtPaperWidth.FocusForeColor = System.Drawing.Color.Black
        Me.txtPaperWidth.Name = "txtPaperWidth"
        Me.txtPaperWidth.TabIndex = 4
        '
        'lblPaperHeight
        '
        Me.lblPaperHeight.AutoSize = True
        Me.lblPaperHeight.DisableRightButtonSwap = False
        Me.lblPaperHeight.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPaperHeight.Name = "lblPaperHeight"
        Me.lblPaperHeight.SecondaryText = Nothing
        Me.lblPaperHeight.Text = "Paper Height (inch)"
        Me.lblPaperHeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPaperHeight.TabIndex = 5
        '
        'txtPaperHeight
        '
        Me.txtPaperHeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPaperHeight.FocusBackColor = System.Drawing.Color.White
        Me.txtPaperHeight.FocusForeColor = System.Drawing.Color.Black
        Me.txtPaperHeight.Name = "txtPaperHeight"
        Me.txtPaperHeight.TabIndex = 6
        '
        'lblItemsPerPage
        '
        Me.lblItemsPerPage.AutoSize = True
        Me.lblItemsPerPage.DisableRightButtonSwap = False
        Me.lblItemsPerPage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblItemsPerPage.Name = "lblItemsPerPage"
        Me.lblItemsPerPage.SecondaryText = Nothing
        Me.lblItemsPerPage.Text = "Items Per Page"
        Me.lblItemsPerPage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblItemsPerPage.TabIndex = 7
        '
        'txtItemsPerPage
        '
        Me.txtItemsPerPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemsPerPage.FocusBackColor = System.Drawing.Color.White
        Me.txtItemsPerPage.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemsPerPage.Name = "txtItemsPerPage"
        Me.txtItemsPerPage.TabIndex = 8
        '
        'lblItemTop
        '
        Me.lblItemTop.AutoSize = True
        Me.lblItemTop.DisableRightButtonSwap = False
        Me.lblItemTop.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblItemTop.Name = "lblItemTop"
        Me.lblItemTop.SecondaryText = Nothing
        Me.lblItemTop.Text = "Item Top (1/100 inch)"
        Me.lblItemTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblItemTop.TabIndex = 9
        '
        'txtItemTop
        '
        Me.txtItemTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemTop.FocusBackColor = System.Drawing.Color.White
        Me.txtItemTop.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemTop.Name = "txtItemTop"
        Me.txtItemTop.TabIndex = 10
        '
        'lblRowHeight
        '
        Me.lblRowHeight.AutoSize = True
        Me.lblRowHeight.DisableRightButtonSwap = False
        Me.lblRowHeight.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRowHeight.Name = "lblRowHeight"
        Me.lblRowHeight.SecondaryText = Nothing
        Me.lblRowHeight.Text = "Item Row Height"
        Me.lblRowHeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRowHeight.TabIndex = 11
        '
        'txtRowHeight
        '
        Me.txtRowHeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRowHeight.FocusBackColor = System.Drawing.Color.White
        Me.txtRowHeight.FocusForeColor = System.Drawing.Color.Black
        Me.txtRowHeight.Name = "txtRowHeight"
        Me.txtRowHeight.TabIndex = 12
        '
        'lblPrinter
        '
        Me.lblPrinter.AutoSize = True
        Me.lblPrinter.DisableRightButtonSwap = False
        Me.lblPrinter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPrinter.Name = "lblPrinter"
        Me.lblPrinter.SecondaryText = Nothing
        Me.lblPrinter.Text = "Printer"
        Me.lblPrinter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrinter.TabIndex = 13
        '
        'cmbPrinter
        '
        Me.cmbPrinter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPrinter.FocusBackColor = System.Drawing.Color.White
        Me.cmbPrinter.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPrinter.FormattingEnabled = True
        Me.cmbPrinter.Name = "cmbPrinter"
        Me.cmbPrinter.StrictItemSelect = False
        Me.cmbPrinter.SuppressNavigation = False
        Me.cmbPrinter.TabIndex = 14
        '
        'lblSection
        '
        Me.lblSection.AutoSize = True
        Me.lblSection.DisableRightButtonSwap = False
        Me.lblSection.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSection.Name = "lblSection"
        Me.lblSection.SecondaryText = Nothing
        Me.lblSection.Text = "Section"
        Me.lblSection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSection.TabIndex = 15
        '
        'cmbSection
        '
        Me.cmbSection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbSection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSection.FocusBackColor = System.Drawing.Color.White
        Me.cmbSection.FocusForeColor = System.Drawing.Color.Black
        Me.cmbSection.FormattingEnabled = True
        Me.cmbSection.Name = "cmbSection"
        Me.cmbSection.StrictItemSelect = False
        Me.cmbSection.SuppressNavigation = False
        Me.cmbSection.TabIndex = 16
        '
        'chkShowSerialNo
        '
        Me.chkShowSerialNo.AutoSize = True
        Me.chkShowSerialNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowSerialNo.Name = "chkShowSerialNo"
        Me.chkShowSerialNo.Text = "Show Serial Numbers"
        Me.chkShowSerialNo.TabIndex = 17
        '
        'chkShowDescription
        '
        Me.chkShowDescription.AutoSize = True
        Me.chkShowDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkShowDescription.Name = "chkShowDescription"
        Me.chkShowDescription.Text = "Show Description"
        Me.chkShowDescription.TabIndex = 18
        '
        'chkDontSplit
        '
        Me.chkDontSplit.AutoSize = True
        Me.chkDontSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkDontSplit.Name = "chkDontSplit"
        Me.chkDontSplit.Text = "Don't split an item to the next line"
        Me.chkDontSplit.TabIndex = 19
        '
        'lblItemNameWidth
        '
        Me.lblItemNameWidth.AutoSize = True
        Me.lblItemNameWidth.DisableRightButtonSwap = False
        Me.lblItemNameWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblItemNameWidth.Name = "lblItemNameWidth"
        Me.lblItemNameWidth.SecondaryText = Nothing
        Me.lblItemNameWidth.Text = "Item Name Width"
        Me.lblItemNameWidth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblItemNameWidth.TabIndex = 20
        '
        'txtItemNameWidth
        '
        Me.txtItemNameWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtItemNameWidth.FocusBackColor = System.Drawing.Color.White
        Me.txtItemNameWidth.FocusForeColor = System.Drawing.Color.Black
        Me.txtItemNameWidth.Name = "txtItemNameWidth"
        Me.txtItemNameWidth.TabIndex = 21
        '
        'flpButtons
        '
        Me.flpButtons.Controls.Add(Me.btnClose)
        Me.flpButtons.Controls.Add(Me.btnprint)
        Me.flpButtons.Controls.Add(Me.btnSave)
        Me.flpButtons.Controls.Add(Me.btnRefresh)
        Me.flpButtons.Controls.Add(Me.btnRemove)
        Me.flpButtons.Controls.Add(Me.btnAdd)
        Me.flpButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.flpButtons.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.flpButtons.Name = "flpButtons"
        Me.flpButtons.Size = New System.Drawing.Size(984, 40)
        Me.flpButtons.TabIndex = 22
        '
        'lstFields
        '
        Me.lstFields.Dock = System.Windows.Forms.DockStyle.Left
        Me.lstFields.FocusBackColor = System.Drawing.Color.White
        Me.lstFields.FocusForeColor = System.Drawing.Color.Black
        Me.lstFields.FormattingEnabled = True
        Me.lstFields.Name = "lstFields"
        Me.lstFields.Size = New System.Drawing.Size(180, 400)
        Me.lstFields.StrictItemSelect = False
        Me.lstFields.TabIndex = 23
        '
        'splMain
        '
        Me.splMain.Panel1.Controls.Add(Me.pnlPage)
        Me.splMain.Panel2.Controls.Add(Me.dgvFields)
        Me.splMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splMain.Name = "splMain"
        Me.splMain.Size = New System.Drawing.Size(804, 400)
        Me.splMain.SplitterDistance = 520
        Me.splMain.TabIndex = 24
        '
        'pnlPage
        '
        Me.pnlPage.Controls.Add(Me.picPaper)
        Me.pnlPage.AutoScroll = True
        Me.pnlPage.BackColor = System.Drawing.Color.DarkGray
        Me.pnlPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPage.Name = "pnlPage"
        Me.pnlPage.TabIndex = 25
        '
        'picPaper
        '
        Me.picPaper.BackColor = System.Drawing.Color.White
        Me.picPaper.Location = New System.Drawing.Point(10, 10)
        Me.picPaper.Name = "picPaper"
        Me.picPaper.Size = New System.Drawing.Size(827, 1169)
        Me.picPaper.TabStop = False
        Me.picPaper.TabIndex = 26
        '
        'dgvFields
        '
        Me.dgvFields.AllowUserToAddRows = False
        Me.dgvFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFields.Name = "dgvFields"
        Me.dgvFields.RowHeadersVisible = False
        Me.dgvFields.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFields.TabIndex = 27
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.None
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 32)
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.TabIndex = 28
        '
        'btnprint
        '
        Me.btnprint.Dock = System.Windows.Forms.DockStyle.None
        Me.btnprint.Name = "btnprint"
        Me.btnprint.Size = New System.Drawing.Size(110, 32)
        Me.btnprint.Text = "&Print"
        Me.btnprint.UseVisualStyleBackColor = True
        Me.btnprint.TabIndex = 29
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.None
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 32)
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.TabIndex = 30
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.None
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(110, 32)
        Me.btnRefresh.Text = "Next &Page"
        Me.btnRefresh.UseVisualStyleBackColor = True
        Me.btnRefresh.TabIndex = 31
        '
        'btnRemove
        '
        Me.btnRemove.Dock = System.Windows.Forms.DockStyle.None
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(110, 32)
        Me.btnRemove.Text = "&Remove Field"
        Me.btnRemove.UseVisualStyleBackColor = True
        Me.btnRemove.TabIndex = 32
        '
        'btnAdd
        '
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.None
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(110, 32)
        Me.btnAdd.Text = "&Add Field"
        Me.btnAdd.UseVisualStyleBackColor = True
        Me.btnAdd.TabIndex = 33
        '
        'frmWindowsPrintDesigner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 561)
        Me.Controls.Add(Me.splMain)
        Me.Controls.Add(Me.lstFields)
        Me.Controls.Add(Me.flpButtons)
        Me.Controls.Add(Me.tlpSettings)
        Me.KeyPreview = True
        Me.Name = "frmWindowsPrintDesigner"
        Me.Text = "Windows Print Designer"
        CType(Me.splMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPaper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpSettings.ResumeLayout(False)
        Me.tlpSettings.PerformLayout()
        Me.flpButtons.ResumeLayout(False)
        Me.flpButtons.PerformLayout()
        Me.pnlPage.ResumeLayout(False)
        Me.pnlPage.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents tlpSettings As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents lblScheme As DCSCustomControls.LabelDCS
    Friend WithEvents txtScheme As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblPaperWidth As DCSCustomControls.LabelDCS
    Friend WithEvents txtPaperWidth As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblPaperHeight As DCSCustomControls.LabelDCS
    Friend WithEvents txtPaperHeight As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblItemsPerPage As DCSCustomControls.LabelDCS
    Friend WithEvents txtItemsPerPage As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblItemTop As DCSCustomControls.LabelDCS
    Friend WithEvents txtItemTop As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblRowHeight As DCSCustomControls.LabelDCS
    Friend WithEvents txtRowHeight As DCSCustomControls.TextBoxDCS
    Friend WithEvents lblPrinter As DCSCustomControls.LabelDCS
    Friend WithEvents cmbPrinter As DCSCustomControls.ComboBoxDCS
    Friend WithEvents lblSection As DCSCustomControls.LabelDCS
    Friend WithEvents cmbSection As DCSCustomControls.ComboBoxDCS
    Friend WithEvents chkShowSerialNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowDescription As System.Windows.Forms.CheckBox
    Friend WithEvents chkDontSplit As System.Windows.Forms.CheckBox
    Friend WithEvents lblItemNameWidth As DCSCustomControls.LabelDCS
    Friend WithEvents txtItemNameWidth As DCSCustomControls.TextBoxDCS
    Friend WithEvents flpButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lstFields As DCSCustomControls.ListBoxDCS
    Friend WithEvents splMain As System.Windows.Forms.SplitContainer
    Friend WithEvents pnlPage As System.Windows.Forms.Panel
    Friend WithEvents picPaper As System.Windows.Forms.PictureBox
    Friend WithEvents dgvFields As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
End Class
