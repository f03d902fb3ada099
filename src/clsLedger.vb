''' <summary>
''' Holds one ledger record as a flat set of sixty auto-implemented properties: names, grouping,
''' route and area identifiers, contact details, balances, tax percentages, bank details and update
''' stamps. Callers either create an empty instance and set properties one by one, or pass every
''' value at once through the long constructor. That constructor copies its arguments in the same
''' order the properties are declared. No property validates, converts or derives anything, so any
''' rule about allowed values must be kept by the code that fills or reads the object.
''' </summary>
Public Class clsLedger
    Public Property LID As Decimal
    Public Property LName As String
    Public Property LAliasName As String
    Public Property GroupName As String
    Public Property Type As String
    ''' <summary>
    ''' Single keeps only about seven significant digits, so an opening balance of 12345678.91 reads
    ''' back as 12345679; CurrentBalance and TargetAmt round the same way at that size.
    ''' </summary>
    Public Property OpBalance As Single
    Public Property AppearIn As String
    Public Property Address As String
    ''' <summary>
    ''' CreditDays is held as text, so arithmetic on it needs parsing first, and it may be Nothing
    ''' when the empty constructor is used.
    ''' </summary>
    Public Property CreditDays As String
    Public Property Phone As String
    Public Property Fax As String
    Public Property AccountGroupID As Decimal
    Public Property RouteID As Decimal
    Public Property Area As String
    Public Property Notes As String
    Public Property TargetAmt As Single
    Public Property SMSSchID As Decimal
    Public Property Email As String
    Public Property MobileNo As String
    Public Property DiscPer As Single
    Public Property InterestPer As Single
    Public Property DummyLName As String
    ''' <summary>
    ''' The Bln-prefixed members, blnBillWise and ActiveStatus are Decimal rather than Boolean, so
    ''' tests against them compare numbers, and an object built empty holds 0 in each.
    ''' </summary>
    Public Property BlnBank As Decimal
    Public Property CurrencyID As Decimal
    Public Property AreaID As Decimal
    Public Property PLID As Decimal
    Public Property ActiveStatus As Decimal
    Public Property EmailAddress As String
    ''' <summary>
    ''' An unset Date here, in DOB, or in either update stamp holds Date.MinValue (1 January of year
    ''' 1), not Nothing.
    ''' </summary>
    Public Property EntryDate As Date
    Public Property blnBillWise As Decimal
    Public Property CustomerCardID As Decimal
    Public Property TDSPer As Single
    Public Property DOB As Date
    Public Property StateID As Decimal
    Public Property CCIDS As String
    Public Property CurrentBalance As Single
    Public Property BlnWallet As Decimal
    Public Property blnCoupon As Decimal
    Public Property TransComn As Decimal
    Public Property BlnSmsWelcome As Decimal
    Public Property DLNO As String
    Public Property TDS As Single
    Public Property LedgerNameUnicode As String
    Public Property LedgerAliasNameUnicode As String
    Public Property ContactPerson As String
    Public Property TaxParameter As String
    Public Property TaxParameterType As String
    Public Property HSNCODE As String
    Public Property CGSTTaxPer As Single
    Public Property SGSTTaxPer As Single
    Public Property IGSTTaxPer As Single
    Public Property HSNID As Decimal
    ''' <summary>
    ''' As a Decimal the account number keeps no leading zeros or separators: an input of 00123 is
    ''' stored as 123. WhatsAppNo behaves the same way.
    ''' </summary>
    Public Property BankAccountNo As Decimal
    Public Property BankIFSCCode As String
    Public Property BankNote As String
    Public Property WhatsAppNo As Decimal
    Public Property SystemName As String
    Public Property UserID As Decimal
    ''' <summary>
    ''' LastUpdateDate and LastUpdateTime are both full Date values; nothing here strips the time
    ''' from the first or the date from the second.
    ''' </summary>
    Public Property LastUpdateDate As Date
    Public Property LastUpdateTime As Date
    ''' <summary>
    ''' Leaves every property at its type default (Nothing, 0 or Date.MinValue) so callers can fill
    ''' only the fields they need.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Arguments bind by position, and many neighbours share a type, for example CGSTTaxPer,
    ''' SGSTTaxPer and IGSTTaxPer, so swapping two of them compiles without error. Named arguments
    ''' guard against that.
    ''' </summary>
    Public Sub New(ByVal LID As Decimal, ByVal LName As String, ByVal LAliasName As String, ByVal GroupName As String, ByVal Type As String, ByVal OpBalance As Single,
                   ByVal AppearIn As String, ByVal Address As String, ByVal CreditDays As String, ByVal Phone As String, ByVal Fax As String, ByVal AccountGroupID As Decimal, ByVal RouteID As Decimal,
                   ByVal Area As String, ByVal Notes As String, ByVal TargetAmt As Single, ByVal SMSSchID As Decimal, ByVal Email As String, ByVal MobileNo As String, ByVal DiscPer As Single, ByVal InterestPer As Single, ByVal DummyLName As String,
                   ByVal BlnBank As Decimal, ByVal CurrencyID As Decimal, ByVal AreaID As Decimal, ByVal PLID As Decimal, ByVal ActiveStatus As Decimal, ByVal EmailAddress As String, ByVal EntryDate As Date,
                   ByVal blnBillWise As Decimal, ByVal CustomerCardID As Decimal, ByVal TDSPer As Single, ByVal DOB As Date, ByVal StateID As Decimal, ByVal CCIDS As String, ByVal CurrentBalance As Single, ByVal BlnWallet As Decimal, ByVal blnCoupon As Decimal, ByVal TransComn As Decimal, ByVal BlnSmsWelcome As Decimal,
                   ByVal DLNO As String, ByVal TDS As Single, ByVal LedgerNameUnicode As String, ByVal LedgerAliasNameUnicode As String, ByVal ContactPerson As String, ByVal TaxParameter As String,
                   ByVal TaxParameterType As String, ByVal HSNCODE As String, ByVal CGSTTaxPer As Single, ByVal SGSTTaxPer As Single, ByVal IGSTTaxPer As Single, ByVal HSNID As Decimal,
                   ByVal BankAccountNo As Decimal, ByVal BankIFSCCode As String, ByVal BankNote As String, ByVal WhatsAppNo As Decimal,
                   ByVal SystemName As String, ByVal UserID As Decimal, ByVal LastUpdateDate As Date, ByVal LastUpdateTime As Date)
        ' Me is required because each parameter shadows the property of the same name; without it,
        ' LID = LID would assign the parameter to itself and leave the property at 0.
        Me.LID = LID
        Me.LName = LName
        Me.LAliasName = LAliasName
        Me.GroupName = GroupName
        Me.Type = Type
        Me.OpBalance = OpBalance
        Me.AppearIn = AppearIn
        Me.Address = Address
        Me.CreditDays = CreditDays
        Me.Phone = Phone
        Me.Fax = Fax
        Me.AccountGroupID = AccountGroupID
        Me.RouteID = RouteID
        Me.Area = Area
        Me.Notes = Notes
        Me.TargetAmt = TargetAmt
        Me.SMSSchID = SMSSchID
        Me.Email = Email
        Me.MobileNo = MobileNo
        Me.DiscPer = DiscPer
        Me.InterestPer = InterestPer
        Me.DummyLName = DummyLName
        Me.BlnBank = BlnBank
        Me.CurrencyID = CurrencyID
        Me.AreaID = AreaID
        Me.PLID = PLID
        Me.ActiveStatus = ActiveStatus
        Me.EmailAddress = EmailAddress
        Me.EntryDate = EntryDate
        Me.blnBillWise = blnBillWise
        Me.CustomerCardID = CustomerCardID
        Me.TDSPer = TDSPer
        Me.DOB = DOB
        Me.StateID = StateID
        Me.CCIDS = CCIDS
        Me.CurrentBalance = CurrentBalance
        Me.BlnWallet = BlnWallet
        Me.blnCoupon = blnCoupon
        Me.TransComn = TransComn
        Me.BlnSmsWelcome = BlnSmsWelcome
        Me.DLNO = DLNO
        Me.TDS = TDS
        Me.LedgerNameUnicode = LedgerNameUnicode
        Me.LedgerAliasNameUnicode = LedgerAliasNameUnicode
        Me.ContactPerson = ContactPerson
        Me.TaxParameter = TaxParameter
        Me.TaxParameterType = TaxParameterType
        Me.HSNCODE = HSNCODE
        Me.CGSTTaxPer = CGSTTaxPer
        Me.SGSTTaxPer = SGSTTaxPer
        Me.IGSTTaxPer = IGSTTaxPer
        Me.HSNID = HSNID
        Me.BankAccountNo = BankAccountNo
        Me.BankIFSCCode = BankIFSCCode
        Me.BankNote = BankNote
        Me.WhatsAppNo = WhatsAppNo
        Me.SystemName = SystemName
        Me.UserID = UserID
        Me.LastUpdateDate = LastUpdateDate
        ' Assignment order has no effect, since no property setter reads another property.
        Me.LastUpdateTime = LastUpdateTime
    End Sub
End Class
