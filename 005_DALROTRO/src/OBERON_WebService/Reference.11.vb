' Defines plain data classes that the XmlSerializer maps to and from the OBERON web service's XML
' messages. They cover three roles: argument objects sent with a request, result wrappers returned
' by it, and the records those wrappers carry. Each class only stores values in private fields
' behind matching properties; none validates, converts or computes anything. Result wrappers pair
' a payload in data with result, errNumber and description. Some carry the records directly as an
' array, and others go through a container class whose Items array holds them. Every value-type
' member has an XmlIgnore'd companion ...Specified flag, which decides whether the element is
' written and records whether it was read.
Namespace OBERON_WebService

    ''' <summary>
    ''' Carries one turnover record: a register name and a date kept as raw strings, an Integer
    ''' Bills value and six Decimal amounts. Nothing here relates the amounts to each other.
    ''' DebuggerStepThrough makes the debugger step over these trivial accessors. The XmlType
    ''' attribute binds the class to the service's XML namespace, so that string must match what the
    ''' service uses, or incoming elements are not recognised and members keep their defaults.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class CashregisterOBERON_TurnoverPerDays

        ''' <summary>
        ''' Backing value for Bills. As a value type it reads 0 both when the service sent 0 and
        ''' when it sent nothing, so read it together with billsFieldSpecified.
        ''' </summary>
        Private billsField As Integer

        ''' <summary>
        ''' The serializer pairs this flag with Bills: it becomes True after a Bills element is
        ''' read, and Bills is written only while it is True.
        ''' </summary>
        Private billsFieldSpecified As Boolean

        ''' <summary>
        ''' Decimal keeps amounts exact in base ten, so 0.10 plus 0.20 gives exactly 0.30 here,
        ''' which Double would not.
        ''' </summary>
        Private cashField As Decimal

        Private cashFieldSpecified As Boolean

        ''' <summary>
        ''' A reference-type string needs no Specified flag; Nothing is its absent state.
        ''' </summary>
        Private cashRegisterNameField As String

        Private creditCardField As Decimal

        Private creditCardFieldSpecified As Boolean

        ''' <summary>
        ''' Each Decimal from here on follows the same rule as cashField: its Specified partner
        ''' alone decides whether the value reaches the XML.
        ''' </summary>
        Private noFiscalBillField As Decimal

        Private noFiscalBillFieldSpecified As Boolean

        Private noFiscalBill_InternalField As Decimal

        Private noFiscalBill_InternalFieldSpecified As Boolean

        Private stationeryField As Decimal

        Private stationeryFieldSpecified As Boolean

        Private totalField As Decimal

        Private totalFieldSpecified As Boolean

        ''' <summary>
        ''' The date is kept as text exactly as exchanged. No format is enforced, so callers must
        ''' parse it and handle Nothing or unexpected formats themselves.
        ''' </summary>
        Private turnoverDateField As String

        ''' <summary>
        ''' Assigning a value does not touch BillsSpecified. A caller building a message must also
        ''' set BillsSpecified = True, or the value is left out of the XML with no error.
        ''' </summary>
        Public Property Bills() As Integer
            Get
                Return Me.billsField
            End Get
            Set
                Me.billsField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it only by the name
        ''' pattern of member name plus Specified, so renaming Bills or this property breaks the
        ''' pairing silently.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BillsSpecified() As Boolean
            Get
                Return Me.billsFieldSpecified
            End Get
            Set
                Me.billsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Worked case: set Cash = 12.5D while CashSpecified is still False, and the written XML
        ''' has no Cash element. Read a response lacking Cash, and you get Cash = 0D with
        ''' CashSpecified = False.
        ''' </summary>
        Public Property Cash() As Decimal
            Get
                Return Me.cashField
            End Get
            Set
                Me.cashField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CashSpecified() As Boolean
            Get
                Return Me.cashFieldSpecified
            End Get
            Set
                Me.cashFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable makes a Nothing name travel as an element marked xsi:nil="true" instead of
        ''' being dropped. On read, that nil element gives back Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property CashRegisterName() As String
            Get
                Return Me.cashRegisterNameField
            End Get
            Set
                Me.cashRegisterNameField = value
            End Set
        End Property

        Public Property CreditCard() As Decimal
            Get
                Return Me.creditCardField
            End Get
            Set
                Me.creditCardField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreditCardSpecified() As Boolean
            Get
                Return Me.creditCardFieldSpecified
            End Get
            Set
                Me.creditCardFieldSpecified = value
            End Set
        End Property

        Public Property NoFiscalBill() As Decimal
            Get
                Return Me.noFiscalBillField
            End Get
            Set
                Me.noFiscalBillField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NoFiscalBillSpecified() As Boolean
            Get
                Return Me.noFiscalBillFieldSpecified
            End Get
            Set
                Me.noFiscalBillFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The underscore is kept in the XML element name, because elements take property names
        ''' verbatim; renaming this property changes the name on the wire.
        ''' </summary>
        Public Property NoFiscalBill_Internal() As Decimal
            Get
                Return Me.noFiscalBill_InternalField
            End Get
            Set
                Me.noFiscalBill_InternalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NoFiscalBill_InternalSpecified() As Boolean
            Get
                Return Me.noFiscalBill_InternalFieldSpecified
            End Get
            Set
                Me.noFiscalBill_InternalFieldSpecified = value
            End Set
        End Property

        Public Property Stationery() As Decimal
            Get
                Return Me.stationeryField
            End Get
            Set
                Me.stationeryField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StationerySpecified() As Boolean
            Get
                Return Me.stationeryFieldSpecified
            End Get
            Set
                Me.stationeryFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Total is independent storage. Changing Cash, CreditCard or the other amounts does not
        ''' update it, so a caller comparing it with a sum of the parts must do that arithmetic
        ''' itself.
        ''' </summary>
        Public Property Total() As Decimal
            Get
                Return Me.totalField
            End Get
            Set
                Me.totalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalSpecified() As Boolean
            Get
                Return Me.totalFieldSpecified
            End Get
            Set
                Me.totalFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable like CashRegisterName. The date text is neither parsed on read nor formatted on
        ''' write.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property TurnoverDate() As String
            Get
                Return Me.turnoverDateField
            End Get
            Set
                Me.turnoverDateField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps the outcome of a call that returns many turnover records. The array sits in data, with
    ''' result, errNumber and description beside it. The same five members recur in every
    ''' ResultValueOf class below and differ only in the type of data, so code that reads one
    ''' wrapper can follow the same steps for the others.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfCashregisterOBERON_TurnoverPerDaysWzKyX03Q

        ''' <summary>
        ''' Nothing and a zero-length array are distinct states here and on the wire.
        ''' </summary>
        Private dataField() As CashregisterOBERON_TurnoverPerDays

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' XmlArray writes a data element that wraps one child element per record. Nothing is
        ''' written as a nil data element, and an empty array as an empty data element. The getter
        ''' hands out the stored array itself, so changing its elements changes this wrapper's
        ''' contents.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)>  _
        Public Property data() As CashregisterOBERON_TurnoverPerDays()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        ''' <summary>
        ''' The lower-case property names become the lower-case element names, so renaming
        ''' description, data, errNumber or result changes the XML the wrapper matches. Nothing is
        ''' written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to 0, so 0 alone cannot show whether the service sent a number; check
        ''' errNumberSpecified first.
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
        ''' A missing result element also leaves this False. False with resultSpecified False means
        ''' no status was read, while False with resultSpecified True is a status the service
        ''' actually sent.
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
        ''' The serializer sets this True when a result element is read. A caller that builds a
        ''' wrapper must set it True for result to be written.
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
    ''' Describes one movement document type record: Boolean switches, a Double markup, a Byte price
    ''' type and several strings. Each value-type member keeps its own Specified flag, so a message
    ''' can carry any subset of them and leave the rest absent.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class MovementDocument_Type

        ''' <summary>
        ''' Boolean fields default to False, which cannot be told apart from an absent element
        ''' unless the matching Specified flag is checked.
        ''' </summary>
        Private check_CreditLimitField As Boolean

        Private check_CreditLimitFieldSpecified As Boolean

        Private check_SettledField As Boolean

        Private check_SettledFieldSpecified As Boolean

        Private circulationField As String

        Private documentItemsWithoutVATField As Boolean

        Private documentItemsWithoutVATFieldSpecified As Boolean

        Private foreignCurrencyField As Boolean

        Private foreignCurrencyFieldSpecified As Boolean

        ''' <summary>
        ''' Double, not Decimal: a value such as 0.1 is stored as the nearest binary fraction, so
        ''' exact equality tests on it can fail. No range is checked.
        ''' </summary>
        Private markup_PercentageField As Double

        Private markup_PercentageFieldSpecified As Boolean

        ''' <summary>
        ''' A plain string here, not the typed value that MovementDocument_Types_Args uses for its
        ''' MovementType.
        ''' </summary>
        Private movementTypeField As String

        Private nameField As String

        Private noticeField As String

        ''' <summary>
        ''' Byte limits values to 0 through 255. The serializer maps it to XML unsignedByte, so an
        ''' incoming value such as 300 makes deserialization fail, and assigning 300 from an Integer
        ''' in VB throws OverflowException.
        ''' </summary>
        Private price_TypeField As Byte

        Private price_TypeFieldSpecified As Boolean

        Private requiredCustomsTariffCodeField As Boolean

        Private requiredCustomsTariffCodeFieldSpecified As Boolean

        Public Property Check_CreditLimit() As Boolean
            Get
                Return Me.check_CreditLimitField
            End Get
            Set
                Me.check_CreditLimitField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Check_CreditLimitSpecified() As Boolean
            Get
                Return Me.check_CreditLimitFieldSpecified
            End Get
            Set
                Me.check_CreditLimitFieldSpecified = value
            End Set
        End Property

        Public Property Check_Settled() As Boolean
            Get
                Return Me.check_SettledField
            End Get
            Set
                Me.check_SettledField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Check_SettledSpecified() As Boolean
            Get
                Return Me.check_SettledFieldSpecified
            End Get
            Set
                Me.check_SettledFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Circulation() As String
            Get
                Return Me.circulationField
            End Get
            Set
                Me.circulationField = value
            End Set
        End Property

        Public Property DocumentItemsWithoutVAT() As Boolean
            Get
                Return Me.documentItemsWithoutVATField
            End Get
            Set
                Me.documentItemsWithoutVATField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocumentItemsWithoutVATSpecified() As Boolean
            Get
                Return Me.documentItemsWithoutVATFieldSpecified
            End Get
            Set
                Me.documentItemsWithoutVATFieldSpecified = value
            End Set
        End Property

        Public Property ForeignCurrency() As Boolean
            Get
                Return Me.foreignCurrencyField
            End Get
            Set
                Me.foreignCurrencyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ForeignCurrencySpecified() As Boolean
            Get
                Return Me.foreignCurrencyFieldSpecified
            End Get
            Set
                Me.foreignCurrencyFieldSpecified = value
            End Set
        End Property

        Public Property Markup_Percentage() As Double
            Get
                Return Me.markup_PercentageField
            End Get
            Set
                Me.markup_PercentageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Markup_PercentageSpecified() As Boolean
            Get
                Return Me.markup_PercentageFieldSpecified
            End Get
            Set
                Me.markup_PercentageFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property MovementType() As String
            Get
                Return Me.movementTypeField
            End Get
            Set
                Me.movementTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting Price_Type = 0 still needs Price_TypeSpecified = True to be written; without it,
        ''' the receiver sees no element at all rather than 0.
        ''' </summary>
        Public Property Price_Type() As Byte
            Get
                Return Me.price_TypeField
            End Get
            Set
                Me.price_TypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_TypeSpecified() As Boolean
            Get
                Return Me.price_TypeFieldSpecified
            End Get
            Set
                Me.price_TypeFieldSpecified = value
            End Set
        End Property

        Public Property RequiredCustomsTariffCode() As Boolean
            Get
                Return Me.requiredCustomsTariffCodeField
            End Get
            Set
                Me.requiredCustomsTariffCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RequiredCustomsTariffCodeSpecified() As Boolean
            Get
                Return Me.requiredCustomsTariffCodeFieldSpecified
            End Get
            Set
                Me.requiredCustomsTariffCodeFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A container whose only content is the Items array. The result wrapper holds one of these
    ''' rather than the array itself, which adds one nesting level: wrapper.data.Items(i).
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class MovementDocument_TypeData

        ''' <summary>
        ''' Either this array or the container holding it may be Nothing, so readers must check both
        ''' links before indexing.
        ''' </summary>
        Private itemsField() As MovementDocument_Type

        ''' <summary>
        ''' Written as an Items element that wraps one child per MovementDocument_Type; Nothing
        ''' becomes a nil Items element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)>  _
        Public Property Items() As MovementDocument_Type()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A result wrapper whose data is a single MovementDocument_TypeData object rather than an
    ''' array, so the records sit one level deeper than in the array-based wrappers.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfMovementDocument_TypeDataWzKyX03Q

        Private dataField As MovementDocument_TypeData

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' A Nothing data is written as a nil element. On read, a nil or missing data element
        ''' leaves this Nothing, so data.Items must not be dereferenced without a check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property data() As MovementDocument_TypeData
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Same status rule as in the other wrappers: check errNumberSpecified before relying on a
        ''' value of 0.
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
    ''' A request argument with a single optional member. An instance left at its defaults produces
    ''' a message that carries no MovementType at all.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class MovementDocument_Types_Args

        ''' <summary>
        ''' Holds a value of MovementDocument_Types_Argsenm_MovementTypes, paired with
        ''' movementTypeFieldSpecified.
        ''' </summary>
        Private movementTypeField As MovementDocument_Types_Argsenm_MovementTypes

        Private movementTypeFieldSpecified As Boolean

        Public Property MovementType() As MovementDocument_Types_Argsenm_MovementTypes
            Get
                Return Me.movementTypeField
            End Get
            Set
                Me.movementTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Left at its default False, this flag drops MovementType from the request even after a
        ''' value was assigned, so callers must set both.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MovementTypeSpecified() As Boolean
            Get
                Return Me.movementTypeFieldSpecified
            End Get
            Set
                Me.movementTypeFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One category record with its own Long IDNum and an IDNum_Parent of the same type, plus text
    ''' and optional image bytes. The class stores no child list, so any hierarchy must be rebuilt
    ''' by matching each IDNum_Parent against other records' IDNum. For example, a record with
    ''' IDNum_Parent 7 goes under the record whose IDNum is 7.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCards_TreeCategory

        Private descriptionField As String

        ''' <summary>
        ''' Both Long identifiers have their own Specified flag, so an absent id reads as 0 with its
        ''' flag False.
        ''' </summary>
        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        Private iDNum_ParentField As Long

        Private iDNum_ParentFieldSpecified As Boolean

        ''' <summary>
        ''' Raw bytes; Nothing means no image, and that differs on the wire from a zero-length
        ''' array.
        ''' </summary>
        Private imageField() As Byte

        Private nameField As String

        Private noticeField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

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

        Public Property IDNum_Parent() As Long
            Get
                Return Me.iDNum_ParentField
            End Get
            Set
                Me.iDNum_ParentField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNum_ParentSpecified() As Boolean
            Get
                Return Me.iDNum_ParentFieldSpecified
            End Get
            Set
                Me.iDNum_ParentFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' With DataType base64Binary, the serializer writes the bytes as base64 text and decodes
        ''' it on read. Every 3 bytes become 4 characters, so a 3000-byte image takes 4000
        ''' characters. Nothing is sent as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True)>  _
        Public Property Image() As Byte()
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A container that sits between the category result wrapper and the category records.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCards_TreeCategoryData

        Private itemsField() As StockCards_TreeCategory

        ''' <summary>
        ''' The Items element wraps one child per category. The getter returns the stored array, not
        ''' a copy.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)>  _
        Public Property Items() As StockCards_TreeCategory()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The result wrapper for category lists. Records are reached as data.Items(i), and both data
    ''' and Items may be Nothing.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfStockCards_TreeCategoryDataWzKyX03Q

        Private dataField As StockCards_TreeCategoryData

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property data() As StockCards_TreeCategoryData
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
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
    ''' A request argument for listing categories: a GetImages switch and a name string.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCards_TreeCategoryListArg

        Private getImagesField As Boolean

        Private getImagesFieldSpecified As Boolean

        Private stockOrStockGroupNameField As String

        ''' <summary>
        ''' GetImages is written only when GetImagesSpecified is True. With the flag False, the
        ''' request states no value for it, whether GetImages holds True or False.
        ''' </summary>
        Public Property GetImages() As Boolean
            Get
                Return Me.getImagesField
            End Get
            Set
                Me.getImagesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GetImagesSpecified() As Boolean
            Get
                Return Me.getImagesFieldSpecified
            End Get
            Set
                Me.getImagesFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing is sent as a nil element rather than omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property StockOrStockGroupName() As String
            Get
                Return Me.stockOrStockGroupNameField
            End Get
            Set
                Me.stockOrStockGroupNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A request argument that carries two XML documents as plain strings, plus an ImportAsOriginal
    ''' switch. Because the members are strings, the serializer escapes their markup as text: an
    ''' XMLData value of &lt;a/&gt; travels as &amp;lt;a/&amp;gt;, and the receiver recovers the
    ''' original text after unescaping.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class SetStock_ReceiveNoteFromXML_Arg

        Private importAsOriginalField As Boolean

        Private importAsOriginalFieldSpecified As Boolean

        ''' <summary>
        ''' No check is made that these strings are well-formed XML; any text is accepted and sent
        ''' as it stands.
        ''' </summary>
        Private xMLCommunicationSettingsField As String

        Private xMLDataField As String

        ''' <summary>
        ''' ImportAsOriginal reaches the XML only while ImportAsOriginalSpecified is True; otherwise
        ''' the element is omitted even when the value is True.
        ''' </summary>
        Public Property ImportAsOriginal() As Boolean
            Get
                Return Me.importAsOriginalField
            End Get
            Set
                Me.importAsOriginalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImportAsOriginalSpecified() As Boolean
            Get
                Return Me.importAsOriginalFieldSpecified
            End Get
            Set
                Me.importAsOriginalFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property XMLCommunicationSettings() As String
            Get
                Return Me.xMLCommunicationSettingsField
            End Get
            Set
                Me.xMLCommunicationSettingsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property XMLData() As String
            Get
                Return Me.xMLDataField
            End Get
            Set
                Me.xMLDataField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A result wrapper for many StockOrder records held directly in the data array, with the usual
    ''' status members beside it.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfStockOrderWzKyX03Q

        Private dataField() As StockOrder

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' The data element wraps one StockOrder element per entry. A zero-length array yields an
        ''' empty data element, and Nothing a nil one.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)>  _
        Public Property data() As StockOrder()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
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
    ''' One order document: strings for dates, numbers, type, classification and state, a Long
    ''' IDNum, nested BusinessPartner and Prices objects, and an Items array of StockOrderItem.
    ''' IDNum is the only member paired with a Specified flag. The strings and the Items array
    ''' signal absence with Nothing.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockOrder

        Private businessPartnerField As DocumentBusinessPartner

        ''' <summary>
        ''' All three dates are kept as strings, and none is checked against the others, so nothing
        ''' here enforces any ordering between them.
        ''' </summary>
        Private dateDeliveryField As String

        Private dateEvidenceField As String

        Private dateReservationField As String

        Private documentTypeField As String

        Private document_ClassificationField As String

        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        ''' <summary>
        ''' The getter returns this stored array itself, so edits to its elements alter this order.
        ''' </summary>
        Private itemsField() As StockOrderItem

        Private noticeField As String

        Private numberField As String

        Private numberExternalField As String

        Private orderStateField As String

        ''' <summary>
        ''' Serialized as a child element; a Nothing value becomes a nil element.
        ''' </summary>
        Private pricesField As DocumentPrices

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property BusinessPartner() As DocumentBusinessPartner
            Get
                Return Me.businessPartnerField
            End Get
            Set
                Me.businessPartnerField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property DateDelivery() As String
            Get
                Return Me.dateDeliveryField
            End Get
            Set
                Me.dateDeliveryField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property DateEvidence() As String
            Get
                Return Me.dateEvidenceField
            End Get
            Set
                Me.dateEvidenceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property DateReservation() As String
            Get
                Return Me.dateReservationField
            End Get
            Set
                Me.dateReservationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property DocumentType() As String
            Get
                Return Me.documentTypeField
            End Get
            Set
                Me.documentTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Document_Classification() As String
            Get
                Return Me.document_ClassificationField
            End Get
            Set
                Me.document_ClassificationField = value
            End Set
        End Property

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

        ''' <summary>
        ''' XmlArray places the lines inside an Items wrapper element, one child per StockOrderItem.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)>  _
        Public Property Items() As StockOrderItem()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumberExternal() As String
            Get
                Return Me.numberExternalField
            End Get
            Set
                Me.numberExternalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property OrderState() As String
            Get
                Return Me.orderStateField
            End Get
            Set
                Me.orderStateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Prices() As DocumentPrices
            Get
                Return Me.pricesField
            End Get
            Set
                Me.pricesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A wrapper around a single StockOrder rather than an array.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfStockOrderWzKyX03Q

        Private dataField As StockOrder

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' data is Nothing when the response holds a nil data element or none at all, so callers
        ''' must check it before reading the order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property data() As StockOrder
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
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
    ''' One menu entry: mostly strings, plus a Long IDNum, a Decimal Price and an Unavailable flag,
    ''' and each of those three has a Specified flag. Unlike StockCards_TreeCategory, Image here is
    ''' a String, so the serializer does no base64 conversion and whatever text is stored is sent
    ''' verbatim.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class FoodMenuItem

        Private alergensField As String

        Private cashRegisterCodeField As String

        Private foodMenuGroupField As String

        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        Private imageField As String

        Private nameField As String

        Private numberField As String

        Private nutrientsField As String

        Private priceField As Decimal

        Private priceFieldSpecified As Boolean

        Private stockNameField As String

        Private textAditionalField As String

        Private unavailableField As Boolean

        Private unavailableFieldSpecified As Boolean

        Private weightField As String

        ''' <summary>
        ''' Property names such as Alergens and TextAditional are used verbatim as element names;
        ''' renaming either changes the XML this class reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Alergens() As String
            Get
                Return Me.alergensField
            End Get
            Set
                Me.alergensField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property CashRegisterCode() As String
            Get
                Return Me.cashRegisterCodeField
            End Get
            Set
                Me.cashRegisterCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property FoodMenuGroup() As String
            Get
                Return Me.foodMenuGroupField
            End Get
            Set
                Me.foodMenuGroupField = value
            End Set
        End Property

        ''' <summary>
        ''' IDNum is 0 with IDNumSpecified False when no IDNum element was read.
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

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Image() As String
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Nutrients() As String
            Get
                Return Me.nutrientsField
            End Get
            Set
                Me.nutrientsField = value
            End Set
        End Property

        ''' <summary>
        ''' A Price of 0 with PriceSpecified False means no price element was present. A Price of 0
        ''' with PriceSpecified True is a zero price that was sent.
        ''' </summary>
        Public Property Price() As Decimal
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceSpecified() As Boolean
            Get
                Return Me.priceFieldSpecified
            End Get
            Set
                Me.priceFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property StockName() As String
            Get
                Return Me.stockNameField
            End Get
            Set
                Me.stockNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property TextAditional() As String
            Get
                Return Me.textAditionalField
            End Get
            Set
                Me.textAditionalField = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to False. After a read with UnavailableSpecified False, that False only means
        ''' the element was absent.
        ''' </summary>
        Public Property Unavailable() As Boolean
            Get
                Return Me.unavailableField
            End Get
            Set
                Me.unavailableField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UnavailableSpecified() As Boolean
            Get
                Return Me.unavailableFieldSpecified
            End Get
            Set
                Me.unavailableFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Weight is text, not a number, so no unit or numeric format is imposed here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Weight() As String
            Get
                Return Me.weightField
            End Get
            Set
                Me.weightField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A result wrapper that returns menu items directly in the data array, with status members as
    ''' in the other wrappers.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfFoodMenuItemWzKyX03Q

        Private dataField() As FoodMenuItem

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' Same wrapping as the other array wrappers. Readers must handle Nothing and a zero-length
        ''' array as separate cases before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)>  _
        Public Property data() As FoodMenuItem()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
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

End Namespace
