' Defines the data classes that the XmlSerializer maps to and from a web service's message
' elements. They cover room rows for a graphical view, a start and end date pair, room records,
' and service reservations with their service items. Result envelopes carry either an array of
' rows or a single decimal, together with an error number, a description and a success flag. Every
' class is only private backing fields behind public properties that copy values in and out, with
' no checks or conversions. Each value-type member has a Boolean ...Specified companion that
' decides whether its element is written and records whether it was read. Strings and arrays are
' written as nil elements when they hold Nothing.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    ''' <summary>
    ''' Holds one row of room data for the graphical view. The XmlType namespace ties the class to
    ''' the service's data-contract namespace, so the serializer only matches elements in that
    ''' namespace, and changing it breaks reading and writing. DebuggerStepThrough makes the
    ''' debugger step over these plain accessors. DesignerCategory("code") makes the IDE open the
    ''' file in the code editor rather than a designer.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_GraphicalViewRoomsData
        
        ''' <summary>
        ''' Each private field only backs the public property of the same name. The serializer works
        ''' through the public properties, so these field names never reach the wire, and they can
        ''' be renamed without affecting the service.
        ''' </summary>
        Private businessPartnerIdentificationNumberField As String
        
        ''' <summary>
        ''' The string fields start as Nothing. Unless a caller assigns them, each one is written as
        ''' a nil element when the object is sent.
        ''' </summary>
        Private countryField As String
        
        ''' <summary>
        ''' Arrival and departure are carried as plain text exactly as exchanged. Nothing in this
        ''' class parses them, so any caller that needs date values must convert them itself and
        ''' handle Nothing or badly formatted strings.
        ''' </summary>
        Private dateTime_ArrivalField As String
        
        Private dateTime_DepartureField As String
        
        Private eMailField As String
        
        Private externalNumberField As String
        
        Private externalSystemIdentifierField As String
        
        ''' <summary>
        ''' This member has no Specified companion and no XmlElement attribute. Nothing in this
        ''' class suppresses or marks its element, and its element name is taken directly from the
        ''' property name.
        ''' </summary>
        Private graphicalViewColorField As Color
        
        ''' <summary>
        ''' graphicalViewFontBoldField and the flag on the next field work as a pair. Setting
        ''' GraphicalViewFontBold = True while the flag stays False sends no element at all, so the
        ''' service sees the value as absent. After a read, the flag is True only if the element was
        ''' present in the message.
        ''' </summary>
        Private graphicalViewFontBoldField As Boolean
        
        Private graphicalViewFontBoldFieldSpecified As Boolean
        
        Private graphicalViewTextField As String
        
        ''' <summary>
        ''' A Long defaults to 0, which cannot be told apart from a real 0. The companion flag below
        ''' is therefore the only record of whether an IDNum was actually received or is meant to be
        ''' sent.
        ''' </summary>
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Together with its flag, this Boolean has three states: element absent (flag False),
        ''' present and False, and present and True.
        ''' </summary>
        Private isFileRepositoryAttachmentsField As Boolean
        
        Private isFileRepositoryAttachmentsFieldSpecified As Boolean
        
        Private isRoomLockedField As Boolean
        
        Private isRoomLockedFieldSpecified As Boolean
        
        Private noticeField As String
        
        Private phoneField As String
        
        Private reservationNumberField As String
        
        ''' <summary>
        ''' The reservation state rides on its own Specified flag just like the numeric members. An
        ''' instance built in code must set both the value and ReservationStateSpecified, or the
        ''' state is left out of the message.
        ''' </summary>
        Private reservationStateField As Reservationenm_ReservationState
        
        Private reservationStateFieldSpecified As Boolean
        
        Private roomNameField As String
        
        Private roomNumberField As String
        
        Private roomTypeIDNumField As Long
        
        Private roomTypeIDNumFieldSpecified As Boolean
        
        Private roomTypeNameField As String
        
        ''' <summary>
        ''' The four turnover decimals each carry their own flag. If only TurnoverWithVAT_ToPay
        ''' arrives, the other three still read 0D with their flags False. That is different from a
        ''' row where they were sent as 0.
        ''' </summary>
        Private turnoverWithVATField As Decimal
        
        Private turnoverWithVATFieldSpecified As Boolean
        
        Private turnoverWithVAT_OnlyAccommondationField As Decimal
        
        Private turnoverWithVAT_OnlyAccommondationFieldSpecified As Boolean
        
        Private turnoverWithVAT_OnlyAdvanceField As Decimal
        
        Private turnoverWithVAT_OnlyAdvanceFieldSpecified As Boolean
        
        Private turnoverWithVAT_ToPayField As Decimal
        
        Private turnoverWithVAT_ToPayFieldSpecified As Boolean
        
        ''' <summary>
        ''' typeField holds the row type and, like the other value-type members, is written only
        ''' when typeFieldSpecified is True.
        ''' </summary>
        Private typeField As Hotel_GraphicalViewRoomsDataenm_Type
        
        Private typeFieldSpecified As Boolean
        
        ''' <summary>
        ''' The empty constructor leaves every field at its default: strings and arrays Nothing,
        ''' numbers 0, Booleans False. A new instance therefore writes no flagged value element
        ''' until its flag is set, while every string element goes out as nil.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
        End Sub
        
        ''' <summary>
        ''' IsNullable:=true makes a Nothing value serialize as an element marked xsi:nil instead of
        ''' being left out. On reading, a nil element and a missing element both leave the property
        ''' as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BusinessPartnerIdentificationNumber() As String
            Get
                Return Me.businessPartnerIdentificationNumberField
            End Get
            Set
                Me.businessPartnerIdentificationNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Country() As String
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The arrival text is copied in and out unchanged. The serializer treats it as an ordinary
        ''' string, so no date format is enforced on either side of this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTime_Arrival() As String
            Get
                Return Me.dateTime_ArrivalField
            End Get
            Set
                Me.dateTime_ArrivalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTime_Departure() As String
            Get
                Return Me.dateTime_DepartureField
            End Get
            Set
                Me.dateTime_DepartureField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property EMail() As String
            Get
                Return Me.eMailField
            End Get
            Set
                Me.eMailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ExternalNumber and ExternalSystemIdentifier are independent strings. Nothing here
        ''' requires one to be set when the other is.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExternalNumber() As String
            Get
                Return Me.externalNumberField
            End Get
            Set
                Me.externalNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExternalSystemIdentifier() As String
            Get
                Return Me.externalSystemIdentifierField
            End Get
            Set
                Me.externalSystemIdentifierField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no attribute, the element name defaults to GraphicalViewColor. Renaming this
        ''' property would change what the serializer writes and expects.
        ''' </summary>
        Public Property GraphicalViewColor() As Color
            Get
                Return Me.graphicalViewColorField
            End Get
            Set
                Me.graphicalViewColorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter and setter only copy the field. Assigning a value does not set
        ''' GraphicalViewFontBoldSpecified, so the caller must set that flag as a separate step.
        ''' </summary>
        Public Property GraphicalViewFontBold() As Boolean
            Get
                Return Me.graphicalViewFontBoldField
            End Get
            Set
                Me.graphicalViewFontBoldField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it through
        ''' the naming convention PropertyName plus "Specified": it skips GraphicalViewFontBold on
        ''' write while the flag is False and sets the flag to True when that element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GraphicalViewFontBoldSpecified() As Boolean
            Get
                Return Me.graphicalViewFontBoldFieldSpecified
            End Get
            Set
                Me.graphicalViewFontBoldFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property GraphicalViewText() As String
            Get
                Return Me.graphicalViewTextField
            End Get
            Set
                Me.graphicalViewTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: after IDNum = 42 with IDNumSpecified left False, the outgoing message has no
        ''' IDNum element. With IDNumSpecified = True it carries 42. A response without the element
        ''' leaves IDNum at 0 and the flag at False.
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
        ''' Callers reading a response should test IDNumSpecified before trusting IDNum, because a
        ''' value of 0 alone does not show whether the service sent an identifier.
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
        
        Public Property IsFileRepositoryAttachments() As Boolean
            Get
                Return Me.isFileRepositoryAttachmentsField
            End Get
            Set
                Me.isFileRepositoryAttachmentsField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsFileRepositoryAttachmentsSpecified() As Boolean
            Get
                Return Me.isFileRepositoryAttachmentsFieldSpecified
            End Get
            Set
                Me.isFileRepositoryAttachmentsFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading IsRoomLocked alone cannot tell an unlocked room from a row where the element was
        ''' missing. Only IsRoomLockedSpecified makes that distinction.
        ''' </summary>
        Public Property IsRoomLocked() As Boolean
            Get
                Return Me.isRoomLockedField
            End Get
            Set
                Me.isRoomLockedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsRoomLockedSpecified() As Boolean
            Get
                Return Me.isRoomLockedFieldSpecified
            End Get
            Set
                Me.isRoomLockedFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Notice, Phone and the other free-text strings are not length-checked or trimmed here.
        ''' Whatever text arrives is stored unchanged.
        ''' </summary>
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
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ReservationNumber() As String
            Get
                Return Me.reservationNumberField
            End Get
            Set
                Me.reservationNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property's type is shared with other parts of the proxy. The serializer writes its
        ''' value under the element name ReservationState, and only when ReservationStateSpecified
        ''' is True.
        ''' </summary>
        Public Property ReservationState() As Reservationenm_ReservationState
            Get
                Return Me.reservationStateField
            End Get
            Set
                Me.reservationStateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When a response omits the reservation state, this flag stays False and ReservationState
        ''' keeps its default value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReservationStateSpecified() As Boolean
            Get
                Return Me.reservationStateFieldSpecified
            End Get
            Set
                Me.reservationStateFieldSpecified = value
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
        
        ''' <summary>
        ''' RoomTypeIDNum and RoomTypeName travel as separate elements. This class does not check
        ''' that they describe the same room type.
        ''' </summary>
        Public Property RoomTypeIDNum() As Long
            Get
                Return Me.roomTypeIDNumField
            End Get
            Set
                Me.roomTypeIDNumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RoomTypeIDNumSpecified() As Boolean
            Get
                Return Me.roomTypeIDNumFieldSpecified
            End Get
            Set
                Me.roomTypeIDNumFieldSpecified = value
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
        
        ''' <summary>
        ''' Example: a row sent with TurnoverWithVAT 0 reads as 0D with TurnoverWithVATSpecified
        ''' True, while a row without the element reads as 0D with the flag False. Totals built from
        ''' these rows may need to tell the two apart.
        ''' </summary>
        Public Property TurnoverWithVAT() As Decimal
            Get
                Return Me.turnoverWithVATField
            End Get
            Set
                Me.turnoverWithVATField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TurnoverWithVATSpecified() As Boolean
            Get
                Return Me.turnoverWithVATFieldSpecified
            End Get
            Set
                Me.turnoverWithVATFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property name, spelling included, is the XML element name. Correcting the spelling
        ''' here would stop the serializer from matching the service's element.
        ''' </summary>
        Public Property TurnoverWithVAT_OnlyAccommondation() As Decimal
            Get
                Return Me.turnoverWithVAT_OnlyAccommondationField
            End Get
            Set
                Me.turnoverWithVAT_OnlyAccommondationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TurnoverWithVAT_OnlyAccommondationSpecified() As Boolean
            Get
                Return Me.turnoverWithVAT_OnlyAccommondationFieldSpecified
            End Get
            Set
                Me.turnoverWithVAT_OnlyAccommondationFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' This advance amount is a separate Decimal. Nothing in this class keeps it consistent
        ''' with TurnoverWithVAT or TurnoverWithVAT_ToPay.
        ''' </summary>
        Public Property TurnoverWithVAT_OnlyAdvance() As Decimal
            Get
                Return Me.turnoverWithVAT_OnlyAdvanceField
            End Get
            Set
                Me.turnoverWithVAT_OnlyAdvanceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TurnoverWithVAT_OnlyAdvanceSpecified() As Boolean
            Get
                Return Me.turnoverWithVAT_OnlyAdvanceFieldSpecified
            End Get
            Set
                Me.turnoverWithVAT_OnlyAdvanceFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other turnover values, TurnoverWithVAT_ToPay is stored as given. No sum or VAT
        ''' is calculated anywhere in this class.
        ''' </summary>
        Public Property TurnoverWithVAT_ToPay() As Decimal
            Get
                Return Me.turnoverWithVAT_ToPayField
            End Get
            Set
                Me.turnoverWithVAT_ToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TurnoverWithVAT_ToPaySpecified() As Boolean
            Get
                Return Me.turnoverWithVAT_ToPayFieldSpecified
            End Get
            Set
                Me.turnoverWithVAT_ToPayFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets are needed because Type is a Visual Basic keyword. The serializer still
        ''' uses the plain name Type for the element.
        ''' </summary>
        Public Property [Type]() As Hotel_GraphicalViewRoomsDataenm_Type
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' TypeSpecified must be set to True alongside [Type] when a row is built for sending.
        ''' Otherwise the type element is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TypeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps an array of graphical-view rows with status fields. The lower-case property names map
    ''' to lower-case element names, so their capitalisation is part of the wire format and must be
    ''' kept.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ResultValueOfArrayOfHotel_GraphicalViewRoomsDataWzKyX03Q
        
        ''' <summary>
        ''' The array is whatever the serializer built from the response. It is Nothing when the
        ''' data element was nil or missing, and may be empty when the element had no items.
        ''' </summary>
        Private dataField() As Hotel_GraphicalViewRoomsData
        
        Private descriptionField As String
        
        ''' <summary>
        ''' errNumber is an Integer with its own flag. A missing error number therefore reads as 0
        ''' with errNumberSpecified False, which is not the same as an explicit 0 from the service.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' The result flag has three states: absent (resultSpecified False), False and True.
        ''' Checking result alone treats a missing element as False.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
        End Sub
        
        ''' <summary>
        ''' XmlArray makes data a wrapper element whose children use the item type's name, here
        ''' Hotel_GraphicalViewRoomsData. IsNullable lets a Nothing array be written as a nil
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_GraphicalViewRoomsData()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The description string is passed through unchanged. Nothing here links its content to
        ''' errNumber or result.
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
        
        ''' <summary>
        ''' This flag is set by the serializer only when a result element is present in the message.
        ''' Code that builds an envelope must set it itself to send result.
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
    ''' Holds a start date and an end date as two strings. Neither has a Specified flag, so both are
    ''' always written, as nil elements when they are Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Hotel_GraphicalViewRoomsDataCondition
        
        ''' <summary>
        ''' The two dates are independent text values. This class does not check their format or
        ''' that DateEnd falls after DateStart, so any such rule is left to the caller or the
        ''' service.
        ''' </summary>
        Private dateEndField As String
        
        Private dateStartField As String
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
        End Sub
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateEnd() As String
            Get
                Return Me.dateEndField
            End Get
            Set
                Me.dateEndField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateStart() As String
            Get
                Return Me.dateStartField
            End Get
            Set
                Me.dateStartField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the array envelopes, this one's data is a Decimal value type. It therefore needs
    ''' dataSpecified to tell a returned 0 from no data at all.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ResultValueOfdecimal
        
        ''' <summary>
        ''' Example: a response with no data element leaves data at 0D and dataSpecified False. A
        ''' response carrying 0 gives 0D with dataSpecified True.
        ''' </summary>
        Private dataField As Decimal
        
        Private dataFieldSpecified As Boolean
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
        End Sub
        
        ''' <summary>
        ''' data has no XmlElement attribute, so whether it is written depends entirely on
        ''' dataSpecified.
        ''' </summary>
        Public Property data() As Decimal
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property dataSpecified() As Boolean
            Get
                Return Me.dataFieldSpecified
            End Get
            Set
                Me.dataFieldSpecified = value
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
        ''' errNumber here behaves as it does in the array envelopes: read errNumberSpecified first
        ''' to know whether a number was actually received.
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
    ''' Holds one room record. Strings cover names, notes and dates, and each numeric member has its
    ''' own Specified flag.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Hotel_Room
        
        ''' <summary>
        ''' Clean_RegionName, Color and Description are plain strings. Color here is text, unlike
        ''' GraphicalViewColor in the graphical-view row.
        ''' </summary>
        Private clean_RegionNameField As String
        
        Private colorField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' DoorKeyData is stored and passed on exactly as received. This class neither reads nor
        ''' changes its content.
        ''' </summary>
        Private doorKeyDataField As String
        
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' The floor is an Integer whose default is 0. Floor 0 is sent only when
        ''' Location_HotelBuilding_FloorSpecified is True; otherwise the element is left out.
        ''' </summary>
        Private location_HotelBuilding_FloorField As Integer
        
        Private location_HotelBuilding_FloorFieldSpecified As Boolean
        
        Private location_HotelBuilding_NameField As String
        
        Private nameField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' Owner_IDNum and Owner_Notice are separate elements. The notice string is written (as nil
        ''' if Nothing) even when no owner identifier is sent.
        ''' </summary>
        Private owner_IDNumField As Long
        
        Private owner_IDNumFieldSpecified As Boolean
        
        Private owner_NoticeField As String
        
        Private phoneNumberField As String
        
        Private room_GroupField As String
        
        Private room_NumberField As String
        
        ''' <summary>
        ''' Room_Size is a Decimal. An unset size reads as 0 with its flag False, so callers should
        ''' check Room_SizeSpecified before showing or using it.
        ''' </summary>
        Private room_SizeField As Decimal
        
        Private room_SizeFieldSpecified As Boolean
        
        Private room_Type_IDNumField As Long
        
        Private room_Type_IDNumFieldSpecified As Boolean
        
        Private room_Type_NameField As String
        
        Private shortDescriptionField As String
        
        ''' <summary>
        ''' The cleaning state is an integer code whose meanings are not defined here. The class
        ''' stores any Integer it is given or receives, without range checks.
        ''' </summary>
        Private state_CleanField As Integer
        
        Private state_CleanFieldSpecified As Boolean
        
        ''' <summary>
        ''' The date and notice strings for cleaning and repair are kept as text, like the other
        ''' dates in this file. No parsing or ordering between them is enforced.
        ''' </summary>
        Private state_Clean_DateTimeLastChangeField As String
        
        Private state_Clean_NoticeField As String
        
        ''' <summary>
        ''' The small-repair state is another unchecked Integer code. It is written only when
        ''' State_SmallRepairSpecified is True.
        ''' </summary>
        Private state_SmallRepairField As Integer
        
        Private state_SmallRepairFieldSpecified As Boolean
        
        Private state_SmallRepair_DateTimeRepairedField As String
        
        Private state_SmallRepair_DateTimeRequiredField As String
        
        Private state_SmallRepair_NoticeField As String
        
        ''' <summary>
        ''' A new room object has every string Nothing and every flag False. Sending it unchanged
        ''' therefore produces only nil string elements.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
        End Sub
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Clean_RegionName() As String
            Get
                Return Me.clean_RegionNameField
            End Get
            Set
                Me.clean_RegionNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Color() As String
            Get
                Return Me.colorField
            End Get
            Set
                Me.colorField = value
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
        Public Property DoorKeyData() As String
            Get
                Return Me.doorKeyDataField
            End Get
            Set
                Me.doorKeyDataField = value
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
        
        ''' <summary>
        ''' IDNumSpecified is filled in by the serializer when a room's IDNum element is read. It
        ''' must be set by hand when a room is built in code.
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
        
        Public Property Location_HotelBuilding_Floor() As Integer
            Get
                Return Me.location_HotelBuilding_FloorField
            End Get
            Set
                Me.location_HotelBuilding_FloorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Location_HotelBuilding_FloorSpecified() As Boolean
            Get
                Return Me.location_HotelBuilding_FloorFieldSpecified
            End Get
            Set
                Me.location_HotelBuilding_FloorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location_HotelBuilding_Name() As String
            Get
                Return Me.location_HotelBuilding_NameField
            End Get
            Set
                Me.location_HotelBuilding_NameField = value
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
        
        Public Property Owner_IDNum() As Long
            Get
                Return Me.owner_IDNumField
            End Get
            Set
                Me.owner_IDNumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Owner_IDNumSpecified() As Boolean
            Get
                Return Me.owner_IDNumFieldSpecified
            End Get
            Set
                Me.owner_IDNumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Owner_Notice() As String
            Get
                Return Me.owner_NoticeField
            End Get
            Set
                Me.owner_NoticeField = value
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
        Public Property Room_Group() As String
            Get
                Return Me.room_GroupField
            End Get
            Set
                Me.room_GroupField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Room_Number() As String
            Get
                Return Me.room_NumberField
            End Get
            Set
                Me.room_NumberField = value
            End Set
        End Property
        
        Public Property Room_Size() As Decimal
            Get
                Return Me.room_SizeField
            End Get
            Set
                Me.room_SizeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_SizeSpecified() As Boolean
            Get
                Return Me.room_SizeFieldSpecified
            End Get
            Set
                Me.room_SizeFieldSpecified = value
            End Set
        End Property
        
        Public Property Room_Type_IDNum() As Long
            Get
                Return Me.room_Type_IDNumField
            End Get
            Set
                Me.room_Type_IDNumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Room_Type_IDNumSpecified() As Boolean
            Get
                Return Me.room_Type_IDNumFieldSpecified
            End Get
            Set
                Me.room_Type_IDNumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Room_Type_Name() As String
            Get
                Return Me.room_Type_NameField
            End Get
            Set
                Me.room_Type_NameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ShortDescription() As String
            Get
                Return Me.shortDescriptionField
            End Get
            Set
                Me.shortDescriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning State_Clean does not set State_CleanSpecified. Both must be set for the new
        ''' state to reach the service.
        ''' </summary>
        Public Property State_Clean() As Integer
            Get
                Return Me.state_CleanField
            End Get
            Set
                Me.state_CleanField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property State_CleanSpecified() As Boolean
            Get
                Return Me.state_CleanFieldSpecified
            End Get
            Set
                Me.state_CleanFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property State_Clean_DateTimeLastChange() As String
            Get
                Return Me.state_Clean_DateTimeLastChangeField
            End Get
            Set
                Me.state_Clean_DateTimeLastChangeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property State_Clean_Notice() As String
            Get
                Return Me.state_Clean_NoticeField
            End Get
            Set
                Me.state_Clean_NoticeField = value
            End Set
        End Property
        
        Public Property State_SmallRepair() As Integer
            Get
                Return Me.state_SmallRepairField
            End Get
            Set
                Me.state_SmallRepairField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property State_SmallRepairSpecified() As Boolean
            Get
                Return Me.state_SmallRepairFieldSpecified
            End Get
            Set
                Me.state_SmallRepairFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property State_SmallRepair_DateTimeRepaired() As String
            Get
                Return Me.state_SmallRepair_DateTimeRepairedField
            End Get
            Set
                Me.state_SmallRepair_DateTimeRepairedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property State_SmallRepair_DateTimeRequired() As String
            Get
                Return Me.state_SmallRepair_DateTimeRequiredField
            End Get
            Set
                Me.state_SmallRepair_DateTimeRequiredField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property State_SmallRepair_Notice() As String
            Get
                Return Me.state_SmallRepair_NoticeField
            End Get
            Set
                Me.state_SmallRepair_NoticeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps an array of room records with the same error number, description and result fields as
    ''' the other envelopes, so the same checks on the Specified flags apply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResultValueOfArrayOfHotel_RoomWzKyX03Q
        
        ''' <summary>
        ''' Nothing here filters or orders the rooms. The array holds the records in the order the
        ''' serializer read them.
        ''' </summary>
        Private dataField() As Hotel_Room
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
        End Sub
        
        ''' <summary>
        ''' Each array item is written under an element named after Hotel_Room, inside the data
        ''' wrapper. A Nothing array becomes a nil wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Hotel_Room()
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
    ''' Holds one service line inside a service reservation: an identifier with its flag, a name and
    ''' a notice.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Hotel_ServiceReservation_Item
        
        Private noticeField As String
        
        ''' <summary>
        ''' serviceID defaults to 0. An item sent without ServiceIDSpecified True carries no
        ''' identifier at all, even when ServiceName is filled in.
        ''' </summary>
        Private serviceIDField As Long
        
        Private serviceIDFieldSpecified As Boolean
        
        Private serviceNameField As String
        
        ''' <summary>
        ''' The constructor does nothing, so a new item starts with every string Nothing and
        ''' ServiceIDSpecified False.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
        End Sub
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
        
        Public Property ServiceID() As Long
            Get
                Return Me.serviceIDField
            End Get
            Set
                Me.serviceIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ServiceIDSpecified() As Boolean
            Get
                Return Me.serviceIDFieldSpecified
            End Get
            Set
                Me.serviceIDFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ServiceName() As String
            Get
                Return Me.serviceNameField
            End Get
            Set
                Me.serviceNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a service reservation: contact and address strings, a price, three related
    ''' identifiers, a state, and an array of service items.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Hotel_ServiceReservation
        
        Private address_CityField As String
        
        Private address_CountryField As String
        
        Private address_PostalCodeField As String
        
        Private address_StreetField As String
        
        ''' <summary>
        ''' The price is only carried here, never computed. Calculated_PriceSpecified decides
        ''' whether it is written, and after a read it shows whether it was received.
        ''' </summary>
        Private calculated_PriceField As Decimal
        
        Private calculated_PriceFieldSpecified As Boolean
        
        ''' <summary>
        ''' The property name, spelling included, is the element name. Changing it to match
        ''' DateTimeEnd would break mapping to the service's element.
        ''' </summary>
        Private dateTimBeginField As String
        
        Private dateTimeEndField As String
        
        Private dateTimeExpirationField As String
        
        Private emailField As String
        
        Private familyNameField As String
        
        ''' <summary>
        ''' The three Long identifiers each have their own flag, so any mix of them can be sent or
        ''' received. This class does not require any of them to be present.
        ''' </summary>
        Private iDNum_AccommodationField As Long
        
        Private iDNum_AccommodationFieldSpecified As Boolean
        
        Private iDNum_ReservationAccommodationField As Long
        
        Private iDNum_ReservationAccommodationFieldSpecified As Boolean
        
        Private iDServiceTypeDefinitionField As Long
        
        Private iDServiceTypeDefinitionFieldSpecified As Boolean
        
        Private nameField As String
        
        Private noticeField As String
        
        Private partnerNumberField As String
        
        Private partnerNumberContractReservationField As String
        
        Private phoneField As String
        
        ''' <summary>
        ''' The reservation state here is a Byte, unlike the state type used in the graphical-view
        ''' row. Only values from 0 to 255 fit, so a larger number cannot be read into this
        ''' property.
        ''' </summary>
        Private reservationStateField As Byte
        
        Private reservationStateFieldSpecified As Boolean
        
        ''' <summary>
        ''' servicesField holds the item lines. It is Nothing until assigned or read, and the class
        ''' never creates an empty array on its own.
        ''' </summary>
        Private servicesField() As Hotel_ServiceReservation_Item
        
        Private variableSymbolField As String
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
        End Sub
        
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
        
        ''' <summary>
        ''' Setting Calculated_Price without also setting Calculated_PriceSpecified to True leaves
        ''' the price out of the outgoing message.
        ''' </summary>
        Public Property Calculated_Price() As Decimal
            Get
                Return Me.calculated_PriceField
            End Get
            Set
                Me.calculated_PriceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Calculated_PriceSpecified() As Boolean
            Get
                Return Me.calculated_PriceFieldSpecified
            End Get
            Set
                Me.calculated_PriceFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimBegin() As String
            Get
                Return Me.dateTimBeginField
            End Get
            Set
                Me.dateTimBeginField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeEnd() As String
            Get
                Return Me.dateTimeEndField
            End Get
            Set
                Me.dateTimeEndField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeExpiration() As String
            Get
                Return Me.dateTimeExpirationField
            End Get
            Set
                Me.dateTimeExpirationField = value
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
        ''' IDNum_Accommodation and IDNum_ReservationAccommodation are separate values with separate
        ''' flags. Nothing here keeps them in step.
        ''' </summary>
        Public Property IDNum_Accommodation() As Long
            Get
                Return Me.iDNum_AccommodationField
            End Get
            Set
                Me.iDNum_AccommodationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNum_AccommodationSpecified() As Boolean
            Get
                Return Me.iDNum_AccommodationFieldSpecified
            End Get
            Set
                Me.iDNum_AccommodationFieldSpecified = value
            End Set
        End Property
        
        Public Property IDNum_ReservationAccommodation() As Long
            Get
                Return Me.iDNum_ReservationAccommodationField
            End Get
            Set
                Me.iDNum_ReservationAccommodationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNum_ReservationAccommodationSpecified() As Boolean
            Get
                Return Me.iDNum_ReservationAccommodationFieldSpecified
            End Get
            Set
                Me.iDNum_ReservationAccommodationFieldSpecified = value
            End Set
        End Property
        
        Public Property IDServiceTypeDefinition() As Long
            Get
                Return Me.iDServiceTypeDefinitionField
            End Get
            Set
                Me.iDServiceTypeDefinitionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDServiceTypeDefinitionSpecified() As Boolean
            Get
                Return Me.iDServiceTypeDefinitionFieldSpecified
            End Get
            Set
                Me.iDServiceTypeDefinitionFieldSpecified = value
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
        ''' PartnerNumber and PartnerNumberContractReservation are independent strings, each written
        ''' as nil when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PartnerNumber() As String
            Get
                Return Me.partnerNumberField
            End Get
            Set
                Me.partnerNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PartnerNumberContractReservation() As String
            Get
                Return Me.partnerNumberContractReservationField
            End Get
            Set
                Me.partnerNumberContractReservationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with the other flagged members, assigning ReservationState does not set
        ''' ReservationStateSpecified.
        ''' </summary>
        Public Property ReservationState() As Byte
            Get
                Return Me.reservationStateField
            End Get
            Set
                Me.reservationStateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ReservationStateSpecified() As Boolean
            Get
                Return Me.reservationStateFieldSpecified
            End Get
            Set
                Me.reservationStateFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Services wrapper contains one child element per item, named after
        ''' Hotel_ServiceReservation_Item. A Nothing array is written as a nil wrapper, and an empty
        ''' array as a wrapper with no children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Services() As Hotel_ServiceReservation_Item()
            Get
                Return Me.servicesField
            End Get
            Set
                Me.servicesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' VariableSymbol is passed through as text, with no format or length check in this class.
        ''' </summary>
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
    
End Namespace
