' Defines the XML data shapes that XmlSerializer reads and writes for a hotel web service: service
' types, guest price categories, a price-category query argument, room types, and an occupancy
' report nested as info, then days, then per-room-type and per-room entries. Each list reply is
' wrapped in a ResultValueOf… class that carries a data array alongside result, errNumber and
' description. Every class only holds fields behind pass-through properties, so the serializer
' attributes carry all the behaviour and nothing is computed or validated. Each value-typed member
' is paired with an XmlIgnore'd …Specified Boolean: the serializer writes the element only when
' that flag is True and sets it True when it reads the element. String and array members are
' marked nullable, so Nothing travels as an explicit nil element instead of being dropped.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    ''' <summary>
    ''' One service-type record, used as the item type of
    ''' ResultValueOfArrayOfHotel_ServiceTypeWzKyX03Q.data. DebuggerStepThrough makes the debugger
    ''' step over these accessors. XmlType places the type in the service's data-contract namespace
    ''' so element names match the server's schema. Members are declared in ordinal order of their
    ''' element names, and the serializer writes elements in member order, so a new member inserted
    ''' elsewhere changes the sequence on the wire.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_ServiceType
        
        ''' <summary>
        ''' Starts as Nothing; because Branch is nullable, an unset branch is sent as a nil element
        ''' rather than left out.
        ''' </summary>
        Private branchField As String
        
        ''' <summary>
        ''' Defaults to False, which on its own cannot tell "sent as false" apart from "not sent at
        ''' all"; disabledFieldSpecified records that difference.
        ''' </summary>
        Private disabledField As Boolean
        
        ''' <summary>
        ''' Companion flag found by the serializer through the Name+"Specified" convention; it is
        ''' True only when a Disabled element was read or the caller set it.
        ''' </summary>
        Private disabledFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long defaulting to 0, so 0 is ambiguous until idFieldSpecified is checked.
        ''' </summary>
        Private idField As Long
        
        Private idFieldSpecified As Boolean
        
        Private imageNumberField As Integer
        
        Private imageNumberFieldSpecified As Boolean
        
        Private nameField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' Enum-typed value; the serializer writes it as the member's XML name, not its underlying
        ''' number, and it starts at the enum's zero value.
        ''' </summary>
        Private schedulerAxisTypeField As GraphicalViewDefinitionenm_SchedulerAxisTypes
        
        Private schedulerAxisTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Carried through unchanged; nothing in this type orders records by it.
        ''' </summary>
        Private sortOrderField As Long
        
        Private sortOrderFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' Only chains to Object's constructor, so every field starts at its type default and
            ' every Specified flag starts False. A fresh instance therefore serializes as nil
            ' Branch, Name and Notice elements and no value elements.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Branch() As String
            Get
                ' Returns Nothing when the server sent a nil Branch element, so callers must
                ' null-check before using string members.
                Return Me.branchField
            End Get
            Set
                ' Stores the value as given, with no trimming or length check; Nothing is sent
                ' back as nil.
                Me.branchField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Disabled() As Boolean
            Get
                ' After reading a reply with no Disabled element this is False with
                ' DisabledSpecified False, so check the flag before trusting a False.
                Return Me.disabledField
            End Get
            Set
                ' Setting the value does not touch DisabledSpecified. With Disabled = True and
                ' DisabledSpecified = False, no Disabled element is written at all.
                Me.disabledField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DisabledSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML; the serializer only consults it
                ' to decide whether Disabled is emitted.
                Return Me.disabledFieldSpecified
            End Get
            Set
                ' Setting False suppresses the Disabled element on output, whatever Disabled
                ' currently holds.
                Me.disabledFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ID() As Long
            Get
                ' 0 here can mean the server sent 0 or sent no ID element; IDSpecified separates
                ' the two.
                Return Me.idField
            End Get
            Set
                ' Storing an ID without also setting IDSpecified = True leaves it out of any
                ' request that contains this object.
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                ' Setting True with ID still 0 writes an explicit ID element whose value is 0.
                Me.idFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImageNumber() As Integer
            Get
                ' Passed through with no range check; negative values are carried like any other
                ' Integer.
                Return Me.imageNumberField
            End Get
            Set
                ' As with the other value members, ImageNumberSpecified must be set for this value
                ' to reach the XML.
                Me.imageNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ImageNumberSpecified() As Boolean
            Get
                Return Me.imageNumberFieldSpecified
            End Get
            Set
                Me.imageNumberFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                ' Nothing when the element was nil; an empty element instead yields an empty
                ' string.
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
                ' Free text carried unchanged in both directions.
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SchedulerAxisType() As GraphicalViewDefinitionenm_SchedulerAxisTypes
            Get
                ' Holds the enum's zero value when SchedulerAxisTypeSpecified is False after
                ' reading.
                Return Me.schedulerAxisTypeField
            End Get
            Set
                ' Assigning here alone does not send the value; SchedulerAxisTypeSpecified must
                ' also be True.
                Me.schedulerAxisTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SchedulerAxisTypeSpecified() As Boolean
            Get
                Return Me.schedulerAxisTypeFieldSpecified
            End Get
            Set
                Me.schedulerAxisTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SortOrder() As Long
            Get
                ' Returns 0 when no SortOrder element arrived; check SortOrderSpecified before
                ' relying on it for ordering.
                Return Me.sortOrderField
            End Get
            Set
                Me.sortOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SortOrderSpecified() As Boolean
            Get
                Return Me.sortOrderFieldSpecified
            End Get
            Set
                ' Written independently of SortOrder, so it can be left False to omit the element
                ' while SortOrder keeps a local value.
                Me.sortOrderFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply envelope for a service-type list: data carries the records, while result, errNumber
    ''' and description carry the outcome. The same shape is repeated for price categories and room
    ''' types; only the element type of data differs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfHotel_ServiceTypeWzKyX03Q
        
        ''' <summary>
        ''' Array reference defaulting to Nothing; the serializer fills it with one
        ''' Hotel_ServiceType per item element it reads.
        ''' </summary>
        Private dataField() As Hotel_ServiceType
        
        Private descriptionField As String
        
        ''' <summary>
        ''' The numeric error code is meaningful to callers only when errNumberFieldSpecified is
        ''' True.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' Outcome flag; defaults to False, so an envelope missing the element reads as False with
        ''' resultFieldSpecified False.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' All members start empty: data and description are Nothing, errNumber 0 and result
            ' False.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_ServiceType()
            Get
                ' Can be Nothing, from a nil element, or an empty array, from an element with no
                ' items, so check both before indexing data(0).
                Return Me.dataField
            End Get
            Set
                ' Stores the caller's array reference itself, so later changes to that array's
                ' elements are visible through this property.
                Me.dataField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                ' Nothing when the server sent nil; nothing here links its text to errNumber or
                ' result.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errNumber() As Integer
            Get
                ' Reads 0 both for an explicit zero code and for a missing element;
                ' errNumberSpecified tells them apart.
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
                ' Set True by the serializer only when an errNumber element was present in the
                ' reply.
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property result() As Boolean
            Get
                ' A False here with resultSpecified False means the reply had no result element,
                ' not that it reported failure.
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
                ' Check this before treating result as the reply's reported outcome.
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One guest price category, used as the item type of
    ''' ResultValueOfArrayOfHotel_PriceCategoryGuestWzKyX03Q.data. It follows the same pattern of
    ''' value members with Specified companions plus nullable strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_PriceCategoryGuest
        
        ''' <summary>
        ''' Defaults to False; read it together with defaultCategoryFieldSpecified.
        ''' </summary>
        Private defaultCategoryField As Boolean
        
        Private defaultCategoryFieldSpecified As Boolean
        
        Private disabledField As Boolean
        
        Private disabledFieldSpecified As Boolean
        
        ''' <summary>
        ''' The identifier here is exposed as IDNum, not ID, so its element name is IDNum and code
        ''' moving values from Hotel_ServiceType must map between the two.
        ''' </summary>
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private nameField As String
        
        Private noticeField As String
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' Fresh instances write only nil Name and Notice elements until flags are set.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        Public Property DefaultCategory() As Boolean
            Get
                ' Holds False whenever DefaultCategorySpecified is False, so a missing element and
                ' an explicit false look the same here.
                Return Me.defaultCategoryField
            End Get
            Set
                ' Does not mark the value as present; DefaultCategorySpecified must also be set to
                ' True for it to be written.
                Me.defaultCategoryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DefaultCategorySpecified() As Boolean
            Get
                ' Both this flag and DefaultCategory must be set before sending; the serializer
                ' never infers presence from the value.
                Return Me.defaultCategoryFieldSpecified
            End Get
            Set
                Me.defaultCategoryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Disabled() As Boolean
            Get
                Return Me.disabledField
            End Get
            Set
                Me.disabledField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DisabledSpecified() As Boolean
            Get
                Return Me.disabledFieldSpecified
            End Get
            Set
                Me.disabledFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNum() As Long
            Get
                ' 0 when IDNumSpecified is False, so 0 should not be treated as a real key without
                ' checking the flag.
                Return Me.iDNumField
            End Get
            Set
                ' Like every setter in these classes, it neither sets the companion flag nor
                ' validates the value.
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
        Public Property Name() As String
            Get
                ' Nullable element: Nothing comes from a nil element, and an empty string from an
                ' empty one.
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
                ' Passed through untouched; no length or content rules are applied here.
                Return Me.noticeField
            End Get
            Set
                ' Nothing is written back as a nil Notice element rather than left out.
                Me.noticeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply envelope for a guest price-category list, in the same shape as the other
    ''' ResultValueOf… types.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfHotel_PriceCategoryGuestWzKyX03Q
        
        ''' <summary>
        ''' Nothing until the serializer or a caller assigns an array of Hotel_PriceCategoryGuest.
        ''' </summary>
        Private dataField() As Hotel_PriceCategoryGuest
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' Starts with data and description Nothing and both Specified flags False.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_PriceCategoryGuest()
            Get
                ' Guard against both Nothing and a zero-length array before iterating.
                Return Me.dataField
            End Get
            Set
                ' Keeps the array reference given, without copying it.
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
                ' Only meaningful when errNumberSpecified is True; otherwise it is the default 0.
                Return Me.errNumberField
            End Get
            Set
                ' Setting a code without errNumberSpecified = True leaves it out of the serialized
                ' envelope.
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
                ' Read resultSpecified first; False alone may only mean the element was missing.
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
                ' Controls whether result is written at all; the serializer never infers it from
                ' result's value.
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Argument object sent to the service for a price-category query, so on this type the
    ''' Specified flags decide which criteria actually travel. Only Name is nullable, so a default
    ''' instance sends just a nil Name element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_PriceCategoryGuestArg
        
        ''' <summary>
        ''' Defaults to False; sent only when alsoDisabledFieldSpecified is True.
        ''' </summary>
        Private alsoDisabledField As Boolean
        
        Private alsoDisabledFieldSpecified As Boolean
        
        Private nameField As String
        
        ''' <summary>
        ''' Defaults to False, and is likewise sent only when its Specified flag is set.
        ''' </summary>
        Private onlyDefaultCategoryField As Boolean
        
        Private onlyDefaultCategoryFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' With every flag False, neither AlsoDisabled nor OnlyDefaultCategory is in the
            ' request.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        Public Property AlsoDisabled() As Boolean
            Get
                ' Returns the locally stored value even when it will not be sent because
                ' AlsoDisabledSpecified is False.
                Return Me.alsoDisabledField
            End Get
            Set
                ' Example: AlsoDisabled = True with AlsoDisabledSpecified left False writes no
                ' AlsoDisabled element, so the server receives no value for it.
                Me.alsoDisabledField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AlsoDisabledSpecified() As Boolean
            Get
                Return Me.alsoDisabledFieldSpecified
            End Get
            Set
                ' Set True whenever AlsoDisabled should be part of the request, including when
                ' sending an explicit False.
                Me.alsoDisabledFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                ' Nothing is sent as a nil Name element; an empty string is sent as an empty
                ' element, which is a different XML value.
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OnlyDefaultCategory() As Boolean
            Get
                Return Me.onlyDefaultCategoryField
            End Get
            Set
                ' Stored locally only; OnlyDefaultCategorySpecified must also be True for the
                ' value to be sent.
                Me.onlyDefaultCategoryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OnlyDefaultCategorySpecified() As Boolean
            Get
                Return Me.onlyDefaultCategoryFieldSpecified
            End Get
            Set
                ' Set this False to drop OnlyDefaultCategory from the request without clearing its
                ' value.
                Me.onlyDefaultCategoryFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One room-type record, used as the item type of
    ''' ResultValueOfArrayOfHotel_RoomTypeWzKyX03Q.data. It carries two separate identifiers, ID and
    ''' IDNum, counts and prices with their own Specified flags, and a list of room identifiers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_RoomType
        
        ''' <summary>
        ''' Integer day count with no range check; 0 is ambiguous until its Specified flag is read.
        ''' </summary>
        Private changingDays_BedclothesField As Integer
        
        Private changingDays_BedclothesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Independent of the bedclothes interval; each has its own flag, so either can be present
        ''' alone.
        ''' </summary>
        Private changingDays_TowelsField As Integer
        
        Private changingDays_TowelsFieldSpecified As Boolean
        
        ''' <summary>
        ''' ID and IDNum below are unrelated fields with separate flags; nothing here keeps them
        ''' equal.
        ''' </summary>
        Private idField As Long
        
        Private idFieldSpecified As Boolean
        
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private nameField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' Decimal, so fractional bed counts are representable; no rounding is applied here.
        ''' </summary>
        Private numberBedsField As Decimal
        
        Private numberBedsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Separate from numberBedsField with its own flag; the two are never added together in
        ''' this type.
        ''' </summary>
        Private numberExtraBedsField As Decimal
        
        Private numberExtraBedsFieldSpecified As Boolean
        
        ''' <summary>
        ''' The price bounds are stored independently, and nothing here requires Price_From &lt;=
        ''' Price_To.
        ''' </summary>
        Private price_FromField As Decimal
        
        Private price_FromFieldSpecified As Boolean
        
        Private price_ToField As Decimal
        
        Private price_ToFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain text name; no price-level identifier accompanies it in this type.
        ''' </summary>
        Private pricesLevel_NameField As String
        
        ''' <summary>
        ''' Array of Long room identifiers, Nothing by default; it has no Specified flag because
        ''' arrays use nil instead.
        ''' </summary>
        Private roomIDNumListField() As Long
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' A fresh room type writes nil Name, Notice, PricesLevel_Name and RoomIDNumList
            ' elements and no value elements.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        Public Property ChangingDays_Bedclothes() As Integer
            Get
                ' 0 when no element arrived; check ChangingDays_BedclothesSpecified before
                ' treating 0 as a real interval.
                Return Me.changingDays_BedclothesField
            End Get
            Set
                ' Negative or zero values are stored as given.
                Me.changingDays_BedclothesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ChangingDays_BedclothesSpecified() As Boolean
            Get
                Return Me.changingDays_BedclothesFieldSpecified
            End Get
            Set
                Me.changingDays_BedclothesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ChangingDays_Towels() As Integer
            Get
                ' Follows the same presence rule as the bedclothes interval, through
                ' ChangingDays_TowelsSpecified.
                Return Me.changingDays_TowelsField
            End Get
            Set
                Me.changingDays_TowelsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ChangingDays_TowelsSpecified() As Boolean
            Get
                Return Me.changingDays_TowelsFieldSpecified
            End Get
            Set
                Me.changingDays_TowelsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ID() As Long
            Get
                ' The element is named ID; a value set here is sent only if IDSpecified is True.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                Me.idFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNum() As Long
            Get
                ' Read this for the IDNum element; it is not derived from ID.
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
        Public Property NumberBeds() As Decimal
            Get
                ' Example: NumberBeds = 2.5 with NumberBedsSpecified = True is written as 2.5;
                ' with the flag False nothing is written.
                Return Me.numberBedsField
            End Get
            Set
                Me.numberBedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberBedsSpecified() As Boolean
            Get
                Return Me.numberBedsFieldSpecified
            End Get
            Set
                Me.numberBedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumberExtraBeds() As Decimal
            Get
                ' Extra beds are reported separately and are not included in NumberBeds.
                Return Me.numberExtraBedsField
            End Get
            Set
                Me.numberExtraBedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberExtraBedsSpecified() As Boolean
            Get
                Return Me.numberExtraBedsFieldSpecified
            End Get
            Set
                Me.numberExtraBedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Price_From() As Decimal
            Get
                ' Returns 0 when no lower price bound arrived; Price_FromSpecified distinguishes a
                ' real 0.
                Return Me.price_FromField
            End Get
            Set
                ' Stored as given, with no currency handling or sign check.
                Me.price_FromField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_FromSpecified() As Boolean
            Get
                Return Me.price_FromFieldSpecified
            End Get
            Set
                Me.price_FromFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Price_To() As Decimal
            Get
                ' Upper bound, read independently of Price_From.
                Return Me.price_ToField
            End Get
            Set
                ' Accepts any Decimal, including one below Price_From.
                Me.price_ToField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_ToSpecified() As Boolean
            Get
                Return Me.price_ToFieldSpecified
            End Get
            Set
                Me.price_ToFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PricesLevel_Name() As String
            Get
                ' Nothing after a nil element; carried unchanged otherwise.
                Return Me.pricesLevel_NameField
            End Get
            Set
                Me.pricesLevel_NameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)>  _
        Public Property RoomIDNumList() As Long()
            Get
                ' Each item is written as its own element in the serialization-arrays namespace
                ' named on the attribute. Items are non-nullable, which matches Long elements that
                ' cannot be Nothing, while the list as a whole may be nil.
                Return Me.roomIDNumListField
            End Get
            Set
                ' Keeps the caller's array reference; duplicates and ordering are preserved
                ' exactly as given.
                Me.roomIDNumListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply envelope for a room-type list; same fields and presence rules as the other two
    ''' envelopes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfHotel_RoomTypeWzKyX03Q
        
        ''' <summary>
        ''' Nothing until filled with Hotel_RoomType items.
        ''' </summary>
        Private dataField() As Hotel_RoomType
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_RoomType()
            Get
                ' May be Nothing or empty; check both before reading rooms.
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
                ' Reads 0 when absent; use errNumberSpecified to tell an absent code from a zero
                ' code.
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
                ' Its meaning depends on resultSpecified being True.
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
                ' Must be True for result to appear in the serialized envelope.
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Occupancy state of one room on one day, used as the item type of
    ''' Hotel_OccupyInfoHotel_OccupyDay.Rooms. The TypeName with dots gives the XML type its nested
    ''' name, while the class name joins those parts into one flat identifier.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="Hotel_OccupyInfo.Hotel_OccupyDay.Hotel_OccupyDayRoom", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_OccupyInfoHotel_OccupyDayHotel_OccupyDayRoom
        
        ''' <summary>
        ''' The three state flags here are independent Booleans with their own Specified flags;
        ''' nothing in this type makes them mutually exclusive.
        ''' </summary>
        Private isAccommondationField As Boolean
        
        Private isAccommondationFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to False, and when read it means something only with isFreeFieldSpecified True.
        ''' </summary>
        Private isFreeField As Boolean
        
        Private isFreeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to False, with the same presence rule as the other state flags.
        ''' </summary>
        Private isReservationField As Boolean
        
        Private isReservationFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long room key, 0 by default; its presence is tracked by roomIDNumFieldSpecified.
        ''' </summary>
        Private roomIDNumField As Long
        
        Private roomIDNumFieldSpecified As Boolean
        
        Private roomNameField As String
        
        ''' <summary>
        ''' Held as a string, not a number, so leading zeros or letters survive serialization.
        ''' </summary>
        Private roomNumberField As String
        
        ''' <summary>
        ''' Refers to a room type by its numeric key; nothing here looks that key up.
        ''' </summary>
        Private roomTypeIDNumField As Long
        
        Private roomTypeIDNumFieldSpecified As Boolean
        
        Private roomTypeNameField As String
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' Fields start empty: strings Nothing, numbers 0, flags False.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        Public Property IsAccommondation() As Boolean
            Get
                ' False when the element was missing, as well as when the server sent false.
                Return Me.isAccommondationField
            End Get
            Set
                Me.isAccommondationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsAccommondationSpecified() As Boolean
            Get
                Return Me.isAccommondationFieldSpecified
            End Get
            Set
                Me.isAccommondationFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsFree() As Boolean
            Get
                ' Check IsFreeSpecified first; an absent element also reads as False.
                Return Me.isFreeField
            End Get
            Set
                Me.isFreeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsFreeSpecified() As Boolean
            Get
                Return Me.isFreeFieldSpecified
            End Get
            Set
                Me.isFreeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsReservation() As Boolean
            Get
                ' Its value is independent of IsFree and IsAccommondation, with no cross-check
                ' between them.
                Return Me.isReservationField
            End Get
            Set
                Me.isReservationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsReservationSpecified() As Boolean
            Get
                Return Me.isReservationFieldSpecified
            End Get
            Set
                Me.isReservationFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RoomIDNum() As Long
            Get
                ' 0 when absent; RoomIDNumSpecified tells which case applies.
                Return Me.roomIDNumField
            End Get
            Set
                Me.roomIDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RoomIDNumSpecified() As Boolean
            Get
                Return Me.roomIDNumFieldSpecified
            End Get
            Set
                Me.roomIDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RoomName() As String
            Get
                ' Nullable text; Nothing after a nil element.
                Return Me.roomNameField
            End Get
            Set
                Me.roomNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RoomNumber() As String
            Get
                ' Returned as text exactly as received, with no numeric parsing.
                Return Me.roomNumberField
            End Get
            Set
                Me.roomNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RoomTypeIDNum() As Long
            Get
                ' Only meaningful with RoomTypeIDNumSpecified True.
                Return Me.roomTypeIDNumField
            End Get
            Set
                Me.roomTypeIDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RoomTypeIDNumSpecified() As Boolean
            Get
                Return Me.roomTypeIDNumFieldSpecified
            End Get
            Set
                Me.roomTypeIDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RoomTypeName() As String
            Get
                ' Text name carried alongside RoomTypeIDNum, with no consistency check between the
                ' two.
                Return Me.roomTypeNameField
            End Get
            Set
                Me.roomTypeNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Per-room-type occupancy counts for one day, used as the item type of
    ''' Hotel_OccupyInfoHotel_OccupyDay.RoomTypes. It has the same counter members as the day
    ''' itself, plus room-type identification.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="Hotel_OccupyInfo.Hotel_OccupyDay.Hotel_OccupyDayRoomType", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_OccupyInfoHotel_OccupyDayHotel_OccupyDayRoomType
        
        ''' <summary>
        ''' Integer count, 0 by default; free and total figures for beds and extra beds are stored
        ''' separately.
        ''' </summary>
        Private person_Free_BedsField As Integer
        
        Private person_Free_BedsFieldSpecified As Boolean
        
        Private person_Free_ExtraBedsField As Integer
        
        Private person_Free_ExtraBedsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Total capacity value; nothing here derives the free counts from it or checks free &lt;=
        ''' total.
        ''' </summary>
        Private person_TotalCapacity_BedsField As Integer
        
        Private person_TotalCapacity_BedsFieldSpecified As Boolean
        
        Private person_TotalCapacity_ExtraBedsField As Integer
        
        Private person_TotalCapacity_ExtraBedsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long key of the room type these counts belong to.
        ''' </summary>
        Private roomTypeIDNumField As Long
        
        Private roomTypeIDNumFieldSpecified As Boolean
        
        Private roomTypeNameField As String
        
        ''' <summary>
        ''' Room counts for accommodation, free and reservation, each with its own flag; nothing
        ''' requires them to add up to any total.
        ''' </summary>
        Private room_AccommondationField As Integer
        
        Private room_AccommondationFieldSpecified As Boolean
        
        Private room_FreeField As Integer
        
        Private room_FreeFieldSpecified As Boolean
        
        Private room_ReservationField As Integer
        
        Private room_ReservationFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' All counters start at 0 with their flags False, so a fresh instance writes only a
            ' nil RoomTypeName.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        Public Property Person_Free_Beds() As Integer
            Get
                ' Returns 0 for both an explicit zero and an absent element;
                ' Person_Free_BedsSpecified decides.
                Return Me.person_Free_BedsField
            End Get
            Set
                Me.person_Free_BedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Person_Free_BedsSpecified() As Boolean
            Get
                Return Me.person_Free_BedsFieldSpecified
            End Get
            Set
                Me.person_Free_BedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Person_Free_ExtraBeds() As Integer
            Get
                ' Read separately from Person_Free_Beds; the two are not summed here.
                Return Me.person_Free_ExtraBedsField
            End Get
            Set
                Me.person_Free_ExtraBedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Person_Free_ExtraBedsSpecified() As Boolean
            Get
                Return Me.person_Free_ExtraBedsFieldSpecified
            End Get
            Set
                Me.person_Free_ExtraBedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Person_TotalCapacity_Beds() As Integer
            Get
                ' Capacity value passed through unchanged, with no relation enforced to the free
                ' counts.
                Return Me.person_TotalCapacity_BedsField
            End Get
            Set
                Me.person_TotalCapacity_BedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Person_TotalCapacity_BedsSpecified() As Boolean
            Get
                Return Me.person_TotalCapacity_BedsFieldSpecified
            End Get
            Set
                Me.person_TotalCapacity_BedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Person_TotalCapacity_ExtraBeds() As Integer
            Get
                Return Me.person_TotalCapacity_ExtraBedsField
            End Get
            Set
                Me.person_TotalCapacity_ExtraBedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Person_TotalCapacity_ExtraBedsSpecified() As Boolean
            Get
                Return Me.person_TotalCapacity_ExtraBedsFieldSpecified
            End Get
            Set
                Me.person_TotalCapacity_ExtraBedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RoomTypeIDNum() As Long
            Get
                ' Presence is tracked by RoomTypeIDNumSpecified, as elsewhere.
                Return Me.roomTypeIDNumField
            End Get
            Set
                Me.roomTypeIDNumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RoomTypeIDNumSpecified() As Boolean
            Get
                Return Me.roomTypeIDNumFieldSpecified
            End Get
            Set
                Me.roomTypeIDNumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RoomTypeName() As String
            Get
                Return Me.roomTypeNameField
            End Get
            Set
                Me.roomTypeNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Room_Accommondation() As Integer
            Get
                ' Integer room count; 0 when absent.
                Return Me.room_AccommondationField
            End Get
            Set
                Me.room_AccommondationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_AccommondationSpecified() As Boolean
            Get
                Return Me.room_AccommondationFieldSpecified
            End Get
            Set
                Me.room_AccommondationFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Room_Free() As Integer
            Get
                ' Read with Room_FreeSpecified to tell a real zero from a missing element.
                Return Me.room_FreeField
            End Get
            Set
                Me.room_FreeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_FreeSpecified() As Boolean
            Get
                Return Me.room_FreeFieldSpecified
            End Get
            Set
                Me.room_FreeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Room_Reservation() As Integer
            Get
                ' Carried as received; nothing here compares it with Room_Free or
                ' Room_Accommondation.
                Return Me.room_ReservationField
            End Get
            Set
                Me.room_ReservationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_ReservationSpecified() As Boolean
            Get
                Return Me.room_ReservationFieldSpecified
            End Get
            Set
                ' Must be True for Room_Reservation to be written on output.
                Me.room_ReservationFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Occupancy summary for one day, used as the item type of Hotel_OccupyInfo.OccupyDays. It
    ''' carries day-level counters plus nested RoomTypes and Rooms arrays; nothing here checks the
    ''' day totals against those arrays.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(TypeName:="Hotel_OccupyInfo.Hotel_OccupyDay", [Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_OccupyInfoHotel_OccupyDay
        
        ''' <summary>
        ''' The day is held as a string, so no date parsing, time zone or format check happens
        ''' during serialization.
        ''' </summary>
        Private dateField As String
        
        ''' <summary>
        ''' Day-level counters mirror those on the per-room-type entries, each with its own
        ''' Specified flag.
        ''' </summary>
        Private person_Free_BedsField As Integer
        
        Private person_Free_BedsFieldSpecified As Boolean
        
        Private person_Free_ExtraBedsField As Integer
        
        Private person_Free_ExtraBedsFieldSpecified As Boolean
        
        Private person_TotalCapacity_BedsField As Integer
        
        Private person_TotalCapacity_BedsFieldSpecified As Boolean
        
        Private person_TotalCapacity_ExtraBedsField As Integer
        
        Private person_TotalCapacity_ExtraBedsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing by default; filled with one entry per RoomTypes item element read.
        ''' </summary>
        Private roomTypesField() As Hotel_OccupyInfoHotel_OccupyDayHotel_OccupyDayRoomType
        
        Private room_AccommondationField As Integer
        
        Private room_AccommondationFieldSpecified As Boolean
        
        Private room_FreeField As Integer
        
        Private room_FreeFieldSpecified As Boolean
        
        Private room_ReservationField As Integer
        
        Private room_ReservationFieldSpecified As Boolean
        
        ''' <summary>
        ''' Declared last because "Rooms" sorts after "Room_" in ordinal order, keeping member order
        ''' aligned with element order.
        ''' </summary>
        Private roomsField() As Hotel_OccupyInfoHotel_OccupyDayHotel_OccupyDayRoom
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' Both nested arrays and the Date string start as Nothing and are written as nil
            ' elements until assigned.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property [Date]() As String
            Get
                ' [Date] is bracketed because Date is a Visual Basic keyword; the XML element is
                ' still named Date.
                Return Me.dateField
            End Get
            Set
                ' Any string is accepted, including Nothing, which is written as nil.
                Me.dateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Person_Free_Beds() As Integer
            Get
                ' 0 when absent; check Person_Free_BedsSpecified first.
                Return Me.person_Free_BedsField
            End Get
            Set
                Me.person_Free_BedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Person_Free_BedsSpecified() As Boolean
            Get
                Return Me.person_Free_BedsFieldSpecified
            End Get
            Set
                Me.person_Free_BedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Person_Free_ExtraBeds() As Integer
            Get
                Return Me.person_Free_ExtraBedsField
            End Get
            Set
                Me.person_Free_ExtraBedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Person_Free_ExtraBedsSpecified() As Boolean
            Get
                Return Me.person_Free_ExtraBedsFieldSpecified
            End Get
            Set
                Me.person_Free_ExtraBedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Person_TotalCapacity_Beds() As Integer
            Get
                ' Day-level capacity, passed through as received.
                Return Me.person_TotalCapacity_BedsField
            End Get
            Set
                Me.person_TotalCapacity_BedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Person_TotalCapacity_BedsSpecified() As Boolean
            Get
                Return Me.person_TotalCapacity_BedsFieldSpecified
            End Get
            Set
                Me.person_TotalCapacity_BedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Person_TotalCapacity_ExtraBeds() As Integer
            Get
                Return Me.person_TotalCapacity_ExtraBedsField
            End Get
            Set
                Me.person_TotalCapacity_ExtraBedsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Person_TotalCapacity_ExtraBedsSpecified() As Boolean
            Get
                Return Me.person_TotalCapacity_ExtraBedsFieldSpecified
            End Get
            Set
                Me.person_TotalCapacity_ExtraBedsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property RoomTypes() As Hotel_OccupyInfoHotel_OccupyDayHotel_OccupyDayRoomType()
            Get
                ' May be Nothing or empty; check both before iterating the room types.
                Return Me.roomTypesField
            End Get
            Set
                ' Stores the caller's array reference without copying it.
                Me.roomTypesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Room_Accommondation() As Integer
            Get
                Return Me.room_AccommondationField
            End Get
            Set
                Me.room_AccommondationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_AccommondationSpecified() As Boolean
            Get
                Return Me.room_AccommondationFieldSpecified
            End Get
            Set
                Me.room_AccommondationFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Room_Free() As Integer
            Get
                ' Day-level free-room count, independent of the per-room-type Room_Free values.
                Return Me.room_FreeField
            End Get
            Set
                Me.room_FreeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_FreeSpecified() As Boolean
            Get
                Return Me.room_FreeFieldSpecified
            End Get
            Set
                Me.room_FreeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Room_Reservation() As Integer
            Get
                ' Valid only when Room_ReservationSpecified is True.
                Return Me.room_ReservationField
            End Get
            Set
                Me.room_ReservationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_ReservationSpecified() As Boolean
            Get
                Return Me.room_ReservationFieldSpecified
            End Get
            Set
                Me.room_ReservationFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Rooms() As Hotel_OccupyInfoHotel_OccupyDayHotel_OccupyDayRoom()
            Get
                ' May be Nothing or empty; each entry describes a single room's state on this day.
                Return Me.roomsField
            End Get
            Set
                ' Keeps the assigned array reference, so the order and any duplicates are
                ' preserved.
                Me.roomsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of an occupancy report: an array of day entries plus one overall occupancy figure.
    ''' Readers walk OccupyDays, then each day's RoomTypes or Rooms.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_OccupyInfo
        
        ''' <summary>
        ''' Nothing until assigned or read; days stay in the order their elements appear.
        ''' </summary>
        Private occupyDaysField() As Hotel_OccupyInfoHotel_OccupyDay
        
        ''' <summary>
        ''' Decimal occupancy figure; its scale is not defined here, and it is not computed from the
        ''' day entries.
        ''' </summary>
        Private room_Occupy_PercentoField As Decimal
        
        Private room_Occupy_PercentoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' A fresh report writes a nil OccupyDays element and no occupancy figure.
            MyBase.New()
        End Sub
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property OccupyDays() As Hotel_OccupyInfoHotel_OccupyDay()
            Get
                ' Check for both Nothing and an empty array before reading days.
                Return Me.occupyDaysField
            End Get
            Set
                Me.occupyDaysField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Room_Occupy_Percento() As Decimal
            Get
                ' Returns 0 when the element was absent; Room_Occupy_PercentoSpecified tells this
                ' apart from a real 0.
                Return Me.room_Occupy_PercentoField
            End Get
            Set
                ' Stored as given, with no bounds check on the figure.
                Me.room_Occupy_PercentoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_Occupy_PercentoSpecified() As Boolean
            Get
                ' Set True by the serializer only when the occupancy element was present.
                Return Me.room_Occupy_PercentoFieldSpecified
            End Get
            Set
                ' Must be True for Room_Occupy_Percento to be serialized.
                Me.room_Occupy_PercentoFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
