Partial Class frmDeviceIntegration
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeviceIntegration))
        '
        'txtReceived
        '
        Me.txtReceived.Name = "txtReceived"
        Me.txtReceived.ShowSearchButton = False
        Me.txtReceived.Size = New System.Drawing.Size(440, 55)
        Me.txtReceived.SuppressNavigation = False
        Me.txtReceived.TabIndex = 15
        Me.txtReceived.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AlphaNumeric
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(749, 442)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Pole Display"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.txtPoleDisplayLines, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPoleBitsPerSecond, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPoleDataBits, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPoleParity, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPoleStopBits, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbPoleBitsPerSecond, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbPoleDataBits, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbPoleParity, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbPoleStopBits, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPoleFlowControl, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.TableLayoutPanel5, 1, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbPoleFlowControl, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblSelectPoledisplay, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.tgsPoledisplay, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbPolePort, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPolePort, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.btntestpoledisplay, 1, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.LabelDCS28, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.LabelDCS29, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.TxtCharacterWidth, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.TxtTestMessage, 1, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.Label1, 0, 7)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 12
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.122449!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.575963!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.070294!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.977324!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.029479!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.802721!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.390022!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.01814!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(749, 442)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'txtPoleDisplayLines
        '
        Me.txtPoleDisplayLines.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.txtPoleDisplayLines.DecimalPlaces = 0
        Me.txtPoleDisplayLines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPoleDisplayLines.FocusBackColor = System.Drawing.Color.White
        Me.txtPoleDisplayLines.FocusForeColor = System.Drawing.Color.Black
        Me.txtPoleDisplayLines.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPoleDisplayLines.ForeColor = System.Drawing.Color.Silver
        Me.txtPoleDisplayLines.InlineText = Nothing
        Me.txtPoleDisplayLines.IsNegativeAllowed = False
        Me.txtPoleDisplayLines.Location = New System.Drawing.Point(302, 254)
        Me.txtPoleDisplayLines.MaxLines = 0R
        Me.txtPoleDisplayLines.MaxValue = 0R
        Me.txtPoleDisplayLines.MinValue = 0R
        Me.txtPoleDisplayLines.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPoleDisplayLines.Name = "txtPoleDisplayLines"
        Me.txtPoleDisplayLines.ShowSearchButton = False
        Me.txtPoleDisplayLines.Size = New System.Drawing.Size(444, 30)
        Me.txtPoleDisplayLines.SuppressNavigation = False
        Me.txtPoleDisplayLines.TabIndex = 8
        Me.txtPoleDisplayLines.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AlphaNumeric
        '
        'lblPoleBitsPerSecond
        '
        Me.lblPoleBitsPerSecond.AutoSize = True
        Me.lblPoleBitsPerSecond.DisableRightButtonSwap = False
        Me.lblPoleBitsPerSecond.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPoleBitsPerSecond.Location = New System.Drawing.Point(3, 70)
        Me.lblPoleBitsPerSecond.Name = "lblPoleBitsPerSecond"
        Me.lblPoleBitsPerSecond.SecondaryText = Nothing
        Me.lblPoleBitsPerSecond.Size = New System.Drawing.Size(293, 23)
        Me.lblPoleBitsPerSecond.TabIndex = 0
        Me.lblPoleBitsPerSecond.Text = "Bits Per Second"
        Me.lblPoleBitsPerSecond.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPoleDataBits
        '
        Me.lblPoleDataBits.AutoSize = True
        Me.lblPoleDataBits.DisableRightButtonSwap = False
        Me.lblPoleDataBits.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPoleDataBits.Location = New System.Drawing.Point(3, 110)
        Me.lblPoleDataBits.Name = "lblPoleDataBits"
        Me.lblPoleDataBits.SecondaryText = Nothing
        Me.lblPoleDataBits.Size = New System.Drawing.Size(293, 23)
        Me.lblPoleDataBits.TabIndex = 1
        Me.lblPoleDataBits.Text = "Data Bits"
        Me.lblPoleDataBits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPoleParity
        '
        Me.lblPoleParity.AutoSize = True
        Me.lblPoleParity.DisableRightButtonSwap = False
        Me.lblPoleParity.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPoleParity.Location = New System.Drawing.Point(3, 154)
        Me.lblPoleParity.Name = "lblPoleParity"
        Me.lblPoleParity.SecondaryText = Nothing
        Me.lblPoleParity.Size = New System.Drawing.Size(293, 23)
        Me.lblPoleParity.TabIndex = 2
        Me.lblPoleParity.Text = "Parity"
        Me.lblPoleParity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPoleStopBits
        '
        Me.lblPoleStopBits.AutoSize = True
        Me.lblPoleStopBits.DisableRightButtonSwap = False
        Me.lblPoleStopBits.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPoleStopBits.Location = New System.Drawing.Point(3, 191)
        Me.lblPoleStopBits.Name = "lblPoleStopBits"
        Me.lblPoleStopBits.SecondaryText = Nothing
        Me.lblPoleStopBits.Size = New System.Drawing.Size(293, 23)
        Me.lblPoleStopBits.TabIndex = 3
        Me.lblPoleStopBits.Text = "Stop Bits"
        Me.lblPoleStopBits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPoleBitsPerSecond
        '
        Me.cmbPoleBitsPerSecond.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPoleBitsPerSecond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPoleBitsPerSecond.FocusBackColor = System.Drawing.Color.White
        Me.cmbPoleBitsPerSecond.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPoleBitsPerSecond.FormattingEnabled = True
        Me.cmbPoleBitsPerSecond.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cmbPoleBitsPerSecond.Location = New System.Drawing.Point(302, 67)
        Me.cmbPoleBitsPerSecond.Name = "cmbPoleBitsPerSecond"
        Me.cmbPoleBitsPerSecond.Size = New System.Drawing.Size(444, 29)
        Me.cmbPoleBitsPerSecond.StrictItemSelect = False
        Me.cmbPoleBitsPerSecond.SuppressNavigation = False
        Me.cmbPoleBitsPerSecond.TabIndex = 3
        '
        'cmbPoleDataBits
        '
        Me.cmbPoleDataBits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPoleDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPoleDataBits.FocusBackColor = System.Drawing.Color.White
        Me.cmbPoleDataBits.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPoleDataBits.FormattingEnabled = True
        Me.cmbPoleDataBits.Items.AddRange(New Object() {"5", "6", "7", "8"})
        Me.cmbPoleDataBits.Location = New System.Drawing.Point(302, 96)
        Me.cmbPoleDataBits.Name = "cmbPoleDataBits"
        Me.cmbPoleDataBits.Size = New System.Drawing.Size(444, 29)
        Me.cmbPoleDataBits.StrictItemSelect = False
        Me.cmbPoleDataBits.SuppressNavigation = False
        Me.cmbPoleDataBits.TabIndex = 4
        '
        'cmbPoleParity
        '
        Me.cmbPoleParity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPoleParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPoleParity.FocusBackColor = System.Drawing.Color.White
        Me.cmbPoleParity.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPoleParity.FormattingEnabled = True
        Me.cmbPoleParity.Items.AddRange(New Object() {"Even", "Odd", "Mark", "Space", "None"})
        Me.cmbPoleParity.Location = New System.Drawing.Point(302, 136)
        Me.cmbPoleParity.Name = "cmbPoleParity"
        Me.cmbPoleParity.Size = New System.Drawing.Size(444, 29)
        Me.cmbPoleParity.StrictItemSelect = False
        Me.cmbPoleParity.SuppressNavigation = False
        Me.cmbPoleParity.TabIndex = 5
        '
        'cmbPoleStopBits
        '
        Me.cmbPoleStopBits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPoleStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPoleStopBits.FocusBackColor = System.Drawing.Color.White
        Me.cmbPoleStopBits.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPoleStopBits.FormattingEnabled = True
        Me.cmbPoleStopBits.Items.AddRange(New Object() {"1", "1.5", "2"})
        Me.cmbPoleStopBits.Location = New System.Drawing.Point(302, 180)
        Me.cmbPoleStopBits.Name = "cmbPoleStopBits"
        Me.cmbPoleStopBits.Size = New System.Drawing.Size(444, 29)
        Me.cmbPoleStopBits.StrictItemSelect = False
        Me.cmbPoleStopBits.SuppressNavigation = False
        Me.cmbPoleStopBits.TabIndex = 6
        '
        'lblPoleFlowControl
        '
        Me.lblPoleFlowControl.AutoSize = True
        Me.lblPoleFlowControl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPoleFlowControl.Location = New System.Drawing.Point(3, 228)
        Me.lblPoleFlowControl.Name = "lblPoleFlowControl"
        Me.lblPoleFlowControl.Size = New System.Drawing.Size(293, 23)
        Me.lblPoleFlowControl.TabIndex = 8
        Me.lblPoleFlowControl.Text = "Flow Control"
        Me.lblPoleFlowControl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.BtnPoleSave, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Button4, 1, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(302, 389)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(444, 50)
        Me.TableLayoutPanel5.TabIndex = 10
        '
        'BtnPoleSave
        '
        Me.BtnPoleSave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnPoleSave.Image = CType(resources.GetObject("BtnPoleSave.Image"), System.Drawing.Image)
        Me.BtnPoleSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPoleSave.Location = New System.Drawing.Point(3, 3)
        Me.BtnPoleSave.Name = "BtnPoleSave"
        Me.BtnPoleSave.Size = New System.Drawing.Size(216, 44)
        Me.BtnPoleSave.TabIndex = 0
        Me.BtnPoleSave.Text = "Save"
        Me.BtnPoleSave.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(225, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(216, 44)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Close"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'cmbPoleFlowControl
        '
        Me.cmbPoleFlowControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPoleFlowControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPoleFlowControl.FocusBackColor = System.Drawing.Color.White
        Me.cmbPoleFlowControl.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPoleFlowControl.FormattingEnabled = True
        Me.cmbPoleFlowControl.Items.AddRange(New Object() {"None"})
        Me.cmbPoleFlowControl.Location = New System.Drawing.Point(302, 217)
        Me.cmbPoleFlowControl.Name = "cmbPoleFlowControl"
        Me.cmbPoleFlowControl.Size = New System.Drawing.Size(444, 29)
        Me.cmbPoleFlowControl.StrictItemSelect = False
        Me.cmbPoleFlowControl.SuppressNavigation = False
        Me.cmbPoleFlowControl.TabIndex = 7
        '
        'lblSelectPoledisplay
        '
        Me.lblSelectPoledisplay.AutoSize = True
        Me.lblSelectPoledisplay.DisableRightButtonSwap = False
        Me.lblSelectPoledisplay.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelectPoledisplay.Location = New System.Drawing.Point(3, 14)
        Me.lblSelectPoledisplay.Name = "lblSelectPoledisplay"
        Me.lblSelectPoledisplay.SecondaryText = Nothing
        Me.lblSelectPoledisplay.Size = New System.Drawing.Size(293, 23)
        Me.lblSelectPoledisplay.TabIndex = 12
        Me.lblSelectPoledisplay.Text = "Select Pole Display enabled or not"
        Me.lblSelectPoledisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tgsPoledisplay
        '
        Me.tgsPoledisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsPoledisplay.Location = New System.Drawing.Point(302, 3)
        Me.tgsPoledisplay.Name = "tgsPoledisplay"
        Me.tgsPoledisplay.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsPoledisplay.OffText = "Pole Display Disabled"
        Me.tgsPoledisplay.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsPoledisplay.OnText = "Pole Display Enabled"
        Me.tgsPoledisplay.Size = New System.Drawing.Size(444, 31)
        Me.tgsPoledisplay.TabIndex = 1
        '
        'cmbPolePort
        '
        Me.cmbPolePort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbPolePort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPolePort.FocusBackColor = System.Drawing.Color.White
        Me.cmbPolePort.FocusForeColor = System.Drawing.Color.Black
        Me.cmbPolePort.FormattingEnabled = True
        Me.cmbPolePort.Location = New System.Drawing.Point(302, 40)
        Me.cmbPolePort.Name = "cmbPolePort"
        Me.cmbPolePort.Size = New System.Drawing.Size(444, 29)
        Me.cmbPolePort.StrictItemSelect = False
        Me.cmbPolePort.SuppressNavigation = False
        Me.cmbPolePort.TabIndex = 2
        '
        'lblPolePort
        '
        Me.lblPolePort.AutoSize = True
        Me.lblPolePort.DisableRightButtonSwap = False
        Me.lblPolePort.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPolePort.Location = New System.Drawing.Point(3, 41)
        Me.lblPolePort.Name = "lblPolePort"
        Me.lblPolePort.SecondaryText = Nothing
        Me.lblPolePort.Size = New System.Drawing.Size(293, 23)
        Me.lblPolePort.TabIndex = 15
        Me.lblPolePort.Text = "Port"
        '
        'btntestpoledisplay
        '
        Me.btntestpoledisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btntestpoledisplay.Location = New System.Drawing.Point(302, 352)
        Me.btntestpoledisplay.Name = "btntestpoledisplay"
        Me.btntestpoledisplay.Size = New System.Drawing.Size(444, 31)
        Me.btntestpoledisplay.TabIndex = 16
        Me.btntestpoledisplay.Text = "Pole Display Test"
        Me.btntestpoledisplay.UseVisualStyleBackColor = True
        '
        'LabelDCS28
        '
        Me.LabelDCS28.AutoSize = True
        Me.LabelDCS28.DisableRightButtonSwap = False
        Me.LabelDCS28.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS28.Location = New System.Drawing.Point(3, 288)
        Me.LabelDCS28.Name = "LabelDCS28"
        Me.LabelDCS28.SecondaryText = Nothing
        Me.LabelDCS28.Size = New System.Drawing.Size(293, 31)
        Me.LabelDCS28.TabIndex = 17
        Me.LabelDCS28.Text = "Pole Display Single Line Character Width"
        '
        'LabelDCS29
        '
        Me.LabelDCS29.AutoSize = True
        Me.LabelDCS29.DisableRightButtonSwap = False
        Me.LabelDCS29.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS29.Location = New System.Drawing.Point(3, 326)
        Me.LabelDCS29.Name = "LabelDCS29"
        Me.LabelDCS29.SecondaryText = Nothing
        Me.LabelDCS29.Size = New System.Drawing.Size(293, 23)
        Me.LabelDCS29.TabIndex = 18
        Me.LabelDCS29.Text = "Welcome Message"
        '
        'TxtCharacterWidth
        '
        Me.TxtCharacterWidth.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TxtCharacterWidth.DecimalPlaces = 0
        Me.TxtCharacterWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtCharacterWidth.FocusBackColor = System.Drawing.Color.White
        Me.TxtCharacterWidth.FocusForeColor = System.Drawing.Color.Black
        Me.TxtCharacterWidth.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtCharacterWidth.ForeColor = System.Drawing.Color.Silver
        Me.TxtCharacterWidth.InlineText = Nothing
        Me.TxtCharacterWidth.IsNegativeAllowed = False
        Me.TxtCharacterWidth.Location = New System.Drawing.Point(302, 291)
        Me.TxtCharacterWidth.MaxLines = 0R
        Me.TxtCharacterWidth.MaxValue = 0R
        Me.TxtCharacterWidth.MinValue = 0R
        Me.TxtCharacterWidth.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtCharacterWidth.Name = "TxtCharacterWidth"
        Me.TxtCharacterWidth.ShowSearchButton = False
        Me.TxtCharacterWidth.Size = New System.Drawing.Size(444, 30)
        Me.TxtCharacterWidth.SuppressNavigation = False
        Me.TxtCharacterWidth.TabIndex = 9
        Me.TxtCharacterWidth.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AlphaNumeric
        '
        'TxtTestMessage
        '
        Me.TxtTestMessage.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Numeric
        Me.TxtTestMessage.DecimalPlaces = 0
        Me.TxtTestMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTestMessage.FocusBackColor = System.Drawing.Color.White
        Me.TxtTestMessage.FocusForeColor = System.Drawing.Color.Black
        Me.TxtTestMessage.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.TxtTestMessage.ForeColor = System.Drawing.Color.Silver
        Me.TxtTestMessage.InlineText = Nothing
        Me.TxtTestMessage.IsNegativeAllowed = False
        Me.TxtTestMessage.Location = New System.Drawing.Point(302, 322)
        Me.TxtTestMessage.MaxLines = 0R
        Me.TxtTestMessage.MaxValue = 0R
        Me.TxtTestMessage.MinValue = 0R
        Me.TxtTestMessage.Multiline = True
        Me.TxtTestMessage.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TxtTestMessage.Name = "TxtTestMessage"
        Me.TxtTestMessage.ShowSearchButton = False
        Me.TxtTestMessage.Size = New System.Drawing.Size(444, 24)
        Me.TxtTestMessage.SuppressNavigation = False
        Me.TxtTestMessage.TabIndex = 10
        Me.TxtTestMessage.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.AlphaNumeric
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.Location = New System.Drawing.Point(3, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(293, 23)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Pole Display Lines "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TableLayoutPanelDCS7)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(749, 442)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "LED8 Display"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TableLayoutPanelDCS7
        '
        Me.TableLayoutPanelDCS7.ColumnCount = 2
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanelDCS7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS30, 0, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS31, 0, 3)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS33, 0, 4)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS34, 0, 5)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cmbLED8BitsPerSecond, 1, 2)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cmbLED8DataBits, 1, 3)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cmbLED8Parity, 1, 4)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cmbLED8StopBits, 1, 5)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.Label2, 0, 6)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.TableLayoutPanelDCS8, 1, 8)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cmbLED8FlowControl, 1, 6)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS35, 0, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.tgsLED8Display, 1, 0)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.cmbLED8Port, 1, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.LabelDCS36, 0, 1)
        Me.TableLayoutPanelDCS7.Controls.Add(Me.btntestLED8display, 1, 7)
        Me.TableLayoutPanelDCS7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS7.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS7.Name = "TableLayoutPanelDCS7"
        Me.TableLayoutPanelDCS7.RowCount = 9
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.122449!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 6.575963!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.070294!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.977324!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.390022!))
        Me.TableLayoutPanelDCS7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.01814!))
        Me.TableLayoutPanelDCS7.Size = New System.Drawing.Size(743, 436)
        Me.TableLayoutPanelDCS7.TabIndex = 2
        '
        'LabelDCS30
        '
        Me.LabelDCS30.AutoSize = True
        Me.LabelDCS30.DisableRightButtonSwap = False
        Me.LabelDCS30.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS30.Location = New System.Drawing.Point(3, 95)
        Me.LabelDCS30.Name = "LabelDCS30"
        Me.LabelDCS30.SecondaryText = Nothing
        Me.LabelDCS30.Size = New System.Drawing.Size(291, 23)
        Me.LabelDCS30.TabIndex = 0
        Me.LabelDCS30.Text = "Bits Per Second"
        Me.LabelDCS30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDCS31
        '
        Me.LabelDCS31.AutoSize = True
        Me.LabelDCS31.DisableRightButtonSwap = False
        Me.LabelDCS31.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS31.Location = New System.Drawing.Point(3, 146)
        Me.LabelDCS31.Name = "LabelDCS31"
        Me.LabelDCS31.SecondaryText = Nothing
        Me.LabelDCS31.Size = New System.Drawing.Size(291, 23)
        Me.LabelDCS31.TabIndex = 1
        Me.LabelDCS31.Text = "Data Bits"
        Me.LabelDCS31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDCS33
        '
        Me.LabelDCS33.AutoSize = True
        Me.LabelDCS33.DisableRightButtonSwap = False
        Me.LabelDCS33.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS33.Location = New System.Drawing.Point(3, 202)
        Me.LabelDCS33.Name = "LabelDCS33"
        Me.LabelDCS33.SecondaryText = Nothing
        Me.LabelDCS33.Size = New System.Drawing.Size(291, 23)
        Me.LabelDCS33.TabIndex = 2
        Me.LabelDCS33.Text = "Parity"
        Me.LabelDCS33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDCS34
        '
        Me.LabelDCS34.AutoSize = True
        Me.LabelDCS34.DisableRightButtonSwap = False
        Me.LabelDCS34.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS34.Location = New System.Drawing.Point(3, 249)
        Me.LabelDCS34.Name = "LabelDCS34"
        Me.LabelDCS34.SecondaryText = Nothing
        Me.LabelDCS34.Size = New System.Drawing.Size(291, 23)
        Me.LabelDCS34.TabIndex = 3
        Me.LabelDCS34.Text = "Stop Bits"
        Me.LabelDCS34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbLED8BitsPerSecond
        '
        Me.cmbLED8BitsPerSecond.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLED8BitsPerSecond.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLED8BitsPerSecond.FocusBackColor = System.Drawing.Color.White
        Me.cmbLED8BitsPerSecond.FocusForeColor = System.Drawing.Color.Black
        Me.cmbLED8BitsPerSecond.FormattingEnabled = True
        Me.cmbLED8BitsPerSecond.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.cmbLED8BitsPerSecond.Location = New System.Drawing.Point(300, 84)
        Me.cmbLED8BitsPerSecond.Name = "cmbLED8BitsPerSecond"
        Me.cmbLED8BitsPerSecond.Size = New System.Drawing.Size(440, 29)
        Me.cmbLED8BitsPerSecond.StrictItemSelect = False
        Me.cmbLED8BitsPerSecond.SuppressNavigation = False
        Me.cmbLED8BitsPerSecond.TabIndex = 3
        '
        'cmbLED8DataBits
        '
        Me.cmbLED8DataBits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLED8DataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLED8DataBits.FocusBackColor = System.Drawing.Color.White
        Me.cmbLED8DataBits.FocusForeColor = System.Drawing.Color.Black
        Me.cmbLED8DataBits.FormattingEnabled = True
        Me.cmbLED8DataBits.Items.AddRange(New Object() {"5", "6", "7", "8"})
        Me.cmbLED8DataBits.Location = New System.Drawing.Point(300, 121)
        Me.cmbLED8DataBits.Name = "cmbLED8DataBits"
        Me.cmbLED8DataBits.Size = New System.Drawing.Size(440, 29)
        Me.cmbLED8DataBits.StrictItemSelect = False
        Me.cmbLED8DataBits.SuppressNavigation = False
        Me.cmbLED8DataBits.TabIndex = 4
        '
        'cmbLED8Parity
        '
        Me.cmbLED8Parity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLED8Parity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLED8Parity.FocusBackColor = System.Drawing.Color.White
        Me.cmbLED8Parity.FocusForeColor = System.Drawing.Color.Black
        Me.cmbLED8Parity.FormattingEnabled = True
        Me.cmbLED8Parity.Items.AddRange(New Object() {"Even", "Odd", "Mark", "Space", "None"})
        Me.cmbLED8Parity.Location = New System.Drawing.Point(300, 172)
        Me.cmbLED8Parity.Name = "cmbLED8Parity"
        Me.cmbLED8Parity.Size = New System.Drawing.Size(440, 29)
        Me.cmbLED8Parity.StrictItemSelect = False
        Me.cmbLED8Parity.SuppressNavigation = False
        Me.cmbLED8Parity.TabIndex = 5
        '
        'cmbLED8StopBits
        '
        Me.cmbLED8StopBits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLED8StopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLED8StopBits.FocusBackColor = System.Drawing.Color.White
        Me.cmbLED8StopBits.FocusForeColor = System.Drawing.Color.Black
        Me.cmbLED8StopBits.FormattingEnabled = True
        Me.cmbLED8StopBits.Items.AddRange(New Object() {"1", "1.5", "2"})
        Me.cmbLED8StopBits.Location = New System.Drawing.Point(300, 228)
        Me.cmbLED8StopBits.Name = "cmbLED8StopBits"
        Me.cmbLED8StopBits.Size = New System.Drawing.Size(440, 29)
        Me.cmbLED8StopBits.StrictItemSelect = False
        Me.cmbLED8StopBits.SuppressNavigation = False
        Me.cmbLED8StopBits.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Location = New System.Drawing.Point(3, 296)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(291, 23)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Flow Control"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanelDCS8
        '
        Me.TableLayoutPanelDCS8.ColumnCount = 2
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.Controls.Add(Me.btnLED8Save, 0, 0)
        Me.TableLayoutPanelDCS8.Controls.Add(Me.Button3, 1, 0)
        Me.TableLayoutPanelDCS8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS8.Location = New System.Drawing.Point(300, 369)
        Me.TableLayoutPanelDCS8.Name = "TableLayoutPanelDCS8"
        Me.TableLayoutPanelDCS8.RowCount = 1
        Me.TableLayoutPanelDCS8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS8.Size = New System.Drawing.Size(440, 64)
        Me.TableLayoutPanelDCS8.TabIndex = 10
        '
        'btnLED8Save
        '
        Me.btnLED8Save.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLED8Save.Image = CType(resources.GetObject("btnLED8Save.Image"), System.Drawing.Image)
        Me.btnLED8Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLED8Save.Location = New System.Drawing.Point(3, 3)
        Me.btnLED8Save.Name = "btnLED8Save"
        Me.btnLED8Save.Size = New System.Drawing.Size(214, 58)
        Me.btnLED8Save.TabIndex = 0
        Me.btnLED8Save.Text = "Save"
        Me.btnLED8Save.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(223, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(214, 58)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Close"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cmbLED8FlowControl
        '
        Me.cmbLED8FlowControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLED8FlowControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLED8FlowControl.FocusBackColor = System.Drawing.Color.White
        Me.cmbLED8FlowControl.FocusForeColor = System.Drawing.Color.Black
        Me.cmbLED8FlowControl.FormattingEnabled = True
        Me.cmbLED8FlowControl.Items.AddRange(New Object() {"None"})
        Me.cmbLED8FlowControl.Location = New System.Drawing.Point(300, 275)
        Me.cmbLED8FlowControl.Name = "cmbLED8FlowControl"
        Me.cmbLED8FlowControl.Size = New System.Drawing.Size(440, 29)
        Me.cmbLED8FlowControl.StrictItemSelect = False
        Me.cmbLED8FlowControl.SuppressNavigation = False
        Me.cmbLED8FlowControl.TabIndex = 7
        '
        'LabelDCS35
        '
        Me.LabelDCS35.AutoSize = True
        Me.LabelDCS35.DisableRightButtonSwap = False
        Me.LabelDCS35.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS35.Location = New System.Drawing.Point(3, 24)
        Me.LabelDCS35.Name = "LabelDCS35"
        Me.LabelDCS35.SecondaryText = Nothing
        Me.LabelDCS35.Size = New System.Drawing.Size(291, 23)
        Me.LabelDCS35.TabIndex = 12
        Me.LabelDCS35.Text = "Select LED8 Display enabled or not"
        Me.LabelDCS35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tgsLED8Display
        '
        Me.tgsLED8Display.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsLED8Display.Location = New System.Drawing.Point(300, 3)
        Me.tgsLED8Display.Name = "tgsLED8Display"
        Me.tgsLED8Display.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsLED8Display.OffText = "LED8 Display Disabled"
        Me.tgsLED8Display.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsLED8Display.OnText = "LED8 Display Enabled"
        Me.tgsLED8Display.Size = New System.Drawing.Size(440, 41)
        Me.tgsLED8Display.TabIndex = 1
        '
        'cmbLED8Port
        '
        Me.cmbLED8Port.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLED8Port.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLED8Port.FocusBackColor = System.Drawing.Color.White
        Me.cmbLED8Port.FocusForeColor = System.Drawing.Color.Black
        Me.cmbLED8Port.FormattingEnabled = True
        Me.cmbLED8Port.Location = New System.Drawing.Point(300, 50)
        Me.cmbLED8Port.Name = "cmbLED8Port"
        Me.cmbLED8Port.Size = New System.Drawing.Size(440, 29)
        Me.cmbLED8Port.StrictItemSelect = False
        Me.cmbLED8Port.SuppressNavigation = False
        Me.cmbLED8Port.TabIndex = 2
        '
        'LabelDCS36
        '
        Me.LabelDCS36.AutoSize = True
        Me.LabelDCS36.DisableRightButtonSwap = False
        Me.LabelDCS36.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS36.Location = New System.Drawing.Point(3, 58)
        Me.LabelDCS36.Name = "LabelDCS36"
        Me.LabelDCS36.SecondaryText = Nothing
        Me.LabelDCS36.Size = New System.Drawing.Size(291, 23)
        Me.LabelDCS36.TabIndex = 15
        Me.LabelDCS36.Text = "Port"
        '
        'btntestLED8display
        '
        Me.btntestLED8display.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btntestLED8display.Location = New System.Drawing.Point(300, 322)
        Me.btntestLED8display.Name = "btntestLED8display"
        Me.btntestLED8display.Size = New System.Drawing.Size(440, 41)
        Me.btntestLED8display.TabIndex = 16
        Me.btntestLED8display.Text = "LED8 Display Test"
        Me.btntestLED8display.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TableLayoutPanelDCS6)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbccontrol)
        Me.SplitContainer1.Size = New System.Drawing.Size(1001, 471)
        Me.SplitContainer1.SplitterDistance = 240
        Me.SplitContainer1.TabIndex = 1
        '
        'TableLayoutPanelDCS6
        '
        Me.TableLayoutPanelDCS6.ColumnCount = 1
        Me.TableLayoutPanelDCS6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS6.Controls.Add(Me.LabelDCS32, 0, 0)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.lstComputerName, 0, 1)
        Me.TableLayoutPanelDCS6.Controls.Add(Me.lblComputer, 0, 2)
        Me.TableLayoutPanelDCS6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanelDCS6.Name = "TableLayoutPanelDCS6"
        Me.TableLayoutPanelDCS6.RowCount = 3
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 427.0!))
        Me.TableLayoutPanelDCS6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.TableLayoutPanelDCS6.Size = New System.Drawing.Size(240, 471)
        Me.TableLayoutPanelDCS6.TabIndex = 0
        '
        'LabelDCS32
        '
        Me.LabelDCS32.AutoSize = True
        Me.LabelDCS32.DisableRightButtonSwap = False
        Me.LabelDCS32.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS32.Location = New System.Drawing.Point(3, 0)
        Me.LabelDCS32.Name = "LabelDCS32"
        Me.LabelDCS32.SecondaryText = Nothing
        Me.LabelDCS32.Size = New System.Drawing.Size(234, 3)
        Me.LabelDCS32.TabIndex = 0
        Me.LabelDCS32.Text = "Computer Name:"
        '
        'lstComputerName
        '
        Me.lstComputerName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstComputerName.FocusBackColor = System.Drawing.Color.White
        Me.lstComputerName.FocusForeColor = System.Drawing.Color.Black
        Me.lstComputerName.FormattingEnabled = True
        Me.lstComputerName.ItemHeight = 21
        Me.lstComputerName.Location = New System.Drawing.Point(3, 6)
        Me.lstComputerName.Name = "lstComputerName"
        Me.lstComputerName.Size = New System.Drawing.Size(234, 421)
        Me.lstComputerName.StrictItemSelect = False
        Me.lstComputerName.TabIndex = 1
        '
        'lblComputer
        '
        Me.lblComputer.AutoSize = True
        Me.lblComputer.DisableRightButtonSwap = False
        Me.lblComputer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblComputer.Location = New System.Drawing.Point(3, 430)
        Me.lblComputer.Name = "lblComputer"
        Me.lblComputer.SecondaryText = Nothing
        Me.lblComputer.Size = New System.Drawing.Size(234, 41)
        Me.lblComputer.TabIndex = 2
        '
        'frmDeviceIntegration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1001, 471)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmDeviceIntegration"
        Me.Text = "Terminal Device Integration"
        Me.tbccontrol.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.MainTable.ResumeLayout(False)
        Me.MainTable.PerformLayout()
        Me.TableLayoutPanelDCS1.ResumeLayout(False)
        Me.TableLayoutPanelDCS1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.ResumeLayout(False)
        Me.TableLayoutPanelDCS2.PerformLayout()
        Me.TableLayoutPanelDCS3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.ResumeLayout(False)
        Me.TableLayoutPanelDCS4.PerformLayout()
        Me.TableLayoutPanelDCS5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.ResumeLayout(False)
        Me.TableLayoutPanelDCS7.PerformLayout()
        Me.TableLayoutPanelDCS8.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.ResumeLayout(False)
        Me.TableLayoutPanelDCS6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
