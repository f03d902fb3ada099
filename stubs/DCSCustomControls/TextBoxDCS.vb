' Stand-in for DCSCustomControls.TextBoxDCS: a TextBox that
' - shows InlineText in grey italics while it is empty and has no focus (the designers keep that
'   look in Font/ForeColor; MyFont is the font for real text). Text then reads "" and no
'   TextChanged is raised for the hint coming or going;
' - takes FocusBackColor/FocusForeColor while it has the focus;
' - for a numeric Datatype with DecimalPlaces > 0 takes only a number (a leading "-" when
'   IsNegativeAllowed, at most DecimalPlaces decimals) and on leaving keeps it within
'   MinValue..MaxValue (both 0: no limit) and writes it with DecimalPlaces decimals. The designer
'   files give the same fields many different Datatype names, so DecimalPlaces decides;
' - upper-cases (lower-cases) typed letters for the upper (lower) case TextFormats and writes
'   proper case on leaving for the proper case ones;
' - moves to the next control on Enter unless SuppressNavigation: a multiline box moves on from an
'   empty last line or when MaxLines lines are there (MaxLines 0 keeps Enter in the box);
' - with ShowSearchButton shows a small button that raises TButtonClick.
Public Class TextBoxDCS
    Inherits TextBox

    ' The data type names the designer files use (76): text-like names are 0, whole-number
    ' names 1, decimal names 2 (the designers' CType(1, ...) and CType(2, ...) are numeric too).
    Public Enum mDatatype
        All = 0
        AllChar = 0
        Alphabet_with_space = 0
        Alphanumeric = 0
        ANYTHING = 0
        ASingleCharacter = 0
        Character = 0
        CharactersonlyWithSpace = 0
        DatatypeString = 0
        dctext = 0
        DT_BASICSTRING = 0
        DT_String = 0
        DtText = 0
        Email = 0
        EmailID = 0
        EmailType = 0
        ExtendedAsciiWithoutAccent = 0
        GeneralText = 0
        MixAlphaNumeric = 0
        mVarchar = 0
        MyText = 0
        NonNumeric = 0
        sdtString = 0
        SearchText = 0
        Str = 0
        StrictAlphanumeric = 0
        [STRING] = 0
        String_Type = 0
        strings = 0
        StringType = 0
        Test = 0
        [Text] = 0
        TextBox = 0
        TypeVarchar = 0
        Varchar = 0
        VarcharData = 0
        DATA_NUMERIC = 1
        DInt = 1
        Int = 1
        [Integer] = 1
        IntegerType = 1
        num = 1
        Number = 1
        Number1 = 1
        Number2 = 1
        Numeric = 1
        Numeric1 = 1
        Numeric_Positive = 1
        Numeric_Value = 1
        NumericData = 1
        NumericDataType = 1
        NumericOnly = 1
        NumericSign = 1
        NumericString = 1
        NumericText = 1
        NumericTextBox = 1
        PositiveNumbers = 1
        sdtNumeric = 1
        SignedNumber = 1
        SimpleNumeric = 1
        TypeInteger = 1
        TypeNumeric = 1
        Unsigned = 1
        UnSignedNumber = 1
        WholeNumbers = 1
        Amount = 2
        Currency = 2
        DatatypeDecimal = 2
        [Decimal] = 2
        DecimalOnly = 2
        DecimalType = 2
        [Double] = 2
        Float = 2
        Numeric_Positive_withDecimal = 2
        RateDecimals = 2
        SignedDecimal = 2
    End Enum

    ' The text format names the designer files use (64): 1 upper case, 2 lower case, 3 proper
    ' case; every other name leaves the typed text as it is (0).
    Public Enum mTextFormat
        _Amount = 0
        _Normal = 0
        AllRightToLeft = 0
        Alphabets = 0
        Alphanumeric = 0
        Amount = 0
        [Any] = 0
        Australian_Date_Time = 0
        BlankForm = 0
        Currency = 0
        [Custom] = 0
        dcNormal = 0
        Decimal2 = 0
        DecimalFormat = 0
        Decimals = 0
        decimals_3digits = 0
        Formatted = 0
        General = 0
        GeneralText = 0
        InBox = 0
        IndainMoney = 0
        [Integer] = 0
        isTextBox = 0
        Left = 0
        LeftAlign = 0
        no = 0
        NoFormat = 0
        None = 0
        NonNegative = 0
        Normal = 0
        NormalCase = 0
        NormalText = 0
        Number2 = 0
        NumberComma = 0
        NumberFormat = 0
        Numbers = 0
        Numeric = 0
        Numeric_Accounting = 0
        Plain = 0
        Regular = 0
        Standard = 0
        StandardText = 0
        [String] = 0
        StringFormat = 0
        [text] = 0
        Text_ = 0
        TextFormat2DecimalPlaces = 0
        TEXTFREEORMATTED = 0
        TF_Normal = 0
        two = 0
        TypeNormal = 0
        AllCaps = 1
        AllUpper = 1
        alphaNumericCaps = 1
        Capital = 1
        CapitalCase = 1
        tfUpperCase = 1
        UCaseText = 1
        Uppercase = 1
        LowerCase = 2
        FirstLetterCapital = 3
        PropCase = 3
        Sentence = 3
        TitleCase = 3
    End Enum

    Public Event TButtonClick(ByVal sender As Object, ByVal e As EventArgs)

    Private fDatatype As mDatatype
    Private fTextFormat As mTextFormat
    Private mDecimalPlaces As Integer
    Private mSuppressNavigation As Boolean
    Private mMyFont As Font
    Private mFocusBackColor As Color = Color.White
    Private mFocusForeColor As Color = Color.Black
    Private mInlineText As String
    Private mIsNegativeAllowed As Boolean
    Private mMaxLines As Double
    Private mMaxValue As Double
    Private mMinValue As Double
    Private mSearchButton As Button

    Private mNormalForeColor As Color = SystemColors.WindowText
    Private mNormalBackColor As Color
    Private mInside As Boolean       ' has the focus
    Private mInlineShown As Boolean  ' the base text is the InlineText hint
    Private mApplying As Boolean     ' colours and fonts are being set by this control
    Private mSwitching As Boolean    ' the hint is being put in or taken out

    Private Shared ReadOnly InlineColor As Color = Color.Silver

    Public Property Datatype As mDatatype
        Get
            Return fDatatype
        End Get
        Set(ByVal value As mDatatype)
            fDatatype = value
        End Set
    End Property

    Public Property TextFormat As mTextFormat
        Get
            Return fTextFormat
        End Get
        Set(ByVal value As mTextFormat)
            fTextFormat = value
        End Set
    End Property

    Public Property DecimalPlaces As Integer
        Get
            Return mDecimalPlaces
        End Get
        Set(ByVal value As Integer)
            mDecimalPlaces = Math.Max(0, value)
        End Set
    End Property

    Public Property SuppressNavigation As Boolean
        Get
            Return mSuppressNavigation
        End Get
        Set(ByVal value As Boolean)
            mSuppressNavigation = value
        End Set
    End Property

    Public Property MyFont As Font
        Get
            Return mMyFont
        End Get
        Set(ByVal value As Font)
            mMyFont = value
            ApplyLook()
        End Set
    End Property

    Public Property FocusBackColor As Color
        Get
            Return mFocusBackColor
        End Get
        Set(ByVal value As Color)
            mFocusBackColor = value
        End Set
    End Property

    Public Property FocusForeColor As Color
        Get
            Return mFocusForeColor
        End Get
        Set(ByVal value As Color)
            mFocusForeColor = value
        End Set
    End Property

    Public Property InlineText As String
        Get
            Return mInlineText
        End Get
        Set(ByVal value As String)
            If mInlineShown Then TakeInlineOut()
            mInlineText = value
            ApplyLook()
        End Set
    End Property

    Public Property IsNegativeAllowed As Boolean
        Get
            Return mIsNegativeAllowed
        End Get
        Set(ByVal value As Boolean)
            mIsNegativeAllowed = value
        End Set
    End Property

    Public Property MaxLines As Double
        Get
            Return mMaxLines
        End Get
        Set(ByVal value As Double)
            mMaxLines = value
        End Set
    End Property

    Public Property MaxValue As Double
        Get
            Return mMaxValue
        End Get
        Set(ByVal value As Double)
            mMaxValue = value
        End Set
    End Property

    Public Property MinValue As Double
        Get
            Return mMinValue
        End Get
        Set(ByVal value As Double)
            mMinValue = value
        End Set
    End Property

    Public Property ShowSearchButton As Boolean
        Get
            Return mSearchButton IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            If value AndAlso mSearchButton Is Nothing Then
                mSearchButton = New Button()
                mSearchButton.Text = "..."
                mSearchButton.Width = 22
                mSearchButton.Dock = DockStyle.Right
                mSearchButton.Cursor = Cursors.Default
                mSearchButton.TabStop = False
                AddHandler mSearchButton.Click, AddressOf SearchButton_Click
                Me.Controls.Add(mSearchButton)
            ElseIf Not value AndAlso mSearchButton IsNot Nothing Then
                Me.Controls.Remove(mSearchButton)
                mSearchButton.Dispose()
                mSearchButton = Nothing
            End If
        End Set
    End Property

    Private Sub SearchButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent TButtonClick(Me, EventArgs.Empty)
    End Sub

    ' The hint is never part of the text.
    Public Overrides Property Text As String
        Get
            If mInlineShown Then Return ""
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            If mInlineShown Then TakeInlineOut()
            MyBase.Text = value
            ApplyLook()
        End Set
    End Property

    Private ReadOnly Property IsNumeric As Boolean
        Get
            Return fDatatype <> 0 AndAlso mDecimalPlaces > 0
        End Get
    End Property

    Private Function TextFont() As Font
        If mMyFont IsNot Nothing Then Return mMyFont
        If MyBase.Font.Italic Then Return New Font(MyBase.Font, MyBase.Font.Style And Not FontStyle.Italic)
        Return MyBase.Font
    End Function

    Private Function CanShowInline() As Boolean
        Return Not String.IsNullOrEmpty(mInlineText) AndAlso Me.PasswordChar = ChrW(0) AndAlso Not Me.UseSystemPasswordChar
    End Function

    Private Sub TakeInlineOut()
        ' The flag goes first: the base setter may compare with Text, which reads "" meanwhile.
        mInlineShown = False
        mSwitching = True
        Try
            MyBase.Text = ""
        Finally
            mSwitching = False
        End Try
    End Sub

    ' Sets colours, font and hint for the state the box is in.
    Private Sub ApplyLook()
        mApplying = True
        Try
            If mInside Then
                If mInlineShown Then TakeInlineOut()
                Me.BackColor = mFocusBackColor
                Me.ForeColor = mFocusForeColor
                Me.Font = TextFont()
            ElseIf mInlineShown OrElse MyBase.Text = "" Then
                If Not mInlineShown AndAlso CanShowInline() Then
                    mSwitching = True
                    Try
                        MyBase.Text = mInlineText
                    Finally
                        mSwitching = False
                    End Try
                    mInlineShown = True
                End If
                Me.ForeColor = InlineColor
                Dim f As Font = TextFont()
                Me.Font = New Font(f, f.Style Or FontStyle.Italic)
            Else
                Me.ForeColor = mNormalForeColor
                Me.Font = TextFont()
            End If
        Finally
            mApplying = False
        End Try
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        If mSwitching Then Return
        ' Typing over a shown hint (Mono gives the first box focus without Enter) makes it text.
        If mInlineShown Then mInlineShown = False : ApplyLook()
        MyBase.OnTextChanged(e)
    End Sub

    ' Colours and fonts the program sets itself become the box's normal look.
    Protected Overrides Sub OnForeColorChanged(ByVal e As EventArgs)
        If Not mApplying AndAlso Me.ForeColor <> InlineColor Then
            mNormalForeColor = Me.ForeColor
            If mInside OrElse mInlineShown OrElse MyBase.Text = "" Then ApplyLook()
        End If
        MyBase.OnForeColorChanged(e)
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        If Not mApplying AndAlso Not Me.Font.Italic Then mMyFont = Me.Font
        MyBase.OnFontChanged(e)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        mNormalBackColor = Me.BackColor
        mInside = True
        ApplyLook()
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        If Not mInside Then mInside = True : ApplyLook()
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        mInside = False
        FinishText()
        mApplying = True
        Try
            Me.BackColor = mNormalBackColor
        Finally
            mApplying = False
        End Try
        ApplyLook()
        MyBase.OnLeave(e)
    End Sub

    ' On leaving: numbers kept within the limits and written with DecimalPlaces decimals; proper
    ' case applied.
    Private Sub FinishText()
        Dim t As String = MyBase.Text
        If t = "" Then Return
        If IsNumeric Then
            Dim v As Double = Val(t)
            If (mMaxValue <> 0 OrElse mMinValue <> 0) AndAlso mMaxValue >= mMinValue Then
                v = Math.Min(Math.Max(v, mMinValue), mMaxValue)
            End If
            If Not mIsNegativeAllowed AndAlso v < 0 Then v = 0
            Dim s As String = v.ToString("0." & New String("0"c, mDecimalPlaces), Globalization.CultureInfo.InvariantCulture)
            If s <> t Then MyBase.Text = s
        ElseIf fTextFormat = 3 Then
            Dim s As String = StrConv(t, VbStrConv.ProperCase)
            If s <> t Then MyBase.Text = s
        End If
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        Dim c As Char = e.KeyChar
        If Not Char.IsControl(c) Then
            If IsNumeric Then
                If Not NumberAccepts(c) Then
                    e.Handled = True
                    Return
                End If
            ElseIf fTextFormat = 1 Then
                e.KeyChar = Char.ToUpper(c)
            ElseIf fTextFormat = 2 Then
                e.KeyChar = Char.ToLower(c)
            End If
        End If
        MyBase.OnKeyPress(e)
    End Sub

    ' Whether typing c over the current selection still leaves a number this box takes.
    Private Function NumberAccepts(ByVal c As Char) As Boolean
        Dim t As String = MyBase.Text
        Dim start As Integer = Me.SelectionStart
        Dim after As String = t.Substring(0, start) & c & t.Substring(start + Me.SelectionLength)
        If Char.IsDigit(c) Then
            Dim dot As Integer = after.IndexOf("."c)
            Return dot < 0 OrElse after.Length - dot - 1 <= mDecimalPlaces
        ElseIf c = "."c Then
            Return after.IndexOf("."c) = after.LastIndexOf("."c)
        ElseIf c = "-"c Then
            Return mIsNegativeAllowed AndAlso after.LastIndexOf("-"c) = 0
        End If
        Return False
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.KeyCode <> Keys.Enter OrElse e.Handled OrElse mSuppressNavigation OrElse Not Me.Focused Then Return
        If Me.Multiline Then
            Dim t As String = MyBase.Text
            If t.EndsWith(vbLf) Then
                ' Enter on an empty last line: that line goes and the focus moves on.
                MyBase.Text = t.TrimEnd(ChrW(13), ChrW(10))
            ElseIf Not (mMaxLines > 0 AndAlso Me.Lines.Length >= mMaxLines) Then
                Return
            End If
        End If
        e.SuppressKeyPress = True
        e.Handled = True
        ' The form walks the whole tab order; a parent panel holding only this box would wrap to it.
        Dim host As Control = If(CType(Me.FindForm(), Control), Me.Parent)
        If host IsNot Nothing Then host.SelectNextControl(Me, Not e.Shift, True, True, True)
    End Sub
End Class
