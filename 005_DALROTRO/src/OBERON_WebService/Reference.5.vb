' Holds the XML-serializable data classes exchanged with the OBERON web service: a warranty lookup
' argument, business partner records, branches, credit limits, hotel accounts, invoice payment
' amounts and a color. It also holds five result wrappers, each pairing a payload with a
' description, an error number and a success flag. XmlSerializer reads and writes every class
' through its public properties, each backed by one private field with no logic. Most value-typed
' members have a Boolean companion ending in Specified: the serializer writes the element only
' when that flag is True, and sets the flag to True when it reads the element. Reference members
' marked IsNullable are written as xsi:nil elements when Nothing instead of being left out.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    ''' <summary>
    ''' DebuggerStepThrough lets the debugger step over these one-line accessors.
    ''' DesignerCategory("code") opens the class in code view rather than a designer.
    ''' XmlTypeAttribute puts the type in the service's data-contract namespace, so element names
    ''' and types line up with what the server sends. The class adds three payment amounts to the
    ''' members inherited from DocumentPrices, and XmlSerializer writes those inherited public
    ''' members too.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class DocumentInvoicePrices
        Inherits DocumentPrices
        
        ''' <summary>
        ''' Amount already paid. Decimal can never be Nothing, so whether the amount appears on the
        ''' wire depends on the flag field below, not on the value.
        ''' </summary>
        Private payment_PayedSumField As Decimal
        
        ''' <summary>
        ''' This flag starts False, so a new instance leaves out Payment_PayedSum even after the
        ''' amount is assigned. Set it to True together with the amount. When a response is read,
        ''' the serializer sets it only if the element was present.
        ''' </summary>
        Private payment_PayedSumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Remaining amount, paired with its own presence flag in the same way as the paid sum.
        ''' </summary>
        Private payment_RemainingSumField As Decimal
        
        Private payment_RemainingSumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Advance amount. It uses the same value-plus-flag pairing as the two payment sums above.
        ''' </summary>
        Private pricePaymentAdvanceField As Decimal
        
        Private pricePaymentAdvanceFieldSpecified As Boolean
        
        ''' <summary>
        ''' Assigning this alone does not send it. For example, PayedSum = 150.00 with
        ''' Payment_PayedSumSpecified left False produces no PayedSum element at all in the request.
        ''' </summary>
        Public Property Payment_PayedSum() As Decimal
            Get
                Return Me.payment_PayedSumField
            End Get
            Set
                Me.payment_PayedSumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it by naming
        ''' convention, as the value property's name plus Specified, and only uses it to decide
        ''' whether to emit or to mark the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Payment_PayedSumSpecified() As Boolean
            Get
                Return Me.payment_PayedSumFieldSpecified
            End Get
            Set
                Me.payment_PayedSumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' If a response has no such element, this stays 0 and Payment_RemainingSumSpecified stays
        ''' False. Check the flag before treating 0 as a real balance.
        ''' </summary>
        Public Property Payment_RemainingSum() As Decimal
            Get
                Return Me.payment_RemainingSumField
            End Get
            Set
                Me.payment_RemainingSumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for a remaining sum set by the caller to be serialized, including a
        ''' deliberate 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Payment_RemainingSumSpecified() As Boolean
            Get
                Return Me.payment_RemainingSumFieldSpecified
            End Get
            Set
                Me.payment_RemainingSumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only while PricePaymentAdvanceSpecified is True. The class never derives this from
        ''' the other two amounts.
        ''' </summary>
        Public Property PricePaymentAdvance() As Decimal
            Get
                Return Me.pricePaymentAdvanceField
            End Get
            Set
                Me.pricePaymentAdvanceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After a read, this is True exactly when the response contained the advance element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PricePaymentAdvanceSpecified() As Boolean
            Get
                Return Me.pricePaymentAdvanceFieldSpecified
            End Get
            Set
                Me.pricePaymentAdvanceFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response envelope for a call that returns one WarrantyService. The payload sits in data,
    ''' with a text description, an error number and a Boolean result beside it. The credit-limit,
    ''' branch-list, partner-list and hotel-account-list wrappers below repeat this shape and differ
    ''' only in the type of data.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfWarrantyServiceWzKyX03Q
        
        ''' <summary>
        ''' Payload reference. It stays Nothing when the response carried a nil data element or none
        ''' at all.
        ''' </summary>
        Private dataField As WarrantyService
        
        ''' <summary>
        ''' Free text from the service. Nothing means a nil or missing element, which differs from
        ''' an empty string.
        ''' </summary>
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        ''' <summary>
        ''' Presence flag for errNumber. It is False on a fresh instance and after reading a
        ''' response that omitted the number.
        ''' </summary>
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' IsNullable makes a Nothing payload serialize as an element with xsi:nil="true" rather
        ''' than dropping it, so the element is always present in output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As WarrantyService
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With IsNullable, Nothing and an empty string produce different XML: a nil element versus
        ''' an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Keeps the Integer default 0 when the element is absent, so 0 alone does not prove the
        ''' server sent 0. errNumberSpecified tells the two cases apart.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing result element and an explicit false both read back as False. Only
        ''' resultSpecified, True in the second case, separates them.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this True when building an instance to send, or result is left out of the output
        ''' even when it is True.
        ''' </summary>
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
    
    ''' <summary>
    ''' Argument for a warranty service lookup, made of a validation type, a validation value and a
    ''' document number. No Specified companion exists for ClientValidationType, so it is always
    ''' written. An instance whose type was never assigned sends the field's default enum value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class WarrantyService_InfoArg
        
        ''' <summary>
        ''' Enum field with no presence flag. Unlike most value members in this namespace, it cannot
        ''' be left out of the request.
        ''' </summary>
        Private clientValidationTypeField As enm_WarrantyServiceInfoValidationTypes
        
        Private clientValidationValueField As String
        
        Private documentNumberField As String
        
        Public Property ClientValidationType() As enm_WarrantyServiceInfoValidationTypes
            Get
                Return Me.clientValidationTypeField
            End Get
            Set
                Me.clientValidationTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value goes out as a nil element, so the server receives an explicit empty
        ''' value rather than a missing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ClientValidationValue() As String
            Get
                Return Me.clientValidationValueField
            End Get
            Set
                Me.clientValidationValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same nil handling as ClientValidationValue. The class applies no format or length check
        ''' before sending.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentNumber() As String
            Get
                Return Me.documentNumberField
            End Get
            Set
                Me.documentNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Credit-limit state for one business partner: the allowed amount, whether it is exceeded, the
    ''' partner record and an HTML description. It is the payload type of
    ''' ResultValueOfBusinessPartnerCreditLimitWzKyX03Q.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class BusinessPartnerCreditLimit
        
        ''' <summary>
        ''' Allowed amount, serialized only when its flag below is True.
        ''' </summary>
        Private allowedValueField As Decimal
        
        Private allowedValueFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested partner record, serialized in full inside this element. Nothing produces a nil
        ''' element.
        ''' </summary>
        Private businessPartnerField As BusinessPartner
        
        ''' <summary>
        ''' Markup held as plain text. The serializer escapes it as element content, so it travels
        ''' as a string and is not parsed as child XML.
        ''' </summary>
        Private hTMLDescriptionField As String
        
        Private isExceededField As Boolean
        
        Private isExceededFieldSpecified As Boolean
        
        ''' <summary>
        ''' With AllowedValueSpecified False, a read leaves this at 0, which does not mean a zero
        ''' limit was granted.
        ''' </summary>
        Public Property AllowedValue() As Decimal
            Get
                Return Me.allowedValueField
            End Get
            Set
                Me.allowedValueField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AllowedValueSpecified() As Boolean
            Get
                Return Me.allowedValueFieldSpecified
            End Get
            Set
                Me.allowedValueFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BusinessPartner() As BusinessPartner
            Get
                Return Me.businessPartnerField
            End Get
            Set
                Me.businessPartnerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HTMLDescription() As String
            Get
                Return Me.hTMLDescriptionField
            End Get
            Set
                Me.hTMLDescriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False both when the server said false and when it sent nothing. IsExceededSpecified
        ''' tells these apart.
        ''' </summary>
        Public Property IsExceeded() As Boolean
            Get
                Return Me.isExceededField
            End Get
            Set
                Me.isExceededField = value
            End Set
        End Property
        
        ''' <summary>
        ''' True after a read only if IsExceeded was present in the response.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsExceededSpecified() As Boolean
            Get
                Return Me.isExceededFieldSpecified
            End Get
            Set
                Me.isExceededFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Partner record: address, contact details, identification numbers, credit limit, fields
    ''' prefixed LS, partner groups and web page. It is the item type of
    ''' ResultValueOfArrayOfBusinessPartnerWzKyX03Q and is nested in BusinessPartnerCreditLimit.
    ''' String members are nillable, and each numeric or enum member has a Specified flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class BusinessPartner
        
        ''' <summary>
        ''' Nested address object. Nothing is written as a nil element.
        ''' </summary>
        Private addressField As AddressInfo
        
        Private contactField As String
        
        ''' <summary>
        ''' Partner-level limit amount. It is independent of
        ''' BusinessPartnerCreditLimit.AllowedValue, because nothing in this class links the two.
        ''' </summary>
        Private creditLimitField As Decimal
        
        Private creditLimitFieldSpecified As Boolean
        
        Private customsOfficeNumberSBLField As String
        
        ''' <summary>
        ''' Enum-typed field. Its value is only sent when CustomsOfficeVendorTypeSpecified is True,
        ''' so an unset type is simply omitted.
        ''' </summary>
        Private customsOfficeVendorTypeField As BusinessPartnerenm_BussinesPartner_Vendor_Type
        
        Private customsOfficeVendorTypeFieldSpecified As Boolean
        
        Private emailField As String
        
        ''' <summary>
        ''' Long, so identifiers beyond the Integer range fit. It is sent only when IDNumSpecified
        ''' is True.
        ''' </summary>
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Three separate identification strings (plain, Tax, Vat) are kept side by side, and no
        ''' check ties them together.
        ''' </summary>
        Private identificationNumberField As String
        
        Private identificationNumberTaxField As String
        
        Private identificationNumberVatField As String
        
        Private lSCardNumberField As String
        
        ''' <summary>
        ''' Kept as a String rather than a DateTime, so no date parsing happens during serialization
        ''' and the service's text is kept as received.
        ''' </summary>
        Private lSExpirationDateField As String
        
        ''' <summary>
        ''' Byte limits this level to 0 through 255. Assigning a larger number, such as 300, fails
        ''' with an overflow error before serialization is reached.
        ''' </summary>
        Private lSPriceLevelField As Byte
        
        Private lSPriceLevelFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal points total with its own presence flag.
        ''' </summary>
        Private lSTotalPointsField As Decimal
        
        Private lSTotalPointsFieldSpecified As Boolean
        
        Private nameField As String
        
        ''' <summary>
        ''' Array of group strings. Nothing and an empty array serialize differently; see
        ''' PartnerGroups.
        ''' </summary>
        Private partnerGroupsField() As String
        
        Private phoneNumberField As String
        
        Private webPageField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As AddressInfo
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Contact() As String
            Get
                Return Me.contactField
            End Get
            Set
                Me.contactField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read this together with CreditLimitSpecified. An absent element leaves 0 here.
        ''' </summary>
        Public Property CreditLimit() As Decimal
            Get
                Return Me.creditLimitField
            End Get
            Set
                Me.creditLimitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreditLimitSpecified() As Boolean
            Get
                Return Me.creditLimitFieldSpecified
            End Get
            Set
                Me.creditLimitFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CustomsOfficeNumberSBL() As String
            Get
                Return Me.customsOfficeNumberSBLField
            End Get
            Set
                Me.customsOfficeNumberSBLField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leaves the field at its default value when the response omits it, with
        ''' CustomsOfficeVendorTypeSpecified False.
        ''' </summary>
        Public Property CustomsOfficeVendorType() As BusinessPartnerenm_BussinesPartner_Vendor_Type
            Get
                Return Me.customsOfficeVendorTypeField
            End Get
            Set
                Me.customsOfficeVendorTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CustomsOfficeVendorTypeSpecified() As Boolean
            Get
                Return Me.customsOfficeVendorTypeFieldSpecified
            End Get
            Set
                Me.customsOfficeVendorTypeFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set IDNumSpecified to True as well, or the number is not sent. For example, IDNum = 42
        ''' alone produces no IDNum element.
        ''' </summary>
        Public Property IDNum() As Long
            Get
                Return Me.iDNumField
            End Get
            Set
                Me.iDNumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumSpecified() As Boolean
            Get
                Return Me.iDNumFieldSpecified
            End Get
            Set
                Me.iDNumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificationNumber() As String
            Get
                Return Me.identificationNumberField
            End Get
            Set
                Me.identificationNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificationNumberTax() As String
            Get
                Return Me.identificationNumberTaxField
            End Get
            Set
                Me.identificationNumberTaxField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificationNumberVat() As String
            Get
                Return Me.identificationNumberVatField
            End Get
            Set
                Me.identificationNumberVatField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LSCardNumber() As String
            Get
                Return Me.lSCardNumberField
            End Get
            Set
                Me.lSCardNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LSExpirationDate() As String
            Get
                Return Me.lSExpirationDateField
            End Get
            Set
                Me.lSExpirationDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte-typed level, included in output only alongside LSPriceLevelSpecified = True.
        ''' </summary>
        Public Property LSPriceLevel() As Byte
            Get
                Return Me.lSPriceLevelField
            End Get
            Set
                Me.lSPriceLevelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LSPriceLevelSpecified() As Boolean
            Get
                Return Me.lSPriceLevelFieldSpecified
            End Get
            Set
                Me.lSPriceLevelFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Points total. As with the other Decimals here, 0 after a read is only meaningful when
        ''' LSTotalPointsSpecified is True.
        ''' </summary>
        Public Property LSTotalPoints() As Decimal
            Get
                Return Me.lSTotalPointsField
            End Get
            Set
                Me.lSTotalPointsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property LSTotalPointsSpecified() As Boolean
            Get
                Return Me.lSTotalPointsFieldSpecified
            End Get
            Set
                Me.lSTotalPointsFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray wraps the strings in one PartnerGroups element, and XmlArrayItem places each
        ''' string item in the serialization arrays namespace, the form data-contract services use
        ''' for string arrays. Nothing becomes a nil wrapper and an empty array becomes an empty
        ''' wrapper, so the two survive a round trip as different values.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property PartnerGroups() As String()
            Get
                Return Me.partnerGroupsField
            End Get
            Set
                Me.partnerGroupsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PhoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WebPage() As String
            Get
                Return Me.webPageField
            End Get
            Set
                Me.webPageField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfBusinessPartnerCreditLimitWzKyX03Q
        
        Private dataField As BusinessPartnerCreditLimit
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As BusinessPartnerCreditLimit
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' One branch of a partner, with its own address, name, caption, contacts and two Boolean
    ''' switches. Lists of branches come back in ResultValueOfArrayOfBusinessPartnerBranchWzKyX03Q.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class BusinessPartnerBranch
        
        ''' <summary>
        ''' Branch address as a nested object, written as nil when Nothing.
        ''' </summary>
        Private addressField As AddressInfo
        
        Private branchNameField As String
        
        Private captionField As String
        
        ''' <summary>
        ''' Default-branch flag. Presence is tracked separately by the companion field below.
        ''' </summary>
        Private defaultBranchField As Boolean
        
        Private defaultBranchFieldSpecified As Boolean
        
        Private emailField As String
        
        ''' <summary>
        ''' Long partner number stored on the branch, with its own presence flag.
        ''' </summary>
        Private iDNumPartnerField As Long
        
        Private iDNumPartnerFieldSpecified As Boolean
        
        Private phoneNoField As String
        
        ''' <summary>
        ''' SendDocuments value field. A False here is indistinguishable from absent unless
        ''' sendDocumentsFieldSpecified is consulted.
        ''' </summary>
        Private sendDocumentsField As Boolean
        
        Private sendDocumentsFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As AddressInfo
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BranchName() As String
            Get
                Return Me.branchNameField
            End Get
            Set
                Me.branchNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Caption() As String
            Get
                Return Me.captionField
            End Get
            Set
                Me.captionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False after reading a response that omitted it. Check DefaultBranchSpecified before
        ''' concluding a branch is not the default.
        ''' </summary>
        Public Property DefaultBranch() As Boolean
            Get
                Return Me.defaultBranchField
            End Get
            Set
                Me.defaultBranchField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DefaultBranchSpecified() As Boolean
            Get
                Return Me.defaultBranchFieldSpecified
            End Get
            Set
                Me.defaultBranchFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when IDNumPartnerSpecified is True. Leaving the flag False omits the element
        ''' even if a number is set.
        ''' </summary>
        Public Property IDNumPartner() As Long
            Get
                Return Me.iDNumPartnerField
            End Get
            Set
                Me.iDNumPartnerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumPartnerSpecified() As Boolean
            Get
                Return Me.iDNumPartnerFieldSpecified
            End Get
            Set
                Me.iDNumPartnerFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PhoneNo() As String
            Get
                Return Me.phoneNoField
            End Get
            Set
                Me.phoneNoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set SendDocumentsSpecified as well when sending, or a True value here never reaches the
        ''' service.
        ''' </summary>
        Public Property SendDocuments() As Boolean
            Get
                Return Me.sendDocumentsField
            End Get
            Set
                Me.sendDocumentsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SendDocumentsSpecified() As Boolean
            Get
                Return Me.sendDocumentsFieldSpecified
            End Get
            Set
                Me.sendDocumentsFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Envelope for calls that return a list of BusinessPartnerBranch, with the same description,
    ''' errNumber and result members and presence flags as the other wrappers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfBusinessPartnerBranchWzKyX03Q
        
        ''' <summary>
        ''' Array payload. It may be Nothing or empty after deserialization, depending on the
        ''' response.
        ''' </summary>
        Private dataField() As BusinessPartnerBranch
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' The serializer wraps the branch items in a single data element. A nil element yields
        ''' Nothing and an empty element yields a zero-length array, so check for both before
        ''' iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As BusinessPartnerBranch()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as in the other wrappers: read errNumberSpecified before trusting a 0 here.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean outcome flag. It is only meaningful as received when resultSpecified is True.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Envelope for calls that return a list of BusinessPartner, built exactly like the branch-list
    ''' wrapper except for the item type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfBusinessPartnerWzKyX03Q
        
        ''' <summary>
        ''' BusinessPartner array. Each element is serialized with all its nested address and group
        ''' data.
        ''' </summary>
        Private dataField() As BusinessPartner
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nil data arrives as Nothing, and an empty list arrives as a zero-length array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As BusinessPartner()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer error number. It remains 0 when absent, with errNumberSpecified False.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing element leaves this False. resultSpecified distinguishes that from an explicit
        ''' false.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Hotel account record: account number, name, currency code, evidence timestamp text, line
    ''' items, two price amounts, a notice and a room name. It is the item type of
    ''' ResultValueOfArrayOfHotel_AccountWzKyX03Q.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_Account
        
        Private accountNumberField As String
        
        ''' <summary>
        ''' Currency code as free text. No format is enforced here.
        ''' </summary>
        Private currencyCodeField As String
        
        ''' <summary>
        ''' Timestamp held as a String, so it passes through serialization unparsed and keeps
        ''' whatever format the service uses.
        ''' </summary>
        Private dateTime_EvidenceField As String
        
        ''' <summary>
        ''' Line items typed as DocumentItemBase, serialized as an array under one Items element.
        ''' </summary>
        Private itemsField() As DocumentItemBase
        
        Private nameField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' Amount to pay, kept separately from the total below. Each amount has its own presence
        ''' flag.
        ''' </summary>
        Private price_ToPayField As Decimal
        
        Private price_ToPayFieldSpecified As Boolean
        
        Private price_TotalField As Decimal
        
        Private price_TotalFieldSpecified As Boolean
        
        Private room_NameField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTime_Evidence() As String
            Get
                Return Me.dateTime_EvidenceField
            End Get
            Set
                Me.dateTime_EvidenceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing becomes a nil Items element. An empty array becomes an empty wrapper and reads
        ''' back as a zero-length array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Items() As DocumentItemBase()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Neither Price_ToPay nor Price_Total is computed from Items in this class. Both hold
        ''' whatever the service or the caller assigned.
        ''' </summary>
        Public Property Price_ToPay() As Decimal
            Get
                Return Me.price_ToPayField
            End Get
            Set
                Me.price_ToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_ToPaySpecified() As Boolean
            Get
                Return Me.price_ToPayFieldSpecified
            End Get
            Set
                Me.price_ToPayFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only with Price_TotalSpecified True. A read that lacked the element leaves 0 here.
        ''' </summary>
        Public Property Price_Total() As Decimal
            Get
                Return Me.price_TotalField
            End Get
            Set
                Me.price_TotalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_TotalSpecified() As Boolean
            Get
                Return Me.price_TotalFieldSpecified
            End Get
            Set
                Me.price_TotalFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Room_Name() As String
            Get
                Return Me.room_NameField
            End Get
            Set
                Me.room_NameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Envelope for calls that return a list of Hotel_Account, with the same status members as the
    ''' other wrappers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfHotel_AccountWzKyX03Q
        
        ''' <summary>
        ''' Array of accounts. It can come back Nothing, empty or filled.
        ''' </summary>
        Private dataField() As Hotel_Account
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' Check for Nothing as well as length 0 before looping, because IsNullable lets a nil
        ''' element deserialize to Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_Account()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pair this with errNumberSpecified. An absent element and a sent 0 both read as 0 here.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read resultSpecified first. An absent element and an explicit false both leave this
        ''' False.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Color shape in the System.Drawing data-contract namespace, exchanged as four plain members
    ''' rather than as a System.Drawing.Color. None of its value-typed members has a Specified flag,
    ''' so knownColor, state and value are always written, with 0 for any left unset.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/System.Drawing")>  _
    Public Class Color
        
        ''' <summary>
        ''' Short field with no presence flag. It is always serialized.
        ''' </summary>
        Private knownColorField As Short
        
        ''' <summary>
        ''' Only reference member of this class. It is written as a nil element when Nothing.
        ''' </summary>
        Private nameField As String
        
        Private stateField As Short
        
        ''' <summary>
        ''' Long-typed value field. Like the two Short members, it has no Specified companion and is
        ''' always written.
        ''' </summary>
        Private valueField As Long
        
        ''' <summary>
        ''' Returns 0 after reading a response that omitted the element, with no flag to show that
        ''' it was missing.
        ''' </summary>
        Public Property knownColor() As Short
            Get
                Return Me.knownColorField
            End Get
            Set
                Me.knownColorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always serialized, even when never assigned, because no presence flag controls it.
        ''' </summary>
        Public Property state() As Short
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property value() As Long
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
End Namespace
