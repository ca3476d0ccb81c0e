' Defines the data shapes that XmlSerializer reads from and writes to the web service's SOAP
' messages: attendance time-sheet types, invoice headers and cash-register balances, a result
' wrapper for each of these, and a set of enums. Every class is a set of private fields behind
' pass-through properties with no logic, so the serialization attributes alone decide what reaches
' the wire. Every value-type property is paired with an XmlIgnore Boolean ending in Specified,
' which XmlSerializer checks when writing and sets when reading, so callers must set both members.
' Each ResultValueOf class carries a data array alongside result, errNumber and description. The
' two enums marked Flags serialize combined values as space-separated member names.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    ''' <summary>
    ''' Holds one attendance time-sheet type. XmlType puts it in the service's data-contract
    ''' namespace, so XmlSerializer only matches elements in that namespace. DebuggerStepThrough
    ''' makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Attendance_TimeSheetType
        
        ''' <summary>
        ''' Backing field for AttendanceType. Like every String and array field in this file it
        ''' starts as Nothing, which the property's IsNullable setting writes as an explicit nil
        ''' element rather than leaving the element out.
        ''' </summary>
        Private attendanceTypeField As String
        
        ''' <summary>
        ''' Starts at 0, and that 0 looks the same as a received 0 unless baseTypeFieldSpecified is
        ''' checked too.
        ''' </summary>
        Private baseTypeField As Integer
        
        ''' <summary>
        ''' Decides whether BaseType takes part in the XML at all. XmlSerializer sets it True when
        ''' it reads a BaseType element and writes BaseType only while it is True.
        ''' </summary>
        Private baseTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Color is kept as plain text; nothing in this class parses or checks it, so whatever
        ''' string arrives is passed on unchanged.
        ''' </summary>
        Private colorField As String
        
        ''' <summary>
        ''' Long identifier. A value stored here is not sent unless iDNumFieldSpecified is also
        ''' True, so setting IDNum = 42 on its own leaves the ID out of the request.
        ''' </summary>
        Private iDNumField As Long
        
        ''' <summary>
        ''' False after deserialization when the response had no IDNum element; IDNum then reads 0
        ''' without that 0 having been sent.
        ''' </summary>
        Private iDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing and an empty string serialize differently here: the first as a nil element, the
        ''' second as an empty element.
        ''' </summary>
        Private nameField As String
        
        Private noticeField As String
        
        Private shortCutField As String
        
        ''' <summary>
        ''' Raw image bytes. The property's base64Binary data type makes XmlSerializer encode the
        ''' array as base64 text, so 3 bytes become 4 characters and 4 bytes become 8 characters
        ''' with padding.
        ''' </summary>
        Private terminal_ImageField() As Byte
        
        ''' <summary>
        ''' User_Add and User_Edit below are opaque strings; no format or length is enforced in this
        ''' class.
        ''' </summary>
        Private user_AddField As String
        
        Private user_EditField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property AttendanceType() As String
            Get
                Return Me.attendanceTypeField
            End Get
            Set
                ' Stores the reference exactly as given, with no trimming or validation, so
                ' leading or trailing spaces travel to the service.
                Me.attendanceTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BaseType() As Integer
            Get
                Return Me.baseTypeField
            End Get
            Set
                ' Assigning BaseType leaves BaseTypeSpecified untouched; a caller that sets only
                ' this property sends nothing for it.
                Me.baseTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BaseTypeSpecified() As Boolean
            Get
                ' Read this after deserialization to tell a missing BaseType (False) from one
                ' received as 0 (True).
                Return Me.baseTypeFieldSpecified
            End Get
            Set
                ' Setting this True without ever assigning BaseType sends BaseType as 0.
                Me.baseTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Color() As String
            Get
                Return Me.colorField
            End Get
            Set
                ' Accepts any string, including Nothing, which the IsNullable attribute turns into
                ' a nil element.
                Me.colorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNum() As Long
            Get
                Return Me.iDNumField
            End Get
            Set
                ' Like BaseType, the new ID is only written out once IDNumSpecified is True; the
                ' two setters are independent and can be called in either order before
                ' serialization.
                Me.iDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumSpecified() As Boolean
            Get
                Return Me.iDNumFieldSpecified
            End Get
            Set
                ' Set this True before sending when the receiver must see IDNum, even when the ID
                ' really is 0.
                Me.iDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property Terminal_Image() As Byte()
            Get
                ' Returns the stored array itself, not a copy, so changing its bytes changes this
                ' object's image as well.
                Return Me.terminal_ImageField
            End Get
            Set
                ' Keeps the caller's array reference; later edits to that array show up here and
                ' in the next serialization.
                Me.terminal_ImageField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property User_Add() As String
            Get
                ' Returned as received; this class never fills in User_Add itself.
                Return Me.user_AddField
            End Get
            Set
                Me.user_AddField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property User_Edit() As String
            Get
                Return Me.user_EditField
            End Get
            Set
                Me.user_EditField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q
        
        ''' <summary>
        ''' Records returned by one call. This is Nothing when the response carries a nil data
        ''' element, so readers must check for Nothing before looping over it.
        ''' </summary>
        Private dataField() As Attendance_TimeSheetType
        
        ''' <summary>
        ''' Free text sent with the result; nothing in this class ties its content to errNumber or
        ''' result.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Numeric code sent with the result. A 0 here may be a received 0 or no element at all,
        ''' and errNumberFieldSpecified tells the two apart.
        ''' </summary>
        Private errNumberField As Integer
        
        ''' <summary>
        ''' Only this flag shows whether the response actually contained an errNumber element.
        ''' </summary>
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Outcome flag of the call. Because a missing element also leaves it False, False counts
        ''' as a received value only when resultFieldSpecified is True.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Example: a response with result but no errNumber deserializes as resultFieldSpecified
        ''' True and errNumberFieldSpecified False.
        ''' </summary>
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Attendance_TimeSheetType()
            Get
                ' Hands back the array reference directly; its length equals the number of items
                ' in the response's data wrapper.
                Return Me.dataField
            End Get
            Set
                ' XmlArray writes the array as a wrapper element with one child per item; a
                ' Nothing array becomes a nil wrapper because of IsNullable.
                Me.dataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errNumber() As Integer
            Get
                ' Gives 0 both for a received 0 and for an absent element; check
                ' errNumberSpecified first.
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
                ' Returns False whenever the element was missing, so pair this with
                ' resultSpecified before treating it as a failure.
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
                ' True only when the serializer found a result element, or when a caller set it by
                ' hand.
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Attendance_TimeSheetTypeArg
        
        ''' <summary>
        ''' Option carried by this argument object. XmlSerializer ignores its value unless
        ''' getImagesFieldSpecified is True, so GetImages = True on its own is never transmitted.
        ''' </summary>
        Private getImagesField As Boolean
        
        ''' <summary>
        ''' With this False the GetImages element is left out of the request entirely.
        ''' </summary>
        Private getImagesFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property GetImages() As Boolean
            Get
                Return Me.getImagesField
            End Get
            Set
                ' Does not set GetImagesSpecified; both setters are needed for the option to reach
                ' the service.
                Me.getImagesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GetImagesSpecified() As Boolean
            Get
                Return Me.getImagesFieldSpecified
            End Get
            Set
                ' Setting this True while GetImages is still False sends an explicit False rather
                ' than omitting the element.
                Me.getImagesFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Accounting_InvoiceHeader
        
        ''' <summary>
        ''' Nested business-partner object with no Specified flag; when it is Nothing, its
        ''' property's IsNullable setting writes a nil element.
        ''' </summary>
        Private businessPartnerField As DocumentBusinessPartner
        
        ''' <summary>
        ''' This and the other date fields below are Strings, not DateTime, so no date format is
        ''' parsed or checked here, and comparing them compares text unless the caller parses them
        ''' first.
        ''' </summary>
        Private dateDeliveryField As String
        
        Private dateEvidenceField As String
        
        Private dateExpirationField As String
        
        Private dateVatField As String
        
        ''' <summary>
        ''' Document type as free text; no enum constrains its values in this class.
        ''' </summary>
        Private documentTypeField As String
        
        ''' <summary>
        ''' Integer term with its own Specified flag; nothing in this class derives it from
        ''' DateExpiration or DateEvidence.
        ''' </summary>
        Private expirationTermField As Integer
        
        ''' <summary>
        ''' False means ExpirationTerm is neither sent nor was received, whatever its stored value.
        ''' </summary>
        Private expirationTermFieldSpecified As Boolean
        
        ''' <summary>
        ''' Invoice identifier with the same Specified pairing used by
        ''' Attendance_TimeSheetType.IDNum.
        ''' </summary>
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' The number fields are text, so leading zeros and separators survive serialization
        ''' unchanged.
        ''' </summary>
        Private numberField As String
        
        Private numberExternalField As String
        
        Private numberOrderField As String
        
        ''' <summary>
        ''' Its default is enm_PaymentMethod.Unknown, the first member and therefore 0. An invoice
        ''' read without a PaymentType element shows Unknown with paymentTypeFieldSpecified False.
        ''' </summary>
        Private paymentTypeField As enm_PaymentMethod
        
        ''' <summary>
        ''' Must be True for PaymentType to be written; setting Cash without it sends no payment
        ''' type.
        ''' </summary>
        Private paymentTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested prices object with no Specified flag; Nothing is written as a nil element.
        ''' </summary>
        Private pricesField As DocumentInvoicePrices
        
        Private subjectField As String
        
        ''' <summary>
        ''' SymbolConstatnt and SymbolVariable are kept as strings, so any leading zeros are
        ''' preserved.
        ''' </summary>
        Private symbolConstatntField As String
        
        Private symbolVariableField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BusinessPartner() As DocumentBusinessPartner
            Get
                ' Returns the stored object reference, so changes made to the partner through it
                ' are seen by this header.
                Return Me.businessPartnerField
            End Get
            Set
                Me.businessPartnerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateDelivery() As String
            Get
                Return Me.dateDeliveryField
            End Get
            Set
                ' Any string is accepted; a value the service cannot read as a date is not caught
                ' here.
                Me.dateDeliveryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateEvidence() As String
            Get
                Return Me.dateEvidenceField
            End Get
            Set
                Me.dateEvidenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateExpiration() As String
            Get
                Return Me.dateExpirationField
            End Get
            Set
                Me.dateExpirationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateVat() As String
            Get
                Return Me.dateVatField
            End Get
            Set
                Me.dateVatField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentType() As String
            Get
                Return Me.documentTypeField
            End Get
            Set
                Me.documentTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExpirationTerm() As Integer
            Get
                ' Gives 0 when the term was absent from the response; ExpirationTermSpecified
                ' separates this from a received 0.
                Return Me.expirationTermField
            End Get
            Set
                Me.expirationTermField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpirationTermSpecified() As Boolean
            Get
                Return Me.expirationTermFieldSpecified
            End Get
            Set
                ' Setting this True without assigning ExpirationTerm sends a term of 0.
                Me.expirationTermFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNum() As Long
            Get
                Return Me.iDNumField
            End Get
            Set
                ' Leaves IDNumSpecified unchanged, so an ID set here for an outgoing header is
                ' dropped unless that flag is also set.
                Me.iDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumSpecified() As Boolean
            Get
                Return Me.iDNumFieldSpecified
            End Get
            Set
                Me.iDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumberExternal() As String
            Get
                Return Me.numberExternalField
            End Get
            Set
                Me.numberExternalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumberOrder() As String
            Get
                Return Me.numberOrderField
            End Get
            Set
                Me.numberOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentType() As enm_PaymentMethod
            Get
                ' Yields Unknown for a header whose payment type never arrived; check
                ' PaymentTypeSpecified to tell that case from an explicit Unknown.
                Return Me.paymentTypeField
            End Get
            Set
                ' Any enm_PaymentMethod value is stored as is; a value outside the enum's members
                ' would make XmlSerializer fail when writing.
                Me.paymentTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PaymentTypeSpecified() As Boolean
            Get
                Return Me.paymentTypeFieldSpecified
            End Get
            Set
                ' False means PaymentType is omitted from the XML even if it holds a value other
                ' than Unknown.
                Me.paymentTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Prices() As DocumentInvoicePrices
            Get
                Return Me.pricesField
            End Get
            Set
                ' Stores the reference given; the prices object is shared with the caller, not
                ' copied.
                Me.pricesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SymbolConstatnt() As String
            Get
                Return Me.symbolConstatntField
            End Get
            Set
                Me.symbolConstatntField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SymbolVariable() As String
            Get
                Return Me.symbolVariableField
            End Get
            Set
                Me.symbolVariableField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q
        
        ''' <summary>
        ''' Invoice headers returned by one call, or Nothing when the response sends a nil data
        ''' element.
        ''' </summary>
        Private dataField() As Accounting_InvoiceHeader
        
        ''' <summary>
        ''' Message text paired with errNumber and result; nothing in this class ties the three
        ''' together.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Same meaning as in the other ResultValueOf classes: 0 is ambiguous until
        ''' errNumberFieldSpecified is read.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Call outcome, defaulting to False when the element is missing.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Accounting_InvoiceHeader()
            Get
                ' Each element is an Accounting_InvoiceHeader whose Specified flags show which of
                ' its numeric fields actually arrived.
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
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errNumber() As Integer
            Get
                ' Check errNumberSpecified before relying on this value.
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
                ' Pair this with resultSpecified: False alone does not prove the service reported
                ' failure.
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
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Accounting_AccountCashRegistersBalance
        
        ''' <summary>
        ''' Decimal keeps currency amounts exact. Nothing in this class computes it from creditField
        ''' and debetField, so the three values are set independently.
        ''' </summary>
        Private balanceField As Decimal
        
        ''' <summary>
        ''' Example: Balance 0 with this False is left out of the XML, while Balance 0 with this
        ''' True is written as an element holding 0.
        ''' </summary>
        Private balanceFieldSpecified As Boolean
        
        ''' <summary>
        ''' The period bounds are Strings; no date parsing happens here, and this class does not
        ''' check that the start comes before the end.
        ''' </summary>
        Private calculateDateFromField As String
        
        Private calculateDateToField As String
        
        ''' <summary>
        ''' Text explaining the calculation, taken over unchanged.
        ''' </summary>
        Private calculateDescriptionField As String
        
        ''' <summary>
        ''' Decimal amount with its own Specified flag, independent of Balance and Debet.
        ''' </summary>
        Private creditField As Decimal
        
        Private creditFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal amount with its own Specified flag; any sum or difference involving it has to be
        ''' worked out by the caller.
        ''' </summary>
        Private debetField As Decimal
        
        Private debetFieldSpecified As Boolean
        
        ''' <summary>
        ''' Display name of the register, passed through unchanged; Nothing becomes a nil element.
        ''' </summary>
        Private nameField As String
        
        Private noticeField As String
        
        '''<remarks/>
        Public Property Balance() As Decimal
            Get
                ' Returns 0 both for a received zero balance and for a missing one;
                ' BalanceSpecified tells which.
                Return Me.balanceField
            End Get
            Set
                ' Does not mark Balance as present; BalanceSpecified has to be set separately.
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BalanceSpecified() As Boolean
            Get
                Return Me.balanceFieldSpecified
            End Get
            Set
                ' Only needed when building a balance to send; the serializer fills it in when
                ' reading.
                Me.balanceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CalculateDateFrom() As String
            Get
                Return Me.calculateDateFromField
            End Get
            Set
                Me.calculateDateFromField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CalculateDateTo() As String
            Get
                Return Me.calculateDateToField
            End Get
            Set
                Me.calculateDateToField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CalculateDescription() As String
            Get
                Return Me.calculateDescriptionField
            End Get
            Set
                Me.calculateDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Credit() As Decimal
            Get
                ' Gives 0 when no Credit element arrived; read CreditSpecified to be sure.
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreditSpecified() As Boolean
            Get
                Return Me.creditFieldSpecified
            End Get
            Set
                ' True means Credit was received, or is to be sent, even if its value is 0.
                Me.creditFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Debet() As Decimal
            Get
                ' Same ambiguity as Credit: 0 may mean an absent value unless DebetSpecified is
                ' True.
                Return Me.debetField
            End Get
            Set
                Me.debetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DebetSpecified() As Boolean
            Get
                Return Me.debetFieldSpecified
            End Get
            Set
                ' Leaving this False omits Debet from outgoing XML whatever value Debet holds.
                Me.debetFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' Nothing is written as a nil element, while an empty string is written as an
                ' empty element.
                Me.nameField = value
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
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfAccounting_AccountCashRegistersBalanceWzKyX03Q
        
        ''' <summary>
        ''' Cash-register balances from one call, or Nothing for a nil data element; check for
        ''' Nothing before iterating.
        ''' </summary>
        Private dataField() As Accounting_AccountCashRegistersBalance
        
        ''' <summary>
        ''' Message accompanying this balance result.
        ''' </summary>
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Outcome flag, False by default when the element is missing.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Accounting_AccountCashRegistersBalance()
            Get
                ' Returns the array reference itself, so sorting or replacing items in it changes
                ' this result.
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
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errNumber() As Integer
            Get
                ' Ambiguous 0 unless errNumberSpecified is True.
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
                ' A missing result element and a reported False both read as False here.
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
                ' Like the other Specified flags in this file, it is XmlIgnore, so the flag itself
                ' never appears in the XML.
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="BusinessPartner.enm_BussinesPartner_Vendor_Type", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Shared.BusinessPartners")>  _
    Public Enum BusinessPartnerenm_BussinesPartner_Vendor_Type
        
        '''<remarks/>
        Not_Set
        
        '''<remarks/>
        Wholesaler
        
        '''<remarks/>
        Retailer
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Document_Classification.enm_Flag", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Shared.Common.DocumentClassification")>  _
    Public Enum Document_Classificationenm_Flag
        
        '''<remarks/>
        Item
        
        '''<remarks/>
        Group
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Document_Item.enm_ItemCalculateTypes", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Shared.Common.Document"), _
     System.FlagsAttribute()>  _
    Public Enum Document_Itemenm_ItemCalculateTypes
        
        '''<remarks/>
        Standard = 1
        
        '''<remarks/>
        Advance = 2
        
        '''<remarks/>
        AdvanceInvoice = 4
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="EmployeeArg.enm_Value_Type", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum EmployeeArgenm_Value_Type
        
        '''<remarks/>
        PersonalNumber
        
        '''<remarks/>
        Worker_Number
        
        '''<remarks/>
        PersonalAccessCode
        
        '''<remarks/>
        PersonalAccessCard
        
        '''<remarks/>
        IdentificationCardNumber
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Filter.enm_ConditionMergeTypes", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.Database.Viewing.DataViewObjects.Filters")>  _
    Public Enum Filterenm_ConditionMergeTypes
        
        '''<remarks/>
        [OR]
        
        '''<remarks/>
        [AND]
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="GraphicalViewDefinition.enm_SchedulerAxisTypes", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Hotel.GraphicalViewServices")>  _
    Public Enum GraphicalViewDefinitionenm_SchedulerAxisTypes
        
        '''<remarks/>
        Standard
        
        '''<remarks/>
        DayScheduler
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Hotel_GraphicalViewRoomsData.enm_Type", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum Hotel_GraphicalViewRoomsDataenm_Type
        
        '''<remarks/>
        Accommodation
        
        '''<remarks/>
        Reservation
        
        '''<remarks/>
        ContractReservation
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Hotel_GuestsSetArg.enm_ParentType", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum Hotel_GuestsSetArgenm_ParentType
        
        '''<remarks/>
        None
        
        '''<remarks/>
        Reservation
        
        '''<remarks/>
        Accommondation
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="MenuItem.enm_MenuItemType", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum MenuItemenm_MenuItemType
        
        '''<remarks/>
        Standard
        
        '''<remarks/>
        Divider
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="MovementDocument_Types_Args.enm_MovementTypes", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum MovementDocument_Types_Argsenm_MovementTypes
        
        '''<remarks/>
        All
        
        '''<remarks/>
        Outcoming
        
        '''<remarks/>
        Incoming
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="ReleaseNote.enm_HasAmountStockOut", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON.ReleaseNotes")>  _
    Public Enum ReleaseNoteenm_HasAmountStockOut
        
        '''<remarks/>
        No
        
        '''<remarks/>
        [Partial]
        
        '''<remarks/>
        Yes
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="Reservation.enm_ReservationState", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Hotel.ReservationBook"), _
     System.FlagsAttribute()>  _
    Public Enum Reservationenm_ReservationState
        
        '''<remarks/>
        None = 1
        
        '''<remarks/>
        OnlineRequest = 2
        
        '''<remarks/>
        RequestInProgress = 4
        
        '''<remarks/>
        OnLineReservation = 8
        
        '''<remarks/>
        OnLineReservationInProgress = 16
        
        '''<remarks/>
        NotConfirmed = 32
        
        '''<remarks/>
        Confirmed = 64
        
        '''<remarks/>
        Confirmed_Advance = 128
        
        '''<remarks/>
        Canceled = 256
        
        '''<remarks/>
        AvailableStates = 512
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="StockCardFileRepository.enm_GetDocumentTypes", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum StockCardFileRepositoryenm_GetDocumentTypes
        
        '''<remarks/>
        All
        
        '''<remarks/>
        eShop
        
        '''<remarks/>
        eShopImages
        
        '''<remarks/>
        eShopWithoutImages
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="StockCardFindArg.enm_StockCardsFindMethod", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum StockCardFindArgenm_StockCardsFindMethod
        
        '''<remarks/>
        Identificator
        
        '''<remarks/>
        Number
        
        '''<remarks/>
        BarCode
        
        '''<remarks/>
        CashRegisterCode
        
        '''<remarks/>
        PLU
        
        '''<remarks/>
        Name
        
        '''<remarks/>
        FullText
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="StockCardPriceValues.enm_DiscountMode", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum StockCardPriceValuesenm_DiscountMode
        
        '''<remarks/>
        None
        
        '''<remarks/>
        Allow
        
        '''<remarks/>
        Ask
        
        '''<remarks/>
        Disallow
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="StockCard_Parameter.enm_ValueType", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Stock.StockCards")>  _
    Public Enum StockCard_Parameterenm_ValueType
        
        '''<remarks/>
        None
        
        '''<remarks/>
        [String]
        
        '''<remarks/>
        Numeric
        
        '''<remarks/>
        NumericPrecision1
        
        '''<remarks/>
        NumericPrecision2
        
        '''<remarks/>
        NumericPrecision3
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="StockCard.enm_DiscountAvailabilityFlags", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum StockCardenm_DiscountAvailabilityFlags
        
        '''<remarks/>
        NotSet
        
        '''<remarks/>
        Allow
        
        '''<remarks/>
        Ask
        
        '''<remarks/>
        Disallow
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="StockCard.enm_StockCardType", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Stock.StockCards")>  _
    Public Enum StockCardenm_StockCardType
        
        '''<remarks/>
        Simple
        
        '''<remarks/>
        Service
        
        '''<remarks/>
        Product
        
        '''<remarks/>
        Recipe
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute(TypeName:="StockCardsSelectionArg.enm_StockCardsSelectionTypes", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum StockCardsSelectionArgenm_StockCardsSelectionTypes
        
        '''<remarks/>
        SelectSingle
        
        '''<remarks/>
        UnSelectSingle
        
        '''<remarks/>
        SelectAll
        
        '''<remarks/>
        UnSelectAll
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_BookTypes
        
        '''<remarks/>
        Unknown
        
        '''<remarks/>
        InvoicesIssued
        
        '''<remarks/>
        InvoicedReceived
        
        '''<remarks/>
        ReleaseNotes
        
        '''<remarks/>
        ReceiveNotes
        
        '''<remarks/>
        OrdersIssued
        
        '''<remarks/>
        OrdersReceived
        
        '''<remarks/>
        BusinessPartners
        
        '''<remarks/>
        StockCards
        
        '''<remarks/>
        StockCardsInventory
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_ConditionTypes
        
        '''<remarks/>
        None
        
        '''<remarks/>
        IsEqual
        
        '''<remarks/>
        NotEqual
        
        '''<remarks/>
        IsGreater
        
        '''<remarks/>
        IsSmaller
        
        '''<remarks/>
        InRange
        
        '''<remarks/>
        NotInRange
        
        '''<remarks/>
        Contains
        
        '''<remarks/>
        NotContains
        
        '''<remarks/>
        StartsWith
        
        '''<remarks/>
        EndsWith
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_DataTypes
        
        '''<remarks/>
        [String]
        
        '''<remarks/>
        [Date]
        
        '''<remarks/>
        DateTime
        
        '''<remarks/>
        [Integer]
        
        '''<remarks/>
        [Decimal]
        
        '''<remarks/>
        [Boolean]
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_DateMode
        
        '''<remarks/>
        All
        
        '''<remarks/>
        ToMorning
        
        '''<remarks/>
        ToEvening
        
        '''<remarks/>
        ConsiderDepartured
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_DeviceTypes
        
        '''<remarks/>
        Unknown
        
        '''<remarks/>
        CashRegister
        
        '''<remarks/>
        FiskalModule
        
        '''<remarks/>
        PrinterFiskal
        
        '''<remarks/>
        BarCodeScanner
        
        '''<remarks/>
        PrinterKitchen
        
        '''<remarks/>
        DisplayCustomer
        
        '''<remarks/>
        ElectronicScale
        
        '''<remarks/>
        PID
        
        '''<remarks/>
        DoorKey
        
        '''<remarks/>
        PDA
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_DocumentFulfilmentType
        
        '''<remarks/>
        Unknown
        
        '''<remarks/>
        CashregisterOBERON
        
        '''<remarks/>
        InvoiceIssued
        
        '''<remarks/>
        InvoiceReceived
        
        '''<remarks/>
        ReleaseNote
        
        '''<remarks/>
        ReceiveNote
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_GetSpecifiedPrice
        
        '''<remarks/>
        MinimalPrice
        
        '''<remarks/>
        MinimalPriceFor2Person
        
        '''<remarks/>
        MaximalPrice
        
        '''<remarks/>
        MaximalPriceFor2Person
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_HotelReservationArgFindByValueType
        
        '''<remarks/>
        IDNum
        
        '''<remarks/>
        GUID
        
        '''<remarks/>
        ReservationNumber
        
        '''<remarks/>
        ExternalReservationNumber
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_PaymentMethod
        
        '''<remarks/>
        Unknown
        
        '''<remarks/>
        WireTransfer
        
        '''<remarks/>
        POSTerminal
        
        '''<remarks/>
        Cash
        
        '''<remarks/>
        CashOnDelivery
        
        '''<remarks/>
        Remittance
        
        '''<remarks/>
        OnLinePayment
        
        '''<remarks/>
        LoanPayment
        
        '''<remarks/>
        Other
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_TurnoverHistoryType
        
        '''<remarks/>
        Monthly
        
        '''<remarks/>
        Daily
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_WarrantyServiceExpenseItemType
        
        '''<remarks/>
        None
        
        '''<remarks/>
        Material
        
        '''<remarks/>
        Work
        
        '''<remarks/>
        Shipping
    End Enum
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Enum enm_WarrantyServiceInfoValidationTypes
        
        '''<remarks/>
        ClientName
        
        '''<remarks/>
        Phone
        
        '''<remarks/>
        Email
    End Enum
End Namespace
