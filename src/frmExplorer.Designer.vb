Partial Class frmExplorer
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExplorer))
        Me.TableLayoutPanel1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblSoftwareType = New DCSCustomControls.LabelDCS()
        Me.tlpExplorermenu = New DCSCustomControls.TableLayoutPanelDCS()
        Me.tlpBUttons = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnShowtrans = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.lsvOPenedWindows = New System.Windows.Forms.ListView()
        Me.Window = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Action = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RefID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tspMain = New System.Windows.Forms.ToolStrip()
        Me.DGVExplorer = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.lblName = New DCSCustomControls.LabelDCS()
        Me.BtnEditView = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblCDKey = New DCSCustomControls.LabelDCS()
        Me.lblAMCTaken = New System.Windows.Forms.Label()
        Me.lblOutstanding = New System.Windows.Forms.Label()
        Me.tlpSearch = New DCSCustomControls.TableLayoutPanelDCS()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblSearch = New DCSCustomControls.LabelDCS()
        Me.txtSearch = New DCSCustomControls.TextBoxDCS()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GrpAMCDtls = New System.Windows.Forms.GroupBox()
        Me.cmbCDKeys = New DCSCustomControls.ComboBoxDCS()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnPayNow = New System.Windows.Forms.Button()
        Me.CmbAmcPeriod = New DCSCustomControls.ComboBoxDCS()
        Me.txtAmcAmt = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tlpExplorermenu.SuspendLayout()
        Me.tlpBUttons.SuspendLayout()
        CType(Me.DGVExplorer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tlpSearch.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpAMCDtls.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 443.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblSoftwareType, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tlpExplorermenu, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanelDCS2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BtnEditView, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GrpAMCDtls, 3, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 260.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 52.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(938, 627)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lblSoftwareType
        '
        Me.lblSoftwareType.AutoSize = True
        Me.lblSoftwareType.DisableRightButtonSwap = False
        Me.lblSoftwareType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSoftwareType.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoftwareType.ForeColor = System.Drawing.Color.DimGray
        Me.lblSoftwareType.Location = New System.Drawing.Point(699, 315)
        Me.lblSoftwareType.Name = "lblSoftwareType"
        Me.lblSoftwareType.SecondaryText = Nothing
        Me.lblSoftwareType.Size = New System.Drawing.Size(236, 260)
        Me.lblSoftwareType.TabIndex = 13
        Me.lblSoftwareType.Text = "PREMIUM"
        Me.lblSoftwareType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSoftwareType.Visible = False
        '
        'tlpExplorermenu
        '
        Me.tlpExplorermenu.BackColor = System.Drawing.Color.Transparent
        Me.tlpExplorermenu.ColumnCount = 2
        Me.tlpExplorermenu.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpExplorermenu.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpExplorermenu.Controls.Add(Me.tlpBUttons, 0, 2)
        Me.tlpExplorermenu.Controls.Add(Me.lsvOPenedWindows, 0, 3)
        Me.tlpExplorermenu.Controls.Add(Me.tspMain, 0, 0)
        Me.tlpExplorermenu.Controls.Add(Me.DGVExplorer, 0, 1)
        Me.tlpExplorermenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpExplorermenu.Location = New System.Drawing.Point(256, 73)
        Me.tlpExplorermenu.Name = "tlpExplorermenu"
        Me.tlpExplorermenu.RowCount = 5
        Me.TableLayoutPanel1.SetRowSpan(Me.tlpExplorermenu, 5)
        Me.tlpExplorermenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpExplorermenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpExplorermenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.tlpExplorermenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 121.0!))
        Me.tlpExplorermenu.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpExplorermenu.Size = New System.Drawing.Size(437, 551)
        Me.tlpExplorermenu.TabIndex = 7
        '
        'tlpBUttons
        '
        Me.tlpBUttons.BackColor = System.Drawing.Color.Transparent
        Me.tlpBUttons.ColumnCount = 3
        Me.tlpExplorermenu.SetColumnSpan(Me.tlpBUttons, 2)
        Me.tlpBUttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.11371!))
        Me.tlpBUttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.77927!))
        Me.tlpBUttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.10702!))
        Me.tlpBUttons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBUttons.Controls.Add(Me.btnShowtrans, 0, 0)
        Me.tlpBUttons.Controls.Add(Me.btnNew, 0, 0)
        Me.tlpBUttons.Controls.Add(Me.btnEdit, 1, 0)
        Me.tlpBUttons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpBUttons.Location = New System.Drawing.Point(3, 353)
        Me.tlpBUttons.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tlpBUttons.Name = "tlpBUttons"
        Me.tlpBUttons.RowCount = 2
        Me.tlpBUttons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBUttons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.tlpBUttons.Size = New System.Drawing.Size(431, 53)
        Me.tlpBUttons.TabIndex = 9
        '
        'btnShowtrans
        '
        Me.btnShowtrans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnShowtrans.FlatAppearance.BorderSize = 0
        Me.btnShowtrans.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btnShowtrans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnShowtrans.Image = CType(resources.GetObject("btnShowtrans.Image"), System.Drawing.Image)
        Me.btnShowtrans.Location = New System.Drawing.Point(150, 4)
        Me.btnShowtrans.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnShowtrans.Name = "btnShowtrans"
        Me.tlpBUttons.SetRowSpan(Me.btnShowtrans, 2)
        Me.btnShowtrans.Size = New System.Drawing.Size(139, 45)
        Me.btnShowtrans.TabIndex = 4
        Me.btnShowtrans.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnShowtrans.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.Location = New System.Drawing.Point(3, 4)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnNew.Name = "btnNew"
        Me.tlpBUttons.SetRowSpan(Me.btnNew, 2)
        Me.btnNew.Size = New System.Drawing.Size(141, 45)
        Me.btnNew.TabIndex = 0
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEdit.FlatAppearance.BorderSize = 0
        Me.btnEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(295, 4)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnEdit.Name = "btnEdit"
        Me.tlpBUttons.SetRowSpan(Me.btnEdit, 2)
        Me.btnEdit.Size = New System.Drawing.Size(133, 45)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'lsvOPenedWindows
        '
        Me.lsvOPenedWindows.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lsvOPenedWindows.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lsvOPenedWindows.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Window, Me.Action, Me.RefID})
        Me.tlpExplorermenu.SetColumnSpan(Me.lsvOPenedWindows, 2)
        Me.lsvOPenedWindows.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvOPenedWindows.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lsvOPenedWindows.HideSelection = False
        Me.lsvOPenedWindows.HotTracking = True
        Me.lsvOPenedWindows.HoverSelection = True
        Me.lsvOPenedWindows.Location = New System.Drawing.Point(3, 413)
        Me.lsvOPenedWindows.Name = "lsvOPenedWindows"
        Me.lsvOPenedWindows.Size = New System.Drawing.Size(431, 115)
        Me.lsvOPenedWindows.SmallImageList = Me.ImageList1
        Me.lsvOPenedWindows.TabIndex = 9
        Me.lsvOPenedWindows.UseCompatibleStateImageBehavior = False
        Me.lsvOPenedWindows.View = System.Windows.Forms.View.Tile
        Me.lsvOPenedWindows.Visible = False
        '
        'Window
        '
        Me.Window.DisplayIndex = 1
        Me.Window.Text = "Window"
        '
        'Action
        '
        Me.Action.DisplayIndex = 0
        Me.Action.Text = "Action"
        '
        'RefID
        '
        Me.RefID.Text = "refID"
        Me.RefID.Width = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Restore.png")
        Me.ImageList1.Images.SetKeyName(1, "mnuwindows.png")
        '
        'tspMain
        '
        Me.tspMain.BackColor = System.Drawing.Color.MediumTurquoise
        Me.tlpExplorermenu.SetColumnSpan(Me.tspMain, 2)
        Me.tspMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tspMain.Location = New System.Drawing.Point(5, 0)
        Me.tspMain.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.tspMain.Name = "tspMain"
        Me.tspMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tspMain.Size = New System.Drawing.Size(427, 1)
        Me.tspMain.TabIndex = 8
        Me.tspMain.Text = "ToolStrip1"
        '
        'DGVExplorer
        '
        Me.DGVExplorer.AllowUserToDeleteRows = False
        Me.DGVExplorer.AllowUserToResizeColumns = False
        Me.DGVExplorer.AllowUserToResizeRows = False
        Me.DGVExplorer.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVExplorer.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVExplorer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tlpExplorermenu.SetColumnSpan(Me.DGVExplorer, 2)
        Me.DGVExplorer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVExplorer.Location = New System.Drawing.Point(3, 4)
        Me.DGVExplorer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DGVExplorer.MinimumSize = New System.Drawing.Size(12, 0)
        Me.DGVExplorer.MultiSelect = False
        Me.DGVExplorer.Name = "DGVExplorer"
        Me.DGVExplorer.ReadOnly = True
        Me.DGVExplorer.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGVExplorer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVExplorer.Size = New System.Drawing.Size(431, 341)
        Me.DGVExplorer.TabIndex = 0
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 1
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.lblName, 0, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(256, 23)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 2
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(437, 44)
        Me.TableLayoutPanelDCS2.TabIndex = 9
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.DisableRightButtonSwap = False
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(3, 0)
        Me.lblName.Name = "lblName"
        Me.TableLayoutPanelDCS2.SetRowSpan(Me.lblName, 2)
        Me.lblName.SecondaryText = Nothing
        Me.lblName.Size = New System.Drawing.Size(431, 44)
        Me.lblName.TabIndex = 7
        Me.lblName.Text = "InventoryBiz Nexera"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnEditView
        '
        Me.BtnEditView.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnEditView.DisableRightButtonSwap = False
        Me.BtnEditView.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEditView.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEditView.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEditView.Location = New System.Drawing.Point(56, 79)
        Me.BtnEditView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 0)
        Me.BtnEditView.Name = "BtnEditView"
        Me.BtnEditView.SecondaryText = Nothing
        Me.BtnEditView.Size = New System.Drawing.Size(152, 36)
        Me.BtnEditView.TabIndex = 2
        Me.BtnEditView.Text = "Dash Board"
        Me.BtnEditView.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblCDKey, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblAMCTaken, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblOutstanding, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.tlpSearch, 0, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(699, 23)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel2, 3)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(236, 134)
        Me.TableLayoutPanel2.TabIndex = 14
        '
        'lblCDKey
        '
        Me.lblCDKey.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblCDKey, 2)
        Me.lblCDKey.DisableRightButtonSwap = False
        Me.lblCDKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCDKey.ForeColor = System.Drawing.Color.DimGray
        Me.lblCDKey.Location = New System.Drawing.Point(3, 0)
        Me.lblCDKey.Name = "lblCDKey"
        Me.lblCDKey.SecondaryText = Nothing
        Me.lblCDKey.Size = New System.Drawing.Size(230, 22)
        Me.lblCDKey.TabIndex = 14
        Me.lblCDKey.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAMCTaken
        '
        Me.lblAMCTaken.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblAMCTaken, 2)
        Me.lblAMCTaken.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblAMCTaken.Location = New System.Drawing.Point(3, 22)
        Me.lblAMCTaken.Name = "lblAMCTaken"
        Me.lblAMCTaken.Size = New System.Drawing.Size(230, 22)
        Me.lblAMCTaken.TabIndex = 13
        Me.lblAMCTaken.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblOutstanding
        '
        Me.lblOutstanding.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.lblOutstanding, 2)
        Me.lblOutstanding.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOutstanding.Location = New System.Drawing.Point(3, 44)
        Me.lblOutstanding.Name = "lblOutstanding"
        Me.lblOutstanding.Size = New System.Drawing.Size(230, 22)
        Me.lblOutstanding.TabIndex = 12
        Me.lblOutstanding.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tlpSearch
        '
        Me.tlpSearch.ColumnCount = 2
        Me.TableLayoutPanel2.SetColumnSpan(Me.tlpSearch, 2)
        Me.tlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.22222!))
        Me.tlpSearch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.77778!))
        Me.tlpSearch.Controls.Add(Me.btnSearch, 1, 0)
        Me.tlpSearch.Controls.Add(Me.lblSearch, 0, 0)
        Me.tlpSearch.Controls.Add(Me.txtSearch, 0, 1)
        Me.tlpSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSearch.Location = New System.Drawing.Point(3, 69)
        Me.tlpSearch.Name = "tlpSearch"
        Me.tlpSearch.RowCount = 2
        Me.TableLayoutPanel2.SetRowSpan(Me.tlpSearch, 2)
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 45.28302!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 54.71698!))
        Me.tlpSearch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpSearch.Size = New System.Drawing.Size(230, 38)
        Me.tlpSearch.TabIndex = 11
        '
        'btnSearch
        '
        Me.btnSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSearch.FlatAppearance.BorderSize = 0
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(205, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.tlpSearch.SetRowSpan(Me.btnSearch, 2)
        Me.btnSearch.Size = New System.Drawing.Size(22, 32)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.DisableRightButtonSwap = False
        Me.lblSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSearch.Location = New System.Drawing.Point(3, 0)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.SecondaryText = Nothing
        Me.lblSearch.Size = New System.Drawing.Size(196, 17)
        Me.lblSearch.TabIndex = 7
        Me.lblSearch.Text = "Easy Key && Search"
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSearch.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.SearchText
        Me.txtSearch.DecimalPlaces = 0
        Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSearch.FocusBackColor = System.Drawing.Color.White
        Me.txtSearch.FocusForeColor = System.Drawing.Color.Black
        Me.txtSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSearch.ForeColor = System.Drawing.Color.Silver
        Me.txtSearch.InlineText = "Type & Enter to Search"
        Me.txtSearch.IsNegativeAllowed = False
        Me.txtSearch.Location = New System.Drawing.Point(3, 20)
        Me.txtSearch.MaxLines = CType(0, Double)
        Me.txtSearch.MaxValue = CType(0, Double)
        Me.txtSearch.MinValue = CType(0, Double)
        Me.txtSearch.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.ShowSearchButton = False
        Me.txtSearch.Size = New System.Drawing.Size(196, 23)
        Me.txtSearch.SuppressNavigation = True
        Me.txtSearch.TabIndex = 8
        Me.txtSearch.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AllUpper
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox2.Image = My.Resources.Resources.graph_explorer1
        Me.PictureBox2.Location = New System.Drawing.Point(60, 124)
        Me.PictureBox2.Name = "PictureBox2"
        Me.TableLayoutPanel1.SetRowSpan(Me.PictureBox2, 2)
        Me.PictureBox2.Size = New System.Drawing.Size(143, 80)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'GrpAMCDtls
        '
        Me.GrpAMCDtls.Controls.Add(Me.cmbCDKeys)
        Me.GrpAMCDtls.Controls.Add(Me.BtnClose)
        Me.GrpAMCDtls.Controls.Add(Me.BtnPayNow)
        Me.GrpAMCDtls.Controls.Add(Me.CmbAmcPeriod)
        Me.GrpAMCDtls.Controls.Add(Me.txtAmcAmt)
        Me.GrpAMCDtls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrpAMCDtls.Location = New System.Drawing.Point(699, 163)
        Me.GrpAMCDtls.Name = "GrpAMCDtls"
        Me.GrpAMCDtls.Size = New System.Drawing.Size(236, 149)
        Me.GrpAMCDtls.TabIndex = 15
        Me.GrpAMCDtls.TabStop = False
        Me.GrpAMCDtls.Text = "Amc Renewal Details"
        Me.GrpAMCDtls.Visible = False
        '
        'cmbCDKeys
        '
        Me.cmbCDKeys.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmbCDKeys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCDKeys.FocusBackColor = System.Drawing.Color.White
        Me.cmbCDKeys.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCDKeys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCDKeys.FormattingEnabled = True
        Me.cmbCDKeys.Location = New System.Drawing.Point(3, 25)
        Me.cmbCDKeys.Margin = New System.Windows.Forms.Padding(0)
        Me.cmbCDKeys.Name = "cmbCDKeys"
        Me.cmbCDKeys.Size = New System.Drawing.Size(230, 28)
        Me.cmbCDKeys.StrictItemSelect = False
        Me.cmbCDKeys.SuppressNavigation = False
        Me.cmbCDKeys.TabIndex = 62
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(125, 97)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 26)
        Me.BtnClose.TabIndex = 17
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnPayNow
        '
        Me.BtnPayNow.Location = New System.Drawing.Point(46, 97)
        Me.BtnPayNow.Name = "BtnPayNow"
        Me.BtnPayNow.Size = New System.Drawing.Size(75, 26)
        Me.BtnPayNow.TabIndex = 16
        Me.BtnPayNow.Text = "Pay Now"
        Me.BtnPayNow.UseVisualStyleBackColor = True
        '
        'CmbAmcPeriod
        '
        Me.CmbAmcPeriod.FocusBackColor = System.Drawing.Color.White
        Me.CmbAmcPeriod.FocusForeColor = System.Drawing.Color.Black
        Me.CmbAmcPeriod.FormattingEnabled = True
        Me.CmbAmcPeriod.Items.AddRange(New Object() {"12 MONTHS", "6 MONTHS"})
        Me.CmbAmcPeriod.Location = New System.Drawing.Point(6, 55)
        Me.CmbAmcPeriod.Name = "CmbAmcPeriod"
        Me.CmbAmcPeriod.Size = New System.Drawing.Size(124, 29)
        Me.CmbAmcPeriod.StrictItemSelect = False
        Me.CmbAmcPeriod.SuppressNavigation = False
        Me.CmbAmcPeriod.TabIndex = 15
        '
        'txtAmcAmt
        '
        Me.txtAmcAmt.Location = New System.Drawing.Point(133, 55)
        Me.txtAmcAmt.Name = "txtAmcAmt"
        Me.txtAmcAmt.Size = New System.Drawing.Size(94, 29)
        Me.txtAmcAmt.TabIndex = 10
        '
        'frmExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.ClientSize = New System.Drawing.Size(938, 627)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExplorer"
        Me.Opacity = 0.2R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tlpExplorermenu.ResumeLayout(False)
        Me.tlpExplorermenu.PerformLayout()
        Me.tlpBUttons.ResumeLayout(False)
        CType(Me.DGVExplorer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tlpSearch.ResumeLayout(False)
        Me.tlpSearch.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAMCDtls.ResumeLayout(False)
        Me.GrpAMCDtls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
