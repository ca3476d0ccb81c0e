' Holds XML-serializable message classes for a SOAP service that deals with food menus, menu
' groups, stock lists, stock turnover history, stock balances and release notes. The Arg classes
' hold request options. Each ResultValueOf class wraps a data payload together with result,
' errNumber and description. Every value-type property is paired with an XmlIgnore'd Specified
' flag, which XmlSerializer reads by naming convention. On writing, the element is emitted only
' when the flag is True; on reading, the flag is set True when the element was present.
' Reference-type members use IsNullable, so Nothing travels as an xsi:nil element, and the
' properties themselves hold no logic beyond storing values.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService

    ''' <summary>
    ''' Request options for a food menu query. XmlType puts the type in the service's data-contract
    ''' namespace, and the serializer qualifies the elements against it, so it must match what the
    ''' service expects or the fields will not bind. DebuggerStepThrough makes the debugger step
    ''' over these accessors, and DesignerCategory("code") keeps the class opening as code rather
    ''' than on a designer surface.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class FoodMenuArg

        ''' <summary>
        ''' Backing value for ExcludeUnavailable. It defaults to False, and that default is never
        ''' sent unless excludeUnavailableFieldSpecified is also True.
        ''' </summary>
        Private excludeUnavailableField As Boolean

        ''' <summary>
        ''' Presence flag for ExcludeUnavailable. It is False by default, so a freshly created
        ''' FoodMenuArg omits the ExcludeUnavailable element entirely.
        ''' </summary>
        Private excludeUnavailableFieldSpecified As Boolean

        ''' <summary>
        ''' Menu name, sent as a nullable string. Nothing is written as an xsi:nil element instead
        ''' of being left out, and an empty string is written as an empty element, so the two reach
        ''' the service differently.
        ''' </summary>
        Private foodMenuNameField As String

        ''' <summary>
        ''' Backing value for GetExtendedData. Like every Boolean in this file, its False default
        ''' cannot be told apart from "not sent" without its Specified flag.
        ''' </summary>
        Private getExtendedDataField As Boolean

        Private getExtendedDataFieldSpecified As Boolean

        ''' <summary>
        ''' Integer option with no range check in this class. 0 is both the default and a legal
        ''' value, so only priceIndexFieldSpecified tells the serializer whether to send it.
        ''' </summary>
        Private priceIndexField As Integer

        Private priceIndexFieldSpecified As Boolean

        ''' <summary>
        ''' Assigning this property does not touch ExcludeUnavailableSpecified. Both must be set,
        ''' for example ExcludeUnavailable = True plus ExcludeUnavailableSpecified = True, or the
        ''' request carries no ExcludeUnavailable element at all.
        ''' </summary>
        Public Property ExcludeUnavailable() As Boolean
            Get
                Return Me.excludeUnavailableField
            End Get
            Set(value As Boolean)
                Me.excludeUnavailableField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag from being written as an element of its own. XmlSerializer
        ''' still finds it because its name is the value property's name plus Specified, so renaming
        ''' either side breaks the pairing silently.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ExcludeUnavailableSpecified() As Boolean
            Get
                Return Me.excludeUnavailableFieldSpecified
            End Get
            Set(value As Boolean)
                Me.excludeUnavailableFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is taken from the property name, so renaming FoodMenuName changes the
        ''' XML the service receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property FoodMenuName() As String
            Get
                Return Me.foodMenuNameField
            End Get
            Set(value As String)
                Me.foodMenuNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Same Specified pairing as ExcludeUnavailable: assigning True here alone sends nothing.
        ''' </summary>
        Public Property GetExtendedData() As Boolean
            Get
                Return Me.getExtendedDataField
            End Get
            Set(value As Boolean)
                Me.getExtendedDataField = value
            End Set
        End Property

        ''' <summary>
        ''' Read this after deserialization to learn whether the GetExtendedData element was
        ''' actually present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property GetExtendedDataSpecified() As Boolean
            Get
                Return Me.getExtendedDataFieldSpecified
            End Get
            Set(value As Boolean)
                Me.getExtendedDataFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Worked case: PriceIndex = 3 with PriceIndexSpecified left False serializes with no
        ''' PriceIndex element, so the service sees the option as absent rather than as 3.
        ''' </summary>
        Public Property PriceIndex() As Integer
            Get
                Return Me.priceIndexField
            End Get
            Set(value As Integer)
                Me.priceIndexField = value
            End Set
        End Property

        ''' <summary>
        ''' When a FoodMenuArg is deserialized, the serializer sets this to True only if a
        ''' PriceIndex element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PriceIndexSpecified() As Boolean
            Get
                Return Me.priceIndexFieldSpecified
            End Get
            Set(value As Boolean)
                Me.priceIndexFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One menu group as carried in the data array of ResultValueOfArrayOfFoodMenuGroupWzKyX03Q. It
    ''' follows the same namespace and presence-flag rules as FoodMenuArg.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class FoodMenuGroup

        ''' <summary>
        ''' Group image carried as a string. This class neither decodes nor checks its content.
        ''' </summary>
        Private groupImageField As String

        Private nameField As String

        ''' <summary>
        ''' Sort key as Long. A value of 0 after reading cannot be told apart from a missing element
        ''' except through sortFieldSpecified.
        ''' </summary>
        Private sortField As Long

        Private sortFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property GroupImage() As String
            Get
                Return Me.groupImageField
            End Get
            Set(value As String)
                Me.groupImageField = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable element: a nil Name from the service deserializes to Nothing, so code comparing
        ''' group names must allow for Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Check SortSpecified before ordering groups by Sort. Groups whose Sort element was
        ''' missing all report 0 and would bunch together at that position.
        ''' </summary>
        Public Property Sort() As Long
            Get
                Return Me.sortField
            End Get
            Set(value As Long)
                Me.sortField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore'd presence flag for Sort. Set it to True when building a group to send, or
        ''' Sort is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SortSpecified() As Boolean
            Get
                Return Me.sortFieldSpecified
            End Get
            Set(value As Boolean)
                Me.sortFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response envelope for a list of FoodMenuGroup items. Like every ResultValueOf class here, it
    ''' reports the outcome through result, errNumber and description alongside data. The class
    ''' keeps no rule tying these members together, so each must be read on its own.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class ResultValueOfArrayOfFoodMenuGroupWzKyX03Q

        ''' <summary>
        ''' Array reference held exactly as given. The setter stores the caller's array without
        ''' copying it, so later changes to that array show through data.
        ''' </summary>
        Private dataField() As FoodMenuGroup

        ''' <summary>
        ''' Free-text description from the response, nullable like the other strings.
        ''' </summary>
        Private descriptionField As String

        ''' <summary>
        ''' Error code with no meaning assigned in this class. A 0 after reading is ambiguous unless
        ''' errNumberFieldSpecified is True.
        ''' </summary>
        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' XmlArray wraps the items in a container element named data, with one child element per
        ''' FoodMenuGroup. Because of IsNullable, Nothing is written as a nil data element and an
        ''' empty array as an empty container. On reading, a missing or nil element leaves Nothing,
        ''' so check for it before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
        Public Property data() As FoodMenuGroup()
            Get
                Return Me.dataField
            End Get
            Set(value As FoodMenuGroup())
                Me.dataField = value
            End Set
        End Property

        ''' <summary>
        ''' Lower-case property names produce lower-case element names, and they must stay exactly
        ''' as they are to match the response XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set(value As Integer)
                Me.errNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' True only when the response actually contained an errNumber element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set(value As Boolean)
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Outcome flag. If the response omits it, result stays False and resultSpecified stays
        ''' False, so a False here alone does not prove the service reported failure.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set(value As Boolean)
                Me.resultField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set(value As Boolean)
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request options for reading menu groups, holding a single optional Boolean.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class FoodMenuGroupArg

        ''' <summary>
        ''' Backing value for GetImages, False until assigned.
        ''' </summary>
        Private getImagesField As Boolean

        Private getImagesFieldSpecified As Boolean

        ''' <summary>
        ''' GetImages = True is sent only together with GetImagesSpecified = True. Otherwise the
        ''' argument is serialized with no GetImages element.
        ''' </summary>
        Public Property GetImages() As Boolean
            Get
                Return Me.getImagesField
            End Get
            Set(value As Boolean)
                Me.getImagesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property GetImagesSpecified() As Boolean
            Get
                Return Me.getImagesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.getImagesFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One menu record. It holds only string members, so it has no Specified flags, and every
    ''' member is written, with Nothing as a nil element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class FoodMenu

        ''' <summary>
        ''' Menu name. It is nullable, so a nil element in a response gives Nothing here.
        ''' </summary>
        Private nameField As String

        ''' <summary>
        ''' Opening hours kept as free text. Nothing in this class parses or validates them.
        ''' </summary>
        Private openHoursField As String

        ''' <summary>
        ''' Allergen text kept as received.
        ''' </summary>
        Private textAlergensField As String

        Private textBootomField As String

        Private textTopField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property OpenHours() As String
            Get
                Return Me.openHoursField
            End Get
            Set(value As String)
                Me.openHoursField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name follows the property spelling exactly, so the name must stay as written
        ''' to bind to the service's element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TextAlergens() As String
            Get
                Return Me.textAlergensField
            End Get
            Set(value As String)
                Me.textAlergensField = value
            End Set
        End Property

        ''' <summary>
        ''' This property's element name also comes straight from its spelling. Changing the
        ''' spelling changes the XML element it reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TextBootom() As String
            Get
                Return Me.textBootomField
            End Get
            Set(value As String)
                Me.textBootomField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TextTop() As String
            Get
                Return Me.textTopField
            End Get
            Set(value As String)
                Me.textTopField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response envelope for a list of FoodMenu items, with the same result, errNumber and
    ''' description members as the menu group envelope.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class ResultValueOfArrayOfFoodMenuWzKyX03Q

        ''' <summary>
        ''' Array stored by reference, as in the other envelopes.
        ''' </summary>
        Private dataField() As FoodMenu

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' Nothing and a zero-length array serialize differently: a nil element versus an empty
        ''' container. Code reading data must therefore handle both.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
        Public Property data() As FoodMenu()
            Get
                Return Me.dataField
            End Get
            Set(value As FoodMenu())
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set(value As Integer)
                Me.errNumberField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore'd presence flag, set True during deserialization only when an errNumber
        ''' element was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set(value As Boolean)
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set(value As Boolean)
                Me.resultField = value
            End Set
        End Property

        ''' <summary>
        ''' Lets callers tell an explicit result of False from an absent result element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set(value As Boolean)
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A named entry with an integer Flag. The class itself gives no meaning to any Flag value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class StockOrStockGroup

        ''' <summary>
        ''' Flag defaults to 0. When building an entry to send, FlagSpecified must be True for the
        ''' value to be written.
        ''' </summary>
        Private flagField As Integer

        Private flagFieldSpecified As Boolean

        ''' <summary>
        ''' Nullable name, serialized as nil when Nothing.
        ''' </summary>
        Private nameField As String

        Public Property Flag() As Integer
            Get
                Return Me.flagField
            End Get
            Set(value As Integer)
                Me.flagField = value
            End Set
        End Property

        ''' <summary>
        ''' Set True by the serializer when a Flag element was present in the response.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FlagSpecified() As Boolean
            Get
                Return Me.flagFieldSpecified
            End Get
            Set(value As Boolean)
                Me.flagFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response envelope whose data is a StockOrStockGroup array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class ResultValueOfArrayOfStockOrStockGroupWzKyX03Q

        ''' <summary>
        ''' Reference to the items array, shared with whoever assigned it.
        ''' </summary>
        Private dataField() As StockOrStockGroup

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' Items are read from child elements inside the data container. Each child becomes a
        ''' StockOrStockGroup, and its own FlagSpecified shows whether that item carried a Flag.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
        Public Property data() As StockOrStockGroup()
            Get
                Return Me.dataField
            End Get
            Set(value As StockOrStockGroup())
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set(value As Integer)
                Me.errNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set(value As Boolean)
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Read result together with resultSpecified. Both True means the element was present and
        ''' true. resultSpecified False means the element was absent and result is just the default
        ''' False.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set(value As Boolean)
                Me.resultField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set(value As Boolean)
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One stock record with a Long identifier, a name and a Boolean option.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class Stock

        ''' <summary>
        ''' Backing value for CreditLimitCalculate, False until assigned or read.
        ''' </summary>
        Private creditLimitCalculateField As Boolean

        Private creditLimitCalculateFieldSpecified As Boolean

        ''' <summary>
        ''' Identifier as Long (Int64). Its default is 0, so iDNumFieldSpecified separates a real 0
        ''' from no value.
        ''' </summary>
        Private iDNumField As Long

        Private iDNumFieldSpecified As Boolean

        Private nameField As String

        ''' <summary>
        ''' Like every Boolean here, sending an explicit False still needs
        ''' CreditLimitCalculateSpecified = True. Without it the element is dropped from the
        ''' request.
        ''' </summary>
        Public Property CreditLimitCalculate() As Boolean
            Get
                Return Me.creditLimitCalculateField
            End Get
            Set(value As Boolean)
                Me.creditLimitCalculateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CreditLimitCalculateSpecified() As Boolean
            Get
                Return Me.creditLimitCalculateFieldSpecified
            End Get
            Set(value As Boolean)
                Me.creditLimitCalculateFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Worked case: reading an IDNum element containing 42 sets IDNum = 42 and IDNumSpecified =
        ''' True. A record without that element keeps IDNum = 0 and IDNumSpecified = False.
        ''' </summary>
        Public Property IDNum() As Long
            Get
                Return Me.iDNumField
            End Get
            Set(value As Long)
                Me.iDNumField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IDNumSpecified() As Boolean
            Get
                Return Me.iDNumFieldSpecified
            End Get
            Set(value As Boolean)
                Me.iDNumFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable stock name; a nil element reads as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response envelope whose data is an array of Stock.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class ResultValueOfArrayOfStockWzKyX03Q

        Private dataField() As Stock

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' Same nullable array rules as the other envelopes. Check data for Nothing before reading
        ''' its Length.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
        Public Property data() As Stock()
            Get
                Return Me.dataField
            End Get
            Set(value As Stock())
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' errNumber is an Int32, and this class sets no range rule on it.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set(value As Integer)
                Me.errNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set(value As Boolean)
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The outcome flag is set independently of data, so data may be Nothing even when result
        ''' is True.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set(value As Boolean)
                Me.resultField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set(value As Boolean)
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One row of a turnover history: a group name, a date kept as text and eight Decimal figures,
    ''' each with its own presence flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class Stock_TurnoversHistoryItem

        ''' <summary>
        ''' Group name for the row, nullable.
        ''' </summary>
        Private groupNameField As String

        ''' <summary>
        ''' Decimal keeps the value exactly as written in the XML, with no binary rounding. A number
        ''' beyond Decimal's range makes deserialization fail, and the class does not relate this
        ''' value to MarkupPercent or any other member.
        ''' </summary>
        Private marginPercentField As Decimal

        Private marginPercentFieldSpecified As Boolean

        Private markupPercentField As Decimal

        Private markupPercentFieldSpecified As Boolean

        ''' <summary>
        ''' No figures are derived here. Revenue, StockValue and the turnover values are stored as
        ''' received and never recalculated from one another.
        ''' </summary>
        Private revenueField As Decimal

        Private revenueFieldSpecified As Boolean

        Private stockValueField As Decimal

        Private stockValueFieldSpecified As Boolean

        ''' <summary>
        ''' The date travels as a plain string, so this class does no date parsing or time-zone
        ''' conversion. Comparing or sorting rows by date needs explicit parsing by the caller.
        ''' </summary>
        Private turnoverDateField As String

        ''' <summary>
        ''' Turnover in days is a Decimal, so fractional values such as 12.5 are kept.
        ''' </summary>
        Private turnoverDaysField As Decimal

        Private turnoverDaysFieldSpecified As Boolean

        Private turnoverIncomeField As Decimal

        Private turnoverIncomeFieldSpecified As Boolean

        Private turnoverOutcomeField As Decimal

        Private turnoverOutcomeFieldSpecified As Boolean

        Private turnoverOutcome_SupplyField As Decimal

        Private turnoverOutcome_SupplyFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property GroupName() As String
            Get
                Return Me.groupNameField
            End Get
            Set(value As String)
                Me.groupNameField = value
            End Set
        End Property

        ''' <summary>
        ''' A row where MarginPercent was absent reads as 0 with MarginPercentSpecified False.
        ''' Summing such rows without checking the flag counts them as 0.
        ''' </summary>
        Public Property MarginPercent() As Decimal
            Get
                Return Me.marginPercentField
            End Get
            Set(value As Decimal)
                Me.marginPercentField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MarginPercentSpecified() As Boolean
            Get
                Return Me.marginPercentFieldSpecified
            End Get
            Set(value As Boolean)
                Me.marginPercentFieldSpecified = value
            End Set
        End Property

        Public Property MarkupPercent() As Decimal
            Get
                Return Me.markupPercentField
            End Get
            Set(value As Decimal)
                Me.markupPercentField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MarkupPercentSpecified() As Boolean
            Get
                Return Me.markupPercentFieldSpecified
            End Get
            Set(value As Boolean)
                Me.markupPercentFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Revenue and its flag follow the same read and write rules as every other Decimal in this
        ''' row.
        ''' </summary>
        Public Property Revenue() As Decimal
            Get
                Return Me.revenueField
            End Get
            Set(value As Decimal)
                Me.revenueField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RevenueSpecified() As Boolean
            Get
                Return Me.revenueFieldSpecified
            End Get
            Set(value As Boolean)
                Me.revenueFieldSpecified = value
            End Set
        End Property

        Public Property StockValue() As Decimal
            Get
                Return Me.stockValueField
            End Get
            Set(value As Decimal)
                Me.stockValueField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property StockValueSpecified() As Boolean
            Get
                Return Me.stockValueFieldSpecified
            End Get
            Set(value As Boolean)
                Me.stockValueFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TurnoverDate() As String
            Get
                Return Me.turnoverDateField
            End Get
            Set(value As String)
                Me.turnoverDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Check TurnoverDaysSpecified before averaging days across rows, for the same reason as
        ''' MarginPercent.
        ''' </summary>
        Public Property TurnoverDays() As Decimal
            Get
                Return Me.turnoverDaysField
            End Get
            Set(value As Decimal)
                Me.turnoverDaysField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TurnoverDaysSpecified() As Boolean
            Get
                Return Me.turnoverDaysFieldSpecified
            End Get
            Set(value As Boolean)
                Me.turnoverDaysFieldSpecified = value
            End Set
        End Property

        Public Property TurnoverIncome() As Decimal
            Get
                Return Me.turnoverIncomeField
            End Get
            Set(value As Decimal)
                Me.turnoverIncomeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TurnoverIncomeSpecified() As Boolean
            Get
                Return Me.turnoverIncomeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.turnoverIncomeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' TurnoverOutcome and TurnoverOutcome_Supply are separate elements with separate flags.
        ''' Nothing here treats one as part of the other.
        ''' </summary>
        Public Property TurnoverOutcome() As Decimal
            Get
                Return Me.turnoverOutcomeField
            End Get
            Set(value As Decimal)
                Me.turnoverOutcomeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TurnoverOutcomeSpecified() As Boolean
            Get
                Return Me.turnoverOutcomeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.turnoverOutcomeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The underscore is part of the element name, so the XML element is also called
        ''' TurnoverOutcome_Supply.
        ''' </summary>
        Public Property TurnoverOutcome_Supply() As Decimal
            Get
                Return Me.turnoverOutcome_SupplyField
            End Get
            Set(value As Decimal)
                Me.turnoverOutcome_SupplyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TurnoverOutcome_SupplySpecified() As Boolean
            Get
                Return Me.turnoverOutcome_SupplyFieldSpecified
            End Get
            Set(value As Boolean)
                Me.turnoverOutcome_SupplyFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A whole turnover history: the row array, a history type, a name, a from/to period held as
    ''' strings and two Decimal stock values.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class Stock_TurnoversHistory

        ''' <summary>
        ''' Rows are held in the order the serializer reads them from the History container. No
        ''' sorting or filtering happens here.
        ''' </summary>
        Private historyField() As Stock_TurnoversHistoryItem

        ''' <summary>
        ''' Uses the same presence-flag pairing as the numeric members, through
        ''' HistoryTypeSpecified.
        ''' </summary>
        Private historyTypeField As enm_TurnoverHistoryType

        Private historyTypeFieldSpecified As Boolean

        Private nameField As String

        ''' <summary>
        ''' The period bounds are strings. This class does not check that StateFromDate comes before
        ''' StateToDate.
        ''' </summary>
        Private stateFromDateField As String

        Private stateToDateField As String

        ''' <summary>
        ''' The average and to-date stock values are stored as received. StockAverageValue is never
        ''' computed from the History rows here.
        ''' </summary>
        Private stockAverageValueField As Decimal

        Private stockAverageValueFieldSpecified As Boolean

        Private stockValueToDateField As Decimal

        Private stockValueToDateFieldSpecified As Boolean

        ''' <summary>
        ''' Nullable array container for the rows. A nil or absent History element leaves Nothing,
        ''' and an empty one gives a zero-length array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
        Public Property History() As Stock_TurnoversHistoryItem()
            Get
                Return Me.historyField
            End Get
            Set(value As Stock_TurnoversHistoryItem())
                Me.historyField = value
            End Set
        End Property

        ''' <summary>
        ''' If the HistoryType element is missing, HistoryType keeps the default value of its type
        ''' and HistoryTypeSpecified stays False.
        ''' </summary>
        Public Property HistoryType() As enm_TurnoverHistoryType
            Get
                Return Me.historyTypeField
            End Get
            Set(value As enm_TurnoverHistoryType)
                Me.historyTypeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property HistoryTypeSpecified() As Boolean
            Get
                Return Me.historyTypeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.historyTypeFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set(value As String)
                Me.nameField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property StateFromDate() As String
            Get
                Return Me.stateFromDateField
            End Get
            Set(value As String)
                Me.stateFromDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property StateToDate() As String
            Get
                Return Me.stateToDateField
            End Get
            Set(value As String)
                Me.stateToDateField = value
            End Set
        End Property

        Public Property StockAverageValue() As Decimal
            Get
                Return Me.stockAverageValueField
            End Get
            Set(value As Decimal)
                Me.stockAverageValueField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property StockAverageValueSpecified() As Boolean
            Get
                Return Me.stockAverageValueFieldSpecified
            End Get
            Set(value As Boolean)
                Me.stockAverageValueFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Read StockValueToDateSpecified first, since a missing element and a real zero both yield
        ''' 0 here.
        ''' </summary>
        Public Property StockValueToDate() As Decimal
            Get
                Return Me.stockValueToDateField
            End Get
            Set(value As Decimal)
                Me.stockValueToDateField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property StockValueToDateSpecified() As Boolean
            Get
                Return Me.stockValueToDateFieldSpecified
            End Get
            Set(value As Boolean)
                Me.stockValueToDateFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response envelope that carries a single Stock_TurnoversHistory rather than an array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class ResultValueOfStock_TurnoversHistoryWzKyX03Q

        Private dataField As Stock_TurnoversHistory

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' Plain XmlElement instead of XmlArray because data is one object. A nil element
        ''' deserializes to Nothing, so check data before reaching History.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property data() As Stock_TurnoversHistory
            Get
                Return Me.dataField
            End Get
            Set(value As Stock_TurnoversHistory)
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set(value As Integer)
                Me.errNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set(value As Boolean)
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' As in the array envelopes, result defaults to False when its element is missing.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set(value As Boolean)
                Me.resultField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set(value As Boolean)
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Balance and price figures for one stock, as of the date held in BalanceToDate.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class Stock_StocksBalance

        ''' <summary>
        ''' Balance date as text, neither parsed nor validated here.
        ''' </summary>
        Private balanceToDateField As String

        Private isCommisionStockField As Boolean

        Private isCommisionStockFieldSpecified As Boolean

        ''' <summary>
        ''' Byte limits PriceLevel to 0–255. A response value outside that range fails
        ''' deserialization rather than wrapping around.
        ''' </summary>
        Private priceLevelField As Byte

        Private priceLevelFieldSpecified As Boolean

        ''' <summary>
        ''' The sales price, the sales price with VAT and the supply price are three independent
        ''' Decimal fields. None is derived from another, and no VAT rate is applied in this class.
        ''' </summary>
        Private priceSalesField As Decimal

        Private priceSalesFieldSpecified As Boolean

        Private priceSalesWithVATField As Decimal

        Private priceSalesWithVATFieldSpecified As Boolean

        Private priceSupplyField As Decimal

        Private priceSupplyFieldSpecified As Boolean

        Private stockNameField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property BalanceToDate() As String
            Get
                Return Me.balanceToDateField
            End Get
            Set(value As String)
                Me.balanceToDateField = value
            End Set
        End Property

        ''' <summary>
        ''' A False read with IsCommisionStockSpecified False means the element was absent, not that
        ''' the service sent False.
        ''' </summary>
        Public Property IsCommisionStock() As Boolean
            Get
                Return Me.isCommisionStockField
            End Get
            Set(value As Boolean)
                Me.isCommisionStockField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsCommisionStockSpecified() As Boolean
            Get
                Return Me.isCommisionStockFieldSpecified
            End Get
            Set(value As Boolean)
                Me.isCommisionStockFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Sending PriceLevel = 0 requires PriceLevelSpecified = True; otherwise the level is
        ''' omitted from the request.
        ''' </summary>
        Public Property PriceLevel() As Byte
            Get
                Return Me.priceLevelField
            End Get
            Set(value As Byte)
                Me.priceLevelField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PriceLevelSpecified() As Boolean
            Get
                Return Me.priceLevelFieldSpecified
            End Get
            Set(value As Boolean)
                Me.priceLevelFieldSpecified = value
            End Set
        End Property

        Public Property PriceSales() As Decimal
            Get
                Return Me.priceSalesField
            End Get
            Set(value As Decimal)
                Me.priceSalesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PriceSalesSpecified() As Boolean
            Get
                Return Me.priceSalesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.priceSalesFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Worked case: a row read with PriceSales 100 and PriceSalesWithVAT 121 keeps both numbers
        ''' exactly. The 21 % difference between them is only implied and never stored.
        ''' </summary>
        Public Property PriceSalesWithVAT() As Decimal
            Get
                Return Me.priceSalesWithVATField
            End Get
            Set(value As Decimal)
                Me.priceSalesWithVATField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PriceSalesWithVATSpecified() As Boolean
            Get
                Return Me.priceSalesWithVATFieldSpecified
            End Get
            Set(value As Boolean)
                Me.priceSalesWithVATFieldSpecified = value
            End Set
        End Property

        Public Property PriceSupply() As Decimal
            Get
                Return Me.priceSupplyField
            End Get
            Set(value As Decimal)
                Me.priceSupplyField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PriceSupplySpecified() As Boolean
            Get
                Return Me.priceSupplyFieldSpecified
            End Get
            Set(value As Boolean)
                Me.priceSupplyFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable stock name for the balance row.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property StockName() As String
            Get
                Return Me.stockNameField
            End Get
            Set(value As String)
                Me.stockNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response envelope whose data is an array of Stock_StocksBalance rows.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class ResultValueOfArrayOfStock_StocksBalanceWzKyX03Q

        Private dataField() As Stock_StocksBalance

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        ''' <summary>
        ''' Nullable array container. A response with no balances may give Nothing or a zero-length
        ''' array, depending on whether the container element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> _
        Public Property data() As Stock_StocksBalance()
            Get
                Return Me.dataField
            End Get
            Set(value As Stock_StocksBalance())
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set(value As Integer)
                Me.errNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set(value As Boolean)
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Outcome flag, read independently of data and errNumber.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set(value As Boolean)
                Me.resultField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set(value As Boolean)
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request options for loading one release note. Its XmlType namespace differs from every other
    ''' class in this file by an added ReleaseNotes segment, so its elements are qualified in that
    ''' namespace. Changing it changes the qualified names the serializer writes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON.ReleaseNotes")> _
    Public Class ReleaseNoteLoadArg

        ''' <summary>
        ''' LoadItems is a Boolean with the usual Specified flag.
        ''' </summary>
        Private loadItemsField As Boolean

        Private loadItemsFieldSpecified As Boolean

        ''' <summary>
        ''' Record identifier held as a string rather than a Guid, so no format check is made here.
        ''' </summary>
        Private recordGuidField As String

        Private stockNameField As String

        ''' <summary>
        ''' To ask for items, set LoadItems = True and LoadItemsSpecified = True together.
        ''' </summary>
        Public Property LoadItems() As Boolean
            Get
                Return Me.loadItemsField
            End Get
            Set(value As Boolean)
                Me.loadItemsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property LoadItemsSpecified() As Boolean
            Get
                Return Me.loadItemsFieldSpecified
            End Get
            Set(value As Boolean)
                Me.loadItemsFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property RecordGuid() As String
            Get
                Return Me.recordGuidField
            End Get
            Set(value As String)
                Me.recordGuidField = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable stock name sent with the load request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property StockName() As String
            Get
                Return Me.stockNameField
            End Get
            Set(value As String)
                Me.stockNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request options for importing a release note supplied as XML text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class SetStock_ReleaseNoteFromXML_Arg

        Private importAsOriginalField As Boolean

        Private importAsOriginalFieldSpecified As Boolean

        ''' <summary>
        ''' Settings text passed through as one string.
        ''' </summary>
        Private xMLCommunicationSettingsField As String

        ''' <summary>
        ''' XMLData is an ordinary string property, so the serializer escapes its markup as text
        ''' content, turning &lt; into &amp;lt;, rather than embedding it as child elements.
        ''' </summary>
        Private xMLDataField As String

        ''' <summary>
        ''' ImportAsOriginal needs ImportAsOriginalSpecified = True to be sent. Left unset, the
        ''' element is omitted.
        ''' </summary>
        Public Property ImportAsOriginal() As Boolean
            Get
                Return Me.importAsOriginalField
            End Get
            Set(value As Boolean)
                Me.importAsOriginalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ImportAsOriginalSpecified() As Boolean
            Get
                Return Me.importAsOriginalFieldSpecified
            End Get
            Set(value As Boolean)
                Me.importAsOriginalFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property XMLCommunicationSettings() As String
            Get
                Return Me.xMLCommunicationSettingsField
            End Get
            Set(value As String)
                Me.xMLCommunicationSettingsField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property XMLData() As String
            Get
                Return Me.xMLDataField
            End Get
            Set(value As String)
                Me.xMLDataField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response envelope carrying a single ReleaseNote as data. It keeps the same result, errNumber
    ''' and description members as the array envelopes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")> _
    Public Class ResultValueOfReleaseNoteqIs2nd_PU

        ''' <summary>
        ''' Single object rather than an array, so data is written with XmlElement.
        ''' </summary>
        Private dataField As ReleaseNote

        Private descriptionField As String

        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property data() As ReleaseNote
            Get
                Return Me.dataField
            End Get
            Set(value As ReleaseNote)
                Me.dataField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(value As String)
                Me.descriptionField = value
            End Set
        End Property

        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set(value As Integer)
                Me.errNumberField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set(value As Boolean)
                Me.errNumberFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' As in every envelope here, deserialization sets result, errNumber and description
        ''' independently. Nothing in the class checks that a False result comes with a non-zero
        ''' errNumber.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set(value As Boolean)
                Me.resultField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for result, set True only when the response contained a result element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set(value As Boolean)
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
