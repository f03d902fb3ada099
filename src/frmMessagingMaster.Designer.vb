<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessagingMaster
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
        Me.TableLayoutPanelDCS1 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.txtSMSAPI = New DCSCustomControls.TextBoxDCS()
        Me.LabelDCS3 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS4 = New DCSCustomControls.LabelDCS()
        Me.cbowhentosendsms = New DCSCustomControls.ComboBoxDCS()
        Me.LabelDCS5 = New DCSCustomControls.LabelDCS()
        Me.txtTemplate = New DCSCustomControls.TextBoxDCS()
        Me.lstTags = New DCSCustomControls.ListBoxDCS()
        Me.LabelDCS6 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS7 = New DCSCustomControls.LabelDCS()
        Me.lstVchtypes = New DCSCustomControls.CheckedListBoxDCS()
        Me.dgvSMSTemplates = New System.Windows.Forms.DataGridView()
        Me.WhentoSend = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VchType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MessageSubject = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MessageBody = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdDelete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnaddSMStoGrid = New System.Windows.Forms.Button()
        Me.LabelDCS8 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS9 = New DCSCustomControls.LabelDCS()
        Me.LabelDCS10 = New DCSCustomControls.LabelDCS()
        Me.txtUserName = New DCSCustomControls.TextBoxDCS()
        Me.txtpassword = New DCSCustomControls.TextBoxDCS()
        Me.txtSubject = New DCSCustomControls.TextBoxDCS()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblFileType = New DCSCustomControls.LabelDCS()
        Me.cboExportFileType = New DCSCustomControls.ComboBoxDCS()
        Me.TgsActive = New JCS.ToggleSwitch()
        Me.LabelDCS1 = New DCSCustomControls.LabelDCS()
        Me.TableLayoutPanelDCS2 = New DCSCustomControls.TableLayoutPanelDCS()
        Me.rbtnWhatsapp = New System.Windows.Forms.RadioButton()
        Me.rbtnSMS = New System.Windows.Forms.RadioButton()
        Me.rbtnEmail = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanelDCS1.SuspendLayout()
        CType(Me.dgvSMSTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanelDCS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 3
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 71.8507!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.1493!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 251.0!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtSMSAPI, 0, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS3, 0, 4)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS4, 0, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cbowhentosendsms, 0, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS5, 0, 7)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtTemplate, 0, 9)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lstTags, 1, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS6, 2, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS7, 1, 5)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lstVchtypes, 2, 6)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dgvSMSTemplates, 0, 11)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.Label1, 0, 10)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnaddSMStoGrid, 2, 10)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS8, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS9, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS10, 2, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtUserName, 1, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtpassword, 2, 3)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.txtSubject, 0, 8)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnSave, 1, 13)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.btnClose, 2, 13)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblFileType, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.cboExportFileType, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TgsActive, 1, 10)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.LabelDCS1, 0, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS2, 0, 1)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 14
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.623828!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.37201!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.415538!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.93047!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.339468!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 5.832118!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.44344!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.597285!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.15337!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.01875!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(845, 557)
        Me.TableLayoutPanelDCS1.TabIndex = 1
        '
        'txtSMSAPI
        '
        Me.txtSMSAPI.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.MyText
        Me.txtSMSAPI.DecimalPlaces = 0
        Me.txtSMSAPI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSMSAPI.FocusBackColor = System.Drawing.Color.White
        Me.txtSMSAPI.FocusForeColor = System.Drawing.Color.Black
        Me.txtSMSAPI.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSMSAPI.ForeColor = System.Drawing.Color.Silver
        Me.txtSMSAPI.InlineText = ""
        Me.txtSMSAPI.IsNegativeAllowed = False
        Me.txtSMSAPI.Location = New System.Drawing.Point(3, 97)
        Me.txtSMSAPI.MaxLines = 0.0R
        Me.txtSMSAPI.MaxValue = 0.0R
        Me.txtSMSAPI.MinValue = 0.0R
        Me.txtSMSAPI.Multiline = True
        Me.txtSMSAPI.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSMSAPI.Name = "txtSMSAPI"
        Me.txtSMSAPI.ShowSearchButton = False
        Me.txtSMSAPI.Size = New System.Drawing.Size(420, 53)
        Me.txtSMSAPI.SuppressNavigation = False
        Me.txtSMSAPI.TabIndex = 2
        Me.txtSMSAPI.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StandardText
        '
        'LabelDCS3
        '
        Me.LabelDCS3.AutoSize = True
        Me.LabelDCS3.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.LabelDCS3, 3)
        Me.LabelDCS3.DisableRightButtonSwap = False
        Me.LabelDCS3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS3.ForeColor = System.Drawing.Color.White
        Me.LabelDCS3.Location = New System.Drawing.Point(3, 153)
        Me.LabelDCS3.Name = "LabelDCS3"
        Me.LabelDCS3.SecondaryText = Nothing
        Me.LabelDCS3.Size = New System.Drawing.Size(839, 22)
        Me.LabelDCS3.TabIndex = 22
        Me.LabelDCS3.Text = "Messaging Scenario"
        Me.LabelDCS3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 176)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(420, 23)
        Me.LabelDCS4.TabIndex = 32
        Me.LabelDCS4.Text = "When to Send Message"
        '
        'cbowhentosendsms
        '
        Me.cbowhentosendsms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbowhentosendsms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbowhentosendsms.FocusBackColor = System.Drawing.Color.White
        Me.cbowhentosendsms.FocusForeColor = System.Drawing.Color.Black
        Me.cbowhentosendsms.FormattingEnabled = True
        Me.cbowhentosendsms.Location = New System.Drawing.Point(3, 202)
        Me.cbowhentosendsms.Name = "cbowhentosendsms"
        Me.cbowhentosendsms.Size = New System.Drawing.Size(420, 29)
        Me.cbowhentosendsms.StrictItemSelect = False
        Me.cbowhentosendsms.SuppressNavigation = False
        Me.cbowhentosendsms.TabIndex = 6
        '
        'LabelDCS5
        '
        Me.LabelDCS5.AutoSize = True
        Me.LabelDCS5.DisableRightButtonSwap = False
        Me.LabelDCS5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS5.Location = New System.Drawing.Point(3, 233)
        Me.LabelDCS5.Name = "LabelDCS5"
        Me.LabelDCS5.SecondaryText = Nothing
        Me.LabelDCS5.Size = New System.Drawing.Size(420, 23)
        Me.LabelDCS5.TabIndex = 52
        Me.LabelDCS5.Text = "Template of Message to be Send"
        '
        'txtTemplate
        '
        Me.txtTemplate.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.MyText
        Me.txtTemplate.DecimalPlaces = 0
        Me.txtTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTemplate.FocusBackColor = System.Drawing.Color.White
        Me.txtTemplate.FocusForeColor = System.Drawing.Color.Black
        Me.txtTemplate.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtTemplate.ForeColor = System.Drawing.Color.Silver
        Me.txtTemplate.InlineText = Nothing
        Me.txtTemplate.IsNegativeAllowed = False
        Me.txtTemplate.Location = New System.Drawing.Point(3, 282)
        Me.txtTemplate.MaxLines = 0.0R
        Me.txtTemplate.MaxValue = 0.0R
        Me.txtTemplate.MinValue = 0.0R
        Me.txtTemplate.Multiline = True
        Me.txtTemplate.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtTemplate.Name = "txtTemplate"
        Me.txtTemplate.ShowSearchButton = False
        Me.txtTemplate.Size = New System.Drawing.Size(420, 45)
        Me.txtTemplate.SuppressNavigation = False
        Me.txtTemplate.TabIndex = 8
        Me.txtTemplate.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StandardText
        '
        'lstTags
        '
        Me.lstTags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTags.FocusBackColor = System.Drawing.Color.White
        Me.lstTags.FocusForeColor = System.Drawing.Color.Black
        Me.lstTags.FormattingEnabled = True
        Me.lstTags.ItemHeight = 21
        Me.lstTags.Items.AddRange(New Object() {"<INVNO>", "<INVDATE>", "<AMOUNT>", "<MOBNO>", "<VOUCHERNAME>", "<PARTY>", "<PARTYNAME>", "<PREVBALAMOUNT>", "<CURBALAMT>", "<NARRATION>", "<CHEQNO>", "<CHEQDATE>", "<INVOICEDOWNLOADLINK>", "<PAYBACKPOINTS>"})
        Me.lstTags.Location = New System.Drawing.Point(429, 202)
        Me.lstTags.Name = "lstTags"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.lstTags, 4)
        Me.lstTags.Size = New System.Drawing.Size(161, 125)
        Me.lstTags.StrictItemSelect = False
        Me.lstTags.TabIndex = 8
        '
        'LabelDCS6
        '
        Me.LabelDCS6.AutoSize = True
        Me.LabelDCS6.DisableRightButtonSwap = False
        Me.LabelDCS6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS6.Location = New System.Drawing.Point(596, 176)
        Me.LabelDCS6.Name = "LabelDCS6"
        Me.LabelDCS6.SecondaryText = Nothing
        Me.LabelDCS6.Size = New System.Drawing.Size(246, 23)
        Me.LabelDCS6.TabIndex = 72
        Me.LabelDCS6.Text = "Voucher Types Applicable"
        '
        'LabelDCS7
        '
        Me.LabelDCS7.AutoSize = True
        Me.LabelDCS7.DisableRightButtonSwap = False
        Me.LabelDCS7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS7.Location = New System.Drawing.Point(429, 176)
        Me.LabelDCS7.Name = "LabelDCS7"
        Me.LabelDCS7.SecondaryText = Nothing
        Me.LabelDCS7.Size = New System.Drawing.Size(161, 23)
        Me.LabelDCS7.TabIndex = 102
        Me.LabelDCS7.Text = "Available Tags"
        '
        'lstVchtypes
        '
        Me.lstVchtypes.CheckOnClick = True
        Me.lstVchtypes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstVchtypes.FocusBackColor = System.Drawing.Color.White
        Me.lstVchtypes.FocusForeColor = System.Drawing.Color.Black
        Me.lstVchtypes.FormattingEnabled = True
        Me.lstVchtypes.Location = New System.Drawing.Point(596, 202)
        Me.lstVchtypes.Name = "lstVchtypes"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.lstVchtypes, 4)
        Me.lstVchtypes.Size = New System.Drawing.Size(246, 125)
        Me.lstVchtypes.StrictItemSelect = False
        Me.lstVchtypes.TabIndex = 10
        '
        'dgvSMSTemplates
        '
        Me.dgvSMSTemplates.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSMSTemplates.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WhentoSend, Me.VchType, Me.MessageSubject, Me.MessageBody, Me.cmdDelete})
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.dgvSMSTemplates, 3)
        Me.dgvSMSTemplates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSMSTemplates.Location = New System.Drawing.Point(3, 368)
        Me.dgvSMSTemplates.Name = "dgvSMSTemplates"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.dgvSMSTemplates, 2)
        Me.dgvSMSTemplates.Size = New System.Drawing.Size(839, 138)
        Me.dgvSMSTemplates.TabIndex = 13
        '
        'WhentoSend
        '
        Me.WhentoSend.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.WhentoSend.HeaderText = "Sending Scenarios"
        Me.WhentoSend.Name = "WhentoSend"
        '
        'VchType
        '
        Me.VchType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.VchType.HeaderText = "Voucher Type"
        Me.VchType.Name = "VchType"
        Me.VchType.Width = 130
        '
        'MessageSubject
        '
        Me.MessageSubject.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MessageSubject.HeaderText = "Message Subject"
        Me.MessageSubject.Name = "MessageSubject"
        Me.MessageSubject.Width = 152
        '
        'MessageBody
        '
        Me.MessageBody.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.MessageBody.HeaderText = "Message Body"
        Me.MessageBody.Name = "MessageBody"
        '
        'cmdDelete
        '
        Me.cmdDelete.HeaderText = "Delete"
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Text = "Delete"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 342)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 23)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "Active Messaging Templates"
        '
        'btnaddSMStoGrid
        '
        Me.btnaddSMStoGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnaddSMStoGrid.Location = New System.Drawing.Point(596, 333)
        Me.btnaddSMStoGrid.Name = "btnaddSMStoGrid"
        Me.btnaddSMStoGrid.Size = New System.Drawing.Size(246, 29)
        Me.btnaddSMStoGrid.TabIndex = 11
        Me.btnaddSMStoGrid.Text = "Add template To Grid"
        Me.btnaddSMStoGrid.UseVisualStyleBackColor = True
        '
        'LabelDCS8
        '
        Me.LabelDCS8.AutoSize = True
        Me.LabelDCS8.DisableRightButtonSwap = False
        Me.LabelDCS8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS8.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS8.Name = "LabelDCS8"
        Me.LabelDCS8.SecondaryText = Nothing
        Me.LabelDCS8.Size = New System.Drawing.Size(420, 23)
        Me.LabelDCS8.TabIndex = 16
        Me.LabelDCS8.Text = "Messaging App"
        '
        'LabelDCS9
        '
        Me.LabelDCS9.AutoSize = True
        Me.LabelDCS9.DisableRightButtonSwap = False
        Me.LabelDCS9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS9.Location = New System.Drawing.Point(429, 71)
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.SecondaryText = Nothing
        Me.LabelDCS9.Size = New System.Drawing.Size(161, 23)
        Me.LabelDCS9.TabIndex = 172
        Me.LabelDCS9.Text = "User Name"
        '
        'LabelDCS10
        '
        Me.LabelDCS10.AutoSize = True
        Me.LabelDCS10.DisableRightButtonSwap = False
        Me.LabelDCS10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS10.Location = New System.Drawing.Point(596, 71)
        Me.LabelDCS10.Name = "LabelDCS10"
        Me.LabelDCS10.SecondaryText = Nothing
        Me.LabelDCS10.Size = New System.Drawing.Size(246, 23)
        Me.LabelDCS10.TabIndex = 182
        Me.LabelDCS10.Text = "Password"
        '
        'txtUserName
        '
        Me.txtUserName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.MyText
        Me.txtUserName.DecimalPlaces = 0
        Me.txtUserName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtUserName.FocusBackColor = System.Drawing.Color.White
        Me.txtUserName.FocusForeColor = System.Drawing.Color.Black
        Me.txtUserName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtUserName.ForeColor = System.Drawing.Color.Silver
        Me.txtUserName.InlineText = Nothing
        Me.txtUserName.IsNegativeAllowed = False
        Me.txtUserName.Location = New System.Drawing.Point(429, 97)
        Me.txtUserName.MaxLines = 0.0R
        Me.txtUserName.MaxValue = 0.0R
        Me.txtUserName.MinValue = 0.0R
        Me.txtUserName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.ShowSearchButton = False
        Me.txtUserName.Size = New System.Drawing.Size(161, 30)
        Me.txtUserName.SuppressNavigation = False
        Me.txtUserName.TabIndex = 4
        Me.txtUserName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StandardText
        '
        'txtpassword
        '
        Me.txtpassword.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.MyText
        Me.txtpassword.DecimalPlaces = 0
        Me.txtpassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtpassword.FocusBackColor = System.Drawing.Color.White
        Me.txtpassword.FocusForeColor = System.Drawing.Color.Black
        Me.txtpassword.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtpassword.ForeColor = System.Drawing.Color.Silver
        Me.txtpassword.InlineText = Nothing
        Me.txtpassword.IsNegativeAllowed = False
        Me.txtpassword.Location = New System.Drawing.Point(596, 97)
        Me.txtpassword.MaxLines = 0.0R
        Me.txtpassword.MaxValue = 0.0R
        Me.txtpassword.MinValue = 0.0R
        Me.txtpassword.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtpassword.Name = "txtpassword"
        Me.txtpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpassword.ShowSearchButton = False
        Me.txtpassword.Size = New System.Drawing.Size(246, 30)
        Me.txtpassword.SuppressNavigation = False
        Me.txtpassword.TabIndex = 5
        Me.txtpassword.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StandardText
        '
        'txtSubject
        '
        Me.txtSubject.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.MyText
        Me.txtSubject.DecimalPlaces = 0
        Me.txtSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSubject.FocusBackColor = System.Drawing.Color.White
        Me.txtSubject.FocusForeColor = System.Drawing.Color.Black
        Me.txtSubject.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtSubject.ForeColor = System.Drawing.Color.Silver
        Me.txtSubject.InlineText = "Subject line of Message"
        Me.txtSubject.IsNegativeAllowed = False
        Me.txtSubject.Location = New System.Drawing.Point(3, 259)
        Me.txtSubject.MaxLines = 0.0R
        Me.txtSubject.MaxValue = 0.0R
        Me.txtSubject.MinValue = 0.0R
        Me.txtSubject.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.ShowSearchButton = False
        Me.txtSubject.Size = New System.Drawing.Size(420, 30)
        Me.txtSubject.SuppressNavigation = False
        Me.txtSubject.TabIndex = 7
        Me.txtSubject.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.StandardText
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSave.Image = Global.InventoryBiz.My.Resources.Resources.save211
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(429, 512)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(161, 42)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClose.Image = Global.InventoryBiz.My.Resources.Resources.close21
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(596, 512)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(246, 42)
        Me.btnClose.TabIndex = 15
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblFileType
        '
        Me.lblFileType.AutoSize = True
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.lblFileType, 2)
        Me.lblFileType.DisableRightButtonSwap = False
        Me.lblFileType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblFileType.Location = New System.Drawing.Point(429, 0)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.SecondaryText = Nothing
        Me.lblFileType.Size = New System.Drawing.Size(413, 23)
        Me.lblFileType.TabIndex = 24
        Me.lblFileType.Text = "Invoice Export File Type"
        '
        'cboExportFileType
        '
        Me.TableLayoutPanelDCS1.SetColumnSpan(Me.cboExportFileType, 2)
        Me.cboExportFileType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboExportFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExportFileType.FocusBackColor = System.Drawing.Color.White
        Me.cboExportFileType.FocusForeColor = System.Drawing.Color.Black
        Me.cboExportFileType.FormattingEnabled = True
        Me.cboExportFileType.Items.AddRange(New Object() {"Microsoft Word Document", "Adobe Acrobat PDF"})
        Me.cboExportFileType.Location = New System.Drawing.Point(429, 26)
        Me.cboExportFileType.Name = "cboExportFileType"
        Me.cboExportFileType.Size = New System.Drawing.Size(413, 29)
        Me.cboExportFileType.StrictItemSelect = False
        Me.cboExportFileType.SuppressNavigation = False
        Me.cboExportFileType.TabIndex = 3
        '
        'TgsActive
        '
        Me.TgsActive.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TgsActive.Location = New System.Drawing.Point(429, 333)
        Me.TgsActive.Name = "TgsActive"
        Me.TgsActive.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsActive.OffText = "Inactive"
        Me.TgsActive.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TgsActive.OnText = "Active"
        Me.TgsActive.Size = New System.Drawing.Size(161, 29)
        Me.TgsActive.TabIndex = 12
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 71)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(420, 23)
        Me.LabelDCS1.TabIndex = 0
        Me.LabelDCS1.Text = "API"
        '
        'TableLayoutPanelDCS2
        '
        Me.TableLayoutPanelDCS2.ColumnCount = 3
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanelDCS2.Controls.Add(Me.rbtnWhatsapp, 0, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.rbtnSMS, 1, 0)
        Me.TableLayoutPanelDCS2.Controls.Add(Me.rbtnEmail, 2, 0)
        Me.TableLayoutPanelDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS2.Location = New System.Drawing.Point(3, 26)
        Me.TableLayoutPanelDCS2.Name = "TableLayoutPanelDCS2"
        Me.TableLayoutPanelDCS2.RowCount = 1
        Me.TableLayoutPanelDCS2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanelDCS2.Size = New System.Drawing.Size(420, 42)
        Me.TableLayoutPanelDCS2.TabIndex = 183
        '
        'rbtnWhatsapp
        '
        Me.rbtnWhatsapp.AutoSize = True
        Me.rbtnWhatsapp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtnWhatsapp.Image = Global.InventoryBiz.My.Resources.Resources.whatsapp
        Me.rbtnWhatsapp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbtnWhatsapp.Location = New System.Drawing.Point(3, 3)
        Me.rbtnWhatsapp.Name = "rbtnWhatsapp"
        Me.rbtnWhatsapp.Size = New System.Drawing.Size(134, 36)
        Me.rbtnWhatsapp.TabIndex = 0
        Me.rbtnWhatsapp.TabStop = True
        Me.rbtnWhatsapp.Text = "WhatsApp"
        Me.rbtnWhatsapp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtnWhatsapp.UseVisualStyleBackColor = True
        '
        'rbtnSMS
        '
        Me.rbtnSMS.AutoSize = True
        Me.rbtnSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtnSMS.Image = Global.InventoryBiz.My.Resources.Resources.sms3030
        Me.rbtnSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbtnSMS.Location = New System.Drawing.Point(143, 3)
        Me.rbtnSMS.Name = "rbtnSMS"
        Me.rbtnSMS.Size = New System.Drawing.Size(134, 36)
        Me.rbtnSMS.TabIndex = 1
        Me.rbtnSMS.TabStop = True
        Me.rbtnSMS.Text = "SMS"
        Me.rbtnSMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtnSMS.UseVisualStyleBackColor = True
        '
        'rbtnEmail
        '
        Me.rbtnEmail.AutoSize = True
        Me.rbtnEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbtnEmail.Image = Global.InventoryBiz.My.Resources.Resources.email2020
        Me.rbtnEmail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbtnEmail.Location = New System.Drawing.Point(283, 3)
        Me.rbtnEmail.Name = "rbtnEmail"
        Me.rbtnEmail.Size = New System.Drawing.Size(134, 36)
        Me.rbtnEmail.TabIndex = 2
        Me.rbtnEmail.TabStop = True
        Me.rbtnEmail.Text = "Email"
        Me.rbtnEmail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtnEmail.UseVisualStyleBackColor = True
        '
        'frmMessagingMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 557)
        Me.Controls.Add(Me.TableLayoutPanelDCS1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessagingMaster"
        Me.Text = "Messaging Master"
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        CType(Me.dgvSMSTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanelDCS1 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents LabelDCS1 As DCSCustomControls.LabelDCS
    Friend WithEvents txtSMSAPI As DCSCustomControls.TextBoxDCS
    Friend WithEvents LabelDCS3 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS4 As DCSCustomControls.LabelDCS
    Friend WithEvents cbowhentosendsms As DCSCustomControls.ComboBoxDCS
    Friend WithEvents LabelDCS5 As DCSCustomControls.LabelDCS
    Friend WithEvents txtTemplate As DCSCustomControls.TextBoxDCS
    Friend WithEvents lstTags As DCSCustomControls.ListBoxDCS
    Friend WithEvents LabelDCS6 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS7 As DCSCustomControls.LabelDCS
    Friend WithEvents lstVchtypes As DCSCustomControls.CheckedListBoxDCS
    Friend WithEvents dgvSMSTemplates As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnaddSMStoGrid As System.Windows.Forms.Button
    Friend WithEvents LabelDCS8 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS9 As DCSCustomControls.LabelDCS
    Friend WithEvents LabelDCS10 As DCSCustomControls.LabelDCS
    Friend WithEvents txtUserName As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtpassword As DCSCustomControls.TextBoxDCS
    Friend WithEvents txtSubject As DCSCustomControls.TextBoxDCS
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblFileType As DCSCustomControls.LabelDCS
    Friend WithEvents cboExportFileType As DCSCustomControls.ComboBoxDCS
    Friend WithEvents TgsActive As JCS.ToggleSwitch
    Friend WithEvents WhentoSend As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VchType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MessageSubject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MessageBody As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdDelete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents TableLayoutPanelDCS2 As DCSCustomControls.TableLayoutPanelDCS
    Friend WithEvents rbtnWhatsapp As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSMS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEmail As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
