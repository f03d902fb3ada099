Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtPostalCode.ForeColor = System.Drawing.Color.Silver
        Me.txtPostalCode.InlineText = "Enter Postal Code "
        Me.txtPostalCode.IsNegativeAllowed = False
        Me.txtPostalCode.Location = New System.Drawing.Point(3, 418)
        Me.txtPostalCode.MaxLines = 0R
        Me.txtPostalCode.MaxValue = 0R
        Me.txtPostalCode.MinValue = 0R
        Me.txtPostalCode.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.ShowSearchButton = False
        Me.txtPostalCode.Size = New System.Drawing.Size(282, 30)
        Me.txtPostalCode.SuppressNavigation = False
        Me.txtPostalCode.TabIndex = 5
        Me.txtPostalCode.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'lblContactPersonUnicodeName
        '
        Me.lblContactPersonUnicodeName.AutoSize = True
        Me.lblContactPersonUnicodeName.DisableRightButtonSwap = False
        Me.lblContactPersonUnicodeName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblContactPersonUnicodeName.Location = New System.Drawing.Point(411, 392)
        Me.lblContactPersonUnicodeName.Name = "lblContactPersonUnicodeName"
        Me.lblContactPersonUnicodeName.SecondaryText = Nothing
        Me.lblContactPersonUnicodeName.Size = New System.Drawing.Size(583, 23)
        Me.lblContactPersonUnicodeName.TabIndex = 32
        Me.lblContactPersonUnicodeName.Text = "Contact Person's Unicode Name"
        '
        'lblContactPersonName
        '
        Me.lblContactPersonName.AutoSize = True
        Me.lblContactPersonName.DisableRightButtonSwap = False
        Me.lblContactPersonName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblContactPersonName.Location = New System.Drawing.Point(291, 371)
        Me.lblContactPersonName.Name = "lblContactPersonName"
        Me.lblContactPersonName.SecondaryText = Nothing
        Me.lblContactPersonName.Size = New System.Drawing.Size(114, 44)
        Me.lblContactPersonName.TabIndex = 31
        Me.lblContactPersonName.Text = "Contact Person's Name"
        '
        'lblpostalCode
        '
        Me.lblpostalCode.AutoSize = True
        Me.lblpostalCode.DisableRightButtonSwap = False
        Me.lblpostalCode.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblpostalCode.Location = New System.Drawing.Point(3, 392)
        Me.lblpostalCode.Name = "lblpostalCode"
        Me.lblpostalCode.SecondaryText = Nothing
        Me.lblpostalCode.Size = New System.Drawing.Size(282, 23)
        Me.lblpostalCode.TabIndex = 30
        Me.lblpostalCode.Text = "Postal Code:"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.DisableRightButtonSwap = False
        Me.lblCountry.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCountry.Location = New System.Drawing.Point(411, 317)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.SecondaryText = Nothing
        Me.lblCountry.Size = New System.Drawing.Size(583, 23)
        Me.lblCountry.TabIndex = 26
        Me.lblCountry.Text = "Country:"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.DisableRightButtonSwap = False
        Me.lblState.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblState.Location = New System.Drawing.Point(291, 317)
        Me.lblState.Name = "lblState"
        Me.lblState.SecondaryText = Nothing
        Me.lblState.Size = New System.Drawing.Size(114, 23)
        Me.lblState.TabIndex = 25
        Me.lblState.Text = "State:"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.DisableRightButtonSwap = False
        Me.lblCity.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCity.Location = New System.Drawing.Point(3, 317)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.SecondaryText = Nothing
        Me.lblCity.Size = New System.Drawing.Size(282, 23)
        Me.lblCity.TabIndex = 24
        Me.lblCity.Text = "City:"
        '
        'lblLandPhoneNumbers
        '
        Me.lblLandPhoneNumbers.AutoSize = True
        Me.lblLandPhoneNumbers.DisableRightButtonSwap = False
        Me.lblLandPhoneNumbers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLandPhoneNumbers.Location = New System.Drawing.Point(291, 227)
        Me.lblLandPhoneNumbers.Name = "lblLandPhoneNumbers"
        Me.lblLandPhoneNumbers.SecondaryText = Nothing
        Me.lblLandPhoneNumbers.Size = New System.Drawing.Size(114, 37)
        Me.lblLandPhoneNumbers.TabIndex = 19
        Me.lblLandPhoneNumbers.Text = "Land Phone Numbers:"
        '
        'lblRegistrationNumbers
        '
        Me.lblRegistrationNumbers.AutoSize = True
        Me.lblRegistrationNumbers.DisableRightButtonSwap = False
        Me.lblRegistrationNumbers.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblRegistrationNumbers.Location = New System.Drawing.Point(3, 241)
        Me.lblRegistrationNumbers.Name = "lblRegistrationNumbers"
        Me.lblRegistrationNumbers.SecondaryText = Nothing
        Me.lblRegistrationNumbers.Size = New System.Drawing.Size(282, 23)
        Me.lblRegistrationNumbers.TabIndex = 18
        Me.lblRegistrationNumbers.Text = "Registration Numbers:"
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.SystemColors.Window
        Me.txtFax.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtFax.DecimalPlaces = 0
        Me.txtFax.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtFax.FocusBackColor = System.Drawing.Color.White
        Me.txtFax.FocusForeColor = System.Drawing.Color.Black
        Me.txtFax.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtFax.ForeColor = System.Drawing.Color.Silver
        Me.txtFax.InlineText = "EnterFax Number If any"
        Me.txtFax.IsNegativeAllowed = False
        Me.txtFax.Location = New System.Drawing.Point(411, 193)
        Me.txtFax.MaxLength = 50
        Me.txtFax.MaxLines = 0R
        Me.txtFax.MaxValue = 0R
        Me.txtFax.MinValue = 0R
        Me.txtFax.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ShowSearchButton = False
        Me.txtFax.Size = New System.Drawing.Size(583, 30)
        Me.txtFax.SuppressNavigation = False
        Me.txtFax.TabIndex = 11
        Me.txtFax.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.EMail
        Me.txtEmail.DecimalPlaces = 0
        Me.txtEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEmail.FocusBackColor = System.Drawing.Color.White
        Me.txtEmail.FocusForeColor = System.Drawing.Color.Black
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtEmail.ForeColor = System.Drawing.Color.Silver
        Me.txtEmail.InlineText = "Enter Company Email Address ( eg someone@gmail.com)"
        Me.txtEmail.IsNegativeAllowed = False
        Me.txtEmail.Location = New System.Drawing.Point(291, 193)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.MaxLines = 0R
        Me.txtEmail.MaxValue = 0R
        Me.txtEmail.MinValue = 0R
        Me.txtEmail.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ShowSearchButton = False
        Me.txtEmail.Size = New System.Drawing.Size(114, 30)
        Me.txtEmail.SuppressNavigation = False
        Me.txtEmail.TabIndex = 10
        Me.txtEmail.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.DisableRightButtonSwap = False
        Me.lblFax.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFax.Location = New System.Drawing.Point(411, 167)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.SecondaryText = Nothing
        Me.lblFax.Size = New System.Drawing.Size(583, 23)
        Me.lblFax.TabIndex = 14
        Me.lblFax.Text = "Fax"
        '
        'txtCStNum
        '
        Me.txtCStNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtCStNum.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtCStNum.DecimalPlaces = 0
        Me.txtCStNum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCStNum.FocusBackColor = System.Drawing.Color.White
        Me.txtCStNum.FocusForeColor = System.Drawing.Color.Black
        Me.txtCStNum.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCStNum.ForeColor = System.Drawing.Color.Silver
        Me.txtCStNum.InlineText = "Enter CST NUmber received from Authority"
        Me.txtCStNum.IsNegativeAllowed = False
        Me.txtCStNum.Location = New System.Drawing.Point(411, 117)
        Me.txtCStNum.MaxLength = 50
        Me.txtCStNum.MaxLines = 0R
        Me.txtCStNum.MaxValue = 0R
        Me.txtCStNum.MinValue = 0R
        Me.txtCStNum.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCStNum.Name = "txtCStNum"
        Me.txtCStNum.ShowSearchButton = False
        Me.txtCStNum.Size = New System.Drawing.Size(583, 30)
        Me.txtCStNum.SuppressNavigation = False
        Me.txtCStNum.TabIndex = 9
        Me.txtCStNum.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'txtGStNumber
        '
        Me.txtGStNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtGStNumber.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtGStNumber.DecimalPlaces = 0
        Me.txtGStNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtGStNumber.FocusBackColor = System.Drawing.Color.White
        Me.txtGStNumber.FocusForeColor = System.Drawing.Color.Black
        Me.txtGStNumber.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtGStNumber.ForeColor = System.Drawing.Color.Silver
        Me.txtGStNumber.InlineText = "Enter TIN or GST number If any "
        Me.txtGStNumber.IsNegativeAllowed = False
        Me.txtGStNumber.Location = New System.Drawing.Point(291, 117)
        Me.txtGStNumber.MaxLength = 50
        Me.txtGStNumber.MaxLines = 0R
        Me.txtGStNumber.MaxValue = 0R
        Me.txtGStNumber.MinValue = 0R
        Me.txtGStNumber.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtGStNumber.Name = "txtGStNumber"
        Me.txtGStNumber.ShowSearchButton = False
        Me.txtGStNumber.Size = New System.Drawing.Size(114, 30)
        Me.txtGStNumber.SuppressNavigation = False
        Me.txtGStNumber.TabIndex = 8
        Me.txtGStNumber.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'txtaddress
        '
        Me.txtaddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtaddress.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtaddress.DecimalPlaces = 0
        Me.txtaddress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtaddress.FocusBackColor = System.Drawing.Color.White
        Me.txtaddress.FocusForeColor = System.Drawing.Color.Black
        Me.txtaddress.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtaddress.ForeColor = System.Drawing.Color.Silver
        Me.txtaddress.InlineText = "Enter Your company Address here. Multi Line  "
        Me.txtaddress.IsNegativeAllowed = False
        Me.txtaddress.Location = New System.Drawing.Point(3, 117)
        Me.txtaddress.MaxLength = 500
        Me.txtaddress.MaxLines = 4.0R
        Me.txtaddress.MaxValue = 0R
        Me.txtaddress.MinValue = 0R
        Me.txtaddress.Multiline = True
        Me.txtaddress.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtaddress.Name = "txtaddress"
        Me.TableLayoutPanel2.SetRowSpan(Me.txtaddress, 3)
        Me.txtaddress.ShowSearchButton = False
        Me.txtaddress.Size = New System.Drawing.Size(282, 107)
        Me.txtaddress.SuppressNavigation = False
        Me.txtaddress.TabIndex = 2
        Me.txtaddress.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'lblCSTNumber
        '
        Me.lblCSTNumber.AutoSize = True
        Me.lblCSTNumber.DisableRightButtonSwap = False
        Me.lblCSTNumber.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCSTNumber.Location = New System.Drawing.Point(411, 91)
        Me.lblCSTNumber.Name = "lblCSTNumber"
        Me.lblCSTNumber.SecondaryText = Nothing
        Me.lblCSTNumber.Size = New System.Drawing.Size(583, 23)
        Me.lblCSTNumber.TabIndex = 8
        Me.lblCSTNumber.Text = "E Commerce No"
        '
        'lblTinGSTNumber
        '
        Me.lblTinGSTNumber.AutoSize = True
        Me.lblTinGSTNumber.DisableRightButtonSwap = False
        Me.lblTinGSTNumber.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTinGSTNumber.Location = New System.Drawing.Point(291, 76)
        Me.lblTinGSTNumber.Name = "lblTinGSTNumber"
        Me.lblTinGSTNumber.SecondaryText = Nothing
        Me.lblTinGSTNumber.Size = New System.Drawing.Size(114, 38)
        Me.lblTinGSTNumber.TabIndex = 7
        Me.lblTinGSTNumber.Text = "VAT or TRN No "
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.DisableRightButtonSwap = False
        Me.lblAddress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAddress.Location = New System.Drawing.Point(3, 91)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.SecondaryText = Nothing
        Me.lblAddress.Size = New System.Drawing.Size(282, 23)
        Me.lblAddress.TabIndex = 6
        Me.lblAddress.Text = "Address:"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyName.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtCompanyName.DecimalPlaces = 0
        Me.txtCompanyName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCompanyName.FocusBackColor = System.Drawing.Color.White
        Me.txtCompanyName.FocusForeColor = System.Drawing.Color.Black
        Me.txtCompanyName.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCompanyName.ForeColor = System.Drawing.Color.Silver
        Me.txtCompanyName.InlineText = "Enter Your organisation Name Here"
        Me.txtCompanyName.IsNegativeAllowed = False
        Me.txtCompanyName.Location = New System.Drawing.Point(3, 41)
        Me.txtCompanyName.MaxLength = 50
        Me.txtCompanyName.MaxLines = 0R
        Me.txtCompanyName.MaxValue = 0R
        Me.txtCompanyName.MinValue = 0R
        Me.txtCompanyName.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.ShowSearchButton = False
        Me.txtCompanyName.Size = New System.Drawing.Size(282, 30)
        Me.txtCompanyName.SuppressNavigation = False
        Me.txtCompanyName.TabIndex = 1
        Me.txtCompanyName.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'lblFyEnding
        '
        Me.lblFyEnding.AutoSize = True
        Me.lblFyEnding.DisableRightButtonSwap = False
        Me.lblFyEnding.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFyEnding.Location = New System.Drawing.Point(411, 15)
        Me.lblFyEnding.Name = "lblFyEnding"
        Me.lblFyEnding.SecondaryText = Nothing
        Me.lblFyEnding.Size = New System.Drawing.Size(583, 23)
        Me.lblFyEnding.TabIndex = 4
        Me.lblFyEnding.Text = "Financial Year Ending:"
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.DisableRightButtonSwap = False
        Me.lblCompanyName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCompanyName.Location = New System.Drawing.Point(3, 15)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.SecondaryText = Nothing
        Me.lblCompanyName.Size = New System.Drawing.Size(282, 23)
        Me.lblCompanyName.TabIndex = 0
        Me.lblCompanyName.Text = "Company Name"
        '
        'lblFyStarting
        '
        Me.lblFyStarting.AutoSize = True
        Me.lblFyStarting.DisableRightButtonSwap = False
        Me.lblFyStarting.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFyStarting.Location = New System.Drawing.Point(291, 0)
        Me.lblFyStarting.Name = "lblFyStarting"
        Me.lblFyStarting.SecondaryText = Nothing
        Me.lblFyStarting.Size = New System.Drawing.Size(114, 38)
        Me.lblFyStarting.TabIndex = 2
        Me.lblFyStarting.Text = "Financial Year Starting:"
        '
        'txtRegistrationNumbers
        '
        Me.txtRegistrationNumbers.BackColor = System.Drawing.SystemColors.Window
        Me.txtRegistrationNumbers.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtRegistrationNumbers.DecimalPlaces = 0
        Me.txtRegistrationNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRegistrationNumbers.FocusBackColor = System.Drawing.Color.White
        Me.txtRegistrationNumbers.FocusForeColor = System.Drawing.Color.Black
        Me.txtRegistrationNumbers.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtRegistrationNumbers.ForeColor = System.Drawing.Color.Silver
        Me.txtRegistrationNumbers.InlineText = "Enter registration Numbers like Drug Licence  Number or any other numbers need to" &
    " displayed"
        Me.txtRegistrationNumbers.IsNegativeAllowed = False
        Me.txtRegistrationNumbers.Location = New System.Drawing.Point(3, 267)
        Me.txtRegistrationNumbers.MaxLength = 50
        Me.txtRegistrationNumbers.MaxLines = 0R
        Me.txtRegistrationNumbers.MaxValue = 0R
        Me.txtRegistrationNumbers.MinValue = 0R
        Me.txtRegistrationNumbers.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRegistrationNumbers.Name = "txtRegistrationNumbers"
        Me.txtRegistrationNumbers.ShowSearchButton = False
        Me.txtRegistrationNumbers.Size = New System.Drawing.Size(282, 30)
        Me.txtRegistrationNumbers.SuppressNavigation = False
        Me.txtRegistrationNumbers.TabIndex = 3
        Me.txtRegistrationNumbers.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'txtLandPhoneNumber
        '
        Me.txtLandPhoneNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtLandPhoneNumber.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtLandPhoneNumber.DecimalPlaces = 0
        Me.txtLandPhoneNumber.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLandPhoneNumber.FocusBackColor = System.Drawing.Color.White
        Me.txtLandPhoneNumber.FocusForeColor = System.Drawing.Color.Black
        Me.txtLandPhoneNumber.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtLandPhoneNumber.ForeColor = System.Drawing.Color.Silver
        Me.txtLandPhoneNumber.InlineText = "Enter Land Phone Numbers Eg 0400-12**345"
        Me.txtLandPhoneNumber.IsNegativeAllowed = False
        Me.txtLandPhoneNumber.Location = New System.Drawing.Point(291, 267)
        Me.txtLandPhoneNumber.MaxLength = 15
        Me.txtLandPhoneNumber.MaxLines = 0R
        Me.txtLandPhoneNumber.MaxValue = 0R
        Me.txtLandPhoneNumber.MinValue = 0R
        Me.txtLandPhoneNumber.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLandPhoneNumber.Name = "txtLandPhoneNumber"
        Me.txtLandPhoneNumber.ShowSearchButton = False
        Me.txtLandPhoneNumber.Size = New System.Drawing.Size(114, 30)
        Me.txtLandPhoneNumber.SuppressNavigation = False
        Me.txtLandPhoneNumber.TabIndex = 12
        Me.txtLandPhoneNumber.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'txtMobileNumbers
        '
        Me.txtMobileNumbers.BackColor = System.Drawing.SystemColors.Window
        Me.txtMobileNumbers.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtMobileNumbers.DecimalPlaces = 0
        Me.txtMobileNumbers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMobileNumbers.FocusBackColor = System.Drawing.Color.White
        Me.txtMobileNumbers.FocusForeColor = System.Drawing.Color.Black
        Me.txtMobileNumbers.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtMobileNumbers.ForeColor = System.Drawing.Color.Silver
        Me.txtMobileNumbers.InlineText = "Enter Company Mobile Numner For Eg 980098098"
        Me.txtMobileNumbers.IsNegativeAllowed = False
        Me.txtMobileNumbers.Location = New System.Drawing.Point(411, 267)
        Me.txtMobileNumbers.MaxLength = 15
        Me.txtMobileNumbers.MaxLines = 0R
        Me.txtMobileNumbers.MaxValue = 0R
        Me.txtMobileNumbers.MinValue = 0R
        Me.txtMobileNumbers.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMobileNumbers.Name = "txtMobileNumbers"
        Me.txtMobileNumbers.ShowSearchButton = False
        Me.txtMobileNumbers.Size = New System.Drawing.Size(583, 30)
        Me.txtMobileNumbers.SuppressNavigation = False
        Me.txtMobileNumbers.TabIndex = 13
        Me.txtMobileNumbers.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCity.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
        Me.txtCity.DecimalPlaces = 0
        Me.txtCity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCity.FocusBackColor = System.Drawing.Color.White
        Me.txtCity.FocusForeColor = System.Drawing.Color.Black
        Me.txtCity.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Italic)
        Me.txtCity.ForeColor = System.Drawing.Color.Silver
        Me.txtCity.InlineText = "Enter Name if city where company headoffice is Located"
        Me.txtCity.IsNegativeAllowed = False
        Me.txtCity.Location = New System.Drawing.Point(3, 343)
        Me.txtCity.MaxLength = 50
        Me.txtCity.MaxLines = 0R
        Me.txtCity.MaxValue = 0R
        Me.txtCity.MinValue = 0R
        Me.txtCity.MyFont = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.ShowSearchButton = False
        Me.txtCity.Size = New System.Drawing.Size(282, 30)
        Me.txtCity.SuppressNavigation = False
        Me.txtCity.TabIndex = 4
        Me.txtCity.TextFormat = DCSCustomControls.TextBoxDCS.mTextFormat.Alphabets
        '
        'dtpfyStart
        '
        Me.dtpfyStart.CustomFormat = "dd-MMM-yyyy"
        Me.dtpfyStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpfyStart.FocusBackColor = System.Drawing.Color.White
        Me.dtpfyStart.FocusForeColor = System.Drawing.Color.Black
        Me.dtpfyStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpfyStart.Location = New System.Drawing.Point(291, 41)
        Me.dtpfyStart.Name = "dtpfyStart"
        Me.dtpfyStart.Size = New System.Drawing.Size(114, 29)
        Me.dtpfyStart.TabIndex = 6
        Me.dtpfyStart.Value = New Date(2017, 2, 14, 0, 0, 0, 0)
        Me.dtpfyStart.ValueFormatted = New Date(2017, 2, 14, 0, 0, 0, 0)
        '
        'dtpfyEnd
        '
        Me.dtpfyEnd.CustomFormat = "dd-MMM-yyyy"
        Me.dtpfyEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtpfyEnd.FocusBackColor = System.Drawing.Color.White
        Me.dtpfyEnd.FocusForeColor = System.Drawing.Color.Black
        Me.dtpfyEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpfyEnd.Location = New System.Drawing.Point(411, 41)
        Me.dtpfyEnd.Name = "dtpfyEnd"
        Me.dtpfyEnd.Size = New System.Drawing.Size(583, 29)
        Me.dtpfyEnd.TabIndex = 7
        Me.dtpfyEnd.Value = New Date(2017, 2, 14, 0, 0, 0, 0)
        Me.dtpfyEnd.ValueFormatted = New Date(2017, 2, 14, 0, 0, 0, 0)
        '
        'cmbCountry
        '
        Me.cmbCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountry.FocusBackColor = System.Drawing.Color.White
        Me.cmbCountry.FocusForeColor = System.Drawing.Color.Black
        Me.cmbCountry.FormattingEnabled = True
        Me.cmbCountry.Location = New System.Drawing.Point(411, 343)
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.Size = New System.Drawing.Size(583, 29)
        Me.cmbCountry.StrictItemSelect = False
        Me.cmbCountry.SuppressNavigation = False
        Me.cmbCountry.TabIndex = 33
        '
        'tbMasters
        '
        Me.tbMasters.Controls.Add(Me.TableLayoutPanel4)
        Me.tbMasters.Location = New System.Drawing.Point(4, 30)
        Me.tbMasters.Name = "tbMasters"
        Me.tbMasters.Padding = New System.Windows.Forms.Padding(3)
        Me.tbMasters.Size = New System.Drawing.Size(1003, 461)
        Me.tbMasters.TabIndex = 1
        Me.tbMasters.Text = "Masters"
        Me.tbMasters.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.7992!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.2008!))
        Me.TableLayoutPanel4.Controls.Add(Me.tgsCustomerCardOffers, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.tgsUnit, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.tgsArea, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.lblArea, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.tgsSMS, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblSMS, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblCostCenter, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.tgsCostCentre, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblUnitConversion, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.cmbTaxAndDuties, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTaxAndDutiesSettings, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblCustomerCard, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblAgent, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.tgsAgent, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblSerielNoTracking, 0, 10)
        Me.TableLayoutPanel4.Controls.Add(Me.tgsSerialNotracking, 0, 11)
        Me.TableLayoutPanel4.Controls.Add(Me.lblPriceList, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.tgsPriceList, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.dgvPricelist, 1, 6)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 12
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.333333!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.12641!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.38375!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.577878!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(997, 455)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'tgsCustomerCardOffers
        '
        Me.tgsCustomerCardOffers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsCustomerCardOffers.Location = New System.Drawing.Point(499, 40)
        Me.tgsCustomerCardOffers.Name = "tgsCustomerCardOffers"
        Me.tgsCustomerCardOffers.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsCustomerCardOffers.OffText = "Customer Offers Disabled"
        Me.tgsCustomerCardOffers.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsCustomerCardOffers.OnText = "Customer Offers Enabled"
        Me.tgsCustomerCardOffers.Size = New System.Drawing.Size(495, 31)
        Me.tgsCustomerCardOffers.TabIndex = 6
        '
        'tgsUnit
        '
        Me.tgsUnit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsUnit.Location = New System.Drawing.Point(3, 262)
        Me.tgsUnit.Name = "tgsUnit"
        Me.tgsUnit.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsUnit.OffText = "Unit Conversion Disabled"
        Me.tgsUnit.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsUnit.OnText = "Unit Conversion Enabled"
        Me.tgsUnit.Size = New System.Drawing.Size(490, 31)
        Me.tgsUnit.TabIndex = 4
        '
        'tgsArea
        '
        Me.tgsArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsArea.Location = New System.Drawing.Point(3, 188)
        Me.tgsArea.Name = "tgsArea"
        Me.tgsArea.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsArea.OffText = "Area Disabled"
        Me.tgsArea.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsArea.OnText = "Area Enabled"
        Me.tgsArea.Size = New System.Drawing.Size(490, 31)
        Me.tgsArea.TabIndex = 3
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.DisableRightButtonSwap = False
        Me.lblArea.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblArea.Location = New System.Drawing.Point(3, 148)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.SecondaryText = Nothing
        Me.lblArea.Size = New System.Drawing.Size(490, 37)
        Me.lblArea.TabIndex = 8
        Me.lblArea.Text = "Area ( Defines area of customer or supplier) it can be used as Route"
        '
        'tgsSMS
        '
        Me.tgsSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsSMS.Location = New System.Drawing.Point(499, 114)
        Me.tgsSMS.Name = "tgsSMS"
        Me.tgsSMS.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsSMS.OffText = "Messaging Disabled"
        Me.tgsSMS.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsSMS.OnText = "Messaging Enabled"
        Me.tgsSMS.Size = New System.Drawing.Size(495, 31)
        Me.tgsSMS.TabIndex = 7
        '
        'lblSMS
        '
        Me.lblSMS.AutoSize = True
        Me.lblSMS.DisableRightButtonSwap = False
        Me.lblSMS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSMS.Location = New System.Drawing.Point(499, 74)
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.SecondaryText = Nothing
        Me.lblSMS.Size = New System.Drawing.Size(495, 37)
        Me.lblSMS.TabIndex = 5
        Me.lblSMS.Text = "Enable Messaging(Enables The Software To Send SMS Whatsapp Email)"
        '
        'lblCostCenter
        '
        Me.lblCostCenter.AutoSize = True
        Me.lblCostCenter.DisableRightButtonSwap = False
        Me.lblCostCenter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCostCenter.Location = New System.Drawing.Point(3, 0)
        Me.lblCostCenter.Name = "lblCostCenter"
        Me.lblCostCenter.SecondaryText = Nothing
        Me.lblCostCenter.Size = New System.Drawing.Size(490, 37)
        Me.lblCostCenter.TabIndex = 0
        Me.lblCostCenter.Text = "Cost Centre ( Option to seperate company stock and accounts . Cost centre can keep" &
    " branches seperately)"
        '
        'tgsCostCentre
        '
        Me.tgsCostCentre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsCostCentre.Location = New System.Drawing.Point(3, 40)
        Me.tgsCostCentre.Name = "tgsCostCentre"
        Me.tgsCostCentre.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsCostCentre.OffText = "Cost Center Disabled"
        Me.tgsCostCentre.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsCostCentre.OnText = "Cost Centre Enabled"
        Me.tgsCostCentre.Size = New System.Drawing.Size(490, 31)
        Me.tgsCostCentre.TabIndex = 1
        '
        'lblUnitConversion
        '
        Me.lblUnitConversion.AutoSize = True
        Me.lblUnitConversion.DisableRightButtonSwap = False
        Me.lblUnitConversion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblUnitConversion.Location = New System.Drawing.Point(3, 222)
        Me.lblUnitConversion.Name = "lblUnitConversion"
        Me.lblUnitConversion.SecondaryText = Nothing
        Me.lblUnitConversion.Size = New System.Drawing.Size(490, 37)
        Me.lblUnitConversion.TabIndex = 12
        Me.lblUnitConversion.Text = "Unit Conversion ( Enable Unit to buy in Dozens and Sell in pieces)"
        '
        'cmbTaxAndDuties
        '
        Me.cmbTaxAndDuties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbTaxAndDuties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaxAndDuties.FormattingEnabled = True
        Me.cmbTaxAndDuties.Items.AddRange(New Object() {"None", "VAT", "GST"})
        Me.cmbTaxAndDuties.Location = New System.Drawing.Point(3, 336)
        Me.cmbTaxAndDuties.Name = "cmbTaxAndDuties"
        Me.cmbTaxAndDuties.Size = New System.Drawing.Size(490, 29)
        Me.cmbTaxAndDuties.TabIndex = 5
        '
        'lblTaxAndDutiesSettings
        '
        Me.lblTaxAndDutiesSettings.AutoSize = True
        Me.lblTaxAndDutiesSettings.DisableRightButtonSwap = False
        Me.lblTaxAndDutiesSettings.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTaxAndDutiesSettings.Location = New System.Drawing.Point(3, 310)
        Me.lblTaxAndDutiesSettings.Name = "lblTaxAndDutiesSettings"
        Me.lblTaxAndDutiesSettings.SecondaryText = Nothing
        Me.lblTaxAndDutiesSettings.Size = New System.Drawing.Size(490, 23)
        Me.lblTaxAndDutiesSettings.TabIndex = 16
        Me.lblTaxAndDutiesSettings.Text = "Tax Settings"
        '
        'lblCustomerCard
        '
        Me.lblCustomerCard.AutoSize = True
        Me.lblCustomerCard.DisableRightButtonSwap = False
        Me.lblCustomerCard.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCustomerCard.Location = New System.Drawing.Point(499, 14)
        Me.lblCustomerCard.Name = "lblCustomerCard"
        Me.lblCustomerCard.SecondaryText = Nothing
        Me.lblCustomerCard.Size = New System.Drawing.Size(495, 23)
        Me.lblCustomerCard.TabIndex = 17
        Me.lblCustomerCard.Text = "Customer Card and Offers"
        '
        'lblAgent
        '
        Me.lblAgent.AutoSize = True
        Me.lblAgent.DisableRightButtonSwap = False
        Me.lblAgent.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAgent.Location = New System.Drawing.Point(3, 74)
        Me.lblAgent.Name = "lblAgent"
        Me.lblAgent.SecondaryText = Nothing
        Me.lblAgent.Size = New System.Drawing.Size(490, 37)
        Me.lblAgent.TabIndex = 13
        Me.lblAgent.Text = "Agent ( appears in transaction window to monitor the transactions done through a b" &
    "roker or agent)"
        '
        'tgsAgent
        '
        Me.tgsAgent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsAgent.Location = New System.Drawing.Point(3, 114)
        Me.tgsAgent.Name = "tgsAgent"
        Me.tgsAgent.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsAgent.OffText = "Agent Disabled"
        Me.tgsAgent.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsAgent.OnText = "Agent Enabled"
        Me.tgsAgent.Size = New System.Drawing.Size(490, 31)
        Me.tgsAgent.TabIndex = 9
        '
        'lblSerielNoTracking
        '
        Me.lblSerielNoTracking.AutoSize = True
        Me.lblSerielNoTracking.DisableRightButtonSwap = False
        Me.lblSerielNoTracking.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSerielNoTracking.Location = New System.Drawing.Point(3, 392)
        Me.lblSerielNoTracking.Name = "lblSerielNoTracking"
        Me.lblSerielNoTracking.SecondaryText = Nothing
        Me.lblSerielNoTracking.Size = New System.Drawing.Size(490, 23)
        Me.lblSerielNoTracking.TabIndex = 9
        Me.lblSerielNoTracking.Text = "Serial No tracking for items"
        '
        'tgsSerialNotracking
        '
        Me.tgsSerialNotracking.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsSerialNotracking.Location = New System.Drawing.Point(3, 418)
        Me.tgsSerialNotracking.Name = "tgsSerialNotracking"
        Me.tgsSerialNotracking.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsSerialNotracking.OffText = "Serial Number Disabled"
        Me.tgsSerialNotracking.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsSerialNotracking.OnText = "Serial Number Enabled"
        Me.tgsSerialNotracking.Size = New System.Drawing.Size(490, 34)
        Me.tgsSerialNotracking.TabIndex = 8
        '
        'lblPriceList
        '
        Me.lblPriceList.AutoSize = True
        Me.lblPriceList.DisableRightButtonSwap = False
        Me.lblPriceList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPriceList.Location = New System.Drawing.Point(499, 162)
        Me.lblPriceList.Name = "lblPriceList"
        Me.lblPriceList.SecondaryText = Nothing
        Me.lblPriceList.Size = New System.Drawing.Size(495, 23)
        Me.lblPriceList.TabIndex = 4
        Me.lblPriceList.Text = "Pricelist ( Enables Five different sales rate fields)"
        '
        'tgsPriceList
        '
        Me.tgsPriceList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgsPriceList.Location = New System.Drawing.Point(499, 188)
        Me.tgsPriceList.Name = "tgsPriceList"
        Me.tgsPriceList.OffFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsPriceList.OffText = "Pricelist Disabled"
        Me.tgsPriceList.OnFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgsPriceList.OnText = "Pricelist Enabled"
        Me.tgsPriceList.Size = New System.Drawing.Size(495, 31)
        Me.tgsPriceList.TabIndex = 2
        '
        'dgvPricelist
        '
        Me.dgvPricelist.AllowUserToAddRows = False
        Me.dgvPricelist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPricelist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPricelist.Location = New System.Drawing.Point(499, 225)
        Me.dgvPricelist.Name = "dgvPricelist"
        Me.TableLayoutPanel4.SetRowSpan(Me.dgvPricelist, 6)
        Me.dgvPricelist.RowTemplate.Height = 30
        Me.dgvPricelist.Size = New System.Drawing.Size(495, 227)
        Me.dgvPricelist.TabIndex = 18
        Me.dgvPricelist.Visible = False
        '
        'tbLanguage
        '
        Me.tbLanguage.Controls.Add(Me.TableLayoutPanel13)
        Me.tbLanguage.Location = New System.Drawing.Point(4, 30)
        Me.tbLanguage.Name = "tbLanguage"
        Me.tbLanguage.Size = New System.Drawing.Size(1003, 461)
        Me.tbLanguage.TabIndex = 2
        Me.tbLanguage.Text = "Language"
        Me.tbLanguage.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 2
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.lblLanguage, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.txtLanguageTest, 0, 5)
        Me.TableLayoutPanel13.Controls.Add(Me.cmbLanguage, 0, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.lblLanguagetest, 0, 4)
        Me.TableLayoutPanel13.Controls.Add(Me.lblLanguageRightToleft, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.tgsLanguageRightToleft, 1, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.btCReateLanguage, 1, 5)
        Me.TableLayoutPanel13.Controls.Add(Me.LabelDCS1, 0, 2)
        Me.TableLayoutPanel13.Controls.Add(Me.cmbAlternateLanguage, 0, 3)
        Me.TableLayoutPanel13.Controls.Add(Me.LabelDCS4, 0, 6)
        Me.TableLayoutPanel13.Controls.Add(Me.cboFormatText, 0, 7)
        Me.TableLayoutPanel13.Controls.Add(Me.tgsUnicodeAutoConvert, 1, 3)
        Me.TableLayoutPanel13.Controls.Add(Me.LabelDCS17, 1, 2)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 9
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0332!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.61826!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.61826!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.76763!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.69295!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.3527!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.614232!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.23596!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 185.0!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(1003, 461)
        Me.TableLayoutPanel13.TabIndex = 9
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.DisableRightButtonSwap = False
        Me.lblLanguage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLanguage.Location = New System.Drawing.Point(3, 10)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.SecondaryText = Nothing
        Me.lblLanguage.Size = New System.Drawing.Size(495, 23)
        Me.lblLanguage.TabIndex = 0
        Me.lblLanguage.Text = "Select Language :"
        '
        'txtLanguageTest
        '
        Me.txtLanguageTest.BackColor = System.Drawing.SystemColors.Window
        Me.txtLanguageTest.Datatype = DCSCustomControls.TextBoxDCS.mDatatype.Str
    End Sub

End Class
