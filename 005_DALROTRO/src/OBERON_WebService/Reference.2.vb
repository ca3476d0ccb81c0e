' Defines the data classes that XmlSerializer reads from and writes to the SOAP messages of a web
' service. Five result wrappers each pair a success flag, an error number and a description with a
' payload, and the remaining classes are the payload types they carry, from menu trees and company
' data to book-filter settings. Every class is a plain holder of private fields behind get/set
' properties with no logic or validation, so the XML attributes alone decide the wire shape. Value
' members such as errNumber, result and the numeric settings are paired with an XxxSpecified flag
' that decides whether the element is written and that XmlSerializer sets when the element is
' read.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService

    ''' <summary>
    ''' Result envelope whose payload is a list of DocumentClassification objects.
    ''' DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") opens the class in the code editor rather than a designer. XmlType
    ''' binds the class to the given XML namespace. That string must match the namespace the
    ''' service's schema uses, or incoming elements will not be matched to this class and members
    ''' stay at their defaults.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfDocumentClassificationWzKyX03Q

        ''' <summary>
        ''' Stores the caller's array reference as is, so later changes to that array show through
        ''' data; it stays Nothing until assigned or filled by XmlSerializer.
        ''' </summary>
        Private dataField() As DocumentClassification

        ''' <summary>
        ''' Nothing on a new instance; an absent element and an xsi:nil element both read back as
        ''' Nothing, so the two cases cannot be told apart here.
        ''' </summary>
        Private descriptionField As String

        ''' <summary>
        ''' Starts at 0 on a new instance; whether a 0 came from the wire is known only through
        ''' errNumberFieldSpecified.
        ''' </summary>
        Private errNumberField As Integer

        ''' <summary>
        ''' Set True by XmlSerializer when an errNumber element is read. On writing, False drops the
        ''' element even when errNumberField is nonzero: errNumber = 7 with this flag False sends no
        ''' errNumber at all.
        ''' </summary>
        Private errNumberFieldSpecified As Boolean

        ''' <summary>
        ''' Starts False, so an unread or unsent result looks the same as an explicit false unless
        ''' resultFieldSpecified is checked.
        ''' </summary>
        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' XmlArray writes one wrapper element named data with one child per item. With IsNullable,
        ''' a Nothing array goes out as a nil wrapper, while a zero-length array gives a wrapper
        ''' with no children. After reading, data can therefore be Nothing or zero-length, and both
        ''' need handling.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> _
        Public Property data() As DocumentClassification()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable writes a Nothing description as an element with xsi:nil rather than leaving
        ''' it out. The element name is the property name, lowercase as declared, so renaming the
        ''' property changes the wire format.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Any Integer is accepted and stored; no range check or mapping to a message happens here.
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
        ''' XmlIgnore keeps the flag itself off the wire. XmlSerializer still finds it by the name
        ''' errNumber plus Specified, so renaming either property breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when resultSpecified is True; assigning result alone is not enough for it
        ''' to be sent.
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
        ''' A response without a result element leaves result False and this flag False, whereas an
        ''' explicit result element containing false sets this flag True, which is how the two cases
        ''' differ.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
    ''' Named settings record with a 64-bit identifier and two free-text fields, carried as the item
    ''' type of ResultValueOfArrayOfXMLCommunicationSettings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class XMLCommunicationSettings

        ''' <summary>
        ''' Long maps to the XML long type, so identifiers beyond the Integer range, such as
        ''' 3000000000, still round-trip.
        ''' </summary>
        Private iDNumField As Long

        ''' <summary>
        ''' Without this flag set True, IDNum is left out of the written XML and the receiver sees
        ''' no identifier.
        ''' </summary>
        Private iDNumFieldSpecified As Boolean

        Private nameField As String

        Private noticeField As String

        ''' <summary>
        ''' Assigning IDNum does not set IDNumSpecified; both must be set before serializing for the
        ''' value to be sent.
        ''' </summary>
        Public Property IDNum() As Long
            Get
                Return Me.iDNumField
            End Get
            Set
                Me.iDNumField = value
            End Set
        End Property

        ''' <summary>
        ''' Set by XmlSerializer when an IDNum element is present in what it reads; when it is
        ''' absent, IDNum stays 0 and this stays False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IDNumSpecified() As Boolean
            Get
                Return Me.iDNumFieldSpecified
            End Get
            Set
                Me.iDNumFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Free text with no length or content check; Nothing is written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored and sent exactly as given; an empty string and Nothing serialize differently, the
        ''' first as an empty element and the second as xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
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
    ''' Same envelope shape as the document-classification result, differing only in the item type
    ''' of data. No base class links the five wrappers, so a change to the shared status members has
    ''' to be made in each class separately.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q

        ''' <summary>
        ''' Array of settings records, held by reference; an element inside it that is Nothing is
        ''' written as a nil item.
        ''' </summary>
        Private dataField() As XMLCommunicationSettings

        Private descriptionField As String

        ''' <summary>
        ''' Paired with errNumberFieldSpecified below; the integer alone cannot show whether the
        ''' service sent a number.
        ''' </summary>
        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        ''' <summary>
        ''' Default False until set or read from XML.
        ''' </summary>
        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' The data wrapper holds XMLCommunicationSettings items; each child carries its own
        ''' IDNumSpecified flag, so items can differ in whether their IDNum is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> _
        Public Property data() As XMLCommunicationSettings()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        ''' <summary>
        ''' Read back as Nothing when missing or nil; callers printing it should allow for that.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' The value is meaningful only when errNumberSpecified is True; otherwise it is the
        ''' default 0.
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
        ''' Hidden from XML by XmlIgnore and found by name through the errNumber plus Specified
        ''' convention.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A True value with resultSpecified False is not sent.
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
        ''' XmlSerializer sets this when it reads a result element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
    ''' Node of a menu tree: Children holds nested MenuItem nodes, so one root can carry any depth.
    ''' XmlSerializer writes the tree by recursing into Children. The structure must stay a tree,
    ''' because a node reached again through its own descendants cannot be written as nested XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class MenuItem

        ''' <summary>
        ''' Leaf nodes may hold Nothing or a zero-length array here; code walking the tree should
        ''' treat both as no children.
        ''' </summary>
        Private childrenField() As MenuItem

        ''' <summary>
        ''' ID is a String here, unlike the Integer ID of BookFiltersItemType, so identifiers
        ''' compare as text and are not parsed.
        ''' </summary>
        Private idField As String

        Private iconField As String

        Private templateField As String

        Private textField As String

        ''' <summary>
        ''' Its Specified flag below governs whether Type is written at all.
        ''' </summary>
        Private typeField As MenuItemenm_MenuItemType

        ''' <summary>
        ''' Starts False, so a new MenuItem sends no Type element until this is set True.
        ''' </summary>
        Private typeFieldSpecified As Boolean

        Private urlField As String

        ''' <summary>
        ''' Each level has its own Children wrapper. A root, child and grandchild chain gives two
        ''' nested wrappers that hold items, and the grandchild's Nothing Children is still written
        ''' as a nil wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> _
        Public Property Children() As MenuItem()
            Get
                Return Me.childrenField
            End Get
            Set
                Me.childrenField = value
            End Set
        End Property

        ''' <summary>
        ''' Sent as text; Nothing becomes a nil ID element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain string stored and sent unchanged; nothing here checks that it names anything.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Icon() As String
            Get
                Return Me.iconField
            End Get
            Set
                Me.iconField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain string passed through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Template() As String
            Get
                Return Me.templateField
            End Get
            Set
                Me.templateField = value
            End Set
        End Property

        ''' <summary>
        ''' Display text, nullable like the other string members of this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Text() As String
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property

        ''' <summary>
        ''' Brackets escape the VB keyword Type; the XML element is still named Type.
        ''' </summary>
        Public Property [Type]() As MenuItemenm_MenuItemType
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        ''' <summary>
        ''' When False on writing, Type is omitted; when reading, it is True only if a Type element
        ''' was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TypeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as plain text; not parsed or validated as a URL.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Url() As String
            Get
                Return Me.urlField
            End Get
            Set
                Me.urlField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Envelope for a list of menu root nodes; each element of data may carry its own subtree
    ''' through Children.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfMenuItemWzKyX03Q

        ''' <summary>
        ''' Top-level nodes only; deeper nodes hang off each node's Children.
        ''' </summary>
        Private dataField() As MenuItem

        Private descriptionField As String

        ''' <summary>
        ''' Integer status code, sent only with errNumberFieldSpecified True.
        ''' </summary>
        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' Zero-length and Nothing data give different XML: an empty data wrapper versus a nil one.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> _
        Public Property data() As MenuItem()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        ''' <summary>
        ''' Description text that accompanies the status; Nothing maps to xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored without checks; 0 is also the default for an unset value.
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
        ''' Omitted from XML; the serializer uses it only as the presence flag for errNumber.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Plain Boolean; its presence on the wire depends on resultSpecified.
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
        ''' Needed to send result = False explicitly: with this False, even an intended false is
        ''' left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
    ''' Two integer rounding settings, one for prices with VAT and one without, each with its own
    ''' Specified flag so either can be sent alone.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class RoundingSettings

        ''' <summary>
        ''' Integer with no range check; negative and zero values pass through as given.
        ''' </summary>
        Private priceUnitWithVATField As Integer

        ''' <summary>
        ''' Default False, so a new RoundingSettings sends neither value until the flags are set.
        ''' </summary>
        Private priceUnitWithVATFieldSpecified As Boolean

        ''' <summary>
        ''' Independent of the with-VAT value; nothing here keeps the two consistent.
        ''' </summary>
        Private priceUnitWithoutVATField As Integer

        Private priceUnitWithoutVATFieldSpecified As Boolean

        ''' <summary>
        ''' Setting PriceUnitWithVAT = 2 and PriceUnitWithVATSpecified = True, with the other flag
        ''' left False, sends only a PriceUnitWithVAT element.
        ''' </summary>
        Public Property PriceUnitWithVAT() As Integer
            Get
                Return Me.priceUnitWithVATField
            End Get
            Set
                Me.priceUnitWithVATField = value
            End Set
        End Property

        ''' <summary>
        ''' Set by XmlSerializer when the element is read; check it before treating 0 as a real
        ''' setting.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PriceUnitWithVATSpecified() As Boolean
            Get
                Return Me.priceUnitWithVATFieldSpecified
            End Get
            Set
                Me.priceUnitWithVATFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only when PriceUnitWithoutVATSpecified is True.
        ''' </summary>
        Public Property PriceUnitWithoutVAT() As Integer
            Get
                Return Me.priceUnitWithoutVATField
            End Get
            Set
                Me.priceUnitWithoutVATField = value
            End Set
        End Property

        ''' <summary>
        ''' Hidden from XML; found by name as the presence flag of PriceUnitWithoutVAT.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PriceUnitWithoutVATSpecified() As Boolean
            Get
                Return Me.priceUnitWithoutVATFieldSpecified
            End Get
            Set
                Me.priceUnitWithoutVATFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Period bounds are carried as strings, so no date parsing or ordering check happens here. A
    ''' DateEnd earlier than DateBegin passes through unchanged, and code that compares the dates
    ''' must parse them itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class AccountingPeriod

        ''' <summary>
        ''' Text in whatever form the service sends; not converted to a date here.
        ''' </summary>
        Private dateBeginField As String

        Private dateEndField As String

        Private nameField As String

        ''' <summary>
        ''' Nothing is written as a nil DateBegin element rather than omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property DateBegin() As String
            Get
                Return Me.dateBeginField
            End Get
            Set
                Me.dateBeginField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as text, unchecked against DateBegin.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property DateEnd() As String
            Get
                Return Me.dateEndField
            End Get
            Set
                Me.dateEndField = value
            End Set
        End Property

        ''' <summary>
        ''' Period label, passed through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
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
    ''' Company-wide settings that nest an AccountingPeriod and a RoundingSettings object. The
    ''' nested objects come back as Nothing when their element is absent or nil, so readers must
    ''' check them before dereferencing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class CompanySettings

        ''' <summary>
        ''' Nested object written as a child element containing its own DateBegin, DateEnd and Name.
        ''' </summary>
        Private accountingPeriodField As AccountingPeriod

        ''' <summary>
        ''' Text only; nothing here checks it against a list of currency codes.
        ''' </summary>
        Private currencyField As String

        Private currencySymbolField As String

        ''' <summary>
        ''' Starts False; with its Specified flag False it is not sent.
        ''' </summary>
        Private foreignCurrencyUseField As Boolean

        Private foreignCurrencyUseFieldSpecified As Boolean

        ''' <summary>
        ''' Decimal keeps fractional percentages exactly, so a value like 12.5 round-trips without
        ''' binary rounding.
        ''' </summary>
        Private markupPercentoMinField As Decimal

        Private markupPercentoMinFieldSpecified As Boolean

        ''' <summary>
        ''' Optional nested object; Nothing becomes a nil Rounding element.
        ''' </summary>
        Private roundingField As RoundingSettings

        ''' <summary>
        ''' Boolean setting, sent only when its Specified flag is True.
        ''' </summary>
        Private vATCalculateForEachItemField As Boolean

        Private vATCalculateForEachItemFieldSpecified As Boolean

        ''' <summary>
        ''' Plain Integer with no check on which values are allowed.
        ''' </summary>
        Private vATPayerTypeField As Integer

        Private vATPayerTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Byte maps to the XML unsignedByte type, so only whole numbers 0 to 255 fit; a rate of 21
        ''' works, while a fractional rate such as 10.5 cannot be carried.
        ''' </summary>
        Private vATRateLowerField As Byte

        Private vATRateLowerFieldSpecified As Boolean

        ''' <summary>
        ''' Same 0 to 255 range as VATRateLower; nothing here requires Upper to be at least Lower.
        ''' </summary>
        Private vATRateUpperField As Byte

        Private vATRateUpperFieldSpecified As Boolean

        ''' <summary>
        ''' Property and type share the name AccountingPeriod; the property type resolves to the
        ''' class in this namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property AccountingPeriod() As AccountingPeriod
            Get
                Return Me.accountingPeriodField
            End Get
            Set
                Me.accountingPeriodField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property CurrencySymbol() As String
            Get
                Return Me.currencySymbolField
            End Get
            Set
                Me.currencySymbolField = value
            End Set
        End Property

        Public Property ForeignCurrencyUse() As Boolean
            Get
                Return Me.foreignCurrencyUseField
            End Get
            Set
                Me.foreignCurrencyUseField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ForeignCurrencyUseSpecified() As Boolean
            Get
                Return Me.foreignCurrencyUseFieldSpecified
            End Get
            Set
                Me.foreignCurrencyUseFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Any Decimal is stored, including negative values.
        ''' </summary>
        Public Property MarkupPercentoMin() As Decimal
            Get
                Return Me.markupPercentoMinField
            End Get
            Set
                Me.markupPercentoMinField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be True for MarkupPercentoMin to appear in written XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MarkupPercentoMinSpecified() As Boolean
            Get
                Return Me.markupPercentoMinFieldSpecified
            End Get
            Set
                Me.markupPercentoMinFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sub-object with its own presence flags, so a Rounding element can be present yet carry
        ''' neither value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Rounding() As RoundingSettings
            Get
                Return Me.roundingField
            End Get
            Set
                Me.roundingField = value
            End Set
        End Property

        Public Property VATCalculateForEachItem() As Boolean
            Get
                Return Me.vATCalculateForEachItemField
            End Get
            Set
                Me.vATCalculateForEachItemField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VATCalculateForEachItemSpecified() As Boolean
            Get
                Return Me.vATCalculateForEachItemFieldSpecified
            End Get
            Set
                Me.vATCalculateForEachItemFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sent as a plain integer; meaning of each value is not defined here.
        ''' </summary>
        Public Property VATPayerType() As Integer
            Get
                Return Me.vATPayerTypeField
            End Get
            Set
                Me.vATPayerTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VATPayerTypeSpecified() As Boolean
            Get
                Return Me.vATPayerTypeFieldSpecified
            End Get
            Set
                Me.vATPayerTypeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Reading a value above 255 or a non-integer makes XmlSerializer fail to deserialize the
        ''' document.
        ''' </summary>
        Public Property VATRateLower() As Byte
            Get
                Return Me.vATRateLowerField
            End Get
            Set
                Me.vATRateLowerField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VATRateLowerSpecified() As Boolean
            Get
                Return Me.vATRateLowerFieldSpecified
            End Get
            Set
                Me.vATRateLowerFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only when VATRateUpperSpecified is True.
        ''' </summary>
        Public Property VATRateUpper() As Byte
            Get
                Return Me.vATRateUpperField
            End Get
            Set
                Me.vATRateUpperField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VATRateUpperSpecified() As Boolean
            Get
                Return Me.vATRateUpperFieldSpecified
            End Get
            Set
                Me.vATRateUpperFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Envelope whose data is a single CompanySettings object rather than an array, so it uses
    ''' XmlElement, and a Nothing payload is sent as one nil element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfCompanySettingsWzKyX03Q

        ''' <summary>
        ''' Single object reference, not copied; later changes to it show through data.
        ''' </summary>
        Private dataField As CompanySettings

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' One data element with the settings' children inside it, not a wrapper of items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property data() As CompanySettings
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Carries a status code beside data; nothing here ties its value to result.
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
        ''' Presence flag for errNumber, hidden from XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        ''' <summary>
        ''' Presence flag for result, hidden from XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
    ''' Company identification and contact details, almost all as nullable strings, plus one
    ''' signed-byte rounding value with its presence flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class CompanyInfo

        ''' <summary>
        ''' Address parts are separate strings; nothing combines or validates them here.
        ''' </summary>
        Private address_CityField As String

        Private address_CountryField As String

        Private address_PostalCodeField As String

        Private address_StreetField As String

        Private branch_NameField As String

        Private contact_PersonField As String

        Private emailField As String

        Private gPS_CoordinatesField As String

        ''' <summary>
        ''' Kept as String so leading zeros, as in 0012345, survive; converting to a number would
        ''' drop them.
        ''' </summary>
        Private identificationNumberField As String

        Private identificationNumber_TAXField As String

        Private identificationNumber_VATField As String

        Private nameField As String

        Private phoneNumberField As String

        ''' <summary>
        ''' SByte maps to the XML byte type with range -128 to 127, so negative values fit, unlike
        ''' the unsigned Byte VAT rates in CompanySettings.
        ''' </summary>
        Private price_Rounding_WithVATField As SByte

        ''' <summary>
        ''' Without this set True, Price_Rounding_WithVAT is not written even when nonzero.
        ''' </summary>
        Private price_Rounding_WithVATFieldSpecified As Boolean

        Private webPageField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Address_City() As String
            Get
                Return Me.address_CityField
            End Get
            Set
                Me.address_CityField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Address_Country() As String
            Get
                Return Me.address_CountryField
            End Get
            Set
                Me.address_CountryField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Address_PostalCode() As String
            Get
                Return Me.address_PostalCodeField
            End Get
            Set
                Me.address_PostalCodeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Address_Street() As String
            Get
                Return Me.address_StreetField
            End Get
            Set
                Me.address_StreetField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Branch_Name() As String
            Get
                Return Me.branch_NameField
            End Get
            Set
                Me.branch_NameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Contact_Person() As String
            Get
                Return Me.contact_PersonField
            End Get
            Set
                Me.contact_PersonField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as given; no address format check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property

        ''' <summary>
        ''' One string for both coordinates; no split or numeric parsing happens here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property GPS_Coordinates() As String
            Get
                Return Me.gPS_CoordinatesField
            End Get
            Set
                Me.gPS_CoordinatesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property IdentificationNumber() As String
            Get
                Return Me.identificationNumberField
            End Get
            Set
                Me.identificationNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property IdentificationNumber_TAX() As String
            Get
                Return Me.identificationNumber_TAXField
            End Get
            Set
                Me.identificationNumber_TAXField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property IdentificationNumber_VAT() As String
            Get
                Return Me.identificationNumber_VATField
            End Get
            Set
                Me.identificationNumber_VATField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property PhoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' Reading a value outside -128 to 127 makes deserialization fail rather than clamp.
        ''' </summary>
        Public Property Price_Rounding_WithVAT() As SByte
            Get
                Return Me.price_Rounding_WithVATField
            End Get
            Set
                Me.price_Rounding_WithVATField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property Price_Rounding_WithVATSpecified() As Boolean
            Get
                Return Me.price_Rounding_WithVATFieldSpecified
            End Get
            Set
                Me.price_Rounding_WithVATFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Plain text, not validated as a URL.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property WebPage() As String
            Get
                Return Me.webPageField
            End Get
            Set
                Me.webPageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Envelope carrying a single CompanyInfo in data, with the same status members as the other
    ''' four wrappers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfCompanyInfoWzKyX03Q

        ''' <summary>
        ''' Nothing until assigned or read; a nil data element also leaves it Nothing.
        ''' </summary>
        Private dataField As CompanyInfo

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property data() As CompanyInfo
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only with resultSpecified True, like the other wrappers.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
    ''' ID and Text pair used for the option lists of BookFiltersItemType. Both are strings, so IDs
    ''' compare as text: "10" sorts before "9".
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class EnumItem

        ''' <summary>
        ''' Nullable string; Nothing is written as xsi:nil.
        ''' </summary>
        Private idField As String

        Private textField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Text() As String
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one kind of filter: its integer ID, label, data type, the condition items it
    ''' offers and an optional list of values with a closed flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class BookFiltersItemType

        ''' <summary>
        ''' Options offered for this filter type as EnumItem pairs; may be Nothing or empty.
        ''' </summary>
        Private conditionTypesField() As EnumItem

        Private dataTypeField As enm_DataTypes

        Private dataTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Integer identifier, sent only when IDSpecified is True; nothing here checks that it is
        ''' unique across FilterTypes.
        ''' </summary>
        Private idField As Integer

        Private idFieldSpecified As Boolean

        Private textField As String

        ''' <summary>
        ''' Candidate values as EnumItem pairs; nothing here restricts FilterItem values to this
        ''' list.
        ''' </summary>
        Private valueListField() As EnumItem

        ''' <summary>
        ''' Only a flag; the settings do not enforce it anywhere in these classes.
        ''' </summary>
        Private valueListClosedField As Boolean

        Private valueListClosedFieldSpecified As Boolean

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> _
        Public Property ConditionTypes() As EnumItem()
            Get
                Return Me.conditionTypesField
            End Get
            Set
                Me.conditionTypesField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when DataTypeSpecified is True.
        ''' </summary>
        Public Property DataType() As enm_DataTypes
            Get
                Return Me.dataTypeField
            End Get
            Set
                Me.dataTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DataTypeSpecified() As Boolean
            Get
                Return Me.dataTypeFieldSpecified
            End Get
            Set
                Me.dataTypeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A 0 read back may mean absent; check IDSpecified.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IDSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Text() As String
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> _
        Public Property ValueList() As EnumItem()
            Get
                Return Me.valueListField
            End Get
            Set
                Me.valueListField = value
            End Set
        End Property

        ''' <summary>
        ''' False by default and omitted unless ValueListClosedSpecified is True.
        ''' </summary>
        Public Property ValueListClosed() As Boolean
            Get
                Return Me.valueListClosedField
            End Get
            Set
                Me.valueListClosedField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ValueListClosedSpecified() As Boolean
            Get
                Return Me.valueListClosedFieldSpecified
            End Get
            Set
                Me.valueListClosedFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Combines the description of the available filters with the filter state in
    ''' ActualBookFilters. ConditionJoinType and LimitItems here are BookFiltersItemType objects,
    ''' while BookFilters declares members of the same names with other types, so the XML element
    ''' names match but their content differs and values cannot be copied across directly.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class BookFilterSettings

        ''' <summary>
        ''' The current filter request, held as a nested BookFilters object; Nothing when absent or
        ''' nil.
        ''' </summary>
        Private actualBookFiltersField As BookFilters

        Private conditionJoinTypeField As BookFiltersItemType

        ''' <summary>
        ''' List of filter descriptions; FilterItem.FilterTypeID is a plain Integer and nothing here
        ''' checks it against the ID of any entry.
        ''' </summary>
        Private filterTypesField() As BookFiltersItemType

        Private limitItemsField As BookFiltersItemType

        ''' <summary>
        ''' Sent only when SupportsPaginationSpecified is True.
        ''' </summary>
        Private supportsPaginationField As Boolean

        Private supportsPaginationFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property ActualBookFilters() As BookFilters
            Get
                Return Me.actualBookFiltersField
            End Get
            Set
                Me.actualBookFiltersField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property ConditionJoinType() As BookFiltersItemType
            Get
                Return Me.conditionJoinTypeField
            End Get
            Set
                Me.conditionJoinTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> _
        Public Property FilterTypes() As BookFiltersItemType()
            Get
                Return Me.filterTypesField
            End Get
            Set
                Me.filterTypesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property LimitItems() As BookFiltersItemType
            Get
                Return Me.limitItemsField
            End Get
            Set
                Me.limitItemsField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing here makes BookFilters.PageIndex depend on this flag.
        ''' </summary>
        Public Property SupportsPagination() As Boolean
            Get
                Return Me.supportsPaginationField
            End Get
            Set
                Me.supportsPaginationField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SupportsPaginationSpecified() As Boolean
            Get
                Return Me.supportsPaginationFieldSpecified
            End Get
            Set
                Me.supportsPaginationFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Current filter request: a list of FilterItem conditions, how they are joined, an item limit,
    ''' a page index and a show-controls flag, each scalar with its own presence flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class BookFilters

        ''' <summary>
        ''' Sent only when ConditionJoinTypeSpecified is True; otherwise the element is left out.
        ''' </summary>
        Private conditionJoinTypeField As Filterenm_ConditionMergeTypes

        Private conditionJoinTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Conditions in array order; Nothing is sent as a nil Filters wrapper and a zero-length
        ''' array as an empty one.
        ''' </summary>
        Private filtersField() As FilterItem

        ''' <summary>
        ''' No check on the value; 0 or a negative number passes through as given.
        ''' </summary>
        Private limitItemsField As Integer

        Private limitItemsFieldSpecified As Boolean

        ''' <summary>
        ''' No base such as 0 or 1 is fixed here; the value goes out exactly as set.
        ''' </summary>
        Private pageIndexField As Integer

        Private pageIndexFieldSpecified As Boolean

        ''' <summary>
        ''' Boolean, written only with ShowControlsSpecified True.
        ''' </summary>
        Private showControlsField As Boolean

        Private showControlsFieldSpecified As Boolean

        Public Property ConditionJoinType() As Filterenm_ConditionMergeTypes
            Get
                Return Me.conditionJoinTypeField
            End Get
            Set
                Me.conditionJoinTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ConditionJoinTypeSpecified() As Boolean
            Get
                Return Me.conditionJoinTypeFieldSpecified
            End Get
            Set
                Me.conditionJoinTypeFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)> _
        Public Property Filters() As FilterItem()
            Get
                Return Me.filtersField
            End Get
            Set
                Me.filtersField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting LimitItems = 50 without LimitItemsSpecified = True sends no limit at all.
        ''' </summary>
        Public Property LimitItems() As Integer
            Get
                Return Me.limitItemsField
            End Get
            Set
                Me.limitItemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property LimitItemsSpecified() As Boolean
            Get
                Return Me.limitItemsFieldSpecified
            End Get
            Set
                Me.limitItemsFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Paired with PageIndexSpecified; 0 read back may mean absent.
        ''' </summary>
        Public Property PageIndex() As Integer
            Get
                Return Me.pageIndexField
            End Get
            Set
                Me.pageIndexField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PageIndexSpecified() As Boolean
            Get
                Return Me.pageIndexFieldSpecified
            End Get
            Set
                Me.pageIndexFieldSpecified = value
            End Set
        End Property

        Public Property ShowControls() As Boolean
            Get
                Return Me.showControlsField
            End Get
            Set
                Me.showControlsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ShowControlsSpecified() As Boolean
            Get
                Return Me.showControlsFieldSpecified
            End Get
            Set
                Me.showControlsFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One filter condition: a filter type ID, a condition type and up to two string operands.
    ''' Nothing here requires Value2 or parses either value; Value1 = "10" and Value2 = "20" go out
    ''' as those exact strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class FilterItem

        ''' <summary>
        ''' Written only when ConditionTypeSpecified is True.
        ''' </summary>
        Private conditionTypeField As enm_ConditionTypes

        Private conditionTypeFieldSpecified As Boolean

        ''' <summary>
        ''' Integer reference to a filter type, with no check that such a type exists.
        ''' </summary>
        Private filterTypeIDField As Integer

        Private filterTypeIDFieldSpecified As Boolean

        ''' <summary>
        ''' Operand kept as text, whatever data type the filter has.
        ''' </summary>
        Private value1Field As String

        ''' <summary>
        ''' Second operand; Nothing is written as a nil Value2 element.
        ''' </summary>
        Private value2Field As String

        Public Property ConditionType() As enm_ConditionTypes
            Get
                Return Me.conditionTypeField
            End Get
            Set
                Me.conditionTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ConditionTypeSpecified() As Boolean
            Get
                Return Me.conditionTypeFieldSpecified
            End Get
            Set
                Me.conditionTypeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sent only with FilterTypeIDSpecified True; a 0 read back may mean absent.
        ''' </summary>
        Public Property FilterTypeID() As Integer
            Get
                Return Me.filterTypeIDField
            End Get
            Set
                Me.filterTypeIDField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FilterTypeIDSpecified() As Boolean
            Get
                Return Me.filterTypeIDFieldSpecified
            End Get
            Set
                Me.filterTypeIDFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Value1() As String
            Get
                Return Me.value1Field
            End Get
            Set
                Me.value1Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> _
        Public Property Value2() As String
            Get
                Return Me.value2Field
            End Get
            Set
                Me.value2Field = value
            End Set
        End Property
    End Class

End Namespace
