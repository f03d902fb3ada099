Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'txtLanguageTest
        '
        Me.txtLanguageTest.DecimalPlaces = 0
        Me.txtLanguageTest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLanguageTest.FocusBackColor = System.Drawing.Color.White
        Me.txtLanguageTest.FocusForeColor = System.Drawing.Color.Black
        Me.txtLanguageTest.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtLanguageTest.ForeColor = System.Drawing.Color.Silver
        Me.txtLanguageTest.InlineText = Nothing
        Me.txtLanguageTest.IsNegativeAllowed = False
        Me.txtLanguageTest.Location = New System.Drawing.Point(3, 180)
        Me.txtLanguageTest.MaxLines = 0R
        Me.txtLanguageTest.MaxValue = 0R
        Me.txtLanguageTest.MinValue = 0R
        Me.txtLanguageTest.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLanguageTest.Name = "txtLanguageTest"
        Me.txtLanguageTest.ShowSearchButton = False
        Me.txtLanguageTest.Size = New System.Drawing.Size(495, 30)
        Me.txtLanguageTest.SuppressNavigation = False
        Me.txtLanguageTest.TabIndex = 2
        Me.txtLanguageTest.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'cmbLanguage
        '
        Me.cmbLanguage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.FocusBackColor = System.Drawing.Color.White
        Me.cmbLanguage.FocusForeColor = System.Drawing.Color.Black
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Items.AddRange(New Object() {"English", "Arabic", "Malayalam", "Chinese", "Tamil", "French", "Russian"})
        Me.cmbLanguage.Location = New System.Drawing.Point(3, 36)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(495, 29)
        Me.cmbLanguage.StrictItemSelect = False
        Me.cmbLanguage.SuppressNavigation = False
        Me.cmbLanguage.TabIndex = 1
        '
        'lblLanguagetest
        '
        Me.lblLanguagetest.AutoSize = True
        Me.lblLanguagetest.DisableRightButtonSwap = False
        Me.lblLanguagetest.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLanguagetest.Location = New System.Drawing.Point(3, 154)
        Me.lblLanguagetest.Name = "lblLanguagetest"
        Me.lblLanguagetest.SecondaryText = Nothing
        Me.lblLanguagetest.Size = New System.Drawing.Size(495, 23)
        Me.lblLanguagetest.TabIndex = 10
        Me.lblLanguagetest.Text = "Type Here For Language Test:"
        '
        'lblLanguageRightToleft
        '
        Me.lblLanguageRightToleft.AutoSize = True
        Me.lblLanguageRightToleft.DisableRightButtonSwap = False
        Me.lblLanguageRightToleft.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLanguageRightToleft.Location = New System.Drawing.Point(504, 10)
        Me.lblLanguageRightToleft.Name = "lblLanguageRightToleft"
        Me.lblLanguageRightToleft.SecondaryText = Nothing
        Me.lblLanguageRightToleft.Size = New System.Drawing.Size(496, 23)
        Me.lblLanguageRightToleft.TabIndex = 11
        Me.lblLanguageRightToleft.Text = "Text and Label Orientation For Right to Left (Arabic )"
        '
        'tgsLanguageRightToleft
        '
        Me.tgsLanguageRightToleft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsLanguageRightToleft.Location = New System.Drawing.Point(504, 36)
        Me.tgsLanguageRightToleft.Name = "tgsLanguageRightToleft"
        Me.tgsLanguageRightToleft.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsLanguageRightToleft.OffText = "Left to right Orientation"
        Me.tgsLanguageRightToleft.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsLanguageRightToleft.OnText = "Right to Left Orientation"
        Me.tgsLanguageRightToleft.Size = New System.Drawing.Size(496, 26)
        Me.tgsLanguageRightToleft.TabIndex = 3
        '
        'btCReateLanguage
        '
        Me.btCReateLanguage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btCReateLanguage.Location = New System.Drawing.Point(504, 180)
        Me.btCReateLanguage.Name = "btCReateLanguage"
        Me.btCReateLanguage.Size = New System.Drawing.Size(496, 36)
        Me.btCReateLanguage.TabIndex = 4
        Me.btCReateLanguage.Text = "Create Language File"
        Me.btCReateLanguage.UseVisualStyleBackColor = True
        '
        'LabelDCS1
        '
        Me.LabelDCS1.AutoSize = True
        Me.LabelDCS1.DisableRightButtonSwap = False
        Me.LabelDCS1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS1.Location = New System.Drawing.Point(3, 74)
        Me.LabelDCS1.Name = "LabelDCS1"
        Me.LabelDCS1.SecondaryText = Nothing
        Me.LabelDCS1.Size = New System.Drawing.Size(495, 23)
        Me.LabelDCS1.TabIndex = 12
        Me.LabelDCS1.Text = "Select Alternate Language"
        '
        'cmbAlternateLanguage
        '
        Me.cmbAlternateLanguage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbAlternateLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlternateLanguage.FocusBackColor = System.Drawing.Color.White
        Me.cmbAlternateLanguage.FocusForeColor = System.Drawing.Color.Black
        Me.cmbAlternateLanguage.FormattingEnabled = True
        Me.cmbAlternateLanguage.Items.AddRange(New Object() {"English", "Arabic", "Malayalam", "Tamil", "Chinees"})
        Me.cmbAlternateLanguage.Location = New System.Drawing.Point(3, 100)
        Me.cmbAlternateLanguage.Name = "cmbAlternateLanguage"
        Me.cmbAlternateLanguage.Size = New System.Drawing.Size(495, 29)
        Me.cmbAlternateLanguage.StrictItemSelect = False
        Me.cmbAlternateLanguage.SuppressNavigation = False
        Me.cmbAlternateLanguage.TabIndex = 13
        '
        'LabelDCS4
        '
        Me.LabelDCS4.AutoSize = True
        Me.LabelDCS4.DisableRightButtonSwap = False
        Me.LabelDCS4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS4.Location = New System.Drawing.Point(3, 219)
        Me.LabelDCS4.Name = "LabelDCS4"
        Me.LabelDCS4.SecondaryText = Nothing
        Me.LabelDCS4.Size = New System.Drawing.Size(495, 23)
        Me.LabelDCS4.TabIndex = 14
        Me.LabelDCS4.Text = "Format Text"
        '
        'cboFormatText
        '
        Me.cboFormatText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cboFormatText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormatText.FocusBackColor = System.Drawing.Color.White
        Me.cboFormatText.FocusForeColor = System.Drawing.Color.Black
        Me.cboFormatText.FormattingEnabled = True
        Me.cboFormatText.Items.AddRange(New Object() {"None", "Sentencecase", "UPPERCASE", "lowercase", "ProperCase"})
        Me.cboFormatText.Location = New System.Drawing.Point(3, 245)
        Me.cboFormatText.Name = "cboFormatText"
        Me.cboFormatText.Size = New System.Drawing.Size(495, 29)
        Me.cboFormatText.StrictItemSelect = False
        Me.cboFormatText.SuppressNavigation = False
        Me.cboFormatText.TabIndex = 15
        '
        'tgsUnicodeAutoConvert
        '
        Me.tgsUnicodeAutoConvert.Dock = System.Windows.Forms.DockStyle.Top
        Me.tgsUnicodeAutoConvert.Location = New System.Drawing.Point(504, 100)
        Me.tgsUnicodeAutoConvert.Name = "tgsUnicodeAutoConvert"
        Me.tgsUnicodeAutoConvert.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsUnicodeAutoConvert.OffText = "Manual Entry of Unicode"
        Me.tgsUnicodeAutoConvert.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsUnicodeAutoConvert.OnText = "Automatic Conversion using Google Translate"
        Me.tgsUnicodeAutoConvert.Size = New System.Drawing.Size(496, 25)
        Me.tgsUnicodeAutoConvert.TabIndex = 16
        '
        'LabelDCS17
        '
        Me.LabelDCS17.AutoSize = True
        Me.LabelDCS17.DisableRightButtonSwap = False
        Me.LabelDCS17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelDCS17.Location = New System.Drawing.Point(504, 74)
        Me.LabelDCS17.Name = "LabelDCS17"
        Me.LabelDCS17.SecondaryText = Nothing
        Me.LabelDCS17.Size = New System.Drawing.Size(496, 23)
        Me.LabelDCS17.TabIndex = 17
        Me.LabelDCS17.Text = "Auto Conversion of Unicode Field"
        '
        'tbCurrency
        '
        Me.tbCurrency.Controls.Add(Me.TableLayoutPanel8)
        Me.tbCurrency.Location = New System.Drawing.Point(4, 30)
        Me.tbCurrency.Name = "tbCurrency"
        Me.tbCurrency.Size = New System.Drawing.Size(1003, 461)
        Me.tbCurrency.TabIndex = 3
        Me.tbCurrency.Text = "Currency"
        Me.tbCurrency.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel9, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.TableLayoutPanel10, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 71.26949!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 28.73051!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(1003, 461)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 2
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.cmbCommaSeparated, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.cmbQtyDecimalFormat, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.lblDecimalSettings, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.lblQTYDecimalFormat, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.lblCommaSeperation, 1, 1)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(4, 331)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 3
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(995, 126)
        Me.TableLayoutPanel9.TabIndex = 1
        '
        'cmbCommaSeparated
        '
        Me.cmbCommaSeparated.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCommaSeparated.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCommaSeparated.FocusBackColor = System.Drawing.Color.White
        Me.cmbCommaSeparated.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCommaSeparated.FormattingEnabled = True
        Me.cmbCommaSeparated.Items.AddRange(New Object() {"None"})
        Me.cmbCommaSeparated.Location = New System.Drawing.Point(500, 87)
        Me.cmbCommaSeparated.Name = "cmbCommaSeparated"
        Me.cmbCommaSeparated.Size = New System.Drawing.Size(492, 29)
        Me.cmbCommaSeparated.StrictItemSelect = False
        Me.cmbCommaSeparated.SuppressNavigation = False
        Me.cmbCommaSeparated.TabIndex = 8
        '
        'cmbQtyDecimalFormat
        '
        Me.cmbQtyDecimalFormat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbQtyDecimalFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQtyDecimalFormat.FocusBackColor = System.Drawing.Color.White
        Me.cmbQtyDecimalFormat.FocusForeColor = System.Drawing.Color.Black
        Me.cmbQtyDecimalFormat.FormattingEnabled = True
        Me.cmbQtyDecimalFormat.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6"})
        Me.cmbQtyDecimalFormat.Location = New System.Drawing.Point(3, 87)
        Me.cmbQtyDecimalFormat.Name = "cmbQtyDecimalFormat"
        Me.cmbQtyDecimalFormat.Size = New System.Drawing.Size(491, 29)
        Me.cmbQtyDecimalFormat.StrictItemSelect = False
        Me.cmbQtyDecimalFormat.SuppressNavigation = False
        Me.cmbQtyDecimalFormat.TabIndex = 4
        '
        'lblDecimalSettings
        '
        Me.lblDecimalSettings.AutoSize = True
        Me.lblDecimalSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.TableLayoutPanel9.SetColumnSpan(Me.lblDecimalSettings, 2)
        Me.lblDecimalSettings.DisableRightButtonSwap = False
        Me.lblDecimalSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDecimalSettings.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDecimalSettings.Location = New System.Drawing.Point(3, 0)
        Me.lblDecimalSettings.Name = "lblDecimalSettings"
        Me.lblDecimalSettings.SecondaryText = Nothing
        Me.lblDecimalSettings.Size = New System.Drawing.Size(989, 42)
        Me.lblDecimalSettings.TabIndex = 3
        Me.lblDecimalSettings.Text = "Decimal Settings"
        '
        'lblQTYDecimalFormat
        '
        Me.lblQTYDecimalFormat.AutoSize = True
        Me.lblQTYDecimalFormat.DisableRightButtonSwap = False
        Me.lblQTYDecimalFormat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblQTYDecimalFormat.Location = New System.Drawing.Point(3, 42)
        Me.lblQTYDecimalFormat.Name = "lblQTYDecimalFormat"
        Me.lblQTYDecimalFormat.SecondaryText = Nothing
        Me.lblQTYDecimalFormat.Size = New System.Drawing.Size(491, 42)
        Me.lblQTYDecimalFormat.TabIndex = 4
        Me.lblQTYDecimalFormat.Text = "Qty Decimal Format ( 0  for Branded Items , 3 for Items which is sold as per weight" &
    " in grams) "
        '
        'lblCommaSeperation
        '
        Me.lblCommaSeperation.AutoSize = True
        Me.lblCommaSeperation.DisableRightButtonSwap = False
        Me.lblCommaSeperation.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCommaSeperation.Location = New System.Drawing.Point(500, 61)
        Me.lblCommaSeperation.Name = "lblCommaSeperation"
        Me.lblCommaSeperation.SecondaryText = Nothing
        Me.lblCommaSeperation.Size = New System.Drawing.Size(492, 23)
        Me.lblCommaSeperation.TabIndex = 5
        Me.lblCommaSeperation.Text = "Comma Seperation Format in Accounting Statements"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.cmbInWords, 1, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.lblCurrencySettings, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.lblCurrencyDecimals, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.cmbCurrencyDecimals, 0, 2)
        Me.TableLayoutPanel10.Controls.Add(Me.lblInwords, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.lblMajorCurrency, 0, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.lblMinorCurrency, 1, 3)
        Me.TableLayoutPanel10.Controls.Add(Me.txtMajorCurrency, 0, 4)
        Me.TableLayoutPanel10.Controls.Add(Me.txtMinorCurrency, 1, 4)
        Me.TableLayoutPanel10.Controls.Add(Me.tgsMultiCurrency, 0, 8)
        Me.TableLayoutPanel10.Controls.Add(Me.tgsMiddleEastCurrency, 1, 8)
        Me.TableLayoutPanel10.Controls.Add(Me.txtMajorCurrencySymbol, 0, 6)
        Me.TableLayoutPanel10.Controls.Add(Me.txtMinorCurrencySymbol, 1, 6)
        Me.TableLayoutPanel10.Controls.Add(Me.lblMajorCurrencySymbol, 0, 5)
        Me.TableLayoutPanel10.Controls.Add(Me.lblMinorCurrencySymbol, 1, 5)
        Me.TableLayoutPanel10.Controls.Add(Me.lblMultiCurrency, 0, 7)
        Me.TableLayoutPanel10.Controls.Add(Me.lblMiddleEastCurrency, 1, 7)
        Me.TableLayoutPanel10.Controls.Add(Me.LabelDCS9, 0, 9)
        Me.TableLayoutPanel10.Controls.Add(Me.txtDenominations, 0, 10)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 11
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.490566!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.433962!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.37736!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.748427!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.805032!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.748427!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 17.03704!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.55556!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(995, 320)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'cmbInWords
        '
        Me.cmbInWords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbInWords.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInWords.FocusBackColor = System.Drawing.Color.White
        Me.cmbInWords.FocusForeColor = System.Drawing.Color.Black
        Me.cmbInWords.FormattingEnabled = True
        Me.cmbInWords.Items.AddRange(New Object() {"Lakhs & Crores", "Millions & Billions"})
        Me.cmbInWords.Location = New System.Drawing.Point(500, 57)
        Me.cmbInWords.Name = "cmbInWords"
        Me.cmbInWords.Size = New System.Drawing.Size(492, 29)
        Me.cmbInWords.StrictItemSelect = False
        Me.cmbInWords.SuppressNavigation = False
        Me.cmbInWords.TabIndex = 5
        '
        'lblCurrencySettings
        '
        Me.lblCurrencySettings.AutoSize = True
        Me.lblCurrencySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(176, Byte), Integer))
        Me.TableLayoutPanel10.SetColumnSpan(Me.lblCurrencySettings, 2)
        Me.lblCurrencySettings.DisableRightButtonSwap = False
        Me.lblCurrencySettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCurrencySettings.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrencySettings.Location = New System.Drawing.Point(3, 0)
        Me.lblCurrencySettings.Name = "lblCurrencySettings"
        Me.lblCurrencySettings.SecondaryText = Nothing
        Me.lblCurrencySettings.Size = New System.Drawing.Size(989, 31)
        Me.lblCurrencySettings.TabIndex = 3
        Me.lblCurrencySettings.Text = "Currency Settings"
        '
        'lblCurrencyDecimals
        '
        Me.lblCurrencyDecimals.AutoSize = True
        Me.lblCurrencyDecimals.DisableRightButtonSwap = False
        Me.lblCurrencyDecimals.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCurrencyDecimals.Location = New System.Drawing.Point(3, 31)
        Me.lblCurrencyDecimals.Name = "lblCurrencyDecimals"
        Me.lblCurrencyDecimals.SecondaryText = Nothing
        Me.lblCurrencyDecimals.Size = New System.Drawing.Size(491, 23)
        Me.lblCurrencyDecimals.TabIndex = 0
        Me.lblCurrencyDecimals.Text = "Currency Decimals"
        Me.lblCurrencyDecimals.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbCurrencyDecimals
        '
        Me.cmbCurrencyDecimals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCurrencyDecimals.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrencyDecimals.FocusBackColor = System.Drawing.Color.White
        Me.cmbCurrencyDecimals.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCurrencyDecimals.FormattingEnabled = True
        Me.cmbCurrencyDecimals.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cmbCurrencyDecimals.Location = New System.Drawing.Point(3, 57)
        Me.cmbCurrencyDecimals.Name = "cmbCurrencyDecimals"
        Me.cmbCurrencyDecimals.Size = New System.Drawing.Size(491, 29)
        Me.cmbCurrencyDecimals.StrictItemSelect = False
        Me.cmbCurrencyDecimals.SuppressNavigation = False
        Me.cmbCurrencyDecimals.TabIndex = 1
        '
        'lblInwords
        '
        Me.lblInwords.AutoSize = True
        Me.lblInwords.DisableRightButtonSwap = False
        Me.lblInwords.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInwords.Location = New System.Drawing.Point(500, 31)
        Me.lblInwords.Name = "lblInwords"
        Me.lblInwords.SecondaryText = Nothing
        Me.lblInwords.Size = New System.Drawing.Size(492, 23)
        Me.lblInwords.TabIndex = 5
        Me.lblInwords.Text = "InWords"
        '
        'lblMajorCurrency
        '
        Me.lblMajorCurrency.AutoSize = True
        Me.lblMajorCurrency.DisableRightButtonSwap = False
        Me.lblMajorCurrency.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMajorCurrency.Location = New System.Drawing.Point(3, 85)
        Me.lblMajorCurrency.Name = "lblMajorCurrency"
        Me.lblMajorCurrency.SecondaryText = Nothing
        Me.lblMajorCurrency.Size = New System.Drawing.Size(491, 23)
        Me.lblMajorCurrency.TabIndex = 7
        Me.lblMajorCurrency.Text = "Major Currency"
        '
        'lblMinorCurrency
        '
        Me.lblMinorCurrency.AutoSize = True
        Me.lblMinorCurrency.DisableRightButtonSwap = False
        Me.lblMinorCurrency.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMinorCurrency.Location = New System.Drawing.Point(500, 85)
        Me.lblMinorCurrency.Name = "lblMinorCurrency"
        Me.lblMinorCurrency.SecondaryText = Nothing
        Me.lblMinorCurrency.Size = New System.Drawing.Size(492, 23)
        Me.lblMinorCurrency.TabIndex = 8
        Me.lblMinorCurrency.Text = "MInor Currency"
        '
        'txtMajorCurrency
        '
        Me.txtMajorCurrency.BackColor = System.Drawing.SystemColors.Window
        Me.txtMajorCurrency.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[String]
        Me.txtMajorCurrency.DecimalPlaces = 0
        Me.txtMajorCurrency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMajorCurrency.FocusBackColor = System.Drawing.Color.White
        Me.txtMajorCurrency.FocusForeColor = System.Drawing.Color.Black
        Me.txtMajorCurrency.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMajorCurrency.ForeColor = System.Drawing.Color.Silver
        Me.txtMajorCurrency.InlineText = Nothing
        Me.txtMajorCurrency.IsNegativeAllowed = False
        Me.txtMajorCurrency.Location = New System.Drawing.Point(3, 111)
        Me.txtMajorCurrency.MaxLength = 20
        Me.txtMajorCurrency.MaxLines = 0R
        Me.txtMajorCurrency.MaxValue = 0R
        Me.txtMajorCurrency.MinValue = 0R
        Me.txtMajorCurrency.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMajorCurrency.Name = "txtMajorCurrency"
        Me.txtMajorCurrency.ShowSearchButton = False
        Me.txtMajorCurrency.Size = New System.Drawing.Size(491, 30)
        Me.txtMajorCurrency.SuppressNavigation = False
        Me.txtMajorCurrency.TabIndex = 2
        Me.txtMajorCurrency.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'txtMinorCurrency
        '
        Me.txtMinorCurrency.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinorCurrency.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[String]
        Me.txtMinorCurrency.DecimalPlaces = 0
        Me.txtMinorCurrency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMinorCurrency.FocusBackColor = System.Drawing.Color.White
        Me.txtMinorCurrency.FocusForeColor = System.Drawing.Color.Black
        Me.txtMinorCurrency.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMinorCurrency.ForeColor = System.Drawing.Color.Silver
        Me.txtMinorCurrency.InlineText = Nothing
        Me.txtMinorCurrency.IsNegativeAllowed = False
        Me.txtMinorCurrency.Location = New System.Drawing.Point(500, 111)
        Me.txtMinorCurrency.MaxLength = 20
        Me.txtMinorCurrency.MaxLines = 0R
        Me.txtMinorCurrency.MaxValue = 0R
        Me.txtMinorCurrency.MinValue = 0R
        Me.txtMinorCurrency.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMinorCurrency.Name = "txtMinorCurrency"
        Me.txtMinorCurrency.ShowSearchButton = False
        Me.txtMinorCurrency.Size = New System.Drawing.Size(492, 30)
        Me.txtMinorCurrency.SuppressNavigation = False
        Me.txtMinorCurrency.TabIndex = 6
        Me.txtMinorCurrency.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'tgsMultiCurrency
        '
        Me.tgsMultiCurrency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsMultiCurrency.Location = New System.Drawing.Point(3, 236)
        Me.tgsMultiCurrency.Name = "tgsMultiCurrency"
        Me.tgsMultiCurrency.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsMultiCurrency.OffText = "Multi Currency Disabled"
        Me.tgsMultiCurrency.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsMultiCurrency.OnText = "Multi Currency Enabled"
        Me.tgsMultiCurrency.Size = New System.Drawing.Size(491, 37)
        Me.tgsMultiCurrency.TabIndex = 9
        Me.tgsMultiCurrency.Visible = False
        '
        'tgsMiddleEastCurrency
        '
        Me.tgsMiddleEastCurrency.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsMiddleEastCurrency.Location = New System.Drawing.Point(500, 236)
        Me.tgsMiddleEastCurrency.Name = "tgsMiddleEastCurrency"
        Me.tgsMiddleEastCurrency.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsMiddleEastCurrency.OffText = "Middle East Currency Disabled"
        Me.tgsMiddleEastCurrency.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsMiddleEastCurrency.OnText = "Middle East Currency Enabled"
        Me.tgsMiddleEastCurrency.Size = New System.Drawing.Size(492, 37)
        Me.tgsMiddleEastCurrency.TabIndex = 10
        '
        'txtMajorCurrencySymbol
        '
        Me.txtMajorCurrencySymbol.BackColor = System.Drawing.SystemColors.Window
        Me.txtMajorCurrencySymbol.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[String]
        Me.txtMajorCurrencySymbol.DecimalPlaces = 0
        Me.txtMajorCurrencySymbol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMajorCurrencySymbol.FocusBackColor = System.Drawing.Color.White
        Me.txtMajorCurrencySymbol.FocusForeColor = System.Drawing.Color.Black
        Me.txtMajorCurrencySymbol.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMajorCurrencySymbol.ForeColor = System.Drawing.Color.Silver
        Me.txtMajorCurrencySymbol.InlineText = Nothing
        Me.txtMajorCurrencySymbol.IsNegativeAllowed = False
        Me.txtMajorCurrencySymbol.Location = New System.Drawing.Point(3, 162)
        Me.txtMajorCurrencySymbol.MaxLength = 50
        Me.txtMajorCurrencySymbol.MaxLines = 0R
        Me.txtMajorCurrencySymbol.MaxValue = 0R
        Me.txtMajorCurrencySymbol.MinValue = 0R
        Me.txtMajorCurrencySymbol.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMajorCurrencySymbol.Name = "txtMajorCurrencySymbol"
        Me.txtMajorCurrencySymbol.ShowSearchButton = False
        Me.txtMajorCurrencySymbol.Size = New System.Drawing.Size(491, 30)
        Me.txtMajorCurrencySymbol.SuppressNavigation = False
        Me.txtMajorCurrencySymbol.TabIndex = 3
        Me.txtMajorCurrencySymbol.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'txtMinorCurrencySymbol
        '
        Me.txtMinorCurrencySymbol.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinorCurrencySymbol.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[String]
        Me.txtMinorCurrencySymbol.DecimalPlaces = 0
        Me.txtMinorCurrencySymbol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMinorCurrencySymbol.FocusBackColor = System.Drawing.Color.White
        Me.txtMinorCurrencySymbol.FocusForeColor = System.Drawing.Color.Black
        Me.txtMinorCurrencySymbol.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMinorCurrencySymbol.ForeColor = System.Drawing.Color.Silver
        Me.txtMinorCurrencySymbol.InlineText = Nothing
        Me.txtMinorCurrencySymbol.IsNegativeAllowed = False
        Me.txtMinorCurrencySymbol.Location = New System.Drawing.Point(500, 162)
        Me.txtMinorCurrencySymbol.MaxLength = 50
        Me.txtMinorCurrencySymbol.MaxLines = 0R
        Me.txtMinorCurrencySymbol.MaxValue = 0R
        Me.txtMinorCurrencySymbol.MinValue = 0R
        Me.txtMinorCurrencySymbol.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMinorCurrencySymbol.Name = "txtMinorCurrencySymbol"
        Me.txtMinorCurrencySymbol.ShowSearchButton = False
        Me.txtMinorCurrencySymbol.Size = New System.Drawing.Size(492, 30)
        Me.txtMinorCurrencySymbol.SuppressNavigation = False
        Me.txtMinorCurrencySymbol.TabIndex = 7
        Me.txtMinorCurrencySymbol.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'lblMajorCurrencySymbol
        '
        Me.lblMajorCurrencySymbol.AutoSize = True
        Me.lblMajorCurrencySymbol.DisableRightButtonSwap = False
        Me.lblMajorCurrencySymbol.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMajorCurrencySymbol.Location = New System.Drawing.Point(3, 136)
        Me.lblMajorCurrencySymbol.Name = "lblMajorCurrencySymbol"
        Me.lblMajorCurrencySymbol.SecondaryText = Nothing
        Me.lblMajorCurrencySymbol.Size = New System.Drawing.Size(491, 23)
        Me.lblMajorCurrencySymbol.TabIndex = 15
        Me.lblMajorCurrencySymbol.Text = "Major Currency Symbol"
        '
        'lblMinorCurrencySymbol
        '
        Me.lblMinorCurrencySymbol.AutoSize = True
        Me.lblMinorCurrencySymbol.DisableRightButtonSwap = False
        Me.lblMinorCurrencySymbol.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMinorCurrencySymbol.Location = New System.Drawing.Point(500, 136)
        Me.lblMinorCurrencySymbol.Name = "lblMinorCurrencySymbol"
        Me.lblMinorCurrencySymbol.SecondaryText = Nothing
        Me.lblMinorCurrencySymbol.Size = New System.Drawing.Size(492, 23)
        Me.lblMinorCurrencySymbol.TabIndex = 16
        Me.lblMinorCurrencySymbol.Text = "MInor Currency Symbol"
        '
        'lblMultiCurrency
        '
        Me.lblMultiCurrency.AutoSize = True
        Me.lblMultiCurrency.DisableRightButtonSwap = False
        Me.lblMultiCurrency.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMultiCurrency.Location = New System.Drawing.Point(3, 187)
        Me.lblMultiCurrency.Name = "lblMultiCurrency"
        Me.lblMultiCurrency.SecondaryText = Nothing
        Me.lblMultiCurrency.Size = New System.Drawing.Size(491, 46)
        Me.lblMultiCurrency.TabIndex = 17
        Me.lblMultiCurrency.Text = "Option for Multi Currency ( To  Receive Sales tender  in different Currencies)"
        Me.lblMultiCurrency.Visible = False
        '
        'lblMiddleEastCurrency
        '
        Me.lblMiddleEastCurrency.AutoSize = True
        Me.lblMiddleEastCurrency.DisableRightButtonSwap = False
        Me.lblMiddleEastCurrency.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMiddleEastCurrency.Location = New System.Drawing.Point(500, 187)
        Me.lblMiddleEastCurrency.Name = "lblMiddleEastCurrency"
        Me.lblMiddleEastCurrency.SecondaryText = Nothing
        Me.lblMiddleEastCurrency.Size = New System.Drawing.Size(492, 46)
        Me.lblMiddleEastCurrency.TabIndex = 18
        Me.lblMiddleEastCurrency.Text = "Middle East Currency Format ( 3 decimal places in words is required for Middle e" &
    "ast)"
        '
        'LabelDCS9
        '
        Me.LabelDCS9.AutoSize = True
        Me.LabelDCS9.DisableRightButtonSwap = False
        Me.LabelDCS9.Location = New System.Drawing.Point(3, 276)
        Me.LabelDCS9.Name = "LabelDCS9"
        Me.LabelDCS9.SecondaryText = Nothing
        Me.LabelDCS9.Size = New System.Drawing.Size(232, 20)
        Me.LabelDCS9.TabIndex = 19
        Me.LabelDCS9.Text = "Deniminations For Cash Desk"
        '
        'txtDenominations
        '
        Me.txtDenominations.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[String]
        Me.txtDenominations.DecimalPlaces = 0
        Me.txtDenominations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDenominations.FocusBackColor = System.Drawing.Color.White
        Me.txtDenominations.FocusForeColor = System.Drawing.Color.Black
        Me.txtDenominations.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtDenominations.InlineText = Nothing
        Me.txtDenominations.IsNegativeAllowed = False
        Me.txtDenominations.Location = New System.Drawing.Point(3, 299)
        Me.txtDenominations.MaxLines = 0R
        Me.txtDenominations.MaxValue = 0R
        Me.txtDenominations.MinValue = 0R
        Me.txtDenominations.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtDenominations.Name = "txtDenominations"
        Me.txtDenominations.ShowSearchButton = False
        Me.txtDenominations.Size = New System.Drawing.Size(491, 30)
        Me.txtDenominations.SuppressNavigation = False
        Me.txtDenominations.TabIndex = 20
        Me.txtDenominations.Text = "5,10,20,50,100,200,500,2000"
        Me.txtDenominations.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'tbTaxRate
        '
        Me.tbTaxRate.Controls.Add(Me.TableLayoutPanel5)
        Me.tbTaxRate.Location = New System.Drawing.Point(4, 30)
        Me.tbTaxRate.Name = "tbTaxRate"
        Me.tbTaxRate.Size = New System.Drawing.Size(1003, 461)
        Me.tbTaxRate.TabIndex = 4
        Me.tbTaxRate.Text = "Advanced"
        Me.tbTaxRate.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1019.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.TableLayoutPanelDCS1, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(1003, 461)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'TableLayoutPanelDCS1
        '
        Me.TableLayoutPanelDCS1.ColumnCount = 2
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.84605!))
        Me.TableLayoutPanelDCS1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.15395!))
        Me.TableLayoutPanelDCS1.Controls.Add(Me.dgvVouchertype, 0, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tplBatch, 1, 2)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.tgsBarCode, 1, 1)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblBarcodeEnable, 1, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.lblVoucherType, 0, 0)
        Me.TableLayoutPanelDCS1.Controls.Add(Me.TableLayoutPanelDCS4, 1, 3)
        Me.TableLayoutPanelDCS1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanelDCS1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanelDCS1.Name = "TableLayoutPanelDCS1"
        Me.TableLayoutPanelDCS1.RowCount = 4
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.352144!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.900677!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 43.33333!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.66667!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanelDCS1.Size = New System.Drawing.Size(1013, 455)
        Me.TableLayoutPanelDCS1.TabIndex = 0
        '
        'dgvVouchertype
        '
        Me.dgvVouchertype.AllowUserToAddRows = False
        Me.dgvVouchertype.AllowUserToDeleteRows = False
        Me.dgvVouchertype.AllowUserToResizeColumns = False
        Me.dgvVouchertype.AllowUserToResizeRows = False
        Me.dgvVouchertype.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVouchertype.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvVouchertype.Location = New System.Drawing.Point(3, 40)
        Me.dgvVouchertype.Name = "dgvVouchertype"
        Me.TableLayoutPanelDCS1.SetRowSpan(Me.dgvVouchertype, 3)
        Me.dgvVouchertype.RowTemplate.Height = 30
        Me.dgvVouchertype.Size = New System.Drawing.Size(448, 412)
        Me.dgvVouchertype.TabIndex = 2
        '
        'tplBatch
        '
        Me.tplBatch.ColumnCount = 2
        Me.tplBatch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tplBatch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tplBatch.Controls.Add(Me.lblbarcodeprefix, 0, 0)
        Me.tplBatch.Controls.Add(Me.txtBarcodeprefix, 0, 1)
        Me.tplBatch.Controls.Add(Me.lblExpiry, 0, 2)
        Me.tplBatch.Controls.Add(Me.tgsExpiry, 0, 3)
        Me.tplBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tplBatch.Location = New System.Drawing.Point(457, 75)
        Me.tplBatch.Name = "tplBatch"
        Me.tplBatch.RowCount = 5
        Me.tplBatch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 18.07229!))
        Me.tplBatch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 22.89157!))
        Me.tplBatch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 32.53012!))
        Me.tplBatch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 26.69983!))
        Me.tplBatch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tplBatch.Size = New System.Drawing.Size(553, 190)
        Me.tplBatch.TabIndex = 5
        Me.tplBatch.Visible = False
        '
        'lblbarcodeprefix
        '
        Me.lblbarcodeprefix.AutoSize = True
        Me.lblbarcodeprefix.DisableRightButtonSwap = False
        Me.lblbarcodeprefix.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblbarcodeprefix.Location = New System.Drawing.Point(3, 7)
        Me.lblbarcodeprefix.Name = "lblbarcodeprefix"
        Me.lblbarcodeprefix.SecondaryText = Nothing
        Me.lblbarcodeprefix.Size = New System.Drawing.Size(270, 23)
        Me.lblbarcodeprefix.TabIndex = 5
        Me.lblbarcodeprefix.Text = "BatchCode Prefix"
        '
        'txtBarcodeprefix
        '
        Me.tplBatch.SetColumnSpan(Me.txtBarcodeprefix, 2)
        Me.txtBarcodeprefix.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.[String]
        Me.txtBarcodeprefix.DecimalPlaces = 0
        Me.txtBarcodeprefix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBarcodeprefix.FocusBackColor = System.Drawing.Color.White
        Me.txtBarcodeprefix.FocusForeColor = System.Drawing.Color.Black
        Me.txtBarcodeprefix.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtBarcodeprefix.InlineText = "is the default value <YEARMONTH>"
        Me.txtBarcodeprefix.IsNegativeAllowed = False
        Me.txtBarcodeprefix.Location = New System.Drawing.Point(3, 33)
        Me.txtBarcodeprefix.MaxLength = 50
        Me.txtBarcodeprefix.MaxLines = 0R
        Me.txtBarcodeprefix.MaxValue = 0R
        Me.txtBarcodeprefix.MinValue = 0R
        Me.txtBarcodeprefix.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtBarcodeprefix.Name = "txtBarcodeprefix"
        Me.txtBarcodeprefix.ShowSearchButton = False
        Me.txtBarcodeprefix.Size = New System.Drawing.Size(547, 30)
        Me.txtBarcodeprefix.SuppressNavigation = False
        Me.txtBarcodeprefix.TabIndex = 2
        Me.txtBarcodeprefix.Text = "<YEARMONTH>"
        Me.txtBarcodeprefix.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Normal
        '
        'lblExpiry
        '
        Me.lblExpiry.AutoSize = True
        Me.tplBatch.SetColumnSpan(Me.lblExpiry, 2)
        Me.lblExpiry.DisableRightButtonSwap = False
        Me.lblExpiry.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblExpiry.Location = New System.Drawing.Point(3, 68)
        Me.lblExpiry.Name = "lblExpiry"
        Me.lblExpiry.SecondaryText = Nothing
        Me.lblExpiry.Size = New System.Drawing.Size(547, 46)
        Me.lblExpiry.TabIndex = 7
        Me.lblExpiry.Text = "Expiry Date Enabled (Enables Software to provide the Expiry Date of Item)"
        '
        'tgsExpiry
        '
        Me.tplBatch.SetColumnSpan(Me.tgsExpiry, 2)
        Me.tgsExpiry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsExpiry.Location = New System.Drawing.Point(3, 126)
        Me.tgsExpiry.Name = "tgsExpiry"
        Me.tgsExpiry.OffFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsExpiry.OffText = "Disabled"
        Me.tgsExpiry.OnFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsExpiry.OnText = "Enabled"
        Me.tgsExpiry.Size = New System.Drawing.Size(547, 39)
        Me.tgsExpiry.TabIndex = 3
    End Sub

End Class
