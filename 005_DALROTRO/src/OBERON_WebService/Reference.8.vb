' Declares plain classes that XmlSerializer maps to and from the XML messages of a web service:
' request arguments (an occupancy date range with room names, a guest list to store, an
' accommodation-guest query) and response shapes (two result wrappers, guest details, reservation
' rooms and prices). Each class only pairs private backing fields with get/set properties and
' holds no logic, so the serializer reads and writes the public properties by reflection. Each
' value-type property is paired with an XmlIgnore'd ...Specified Boolean that decides whether its
' element is written at all, so callers must set that flag or the value is silently dropped.
' Reference-type properties are marked nullable, so Nothing travels as an explicit nil element
' rather than being left out. Hotel_Guest_Accommodation extends Hotel_Guest and is registered on
' it, so either class can fill a slot typed as a guest.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService

    ''' <summary>
    ''' The XmlType namespace qualifies every element this type writes and every element it accepts
    ''' on reading, so changing it would stop incoming responses from binding to these properties.
    ''' DebuggerStepThrough makes the debugger step over the trivial accessors, and
    ''' DesignerCategory("code") opens the file as code rather than in a designer. This wrapper
    ''' pairs a single payload in data with result, errNumber and description; nothing here links
    ''' those members, so callers must read the flags themselves.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ResultValueOfHotel_OccupyInfoWzKyX03Q
        
        ''' <summary>
        ''' A single Hotel_OccupyInfo, unlike the array-typed wrapper further down; it stays Nothing
        ''' when the response carries a nil or absent data element.
        ''' </summary>
        Private dataField As Hotel_OccupyInfo
        
        Private descriptionField As String
        
        ''' <summary>
        ''' An Integer, so an errNumber in the XML beyond the Int32 range makes deserialization
        ''' throw rather than wrap around.
        ''' </summary>
        Private errNumberField As Integer
        
        ''' <summary>
        ''' On reading, the serializer sets this True only when an errNumber element is present;
        ''' when the element is absent, errNumber stays 0 and this stays False, so the flag is the
        ''' only way to tell a sent 0 from no value.
        ''' </summary>
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' With IsNullable a Nothing payload is written as an empty element marked xsi:nil="true"
        ''' instead of being omitted, and a nil element read back yields Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_OccupyInfo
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
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself off the wire; the serializer recognises the Name plus
        ''' "Specified" pattern and consults it, so with the flag False errNumber is not written
        ''' even when it holds, say, 42.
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
        ''' Written only when resultSpecified is True; a response without a result element reads as
        ''' False, exactly like an explicit false, unless resultSpecified is checked.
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
    ''' Request argument holding a date range and a list of room names. The dates are plain strings,
    ''' so nothing here parses them, checks their format or checks that DateFrom comes before
    ''' DateTo; the text goes out exactly as set.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Hotel_OccupyArg
        
        Private dateFromField As String
        
        Private dateToField As String
        
        Private roomObjectNamesField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateFrom() As String
            Get
                Return Me.dateFromField
            End Get
            Set
                Me.dateFromField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTo() As String
            Get
                Return Me.dateToField
            End Get
            Set
                Me.dateToField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray wraps the items in one RoomObjectNames element and XmlArrayItem places each
        ''' item, written as a string element, in the data contract arrays namespace. For example
        ''' {"A","B"} gives a wrapper with two string children, an empty array gives an empty
        ''' wrapper, and Nothing gives a nil wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
         System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
        Public Property RoomObjectNames() As String()
            Get
                Return Me.roomObjectNamesField
            End Get
            Set
                Me.roomObjectNamesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request argument carrying a GUID string, an array of guests and a parent id and type. The
    ''' parent id and type reach the XML only when their Specified flags are True, so setting
    ''' IDNumParent alone sends nothing for it.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Hotel_GuestsSetArg
        
        Private gUIDField As String
        
        ''' <summary>
        ''' Typed as the base guest class; because Hotel_Guest registers Hotel_Guest_Accommodation
        ''' through XmlInclude, entries may be of either class, and a derived entry is written with
        ''' an xsi:type attribute naming its type.
        ''' </summary>
        Private guestsField() As Hotel_Guest
        
        ''' <summary>
        ''' A Long, while Hotel_Guest.IDNum is an Integer; copying a guest id in here widens without
        ''' loss, but a value above 2,147,483,647 cannot be copied back into an IDNum.
        ''' </summary>
        Private iDNumParentField As Long
        
        Private iDNumParentFieldSpecified As Boolean
        
        ''' <summary>
        ''' Sent only when ParentTypeSpecified is True; on reading, enum values travel as member
        ''' names, so a text matching no member of Hotel_GuestsSetArgenm_ParentType makes
        ''' deserialization throw.
        ''' </summary>
        Private parentTypeField As Hotel_GuestsSetArgenm_ParentType
        
        Private parentTypeFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GUID() As String
            Get
                Return Me.gUIDField
            End Get
            Set
                Me.gUIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Guests() As Hotel_Guest()
            Get
                Return Me.guestsField
            End Get
            Set
                Me.guestsField = value
            End Set
        End Property
        
        Public Property IDNumParent() As Long
            Get
                Return Me.iDNumParentField
            End Get
            Set
                Me.iDNumParentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumParentSpecified() As Boolean
            Get
                Return Me.iDNumParentFieldSpecified
            End Get
            Set
                Me.iDNumParentFieldSpecified = value
            End Set
        End Property
        
        Public Property ParentType() As Hotel_GuestsSetArgenm_ParentType
            Get
                Return Me.parentTypeField
            End Get
            Set
                Me.parentTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ParentTypeSpecified() As Boolean
            Get
                Return Me.parentTypeFieldSpecified
            End Get
            Set
                Me.parentTypeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' XmlInclude tells the serializer about the derived accommodation class up front; without it,
    ''' writing a Hotel_Guest_Accommodation through a member typed Hotel_Guest fails because the
    ''' type is not expected. The class has 24 string properties and one Integer, IDNum.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Hotel_Guest_Accommodation)),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Hotel_Guest
        
        Private address_CityField As String
        
        Private address_CountryField As String
        
        Private address_CountryISOField As String
        
        Private address_PostalCodeField As String
        
        Private address_StreetField As String
        
        ''' <summary>
        ''' A string rather than a date type, so no conversion or validation happens on either side
        ''' of serialization here.
        ''' </summary>
        Private dateOfBirthField As String
        
        Private documentIdentificationNumberField As String
        
        Private emailField As String
        
        Private familyNameField As String
        
        Private iDNumField As Integer
        
        Private iDNumFieldSpecified As Boolean
        
        Private loyaltyCardNumberField As String
        
        Private nameField As String
        
        Private nationalityField As String
        
        Private nationalityISOField As String
        
        Private noticeField As String
        
        Private phoneNumberField As String
        
        Private placeOfBirthField As String
        
        Private roomNameField As String
        
        Private roomNumberField As String
        
        Private titleField As String
        
        Private visa_Date_ValidFromField As String
        
        Private visa_Date_ValidToField As String
        
        Private visa_IssuerField As String
        
        Private visa_NumberField As String
        
        Private visa_TypeField As String
        
        ''' <summary>
        ''' Every string property in this class is nullable, so a guest with only Name set still
        ''' writes the other 23 strings as nil elements, while IDNum is written only if
        ''' IDNumSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_City() As String
            Get
                Return Me.address_CityField
            End Get
            Set
                Me.address_CityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_Country() As String
            Get
                Return Me.address_CountryField
            End Get
            Set
                Me.address_CountryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Address_Country and Address_CountryISO are stored independently; nothing here keeps the
        ''' name and the code consistent with each other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_CountryISO() As String
            Get
                Return Me.address_CountryISOField
            End Get
            Set
                Me.address_CountryISOField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_PostalCode() As String
            Get
                Return Me.address_PostalCodeField
            End Get
            Set
                Me.address_PostalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_Street() As String
            Get
                Return Me.address_StreetField
            End Get
            Set
                Me.address_StreetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateOfBirth() As String
            Get
                Return Me.dateOfBirthField
            End Get
            Set
                Me.dateOfBirthField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentIdentificationNumber() As String
            Get
                Return Me.documentIdentificationNumberField
            End Get
            Set
                Me.documentIdentificationNumberField = value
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
        Public Property FamilyName() As String
            Get
                Return Me.familyNameField
            End Get
            Set
                Me.familyNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only value-type member of the guest; a new guest with IDNum 0 and IDNumSpecified
        ''' False sends no IDNum element at all.
        ''' </summary>
        Public Property IDNum() As Integer
            Get
                Return Me.iDNumField
            End Get
            Set
                Me.iDNumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set True by the serializer when an IDNum element was read, so a received guest with
        ''' IDNum 0 can be told apart from one sent without an id.
        ''' </summary>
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
        Public Property LoyaltyCardNumber() As String
            Get
                Return Me.loyaltyCardNumberField
            End Get
            Set
                Me.loyaltyCardNumberField = value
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
        Public Property Nationality() As String
            Get
                Return Me.nationalityField
            End Get
            Set
                Me.nationalityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the address pair, Nationality and NationalityISO are separate free-text values with
        ''' no cross-check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NationalityISO() As String
            Get
                Return Me.nationalityISOField
            End Get
            Set
                Me.nationalityISOField = value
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
        Public Property PhoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PlaceOfBirth() As String
            Get
                Return Me.placeOfBirthField
            End Get
            Set
                Me.placeOfBirthField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RoomName() As String
            Get
                Return Me.roomNameField
            End Get
            Set
                Me.roomNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RoomNumber() As String
            Get
                Return Me.roomNumberField
            End Get
            Set
                Me.roomNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The visa validity bounds are strings, so nothing here checks their format or that
        ''' ValidFrom is not after ValidTo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Visa_Date_ValidFrom() As String
            Get
                Return Me.visa_Date_ValidFromField
            End Get
            Set
                Me.visa_Date_ValidFromField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Visa_Date_ValidTo() As String
            Get
                Return Me.visa_Date_ValidToField
            End Get
            Set
                Me.visa_Date_ValidToField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Visa_Issuer() As String
            Get
                Return Me.visa_IssuerField
            End Get
            Set
                Me.visa_IssuerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Visa_Number() As String
            Get
                Return Me.visa_NumberField
            End Get
            Set
                Me.visa_NumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Visa_Type() As String
            Get
                Return Me.visa_TypeField
            End Get
            Set
                Me.visa_TypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inherits all 25 guest properties and adds arrival and departure; when it sits in a slot
    ''' typed Hotel_Guest, the xsi:type attribute is what lets the reader rebuild this class instead
    ''' of the base.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Hotel_Guest_Accommodation
        Inherits Hotel_Guest
        
        ''' <summary>
        ''' Arrival and departure are strings, not DateTime values; no parsing or ordering check
        ''' between them happens here.
        ''' </summary>
        Private dateTimeArrivalField As String
        
        Private dateTimeDepartureField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeArrival() As String
            Get
                Return Me.dateTimeArrivalField
            End Get
            Set
                Me.dateTimeArrivalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeDeparture() As String
            Get
                Return Me.dateTimeDepartureField
            End Get
            Set
                Me.dateTimeDepartureField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same wrapper shape as the single-payload result above, but data holds an array of
    ''' accommodation guests; result, errNumber and description follow the same Specified and nil
    ''' rules.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ResultValueOfArrayOfHotel_Guest_AccommodationWzKyX03Q
        
        Private dataField() As Hotel_Guest_Accommodation
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' XmlArray writes data as one wrapper element with one child per guest; a nil wrapper
        ''' reads back as Nothing and an empty wrapper as a zero-length array, so callers must
        ''' handle both before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_Guest_Accommodation()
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
    ''' Query argument made of a company branch, a date mode and an end date; unlike Hotel_OccupyArg
    ''' it has no start date, and its date is again an unparsed string.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Hotel_AccommodationGuestsArg
        
        Private companyBranchField As String
        
        Private dateModeField As enm_DateMode
        
        Private dateModeFieldSpecified As Boolean
        
        Private dateToField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CompanyBranch() As String
            Get
                Return Me.companyBranchField
            End Get
            Set
                Me.companyBranchField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Until set, this holds the zero value of enm_DateMode; it reaches the XML only when
        ''' DateModeSpecified is True, regardless of the value held.
        ''' </summary>
        Public Property DateMode() As enm_DateMode
            Get
                Return Me.dateModeField
            End Get
            Set
                Me.dateModeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set True alongside DateMode, otherwise the chosen mode is silently dropped from
        ''' the request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateModeSpecified() As Boolean
            Get
                Return Me.dateModeFieldSpecified
            End Get
            Set
                Me.dateModeFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTo() As String
            Get
                Return Me.dateToField
            End Get
            Set
                Me.dateToField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One reserved room: a Long id, names, occupant counts, children's ages and a notice. The
    ''' three value-type members each carry their own Specified flag.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Hotel_Reservation_RoomInfo
        
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private nameField As String
        
        ''' <summary>
        ''' Adults and children are separate Integers with their own flags, so either count can be
        ''' left out entirely; nothing ties Reservation_Children to the length of
        ''' Reservation_ChildrenAge.
        ''' </summary>
        Private reservation_AdultsField As Integer
        
        Private reservation_AdultsFieldSpecified As Boolean
        
        Private reservation_ChildrenField As Integer
        
        Private reservation_ChildrenFieldSpecified As Boolean
        
        Private reservation_ChildrenAgeField() As Byte
        
        Private reservation_NoticeField As String
        
        Private roomNumberField As String
        
        Private roomTypeNameField As String
        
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
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property Reservation_Adults() As Integer
            Get
                Return Me.reservation_AdultsField
            End Get
            Set
                Me.reservation_AdultsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Reservation_AdultsSpecified() As Boolean
            Get
                Return Me.reservation_AdultsFieldSpecified
            End Get
            Set
                Me.reservation_AdultsFieldSpecified = value
            End Set
        End Property
        
        Public Property Reservation_Children() As Integer
            Get
                Return Me.reservation_ChildrenField
            End Get
            Set
                Me.reservation_ChildrenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Reservation_ChildrenSpecified() As Boolean
            Get
                Return Me.reservation_ChildrenFieldSpecified
            End Get
            Set
                Me.reservation_ChildrenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary writes the whole Byte array as one base64 text element rather than
        ''' one element per child; for example the bytes {5, 9} become "BQk=". Each entry is a
        ''' single Byte, so it can only hold 0 to 255.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property Reservation_ChildrenAge() As Byte()
            Get
                Return Me.reservation_ChildrenAgeField
            End Get
            Set
                Me.reservation_ChildrenAgeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Reservation_Notice() As String
            Get
                Return Me.reservation_NoticeField
            End Get
            Set
                Me.reservation_NoticeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RoomNumber() As String
            Get
                Return Me.roomNumberField
            End Get
            Set
                Me.roomNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RoomTypeName() As String
            Get
                Return Me.roomTypeNameField
            End Get
            Set
                Me.roomTypeNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Availability result for a reservation term: a price breakdown, its price items, the rooms
    ''' involved and a TermIsFree flag. Every Decimal and the Boolean go out only when their
    ''' Specified flags are True.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Hotel_ReservationAvailabilityInfo
        
        Private priceItemsField() As Hotel_ReservationPriceItem
        
        ''' <summary>
        ''' Decimal keeps amounts free of binary floating-point rounding and is written as
        ''' xs:decimal text; a missing element reads as 0 with the Specified flag False.
        ''' </summary>
        Private price_AccommodationField As Decimal
        
        Private price_AccommodationFieldSpecified As Boolean
        
        Private price_FoodField As Decimal
        
        Private price_FoodFieldSpecified As Boolean
        
        Private price_ServicesField As Decimal
        
        Private price_ServicesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as received or set, not computed; parts of 100, 20, 5 and 2 do not make
        ''' Price_Total 127 here, because no property derives from another.
        ''' </summary>
        Private price_TotalField As Decimal
        
        Private price_TotalFieldSpecified As Boolean
        
        Private price_TouristTaxField As Decimal
        
        Private price_TouristTaxFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array of room details, written with one child element per room; the same nil versus
        ''' empty array rule applies as for the price items.
        ''' </summary>
        Private reservationRoomsField() As Hotel_Reservation_RoomInfo
        
        Private termIsFreeField As Boolean
        
        Private termIsFreeFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property PriceItems() As Hotel_ReservationPriceItem()
            Get
                Return Me.priceItemsField
            End Get
            Set
                Me.priceItemsField = value
            End Set
        End Property
        
        Public Property Price_Accommodation() As Decimal
            Get
                Return Me.price_AccommodationField
            End Get
            Set
                Me.price_AccommodationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_AccommodationSpecified() As Boolean
            Get
                Return Me.price_AccommodationFieldSpecified
            End Get
            Set
                Me.price_AccommodationFieldSpecified = value
            End Set
        End Property
        
        Public Property Price_Food() As Decimal
            Get
                Return Me.price_FoodField
            End Get
            Set
                Me.price_FoodField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_FoodSpecified() As Boolean
            Get
                Return Me.price_FoodFieldSpecified
            End Get
            Set
                Me.price_FoodFieldSpecified = value
            End Set
        End Property
        
        Public Property Price_Services() As Decimal
            Get
                Return Me.price_ServicesField
            End Get
            Set
                Me.price_ServicesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_ServicesSpecified() As Boolean
            Get
                Return Me.price_ServicesFieldSpecified
            End Get
            Set
                Me.price_ServicesFieldSpecified = value
            End Set
        End Property
        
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
        
        Public Property Price_TouristTax() As Decimal
            Get
                Return Me.price_TouristTaxField
            End Get
            Set
                Me.price_TouristTaxField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_TouristTaxSpecified() As Boolean
            Get
                Return Me.price_TouristTaxFieldSpecified
            End Get
            Set
                Me.price_TouristTaxFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property ReservationRooms() As Hotel_Reservation_RoomInfo()
            Get
                Return Me.reservationRoomsField
            End Get
            Set
                Me.reservationRoomsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A response without a TermIsFree element reads as False, like an explicit false; only
        ''' TermIsFreeSpecified tells the two apart.
        ''' </summary>
        Public Property TermIsFree() As Boolean
            Get
                Return Me.termIsFreeField
            End Get
            Set
                Me.termIsFreeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TermIsFreeSpecified() As Boolean
            Get
                Return Me.termIsFreeFieldSpecified
            End Get
            Set
                Me.termIsFreeFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
