' Declares the data types that a web service client sends and receives through XmlSerializer:
' hotel reservations and their rooms, reservation lookup and state-change arguments, a
' room-reservation request with pricing switches, a cash-register daily balance history, and open
' bills. Each class is only private fields behind Get/Set properties, with no validation, derived
' values or shared state, so whatever a caller assigns is exactly what gets serialized. Most
' value-type members come with an XmlIgnore'd Specified flag that decides whether the element is
' written at all and, after a read, shows whether it was present. The three ResultValueOf...
' classes wrap a payload in data beside result, errNumber and description, and they repeat that
' layout field by field rather than sharing it through a base class.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") makes Visual Studio open the class as code instead of in a
    ''' designer. XmlType places the type in the data-contract namespace given here. XmlSerializer
    ''' only binds incoming elements in that namespace, so with a different namespace the elements
    ''' would be skipped and every property would keep its default.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_Reservation
        
        ''' <summary>
        ''' The four Address_ parts are independent strings, and nothing checks that they form a
        ''' complete address. Because the properties set IsNullable, a part left as Nothing is
        ''' written as an empty element marked xsi:nil rather than being left out.
        ''' </summary>
        Private address_CityField As String
        
        Private address_CountryField As String
        
        Private address_PostalCodeField As String
        
        Private address_StreetField As String
        
        ''' <summary>
        ''' The count is written only when adultsCountFieldSpecified is True. For example,
        ''' AdultsCount = 2 with AdultsCountSpecified left False writes no AdultsCount element at
        ''' all, so the receiver sees the count as absent, not as 2.
        ''' </summary>
        Private adultsCountField As Integer
        
        Private adultsCountFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps money amounts exact. Because the element is dropped while
        ''' calculated_PriceFieldSpecified is False, a price of 0 reaches the other side only when
        ''' the flag is set explicitly.
        ''' </summary>
        Private calculated_PriceField As Decimal
        
        Private calculated_PriceFieldSpecified As Boolean
        
        ''' <summary>
        ''' ChildrenCount is not tied to the per-room Children values or to the length of any room's
        ''' ChildrenAge. For example, two rooms with Children = 1 each and ChildrenCount = 0 are
        ''' stored and sent as given.
        ''' </summary>
        Private childrenCountField As Integer
        
        Private childrenCountFieldSpecified As Boolean
        
        ''' <summary>
        ''' The three dates are plain strings with no parsing or format check, so any text the
        ''' caller assigns goes out unchanged. Nothing compares arrival with departure or with
        ''' expiration.
        ''' </summary>
        Private dateArrivalField As String
        
        Private dateDepartureField As String
        
        Private dateExpirationField As String
        
        ''' <summary>
        ''' Email and Phone are stored without any format check, and an empty string is sent as an
        ''' empty element, unlike Nothing, which is sent as nil.
        ''' </summary>
        Private emailField As String
        
        ''' <summary>
        ''' Both external-system values are strings sent as given. Hotel_Reservation_Room has its
        ''' own ExternalSystemIdentifier, and no code here links a room's value to its reservation's
        ''' value.
        ''' </summary>
        Private externalSystemIdentifierField As String
        
        Private externalSystemNumberField As String
        
        Private familyNameField As String
        
        ''' <summary>
        ''' gUIDField is a String, not a System.Guid, so no format is enforced and any text survives
        ''' a round trip.
        ''' </summary>
        Private gUIDField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' Nights is stored separately and is not derived from DateArrival and DateDeparture. For
        ''' example, dates three days apart with Nights = 2 are kept exactly as given.
        ''' </summary>
        Private nightsField As Integer
        
        Private nightsFieldSpecified As Boolean
        
        Private noticeField As String
        
        ''' <summary>
        ''' numberField is a String here, unlike the Integer Number of CashregisterOBERON_BillsOpen,
        ''' so leading zeros or letters survive a round trip.
        ''' </summary>
        Private numberField As String
        
        Private otherRecordsField As String
        
        Private partnerNumberField As String
        
        Private partnerNumberContractReservationField As String
        
        Private phoneField As String
        
        ''' <summary>
        ''' priceInAdvanceField is not linked to PaymentAdvancePrice in Hotel_ReservationStateArg;
        ''' each class carries its own figure, and each is written only when its own Specified flag
        ''' is set.
        ''' </summary>
        Private priceInAdvanceField As Decimal
        
        Private priceInAdvanceFieldSpecified As Boolean
        
        Private reservationSourceNameField As String
        
        ''' <summary>
        ''' XmlSerializer writes the enum as its member name. An enum value with no named member,
        ''' such as one made by casting an arbitrary integer, makes serialization throw. The field
        ''' starts at zero and is sent only when reservationStateFieldSpecified is True.
        ''' </summary>
        Private reservationStateField As Reservationenm_ReservationState
        
        Private reservationStateFieldSpecified As Boolean
        
        ''' <summary>
        ''' Byte limits the type code to 0 through 255. Converting a larger number such as 300 to
        ''' Byte throws OverflowException before the setter ever runs.
        ''' </summary>
        Private reservationTypeField As Byte
        
        Private reservationTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Rooms is written as a Rooms wrapper element with one child per Hotel_Reservation_Room.
        ''' Nothing becomes a nil wrapper and an empty array becomes an empty wrapper, so the two
        ''' cases stay distinguishable on the wire.
        ''' </summary>
        Private roomsField() As Hotel_Reservation_Room
        
        Private variableSymbolField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_City() As String
            Get
                ' Every accessor in these classes stores or returns the field directly, with no
                ' trimming, defaulting or null substitution, so a Nothing that is set is read back
                ' as Nothing.
                Return Me.address_CityField
            End Get
            Set
                Me.address_CityField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_Country() As String
            Get
                Return Me.address_CountryField
            End Get
            Set
                Me.address_CountryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_PostalCode() As String
            Get
                Return Me.address_PostalCodeField
            End Get
            Set
                Me.address_PostalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_Street() As String
            Get
                Return Me.address_StreetField
            End Get
            Set
                Me.address_StreetField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AdultsCount() As Integer
            Get
                Return Me.adultsCountField
            End Get
            Set
                ' Assigning AdultsCount does not touch AdultsCountSpecified; callers must set both
                ' for the value to be sent. The same applies to every value property that has a
                ' Specified partner.
                Me.adultsCountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AdultsCountSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself. XmlSerializer consults it
                ' before writing AdultsCount and sets it to True when it reads an AdultsCount
                ' element, so after a response it tells whether the count was actually present.
                Return Me.adultsCountFieldSpecified
            End Get
            Set
                Me.adultsCountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Calculated_Price() As Decimal
            Get
                Return Me.calculated_PriceField
            End Get
            Set
                Me.calculated_PriceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Calculated_PriceSpecified() As Boolean
            Get
                Return Me.calculated_PriceFieldSpecified
            End Get
            Set
                Me.calculated_PriceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ChildrenCount() As Integer
            Get
                Return Me.childrenCountField
            End Get
            Set
                Me.childrenCountField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ChildrenCountSpecified() As Boolean
            Get
                Return Me.childrenCountFieldSpecified
            End Get
            Set
                Me.childrenCountFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateArrival() As String
            Get
                Return Me.dateArrivalField
            End Get
            Set
                Me.dateArrivalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateDeparture() As String
            Get
                Return Me.dateDepartureField
            End Get
            Set
                Me.dateDepartureField = value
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
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExternalSystemIdentifier() As String
            Get
                Return Me.externalSystemIdentifierField
            End Get
            Set
                Me.externalSystemIdentifierField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExternalSystemNumber() As String
            Get
                Return Me.externalSystemNumberField
            End Get
            Set
                Me.externalSystemNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FamilyName() As String
            Get
                Return Me.familyNameField
            End Get
            Set
                Me.familyNameField = value
            End Set
        End Property
        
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
        Public Property Nights() As Integer
            Get
                Return Me.nightsField
            End Get
            Set
                ' The setter accepts any Integer, including zero and negative numbers; no range is
                ' enforced before the value is serialized.
                Me.nightsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NightsSpecified() As Boolean
            Get
                Return Me.nightsFieldSpecified
            End Get
            Set
                Me.nightsFieldSpecified = value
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
        Public Property PartnerNumber() As String
            Get
                Return Me.partnerNumberField
            End Get
            Set
                Me.partnerNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PartnerNumberContractReservation() As String
            Get
                Return Me.partnerNumberContractReservationField
            End Get
            Set
                Me.partnerNumberContractReservationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceInAdvance() As Decimal
            Get
                Return Me.priceInAdvanceField
            End Get
            Set
                Me.priceInAdvanceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceInAdvanceSpecified() As Boolean
            Get
                Return Me.priceInAdvanceFieldSpecified
            End Get
            Set
                Me.priceInAdvanceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ReservationSourceName() As String
            Get
                Return Me.reservationSourceNameField
            End Get
            Set
                Me.reservationSourceNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReservationState() As Reservationenm_ReservationState
            Get
                Return Me.reservationStateField
            End Get
            Set
                ' Setting a new state here leaves ReservationStateSpecified unchanged. A
                ' reservation read with the flag False will not send the newly assigned state
                ' until the flag is set to True.
                Me.reservationStateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReservationStateSpecified() As Boolean
            Get
                Return Me.reservationStateFieldSpecified
            End Get
            Set
                Me.reservationStateFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReservationType() As Byte
            Get
                Return Me.reservationTypeField
            End Get
            Set
                Me.reservationTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReservationTypeSpecified() As Boolean
            Get
                Return Me.reservationTypeFieldSpecified
            End Get
            Set
                Me.reservationTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Rooms() As Hotel_Reservation_Room()
            Get
                ' This returns the array held in the field itself rather than a copy, so changing
                ' an element of the returned array changes this reservation's rooms without any
                ' call to the setter.
                Return Me.roomsField
            End Get
            Set
                Me.roomsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property VariableSymbol() As String
            Get
                Return Me.variableSymbolField
            End Get
            Set
                Me.variableSymbolField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Hotel_Reservation_Room
        
        ''' <summary>
        ''' Each entry of a reservation's Rooms array is one of these objects. Like the parent, it
        ''' holds fields only, and Adults, Children and RoomTypeID are sent only when their
        ''' Specified flags are set.
        ''' </summary>
        Private adultsField As Integer
        
        Private adultsFieldSpecified As Boolean
        
        Private childrenField As Integer
        
        Private childrenFieldSpecified As Boolean
        
        ''' <summary>
        ''' base64Binary makes XmlSerializer write the whole Byte array as one base64 text element
        ''' instead of one element per byte. Each byte holds 0 through 255; for example, ages 4 and
        ''' 9 are the bytes 4 and 9 and are written as "BAk=". Nothing checks that the array length
        ''' equals Children.
        ''' </summary>
        Private childrenAgeField() As Byte
        
        Private externalSystemIdentifierField As String
        
        Private noticeField As String
        
        Private preferredRoomNameField As String
        
        ''' <summary>
        ''' Without roomTypeIDFieldSpecified the RoomTypeID element is left out. RoomTypeName and
        ''' PreferredRoomName are still written, as nil when they are Nothing, because strings carry
        ''' no Specified flag.
        ''' </summary>
        Private roomTypeIDField As Long
        
        Private roomTypeIDFieldSpecified As Boolean
        
        Private roomTypeNameField As String
        
        '''<remarks/>
        Public Property Adults() As Integer
            Get
                ' Adults is per room and independent of the parent's AdultsCount. For example, two
                ' rooms with Adults = 2 each and an AdultsCount of 3 are stored and sent without
                ' any correction.
                Return Me.adultsField
            End Get
            Set
                Me.adultsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AdultsSpecified() As Boolean
            Get
                Return Me.adultsFieldSpecified
            End Get
            Set
                Me.adultsFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Children() As Integer
            Get
                Return Me.childrenField
            End Get
            Set
                Me.childrenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ChildrenSpecified() As Boolean
            Get
                Return Me.childrenFieldSpecified
            End Get
            Set
                Me.childrenFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
        Public Property ChildrenAge() As Byte()
            Get
                Return Me.childrenAgeField
            End Get
            Set
                Me.childrenAgeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExternalSystemIdentifier() As String
            Get
                Return Me.externalSystemIdentifierField
            End Get
            Set
                Me.externalSystemIdentifierField = value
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
        Public Property PreferredRoomName() As String
            Get
                Return Me.preferredRoomNameField
            End Get
            Set
                Me.preferredRoomNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RoomTypeID() As Long
            Get
                Return Me.roomTypeIDField
            End Get
            Set
                Me.roomTypeIDField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RoomTypeIDSpecified() As Boolean
            Get
                Return Me.roomTypeIDFieldSpecified
            End Get
            Set
                Me.roomTypeIDFieldSpecified = value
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
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Hotel_ReservationStateArg
        
        ''' <summary>
        ''' Carries a Long IDNum, a Reservationenm_ReservationState value and four advance-payment
        ''' members. IDNum, the state and the price are each written only with their Specified flags
        ''' set, so an argument built with IDNum = 5 but IDNumSpecified left False sends no IDNum at
        ''' all.
        ''' </summary>
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private paymentAdvanceBillNumberField As String
        
        ''' <summary>
        ''' PaymentAdvanceDate is a plain string like the reservation dates; no parsing or format
        ''' check happens before it is sent.
        ''' </summary>
        Private paymentAdvanceDateField As String
        
        Private paymentAdvanceNoticeField As String
        
        ''' <summary>
        ''' The advance price is a Decimal paired with its own flag. Leaving
        ''' paymentAdvancePriceFieldSpecified False omits the price even when
        ''' PaymentAdvanceBillNumber and PaymentAdvanceNotice are filled in.
        ''' </summary>
        Private paymentAdvancePriceField As Decimal
        
        Private paymentAdvancePriceFieldSpecified As Boolean
        
        Private reservationStateField As Reservationenm_ReservationState
        
        Private reservationStateFieldSpecified As Boolean
        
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
        Public Property PaymentAdvanceBillNumber() As String
            Get
                Return Me.paymentAdvanceBillNumberField
            End Get
            Set
                Me.paymentAdvanceBillNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PaymentAdvanceDate() As String
            Get
                Return Me.paymentAdvanceDateField
            End Get
            Set
                Me.paymentAdvanceDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PaymentAdvanceNotice() As String
            Get
                Return Me.paymentAdvanceNoticeField
            End Get
            Set
                Me.paymentAdvanceNoticeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentAdvancePrice() As Decimal
            Get
                Return Me.paymentAdvancePriceField
            End Get
            Set
                Me.paymentAdvancePriceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PaymentAdvancePriceSpecified() As Boolean
            Get
                Return Me.paymentAdvancePriceFieldSpecified
            End Get
            Set
                Me.paymentAdvancePriceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReservationState() As Reservationenm_ReservationState
            Get
                Return Me.reservationStateField
            End Get
            Set
                Me.reservationStateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReservationStateSpecified() As Boolean
            Get
                Return Me.reservationStateFieldSpecified
            End Get
            Set
                Me.reservationStateFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_RoomReservationArg
        
        ''' <summary>
        ''' Holds a whole Hotel_Reservation together with pricing switches and price items. The
        ''' reservation is kept by reference, so changes made to that object after it is assigned
        ''' still show up when this argument is serialized.
        ''' </summary>
        Private hotelReservationField As Hotel_Reservation
        
        ''' <summary>
        ''' The two Boolean switches need their Specified flags because an unset switch and a False
        ''' switch otherwise look the same. For example, PriceCalculateTouristTax = False with its
        ''' flag set writes false, while the same value without the flag writes nothing.
        ''' </summary>
        Private priceCalculateAccommodationField As Boolean
        
        Private priceCalculateAccommodationFieldSpecified As Boolean
        
        ''' <summary>
        ''' priceCalculateServicesField is a String, not a Boolean, so it has no Specified flag;
        ''' when it is Nothing it is still written, as a nil element.
        ''' </summary>
        Private priceCalculateServicesField As String
        
        Private priceCalculateTouristTaxField As Boolean
        
        Private priceCalculateTouristTaxFieldSpecified As Boolean
        
        Private priceCategoryGuestNameField As String
        
        ''' <summary>
        ''' PriceItems is serialized like Rooms: a wrapper element holding one child per item,
        ''' written as nil when the array is Nothing.
        ''' </summary>
        Private priceItemsField() As Hotel_ReservationPriceItem
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property HotelReservation() As Hotel_Reservation
            Get
                ' This returns Nothing until a reservation is assigned. A Nothing value is sent as
                ' a nil HotelReservation element rather than being dropped.
                Return Me.hotelReservationField
            End Get
            Set
                Me.hotelReservationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceCalculateAccommodation() As Boolean
            Get
                Return Me.priceCalculateAccommodationField
            End Get
            Set
                Me.priceCalculateAccommodationField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceCalculateAccommodationSpecified() As Boolean
            Get
                Return Me.priceCalculateAccommodationFieldSpecified
            End Get
            Set
                Me.priceCalculateAccommodationFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PriceCalculateServices() As String
            Get
                Return Me.priceCalculateServicesField
            End Get
            Set
                Me.priceCalculateServicesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceCalculateTouristTax() As Boolean
            Get
                Return Me.priceCalculateTouristTaxField
            End Get
            Set
                Me.priceCalculateTouristTaxField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceCalculateTouristTaxSpecified() As Boolean
            Get
                Return Me.priceCalculateTouristTaxFieldSpecified
            End Get
            Set
                Me.priceCalculateTouristTaxFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PriceCategoryGuestName() As String
            Get
                Return Me.priceCategoryGuestNameField
            End Get
            Set
                Me.priceCategoryGuestNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property PriceItems() As Hotel_ReservationPriceItem()
            Get
                Return Me.priceItemsField
            End Get
            Set
                Me.priceItemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ResultValueOfHotel_ReservationWzKyX03Q
        
        ''' <summary>
        ''' data carries a reservation, and result, errNumber and description describe the outcome.
        ''' The lowercase property names become the element names, so renaming a property would stop
        ''' the matching element from binding on read.
        ''' </summary>
        Private dataField As Hotel_Reservation
        
        Private descriptionField As String
        
        ''' <summary>
        ''' errNumber reads 0 both when the response said 0 and when the element was missing; only
        ''' errNumberSpecified tells the two apart.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' After a read, result False with resultSpecified False means the element was missing,
        ''' while result False with resultSpecified True means the response said false. Check the
        ''' flag before relying on result.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_Reservation
            Get
                ' This returns Nothing both when the response had no data element and when the
                ' element was nil, so callers must test for Nothing before using the reservation.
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
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Hotel_ReservationArg
        
        ''' <summary>
        ''' findByField has no Specified partner, so it is always written, even when never assigned,
        ''' in which case the enum's zero value goes out. Nothing here checks FindByValue against
        ''' FindBy.
        ''' </summary>
        Private findByField As enm_HotelReservationArgFindByValueType
        
        Private findByValueField As String
        
        '''<remarks/>
        Public Property FindBy() As enm_HotelReservationArgFindByValueType
            Get
                Return Me.findByField
            End Get
            Set
                Me.findByField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FindByValue() As String
            Get
                Return Me.findByValueField
            End Get
            Set
                Me.findByValueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CashRegister_DailyBalanceHistoryItem
        
        ''' <summary>
        ''' Each row has a BalanceDate, a GroupName and seven Decimal amounts, each amount with its
        ''' own Specified flag. No total is computed here, so TurnoverValue is never checked against
        ''' Cash, CreditCard, Stationery or the NoFiscalBill amounts.
        ''' </summary>
        Private balanceDateField As String
        
        Private cashField As Decimal
        
        Private cashFieldSpecified As Boolean
        
        Private creditCardField As Decimal
        
        Private creditCardFieldSpecified As Boolean
        
        Private groupNameField As String
        
        Private noFiscalBill1Field As Decimal
        
        Private noFiscalBill1FieldSpecified As Boolean
        
        Private noFiscalBill2Field As Decimal
        
        Private noFiscalBill2FieldSpecified As Boolean
        
        Private stationeryField As Decimal
        
        Private stationeryFieldSpecified As Boolean
        
        ''' <summary>
        ''' TurnoverValue and TurnoverValueWithoutNoFiscalBill are two separately stored figures.
        ''' The second is not derived anywhere in this code from the first minus NoFiscalBill1 and
        ''' NoFiscalBill2.
        ''' </summary>
        Private turnoverValueField As Decimal
        
        Private turnoverValueFieldSpecified As Boolean
        
        Private turnoverValueWithoutNoFiscalBillField As Decimal
        
        Private turnoverValueWithoutNoFiscalBillFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BalanceDate() As String
            Get
                Return Me.balanceDateField
            End Get
            Set
                Me.balanceDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cash() As Decimal
            Get
                ' When the Cash element was absent, this returns 0 and CashSpecified stays False.
                ' Where absence must differ from zero, sum only the amounts whose flags are True.
                Return Me.cashField
            End Get
            Set
                Me.cashField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CashSpecified() As Boolean
            Get
                Return Me.cashFieldSpecified
            End Get
            Set
                Me.cashFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreditCard() As Decimal
            Get
                Return Me.creditCardField
            End Get
            Set
                Me.creditCardField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreditCardSpecified() As Boolean
            Get
                Return Me.creditCardFieldSpecified
            End Get
            Set
                Me.creditCardFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GroupName() As String
            Get
                Return Me.groupNameField
            End Get
            Set
                Me.groupNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoFiscalBill1() As Decimal
            Get
                Return Me.noFiscalBill1Field
            End Get
            Set
                Me.noFiscalBill1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NoFiscalBill1Specified() As Boolean
            Get
                Return Me.noFiscalBill1FieldSpecified
            End Get
            Set
                Me.noFiscalBill1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoFiscalBill2() As Decimal
            Get
                Return Me.noFiscalBill2Field
            End Get
            Set
                Me.noFiscalBill2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NoFiscalBill2Specified() As Boolean
            Get
                Return Me.noFiscalBill2FieldSpecified
            End Get
            Set
                Me.noFiscalBill2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Stationery() As Decimal
            Get
                Return Me.stationeryField
            End Get
            Set
                Me.stationeryField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StationerySpecified() As Boolean
            Get
                Return Me.stationeryFieldSpecified
            End Get
            Set
                Me.stationeryFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TurnoverValue() As Decimal
            Get
                Return Me.turnoverValueField
            End Get
            Set
                Me.turnoverValueField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TurnoverValueSpecified() As Boolean
            Get
                Return Me.turnoverValueFieldSpecified
            End Get
            Set
                Me.turnoverValueFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TurnoverValueWithoutNoFiscalBill() As Decimal
            Get
                Return Me.turnoverValueWithoutNoFiscalBillField
            End Get
            Set
                Me.turnoverValueWithoutNoFiscalBillField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TurnoverValueWithoutNoFiscalBillSpecified() As Boolean
            Get
                Return Me.turnoverValueWithoutNoFiscalBillFieldSpecified
            End Get
            Set
                Me.turnoverValueWithoutNoFiscalBillFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class CashRegister_DailyBalanceHistory
        
        ''' <summary>
        ''' Holds a single CashRegisterName with its History rows and a StateFromDate to StateToDate
        ''' range. Both dates are plain strings, and nothing checks their order or that each row's
        ''' BalanceDate falls inside the range.
        ''' </summary>
        Private cashRegisterNameField As String
        
        Private historyField() As CashRegister_DailyBalanceHistoryItem
        
        ''' <summary>
        ''' historyTypeField is an enm_TurnoverHistoryType and is written only with
        ''' historyTypeFieldSpecified set; after a read, the flag shows whether the response named a
        ''' type at all.
        ''' </summary>
        Private historyTypeField As enm_TurnoverHistoryType
        
        Private historyTypeFieldSpecified As Boolean
        
        Private stateFromDateField As String
        
        Private stateToDateField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CashRegisterName() As String
            Get
                Return Me.cashRegisterNameField
            End Get
            Set
                Me.cashRegisterNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property History() As CashRegister_DailyBalanceHistoryItem()
            Get
                ' This returns the stored array itself, which is Nothing when the History element
                ' was missing or nil, so iterate it only after a Nothing check.
                Return Me.historyField
            End Get
            Set
                Me.historyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HistoryType() As enm_TurnoverHistoryType
            Get
                Return Me.historyTypeField
            End Get
            Set
                Me.historyTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HistoryTypeSpecified() As Boolean
            Get
                Return Me.historyTypeFieldSpecified
            End Get
            Set
                Me.historyTypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StateFromDate() As String
            Get
                Return Me.stateFromDateField
            End Get
            Set
                Me.stateFromDateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StateToDate() As String
            Get
                Return Me.stateToDateField
            End Get
            Set
                Me.stateToDateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResultValueOfCashRegister_DailyBalanceHistoryWzKyX03Q
        
        ''' <summary>
        ''' The layout matches ResultValueOfHotel_ReservationWzKyX03Q, with the balance history as
        ''' data. The fields are duplicated rather than inherited, so a change to the wrapper shape
        ''' has to be repeated in each ResultValueOf class.
        ''' </summary>
        Private dataField As CashRegister_DailyBalanceHistory
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As CashRegister_DailyBalanceHistory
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
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CashregisterOBERON_BillsOpen
        
        ''' <summary>
        ''' DateTime is a String, not a System.DateTime, so its text passes through unparsed. IDNum,
        ''' Number and TotalPrice are written only with their Specified flags set.
        ''' </summary>
        Private dateTimeField As String
        
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private nameField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' Number is an Integer here, so unlike the String Number of Hotel_Reservation it cannot
        ''' carry letters or leading zeros.
        ''' </summary>
        Private numberField As Integer
        
        Private numberFieldSpecified As Boolean
        
        Private salesPointField As String
        
        Private subBillNameField As String
        
        Private totalPriceField As Decimal
        
        Private totalPriceFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTime() As String
            Get
                Return Me.dateTimeField
            End Get
            Set
                Me.dateTimeField = value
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
        Public Property Number() As Integer
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property NumberSpecified() As Boolean
            Get
                Return Me.numberFieldSpecified
            End Get
            Set
                Me.numberFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SalesPoint() As String
            Get
                Return Me.salesPointField
            End Get
            Set
                Me.salesPointField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SubBillName() As String
            Get
                Return Me.subBillNameField
            End Get
            Set
                Me.subBillNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TotalPrice() As Decimal
            Get
                ' TotalPrice is a stored value; it is not summed from any other member, and it
                ' stays 0 with TotalPriceSpecified False when the element was absent.
                Return Me.totalPriceField
            End Get
            Set
                Me.totalPriceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TotalPriceSpecified() As Boolean
            Get
                Return Me.totalPriceFieldSpecified
            End Get
            Set
                Me.totalPriceFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResultValueOfArrayOfCashregisterOBERON_BillsOpenWzKyX03Q
        
        ''' <summary>
        ''' data is an array here, so XmlArray writes a data wrapper with one
        ''' CashregisterOBERON_BillsOpen child per bill. A Nothing array becomes a nil data element
        ''' and an empty array an empty one, which keeps no bills distinct from no list.
        ''' </summary>
        Private dataField() As CashregisterOBERON_BillsOpen
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As CashregisterOBERON_BillsOpen()
            Get
                ' This returns the stored array itself. Iterating it without a Nothing check
                ' raises NullReferenceException when the response carried a missing or nil data
                ' element.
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
    
End Namespace
