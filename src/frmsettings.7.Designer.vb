Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.btnUninstallService.Visible = False
        Me.OPFMailAttachment.FileName = "OpenFileDialog1"
        Me.paOTP.Controls.Add(Me.btnResend)
        Me.paOTP.Controls.Add(Me.Label1)
        Me.paOTP.Controls.Add(Me.btnOk)
        Me.paOTP.Controls.Add(Me.txtOTP)
        Me.paOTP.Location = New System.Drawing.Point(575, 250)
        Me.paOTP.Name = "paOTP"
        Me.paOTP.Size = New System.Drawing.Size(220, 125)
        Me.paOTP.TabIndex = 10
        Me.paOTP.Visible = False
        '
        'btnResend
        '
        Me.btnResend.Location = New System.Drawing.Point(95, 82)
        Me.btnResend.Name = "btnResend"
        Me.btnResend.Size = New System.Drawing.Size(122, 28)
        Me.btnResend.TabIndex = 35
        Me.btnResend.Text = "Resend OTP"
        Me.btnResend.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 23)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "OTP Verification"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(13, 82)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(61, 28)
        Me.btnOk.TabIndex = 33
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtOTP
        '
        Me.txtOTP.Location = New System.Drawing.Point(13, 45)
        Me.txtOTP.Name = "txtOTP"
        Me.txtOTP.Size = New System.Drawing.Size(189, 29)
        Me.txtOTP.TabIndex = 32
        '
        'CheckedListBoxDCS2
        '
        Me.CheckedListBoxDCS2.CheckOnClick = True
        Me.CheckedListBoxDCS2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBoxDCS2.FocusBackColor = System.Drawing.Color.White
        Me.CheckedListBoxDCS2.FocusForeColor = System.Drawing.Color.Black
        Me.CheckedListBoxDCS2.FormattingEnabled = True
        Me.CheckedListBoxDCS2.Location = New System.Drawing.Point(491, 300)
        Me.CheckedListBoxDCS2.Name = "CheckedListBoxDCS2"
        Me.CheckedListBoxDCS2.Size = New System.Drawing.Size(508, 176)
        Me.CheckedListBoxDCS2.StrictItemSelect = False
        Me.CheckedListBoxDCS2.TabIndex = 11
        '
        'CheckedListBoxDCS1
        '
        Me.CheckedListBoxDCS1.CheckOnClick = True
        Me.CheckedListBoxDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBoxDCS1.FocusBackColor = System.Drawing.Color.White
        Me.CheckedListBoxDCS1.FocusForeColor = System.Drawing.Color.Black
        Me.CheckedListBoxDCS1.FormattingEnabled = True
        Me.CheckedListBoxDCS1.Location = New System.Drawing.Point(491, 26)
        Me.CheckedListBoxDCS1.Name = "CheckedListBoxDCS1"
        Me.CheckedListBoxDCS1.Size = New System.Drawing.Size(508, 247)
        Me.CheckedListBoxDCS1.StrictItemSelect = False
        Me.CheckedListBoxDCS1.TabIndex = 10
        '
        'ToolStripContainer2
        '
        '
        'ToolStripContainer2.ContentPanel
        '
        Me.ToolStripContainer2.ContentPanel.Size = New System.Drawing.Size(8, 0)
        Me.ToolStripContainer2.Location = New System.Drawing.Point(3, 300)
        Me.ToolStripContainer2.Name = "ToolStripContainer2"
        Me.ToolStripContainer2.Size = New System.Drawing.Size(8, 8)
        Me.ToolStripContainer2.TabIndex = 9
        '
        'ToolStripContainer2.TopToolStripPanel
        '
        Me.ToolStripContainer2.TopToolStripPanel.Padding = New System.Windows.Forms.Padding(0, 0, 25, 25)
        '
        'LabelDCS99
        '
        Me.LabelDCS99.AutoSize = True
        Me.LabelDCS99.DisableRightButtonSwap = False
        Me.LabelDCS99.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS99.Location = New System.Drawing.Point(491, 276)
        Me.LabelDCS99.Name = "LabelDCS99"
        Me.LabelDCS99.SecondaryText = Nothing
        Me.LabelDCS99.Size = New System.Drawing.Size(508, 21)
        Me.LabelDCS99.TabIndex = 7
        '
        'LabelDCS98
        '
        Me.LabelDCS98.AutoSize = True
        Me.LabelDCS98.DisableRightButtonSwap = False
        Me.LabelDCS98.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS98.Location = New System.Drawing.Point(3, 59)
        Me.LabelDCS98.Name = "LabelDCS98"
        Me.LabelDCS98.SecondaryText = Nothing
        Me.LabelDCS98.Size = New System.Drawing.Size(482, 23)
        Me.LabelDCS98.TabIndex = 4
        '
        'ToggleSwitch18
        '
        Me.ToggleSwitch18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToggleSwitch18.Location = New System.Drawing.Point(3, 26)
        Me.ToggleSwitch18.Name = "ToggleSwitch18"
        Me.ToggleSwitch18.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch18.OffText = "To & By Prefix In DayBook"
        Me.ToggleSwitch18.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch18.OnText = "Dr Cr Prefix In DayBook"
        Me.ToggleSwitch18.Size = New System.Drawing.Size(482, 26)
        Me.ToggleSwitch18.TabIndex = 1
        '
        'LabelDCS97
        '
        Me.LabelDCS97.AutoSize = True
        Me.LabelDCS97.DisableRightButtonSwap = False
        Me.LabelDCS97.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS97.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS97.Name = "LabelDCS97"
        Me.LabelDCS97.SecondaryText = Nothing
        Me.LabelDCS97.Size = New System.Drawing.Size(482, 23)
        Me.LabelDCS97.TabIndex = 2
        '
        'LabelDCS96
        '
        Me.LabelDCS96.AutoSize = True
        Me.LabelDCS96.DisableRightButtonSwap = False
        Me.LabelDCS96.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS96.Location = New System.Drawing.Point(491, 0)
        Me.LabelDCS96.Name = "LabelDCS96"
        Me.LabelDCS96.SecondaryText = Nothing
        Me.LabelDCS96.Size = New System.Drawing.Size(508, 23)
        Me.LabelDCS96.TabIndex = 1
        '
        'ToggleSwitch17
        '
        Me.ToggleSwitch17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToggleSwitch17.Location = New System.Drawing.Point(3, 85)
        Me.ToggleSwitch17.Name = "ToggleSwitch17"
        Me.ToggleSwitch17.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch17.OffText = "Vertical Statements of Accounts Disabled"
        Me.ToggleSwitch17.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch17.OnText = "Vertical Statements of Accounts Enabled"
        Me.ToggleSwitch17.Size = New System.Drawing.Size(482, 27)
        Me.ToggleSwitch17.TabIndex = 2
        '
        'TableLayoutPanelDCS20
        '
        Me.TableLayoutPanelDCS20.ColumnCount = 2
        Me.TableLayoutPanelDCS20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.84605!))
        Me.TableLayoutPanelDCS20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.15395!))
        Me.TableLayoutPanelDCS20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS20.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS20.Name = "TableLayoutPanelDCS20"
        Me.TableLayoutPanelDCS20.RowCount = 4
        Me.TableLayoutPanelDCS20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.352144!))
        Me.TableLayoutPanelDCS20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.900677!))
        Me.TableLayoutPanelDCS20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 43.33333!))
        Me.TableLayoutPanelDCS20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.66667!))
        Me.TableLayoutPanelDCS20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS20.Size = New System.Drawing.Size(1013, 473)
        Me.TableLayoutPanelDCS20.TabIndex = 0
        '
        'TableLayoutPanelDCS22
        '
        Me.TableLayoutPanelDCS22.ColumnCount = 2
        Me.TableLayoutPanelDCS22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS22.Location = New System.Drawing.Point(457, 283)
        Me.TableLayoutPanelDCS22.Name = "TableLayoutPanelDCS22"
        Me.TableLayoutPanelDCS22.RowCount = 6
        Me.TableLayoutPanelDCS22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanelDCS22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.52941!))
        Me.TableLayoutPanelDCS22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.47059!))
        Me.TableLayoutPanelDCS22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanelDCS22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanelDCS22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS22.Size = New System.Drawing.Size(553, 187)
        Me.TableLayoutPanelDCS22.TabIndex = 6
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(3, 130)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(223, 22)
        Me.CheckBox3.TabIndex = 11
        Me.CheckBox3.Text = "Block previous date login"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'TextBoxDCS22
        '
        Me.TextBoxDCS22.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.TextBox
        Me.TextBoxDCS22.DecimalPlaces = 0
        Me.TextBoxDCS22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS22.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS22.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS22.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS22.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS22.InlineText = "MelvoVan UserID"
        Me.TextBoxDCS22.IsNegativeAllowed = False
        Me.TextBoxDCS22.Location = New System.Drawing.Point(3, 97)
        Me.TextBoxDCS22.MaxLength = 50
        Me.TextBoxDCS22.MaxLines = 0R
        Me.TextBoxDCS22.MaxValue = 0R
        Me.TextBoxDCS22.MinValue = 0R
        Me.TextBoxDCS22.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS22.Name = "TextBoxDCS22"
        Me.TextBoxDCS22.ShowSearchButton = False
        Me.TextBoxDCS22.Size = New System.Drawing.Size(270, 30)
        Me.TextBoxDCS22.SuppressNavigation = False
        Me.TextBoxDCS22.TabIndex = 8
        Me.TextBoxDCS22.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UPPERCase
        '
        'LabelDCS95
        '
        Me.LabelDCS95.AutoSize = True
        Me.LabelDCS95.DisableRightButtonSwap = False
        Me.LabelDCS95.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS95.Location = New System.Drawing.Point(279, 71)
        Me.LabelDCS95.Name = "LabelDCS95"
        Me.LabelDCS95.SecondaryText = Nothing
        Me.LabelDCS95.Size = New System.Drawing.Size(271, 23)
        Me.LabelDCS95.TabIndex = 9
        '
        'ToggleSwitch16
        '
        Me.ToggleSwitch16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToggleSwitch16.Location = New System.Drawing.Point(279, 35)
        Me.ToggleSwitch16.Name = "ToggleSwitch16"
        Me.ToggleSwitch16.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch16.OffText = "Single at a time"
        Me.ToggleSwitch16.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch16.OnText = "Multiple"
        Me.ToggleSwitch16.Size = New System.Drawing.Size(271, 26)
        Me.ToggleSwitch16.TabIndex = 2
        Me.ToggleSwitch16.Visible = False
        '
        'ToggleSwitch15
        '
        Me.ToggleSwitch15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToggleSwitch15.Location = New System.Drawing.Point(3, 35)
        Me.ToggleSwitch15.Name = "ToggleSwitch15"
        Me.ToggleSwitch15.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch15.OffText = "Single at a time"
        Me.ToggleSwitch15.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch15.OnText = "Multiple"
        Me.ToggleSwitch15.Size = New System.Drawing.Size(270, 26)
        Me.ToggleSwitch15.TabIndex = 1
        Me.ToggleSwitch15.Visible = False
        '
        'LabelDCS94
        '
        Me.LabelDCS94.AutoSize = True
        Me.LabelDCS94.DisableRightButtonSwap = False
        Me.LabelDCS94.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS94.Location = New System.Drawing.Point(3, 9)
        Me.LabelDCS94.Name = "LabelDCS94"
        Me.LabelDCS94.SecondaryText = Nothing
        Me.LabelDCS94.Size = New System.Drawing.Size(270, 23)
        Me.LabelDCS94.TabIndex = 0
        Me.LabelDCS94.Visible = False
        '
        'LabelDCS93
        '
        Me.LabelDCS93.AutoSize = True
        Me.LabelDCS93.DisableRightButtonSwap = False
        Me.LabelDCS93.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS93.Location = New System.Drawing.Point(279, 9)
        Me.LabelDCS93.Name = "LabelDCS93"
        Me.LabelDCS93.SecondaryText = Nothing
        Me.LabelDCS93.Size = New System.Drawing.Size(271, 23)
        Me.LabelDCS93.TabIndex = 3
        Me.LabelDCS93.Visible = False
        '
        'LabelDCS92
        '
        Me.LabelDCS92.AutoSize = True
        Me.LabelDCS92.DisableRightButtonSwap = False
        Me.LabelDCS92.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS92.Location = New System.Drawing.Point(3, 71)
        Me.LabelDCS92.Name = "LabelDCS92"
        Me.LabelDCS92.SecondaryText = Nothing
        Me.LabelDCS92.Size = New System.Drawing.Size(270, 23)
        Me.LabelDCS92.TabIndex = 4
        '
        'TextBoxDCS21
        '
        Me.TextBoxDCS21.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TextBoxDCS21.DecimalPlaces = 0
        Me.TextBoxDCS21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS21.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS21.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS21.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS21.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS21.InlineText = "MelvoVan Auth Token"
        Me.TextBoxDCS21.IsNegativeAllowed = False
        Me.TextBoxDCS21.Location = New System.Drawing.Point(279, 97)
        Me.TextBoxDCS21.MaxLength = 32274
        Me.TextBoxDCS21.MaxLines = 0R
        Me.TextBoxDCS21.MaxValue = 0R
        Me.TextBoxDCS21.MinValue = 0R
        Me.TextBoxDCS21.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS21.Name = "TextBoxDCS21"
        Me.TextBoxDCS21.ShowSearchButton = False
        Me.TextBoxDCS21.Size = New System.Drawing.Size(271, 30)
        Me.TextBoxDCS21.SuppressNavigation = False
        Me.TextBoxDCS21.TabIndex = 10
        Me.TextBoxDCS21.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UPPERCase
        '
        'LabelDCS91
        '
        Me.LabelDCS91.AutoSize = True
        Me.LabelDCS91.DisableRightButtonSwap = False
        Me.LabelDCS91.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS91.Location = New System.Drawing.Point(3, 155)
        Me.LabelDCS91.Name = "LabelDCS91"
        Me.LabelDCS91.SecondaryText = Nothing
        Me.LabelDCS91.Size = New System.Drawing.Size(270, 32)
        Me.LabelDCS91.TabIndex = 42
        '
        'ComboBoxDCS10
        '
        Me.ComboBoxDCS10.Dock = System.Windows.Forms.DockStyle.Top
        Me.ComboBoxDCS10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDCS10.FocusBackColor = System.Drawing.Color.White
        Me.ComboBoxDCS10.FocusForeColor = System.Drawing.Color.Black
        Me.ComboBoxDCS10.FormattingEnabled = True
        Me.ComboBoxDCS10.Items.AddRange(New Object() {"NONE", "MANUAL", "AUTO"})
        Me.ComboBoxDCS10.Location = New System.Drawing.Point(279, 158)
        Me.ComboBoxDCS10.Name = "ComboBoxDCS10"
        Me.ComboBoxDCS10.Size = New System.Drawing.Size(271, 24)
        Me.ComboBoxDCS10.StrictItemSelect = False
        Me.ComboBoxDCS10.SuppressNavigation = False
        Me.ComboBoxDCS10.TabIndex = 43
        '
        'LabelDCS90
        '
        Me.LabelDCS90.AutoSize = True
        Me.LabelDCS90.DisableRightButtonSwap = False
        Me.LabelDCS90.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS90.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS90.Name = "LabelDCS90"
        Me.LabelDCS90.SecondaryText = Nothing
        Me.LabelDCS90.Size = New System.Drawing.Size(448, 39)
        Me.LabelDCS90.TabIndex = 3
        '
        'LabelDCS89
        '
        Me.LabelDCS89.AutoSize = True
        Me.LabelDCS89.DisableRightButtonSwap = False
        Me.LabelDCS89.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS89.Location = New System.Drawing.Point(457, 0)
        Me.LabelDCS89.Name = "LabelDCS89"
        Me.LabelDCS89.SecondaryText = Nothing
        Me.LabelDCS89.Size = New System.Drawing.Size(553, 39)
        Me.LabelDCS89.TabIndex = 0
        '
        'ToggleSwitch14
        '
        Me.ToggleSwitch14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToggleSwitch14.Location = New System.Drawing.Point(457, 42)
        Me.ToggleSwitch14.Name = "ToggleSwitch14"
        Me.ToggleSwitch14.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch14.OffText = "Barcode Disabled"
        Me.ToggleSwitch14.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch14.OnText = "Barcode Enabled"
        Me.ToggleSwitch14.Size = New System.Drawing.Size(553, 31)
        Me.ToggleSwitch14.TabIndex = 1
        '
        'TableLayoutPanelDCS21
        '
        Me.TableLayoutPanelDCS21.ColumnCount = 2
        Me.TableLayoutPanelDCS21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS21.Location = New System.Drawing.Point(457, 79)
        Me.TableLayoutPanelDCS21.Name = "TableLayoutPanelDCS21"
        Me.TableLayoutPanelDCS21.RowCount = 5
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.07229!))
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.89157!))
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 32.53012!))
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.69983!))
        Me.TableLayoutPanelDCS21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS21.Size = New System.Drawing.Size(553, 198)
        Me.TableLayoutPanelDCS21.TabIndex = 5
        Me.TableLayoutPanelDCS21.Visible = False
        '
        'ToggleSwitch13
        '
        Me.ToggleSwitch13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToggleSwitch13.Location = New System.Drawing.Point(3, 132)
        Me.ToggleSwitch13.Name = "ToggleSwitch13"
        Me.ToggleSwitch13.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch13.OffText = "Disabled"
        Me.ToggleSwitch13.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch13.OnText = "Enabled"
        Me.ToggleSwitch13.Size = New System.Drawing.Size(547, 41)
        Me.ToggleSwitch13.TabIndex = 3
        '
        'LabelDCS88
        '
        Me.LabelDCS88.AutoSize = True
        Me.LabelDCS88.DisableRightButtonSwap = False
        Me.LabelDCS88.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelDCS88.Location = New System.Drawing.Point(3, 72)
        Me.LabelDCS88.Name = "LabelDCS88"
        Me.LabelDCS88.SecondaryText = Nothing
        Me.LabelDCS88.Size = New System.Drawing.Size(547, 46)
        Me.LabelDCS88.TabIndex = 7
        '
        'TextBoxDCS20
        '
        Me.TextBoxDCS20.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TextBoxDCS20.DecimalPlaces = 0
        Me.TextBoxDCS20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS20.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS20.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS20.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS20.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS20.InlineText = "is the default value <YEARMONTH>"
        Me.TextBoxDCS20.IsNegativeAllowed = False
        Me.TextBoxDCS20.Location = New System.Drawing.Point(3, 35)
        Me.TextBoxDCS20.MaxLength = 50
        Me.TextBoxDCS20.MaxLines = 0R
        Me.TextBoxDCS20.MaxValue = 0R
        Me.TextBoxDCS20.MinValue = 0R
        Me.TextBoxDCS20.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS20.Name = "TextBoxDCS20"
        Me.TextBoxDCS20.ShowSearchButton = False
        Me.TextBoxDCS20.Size = New System.Drawing.Size(547, 30)
        Me.TextBoxDCS20.SuppressNavigation = False
        Me.TextBoxDCS20.TabIndex = 2
        Me.TextBoxDCS20.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UPPERCase
        '
        'LabelDCS87
        '
        Me.LabelDCS87.AutoSize = True
        Me.LabelDCS87.DisableRightButtonSwap = False
        Me.LabelDCS87.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS87.Location = New System.Drawing.Point(3, 9)
        Me.LabelDCS87.Name = "LabelDCS87"
        Me.LabelDCS87.SecondaryText = Nothing
        Me.LabelDCS87.Size = New System.Drawing.Size(270, 23)
        Me.LabelDCS87.TabIndex = 5
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(3, 42)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowTemplate.Height = 30
        Me.DataGridView2.Size = New System.Drawing.Size(448, 428)
        Me.DataGridView2.TabIndex = 2
        '
        'TableLayoutPanelDCS18
        '
        Me.TableLayoutPanelDCS18.ColumnCount = 2
        Me.TableLayoutPanelDCS18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS18.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanelDCS18.Name = "TableLayoutPanelDCS18"
        Me.TableLayoutPanelDCS18.RowCount = 11
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.490566!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.433962!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.37736!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.748427!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.805032!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.748427!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.03704!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.55556!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS18.Size = New System.Drawing.Size(994, 333)
        Me.TableLayoutPanelDCS18.TabIndex = 0
        '
        'TextBoxDCS19
        '
        Me.TextBoxDCS19.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TextBoxDCS19.DecimalPlaces = 0
        Me.TextBoxDCS19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS19.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS19.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS19.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS19.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS19.InlineText = Nothing
        Me.TextBoxDCS19.IsNegativeAllowed = False
        Me.TextBoxDCS19.Location = New System.Drawing.Point(3, 311)
        Me.TextBoxDCS19.MaxLines = 0R
        Me.TextBoxDCS19.MaxValue = 0R
        Me.TextBoxDCS19.MinValue = 0R
        Me.TextBoxDCS19.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS19.Name = "TextBoxDCS19"
        Me.TextBoxDCS19.ShowSearchButton = False
        Me.TextBoxDCS19.Size = New System.Drawing.Size(491, 30)
        Me.TextBoxDCS19.SuppressNavigation = False
        Me.TextBoxDCS19.TabIndex = 20
        Me.TextBoxDCS19.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UPPERCase
        '
        'LabelDCS86
        '
        Me.LabelDCS86.AutoSize = True
        Me.LabelDCS86.DisableRightButtonSwap = False
        Me.LabelDCS86.Location = New System.Drawing.Point(3, 288)
        Me.LabelDCS86.Name = "LabelDCS86"
        Me.LabelDCS86.SecondaryText = Nothing
        Me.LabelDCS86.Size = New System.Drawing.Size(232, 20)
        Me.LabelDCS86.TabIndex = 19
        '
        'LabelDCS85
        '
        Me.LabelDCS85.AutoSize = True
        Me.LabelDCS85.DisableRightButtonSwap = False
        Me.LabelDCS85.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS85.Location = New System.Drawing.Point(500, 197)
        Me.LabelDCS85.Name = "LabelDCS85"
        Me.LabelDCS85.SecondaryText = Nothing
        Me.LabelDCS85.Size = New System.Drawing.Size(491, 46)
        Me.LabelDCS85.TabIndex = 18
        '
        'LabelDCS84
        '
        Me.LabelDCS84.AutoSize = True
        Me.LabelDCS84.DisableRightButtonSwap = False
        Me.LabelDCS84.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS84.Location = New System.Drawing.Point(3, 197)
        Me.LabelDCS84.Name = "LabelDCS84"
        Me.LabelDCS84.SecondaryText = Nothing
        Me.LabelDCS84.Size = New System.Drawing.Size(491, 46)
        Me.LabelDCS84.TabIndex = 17
        Me.LabelDCS84.Visible = False
        '
        'LabelDCS83
        '
        Me.LabelDCS83.AutoSize = True
        Me.LabelDCS83.DisableRightButtonSwap = False
        Me.LabelDCS83.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS83.Location = New System.Drawing.Point(500, 143)
        Me.LabelDCS83.Name = "LabelDCS83"
        Me.LabelDCS83.SecondaryText = Nothing
        Me.LabelDCS83.Size = New System.Drawing.Size(491, 23)
        Me.LabelDCS83.TabIndex = 16
        '
        'LabelDCS82
        '
        Me.LabelDCS82.AutoSize = True
        Me.LabelDCS82.DisableRightButtonSwap = False
        Me.LabelDCS82.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS82.Location = New System.Drawing.Point(3, 143)
        Me.LabelDCS82.Name = "LabelDCS82"
        Me.LabelDCS82.SecondaryText = Nothing
        Me.LabelDCS82.Size = New System.Drawing.Size(491, 23)
        Me.LabelDCS82.TabIndex = 15
        '
        'TextBoxDCS18
        '
        Me.TextBoxDCS18.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxDCS18.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TextBoxDCS18.DecimalPlaces = 0
        Me.TextBoxDCS18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS18.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS18.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS18.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS18.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS18.InlineText = Nothing
        Me.TextBoxDCS18.IsNegativeAllowed = False
        Me.TextBoxDCS18.Location = New System.Drawing.Point(500, 169)
        Me.TextBoxDCS18.MaxLength = 50
        Me.TextBoxDCS18.MaxLines = 0R
        Me.TextBoxDCS18.MaxValue = 0R
        Me.TextBoxDCS18.MinValue = 0R
        Me.TextBoxDCS18.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS18.Name = "TextBoxDCS18"
        Me.TextBoxDCS18.ShowSearchButton = False
        Me.TextBoxDCS18.Size = New System.Drawing.Size(491, 30)
        Me.TextBoxDCS18.SuppressNavigation = False
        Me.TextBoxDCS18.TabIndex = 7
        Me.TextBoxDCS18.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UPPERCase
        '
        'TextBoxDCS17
        '
        Me.TextBoxDCS17.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxDCS17.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TextBoxDCS17.DecimalPlaces = 0
        Me.TextBoxDCS17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS17.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS17.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS17.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS17.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS17.InlineText = Nothing
        Me.TextBoxDCS17.IsNegativeAllowed = False
        Me.TextBoxDCS17.Location = New System.Drawing.Point(3, 169)
        Me.TextBoxDCS17.MaxLength = 50
        Me.TextBoxDCS17.MaxLines = 0R
        Me.TextBoxDCS17.MaxValue = 0R
        Me.TextBoxDCS17.MinValue = 0R
        Me.TextBoxDCS17.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS17.Name = "TextBoxDCS17"
        Me.TextBoxDCS17.ShowSearchButton = False
        Me.TextBoxDCS17.Size = New System.Drawing.Size(491, 30)
        Me.TextBoxDCS17.SuppressNavigation = False
        Me.TextBoxDCS17.TabIndex = 3
        Me.TextBoxDCS17.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UPPERCase
        '
        'ToggleSwitch12
        '
        Me.ToggleSwitch12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToggleSwitch12.Location = New System.Drawing.Point(500, 246)
        Me.ToggleSwitch12.Name = "ToggleSwitch12"
        Me.ToggleSwitch12.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch12.OffText = "Middle East Currency Disabled"
        Me.ToggleSwitch12.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch12.OnText = "Middle East Currency Enabled"
        Me.ToggleSwitch12.Size = New System.Drawing.Size(491, 39)
        Me.ToggleSwitch12.TabIndex = 10
        '
        'ToggleSwitch11
        '
        Me.ToggleSwitch11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToggleSwitch11.Location = New System.Drawing.Point(3, 246)
        Me.ToggleSwitch11.Name = "ToggleSwitch11"
        Me.ToggleSwitch11.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch11.OffText = "Multi Currency Disabled"
        Me.ToggleSwitch11.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch11.OnText = "Multi Currency Enabled"
        Me.ToggleSwitch11.Size = New System.Drawing.Size(491, 39)
        Me.ToggleSwitch11.TabIndex = 9
        Me.ToggleSwitch11.Visible = False
        '
        'TextBoxDCS16
        '
        Me.TextBoxDCS16.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxDCS16.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TextBoxDCS16.DecimalPlaces = 0
        Me.TextBoxDCS16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS16.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS16.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS16.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS16.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS16.InlineText = Nothing
        Me.TextBoxDCS16.IsNegativeAllowed = False
        Me.TextBoxDCS16.Location = New System.Drawing.Point(500, 116)
        Me.TextBoxDCS16.MaxLength = 20
        Me.TextBoxDCS16.MaxLines = 0R
        Me.TextBoxDCS16.MaxValue = 0R
        Me.TextBoxDCS16.MinValue = 0R
        Me.TextBoxDCS16.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS16.Name = "TextBoxDCS16"
        Me.TextBoxDCS16.ShowSearchButton = False
        Me.TextBoxDCS16.Size = New System.Drawing.Size(491, 30)
        Me.TextBoxDCS16.SuppressNavigation = False
        Me.TextBoxDCS16.TabIndex = 6
        Me.TextBoxDCS16.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UPPERCase
        '
        'TextBoxDCS15
        '
        Me.TextBoxDCS15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxDCS15.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TextBoxDCS15.DecimalPlaces = 0
        Me.TextBoxDCS15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxDCS15.FocusBackColor = System.Drawing.Color.White
        Me.TextBoxDCS15.FocusForeColor = System.Drawing.Color.Black
        Me.TextBoxDCS15.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TextBoxDCS15.ForeColor = System.Drawing.Color.Silver
        Me.TextBoxDCS15.InlineText = Nothing
        Me.TextBoxDCS15.IsNegativeAllowed = False
        Me.TextBoxDCS15.Location = New System.Drawing.Point(3, 116)
        Me.TextBoxDCS15.MaxLength = 20
        Me.TextBoxDCS15.MaxLines = 0R
        Me.TextBoxDCS15.MaxValue = 0R
        Me.TextBoxDCS15.MinValue = 0R
        Me.TextBoxDCS15.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TextBoxDCS15.Name = "TextBoxDCS15"
        Me.TextBoxDCS15.ShowSearchButton = False
        Me.TextBoxDCS15.Size = New System.Drawing.Size(491, 30)
        Me.TextBoxDCS15.SuppressNavigation = False
        Me.TextBoxDCS15.TabIndex = 2
        Me.TextBoxDCS15.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.UPPERCase
        '
        'LabelDCS81
        '
        Me.LabelDCS81.AutoSize = True
        Me.LabelDCS81.DisableRightButtonSwap = False
        Me.LabelDCS81.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS81.Location = New System.Drawing.Point(500, 90)
        Me.LabelDCS81.Name = "LabelDCS81"
        Me.LabelDCS81.SecondaryText = Nothing
        Me.LabelDCS81.Size = New System.Drawing.Size(491, 23)
        Me.LabelDCS81.TabIndex = 8
        '
        'LabelDCS80
        '
        Me.LabelDCS80.AutoSize = True
        Me.LabelDCS80.DisableRightButtonSwap = False
        Me.LabelDCS80.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS80.Location = New System.Drawing.Point(3, 90)
        Me.LabelDCS80.Name = "LabelDCS80"
        Me.LabelDCS80.SecondaryText = Nothing
        Me.LabelDCS80.Size = New System.Drawing.Size(491, 23)
        Me.LabelDCS80.TabIndex = 7
        '
        'LabelDCS79
        '
        Me.LabelDCS79.AutoSize = True
        Me.LabelDCS79.DisableRightButtonSwap = False
        Me.LabelDCS79.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS79.Location = New System.Drawing.Point(500, 33)
        Me.LabelDCS79.Name = "LabelDCS79"
        Me.LabelDCS79.SecondaryText = Nothing
        Me.LabelDCS79.Size = New System.Drawing.Size(491, 23)
        Me.LabelDCS79.TabIndex = 5
        '
        'ComboBoxDCS9
        '
        Me.ComboBoxDCS9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxDCS9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDCS9.FocusBackColor = System.Drawing.Color.White
        Me.ComboBoxDCS9.FocusForeColor = System.Drawing.Color.Black
        Me.ComboBoxDCS9.FormattingEnabled = True
        Me.ComboBoxDCS9.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.ComboBoxDCS9.Location = New System.Drawing.Point(3, 59)
        Me.ComboBoxDCS9.Name = "ComboBoxDCS9"
        Me.ComboBoxDCS9.Size = New System.Drawing.Size(491, 24)
        Me.ComboBoxDCS9.StrictItemSelect = False
        Me.ComboBoxDCS9.SuppressNavigation = False
        Me.ComboBoxDCS9.TabIndex = 1
        '
        'LabelDCS78
        '
        Me.LabelDCS78.AutoSize = True
        Me.LabelDCS78.DisableRightButtonSwap = False
        Me.LabelDCS78.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS78.Location = New System.Drawing.Point(3, 33)
        Me.LabelDCS78.Name = "LabelDCS78"
        Me.LabelDCS78.SecondaryText = Nothing
        Me.LabelDCS78.Size = New System.Drawing.Size(491, 23)
        Me.LabelDCS78.TabIndex = 0
        Me.LabelDCS78.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LabelDCS77
        '
        Me.LabelDCS77.AutoSize = True
        Me.LabelDCS77.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.LabelDCS77.DisableRightButtonSwap = False
        Me.LabelDCS77.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS77.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS77.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS77.Name = "LabelDCS77"
        Me.LabelDCS77.SecondaryText = Nothing
        Me.LabelDCS77.Size = New System.Drawing.Size(988, 32)
        Me.LabelDCS77.TabIndex = 3
        '
        'ComboBoxDCS8
        '
        Me.ComboBoxDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxDCS8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDCS8.FocusBackColor = System.Drawing.Color.White
        Me.ComboBoxDCS8.FocusForeColor = System.Drawing.Color.Black
        Me.ComboBoxDCS8.FormattingEnabled = True
        Me.ComboBoxDCS8.Items.AddRange(New Object() {"Lakhs & Crores", "Millions & Billions"})
        Me.ComboBoxDCS8.Location = New System.Drawing.Point(500, 59)
        Me.ComboBoxDCS8.Name = "ComboBoxDCS8"
        Me.ComboBoxDCS8.Size = New System.Drawing.Size(491, 24)
        Me.ComboBoxDCS8.StrictItemSelect = False
        Me.ComboBoxDCS8.SuppressNavigation = False
        Me.ComboBoxDCS8.TabIndex = 5
        '
        'TableLayoutPanelDCS17
        '
        Me.TableLayoutPanelDCS17.ColumnCount = 2
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS17.Location = New System.Drawing.Point(4, 344)
        Me.TableLayoutPanelDCS17.Name = "TableLayoutPanelDCS17"
        Me.TableLayoutPanelDCS17.RowCount = 3
        Me.TableLayoutPanelDCS17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanelDCS17.Size = New System.Drawing.Size(994, 131)
        Me.TableLayoutPanelDCS17.TabIndex = 1
        '
        'LabelDCS76
        '
        Me.LabelDCS76.AutoSize = True
        Me.LabelDCS76.DisableRightButtonSwap = False
        Me.LabelDCS76.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS76.Location = New System.Drawing.Point(500, 63)
        Me.LabelDCS76.Name = "LabelDCS76"
        Me.LabelDCS76.SecondaryText = Nothing
        Me.LabelDCS76.Size = New System.Drawing.Size(491, 23)
        Me.LabelDCS76.TabIndex = 5
        '
        'LabelDCS75
        '
        Me.LabelDCS75.AutoSize = True
        Me.LabelDCS75.DisableRightButtonSwap = False
        Me.LabelDCS75.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS75.Location = New System.Drawing.Point(3, 43)
        Me.LabelDCS75.Name = "LabelDCS75"
        Me.LabelDCS75.SecondaryText = Nothing
        Me.LabelDCS75.Size = New System.Drawing.Size(491, 43)
        Me.LabelDCS75.TabIndex = 4
        '
        'LabelDCS74
        '
        Me.LabelDCS74.AutoSize = True
        Me.LabelDCS74.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.LabelDCS74.DisableRightButtonSwap = False
        Me.LabelDCS74.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelDCS74.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDCS74.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS74.Name = "LabelDCS74"
        Me.LabelDCS74.SecondaryText = Nothing
        Me.LabelDCS74.Size = New System.Drawing.Size(988, 43)
        Me.LabelDCS74.TabIndex = 3
        '
        'ComboBoxDCS7
        '
        Me.ComboBoxDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxDCS7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDCS7.FocusBackColor = System.Drawing.Color.White
        Me.ComboBoxDCS7.FocusForeColor = System.Drawing.Color.Black
        Me.ComboBoxDCS7.FormattingEnabled = True
        Me.ComboBoxDCS7.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6"})
        Me.ComboBoxDCS7.Location = New System.Drawing.Point(3, 89)
        Me.ComboBoxDCS7.Name = "ComboBoxDCS7"
        Me.ComboBoxDCS7.Size = New System.Drawing.Size(491, 24)
        Me.ComboBoxDCS7.StrictItemSelect = False
        Me.ComboBoxDCS7.SuppressNavigation = False
        Me.ComboBoxDCS7.TabIndex = 4
        '
        'ComboBoxDCS6
        '
        Me.ComboBoxDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxDCS6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDCS6.FocusBackColor = System.Drawing.Color.White
        Me.ComboBoxDCS6.FocusForeColor = System.Drawing.Color.Black
        Me.ComboBoxDCS6.FormattingEnabled = True
        Me.ComboBoxDCS6.Items.AddRange(New Object() {"None"})
        Me.ComboBoxDCS6.Location = New System.Drawing.Point(500, 89)
        Me.ComboBoxDCS6.Name = "ComboBoxDCS6"
        Me.ComboBoxDCS6.Size = New System.Drawing.Size(491, 24)
        Me.ComboBoxDCS6.StrictItemSelect = False
        Me.ComboBoxDCS6.SuppressNavigation = False
        Me.ComboBoxDCS6.TabIndex = 8
        '
        'LabelDCS73
        '
        Me.LabelDCS73.AutoSize = True
        Me.LabelDCS73.DisableRightButtonSwap = False
        Me.LabelDCS73.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS73.Location = New System.Drawing.Point(504, 80)
        Me.LabelDCS73.Name = "LabelDCS73"
        Me.LabelDCS73.SecondaryText = Nothing
        Me.LabelDCS73.Size = New System.Drawing.Size(495, 23)
        Me.LabelDCS73.TabIndex = 17
        '
        'ToggleSwitch10
        '
        Me.ToggleSwitch10.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToggleSwitch10.Location = New System.Drawing.Point(504, 106)
    End Sub

End Class
