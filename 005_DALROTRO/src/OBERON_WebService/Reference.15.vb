' Defines XML-serializable data classes that carry stock-card arguments and results for a web
' service client. Each class keeps its state only in private backing fields, exposed through plain
' get/set properties that do no validation, conversion or change notification. XmlSerializer
' drives everything through the attributes. Members marked IsNullable write Nothing as an explicit
' nil element. Each Boolean property ending in Specified is never written as an element itself,
' but decides whether its paired value-type property is sent, and is set to True when that element
' is read back. Callers fill argument objects before a call and read the ResultValueOf wrappers
' afterwards, setting a value and its Specified flag together when sending.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCard_eShopData
        
        ''' <summary>
        ''' Delivery term is held as free text. Because DeliveryTerm is nullable, Nothing goes out
        ''' as a nil element, while an empty string goes out as an empty element, and the two arrive
        ''' differently.
        ''' </summary>
        Private deliveryTermField As String
        
        ''' <summary>
        ''' The date is kept as a String, not a DateTime, so no parsing or format check happens
        ''' here. Whatever text the service sends is passed on unchanged, and any conversion is left
        ''' to the caller.
        ''' </summary>
        Private descountValidToDateField As String
        
        ''' <summary>
        ''' Short description text. Nothing and an empty string stay distinct on the wire because of
        ''' IsNullable on the property.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Decimal starts at 0, which cannot be told apart from a real zero discount. Presence is
        ''' therefore tracked separately in discountFieldSpecified.
        ''' </summary>
        Private discountField As Decimal
        
        ''' <summary>
        ''' Decides whether a Discount element is written. If Discount = 5 but this stays False, no
        ''' Discount element is sent at all. Reading back XML that contains a Discount element sets
        ''' this to True.
        ''' </summary>
        Private discountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Longer description text, kept as a separate nullable string from descriptionField.
        ''' Setting one never touches the other.
        ''' </summary>
        Private extendedDescriptionField As String
        
        ''' <summary>
        ''' A Boolean defaults to False, so without its Specified partner an unset flag would look
        ''' the same as an explicit False.
        ''' </summary>
        Private isNewField As Boolean
        
        ''' <summary>
        ''' Must be True for IsNew to be serialized. After deserialization, False here means the
        ''' element was absent, not that the value was False.
        ''' </summary>
        Private isNewFieldSpecified As Boolean
        
        ''' <summary>
        ''' Display name; nullable, so Nothing is sent as nil rather than omitted.
        ''' </summary>
        Private nameField As String
        
        ''' <summary>
        ''' Producer text; no trimming or length check is applied when it is set.
        ''' </summary>
        Private producerField As String
        
        ''' <summary>
        ''' Like the other Boolean flags here, this has no meaning to the serializer on its own;
        ''' only SaleOutSpecified decides whether it travels.
        ''' </summary>
        Private saleOutField As Boolean
        
        ''' <summary>
        ''' Pairs with saleOutField. Both must be set for an explicit False to reach the service;
        ''' otherwise the element is simply left out.
        ''' </summary>
        Private saleOutFieldSpecified As Boolean
        
        Private wWWField As String
        
        ''' <summary>
        ''' The leading underscore is part of the property name and hence of the XML element name.
        ''' Renaming the property would change the element the service expects.
        ''' </summary>
        Private _ShowField As Boolean
        
        ''' <summary>
        ''' Presence flag for _Show. It follows the same pattern as the other Specified fields, so
        ''' _Show = True is dropped unless this is also True.
        ''' </summary>
        Private _ShowFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DeliveryTerm() As String
            Get
                ' Returns the stored reference directly; Nothing comes back if the response
                ' carried a nil element or none at all.
                Return Me.deliveryTermField
            End Get
            Set
                ' Stores the value as given. An empty string is not converted to Nothing, so it
                ' serializes as an empty element rather than nil.
                Me.deliveryTermField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DescountValidToDate() As String
            Get
                ' No conversion happens on read, so callers get exactly the text the service sent,
                ' in whatever date format it used.
                Return Me.descountValidToDateField
            End Get
            Set
                Me.descountValidToDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Description() As String
            Get
                ' Plain pass-through getter. The serializer also calls it when writing the
                ' element.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Discount() As Decimal
            Get
                ' Returns the stored amount even when DiscountSpecified is False, so callers must
                ' check the flag to know whether 0 is real.
                Return Me.discountField
            End Get
            Set
                ' Setting Discount does not set DiscountSpecified. A caller who forgets the flag
                ' sends no discount at all.
                Me.discountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DiscountSpecified() As Boolean
            Get
                ' Reflects whether a Discount element was present on read, or whether one will be
                ' written on send.
                Return Me.discountFieldSpecified
            End Get
            Set
                ' Setting this False drops the element even though Discount keeps its value, so
                ' the two can disagree without error.
                Me.discountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExtendedDescription() As String
            Get
                Return Me.extendedDescriptionField
            End Get
            Set
                Me.extendedDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsNew() As Boolean
            Get
                ' Default False until set or deserialized; read it together with IsNewSpecified.
                Return Me.isNewField
            End Get
            Set
                ' Storing True here alone is not enough to send it; IsNewSpecified must also be
                ' True.
                Me.isNewField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsNewSpecified() As Boolean
            Get
                ' The serializer calls this getter during writing to decide whether to emit the
                ' IsNew element.
                Return Me.isNewFieldSpecified
            End Get
            Set
                Me.isNewFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                ' Nullable string getter; the deserializer leaves Nothing here when the element is
                ' nil.
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Producer() As String
            Get
                ' Pass-through getter; no fallback value is supplied when the producer is missing.
                Return Me.producerField
            End Get
            Set
                Me.producerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SaleOut() As Boolean
            Get
                ' Value is meaningful only when SaleOutSpecified is True; otherwise it is just the
                ' Boolean default.
                Return Me.saleOutField
            End Get
            Set
                ' The setter stores without touching SaleOutSpecified; set both when sending.
                Me.saleOutField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SaleOutSpecified() As Boolean
            Get
                Return Me.saleOutFieldSpecified
            End Get
            Set
                Me.saleOutFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WWW() As String
            Get
                ' Returns the stored text as is; no URL parsing or normalization takes place in
                ' this class.
                Return Me.wWWField
            End Get
            Set
                Me.wWWField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property _Show() As Boolean
            Get
                ' Read _ShowSpecified first; False here may mean either an explicit False or an
                ' absent element.
                Return Me._ShowField
            End Get
            Set
                Me._ShowField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property _ShowSpecified() As Boolean
            Get
                ' True only if _Show was present in the received XML or set by the caller before
                ' sending.
                Return Me._ShowFieldSpecified
            End Get
            Set
                Me._ShowFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfStockCardFindDataWzKyX03Q
        
        ''' <summary>
        ''' Payload of this result wrapper. Because of IsNullable, a nil element leaves this as
        ''' Nothing after deserialization, so check it before dereferencing.
        ''' </summary>
        Private dataField As StockCardFindData
        
        ''' <summary>
        ''' Text that travels beside the payload. The class does not link it to result or errNumber
        ''' in any way.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Integer error code that defaults to 0. The class sets no value of its own to mark an
        ''' error.
        ''' </summary>
        Private errNumberField As Integer
        
        ''' <summary>
        ''' False after deserialization means errNumber was absent, so a 0 in errNumber then says
        ''' nothing about the call.
        ''' </summary>
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' If the response omits result, this reads False and resultSpecified also stays False. A
        ''' missing flag thus looks like False unless resultSpecified is checked.
        ''' </summary>
        Private resultField As Boolean
        
        ''' <summary>
        ''' Presence flag for result; it distinguishes "service said False" from "service sent
        ''' nothing".
        ''' </summary>
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As StockCardFindData
            Get
                ' Returns the same object instance that was deserialized; changes made through it
                ' are visible to every holder of this wrapper.
                Return Me.dataField
            End Get
            Set
                ' Replacing data does not change result, errNumber or description; the wrapper
                ' enforces no consistency between them.
                Me.dataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                ' Lower-case member names here become lower-case element names. XML names are
                ' case-sensitive, so these must not be recased.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                ' Stored as given; negative and positive codes are kept alike, with no range
                ' check.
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
                Return Me.resultField
            End Get
            Set
                ' Setting result alone does not serialize it; resultSpecified must be True as
                ' well.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardFindArg
        
        ''' <summary>
        ''' Unlike the list argument class, this has no Specified partner, so it is always written.
        ''' An unset value goes out as 0.
        ''' </summary>
        Private businessPartnerIDNumField As Long
        
        ''' <summary>
        ''' Always serialized. If never assigned, it holds the enum's zero value, and that value is
        ''' sent.
        ''' </summary>
        Private findMethodField As StockCardFindArgenm_StockCardsFindMethod
        
        ''' <summary>
        ''' The search text. It is nullable, so Nothing is sent as nil, and it carries no constraint
        ''' tied to FindMethod.
        ''' </summary>
        Private findValueField As String
        
        ''' <summary>
        ''' Each Get flag in this class lacks a Specified partner, so all five are sent on every
        ''' call, with False for any flag left unset.
        ''' </summary>
        Private getEShopField As Boolean
        
        ''' <summary>
        ''' Always written, as a plain False when not set.
        ''' </summary>
        Private getExtendedValuesField As Boolean
        
        ''' <summary>
        ''' Always written; the serializer cannot skip it.
        ''' </summary>
        Private getParametersField As Boolean
        
        ''' <summary>
        ''' Always written; there is no way to send this argument without it.
        ''' </summary>
        Private getSmallImagesField As Boolean
        
        ''' <summary>
        ''' Always written, like the other Get flags in this class.
        ''' </summary>
        Private getVariantsField As Boolean
        
        ''' <summary>
        ''' Optional name filter; nullable, so leaving it Nothing sends a nil element instead of
        ''' omitting it.
        ''' </summary>
        Private stockOrStockGroupNameField As String
        
        '''<remarks/>
        Public Property BusinessPartnerIDNum() As Long
            Get
                ' Plain getter; 0 is returned and sent when the caller never set a partner.
                Return Me.businessPartnerIDNumField
            End Get
            Set
                Me.businessPartnerIDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FindMethod() As StockCardFindArgenm_StockCardsFindMethod
            Get
                ' Returns whatever was assigned, or the enum's zero value; no check is made that
                ' the value is a named member.
                Return Me.findMethodField
            End Get
            Set
                Me.findMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FindValue() As String
            Get
                Return Me.findValueField
            End Get
            Set
                ' Stored without trimming, so leading or trailing spaces are sent as typed.
                Me.findValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetEShop() As Boolean
            Get
                ' Always returned and serialized, even when False.
                Return Me.getEShopField
            End Get
            Set
                Me.getEShopField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetExtendedValues() As Boolean
            Get
                Return Me.getExtendedValuesField
            End Get
            Set
                Me.getExtendedValuesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetParameters() As Boolean
            Get
                Return Me.getParametersField
            End Get
            Set
                Me.getParametersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetSmallImages() As Boolean
            Get
                Return Me.getSmallImagesField
            End Get
            Set
                Me.getSmallImagesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetVariants() As Boolean
            Get
                Return Me.getVariantsField
            End Get
            Set
                Me.getVariantsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StockOrStockGroupName() As String
            Get
                Return Me.stockOrStockGroupNameField
            End Get
            Set
                Me.stockOrStockGroupNameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfint
        
        ''' <summary>
        ''' Integer payload. Its presence is tracked in dataFieldSpecified: XML with a data element
        ''' of 7 gives data = 7 and dataSpecified = True, while a missing element gives 0 and False.
        ''' </summary>
        Private dataField As Integer
        
        ''' <summary>
        ''' The only way to tell a returned 0 from no data at all.
        ''' </summary>
        Private dataFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free text beside the integer payload; nullable, so it may be Nothing after a read.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Error code stored independently of data; both can be set at once.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Default False; combine with resultSpecified before relying on it.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property data() As Integer
            Get
                Return Me.dataField
            End Get
            Set
                ' Setting data does not set dataSpecified; a caller building this object must set
                ' both.
                Me.dataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataSpecified() As Boolean
            Get
                Return Me.dataFieldSpecified
            End Get
            Set
                ' Setting this False makes the serializer skip data, even if data holds a non-zero
                ' value.
                Me.dataFieldSpecified = value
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardsSelectionArg
        
        ''' <summary>
        ''' Enum selector with a Specified partner. An unset selection is omitted entirely instead
        ''' of being sent as the enum's zero value.
        ''' </summary>
        Private selectionTypeField As StockCardsSelectionArgenm_StockCardsSelectionTypes
        
        ''' <summary>
        ''' Must be True for SelectionType to be written.
        ''' </summary>
        Private selectionTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long defaults to 0. The Specified partner lets a caller leave this identifier out rather
        ''' than send 0.
        ''' </summary>
        Private stockCardIDNumField As Long
        
        ''' <summary>
        ''' Presence flag for StockCardIDNum; False means the element is not written at all.
        ''' </summary>
        Private stockCardIDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Independent of StockCardIDNum. The class does not require one, both or neither to be
        ''' set.
        ''' </summary>
        Private stockIDNumField As Long
        
        ''' <summary>
        ''' Presence flag for StockIDNum, with the same send and receive rules as the other
        ''' Specified fields.
        ''' </summary>
        Private stockIDNumFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property SelectionType() As StockCardsSelectionArgenm_StockCardsSelectionTypes
            Get
                Return Me.selectionTypeField
            End Get
            Set
                ' Stores the enum value as given; SelectionTypeSpecified is not updated
                ' automatically.
                Me.selectionTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SelectionTypeSpecified() As Boolean
            Get
                Return Me.selectionTypeFieldSpecified
            End Get
            Set
                Me.selectionTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StockCardIDNum() As Long
            Get
                Return Me.stockCardIDNumField
            End Get
            Set
                ' Any Long is accepted, including 0 and negatives; nothing here validates the
                ' identifier.
                Me.stockCardIDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StockCardIDNumSpecified() As Boolean
            Get
                Return Me.stockCardIDNumFieldSpecified
            End Get
            Set
                Me.stockCardIDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StockIDNum() As Long
            Get
                Return Me.stockIDNumField
            End Get
            Set
                ' Plain setter; remember to set StockIDNumSpecified when this value must reach the
                ' service.
                Me.stockIDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StockIDNumSpecified() As Boolean
            Get
                Return Me.stockIDNumFieldSpecified
            End Get
            Set
                Me.stockIDNumFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardCustomerPrice
        
        ''' <summary>
        ''' Identifier of the related business partner; 0 when absent, so check
        ''' IDNumBusinessPartnerSpecified.
        ''' </summary>
        Private iDNumBusinessPartnerField As Long
        
        ''' <summary>
        ''' True only if the identifier was present in the received XML or explicitly flagged by the
        ''' caller.
        ''' </summary>
        Private iDNumBusinessPartnerFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stock identifier; kept separate from the stock card identifier, with no relation
        ''' enforced between them.
        ''' </summary>
        Private iDNumStockField As Long
        
        Private iDNumStockFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stock card identifier, paired with its own presence flag below.
        ''' </summary>
        Private iDNumStockCardField As Long
        
        ''' <summary>
        ''' Presence flag for IDNumStockCard; absent means the returned 0 is a default, not a real
        ''' identifier.
        ''' </summary>
        Private iDNumStockCardFieldSpecified As Boolean
        
        ''' <summary>
        ''' Gross price stored as received. Neither price is computed from the other.
        ''' </summary>
        Private priceWithVATField As Decimal
        
        ''' <summary>
        ''' Presence flag for PriceWithVAT; a 0 price is meaningful only when this is True.
        ''' </summary>
        Private priceWithVATFieldSpecified As Boolean
        
        ''' <summary>
        ''' Net price, independent of PriceWithVAT. Setting PriceWithVAT = 121 leaves this
        ''' unchanged, so both must be filled explicitly.
        ''' </summary>
        Private priceWithoutVATField As Decimal
        
        ''' <summary>
        ''' Presence flag for PriceWithoutVAT. Either price may be present while the other is
        ''' absent.
        ''' </summary>
        Private priceWithoutVATFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property IDNumBusinessPartner() As Long
            Get
                Return Me.iDNumBusinessPartnerField
            End Get
            Set
                Me.iDNumBusinessPartnerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumBusinessPartnerSpecified() As Boolean
            Get
                Return Me.iDNumBusinessPartnerFieldSpecified
            End Get
            Set
                Me.iDNumBusinessPartnerFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNumStock() As Long
            Get
                Return Me.iDNumStockField
            End Get
            Set
                Me.iDNumStockField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumStockSpecified() As Boolean
            Get
                Return Me.iDNumStockFieldSpecified
            End Get
            Set
                Me.iDNumStockFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNumStockCard() As Long
            Get
                Return Me.iDNumStockCardField
            End Get
            Set
                Me.iDNumStockCardField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumStockCardSpecified() As Boolean
            Get
                Return Me.iDNumStockCardFieldSpecified
            End Get
            Set
                Me.iDNumStockCardFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithVAT() As Decimal
            Get
                Return Me.priceWithVATField
            End Get
            Set
                ' Stores the amount with Decimal precision; no rounding or currency handling takes
                ' place here.
                Me.priceWithVATField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithVATSpecified() As Boolean
            Get
                Return Me.priceWithVATFieldSpecified
            End Get
            Set
                Me.priceWithVATFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithoutVAT() As Decimal
            Get
                Return Me.priceWithoutVATField
            End Get
            Set
                ' Setting this does not touch PriceWithVAT, so the two prices can become
                ' inconsistent.
                Me.priceWithoutVATField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithoutVATSpecified() As Boolean
            Get
                Return Me.priceWithoutVATFieldSpecified
            End Get
            Set
                Me.priceWithoutVATFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfStockCardCustomerPriceWzKyX03Q
        
        ''' <summary>
        ''' Array payload serialized as a wrapper element with one child per item. Nothing becomes a
        ''' nil wrapper, while an empty array becomes an empty wrapper, so the two round-trip
        ''' differently.
        ''' </summary>
        Private dataField() As StockCardCustomerPrice
        
        ''' <summary>
        ''' Description text that accompanies the price list, stored independently of it.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Error code; its presence is tracked in the Specified field below.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Flag stored independently of data; data may be Nothing even when this is True.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As StockCardCustomerPrice()
            Get
                ' Returns the stored array itself, not a copy, so changing its elements changes
                ' this object's content.
                Return Me.dataField
            End Get
            Set
                ' Keeps the caller's array reference, so later changes the caller makes to that
                ' array also show up here.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardFileRepository
        
        ''' <summary>
        ''' File content. DataType base64Binary makes the serializer encode the bytes as base64
        ''' text, so 300 bytes travel as 400 characters.
        ''' </summary>
        Private binaryDataField() As Byte
        
        ''' <summary>
        ''' Last-update time held as a String, with no parsing or time-zone handling in this class.
        ''' </summary>
        Private dateTime_LastUpdateField As String
        
        ''' <summary>
        ''' File name text; stored without path or character validation.
        ''' </summary>
        Private fileNameField As String
        
        ''' <summary>
        ''' Repository entry identifier; it has a Specified partner so it can be left out when
        ''' creating an entry.
        ''' </summary>
        Private iDNumFileRepositoryField As Long
        
        ''' <summary>
        ''' Presence flag for IDNumFileRepository; False means no identifier element is written.
        ''' </summary>
        Private iDNumFileRepositoryFieldSpecified As Boolean
        
        ''' <summary>
        ''' Identifier of the related stock, tracked apart from the stock card identifier.
        ''' </summary>
        Private iDNumStockField As Long
        
        Private iDNumStockFieldSpecified As Boolean
        
        ''' <summary>
        ''' Owning stock card identifier; 0 when absent, so check IDNumStockCardSpecified.
        ''' </summary>
        Private iDNumStockCardField As Long
        
        Private iDNumStockCardFieldSpecified As Boolean
        
        ''' <summary>
        ''' Per-entry flag. Nothing here stops several entries in one array from all being marked
        ''' default.
        ''' </summary>
        Private isDefaultField As Boolean
        
        ''' <summary>
        ''' Presence flag for IsDefault; without it, IsDefault = True is not sent.
        ''' </summary>
        Private isDefaultFieldSpecified As Boolean
        
        ''' <summary>
        ''' Display name, separate from FileName; both are nullable strings.
        ''' </summary>
        Private nameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property BinaryData() As Byte()
            Get
                ' Returns the same byte array instance; callers that change it alter the stored
                ' content.
                Return Me.binaryDataField
            End Get
            Set
                ' The array is kept by reference; a Nothing value is written as a nil element
                ' because of IsNullable.
                Me.binaryDataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTime_LastUpdate() As String
            Get
                Return Me.dateTime_LastUpdateField
            End Get
            Set
                Me.dateTime_LastUpdateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNumFileRepository() As Long
            Get
                Return Me.iDNumFileRepositoryField
            End Get
            Set
                Me.iDNumFileRepositoryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumFileRepositorySpecified() As Boolean
            Get
                Return Me.iDNumFileRepositoryFieldSpecified
            End Get
            Set
                Me.iDNumFileRepositoryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNumStock() As Long
            Get
                Return Me.iDNumStockField
            End Get
            Set
                Me.iDNumStockField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumStockSpecified() As Boolean
            Get
                Return Me.iDNumStockFieldSpecified
            End Get
            Set
                Me.iDNumStockFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNumStockCard() As Long
            Get
                Return Me.iDNumStockCardField
            End Get
            Set
                Me.iDNumStockCardField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumStockCardSpecified() As Boolean
            Get
                Return Me.iDNumStockCardFieldSpecified
            End Get
            Set
                Me.iDNumStockCardFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsDefault() As Boolean
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsDefaultSpecified() As Boolean
            Get
                Return Me.isDefaultFieldSpecified
            End Get
            Set
                Me.isDefaultFieldSpecified = value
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
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfStockCardFileRepositoryWzKyX03Q
        
        ''' <summary>
        ''' Array of file entries with the same wrapper and nil rules as the price list result; it
        ''' may be Nothing, empty or populated.
        ''' </summary>
        Private dataField() As StockCardFileRepository
        
        ''' <summary>
        ''' Text returned with the file list.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Error code that defaults to 0; read it together with errNumberSpecified.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Success flag stored independently of the array contents.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As StockCardFileRepository()
            Get
                ' Returns the stored array reference; it is not copied.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardData
        
        ''' <summary>
        ''' Page of items. Nothing and an empty array stay distinct on the wire because of XmlArray
        ''' IsNullable.
        ''' </summary>
        Private itemsField() As StockCard
        
        ''' <summary>
        ''' Total page count as reported. There is no check that it agrees with PageIndex or with
        ''' the item count.
        ''' </summary>
        Private pageCountField As Integer
        
        ''' <summary>
        ''' Presence flag for PageCount; when False, the 0 in PageCount is only the default.
        ''' </summary>
        Private pageCountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Position of this page. Its numbering base is not fixed by this class, and no bounds
        ''' check against PageCount is made.
        ''' </summary>
        Private pageIndexField As Integer
        
        ''' <summary>
        ''' Presence flag for PageIndex, which lets an absent index be told apart from a real 0.
        ''' </summary>
        Private pageIndexFieldSpecified As Boolean
        
        ''' <summary>
        ''' Name filter echoed with the page; nullable string.
        ''' </summary>
        Private stockOrStockGroupNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Items() As StockCard()
            Get
                ' Returns the item array itself; Nothing is possible when the service sent a nil
                ' element.
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageCount() As Integer
            Get
                Return Me.pageCountField
            End Get
            Set
                ' Stores any Integer, including 0 or negative values, unchanged.
                Me.pageCountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PageCountSpecified() As Boolean
            Get
                Return Me.pageCountFieldSpecified
            End Get
            Set
                Me.pageCountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PageIndex() As Integer
            Get
                Return Me.pageIndexField
            End Get
            Set
                Me.pageIndexField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PageIndexSpecified() As Boolean
            Get
                Return Me.pageIndexFieldSpecified
            End Get
            Set
                Me.pageIndexFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StockOrStockGroupName() As String
            Get
                Return Me.stockOrStockGroupNameField
            End Get
            Set
                Me.stockOrStockGroupNameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfStockCardDataWzKyX03Q
        
        ''' <summary>
        ''' Page result payload; Nothing when the data element is nil or missing.
        ''' </summary>
        Private dataField As StockCardData
        
        ''' <summary>
        ''' Description text returned beside the page data.
        ''' </summary>
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Success flag; it has no link to whether data is Nothing.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As StockCardData
            Get
                ' Plain getter; callers should check for Nothing before reading Items or the page
                ' counters.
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardListArg
        
        ''' <summary>
        ''' Unlike the find argument class, every value member here has a Specified partner. A new
        ''' instance sends only StockOrStockGroupName until the caller raises the flags.
        ''' </summary>
        Private businessPartnerIDNumField As Long
        
        ''' <summary>
        ''' Must be True for BusinessPartnerIDNum to be written; otherwise the partner filter is
        ''' omitted.
        ''' </summary>
        Private businessPartnerIDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' GetEShop = True without GetEShopSpecified = True sends nothing for this option.
        ''' </summary>
        Private getEShopField As Boolean
        
        ''' <summary>
        ''' Presence flag for GetEShop.
        ''' </summary>
        Private getEShopFieldSpecified As Boolean
        
        ''' <summary>
        ''' Option flag that is sent only when its Specified partner is True.
        ''' </summary>
        Private getExtendedValuesField As Boolean
        
        ''' <summary>
        ''' Presence flag for GetExtendedValues.
        ''' </summary>
        Private getExtendedValuesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Option flag; an explicit False is sent only if GetParametersSpecified is True.
        ''' </summary>
        Private getParametersField As Boolean
        
        ''' <summary>
        ''' Presence flag for GetParameters.
        ''' </summary>
        Private getParametersFieldSpecified As Boolean
        
        ''' <summary>
        ''' Option flag gated by GetSmallImagesSpecified.
        ''' </summary>
        Private getSmallImagesField As Boolean
        
        ''' <summary>
        ''' Presence flag for GetSmallImages.
        ''' </summary>
        Private getSmallImagesFieldSpecified As Boolean
        
        ''' <summary>
        ''' GetVariants = True reaches the service only together with GetVariantsSpecified = True.
        ''' </summary>
        Private getVariantsField As Boolean
        
        ''' <summary>
        ''' Presence flag for GetVariants.
        ''' </summary>
        Private getVariantsFieldSpecified As Boolean
        
        ''' <summary>
        ''' The only non-Specified member here; nullable, so Nothing is sent as nil.
        ''' </summary>
        Private stockOrStockGroupNameField As String
        
        '''<remarks/>
        Public Property BusinessPartnerIDNum() As Long
            Get
                Return Me.businessPartnerIDNumField
            End Get
            Set
                Me.businessPartnerIDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BusinessPartnerIDNumSpecified() As Boolean
            Get
                Return Me.businessPartnerIDNumFieldSpecified
            End Get
            Set
                Me.businessPartnerIDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetEShop() As Boolean
            Get
                Return Me.getEShopField
            End Get
            Set
                ' The setter does not raise GetEShopSpecified; set it separately.
                Me.getEShopField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GetEShopSpecified() As Boolean
            Get
                Return Me.getEShopFieldSpecified
            End Get
            Set
                Me.getEShopFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetExtendedValues() As Boolean
            Get
                Return Me.getExtendedValuesField
            End Get
            Set
                Me.getExtendedValuesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GetExtendedValuesSpecified() As Boolean
            Get
                Return Me.getExtendedValuesFieldSpecified
            End Get
            Set
                Me.getExtendedValuesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetParameters() As Boolean
            Get
                Return Me.getParametersField
            End Get
            Set
                Me.getParametersField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GetParametersSpecified() As Boolean
            Get
                Return Me.getParametersFieldSpecified
            End Get
            Set
                Me.getParametersFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetSmallImages() As Boolean
            Get
                Return Me.getSmallImagesField
            End Get
            Set
                Me.getSmallImagesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GetSmallImagesSpecified() As Boolean
            Get
                Return Me.getSmallImagesFieldSpecified
            End Get
            Set
                Me.getSmallImagesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GetVariants() As Boolean
            Get
                Return Me.getVariantsField
            End Get
            Set
                ' Stores the flag only; pair it with GetVariantsSpecified before sending.
                Me.getVariantsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GetVariantsSpecified() As Boolean
            Get
                Return Me.getVariantsFieldSpecified
            End Get
            Set
                Me.getVariantsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StockOrStockGroupName() As String
            Get
                Return Me.stockOrStockGroupNameField
            End Get
            Set
                Me.stockOrStockGroupNameField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class RecordBaseInfo
        
        ''' <summary>
        ''' GUID kept as a String, so no format check or conversion to a Guid takes place here.
        ''' </summary>
        Private gUIDField As String
        
        ''' <summary>
        ''' Record identifier; 0 when absent, so check IDNumSpecified.
        ''' </summary>
        Private iDNumField As Long
        
        ''' <summary>
        ''' Presence flag for IDNum; False after a read means no identifier element arrived.
        ''' </summary>
        Private iDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Info text; nullable string with no constraints.
        ''' </summary>
        Private infoField As String
        
        ''' <summary>
        ''' Value text of the record, stored as a String whatever it represents.
        ''' </summary>
        Private valueField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GUID() As String
            Get
                Return Me.gUIDField
            End Get
            Set
                Me.gUIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNum() As Long
            Get
                Return Me.iDNumField
            End Get
            Set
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
        Public Property Info() As String
            Get
                Return Me.infoField
            End Get
            Set
                Me.infoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside this setter, value refers to the implicit setter parameter, not to the
                ' Value property, so the line stores the incoming value and does not recurse.
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfRecordBaseInfoWzKyX03Q
        
        ''' <summary>
        ''' Record payload; Nothing when the response carries a nil or missing data element.
        ''' </summary>
        Private dataField As RecordBaseInfo
        
        ''' <summary>
        ''' Description text returned with the record.
        ''' </summary>
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Success flag stored independently; the record may still be Nothing when it is True.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As RecordBaseInfo
            Get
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
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class SetStock_StockCardArg
        
        ''' <summary>
        ''' Business partner identifier; it is written only when BusinessPartnerIDNumSpecified is
        ''' True.
        ''' </summary>
        Private businessPartnerIDNumField As Long
        
        ''' <summary>
        ''' Presence flag for BusinessPartnerIDNum.
        ''' </summary>
        Private businessPartnerIDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Boolean option named Image; it is carried only if ImageSpecified is True.
        ''' </summary>
        Private imageField As Boolean
        
        ''' <summary>
        ''' Presence flag for Image.
        ''' </summary>
        Private imageFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stock card object carried by reference. Nothing is sent as a nil element, and the
        ''' caller's instance is not copied.
        ''' </summary>
        Private stockCardField As StockCard
        
        ''' <summary>
        ''' Option flag gated by StockCard_SupplierSpecified.
        ''' </summary>
        Private stockCard_SupplierField As Boolean
        
        ''' <summary>
        ''' Presence flag for StockCard_Supplier.
        ''' </summary>
        Private stockCard_SupplierFieldSpecified As Boolean
        
        ''' <summary>
        ''' Option flag gated by StockCard_VariantSpecified.
        ''' </summary>
        Private stockCard_VariantField As Boolean
        
        ''' <summary>
        ''' Presence flag for StockCard_Variant.
        ''' </summary>
        Private stockCard_VariantFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stock name text; nullable, so Nothing is sent as nil rather than omitted.
        ''' </summary>
        Private stock_NameField As String
        
        '''<remarks/>
        Public Property BusinessPartnerIDNum() As Long
            Get
                Return Me.businessPartnerIDNumField
            End Get
            Set
                Me.businessPartnerIDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BusinessPartnerIDNumSpecified() As Boolean
            Get
                Return Me.businessPartnerIDNumFieldSpecified
            End Get
            Set
                Me.businessPartnerIDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Image() As Boolean
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImageSpecified() As Boolean
            Get
                Return Me.imageFieldSpecified
            End Get
            Set
                Me.imageFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StockCard() As StockCard
            Get
                Return Me.stockCardField
            End Get
            Set
                ' Keeps the given reference, so later changes to that stock card object are
                ' serialized with this argument.
                Me.stockCardField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StockCard_Supplier() As Boolean
            Get
                Return Me.stockCard_SupplierField
            End Get
            Set
                Me.stockCard_SupplierField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StockCard_SupplierSpecified() As Boolean
            Get
                Return Me.stockCard_SupplierFieldSpecified
            End Get
            Set
                Me.stockCard_SupplierFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StockCard_Variant() As Boolean
            Get
                Return Me.stockCard_VariantField
            End Get
            Set
                Me.stockCard_VariantField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StockCard_VariantSpecified() As Boolean
            Get
                Return Me.stockCard_VariantFieldSpecified
            End Get
            Set
                Me.stockCard_VariantFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Stock_Name() As String
            Get
                Return Me.stock_NameField
            End Get
            Set
                ' Stored as given; an empty string is sent as an empty element, not as nil.
                Me.stock_NameField = value
            End Set
        End Property
    End Class
    
End Namespace
