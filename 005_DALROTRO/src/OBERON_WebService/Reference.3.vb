' Plain data classes that XmlSerializer turns into and out of XML for the OBERON_WebService
' client. Three ResultValue envelopes carry a payload next to result, errNumber and description;
' the other classes are payload records or nested item types. Every public property only reads or
' writes one private backing field, so nothing here checks, converts or computes a value. Each
' Long, Decimal, Integer and Boolean member, plus DeviceType, ExpenseItemType and
' PriceDiscountFlag, has an XmlIgnore'd Specified partner that decides whether its element is
' written. DocumentItemBase is the shared item type: WarrantyServiceItem and
' WarrantyServiceExpenseItem hold it, and XmlInclude lets StockOrderItem or ReleaseNote_Item
' travel in its place.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService

    ''' <summary>
    ''' Envelope around a single BookFilterSettings payload. DebuggerStepThrough makes the debugger
    ''' step over these trivial accessors, and DesignerCategory("code") keeps the class opening in
    ''' the code view. The XmlType namespace must match the one the service uses for this type:
    ''' XmlSerializer does not match elements in any other namespace, so their properties would
    ''' silently stay at their defaults.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfBookFilterSettingsWzKyX03Q

        ''' <summary>
        ''' Holds the payload. It is Nothing both when the service sent a nil data element and when
        ''' the element was missing, so the two cases cannot be told apart from this field.
        ''' </summary>
        Private dataField As BookFilterSettings

        Private descriptionField As String

        ''' <summary>
        ''' Defaults to 0 on a new object, so a 0 read here only means the service sent 0 if
        ''' errNumberSpecified is also True.
        ''' </summary>
        Private errNumberField As Integer

        ''' <summary>
        ''' Starts False like every Boolean field, so a freshly created envelope serializes without
        ''' an errNumber or result element until the matching flag is set.
        ''' </summary>
        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' IsNullable makes a Nothing payload go out as an empty data element carrying
        ''' xsi:nil="true" instead of being left out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As BookFilterSettings
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        ''' <summary>
        ''' The lower-case property names in the envelopes become the element names exactly as
        ''' written; renaming description to Description would change the element name and stop it
        ''' matching what the service sends.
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
        ''' Setting errNumber alone is not enough when sending: with errNumberSpecified False the
        ''' serializer skips the element. For example, errNumber = 5 with the flag left False
        ''' produces no errNumber element at all.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer finds it by its name,
        ''' errNumber plus Specified, reads it when writing and sets it True when an errNumber
        ''' element is read.
        ''' </summary>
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
        ''' A Boolean cannot express "absent", so False here is ambiguous: a sent false and a
        ''' missing element both read as False. Check resultSpecified to tell them apart.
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
        ''' Same pairing rule as errNumberSpecified: only the name ties it to result, so renaming
        ''' either property breaks the link and result is then always written.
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
    ''' Device record that appears only inside the data array of ResultValueOfArrayOfDeviceWzKyX03Q
    ''' among the types here. Its two value-typed members each have a Specified flag, while Name
    ''' relies on Nothing for absence.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Device

        ''' <summary>
        ''' Typed as enm_DeviceTypes and only written when DeviceTypeSpecified is True, so setting
        ''' DeviceType by itself sends nothing.
        ''' </summary>
        Private deviceTypeField As enm_DeviceTypes

        Private deviceTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Example: setting IDNum = 42 without also setting IDNumSpecified = True sends a Device
        ''' with no IDNum element, so the receiver never sees 42.
        ''' </summary>
        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        Private nameField As String

        ''' <summary>
        ''' The property name is the element name, so DeviceType is matched case-sensitively against
        ''' incoming XML; an element spelled deviceType would be ignored.
        ''' </summary>
        Public Property DeviceType() As enm_DeviceTypes
            Get
                Return Me.deviceTypeField
            End Get
            Set
                Me.deviceTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DeviceTypeSpecified() As Boolean
            Get
                Return Me.deviceTypeFieldSpecified
            End Get
            Set
                Me.deviceTypeFieldSpecified = value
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
        ''' Name needs no flag: Nothing already means "no value", and IsNullable writes it as an
        ''' xsi:nil element rather than dropping it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same envelope shape as the BookFilterSettings one, but the payload is a Device array. The
    ''' three envelopes share no base class or interface, so code reading result, errNumber or
    ''' description has to handle each envelope type on its own.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfDeviceWzKyX03Q

        ''' <summary>
        ''' Nothing and an empty array differ in the XML: Nothing gives a nil data element, while an
        ''' empty array gives a data wrapper with no Device children.
        ''' </summary>
        Private dataField() As Device

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' XmlArray writes data as a wrapper element with one child per item, named after the item
        ''' type by default; two devices give a data element holding two Device elements, in array
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Device()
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
    ''' Country reference record. Every code and name is a plain String with no format or length
    ''' check, so ISO2Code or ISO3Code hold whatever text the service sends.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Country

        Private countryCodeField As String

        Private iSO2CodeField As String

        Private iSO3CodeField As String

        Private nameField As String

        Private shortcutField As String

        ''' <summary>
        ''' Visa is the only value-typed member of Country and so the only one with a Specified
        ''' partner; a Country with VisaSpecified False serializes its five strings but no Visa
        ''' element.
        ''' </summary>
        Private visaField As Integer

        Private visaFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CountryCode() As String
            Get
                Return Me.countryCodeField
            End Get
            Set
                Me.countryCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ISO2Code() As String
            Get
                Return Me.iSO2CodeField
            End Get
            Set
                Me.iSO2CodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ISO3Code() As String
            Get
                Return Me.iSO3CodeField
            End Get
            Set
                Me.iSO3CodeField = value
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
        Public Property Shortcut() As String
            Get
                Return Me.shortcutField
            End Get
            Set
                Me.shortcutField = value
            End Set
        End Property

        ''' <summary>
        ''' Reads 0 both for a sent 0 and for a missing element; VisaSpecified tells which after
        ''' deserializing.
        ''' </summary>
        Public Property Visa() As Integer
            Get
                Return Me.visaField
            End Get
            Set
                Me.visaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VisaSpecified() As Boolean
            Get
                Return Me.visaFieldSpecified
            End Get
            Set
                Me.visaFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Third envelope, with a Country array as payload; apart from the array type it matches
    ''' ResultValueOfArrayOfDeviceWzKyX03Q member for member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfCountryWzKyX03Q

        Private dataField() As Country

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' Each Country is written as a Country element under data. Nothing here sorts or removes
        ''' duplicates, so the array keeps the order and entries the service returned.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Country()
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
    ''' Line of a warranty service record: free-text accessories, defect description and serial
    ''' number, plus a nested DocumentItemBase that carries the amounts, prices and stock references
    ''' for the line.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class WarrantyServiceItem

        Private accessoriesField As String

        Private defect_DescriptionField As String

        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        ''' <summary>
        ''' Declared as DocumentItemBase but may hold a StockOrderItem or ReleaseNote_Item; the
        ''' XmlInclude attributes on the base let the serializer write and read those with an
        ''' xsi:type attribute naming the actual type.
        ''' </summary>
        Private itemValuesField As DocumentItemBase

        Private serialNumberField As String

        ''' <summary>
        ''' Only carried, never used to order anything in this class, and only written when
        ''' SortOrderSpecified is True.
        ''' </summary>
        Private sortOrderField As Long

        Private sortOrderFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Accessories() As String
            Get
                Return Me.accessoriesField
            End Get
            Set
                Me.accessoriesField = value
            End Set
        End Property

        ''' <summary>
        ''' Underscored names are kept as they stand because the element name comes straight from
        ''' the property name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Defect_Description() As String
            Get
                Return Me.defect_DescriptionField
            End Get
            Set
                Me.defect_DescriptionField = value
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
        ''' When Nothing, this goes out as a nil ItemValues element; on reading, the xsi:type on the
        ''' element decides which of the three item classes is created.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ItemValues() As DocumentItemBase
            Get
                Return Me.itemValuesField
            End Get
            Set
                Me.itemValuesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SerialNumber() As String
            Get
                Return Me.serialNumberField
            End Get
            Set
                Me.serialNumberField = value
            End Set
        End Property

        Public Property SortOrder() As Long
            Get
                Return Me.sortOrderField
            End Get
            Set
                Me.sortOrderField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SortOrderSpecified() As Boolean
            Get
                Return Me.sortOrderFieldSpecified
            End Get
            Set
                Me.sortOrderFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Shared item values used directly and as the base of StockOrderItem and ReleaseNote_Item. The
    ''' two XmlInclude attributes are what let the serializer accept those subclasses wherever
    ''' DocumentItemBase is declared; a further subclass must be listed here too, or serializing it
    ''' fails with an InvalidOperationException about an unexpected type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(StockOrderItem)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReleaseNote_Item))>  _
    Public Class DocumentItemBase

        ''' <summary>
        ''' Decimal keeps amounts exact in base 10, and the value defaults to 0, which is only sent
        ''' once AmountSpecified is True.
        ''' </summary>
        Private amountField As Decimal

        Private amountFieldSpecified As Boolean

        Private barCodeField As String

        Private cashRegisterCodeField As String

        ''' <summary>
        ''' Carried as a String, so no date parsing, validation or time-zone handling happens here;
        ''' the text passes through exactly as set or received.
        ''' </summary>
        Private dateTimeField As String

        ''' <summary>
        ''' Stored independently of the price fields; setting it does not recompute any price.
        ''' </summary>
        Private discountPercentField As Decimal

        Private discountPercentFieldSpecified As Boolean

        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        Private iDNum_StockField As Long

        Private iDNum_StockFieldSpecified As Boolean

        Private iDNum_StockCardField As Long

        Private iDNum_StockCardFieldSpecified As Boolean

        Private nameField As String

        Private noticeField As String

        Private numberField As String

        ''' <summary>
        ''' The four price fields are separate stored values: nothing here derives PriceWithVAT from
        ''' PriceWithVATUnit, Amount, VatRate or DiscountPercent, so setting one leaves the others
        ''' unchanged and they can disagree.
        ''' </summary>
        Private priceWithVATField As Decimal

        Private priceWithVATFieldSpecified As Boolean

        Private priceWithVATUnitField As Decimal

        Private priceWithVATUnitFieldSpecified As Boolean

        Private priceWithVATWithoutDiscountField As Decimal

        Private priceWithVATWithoutDiscountFieldSpecified As Boolean

        ''' <summary>
        ''' Members are declared in ordinal name order, which XmlSerializer also uses as element
        ''' order. That is why PriceWithVATWithoutDiscount comes before PriceWithoutVATUnit:
        ''' upper-case V sorts before lower-case o. Moving a property changes where its element
        ''' appears in the XML.
        ''' </summary>
        Private priceWithoutVATUnitField As Decimal

        Private priceWithoutVATUnitFieldSpecified As Boolean

        Private unitField As String

        Private vatRateField As Decimal

        Private vatRateFieldSpecified As Boolean

        ''' <summary>
        ''' Example: Amount = 3 with AmountSpecified False sends no Amount element; both must be set
        ''' for the 3 to reach the service.
        ''' </summary>
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountSpecified() As Boolean
            Get
                Return Me.amountFieldSpecified
            End Get
            Set
                Me.amountFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BarCode() As String
            Get
                Return Me.barCodeField
            End Get
            Set
                Me.barCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CashRegisterCode() As String
            Get
                Return Me.cashRegisterCodeField
            End Get
            Set
                Me.cashRegisterCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Brackets let the property share its name with the System.DateTime type without clashing;
        ''' the XML element is still called DateTime.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property [DateTime]() As String
            Get
                Return Me.dateTimeField
            End Get
            Set
                Me.dateTimeField = value
            End Set
        End Property

        Public Property DiscountPercent() As Decimal
            Get
                Return Me.discountPercentField
            End Get
            Set
                Me.discountPercentField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DiscountPercentSpecified() As Boolean
            Get
                Return Me.discountPercentFieldSpecified
            End Get
            Set
                Me.discountPercentFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' IDNum, IDNum_Stock and IDNum_StockCard are three separate Long values, each with its own
        ''' flag; setting IDNumSpecified does not cause the other two to be written.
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

        Public Property IDNum_Stock() As Long
            Get
                Return Me.iDNum_StockField
            End Get
            Set
                Me.iDNum_StockField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNum_StockSpecified() As Boolean
            Get
                Return Me.iDNum_StockFieldSpecified
            End Get
            Set
                Me.iDNum_StockFieldSpecified = value
            End Set
        End Property

        Public Property IDNum_StockCard() As Long
            Get
                Return Me.iDNum_StockCardField
            End Get
            Set
                Me.iDNum_StockCardField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNum_StockCardSpecified() As Boolean
            Get
                Return Me.iDNum_StockCardFieldSpecified
            End Get
            Set
                Me.iDNum_StockCardFieldSpecified = value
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

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property

        Public Property PriceWithVAT() As Decimal
            Get
                Return Me.priceWithVATField
            End Get
            Set
                Me.priceWithVATField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithVATSpecified() As Boolean
            Get
                Return Me.priceWithVATFieldSpecified
            End Get
            Set
                Me.priceWithVATFieldSpecified = value
            End Set
        End Property

        Public Property PriceWithVATUnit() As Decimal
            Get
                Return Me.priceWithVATUnitField
            End Get
            Set
                Me.priceWithVATUnitField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithVATUnitSpecified() As Boolean
            Get
                Return Me.priceWithVATUnitFieldSpecified
            End Get
            Set
                Me.priceWithVATUnitFieldSpecified = value
            End Set
        End Property

        Public Property PriceWithVATWithoutDiscount() As Decimal
            Get
                Return Me.priceWithVATWithoutDiscountField
            End Get
            Set
                Me.priceWithVATWithoutDiscountField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithVATWithoutDiscountSpecified() As Boolean
            Get
                Return Me.priceWithVATWithoutDiscountFieldSpecified
            End Get
            Set
                Me.priceWithVATWithoutDiscountFieldSpecified = value
            End Set
        End Property

        Public Property PriceWithoutVATUnit() As Decimal
            Get
                Return Me.priceWithoutVATUnitField
            End Get
            Set
                Me.priceWithoutVATUnitField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithoutVATUnitSpecified() As Boolean
            Get
                Return Me.priceWithoutVATUnitFieldSpecified
            End Get
            Set
                Me.priceWithoutVATUnitFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Unit() As String
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property

        ''' <summary>
        ''' No scale rule is enforced here: whatever value the caller stores, for example 20 or 0.2,
        ''' is sent unchanged, and nothing converts between the two forms.
        ''' </summary>
        Public Property VatRate() As Decimal
            Get
                Return Me.vatRateField
            End Get
            Set
                Me.vatRateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VatRateSpecified() As Boolean
            Get
                Return Me.vatRateFieldSpecified
            End Get
            Set
                Me.vatRateFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Extends DocumentItemBase with a stock-out quantity, an alternative unit and a card variant.
    ''' Its XmlType namespace adds a ReleaseNotes segment that no other type here uses, so the
    ''' xsi:type naming it is qualified with that namespace; moving it into the base namespace would
    ''' stop xsi:type values from the service matching this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON.ReleaseNotes")>  _
    Public Class ReleaseNote_Item
        Inherits DocumentItemBase

        Private amountStockOutField As Decimal

        Private amountStockOutFieldSpecified As Boolean

        ''' <summary>
        ''' No conversion between the inherited Amount, AmountUnitOther and UnitOtherCoeficient
        ''' happens here; for example, Amount 10 with a coefficient of 2 does not fill
        ''' AmountUnitOther, each value must be set by the caller.
        ''' </summary>
        Private amountUnitOtherField As Decimal

        Private amountUnitOtherFieldSpecified As Boolean

        Private iDNum_StockCardVariantField As Long

        Private iDNum_StockCardVariantFieldSpecified As Boolean

        Private unitOtherField As String

        Private unitOtherCoeficientField As Decimal

        Private unitOtherCoeficientFieldSpecified As Boolean

        Private variantNameField As String

        ''' <summary>
        ''' When serialized through a DocumentItemBase member, the inherited elements come first and
        ''' these derived ones after them.
        ''' </summary>
        Public Property AmountStockOut() As Decimal
            Get
                Return Me.amountStockOutField
            End Get
            Set
                Me.amountStockOutField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountStockOutSpecified() As Boolean
            Get
                Return Me.amountStockOutFieldSpecified
            End Get
            Set
                Me.amountStockOutFieldSpecified = value
            End Set
        End Property

        Public Property AmountUnitOther() As Decimal
            Get
                Return Me.amountUnitOtherField
            End Get
            Set
                Me.amountUnitOtherField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountUnitOtherSpecified() As Boolean
            Get
                Return Me.amountUnitOtherFieldSpecified
            End Get
            Set
                Me.amountUnitOtherFieldSpecified = value
            End Set
        End Property

        Public Property IDNum_StockCardVariant() As Long
            Get
                Return Me.iDNum_StockCardVariantField
            End Get
            Set
                Me.iDNum_StockCardVariantField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNum_StockCardVariantSpecified() As Boolean
            Get
                Return Me.iDNum_StockCardVariantFieldSpecified
            End Get
            Set
                Me.iDNum_StockCardVariantFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Free text that nothing here ties to UnitOtherCoeficient; either can be set without the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UnitOther() As String
            Get
                Return Me.unitOtherField
            End Get
            Set
                Me.unitOtherField = value
            End Set
        End Property

        Public Property UnitOtherCoeficient() As Decimal
            Get
                Return Me.unitOtherCoeficientField
            End Get
            Set
                Me.unitOtherCoeficientField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UnitOtherCoeficientSpecified() As Boolean
            Get
                Return Me.unitOtherCoeficientFieldSpecified
            End Get
            Set
                Me.unitOtherCoeficientFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property VariantName() As String
            Get
                Return Me.variantNameField
            End Get
            Set
                Me.variantNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds delivered and reserved quantities to DocumentItemBase. As a derived type its two extra
    ''' elements follow all inherited ones, and it shares the base namespace, unlike
    ''' ReleaseNote_Item.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockOrderItem
        Inherits DocumentItemBase

        ''' <summary>
        ''' Stored apart from AmountReserved and the inherited Amount; nothing checks that delivered
        ''' or reserved stays within Amount.
        ''' </summary>
        Private amountDeliveredField As Decimal

        Private amountDeliveredFieldSpecified As Boolean

        Private amountReservedField As Decimal

        Private amountReservedFieldSpecified As Boolean

        Public Property AmountDelivered() As Decimal
            Get
                Return Me.amountDeliveredField
            End Get
            Set
                Me.amountDeliveredField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountDeliveredSpecified() As Boolean
            Get
                Return Me.amountDeliveredFieldSpecified
            End Get
            Set
                Me.amountDeliveredFieldSpecified = value
            End Set
        End Property

        Public Property AmountReserved() As Decimal
            Get
                Return Me.amountReservedField
            End Get
            Set
                Me.amountReservedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountReservedSpecified() As Boolean
            Get
                Return Me.amountReservedFieldSpecified
            End Get
            Set
                Me.amountReservedFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Expense line of a warranty service. Like WarrantyServiceItem it wraps a DocumentItemBase in
    ''' ItemValues, adding an expense type, a pay flag, a price action reference and a discount
    ''' flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class WarrantyServiceExpenseItem

        Private expenseItemTypeField As enm_WarrantyServiceExpenseItemType

        Private expenseItemTypeFieldSpecified As Boolean

        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        ''' <summary>
        ''' With its own Specified flag this Boolean reaches the XML in three states: true, false,
        ''' or no element at all.
        ''' </summary>
        Private isPriceToPayField As Boolean

        Private isPriceToPayFieldSpecified As Boolean

        Private itemValuesField As DocumentItemBase

        ''' <summary>
        ''' A Long reference carried as a number only; nothing here looks it up or checks that it
        ''' matches anything.
        ''' </summary>
        Private priceActionInIDNumField As Long

        Private priceActionInIDNumFieldSpecified As Boolean

        ''' <summary>
        ''' Typed as StockCardenm_DiscountAvailabilityFlags and, like the other value-typed members,
        ''' only written once PriceDiscountFlagSpecified is True.
        ''' </summary>
        Private priceDiscountFlagField As StockCardenm_DiscountAvailabilityFlags

        Private priceDiscountFlagFieldSpecified As Boolean

        Private serialNumberField As String

        Private sortOrderField As Long

        Private sortOrderFieldSpecified As Boolean

        Public Property ExpenseItemType() As enm_WarrantyServiceExpenseItemType
            Get
                Return Me.expenseItemTypeField
            End Get
            Set
                Me.expenseItemTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenseItemTypeSpecified() As Boolean
            Get
                Return Me.expenseItemTypeFieldSpecified
            End Get
            Set
                Me.expenseItemTypeFieldSpecified = value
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

        Public Property IsPriceToPay() As Boolean
            Get
                Return Me.isPriceToPayField
            End Get
            Set
                Me.isPriceToPayField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsPriceToPaySpecified() As Boolean
            Get
                Return Me.isPriceToPayFieldSpecified
            End Get
            Set
                Me.isPriceToPayFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same polymorphic slot as WarrantyServiceItem.ItemValues: it may carry a StockOrderItem
        ''' or ReleaseNote_Item, identified by xsi:type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ItemValues() As DocumentItemBase
            Get
                Return Me.itemValuesField
            End Get
            Set
                Me.itemValuesField = value
            End Set
        End Property

        Public Property PriceActionInIDNum() As Long
            Get
                Return Me.priceActionInIDNumField
            End Get
            Set
                Me.priceActionInIDNumField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceActionInIDNumSpecified() As Boolean
            Get
                Return Me.priceActionInIDNumFieldSpecified
            End Get
            Set
                Me.priceActionInIDNumFieldSpecified = value
            End Set
        End Property

        Public Property PriceDiscountFlag() As StockCardenm_DiscountAvailabilityFlags
            Get
                Return Me.priceDiscountFlagField
            End Get
            Set
                Me.priceDiscountFlagField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceDiscountFlagSpecified() As Boolean
            Get
                Return Me.priceDiscountFlagFieldSpecified
            End Get
            Set
                Me.priceDiscountFlagFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SerialNumber() As String
            Get
                Return Me.serialNumberField
            End Get
            Set
                Me.serialNumberField = value
            End Set
        End Property

        Public Property SortOrder() As Long
            Get
                Return Me.sortOrderField
            End Get
            Set
                Me.sortOrderField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SortOrderSpecified() As Boolean
            Get
                Return Me.sortOrderFieldSpecified
            End Get
            Set
                Me.sortOrderFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event record with a nested DocumentBusinessPartner. IDNum is its only value-typed member and
    ''' so its only member with a Specified flag; the rest use Nothing for absence.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class WarrantyServiceEventItem

        Private businessPartnerField As DocumentBusinessPartner

        ''' <summary>
        ''' A String like DocumentItemBase.DateTime, so the event time is neither parsed nor
        ''' compared here.
        ''' </summary>
        Private dateTimeEventField As String

        Private descriptionField As String

        Private eventStateNameField As String

        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        Private noticeField As String

        ''' <summary>
        ''' Nothing here goes out as a nil BusinessPartner element; a partner object, when present,
        ''' brings its own nine nillable members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BusinessPartner() As DocumentBusinessPartner
            Get
                Return Me.businessPartnerField
            End Get
            Set
                Me.businessPartnerField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeEvent() As String
            Get
                Return Me.dateTimeEventField
            End Get
            Set
                Me.dateTimeEventField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EventStateName() As String
            Get
                Return Me.eventStateNameField
            End Get
            Set
                Me.eventStateNameField = value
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

    ''' <summary>
    ''' Party details held as strings plus a nested AddressInfo. All nine members are
    ''' reference-typed, so the class has no Specified flags and any member left unset goes out as a
    ''' nil element; nothing validates the identification numbers, email or phone format.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class DocumentBusinessPartner

        ''' <summary>
        ''' Typed AddressInfo, while ContactInfo uses the Address type for its Adress member, so a
        ''' value cannot be moved from one class to the other by plain assignment.
        ''' </summary>
        Private addressField As AddressInfo

        Private branchNameField As String

        Private emailField As String

        Private identificationNumberField As String

        Private identificationNumberTaxField As String

        Private identificationNumberVatField As String

        Private nameField As String

        Private personField As String

        Private phoneNumberField As String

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
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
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
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Person() As String
            Get
                Return Me.personField
            End Get
            Set
                Me.personField = value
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
    End Class

    ''' <summary>
    ''' Contact person record built from nested Address, Email and Phone_Number objects next to
    ''' plain strings. All eight members are nillable, so a new ContactInfo with nothing set
    ''' serializes as eight nil elements.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ContactInfo

        ''' <summary>
        ''' Spelled Adress; the property name is the element name, so changing the spelling would
        ''' stop the element matching the incoming XML.
        ''' </summary>
        Private adressField As Address

        Private emailField As Email

        Private noticeField As String

        Private person_FamilyNameField As String

        Private person_NameField As String

        Private phone_NoField As Phone_Number

        Private title_AfterField As String

        Private title_BeforeField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Adress() As Address
            Get
                Return Me.adressField
            End Get
            Set
                Me.adressField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Email() As Email
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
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

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Person_FamilyName() As String
            Get
                Return Me.person_FamilyNameField
            End Get
            Set
                Me.person_FamilyNameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Person_Name() As String
            Get
                Return Me.person_NameField
            End Get
            Set
                Me.person_NameField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds a Phone_Number object rather than a string, unlike
        ''' DocumentBusinessPartner.PhoneNumber.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Phone_No() As Phone_Number
            Get
                Return Me.phone_NoField
            End Get
            Set
                Me.phone_NoField = value
            End Set
        End Property

        ''' <summary>
        ''' Title_After comes before Title_Before in the written XML because members follow name
        ''' order, not reading order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Title_After() As String
            Get
                Return Me.title_AfterField
            End Get
            Set
                Me.title_AfterField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Title_Before() As String
            Get
                Return Me.title_BeforeField
            End Get
            Set
                Me.title_BeforeField = value
            End Set
        End Property
    End Class

End Namespace
