<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchFast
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchFast))
        Me.tblBottomPanel = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.cboSearchType = New DCSCustomControls.ComboBoxDCS()
        Me.lblSearchCriteria = New DCSCustomControls.LabelDCS()
        Me.lblcaption = New DCSCustomControls.LabelDCS()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnprint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.DGVsearch = New System.Windows.Forms.DataGridView()
        Me.txtSearch2 = New DCSCustomControls.TextBoxDCS()
        Me.tlpBottomPanel = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.btn4 = New System.Windows.Forms.Button()
        Me.lblTotalcount = New DCSCustomControls.LabelDCS()
        Me.LabelDCS2 = New DCSCustomControls.LabelDCS()
        Me.dtpFrom = New DCSCustomControls.DateTimePickerDCS()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.dtpTo = New DCSCustomControls.DateTimePickerDCS()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ppd = New System.Windows.Forms.PrintPreviewDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tblBottomPanel.SuspendLayout()
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpBottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblBottomPanel
        '
        Me.tblBottomPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tblBottomPanel.ColumnCount = 7
        Me.tblBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 118.0!))
        Me.tblBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.tblBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.tblBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.tblBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.tblBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.tblBottomPanel.Controls.Add(Me.btnRefresh, 2, 2)
        Me.tblBottomPanel.Controls.Add(Me.cboSearchType, 0, 1)
        Me.tblBottomPanel.Controls.Add(Me.lblSearchCriteria, 0, 0)
        Me.tblBottomPanel.Controls.Add(Me.lblcaption, 1, 0)
        Me.tblBottomPanel.Controls.Add(Me.btnNew, 2, 0)
        Me.tblBottomPanel.Controls.Add(Me.btnEdit, 3, 0)
        Me.tblBottomPanel.Controls.Add(Me.btnprint, 4, 0)
        Me.tblBottomPanel.Controls.Add(Me.btnClose, 6, 0)
        Me.tblBottomPanel.Controls.Add(Me.btnDelete, 5, 0)
        Me.tblBottomPanel.Controls.Add(Me.DGVsearch, 1, 3)
        Me.tblBottomPanel.Controls.Add(Me.txtSearch2, 1, 1)
        Me.tblBottomPanel.Controls.Add(Me.tlpBottomPanel, 0, 5)
        Me.tblBottomPanel.Controls.Add(Me.LabelDCS2, 0, 2)
        Me.tblBottomPanel.Controls.Add(Me.dtpFrom, 1, 2)
        Me.tblBottomPanel.Controls.Add(Me.LabelDCS1, 0, 3)
        Me.tblBottomPanel.Controls.Add(Me.dtpTo, 1, 3)
        Me.tblBottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblBottomPanel.Location = New System.Drawing.Point(0, 0)
        Me.tblBottomPanel.Margin = New System.Windows.Forms.Padding(23, 26, 23, 26)
        Me.tblBottomPanel.Name = "tblBottomPanel"
        Me.tblBottomPanel.RowCount = 8
        Me.tblBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tblBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tblBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tblBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tblBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tblBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblBottomPanel.Size = New System.Drawing.Size(742, 733)
        Me.tblBottomPanel.TabIndex = 5
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRefresh.FlatAppearance.BorderSize = 0
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Image = My.Resources.Resources.refresh45
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRefresh.Location = New System.Drawing.Point(375, 64)
        Me.btnRefresh.Name = "btnRefresh"
        Me.tblBottomPanel.SetRowSpan(Me.btnRefresh, 2)
        Me.btnRefresh.Size = New System.Drawing.Size(68, 55)
        Me.btnRefresh.TabIndex = 24
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'cboSearchType
        '
        Me.cboSearchType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchType.FocusBackColor = System.Drawing.Color.White
        Me.cboSearchType.FocusForeColor = System.Drawing.Color.Black
        Me.cboSearchType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Items.AddRange(New Object() {"Anywhere"})
        Me.cboSearchType.Location = New System.Drawing.Point(3, 31)
        Me.cboSearchType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(112, 29)
        Me.cboSearchType.StrictItemSelect = False
        Me.cboSearchType.SuppressNavigation = False
        Me.cboSearchType.TabIndex = 4
        '
        'lblSearchCriteria
        '
        Me.lblSearchCriteria.AutoSize = True
        Me.lblSearchCriteria.DisableRightButtonSwap = False
        Me.lblSearchCriteria.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSearchCriteria.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchCriteria.Location = New System.Drawing.Point(3, 0)
        Me.lblSearchCriteria.Name = "lblSearchCriteria"
        Me.lblSearchCriteria.SecondaryText = Nothing
        Me.lblSearchCriteria.Size = New System.Drawing.Size(112, 27)
        Me.lblSearchCriteria.TabIndex = 3
        Me.lblSearchCriteria.Text = "Search Criteria"
        '
        'lblcaption
        '
        Me.lblcaption.AutoSize = True
        Me.lblcaption.DisableRightButtonSwap = False
        Me.lblcaption.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblcaption.Location = New System.Drawing.Point(121, 4)
        Me.lblcaption.Name = "lblcaption"
        Me.lblcaption.SecondaryText = Nothing
        Me.lblcaption.Size = New System.Drawing.Size(248, 23)
        Me.lblcaption.TabIndex = 1
        Me.lblcaption.Text = "Searching Master"
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Image = My.Resources.Resources.new21
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(375, 4)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnNew.Name = "btnNew"
        Me.tblBottomPanel.SetRowSpan(Me.btnNew, 2)
        Me.btnNew.Size = New System.Drawing.Size(68, 53)
        Me.btnNew.TabIndex = 5
        Me.btnNew.Text = "New"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.edit21
        Me.btnEdit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.Location = New System.Drawing.Point(449, 4)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnEdit.Name = "btnEdit"
        Me.tblBottomPanel.SetRowSpan(Me.btnEdit, 2)
        Me.btnEdit.Size = New System.Drawing.Size(68, 53)
        Me.btnEdit.TabIndex = 6
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnprint
        '
        Me.btnprint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnprint.FlatAppearance.BorderSize = 0
        Me.btnprint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnprint.Image = My.Resources.Resources.excel1
        Me.btnprint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnprint.Location = New System.Drawing.Point(523, 4)
        Me.btnprint.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnprint.Name = "btnprint"
        Me.tblBottomPanel.SetRowSpan(Me.btnprint, 2)
        Me.btnprint.Size = New System.Drawing.Size(68, 53)
        Me.btnprint.TabIndex = 7
        Me.btnprint.Text = "Excel"
        Me.btnprint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnprint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Image = My.Resources.Resources.close_NW
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(671, 4)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnClose.Name = "btnClose"
        Me.tblBottomPanel.SetRowSpan(Me.btnClose, 2)
        Me.btnClose.Size = New System.Drawing.Size(68, 53)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = My.Resources.Resources.delete3030
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.Location = New System.Drawing.Point(597, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.tblBottomPanel.SetRowSpan(Me.btnDelete, 2)
        Me.btnDelete.Size = New System.Drawing.Size(68, 55)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'DGVsearch
        '
        Me.DGVsearch.AllowUserToAddRows = False
        Me.DGVsearch.BackgroundColor = System.Drawing.Color.PaleTurquoise
        Me.DGVsearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGVsearch.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblBottomPanel.SetColumnSpan(Me.DGVsearch, 7)
        Me.DGVsearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVsearch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGVsearch.Location = New System.Drawing.Point(3, 127)
        Me.DGVsearch.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.DGVsearch.MinimumSize = New System.Drawing.Size(14, 0)
        Me.DGVsearch.MultiSelect = False
        Me.DGVsearch.Name = "DGVsearch"
        Me.DGVsearch.ReadOnly = True
        Me.DGVsearch.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVsearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVsearch.Size = New System.Drawing.Size(736, 511)
        Me.DGVsearch.TabIndex = 11
        '
        'txtSearch2
        '
        Me.txtSearch2.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.DecimalOnly
        Me.txtSearch2.DecimalPlaces = 0
        Me.txtSearch2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch2.FocusBackColor = System.Drawing.Color.White
        Me.txtSearch2.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearch2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearch2.ForeColor = System.Drawing.Color.Silver
        Me.txtSearch2.InlineText = Nothing
        Me.txtSearch2.IsNegativeAllowed = False
        Me.txtSearch2.Location = New System.Drawing.Point(121, 30)
        Me.txtSearch2.MaxLines = 0R
        Me.txtSearch2.MaxValue = 0R
        Me.txtSearch2.MinValue = 0R
        Me.txtSearch2.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearch2.Name = "txtSearch2"
        Me.txtSearch2.ShowSearchButton = False
        Me.txtSearch2.Size = New System.Drawing.Size(248, 30)
        Me.txtSearch2.SuppressNavigation = False
        Me.txtSearch2.TabIndex = 2
        Me.txtSearch2.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Formatted
        '
        'tlpBottomPanel
        '
        Me.tlpBottomPanel.ColumnCount = 5
        Me.tblBottomPanel.SetColumnSpan(Me.tlpBottomPanel, 7)
        Me.tlpBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpBottomPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 280.0!))
        Me.tlpBottomPanel.Controls.Add(Me.btn1, 0, 0)
        Me.tlpBottomPanel.Controls.Add(Me.btn2, 1, 0)
        Me.tlpBottomPanel.Controls.Add(Me.btn3, 2, 0)
        Me.tlpBottomPanel.Controls.Add(Me.btn4, 3, 0)
        Me.tlpBottomPanel.Controls.Add(Me.lblTotalcount, 4, 0)
        Me.tlpBottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBottomPanel.Location = New System.Drawing.Point(3, 646)
        Me.tlpBottomPanel.Name = "tlpBottomPanel"
        Me.tlpBottomPanel.RowCount = 1
        Me.tlpBottomPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBottomPanel.Size = New System.Drawing.Size(736, 44)
        Me.tlpBottomPanel.TabIndex = 19
        '
        'btn1
        '
        Me.btn1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn1.Location = New System.Drawing.Point(3, 3)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(108, 38)
        Me.btn1.TabIndex = 16
        Me.btn1.UseVisualStyleBackColor = True
        Me.btn1.Visible = False
        '
        'btn2
        '
        Me.btn2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2.Location = New System.Drawing.Point(117, 3)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(108, 38)
        Me.btn2.TabIndex = 17
        Me.btn2.UseVisualStyleBackColor = True
        Me.btn2.Visible = False
        '
        'btn3
        '
        Me.btn3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3.Location = New System.Drawing.Point(231, 3)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(108, 38)
        Me.btn3.TabIndex = 18
        Me.btn3.UseVisualStyleBackColor = True
        Me.btn3.Visible = False
        '
        'btn4
        '
        Me.btn4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn4.Location = New System.Drawing.Point(345, 3)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(108, 38)
        Me.btn4.TabIndex = 19
        Me.btn4.UseVisualStyleBackColor = True
        Me.btn4.Visible = False
        '
        'lblTotalcount
        '
        Me.lblTotalcount.AutoSize = True
        Me.lblTotalcount.DisableRightButtonSwap = False
        Me.lblTotalcount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTotalcount.Location = New System.Drawing.Point(459, 0)
        Me.lblTotalcount.Name = "lblTotalcount"
        Me.lblTotalcount.SecondaryText = Nothing
        Me.lblTotalcount.Size = New System.Drawing.Size(274, 44)
        Me.lblTotalcount.TabIndex = 20
        Me.lblTotalcount.Text = "000"
        '
        'LabelDCS2
        '
        Me.LabelDCS2.AutoSize = True
        Me.LabelDCS2.DisableRightButtonSwap = False
        Me.LabelDCS2.Location = New System.Drawing.Point(3, 61)
        Me.LabelDCS2.Name = "LabelDCS2"
        Me.LabelDCS2.SecondaryText = Nothing
        Me.LabelDCS2.Size = New System.Drawing.Size(53, 23)
        Me.LabelDCS2.TabIndex = 21
        Me.LabelDCS2.Text = "From:"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFrom.FocusBackColor = System.Drawing.Color.White
        Me.dtpFrom.FocusForeColor = System.Drawing.Color.Black
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(121, 64)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(176, 29)
        Me.dtpFrom.TabIndex = 23
        Me.dtpFrom.Value = New Date(2021, 1, 13, 0, 0, 0, 0)
        Me.dtpFrom.ValueFormatted = New Date(2021, 1, 13, 0, 0, 0, 0)
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 88)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(31, 23)
        Me.LabelDCS1.TabIndex = 20
        Me.LabelDCS1.Text = "To:"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtpTo.FocusBackColor = System.Drawing.Color.White
        Me.dtpTo.FocusForeColor = System.Drawing.Color.Black
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(121, 91)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(177, 29)
        Me.dtpTo.TabIndex = 22
        Me.dtpTo.Value = New Date(2021, 1, 13, 0, 0, 0, 0)
        Me.dtpTo.ValueFormatted = New Date(2021, 1, 13, 0, 0, 0, 0)
        '
        'PrintDocument1
        '
        '
        'ppd
        '
        Me.ppd.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppd.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppd.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppd.Enabled = True
        Me.ppd.Icon = CType(resources.GetObject("ppd.Icon"), System.Drawing.Icon)
        Me.ppd.Name = "ppd"
        Me.ppd.Visible = False
        '
        'frmSearchFast
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(742, 733)
        Me.Controls.Add(Me.tblBottomPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmSearchFast"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "SearchFast"
        Me.tblBottomPanel.ResumeLayout(False)
        Me.tblBottomPanel.PerformLayout()
        CType(Me.DGVsearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpBottomPanel.ResumeLayout(False)
        Me.tlpBottomPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tblBottomPanel As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents txtSearch As DCSCustomControls.TextBoxDCS
    Friend WithEvents cboSearchType As DCSCustomControls.ComboBoxDCS
    Friend WithEvents btnprint As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents ppd As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents lblSearchCriteria As DCSCustomControls.LabelDCS
    Friend WithEvents lblcaption As DCSCustomControls.LabelDCS
    Friend WithEvents DGVsearch As System.Windows.Forms.DataGridView
    Friend WithEvents txtSearch2 As DCSCustomControls.TextBoxDCS
    Friend WithEvents tlpBottomPanel As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents lblTotalcount As DCSCustomControls.LabelDCS
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelDCS2 As DCSCustomControls.LabelDCS
    Friend WithEvents dtpFrom As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents dtpTo As DCSCustomControls.DateTimePickerDCS
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
End Class
