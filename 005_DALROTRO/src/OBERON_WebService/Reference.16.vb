' Plain data classes that System.Xml.Serialization.XmlSerializer maps to and from the service's
' XML messages. None of them does more than store what the serializer or a caller assigns.
' Employee can carry an EmployeeExtended, which holds a BankAccount. Two ResultValue classes wrap
' either one Employee or an array of Long with a result flag, an error number and a description,
' while EmployeeArg and Attendance_TimeSheetsArg carry outgoing arguments. Value-type members that
' may be left out are paired with an XmlIgnore'd Specified flag, and the XML element names are
' taken from the property names, so renaming a property changes what goes over the wire.
Option Strict On
Option Explicit On


Namespace OBERON_WebService
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BankAccount
        
        ''' <summary>
        ''' BankAccount keeps several spellings of one account side by side: five AccountNumberOld
        ''' parts and three IBAN strings. No member derives one form from another or checks that
        ''' they agree, so changing AccountNumberOld_Full leaves AccountNumberOld_Number,
        ''' AccountNumberOld_Prefix and the rest exactly as they were.
        ''' </summary>
        Private accountNumberOld_BankCodeField As String
        
        Private accountNumberOld_FullField As String
        
        Private accountNumberOld_NumberField As String
        
        Private accountNumberOld_PrefixField As String
        
        Private accountNumberOld_WithoutBankCodeField As String
        
        ''' <summary>
        ''' A Boolean cannot be Nothing, so it has no xsi:nil form. Omission is expressed only
        ''' through accountNumber_IsIBANFieldSpecified, and False here is also what an absent
        ''' element leaves behind after reading.
        ''' </summary>
        Private accountNumber_IsIBANField As Boolean
        
        ''' <summary>
        ''' XmlSerializer finds this flag by the name pattern of the value property plus
        ''' "Specified". AccountNumber_IsIBAN is written only while the flag is True, and reading
        ''' sets the flag to True when the element is present. A new instance starts with False, so
        ''' assigning AccountNumber_IsIBAN = True alone puts nothing into the outgoing XML.
        ''' </summary>
        Private accountNumber_IsIBANFieldSpecified As Boolean
        
        Private account_CurrencyField As String
        
        Private account_NameField As String
        
        ''' <summary>
        ''' Integer code with no range check or enumeration behind it. Any Int32 value passes
        ''' through unchanged, and 0 is both the default and what a missing element leaves in place.
        ''' </summary>
        Private bankStatement_FormatField As Integer
        
        Private bankStatement_FormatFieldSpecified As Boolean
        
        Private bank_BranchField As String
        
        Private bank_NameField As String
        
        ''' <summary>
        ''' Integer account reference that follows the same Specified rule. For example, setting
        ''' ChartOfAccounts_Account = 311 without ChartOfAccounts_AccountSpecified = True keeps the
        ''' element out of the request, so the service receives no value rather than 311.
        ''' </summary>
        Private chartOfAccounts_AccountField As Integer
        
        Private chartOfAccounts_AccountFieldSpecified As Boolean
        
        ''' <summary>
        ''' IBAN, IBAN_WithSpace and IBAN_WithoutSpace are three independent strings. The class
        ''' neither inserts nor strips spaces, so storing "AB12 3456" in IBAN_WithSpace does not
        ''' fill IBAN_WithoutSpace.
        ''' </summary>
        Private iBANField As String
        
        Private iBAN_WithSpaceField As String
        
        Private iBAN_WithoutSpaceField As String
        
        ''' <summary>
        ''' Stored apart from account_CurrencyField. No member compares the currency text with this
        ''' flag, so they can disagree.
        ''' </summary>
        Private isForeignCurrencyField As Boolean
        
        Private isForeignCurrencyFieldSpecified As Boolean
        
        Private noticeField As String
        
        Private paymentOrder_FormatField As Integer
        
        Private paymentOrder_FormatFieldSpecified As Boolean
        
        Private sWIFTField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountNumberOld_BankCode() As String
            Get
                ' The accessors only move the field: no validation, trimming or notification.
                ' Because the element is IsNullable, Nothing is written as an element with
                ' xsi:nil="true", while an empty string is written as an empty element. Reading
                ' keeps that difference, so "" and Nothing must not be treated as the same by
                ' callers.
                Return Me.accountNumberOld_BankCodeField
            End Get
            Set
                Me.accountNumberOld_BankCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountNumberOld_Full() As String
            Get
                Return Me.accountNumberOld_FullField
            End Get
            Set
                Me.accountNumberOld_FullField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountNumberOld_Number() As String
            Get
                Return Me.accountNumberOld_NumberField
            End Get
            Set
                Me.accountNumberOld_NumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountNumberOld_Prefix() As String
            Get
                Return Me.accountNumberOld_PrefixField
            End Get
            Set
                Me.accountNumberOld_PrefixField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountNumberOld_WithoutBankCode() As String
            Get
                ' Same plain store as the other AccountNumberOld parts. Whether this value equals
                ' AccountNumberOld_Full minus the bank code depends entirely on whoever filled the
                ' object.
                Return Me.accountNumberOld_WithoutBankCodeField
            End Get
            Set
                Me.accountNumberOld_WithoutBankCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AccountNumber_IsIBAN() As Boolean
            Get
                ' Returns False both when the XML said false and when the element was missing.
                ' AccountNumber_IsIBANSpecified is the only way to tell those apart.
                Return Me.accountNumber_IsIBANField
            End Get
            Set
                Me.accountNumber_IsIBANField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AccountNumber_IsIBANSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML, yet the serializer still
                ' consults it by name. If this property or AccountNumber_IsIBAN is renamed without
                ' the other, the pairing is lost and the value is always written.
                Return Me.accountNumber_IsIBANFieldSpecified
            End Get
            Set
                Me.accountNumber_IsIBANFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Account_Currency() As String
            Get
                Return Me.account_CurrencyField
            End Get
            Set
                Me.account_CurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Account_Name() As String
            Get
                Return Me.account_NameField
            End Get
            Set
                Me.account_NameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BankStatement_Format() As Integer
            Get
                ' Returned as stored; the class places no meaning on particular numbers.
                Return Me.bankStatement_FormatField
            End Get
            Set
                Me.bankStatement_FormatField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BankStatement_FormatSpecified() As Boolean
            Get
                ' False on a fresh instance, so BankStatement_Format stays off the wire until a
                ' caller sets this to True. On reading, it becomes True only if a
                ' BankStatement_Format element was present.
                Return Me.bankStatement_FormatFieldSpecified
            End Get
            Set
                Me.bankStatement_FormatFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bank_Branch() As String
            Get
                Return Me.bank_BranchField
            End Get
            Set
                Me.bank_BranchField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bank_Name() As String
            Get
                Return Me.bank_NameField
            End Get
            Set
                Me.bank_NameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ChartOfAccounts_Account() As Integer
            Get
                ' A reply without this element leaves 0 here and ChartOfAccounts_AccountSpecified
                ' False. An explicit 0 in the XML also gives 0, but with the flag True.
                Return Me.chartOfAccounts_AccountField
            End Get
            Set
                Me.chartOfAccounts_AccountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ChartOfAccounts_AccountSpecified() As Boolean
            Get
                Return Me.chartOfAccounts_AccountFieldSpecified
            End Get
            Set
                Me.chartOfAccounts_AccountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IBAN() As String
            Get
                ' Nothing is written as a nil IBAN element, not left out, so the receiving side
                ' always sees an IBAN element for a serialized account.
                Return Me.iBANField
            End Get
            Set
                Me.iBANField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IBAN_WithSpace() As String
            Get
                Return Me.iBAN_WithSpaceField
            End Get
            Set
                Me.iBAN_WithSpaceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IBAN_WithoutSpace() As String
            Get
                Return Me.iBAN_WithoutSpaceField
            End Get
            Set
                Me.iBAN_WithoutSpaceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsForeignCurrency() As Boolean
            Get
                ' Not derived from Account_Currency; whatever was assigned or read is returned.
                Return Me.isForeignCurrencyField
            End Get
            Set
                Me.isForeignCurrencyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsForeignCurrencySpecified() As Boolean
            Get
                ' Worked case: XML containing IsForeignCurrency with the value false sets this
                ' flag to True and the value to False. XML lacking the element leaves both False,
                ' and only this flag separates the two cases.
                Return Me.isForeignCurrencyFieldSpecified
            End Get
            Set
                Me.isForeignCurrencyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentOrder_Format() As Integer
            Get
                ' Independent of BankStatement_Format although both are Integer codes. Each has
                ' its own Specified flag, and setting one flag does not send the other value.
                Return Me.paymentOrder_FormatField
            End Get
            Set
                Me.paymentOrder_FormatField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PaymentOrder_FormatSpecified() As Boolean
            Get
                ' Must be set to True together with PaymentOrder_Format for the code to be sent.
                Return Me.paymentOrder_FormatFieldSpecified
            End Get
            Set
                Me.paymentOrder_FormatFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SWIFT() As String
            Get
                ' Plain string with no format check. Nothing becomes xsi:nil and an empty string
                ' an empty SWIFT element.
                Return Me.sWIFTField
            End Get
            Set
                Me.sWIFTField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class EmployeeExtended
        
        ''' <summary>
        ''' EmployeeExtended holds the detailed part of an employee record and is reached through
        ''' Employee.ExtendedInfo. It nests a BankAccount and refers to Address, Email and
        ''' Phone_Number objects, each serialized as a child element named after its property or as
        ''' xsi:nil when Nothing. Its value-type members follow the Specified pattern, so a new
        ''' instance sends none of its Boolean, Byte, Long or Date values until the matching flags
        ''' are set.
        ''' </summary>
        Private address_ResidenceField As Address
        
        Private address_TemporaryField As Address
        
        ''' <summary>
        ''' Serialized as one AttendanceTerminals wrapper element with one "string" child per entry,
        ''' the children qualified with the serialization Arrays namespace given on the property.
        ''' Nothing gives a nil wrapper and an empty array an empty wrapper, so "no list" and "empty
        ''' list" stay distinguishable.
        ''' </summary>
        Private attendanceTerminalsField() As String
        
        ''' <summary>
        ''' Nested BankAccount written as a child element. Its own Specified flags still decide
        ''' which of its value-type members appear inside it.
        ''' </summary>
        Private bank_AccountField As BankAccount
        
        ''' <summary>
        ''' The three bank symbol strings are stored apart from Bank_Account, and nothing ties them
        ''' to that account object.
        ''' </summary>
        Private bank_SymbolConstantField As String
        
        Private bank_SymbolSpecificField As String
        
        Private bank_SymbolVariableField As String
        
        Private citizenshipField As String
        
        ''' <summary>
        ''' Date defaults to Date.MinValue. Because dateBirthFieldSpecified starts False, that
        ''' default is not sent unless a caller sets DateBirthSpecified.
        ''' </summary>
        Private dateBirthField As Date
        
        Private dateBirthFieldSpecified As Boolean
        
        Private driverLicenceNumberField As String
        
        Private eMailField As Email
        
        Private education_ISCPDepartmentField As String
        
        Private education_LevelField As String
        
        ''' <summary>
        ''' Byte holds 0 to 255. An incoming value outside that range cannot be stored, so
        ''' deserialization fails instead of wrapping the number.
        ''' </summary>
        Private family_StateField As Byte
        
        Private family_StateFieldSpecified As Boolean
        
        Private hasFileRepositoryAttachmentsField As Boolean
        
        Private hasFileRepositoryAttachmentsFieldSpecified As Boolean
        
        ''' <summary>
        ''' 64-bit identifier. Like IDNum on Employee, it is sent only while its Specified flag is
        ''' True, and 0 is what a missing element leaves.
        ''' </summary>
        Private iDNumUserField As Long
        
        Private iDNumUserFieldSpecified As Boolean
        
        Private identificationCardNumberField As String
        
        Private insuranceCompany_HealthField As String
        
        Private insuranceCompany_HealthCardField As String
        
        Private insuranceCompany_PensionAditionalField As String
        
        Private insuranceCompany_PensionPrivateField As String
        
        ''' <summary>
        ''' Each of the three Boolean flags that follow (bank orderer, driver, visible wages) has
        ''' its own Specified partner. Setting one partner affects only its own value.
        ''' </summary>
        Private isBankAccountOrdererField As Boolean
        
        Private isBankAccountOrdererFieldSpecified As Boolean
        
        Private isDriverField As Boolean
        
        Private isDriverFieldSpecified As Boolean
        
        Private isVisibleWagesField As Boolean
        
        Private isVisibleWagesFieldSpecified As Boolean
        
        Private name_FamilyBirthField As String
        
        Private nationalityField As String
        
        Private noticeField As String
        
        Private otherRecordsField As String
        
        Private partner_NameField As String
        
        Private partner_NameFamilyBirthField As String
        
        Private partner_PersonalNumberField As String
        
        Private personalAccessCardField As String
        
        ''' <summary>
        ''' Kept as a plain String field, like the card numbers around it. Nothing in this class
        ''' masks or transforms it.
        ''' </summary>
        Private personalAccessCodeField As String
        
        Private personalNumberField As String
        
        Private phone_NumberField As Phone_Number
        
        ''' <summary>
        ''' Raw image bytes, written as base64 text because of the DataType on Photo. Every 3 bytes
        ''' become 4 characters, so a 30,000-byte photo adds 40,000 characters to the message.
        ''' </summary>
        Private photoField() As Byte
        
        Private place_BirthField As String
        
        Private travelCardNumberField As String
        
        Private user_AddField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_Residence() As Address
            Get
                ' Returns the stored Address reference itself, so changes made through the
                ' returned object are seen by this EmployeeExtended too.
                Return Me.address_ResidenceField
            End Get
            Set
                Me.address_ResidenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_Temporary() As Address
            Get
                Return Me.address_TemporaryField
            End Get
            Set
                Me.address_TemporaryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property AttendanceTerminals() As String()
            Get
                ' Returns the array held in the field, not a copy. Writing terminals(0) = "X"
                ' through the returned array changes this object's data as well.
                Return Me.attendanceTerminalsField
            End Get
            Set
                Me.attendanceTerminalsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bank_Account() As BankAccount
            Get
                ' Nothing here means no account element content: the serializer writes xsi:nil for
                ' Bank_Account and reading such XML gives Nothing back. Callers must check it
                ' before using Bank_Account.IBAN and similar members.
                Return Me.bank_AccountField
            End Get
            Set
                Me.bank_AccountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bank_SymbolConstant() As String
            Get
                Return Me.bank_SymbolConstantField
            End Get
            Set
                Me.bank_SymbolConstantField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bank_SymbolSpecific() As String
            Get
                Return Me.bank_SymbolSpecificField
            End Get
            Set
                Me.bank_SymbolSpecificField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Bank_SymbolVariable() As String
            Get
                Return Me.bank_SymbolVariableField
            End Get
            Set
                Me.bank_SymbolVariableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Citizenship() As String
            Get
                Return Me.citizenshipField
            End Get
            Set
                Me.citizenshipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DateBirth() As Date
            Get
                ' No time-zone conversion happens in this class. The Date goes to and from XML
                ' dateTime text through XmlSerializer alone, and it is only sent while
                ' DateBirthSpecified is True.
                Return Me.dateBirthField
            End Get
            Set
                Me.dateBirthField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateBirthSpecified() As Boolean
            Get
                ' Set to True by the serializer when a DateBirth element is read. Checking it
                ' avoids treating Date.MinValue as a real birth date.
                Return Me.dateBirthFieldSpecified
            End Get
            Set
                Me.dateBirthFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DriverLicenceNumber() As String
            Get
                Return Me.driverLicenceNumberField
            End Get
            Set
                Me.driverLicenceNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EMail() As Email
            Get
                ' Email is a nested object element, not a string, so a plain address text has to
                ' be placed into an Email instance before assignment.
                Return Me.eMailField
            End Get
            Set
                Me.eMailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Education_ISCPDepartment() As String
            Get
                Return Me.education_ISCPDepartmentField
            End Get
            Set
                Me.education_ISCPDepartmentField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Education_Level() As String
            Get
                Return Me.education_LevelField
            End Get
            Set
                Me.education_LevelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Family_State() As Byte
            Get
                ' Byte code whose meaning is not defined in this class. 0 is returned both for an
                ' explicit 0 and for a missing element; Family_StateSpecified tells which.
                Return Me.family_StateField
            End Get
            Set
                Me.family_StateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Family_StateSpecified() As Boolean
            Get
                ' Must be True for Family_State to be written at all.
                Return Me.family_StateFieldSpecified
            End Get
            Set
                Me.family_StateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HasFileRepositoryAttachments() As Boolean
            Get
                ' Flag stored as given; this class does not look at any file repository to compute
                ' it.
                Return Me.hasFileRepositoryAttachmentsField
            End Get
            Set
                Me.hasFileRepositoryAttachmentsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HasFileRepositoryAttachmentsSpecified() As Boolean
            Get
                ' False on a new instance, so HasFileRepositoryAttachments is not sent until this
                ' is set.
                Return Me.hasFileRepositoryAttachmentsFieldSpecified
            End Get
            Set
                Me.hasFileRepositoryAttachmentsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNumUser() As Long
            Get
                ' Long value returned as stored. Since it is 64-bit, values above Int32.MaxValue
                ' such as 3000000000 survive a round trip unchanged.
                Return Me.iDNumUserField
            End Get
            Set
                Me.iDNumUserField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumUserSpecified() As Boolean
            Get
                ' Reading XML that contains IDNumUser sets this True; writing omits IDNumUser
                ' while it is False.
                Return Me.iDNumUserFieldSpecified
            End Get
            Set
                Me.iDNumUserFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificationCardNumber() As String
            Get
                Return Me.identificationCardNumberField
            End Get
            Set
                Me.identificationCardNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InsuranceCompany_Health() As String
            Get
                Return Me.insuranceCompany_HealthField
            End Get
            Set
                Me.insuranceCompany_HealthField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InsuranceCompany_HealthCard() As String
            Get
                Return Me.insuranceCompany_HealthCardField
            End Get
            Set
                Me.insuranceCompany_HealthCardField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InsuranceCompany_PensionAditional() As String
            Get
                Return Me.insuranceCompany_PensionAditionalField
            End Get
            Set
                Me.insuranceCompany_PensionAditionalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InsuranceCompany_PensionPrivate() As String
            Get
                Return Me.insuranceCompany_PensionPrivateField
            End Get
            Set
                Me.insuranceCompany_PensionPrivateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsBankAccountOrderer() As Boolean
            Get
                ' Returns False both for "not an orderer" and for "not stated";
                ' IsBankAccountOrdererSpecified separates them.
                Return Me.isBankAccountOrdererField
            End Get
            Set
                Me.isBankAccountOrdererField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsBankAccountOrdererSpecified() As Boolean
            Get
                Return Me.isBankAccountOrdererFieldSpecified
            End Get
            Set
                Me.isBankAccountOrdererFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsDriver() As Boolean
            Get
                ' Stored independently of DriverLicenceNumber; a licence number can be present
                ' while this is False, and the reverse.
                Return Me.isDriverField
            End Get
            Set
                Me.isDriverField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsDriverSpecified() As Boolean
            Get
                Return Me.isDriverFieldSpecified
            End Get
            Set
                Me.isDriverFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsVisibleWages() As Boolean
            Get
                ' Plain Boolean store with the usual Specified pairing below.
                Return Me.isVisibleWagesField
            End Get
            Set
                Me.isVisibleWagesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsVisibleWagesSpecified() As Boolean
            Get
                ' Without this set to True, IsVisibleWages is left out of the request even if it
                ' was assigned True.
                Return Me.isVisibleWagesFieldSpecified
            End Get
            Set
                Me.isVisibleWagesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name_FamilyBirth() As String
            Get
                Return Me.name_FamilyBirthField
            End Get
            Set
                Me.name_FamilyBirthField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Nationality() As String
            Get
                Return Me.nationalityField
            End Get
            Set
                Me.nationalityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Notice() As String
            Get
                ' Separate from the Notice members of BankAccount and Attendance_TimeSheet; each
                ' class keeps its own text.
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OtherRecords() As String
            Get
                Return Me.otherRecordsField
            End Get
            Set
                Me.otherRecordsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Partner_Name() As String
            Get
                Return Me.partner_NameField
            End Get
            Set
                Me.partner_NameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Partner_NameFamilyBirth() As String
            Get
                Return Me.partner_NameFamilyBirthField
            End Get
            Set
                Me.partner_NameFamilyBirthField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Partner_PersonalNumber() As String
            Get
                ' Partner fields are plain strings; nothing links them to another Employee record.
                Return Me.partner_PersonalNumberField
            End Get
            Set
                Me.partner_PersonalNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PersonalAccessCard() As String
            Get
                Return Me.personalAccessCardField
            End Get
            Set
                Me.personalAccessCardField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PersonalAccessCode() As String
            Get
                Return Me.personalAccessCodeField
            End Get
            Set
                Me.personalAccessCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PersonalNumber() As String
            Get
                Return Me.personalNumberField
            End Get
            Set
                Me.personalNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Phone_Number() As Phone_Number
            Get
                ' The property shares its name with the type Phone_Number. Inside this class the
                ' name in the As clause still resolves to the type, while Me.Phone_Number means
                ' the property.
                Return Me.phone_NumberField
            End Get
            Set
                Me.phone_NumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property Photo() As Byte()
            Get
                ' Returns the field's own array, so modifying bytes through it changes the stored
                ' photo without going through the setter.
                Return Me.photoField
            End Get
            Set
                ' Accepts Nothing, which is then written as a nil Photo element rather than an
                ' empty base64 string.
                Me.photoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Place_Birth() As String
            Get
                Return Me.place_BirthField
            End Get
            Set
                Me.place_BirthField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TravelCardNumber() As String
            Get
                Return Me.travelCardNumberField
            End Get
            Set
                Me.travelCardNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property User_Add() As String
            Get
                ' Plain string store, last member of the extended record.
                Return Me.user_AddField
            End Get
            Set
                Me.user_AddField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class Employee

        ''' <summary>
        ''' Employee is the core record: a Long identifier, name parts, titles, a worker number, a
        ''' disabled flag, and ExtendedInfo for EmployeeExtended details. ExtendedInfo stays Nothing
        ''' unless a caller or the XML supplies it, and is then written as xsi:nil. Disabled and
        ''' IDNum follow the Specified pattern, so both are absent from outgoing XML on a fresh
        ''' instance.
        ''' </summary>
        Private disabledField As Boolean
        Private disabledFieldSpecified As Boolean
        ''' <summary>
        ''' Reference to the extended details; the two objects share no fields, so data such as
        ''' Notice exists only on EmployeeExtended.
        ''' </summary>
        Private extendedInfoField As EmployeeExtended
        ''' <summary>
        ''' Long identifier defaulting to 0. Together with iDNumFieldSpecified, it is the only
        ''' Employee member that can be absent without a nil marker.
        ''' </summary>
        Private iDNumField As Long
        Private iDNumFieldSpecified As Boolean
        Private nameFamilyField As String
        Private nameGivenField As String
        Private titlePrefixField As String
        Private titleSufixField As String
        ''' <summary>
        ''' String worker number, stored apart from the numeric IDNum; the class does not keep them
        ''' in step.
        ''' </summary>
        Private workerNumberField As String

        '''<remarks/>
        Public Property Disabled() As Boolean
            Get
                ' Returns False when the XML held false and also when Disabled was missing;
                ' DisabledSpecified distinguishes them.
                Return Me.disabledField
            End Get
            Set(ByVal value As Boolean)
                Me.disabledField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DisabledSpecified() As Boolean
            Get
                ' Must be True for Disabled to be sent. For example, marking an employee disabled
                ' needs both Disabled = True and DisabledSpecified = True.
                Return Me.disabledFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.disabledFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExtendedInfo() As EmployeeExtended
            Get
                ' Nothing unless assigned or read from a non-nil ExtendedInfo element. Code
                ' reaching into ExtendedInfo.Bank_Account has two possible Nothing steps to check.
                Return Me.extendedInfoField
            End Get
            Set(ByVal value As EmployeeExtended)
                Me.extendedInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNum() As Long
            Get
                ' Returned as stored; 0 does not by itself mean "no identifier", since
                ' IDNumSpecified carries that.
                Return Me.iDNumField
            End Get
            Set(ByVal value As Long)
                Me.iDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumSpecified() As Boolean
            Get
                ' Set True by the serializer whenever an IDNum element is read.
                Return Me.iDNumFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.iDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NameFamily() As String
            Get
                ' The two name parts and two title strings are independent. No full-name text is
                ' built anywhere in this class.
                Return Me.nameFamilyField
            End Get
            Set(ByVal value As String)
                Me.nameFamilyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NameGiven() As String
            Get
                Return Me.nameGivenField
            End Get
            Set(ByVal value As String)
                Me.nameGivenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TitlePrefix() As String
            Get
                Return Me.titlePrefixField
            End Get
            Set(ByVal value As String)
                Me.titlePrefixField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TitleSufix() As String
            Get
                Return Me.titleSufixField
            End Get
            Set(ByVal value As String)
                Me.titleSufixField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WorkerNumber() As String
            Get
                Return Me.workerNumberField
            End Get
            Set(ByVal value As String)
                Me.workerNumberField = value
            End Set
        End Property
    End Class

    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResultValueOfEmployeeWzKyX03Q
        
        ''' <summary>
        ''' Reply envelope around one Employee: data holds the record, result an outcome flag,
        ''' errNumber a numeric code and description a text. The lowercase property names are the
        ''' element names the serializer matches, so their case must stay as written. Matching is
        ''' case-sensitive, and a "Data" property would no longer pick up a "data" element.
        ''' </summary>
        Private dataField As Employee
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Integer code with a Specified partner. 0 is both the default and what a missing
        ''' errNumber element leaves.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Outcome flag. It and errNumber are the only envelope members that can be absent without
        ''' a nil marker.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As Employee
            Get
                ' data may be Nothing, for example when the XML carries a nil data element.
                ' Callers must check it before reading data.IDNum.
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                ' Free text returned as received; nothing parses it or links it to errNumber.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errNumber() As Integer
            Get
                ' The number is not interpreted here. It is returned as stored, and
                ' errNumberSpecified shows whether the reply contained it.
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property result() As Boolean
            Get
                ' Worked case: a reply with result false gives result = False and resultSpecified
                ' = True; a reply without result gives result = False and resultSpecified = False.
                ' Only the flag tells the two apart.
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultSpecified() As Boolean
            Get
                ' Checking this before trusting result avoids reading a missing outcome as a
                ' failure.
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EmployeeArg
        
        ''' <summary>
        ''' Argument object pairing a string Value with a ValueType selector of type
        ''' EmployeeArgenm_Value_Type. Nothing here checks that the string fits the chosen selector,
        ''' so any text is accepted.
        ''' </summary>
        Private valueField As String
        
        ''' <summary>
        ''' XmlSerializer writes enumeration members by name. ValueType is sent only while
        ''' ValueTypeSpecified is True, so assigning any member without setting the flag sends no
        ''' selector at all.
        ''' </summary>
        Private valueTypeField As EmployeeArgenm_Value_Type
        
        Private valueTypeFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Value() As String
            Get
                ' Nothing is written as a nil Value element; an empty string as an empty one.
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValueType() As EmployeeArgenm_Value_Type
            Get
                ' Returns the field's default, the enumeration's zero value, when nothing was
                ' assigned or read.
                Return Me.valueTypeField
            End Get
            Set
                Me.valueTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValueTypeSpecified() As Boolean
            Get
                ' Set True by reading when a ValueType element exists; must be set by hand before
                ' sending.
                Return Me.valueTypeFieldSpecified
            End Get
            Set
                Me.valueTypeFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResultValueOfArrayOflonguHEDJ7Dj
        
        ''' <summary>
        ''' Same envelope shape as the Employee reply, but data is an array of Long. Items are
        ''' written in the serialization Arrays namespace as "long" child elements, and because the
        ''' item IsNullable is False, each is a plain element with no nil form. For example, data =
        ''' {5, 7} becomes one data wrapper with two long children.
        ''' </summary>
        Private dataField() As Long
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
        Public Property data() As Long()
            Get
                ' Returns the stored array itself. Nothing means the data element was nil or
                ' missing; an empty array means an empty wrapper was read.
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                ' Text alongside the array; filled or Nothing independently of data.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errNumber() As Integer
            Get
                ' Default 0 when errNumber was absent; errNumberSpecified carries that fact.
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property result() As Boolean
            Get
                ' Same ambiguity as in the Employee envelope: False here alone cannot separate an
                ' explicit false from a missing element.
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/System"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DateTimeOffset
        
        ''' <summary>
        ''' A class declared with the name DateTimeOffset inside this namespace, so there the plain
        ''' name DateTimeOffset means this class and not the .NET structure. No conversion between
        ''' the two is provided. Its XML namespace is the data-contract namespace for System types,
        ''' and it carries a date and an offset in minutes as two separate elements.
        ''' </summary>
        Private dateTimeField As Date
        
        ''' <summary>
        ''' A Short covers -32768 to 32767 minutes, far beyond any clock offset; a 14-hour offset is
        ''' 840 minutes.
        ''' </summary>
        Private offsetMinutesField As Short
        
        '''<remarks/>
        Public Property DateTime() As Date
            Get
                ' Neither member has a Specified flag, so both are always written, even at their
                ' defaults: Date.MinValue and 0.
                Return Me.dateTimeField
            End Get
            Set
                Me.dateTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OffsetMinutes() As Short
            Get
                ' Returned as stored; nothing applies it to DateTime, so callers combine the two
                ' values themselves.
                Return Me.offsetMinutesField
            End Get
            Set
                Me.offsetMinutesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Attendance_TimeSheet
        
        ''' <summary>
        ''' One attendance record: card, worker and source identifiers, a punch time in two forms
        ''' (DateTimePunchOffset and the string DateTimeUTC), and status fields with Specified
        ''' flags. The two time forms are stored independently; DateTimeUTC is text that is neither
        ''' parsed nor compared with DateTimePunchOffset.
        ''' </summary>
        Private cardNumberField As String
        
        Private companyBranchNameField As String
        
        ''' <summary>
        ''' Unlike the nillable members, this reference has no IsNullable setting. Nothing therefore
        ''' leaves the DateTimePunchOffset element out entirely instead of writing xsi:nil.
        ''' </summary>
        Private dateTimePunchOffsetField As DateTimeOffset
        
        ''' <summary>
        ''' Kept as a string, so any text is accepted and no date validation happens on assignment
        ''' or serialization.
        ''' </summary>
        Private dateTimeUTCField As String
        
        Private descriptionField As String
        
        Private errorLogField As String
        
        ''' <summary>
        ''' Stored as assigned or read; no hash is computed or checked in this class.
        ''' </summary>
        Private hashCodeField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' SByte ranges from -128 to 127, so negative codes fit here, unlike SourceType and State,
        ''' which are Byte (0 to 255). Out-of-range incoming values make deserialization fail.
        ''' </summary>
        Private recordTypeField As SByte
        
        Private recordTypeFieldSpecified As Boolean
        
        Private shortCutField As String
        
        Private sourceNumberField As String
        
        ''' <summary>
        ''' Byte code sent only while sourceTypeFieldSpecified is True.
        ''' </summary>
        Private sourceTypeField As Byte
        
        Private sourceTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Another Byte code with its own Specified partner; 0 is its default and what a missing
        ''' element leaves.
        ''' </summary>
        Private stateField As Byte
        
        Private stateFieldSpecified As Boolean
        
        Private userIDField As String
        
        Private workerNameField As String
        
        Private workerNumberField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CompanyBranchName() As String
            Get
                Return Me.companyBranchNameField
            End Get
            Set
                Me.companyBranchNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DateTimePunchOffset() As DateTimeOffset
            Get
                ' Returns the shared reference, so two records given the same DateTimeOffset
                ' instance see each other's changes.
                Return Me.dateTimePunchOffsetField
            End Get
            Set
                Me.dateTimePunchOffsetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeUTC() As String
            Get
                ' Returned exactly as received, including any formatting the sender used.
                Return Me.dateTimeUTCField
            End Get
            Set
                Me.dateTimeUTCField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ErrorLog() As String
            Get
                Return Me.errorLogField
            End Get
            Set
                Me.errorLogField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HashCode() As String
            Get
                Return Me.hashCodeField
            End Get
            Set
                Me.hashCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecordType() As SByte
            Get
                ' May be negative; read RecordTypeSpecified before treating 0 as a real code.
                Return Me.recordTypeField
            End Get
            Set
                Me.recordTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RecordTypeSpecified() As Boolean
            Get
                ' False on a new record, so RecordType is not sent until this is set.
                Return Me.recordTypeFieldSpecified
            End Get
            Set
                Me.recordTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShortCut() As String
            Get
                Return Me.shortCutField
            End Get
            Set
                Me.shortCutField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SourceNumber() As String
            Get
                Return Me.sourceNumberField
            End Get
            Set
                Me.sourceNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SourceType() As Byte
            Get
                Return Me.sourceTypeField
            End Get
            Set
                Me.sourceTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SourceTypeSpecified() As Boolean
            Get
                Return Me.sourceTypeFieldSpecified
            End Get
            Set
                Me.sourceTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property State() As Byte
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StateSpecified() As Boolean
            Get
                ' State is sent only while this is True, like the other Byte codes of the record.
                Return Me.stateFieldSpecified
            End Get
            Set
                Me.stateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserID() As String
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WorkerName() As String
            Get
                Return Me.workerNameField
            End Get
            Set
                Me.workerNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WorkerNumber() As String
            Get
                ' Worker number stored as text, separate from WorkerName and UserID; nothing here
                ' cross-checks them.
                Return Me.workerNumberField
            End Get
            Set
                Me.workerNumberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Attendance_TimeSheetsArg
        
        ''' <summary>
        ''' Batch wrapper: Items becomes one Items element with an Attendance_TimeSheet child per
        ''' array entry, in array order. Nothing becomes a nil Items element and an empty array an
        ''' empty one.
        ''' </summary>
        Private itemsField() As Attendance_TimeSheet
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Items() As Attendance_TimeSheet()
            Get
                ' Returns the stored array, not a copy, so replacing an entry through it changes
                ' the batch that will be serialized.
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
End Namespace
