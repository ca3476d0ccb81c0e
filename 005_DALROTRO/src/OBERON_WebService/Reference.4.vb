' Defines the data shapes that a SOAP web-service client exchanges with the service, using
' attribute-driven XML serialization. Address, Email and Phone_Number are flat sets of nullable
' strings. WarrantyService is the largest record: it nests a business partner, contact info, three
' item arrays and two DocumentPrices blocks next to many scalar values. Every property only reads
' or writes its own backing field, so no value is computed, checked or kept in step with another
' inside these classes. Each value-type property is paired with a Boolean XxxSpecified property
' that XmlSerializer consults, so callers must set that flag for the value to be sent at all.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    ''' <summary>
    ''' The XmlType namespace puts these elements in the service's data-contract schema namespace,
    ''' and a change there breaks matching with the remote side. DebuggerStepThrough makes the
    ''' debugger step over the trivial accessors. DesignerCategory("code") opens the file as plain
    ''' code rather than in a component designer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class Address
        
        ''' <summary>
        ''' Each private field backs exactly one public property and starts as Nothing. A property
        ''' left unset therefore still travels as an explicit nil element, because every string
        ''' property here is marked IsNullable, rather than being left out.
        ''' </summary>
        Private address_CaptionField As String
        
        Private cityField As String
        
        Private city_NameField As String
        
        Private city_NumberField As String
        
        Private countryField As String
        
        Private noticeField As String
        
        Private postal_CodeField As String
        
        Private postal_Code_NoSpacesField As String
        
        Private regionField As String
        
        Private streetField As String
        
        Private street_NameField As String
        
        Private street_NoField As String
        
        Private street_No_OrientationField As String
        
        Private street_NumberField As String
        
        ''' <summary>
        ''' IsNullable:=True makes XmlSerializer write a Nothing value as an empty element carrying
        ''' xsi:nil="true" instead of dropping it. On read, a nil element comes back as Nothing,
        ''' while an empty non-nil element comes back as an empty string, so the two cases stay
        ''' distinguishable.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address_Caption() As String
            Get
                Return Me.address_CaptionField
            End Get
            Set
                Me.address_CaptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' City, City_Name and City_Number are three independent fields. Setting City to a name
        ''' leaves City_Name and City_Number at Nothing, and nothing here copies or splits one into
        ''' the others, so keeping them consistent is up to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property City_Name() As String
            Get
                Return Me.city_NameField
            End Get
            Set
                Me.city_NameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property City_Number() As String
            Get
                Return Me.city_NumberField
            End Get
            Set
                Me.city_NumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Country is free text with no validation or code lookup; whatever string is assigned is
        ''' serialized verbatim.
        ''' </summary>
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
        ''' Notice appears in Address, Email, Phone_Number and WarrantyService as a separate field
        ''' in each class. Setting it on a WarrantyService does not touch the Notice of any nested
        ''' object.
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
        Public Property Postal_Code() As String
            Get
                Return Me.postal_CodeField
            End Get
            Set
                Me.postal_CodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Postal_Code_NoSpaces is not derived from Postal_Code. Assigning Postal_Code = "123 45"
        ''' leaves Postal_Code_NoSpaces at Nothing until the caller sets "12345" explicitly, and the
        ''' two may disagree on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Postal_Code_NoSpaces() As String
            Get
                Return Me.postal_Code_NoSpacesField
            End Get
            Set
                Me.postal_Code_NoSpacesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Region() As String
            Get
                Return Me.regionField
            End Get
            Set
                Me.regionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Street is stored separately from Street_Name, Street_No, Street_No_Orientation and
        ''' Street_Number. None of these setters composes or parses the others, so a full street
        ''' line and its parts can be sent independently or inconsistently.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Street() As String
            Get
                Return Me.streetField
            End Get
            Set
                Me.streetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Street_Name() As String
            Get
                Return Me.street_NameField
            End Get
            Set
                Me.street_NameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Street_No and Street_Number are distinct properties with their own fields and their own
        ''' XML elements; writing one leaves the other unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Street_No() As String
            Get
                Return Me.street_NoField
            End Get
            Set
                Me.street_NoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Street_No_Orientation is held as text like the other street parts, so any numeric
        ''' meaning it has is not enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Street_No_Orientation() As String
            Get
                Return Me.street_No_OrientationField
            End Get
            Set
                Me.street_No_OrientationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Street_Number() As String
            Get
                Return Me.street_NumberField
            End Get
            Set
                Me.street_NumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Email splits an address into Address, Domain, Name and Notice strings. Every one is optional
    ''' and nil-able, and no part is derived from another.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Email
        
        Private addressField As String
        
        Private domainField As String
        
        Private nameField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' This Address property is a plain String and has no link to the Address class above; only
        ''' the element name coincides. Its value is sent as given, with no format check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As String
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Domain is not extracted from Address. A caller that sets only Address leaves Domain at
        ''' Nothing, which is then written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Domain() As String
            Get
                Return Me.domainField
            End Get
            Set
                Me.domainField = value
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
    End Class
    
    ''' <summary>
    ''' Phone_Number keeps several representations of one number (raw, cleaned, prefix, country
    ''' code, extension) as independent strings. None is normalized from another inside this class.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Phone_Number
        
        Private country_CodeField As String
        
        Private extension_LineField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' The "1" suffix keeps the field and property names apart from the class name. The XML
        ''' element name is restored by the attribute on the property.
        ''' </summary>
        Private phone_Number1Field As String
        
        Private phone_Number_CleanField As String
        
        Private phone_Number_PrefixField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Country_Code() As String
            Get
                Return Me.country_CodeField
            End Get
            Set
                Me.country_CodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Extension_Line() As String
            Get
                Return Me.extension_LineField
            End Get
            Set
                Me.extension_LineField = value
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
        ''' The explicit element name makes this property read and write an element called
        ''' Phone_Number even though the property is Phone_Number1. Renaming the property in code is
        ''' harmless, but changing this string changes the wire format.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Phone_Number", IsNullable:=true)>  _
        Public Property Phone_Number1() As String
            Get
                Return Me.phone_Number1Field
            End Get
            Set
                Me.phone_Number1Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Phone_Number_Clean is not computed from Phone_Number1. Setting the raw number to "+1
        ''' (555) 010-0000" leaves this field Nothing until assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Phone_Number_Clean() As String
            Get
                Return Me.phone_Number_CleanField
            End Get
            Set
                Me.phone_Number_CleanField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Country_Code, Phone_Number_Prefix and Extension_Line are kept as strings, so leading
        ''' zeros such as "0042" survive the round trip unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Phone_Number_Prefix() As String
            Get
                Return Me.phone_Number_PrefixField
            End Get
            Set
                Me.phone_Number_PrefixField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' WarrantyService carries one warranty/service case: references to related documents,
    ''' timestamps held as strings, counters, state and type codes, three item arrays and two price
    ''' blocks. Value-type members are only emitted when their paired Specified flag is True.
    ''' Reference members (strings, nested objects, arrays) are always emitted, as nil when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class WarrantyService
        
        ''' <summary>
        ''' BusinessPartner and ContactInfo are nested objects serialized as child elements. When
        ''' Nothing they are written as nil elements, and on read the serializer creates new
        ''' instances for them.
        ''' </summary>
        Private businessPartnerField As DocumentBusinessPartner
        
        Private contactInfoField As ContactInfo
        
        ''' <summary>
        ''' All date and date-time values are kept as String, so no parsing, time-zone handling or
        ''' culture conversion happens here. The text is sent exactly as assigned, and the service's
        ''' expected format must be produced by the caller.
        ''' </summary>
        Private dateEvidenceField As String
        
        Private dateTimeFinishField As String
        
        Private dateTimeNotifiedField As String
        
        Private dateTimeReceivedField As String
        
        Private dateTimeRepairField As String
        
        Private dateWarrantyPeriodEndField As String
        
        ''' <summary>
        ''' Integer fields like this default to 0. Because 0 is also a legal value, the paired
        ''' Specified field below is the only way to tell "not sent" from "sent as 0".
        ''' </summary>
        Private daysInServiceField As Integer
        
        ''' <summary>
        ''' Starts False, so a WarrantyService built in code omits DaysInService unless the caller
        ''' also sets DaysInServiceSpecified = True. After deserialization it is True exactly when
        ''' the element was present.
        ''' </summary>
        Private daysInServiceFieldSpecified As Boolean
        
        Private daysLeftField As Integer
        
        Private daysLeftFieldSpecified As Boolean
        
        Private defectsDescriptionField As String
        
        Private descriptionField As String
        
        Private documentClassificationField As String
        
        ''' <summary>
        ''' DocumentFulfilmentData, DocumentFulfilmentIDNum and DocumentReceivedIDNum are 64-bit
        ''' values. Each has its own Specified flag, so an ID of 0 is only transmitted if that flag
        ''' is set.
        ''' </summary>
        Private documentFulfilmentDataField As Long
        
        Private documentFulfilmentDataFieldSpecified As Boolean
        
        Private documentFulfilmentIDNumField As Long
        
        Private documentFulfilmentIDNumFieldSpecified As Boolean
        
        Private documentFulfilmentNumberField As String
        
        ''' <summary>
        ''' Both the fulfilment and the received document types use the same enum type. Enum
        ''' defaults to its zero member, and the Specified flag decides whether the value goes on
        ''' the wire.
        ''' </summary>
        Private documentFulfilmentTypeField As enm_DocumentFulfilmentType
        
        Private documentFulfilmentTypeFieldSpecified As Boolean
        
        Private documentNumberField As String
        
        Private documentReceivedDateField As String
        
        Private documentReceivedIDNumField As Long
        
        Private documentReceivedIDNumFieldSpecified As Boolean
        
        Private documentReceivedNumberField As String
        
        Private documentReceivedTypeField As enm_DocumentFulfilmentType
        
        Private documentReceivedTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' The three item arrays are held by reference: the getters hand back the stored array
        ''' itself, so changing an element through the returned array changes this object.
        ''' </summary>
        Private eventItemsField() As WarrantyServiceEventItem
        
        Private expenseItemsField() As WarrantyServiceExpenseItem
        
        ''' <summary>
        ''' The six expense price fields (material, shipping and work, each as to-pay and
        ''' not-to-pay) are stored independently. Setting MaterialToPay = 100 and WorkToPay = 50
        ''' does not update ExpenseItemsPriceValues.PriceTotal or any other figure; totals must be
        ''' filled in by the caller or come from the service.
        ''' </summary>
        Private expenseItemsPriceMaterialNotToPayField As Decimal
        
        Private expenseItemsPriceMaterialNotToPayFieldSpecified As Boolean
        
        Private expenseItemsPriceMaterialToPayField As Decimal
        
        Private expenseItemsPriceMaterialToPayFieldSpecified As Boolean
        
        Private expenseItemsPriceShippingNotToPayField As Decimal
        
        Private expenseItemsPriceShippingNotToPayFieldSpecified As Boolean
        
        Private expenseItemsPriceShippingToPayField As Decimal
        
        Private expenseItemsPriceShippingToPayFieldSpecified As Boolean
        
        ''' <summary>
        ''' Typed as DocumentPrices but, through the XmlInclude on that class, it may also hold a
        ''' DocumentInvoicePrices instance. XmlSerializer then tags the element with xsi:type so the
        ''' derived type round-trips.
        ''' </summary>
        Private expenseItemsPriceValuesField As DocumentPrices
        
        Private expenseItemsPriceWorkNotToPayField As Decimal
        
        Private expenseItemsPriceWorkNotToPayFieldSpecified As Boolean
        
        Private expenseItemsPriceWorkToPayField As Decimal
        
        Private expenseItemsPriceWorkToPayFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Boolean with a Specified twin: a False value and an absent element both read back as
        ''' False here, and only ExpenseItemsWithoutPricesSpecified tells them apart.
        ''' </summary>
        Private expenseItemsWithoutPricesField As Boolean
        
        Private expenseItemsWithoutPricesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Fulfilment and FulfilmentDays are separate integers with no check tying them together or
        ''' to FulfilmentDescription.
        ''' </summary>
        Private fulfilmentField As Integer
        
        Private fulfilmentFieldSpecified As Boolean
        
        Private fulfilmentDaysField As Integer
        
        Private fulfilmentDaysFieldSpecified As Boolean
        
        Private fulfilmentDescriptionField As String
        
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private itemsWithoutPricesField As Boolean
        
        Private itemsWithoutPricesFieldSpecified As Boolean
        
        Private noticeField As String
        
        Private serviceEngineerField As String
        
        Private serviceLengthField As Integer
        
        Private serviceLengthFieldSpecified As Boolean
        
        ''' <summary>
        ''' SByte limits this code to -128 through 127. A larger number cannot be assigned in code,
        ''' and an incoming value outside that range cannot be read into it.
        ''' </summary>
        Private serviceTypeBaseNumberField As SByte
        
        Private serviceTypeBaseNumberFieldSpecified As Boolean
        
        Private serviceTypeNameField As String
        
        Private state_BaseTypeField As Integer
        
        Private state_BaseTypeFieldSpecified As Boolean
        
        Private state_NameField As String
        
        Private termsField As String
        
        Private userAddField As String
        
        Private userCompletedField As String
        
        Private userUpdateField As String
        
        Private warrantyPeriodUnitField As String
        
        ''' <summary>
        ''' The warranty length is split into a Double value and a free-text unit. The pair is only
        ''' meaningful together, and nothing here converts between units or validates the unit
        ''' string.
        ''' </summary>
        Private warrantyPeriodValueField As Double
        
        Private warrantyPeriodValueFieldSpecified As Boolean
        
        Private warrantyServiceItemsField() As WarrantyServiceItem
        
        Private warrantyServicePriceValuesField As DocumentPrices
        
        ''' <summary>
        ''' Setting BusinessPartner to Nothing does not omit the element. It is serialized as a nil
        ''' element because of IsNullable.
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
        Public Property ContactInfo() As ContactInfo
            Get
                Return Me.contactInfoField
            End Get
            Set
                Me.contactInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DateEvidence and the other date strings are not compared or ordered anywhere here, so a
        ''' finish time earlier than the received time is accepted as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateEvidence() As String
            Get
                Return Me.dateEvidenceField
            End Get
            Set
                Me.dateEvidenceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeFinish() As String
            Get
                Return Me.dateTimeFinishField
            End Get
            Set
                Me.dateTimeFinishField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeNotified() As String
            Get
                Return Me.dateTimeNotifiedField
            End Get
            Set
                Me.dateTimeNotifiedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeReceived() As String
            Get
                Return Me.dateTimeReceivedField
            End Get
            Set
                Me.dateTimeReceivedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateTimeRepair() As String
            Get
                Return Me.dateTimeRepairField
            End Get
            Set
                Me.dateTimeRepairField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateWarrantyPeriodEnd() As String
            Get
                Return Me.dateWarrantyPeriodEndField
            End Get
            Set
                Me.dateWarrantyPeriodEndField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without an XmlElement attribute the element name defaults to the property name. It is
        ''' written only when DaysInServiceSpecified is True, so setting DaysInService = 12 alone
        ''' sends nothing.
        ''' </summary>
        Public Property DaysInService() As Integer
            Get
                Return Me.daysInServiceField
            End Get
            Set
                Me.daysInServiceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still recognizes the
        ''' Specified suffix by name, which is why renaming the flag or its value property breaks
        ''' the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DaysInServiceSpecified() As Boolean
            Get
                Return Me.daysInServiceFieldSpecified
            End Get
            Set
                Me.daysInServiceFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DaysLeft is a stored number, not computed from DateWarrantyPeriodEnd or the current
        ''' date. If the end date changes, DaysLeft keeps its old value until reassigned.
        ''' </summary>
        Public Property DaysLeft() As Integer
            Get
                Return Me.daysLeftField
            End Get
            Set
                Me.daysLeftField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DaysLeftSpecified() As Boolean
            Get
                Return Me.daysLeftFieldSpecified
            End Get
            Set
                Me.daysLeftFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DefectsDescription() As String
            Get
                Return Me.defectsDescriptionField
            End Get
            Set
                Me.defectsDescriptionField = value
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
        Public Property DocumentClassification() As String
            Get
                Return Me.documentClassificationField
            End Get
            Set
                Me.documentClassificationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a Long rather than a date despite sitting next to date-like names; the value is
        ''' passed through without interpretation.
        ''' </summary>
        Public Property DocumentFulfilmentData() As Long
            Get
                Return Me.documentFulfilmentDataField
            End Get
            Set
                Me.documentFulfilmentDataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocumentFulfilmentDataSpecified() As Boolean
            Get
                Return Me.documentFulfilmentDataFieldSpecified
            End Get
            Set
                Me.documentFulfilmentDataFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DocumentFulfilmentIDNum and DocumentFulfilmentNumber are separate identifiers, numeric
        ''' and textual. Either can be set without the other, and nothing checks that they refer to
        ''' the same document.
        ''' </summary>
        Public Property DocumentFulfilmentIDNum() As Long
            Get
                Return Me.documentFulfilmentIDNumField
            End Get
            Set
                Me.documentFulfilmentIDNumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocumentFulfilmentIDNumSpecified() As Boolean
            Get
                Return Me.documentFulfilmentIDNumFieldSpecified
            End Get
            Set
                Me.documentFulfilmentIDNumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentFulfilmentNumber() As String
            Get
                Return Me.documentFulfilmentNumberField
            End Get
            Set
                Me.documentFulfilmentNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from the XML unless DocumentFulfilmentTypeSpecified is True. On read, a missing
        ''' element leaves the enum at its default member with the flag False.
        ''' </summary>
        Public Property DocumentFulfilmentType() As enm_DocumentFulfilmentType
            Get
                Return Me.documentFulfilmentTypeField
            End Get
            Set
                Me.documentFulfilmentTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocumentFulfilmentTypeSpecified() As Boolean
            Get
                Return Me.documentFulfilmentTypeFieldSpecified
            End Get
            Set
                Me.documentFulfilmentTypeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DocumentNumber has no numeric counterpart in this class and is carried as text, so its
        ''' format is whatever the caller assigns.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentNumber() As String
            Get
                Return Me.documentNumberField
            End Get
            Set
                Me.documentNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentReceivedDate() As String
            Get
                Return Me.documentReceivedDateField
            End Get
            Set
                Me.documentReceivedDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The received-document group mirrors the fulfilment group (ID number, number, type, plus
        ''' a date string). The two groups are stored separately and are not cross-checked.
        ''' </summary>
        Public Property DocumentReceivedIDNum() As Long
            Get
                Return Me.documentReceivedIDNumField
            End Get
            Set
                Me.documentReceivedIDNumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocumentReceivedIDNumSpecified() As Boolean
            Get
                Return Me.documentReceivedIDNumFieldSpecified
            End Get
            Set
                Me.documentReceivedIDNumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DocumentReceivedNumber() As String
            Get
                Return Me.documentReceivedNumberField
            End Get
            Set
                Me.documentReceivedNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shares the enum type with DocumentFulfilmentType; the two are independent values with
        ''' independent Specified flags.
        ''' </summary>
        Public Property DocumentReceivedType() As enm_DocumentFulfilmentType
            Get
                Return Me.documentReceivedTypeField
            End Get
            Set
                Me.documentReceivedTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DocumentReceivedTypeSpecified() As Boolean
            Get
                Return Me.documentReceivedTypeFieldSpecified
            End Get
            Set
                Me.documentReceivedTypeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes a wrapper element with one child per item. A Nothing array becomes a nil
        ''' wrapper, and an empty array becomes an empty wrapper, so the receiver can distinguish
        ''' "no list" from "empty list".
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property EventItems() As WarrantyServiceEventItem()
            Get
                Return Me.eventItemsField
            End Get
            Set
                Me.eventItemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ExpenseItems holds the expense lines, while the ExpenseItemsPrice* summary fields are
        ''' set separately. Adding an item to this array changes none of those summaries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property ExpenseItems() As WarrantyServiceExpenseItem()
            Get
                Return Me.expenseItemsField
            End Get
            Set
                Me.expenseItemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every Decimal price here, this value is sent only with its Specified flag set. An
        ''' unspecified value of 0 reads back as 0 with the flag False, not as a transmitted zero.
        ''' </summary>
        Public Property ExpenseItemsPriceMaterialNotToPay() As Decimal
            Get
                Return Me.expenseItemsPriceMaterialNotToPayField
            End Get
            Set
                Me.expenseItemsPriceMaterialNotToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenseItemsPriceMaterialNotToPaySpecified() As Boolean
            Get
                Return Me.expenseItemsPriceMaterialNotToPayFieldSpecified
            End Get
            Set
                Me.expenseItemsPriceMaterialNotToPayFieldSpecified = value
            End Set
        End Property
        
        Public Property ExpenseItemsPriceMaterialToPay() As Decimal
            Get
                Return Me.expenseItemsPriceMaterialToPayField
            End Get
            Set
                Me.expenseItemsPriceMaterialToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenseItemsPriceMaterialToPaySpecified() As Boolean
            Get
                Return Me.expenseItemsPriceMaterialToPayFieldSpecified
            End Get
            Set
                Me.expenseItemsPriceMaterialToPayFieldSpecified = value
            End Set
        End Property
        
        Public Property ExpenseItemsPriceShippingNotToPay() As Decimal
            Get
                Return Me.expenseItemsPriceShippingNotToPayField
            End Get
            Set
                Me.expenseItemsPriceShippingNotToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenseItemsPriceShippingNotToPaySpecified() As Boolean
            Get
                Return Me.expenseItemsPriceShippingNotToPayFieldSpecified
            End Get
            Set
                Me.expenseItemsPriceShippingNotToPayFieldSpecified = value
            End Set
        End Property
        
        Public Property ExpenseItemsPriceShippingToPay() As Decimal
            Get
                Return Me.expenseItemsPriceShippingToPayField
            End Get
            Set
                Me.expenseItemsPriceShippingToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenseItemsPriceShippingToPaySpecified() As Boolean
            Get
                Return Me.expenseItemsPriceShippingToPayFieldSpecified
            End Get
            Set
                Me.expenseItemsPriceShippingToPayFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A second price block, independent of WarrantyServicePriceValues. Both may be set, and
        ''' neither is derived from the other or from the item arrays.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ExpenseItemsPriceValues() As DocumentPrices
            Get
                Return Me.expenseItemsPriceValuesField
            End Get
            Set
                Me.expenseItemsPriceValuesField = value
            End Set
        End Property
        
        Public Property ExpenseItemsPriceWorkNotToPay() As Decimal
            Get
                Return Me.expenseItemsPriceWorkNotToPayField
            End Get
            Set
                Me.expenseItemsPriceWorkNotToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenseItemsPriceWorkNotToPaySpecified() As Boolean
            Get
                Return Me.expenseItemsPriceWorkNotToPayFieldSpecified
            End Get
            Set
                Me.expenseItemsPriceWorkNotToPayFieldSpecified = value
            End Set
        End Property
        
        Public Property ExpenseItemsPriceWorkToPay() As Decimal
            Get
                Return Me.expenseItemsPriceWorkToPayField
            End Get
            Set
                Me.expenseItemsPriceWorkToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenseItemsPriceWorkToPaySpecified() As Boolean
            Get
                Return Me.expenseItemsPriceWorkToPayFieldSpecified
            End Get
            Set
                Me.expenseItemsPriceWorkToPayFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' ExpenseItemsWithoutPrices and ItemsWithoutPrices are separate flags, each needing its
        ''' own Specified flag to be transmitted.
        ''' </summary>
        Public Property ExpenseItemsWithoutPrices() As Boolean
            Get
                Return Me.expenseItemsWithoutPricesField
            End Get
            Set
                Me.expenseItemsWithoutPricesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ExpenseItemsWithoutPricesSpecified() As Boolean
            Get
                Return Me.expenseItemsWithoutPricesFieldSpecified
            End Get
            Set
                Me.expenseItemsWithoutPricesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Fulfilment is a plain integer with no range check, so any Int32 value is accepted and
        ''' serialized when FulfilmentSpecified is True.
        ''' </summary>
        Public Property Fulfilment() As Integer
            Get
                Return Me.fulfilmentField
            End Get
            Set
                Me.fulfilmentField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FulfilmentSpecified() As Boolean
            Get
                Return Me.fulfilmentFieldSpecified
            End Get
            Set
                Me.fulfilmentFieldSpecified = value
            End Set
        End Property
        
        Public Property FulfilmentDays() As Integer
            Get
                Return Me.fulfilmentDaysField
            End Get
            Set
                Me.fulfilmentDaysField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FulfilmentDaysSpecified() As Boolean
            Get
                Return Me.fulfilmentDaysFieldSpecified
            End Get
            Set
                Me.fulfilmentDaysFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' FulfilmentDescription is free text that goes out alongside the numeric fulfilment values
        ''' without affecting them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property FulfilmentDescription() As String
            Get
                Return Me.fulfilmentDescriptionField
            End Get
            Set
                Me.fulfilmentDescriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IDNum defaults to 0 and is sent only when IDNumSpecified is True. A new, unsaved record
        ''' can therefore be sent with no IDNum element by leaving the flag False.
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
        
        ''' <summary>
        ''' Independent of ExpenseItemsWithoutPrices; setting one Boolean does not set the other.
        ''' </summary>
        Public Property ItemsWithoutPrices() As Boolean
            Get
                Return Me.itemsWithoutPricesField
            End Get
            Set
                Me.itemsWithoutPricesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ItemsWithoutPricesSpecified() As Boolean
            Get
                Return Me.itemsWithoutPricesFieldSpecified
            End Get
            Set
                Me.itemsWithoutPricesFieldSpecified = value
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
        ''' ServiceEngineer is stored as text; no lookup or validation of the value happens here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ServiceEngineer() As String
            Get
                Return Me.serviceEngineerField
            End Get
            Set
                Me.serviceEngineerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ServiceLength is a separate integer from DaysInService and is not computed from the date
        ''' fields.
        ''' </summary>
        Public Property ServiceLength() As Integer
            Get
                Return Me.serviceLengthField
            End Get
            Set
                Me.serviceLengthField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ServiceLengthSpecified() As Boolean
            Get
                Return Me.serviceLengthFieldSpecified
            End Get
            Set
                Me.serviceLengthFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' ServiceTypeBaseNumber travels alongside ServiceTypeName. Only the numeric part needs
        ''' ServiceTypeBaseNumberSpecified to be emitted, while the name is always written (nil when
        ''' Nothing).
        ''' </summary>
        Public Property ServiceTypeBaseNumber() As SByte
            Get
                Return Me.serviceTypeBaseNumberField
            End Get
            Set
                Me.serviceTypeBaseNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ServiceTypeBaseNumberSpecified() As Boolean
            Get
                Return Me.serviceTypeBaseNumberFieldSpecified
            End Get
            Set
                Me.serviceTypeBaseNumberFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ServiceTypeName() As String
            Get
                Return Me.serviceTypeNameField
            End Get
            Set
                Me.serviceTypeNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' State is represented twice, as an integer base type and a name string. Changing one
        ''' leaves the other as it was, so callers keep them consistent.
        ''' </summary>
        Public Property State_BaseType() As Integer
            Get
                Return Me.state_BaseTypeField
            End Get
            Set
                Me.state_BaseTypeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property State_BaseTypeSpecified() As Boolean
            Get
                Return Me.state_BaseTypeFieldSpecified
            End Get
            Set
                Me.state_BaseTypeFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property State_Name() As String
            Get
                Return Me.state_NameField
            End Get
            Set
                Me.state_NameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Terms is free text passed through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Terms() As String
            Get
                Return Me.termsField
            End Get
            Set
                Me.termsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' UserAdd, UserCompleted and UserUpdate are plain strings set by the caller or the
        ''' service. Nothing here fills them in automatically when the record is created or changed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserAdd() As String
            Get
                Return Me.userAddField
            End Get
            Set
                Me.userAddField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserCompleted() As String
            Get
                Return Me.userCompletedField
            End Get
            Set
                Me.userCompletedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserUpdate() As String
            Get
                Return Me.userUpdateField
            End Get
            Set
                Me.userUpdateField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WarrantyPeriodUnit() As String
            Get
                Return Me.warrantyPeriodUnitField
            End Get
            Set
                Me.warrantyPeriodUnitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double can carry fractional periods such as 1.5, and its meaning depends entirely on
        ''' WarrantyPeriodUnit.
        ''' </summary>
        Public Property WarrantyPeriodValue() As Double
            Get
                Return Me.warrantyPeriodValueField
            End Get
            Set
                Me.warrantyPeriodValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With this flag False the period value is omitted even if WarrantyPeriodValue is nonzero,
        ''' while WarrantyPeriodUnit is still written, so a receiver may see a unit without a value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property WarrantyPeriodValueSpecified() As Boolean
            Get
                Return Me.warrantyPeriodValueFieldSpecified
            End Get
            Set
                Me.warrantyPeriodValueFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other arrays, this is returned by reference and serialized under a nil-able
        ''' wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property WarrantyServiceItems() As WarrantyServiceItem()
            Get
                Return Me.warrantyServiceItemsField
            End Get
            Set
                Me.warrantyServiceItemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Can hold a DocumentPrices or, via XmlInclude, a DocumentInvoicePrices. The concrete type
        ''' is recorded in the XML through xsi:type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property WarrantyServicePriceValues() As DocumentPrices
            Get
                Return Me.warrantyServicePriceValuesField
            End Get
            Set
                Me.warrantyServicePriceValuesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' DocumentPrices groups the monetary totals of one document. XmlInclude registers
    ''' DocumentInvoicePrices as a known derived type so that fields typed DocumentPrices can
    ''' serialize and deserialize instances of it. Every member is a value type with a Specified
    ''' twin, so a fresh instance serializes to an element with no children.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DocumentInvoicePrices))>  _
    Public Class DocumentPrices
        
        ''' <summary>
        ''' The fields pair each amount with its own Specified flag. Price amounts use Decimal,
        ''' which keeps exact cents, while the two VAT rates use Byte.
        ''' </summary>
        Private priceRoundingField As Decimal
        
        Private priceRoundingFieldSpecified As Boolean
        
        Private priceToPayField As Decimal
        
        Private priceToPayFieldSpecified As Boolean
        
        ''' <summary>
        ''' PriceTotal, PriceRounding and PriceToPay are stored separately with no arithmetic
        ''' linking them. For example, PriceTotal = 99.60 and PriceRounding = 0.40 does not make
        ''' PriceToPay 100.00 unless the caller assigns it.
        ''' </summary>
        Private priceTotalField As Decimal
        
        Private priceTotalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Three VAT bases (lower, upper, zero) and two VAT amounts (lower, upper) are kept; the
        ''' zero-rate band has no amount field. No amount is recomputed from a base and a rate here.
        ''' </summary>
        Private priceVATBaseLowerField As Decimal
        
        Private priceVATBaseLowerFieldSpecified As Boolean
        
        Private priceVATBaseUpperField As Decimal
        
        Private priceVATBaseUpperFieldSpecified As Boolean
        
        Private priceVATBaseZeroField As Decimal
        
        Private priceVATBaseZeroFieldSpecified As Boolean
        
        Private priceVATLowerField As Decimal
        
        Private priceVATLowerFieldSpecified As Boolean
        
        Private priceVATUpperField As Decimal
        
        Private priceVATUpperFieldSpecified As Boolean
        
        ''' <summary>
        ''' Byte holds VAT rates from 0 to 255 as whole numbers only, so a fractional rate such as
        ''' 7.5 cannot be represented in this field.
        ''' </summary>
        Private vATRateLowerField As Byte
        
        Private vATRateLowerFieldSpecified As Boolean
        
        Private vATRateUpperField As Byte
        
        Private vATRateUpperFieldSpecified As Boolean
        
        ''' <summary>
        ''' Sent only when PriceRoundingSpecified is True; a rounding of 0 that should appear on the
        ''' wire needs the flag set.
        ''' </summary>
        Public Property PriceRounding() As Decimal
            Get
                Return Me.priceRoundingField
            End Get
            Set
                Me.priceRoundingField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceRoundingSpecified() As Boolean
            Get
                Return Me.priceRoundingFieldSpecified
            End Get
            Set
                Me.priceRoundingFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' PriceToPay is never derived from PriceTotal and PriceRounding here. A receiver gets
        ''' whatever was assigned, or no element if PriceToPaySpecified stayed False.
        ''' </summary>
        Public Property PriceToPay() As Decimal
            Get
                Return Me.priceToPayField
            End Get
            Set
                Me.priceToPayField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceToPaySpecified() As Boolean
            Get
                Return Me.priceToPayFieldSpecified
            End Get
            Set
                Me.priceToPayFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' PriceTotal is not validated against the VAT bases and amounts; they can disagree without
        ''' any error.
        ''' </summary>
        Public Property PriceTotal() As Decimal
            Get
                Return Me.priceTotalField
            End Get
            Set
                Me.priceTotalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceTotalSpecified() As Boolean
            Get
                Return Me.priceTotalFieldSpecified
            End Get
            Set
                Me.priceTotalFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A VAT base and its matching VAT amount are separate properties. Setting
        ''' PriceVATBaseLower = 100 with VATRateLower = 10 leaves PriceVATLower at its old value,
        ''' not 10.
        ''' </summary>
        Public Property PriceVATBaseLower() As Decimal
            Get
                Return Me.priceVATBaseLowerField
            End Get
            Set
                Me.priceVATBaseLowerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceVATBaseLowerSpecified() As Boolean
            Get
                Return Me.priceVATBaseLowerFieldSpecified
            End Get
            Set
                Me.priceVATBaseLowerFieldSpecified = value
            End Set
        End Property
        
        Public Property PriceVATBaseUpper() As Decimal
            Get
                Return Me.priceVATBaseUpperField
            End Get
            Set
                Me.priceVATBaseUpperField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceVATBaseUpperSpecified() As Boolean
            Get
                Return Me.priceVATBaseUpperFieldSpecified
            End Get
            Set
                Me.priceVATBaseUpperFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The zero-rate base has no VAT amount or rate partner; it is carried only as a base value
        ''' with its Specified flag.
        ''' </summary>
        Public Property PriceVATBaseZero() As Decimal
            Get
                Return Me.priceVATBaseZeroField
            End Get
            Set
                Me.priceVATBaseZeroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceVATBaseZeroSpecified() As Boolean
            Get
                Return Me.priceVATBaseZeroFieldSpecified
            End Get
            Set
                Me.priceVATBaseZeroFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only with PriceVATLowerSpecified True; a deserialized missing element leaves it 0
        ''' with that flag False.
        ''' </summary>
        Public Property PriceVATLower() As Decimal
            Get
                Return Me.priceVATLowerField
            End Get
            Set
                Me.priceVATLowerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceVATLowerSpecified() As Boolean
            Get
                Return Me.priceVATLowerFieldSpecified
            End Get
            Set
                Me.priceVATLowerFieldSpecified = value
            End Set
        End Property
        
        Public Property PriceVATUpper() As Decimal
            Get
                Return Me.priceVATUpperField
            End Get
            Set
                Me.priceVATUpperField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceVATUpperSpecified() As Boolean
            Get
                Return Me.priceVATUpperFieldSpecified
            End Get
            Set
                Me.priceVATUpperFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A percentage stored as Byte; for example 21 stays 21, and no division by 100 happens in
        ''' this class.
        ''' </summary>
        Public Property VATRateLower() As Byte
            Get
                Return Me.vATRateLowerField
            End Get
            Set
                Me.vATRateLowerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VATRateLowerSpecified() As Boolean
            Get
                Return Me.vATRateLowerFieldSpecified
            End Get
            Set
                Me.vATRateLowerFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' VATRateUpper is independent of VATRateLower; nothing enforces that the upper rate
        ''' exceeds the lower one.
        ''' </summary>
        Public Property VATRateUpper() As Byte
            Get
                Return Me.vATRateUpperField
            End Get
            Set
                Me.vATRateUpperField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with every Specified flag here, the default False suppresses VATRateUpper in the
        ''' output. After a read, this flag shows whether the service actually sent the rate.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VATRateUpperSpecified() As Boolean
            Get
                Return Me.vATRateUpperFieldSpecified
            End Get
            Set
                Me.vATRateUpperFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
