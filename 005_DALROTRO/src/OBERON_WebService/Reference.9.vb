' Defines three data classes that XmlSerializer turns into and out of the web service's XML
' messages: a price line of a hotel reservation, a result wrapper around availability data, and
' the argument sent when asking about room availability. Every property only passes its backing
' field through, so all behaviour comes from the serializer attributes. Optional value-typed
' members come in pairs: the value and a Boolean XxxSpecified flag marked XmlIgnore. The
' serializer reads that flag to decide whether to write the element, and sets it to True when the
' element arrives. Element names come from the property names and the order from declaration
' order, so renaming or reordering a property changes the wire format.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService

    '''<remarks/>
    <DebuggerStepThroughAttribute(), XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"), DesignerCategoryAttribute("code")>
    Public Class Hotel_ReservationPriceItem

        ''' <summary>
        ''' No Specified companion, so Amount_Unit is always written; an instance whose amount was
        ''' never assigned sends 0 rather than leaving the element out.
        ''' </summary>
        Private amount_UnitField As Decimal

        ''' <summary>
        ''' Paired with amount_UnitOtherFieldSpecified: setting Amount_UnitOther to 2.5 while the
        ''' flag stays False sends no Amount_UnitOther element at all, so both must be set together.
        ''' </summary>
        Private amount_UnitOtherField As Decimal

        ''' <summary>
        ''' Starts False like every Boolean field, which keeps Amount_UnitOther out of outgoing XML
        ''' until a caller or the deserializer sets it True.
        ''' </summary>
        Private amount_UnitOtherFieldSpecified As Boolean

        ''' <summary>
        ''' Reference-typed, so it needs no Specified flag; IsNullable on BarCode makes Nothing go
        ''' out as an element marked xsi:nil instead of being dropped.
        ''' </summary>
        Private barCodeField As String

        Private cashRegister_CodeField As String

        ''' <summary>
        ''' Optional like Amount_UnitOther; absent and zero are different on the wire, because only
        ''' discountFieldSpecified decides whether the 0 is written.
        ''' </summary>
        Private discountField As Decimal

        Private discountFieldSpecified As Boolean

        Private fC_CurrencyCodeField As String

        ''' <summary>
        ''' Held as Integer, unlike the Decimal exchange rate beside it, so incoming text such as
        ''' 1.5 or a number beyond Integer range makes deserialization fail rather than round.
        ''' </summary>
        Private fC_ExchangeAmountField As Integer

        Private fC_ExchangeAmountFieldSpecified As Boolean

        Private fC_ExchangeRateField As Decimal

        Private fC_ExchangeRateFieldSpecified As Boolean

        ''' <summary>
        ''' Both the value and its flag are Boolean: False with the flag True sends an explicit
        ''' false, while False with the flag False sends nothing, so the receiver can tell the two
        ''' apart.
        ''' </summary>
        Private fC_IsInverseExchangeRateField As Boolean

        Private fC_IsInverseExchangeRateFieldSpecified As Boolean

        ''' <summary>
        ''' First of seven FC_ price values, each a Decimal with its own Specified flag; any subset
        ''' can be sent, and each flag has to be set on its own.
        ''' </summary>
        Private fC_Price_WithVATField As Decimal

        Private fC_Price_WithVATFieldSpecified As Boolean

        Private fC_Price_WithVAT_UnitField As Decimal

        Private fC_Price_WithVAT_UnitFieldSpecified As Boolean

        Private fC_Price_WithVAT_Unit_OtherField As Decimal

        Private fC_Price_WithVAT_Unit_OtherFieldSpecified As Boolean

        Private fC_Price_WithVAT_WithoutDiscountField As Decimal

        Private fC_Price_WithVAT_WithoutDiscountFieldSpecified As Boolean

        Private fC_Price_WithoutVATField As Decimal

        Private fC_Price_WithoutVATFieldSpecified As Boolean

        Private fC_Price_WithoutVAT_UnitField As Decimal

        Private fC_Price_WithoutVAT_UnitFieldSpecified As Boolean

        Private fC_Price_WithoutVAT_Unit_OtherField As Decimal

        Private fC_Price_WithoutVAT_Unit_OtherFieldSpecified As Boolean

        ''' <summary>
        ''' Optional here, so an unsent ID differs from an ID of 0: with idFieldSpecified False no
        ''' ID element is written at all.
        ''' </summary>
        Private idField As Long

        Private idFieldSpecified As Boolean

        ''' <summary>
        ''' First of three Long identifiers (IDNum_Stock, IDNum_Stock_Card,
        ''' IDNum_Stock_Card_Variant), each with its own flag; nothing in this class keeps them
        ''' consistent with each other.
        ''' </summary>
        Private iDNum_StockField As Long

        Private iDNum_StockFieldSpecified As Boolean

        Private iDNum_Stock_CardField As Long

        Private iDNum_Stock_CardFieldSpecified As Boolean

        Private iDNum_Stock_Card_VariantField As Long

        Private iDNum_Stock_Card_VariantFieldSpecified As Boolean

        ''' <summary>
        ''' Optional flag value; nothing here ties it to FC_CurrencyCode or the FC_ prices, so any
        ''' consistency among them is up to the caller.
        ''' </summary>
        Private isForeignCurrencyField As Boolean

        Private isForeignCurrencyFieldSpecified As Boolean

        Private isUnit_OtherField As Boolean

        Private isUnit_OtherFieldSpecified As Boolean

        ''' <summary>
        ''' No Specified companion, so ItemCalculateType is always written; an instance never
        ''' assigned sends the enum's zero value.
        ''' </summary>
        Private itemCalculateTypeField As Document_Itemenm_ItemCalculateTypes

        ''' <summary>
        ''' The String fields from here to numberField need no flags, because Nothing already means
        ''' absent; their properties carry IsNullable so Nothing is written as a nil element.
        ''' </summary>
        Private nameField As String

        Private name_Unit_OtherField As String

        Private noticeField As String

        Private numberField As String

        ''' <summary>
        ''' Price_WithVAT and Price_WithVAT_Unit have no flags and are always written, even as 0,
        ''' while the Unit_Other and WithoutDiscount variants below are optional; adding or removing
        ''' a flag changes whether an element can be missing.
        ''' </summary>
        Private price_WithVATField As Decimal

        Private price_WithVAT_UnitField As Decimal

        Private price_WithVAT_Unit_OtherField As Decimal

        Private price_WithVAT_Unit_OtherFieldSpecified As Boolean

        Private price_WithVAT_WithoutDiscountField As Decimal

        Private price_WithVAT_WithoutDiscountFieldSpecified As Boolean

        ''' <summary>
        ''' Unlike the WithVAT total, every WithoutVAT price from here down carries a Specified
        ''' flag, so each is only sent when its flag is True.
        ''' </summary>
        Private price_WithoutVATField As Decimal

        Private price_WithoutVATFieldSpecified As Boolean

        Private price_WithoutVAT_UnitField As Decimal

        Private price_WithoutVAT_UnitFieldSpecified As Boolean

        Private price_WithoutVAT_Unit_OtherField As Decimal

        Private price_WithoutVAT_Unit_OtherFieldSpecified As Boolean

        Private price_WithoutVAT_WithoutDiscountField As Decimal

        Private price_WithoutVAT_WithoutDiscountFieldSpecified As Boolean

        ''' <summary>
        ''' An array of strings with no flag: Nothing is written as a nil wrapper element through
        ''' XmlArray IsNullable, and each item is written as a string element in the arrays
        ''' namespace named on Tag.
        ''' </summary>
        Private tagField() As String

        Private unitField As String

        Private unit_OtherField As String

        ''' <summary>
        ''' Optional Decimal held next to the Unit_Other strings; this class does no arithmetic with
        ''' it, so any relation to the amounts or prices is kept by the caller.
        ''' </summary>
        Private unit_Other_CoeficientField As Decimal

        Private unit_Other_CoeficientFieldSpecified As Boolean

        ''' <summary>
        ''' Byte with no flag, so VAT_Rate is always written and must fit 0 to 255; an incoming
        ''' value such as 300 or -1 makes deserialization fail.
        ''' </summary>
        Private vAT_RateField As Byte

        Private variantNameField As String

        ''' <summary>
        ''' First of seven SByte decimal-place settings, each optional with its own flag; values
        ''' must lie between -128 and 127. The leading underscore becomes part of the element name.
        ''' </summary>
        Private _DecimalPlace_AmountField As SByte

        Private _DecimalPlace_AmountFieldSpecified As Boolean

        Private _DecimalPlace_Price_VATField As SByte

        Private _DecimalPlace_Price_VATFieldSpecified As Boolean

        Private _DecimalPlace_Price_VAT_FCField As SByte

        Private _DecimalPlace_Price_VAT_FCFieldSpecified As Boolean

        Private _DecimalPlace_Price_WithVATField As SByte

        Private _DecimalPlace_Price_WithVATFieldSpecified As Boolean

        Private _DecimalPlace_Price_WithVAT_UnitField As SByte

        Private _DecimalPlace_Price_WithVAT_UnitFieldSpecified As Boolean

        Private _DecimalPlace_Price_WithoutVATField As SByte

        Private _DecimalPlace_Price_WithoutVATFieldSpecified As Boolean

        Private _DecimalPlace_Price_WithoutVAT_UnitField As SByte

        Private _DecimalPlace_Price_WithoutVAT_UnitFieldSpecified As Boolean

        '''<remarks/>
        Public Property Amount_Unit() As Decimal
            Get
                ' The getter and setter only pass the field through; no rounding or range check
                ' happens here, so 1.23456 is sent exactly as held.
                Return Me.amount_UnitField
            End Get
            Set
                Me.amount_UnitField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Amount_UnitOther() As Decimal
            Get
                ' Returns the value even while Amount_UnitOtherSpecified is False, so code reading
                ' it after deserialization should check the flag to know whether the element was
                ' present.
                Return Me.amount_UnitOtherField
            End Get
            Set
                Me.amount_UnitOtherField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property Amount_UnitOtherSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML; the serializer pairs it with
                ' Amount_UnitOther only through the name suffix Specified, so renaming one without
                ' the other breaks the pairing.
                Return Me.amount_UnitOtherFieldSpecified
            End Get
            Set
                ' The deserializer calls this setter with True when it reads an Amount_UnitOther
                ' element, so a received message fills the value and the flag together.
                Me.amount_UnitOtherFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property BarCode() As String
            Get
                ' Returns Nothing both when no BarCode was set and when a nil element was
                ' received; no flag tells these apart.
                Return Me.barCodeField
            End Get
            Set
                Me.barCodeField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property CashRegister_Code() As String
            Get
                Return Me.cashRegister_CodeField
            End Get
            Set
                Me.cashRegister_CodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Discount() As Decimal
            Get
                ' With Discount set to 10 and DiscountSpecified False, no Discount element is
                ' sent; after reading a message that contains Discount, DiscountSpecified becomes
                ' True.
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property DiscountSpecified() As Boolean
            Get
                Return Me.discountFieldSpecified
            End Get
            Set
                Me.discountFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property FC_CurrencyCode() As String
            Get
                ' A plain string with no format check here; Nothing goes out as a nil element
                ' rather than being omitted.
                Return Me.fC_CurrencyCodeField
            End Get
            Set
                Me.fC_CurrencyCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_ExchangeAmount() As Integer
            Get
                ' Returns the held Integer as is; 0 is only distinguishable from not-sent through
                ' FC_ExchangeAmountSpecified.
                Return Me.fC_ExchangeAmountField
            End Get
            Set
                Me.fC_ExchangeAmountField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_ExchangeAmountSpecified() As Boolean
            Get
                Return Me.fC_ExchangeAmountFieldSpecified
            End Get
            Set
                Me.fC_ExchangeAmountFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_ExchangeRate() As Decimal
            Get
                ' The Decimal keeps the rate exactly as received or set; this class never combines
                ' it with FC_ExchangeAmount or FC_IsInverseExchangeRate.
                Return Me.fC_ExchangeRateField
            End Get
            Set
                Me.fC_ExchangeRateField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_ExchangeRateSpecified() As Boolean
            Get
                Return Me.fC_ExchangeRateFieldSpecified
            End Get
            Set
                Me.fC_ExchangeRateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_IsInverseExchangeRate() As Boolean
            Get
                ' Read it together with FC_IsInverseExchangeRateSpecified: False here alone may
                ' mean either an explicit false or an element that never arrived.
                Return Me.fC_IsInverseExchangeRateField
            End Get
            Set
                Me.fC_IsInverseExchangeRateField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_IsInverseExchangeRateSpecified() As Boolean
            Get
                Return Me.fC_IsInverseExchangeRateFieldSpecified
            End Get
            Set
                Me.fC_IsInverseExchangeRateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_Price_WithVAT() As Decimal
            Get
                ' Same pattern as the other FC_ prices: the getter returns the stored Decimal and
                ' the setter stores it, leaving the matching flag unchanged.
                Return Me.fC_Price_WithVATField
            End Get
            Set
                Me.fC_Price_WithVATField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_Price_WithVATSpecified() As Boolean
            Get
                Return Me.fC_Price_WithVATFieldSpecified
            End Get
            Set
                ' Setting the value does not touch this flag, so a caller who assigns
                ' FC_Price_WithVAT must also set FC_Price_WithVATSpecified to True to send it.
                Me.fC_Price_WithVATFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_Price_WithVAT_Unit() As Decimal
            Get
                Return Me.fC_Price_WithVAT_UnitField
            End Get
            Set
                Me.fC_Price_WithVAT_UnitField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_Price_WithVAT_UnitSpecified() As Boolean
            Get
                Return Me.fC_Price_WithVAT_UnitFieldSpecified
            End Get
            Set
                Me.fC_Price_WithVAT_UnitFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_Price_WithVAT_Unit_Other() As Decimal
            Get
                Return Me.fC_Price_WithVAT_Unit_OtherField
            End Get
            Set
                Me.fC_Price_WithVAT_Unit_OtherField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_Price_WithVAT_Unit_OtherSpecified() As Boolean
            Get
                Return Me.fC_Price_WithVAT_Unit_OtherFieldSpecified
            End Get
            Set
                Me.fC_Price_WithVAT_Unit_OtherFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_Price_WithVAT_WithoutDiscount() As Decimal
            Get
                ' The WithoutDiscount value is stored independently of Discount and
                ' FC_Price_WithVAT; no price is derived from another anywhere in this class.
                Return Me.fC_Price_WithVAT_WithoutDiscountField
            End Get
            Set
                Me.fC_Price_WithVAT_WithoutDiscountField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_Price_WithVAT_WithoutDiscountSpecified() As Boolean
            Get
                Return Me.fC_Price_WithVAT_WithoutDiscountFieldSpecified
            End Get
            Set
                Me.fC_Price_WithVAT_WithoutDiscountFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_Price_WithoutVAT() As Decimal
            Get
                Return Me.fC_Price_WithoutVATField
            End Get
            Set
                Me.fC_Price_WithoutVATField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_Price_WithoutVATSpecified() As Boolean
            Get
                Return Me.fC_Price_WithoutVATFieldSpecified
            End Get
            Set
                Me.fC_Price_WithoutVATFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_Price_WithoutVAT_Unit() As Decimal
            Get
                Return Me.fC_Price_WithoutVAT_UnitField
            End Get
            Set
                Me.fC_Price_WithoutVAT_UnitField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_Price_WithoutVAT_UnitSpecified() As Boolean
            Get
                Return Me.fC_Price_WithoutVAT_UnitFieldSpecified
            End Get
            Set
                Me.fC_Price_WithoutVAT_UnitFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FC_Price_WithoutVAT_Unit_Other() As Decimal
            Get
                Return Me.fC_Price_WithoutVAT_Unit_OtherField
            End Get
            Set
                Me.fC_Price_WithoutVAT_Unit_OtherField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property FC_Price_WithoutVAT_Unit_OtherSpecified() As Boolean
            Get
                Return Me.fC_Price_WithoutVAT_Unit_OtherFieldSpecified
            End Get
            Set
                Me.fC_Price_WithoutVAT_Unit_OtherFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ID() As Long
            Get
                ' Returns 0 both for an ID of 0 and for one never received; IDSpecified is what
                ' separates the two.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property IDSpecified() As Boolean
            Get
                Return Me.idFieldSpecified
            End Get
            Set
                ' Must be set True when sending a Long ID, since the ID element is left out
                ' otherwise.
                Me.idFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IDNum_Stock() As Long
            Get
                ' The three stock identifiers are read and written independently; changing one
                ' does not clear or reset the others.
                Return Me.iDNum_StockField
            End Get
            Set
                Me.iDNum_StockField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property IDNum_StockSpecified() As Boolean
            Get
                Return Me.iDNum_StockFieldSpecified
            End Get
            Set
                Me.iDNum_StockFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IDNum_Stock_Card() As Long
            Get
                Return Me.iDNum_Stock_CardField
            End Get
            Set
                Me.iDNum_Stock_CardField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property IDNum_Stock_CardSpecified() As Boolean
            Get
                Return Me.iDNum_Stock_CardFieldSpecified
            End Get
            Set
                Me.iDNum_Stock_CardFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IDNum_Stock_Card_Variant() As Long
            Get
                Return Me.iDNum_Stock_Card_VariantField
            End Get
            Set
                Me.iDNum_Stock_Card_VariantField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property IDNum_Stock_Card_VariantSpecified() As Boolean
            Get
                Return Me.iDNum_Stock_Card_VariantFieldSpecified
            End Get
            Set
                Me.iDNum_Stock_Card_VariantFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IsForeignCurrency() As Boolean
            Get
                ' As with the other Boolean pairs, a False value only reaches the receiver when
                ' IsForeignCurrencySpecified is True.
                Return Me.isForeignCurrencyField
            End Get
            Set
                Me.isForeignCurrencyField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property IsForeignCurrencySpecified() As Boolean
            Get
                Return Me.isForeignCurrencyFieldSpecified
            End Get
            Set
                Me.isForeignCurrencyFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IsUnit_Other() As Boolean
            Get
                ' Nothing in this class links IsUnit_Other to Unit_Other, Name_Unit_Other or the
                ' Unit_Other prices; they are sent whether or not it is True.
                Return Me.isUnit_OtherField
            End Get
            Set
                Me.isUnit_OtherField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property IsUnit_OtherSpecified() As Boolean
            Get
                Return Me.isUnit_OtherFieldSpecified
            End Get
            Set
                Me.isUnit_OtherFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ItemCalculateType() As Document_Itemenm_ItemCalculateTypes
            Get
                ' Always written because no flag exists, so the default zero value is sent when a
                ' caller leaves the type unset.
                Return Me.itemCalculateTypeField
            End Get
            Set
                Me.itemCalculateTypeField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property Name() As String
            Get
                ' A nil element received for Name gives Nothing here, the same as a missing
                ' element.
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property Name_Unit_Other() As String
            Get
                Return Me.name_Unit_OtherField
            End Get
            Set
                Me.name_Unit_OtherField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Price_WithVAT() As Decimal
            Get
                ' Always serialized, so a price line built without Price_WithVAT sends 0 for it.
                Return Me.price_WithVATField
            End Get
            Set
                Me.price_WithVATField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Price_WithVAT_Unit() As Decimal
            Get
                Return Me.price_WithVAT_UnitField
            End Get
            Set
                ' Stores the value with no check against Price_WithVAT, so a unit price larger
                ' than the total is kept as given.
                Me.price_WithVAT_UnitField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Price_WithVAT_Unit_Other() As Decimal
            Get
                Return Me.price_WithVAT_Unit_OtherField
            End Get
            Set
                ' Optional, unlike Price_WithVAT_Unit just above; the value is only written when
                ' Price_WithVAT_Unit_OtherSpecified is True.
                Me.price_WithVAT_Unit_OtherField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property Price_WithVAT_Unit_OtherSpecified() As Boolean
            Get
                Return Me.price_WithVAT_Unit_OtherFieldSpecified
            End Get
            Set
                Me.price_WithVAT_Unit_OtherFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Price_WithVAT_WithoutDiscount() As Decimal
            Get
                Return Me.price_WithVAT_WithoutDiscountField
            End Get
            Set
                Me.price_WithVAT_WithoutDiscountField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property Price_WithVAT_WithoutDiscountSpecified() As Boolean
            Get
                Return Me.price_WithVAT_WithoutDiscountFieldSpecified
            End Get
            Set
                Me.price_WithVAT_WithoutDiscountFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Price_WithoutVAT() As Decimal
            Get
                Return Me.price_WithoutVATField
            End Get
            Set
                ' Stores the value only; Price_WithoutVATSpecified still has to be set True for it
                ' to be sent.
                Me.price_WithoutVATField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property Price_WithoutVATSpecified() As Boolean
            Get
                Return Me.price_WithoutVATFieldSpecified
            End Get
            Set
                Me.price_WithoutVATFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Price_WithoutVAT_Unit() As Decimal
            Get
                Return Me.price_WithoutVAT_UnitField
            End Get
            Set
                Me.price_WithoutVAT_UnitField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property Price_WithoutVAT_UnitSpecified() As Boolean
            Get
                Return Me.price_WithoutVAT_UnitFieldSpecified
            End Get
            Set
                Me.price_WithoutVAT_UnitFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Price_WithoutVAT_Unit_Other() As Decimal
            Get
                Return Me.price_WithoutVAT_Unit_OtherField
            End Get
            Set
                Me.price_WithoutVAT_Unit_OtherField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property Price_WithoutVAT_Unit_OtherSpecified() As Boolean
            Get
                Return Me.price_WithoutVAT_Unit_OtherFieldSpecified
            End Get
            Set
                Me.price_WithoutVAT_Unit_OtherFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Price_WithoutVAT_WithoutDiscount() As Decimal
            Get
                ' Kept separate from Price_WithoutVAT and Discount; no amount here is computed
                ' from another.
                Return Me.price_WithoutVAT_WithoutDiscountField
            End Get
            Set
                Me.price_WithoutVAT_WithoutDiscountField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property Price_WithoutVAT_WithoutDiscountSpecified() As Boolean
            Get
                Return Me.price_WithoutVAT_WithoutDiscountFieldSpecified
            End Get
            Set
                Me.price_WithoutVAT_WithoutDiscountFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <XmlArray(IsNullable:=true), XmlArrayItem([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>
        Public Property Tag() As String()
            Get
                ' Returns the held array itself, so changing its items through the returned
                ' reference changes what this instance serializes next.
                Return Me.tagField
            End Get
            Set
                ' Assigning Nothing makes Tag go out as a nil element, while an array of length
                ' zero goes out as an empty wrapper with no items.
                Me.tagField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property Unit() As String
            Get
                ' Unit and Unit_Other are independent strings; Nothing for either becomes a nil
                ' element.
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property Unit_Other() As String
            Get
                Return Me.unit_OtherField
            End Get
            Set
                Me.unit_OtherField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Unit_Other_Coeficient() As Decimal
            Get
                ' Returns the stored Decimal; 0 is only a sent value when
                ' Unit_Other_CoeficientSpecified is True.
                Return Me.unit_Other_CoeficientField
            End Get
            Set
                Me.unit_Other_CoeficientField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property Unit_Other_CoeficientSpecified() As Boolean
            Get
                Return Me.unit_Other_CoeficientFieldSpecified
            End Get
            Set
                Me.unit_Other_CoeficientFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property VAT_Rate() As Byte
            Get
                ' Always written, so 0 goes out when VAT_Rate was never set; the Byte type itself
                ' rules out negative rates.
                Return Me.vAT_RateField
            End Get
            Set
                Me.vAT_RateField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElement(IsNullable:=true)>
        Public Property VariantName() As String
            Get
                Return Me.variantNameField
            End Get
            Set
                Me.variantNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property _DecimalPlace_Amount() As SByte
            Get
                ' An SByte such as 2 is stored and sent as is; this class applies none of the
                ' decimal-place values to the prices it holds.
                Return Me._DecimalPlace_AmountField
            End Get
            Set
                Me._DecimalPlace_AmountField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property _DecimalPlace_AmountSpecified() As Boolean
            Get
                Return Me._DecimalPlace_AmountFieldSpecified
            End Get
            Set
                ' Each of the seven decimal-place settings needs its own flag set before it is
                ' sent; setting one flag does not affect the others.
                Me._DecimalPlace_AmountFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property _DecimalPlace_Price_VAT() As SByte
            Get
                Return Me._DecimalPlace_Price_VATField
            End Get
            Set
                Me._DecimalPlace_Price_VATField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property _DecimalPlace_Price_VATSpecified() As Boolean
            Get
                Return Me._DecimalPlace_Price_VATFieldSpecified
            End Get
            Set
                Me._DecimalPlace_Price_VATFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property _DecimalPlace_Price_VAT_FC() As SByte
            Get
                Return Me._DecimalPlace_Price_VAT_FCField
            End Get
            Set
                ' The FC variant is stored separately from _DecimalPlace_Price_VAT, so the two may
                ' differ.
                Me._DecimalPlace_Price_VAT_FCField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property _DecimalPlace_Price_VAT_FCSpecified() As Boolean
            Get
                Return Me._DecimalPlace_Price_VAT_FCFieldSpecified
            End Get
            Set
                Me._DecimalPlace_Price_VAT_FCFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property _DecimalPlace_Price_WithVAT() As SByte
            Get
                Return Me._DecimalPlace_Price_WithVATField
            End Get
            Set
                Me._DecimalPlace_Price_WithVATField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property _DecimalPlace_Price_WithVATSpecified() As Boolean
            Get
                Return Me._DecimalPlace_Price_WithVATFieldSpecified
            End Get
            Set
                Me._DecimalPlace_Price_WithVATFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property _DecimalPlace_Price_WithVAT_Unit() As SByte
            Get
                Return Me._DecimalPlace_Price_WithVAT_UnitField
            End Get
            Set
                Me._DecimalPlace_Price_WithVAT_UnitField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property _DecimalPlace_Price_WithVAT_UnitSpecified() As Boolean
            Get
                Return Me._DecimalPlace_Price_WithVAT_UnitFieldSpecified
            End Get
            Set
                Me._DecimalPlace_Price_WithVAT_UnitFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property _DecimalPlace_Price_WithoutVAT() As SByte
            Get
                Return Me._DecimalPlace_Price_WithoutVATField
            End Get
            Set
                Me._DecimalPlace_Price_WithoutVATField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property _DecimalPlace_Price_WithoutVATSpecified() As Boolean
            Get
                Return Me._DecimalPlace_Price_WithoutVATFieldSpecified
            End Get
            Set
                Me._DecimalPlace_Price_WithoutVATFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property _DecimalPlace_Price_WithoutVAT_Unit() As SByte
            Get
                Return Me._DecimalPlace_Price_WithoutVAT_UnitField
            End Get
            Set
                Me._DecimalPlace_Price_WithoutVAT_UnitField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
        Public Property _DecimalPlace_Price_WithoutVAT_UnitSpecified() As Boolean
            Get
                Return Me._DecimalPlace_Price_WithoutVAT_UnitFieldSpecified
            End Get
            Set
                Me._DecimalPlace_Price_WithoutVAT_UnitFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <DebuggerStepThroughAttribute(), DesignerCategoryAttribute("code"), XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>
    Public Class ResultValueOfHotel_ReservationAvailabilityInfoWzKyX03Q

        ''' <summary>
        ''' Wraps availability data together with status fields; an unset data is written as a nil
        ''' element because of IsNullable on data.
        ''' </summary>
        Private dataField As Hotel_ReservationAvailabilityInfo

        Private descriptionField As String

        ''' <summary>
        ''' Optional Integer; a reply without errNumber leaves both it and errNumberFieldSpecified
        ''' at their defaults of 0 and False.
        ''' </summary>
        Private errNumberField As Integer

        Private errNumberFieldSpecified As Boolean

        ''' <summary>
        ''' With resultFieldSpecified False, a result of False cannot be told apart from a response
        ''' that carried no result element, so callers should check resultSpecified first.
        ''' </summary>
        Private resultField As Boolean

        Private resultFieldSpecified As Boolean

        '''<remarks/>
        <XmlElementAttribute(IsNullable:=true)>
        Public Property data() As Hotel_ReservationAvailabilityInfo
            Get
                ' Returns Nothing when the response carried a nil or missing data element, so
                ' callers must check for Nothing before use.
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property

        '''<remarks/>
        <XmlElementAttribute(IsNullable:=true)>
        Public Property description() As String
            Get
                ' Free text with no format enforced here; Nothing means nil or absent.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property errNumber() As Integer
            Get
                ' Read errNumberSpecified first: 0 here may be a sent value or merely the default.
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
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
                ' The lower-case property names become lower-case element names, so renaming
                ' result changes what the serializer reads and writes.
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnore()>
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
    <XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"), DesignerCategoryAttribute("code"), DebuggerStepThroughAttribute()>
    Public Class Hotel_RoomReservationAvailabilityArg

        ''' <summary>
        ''' Argument object whose elements, like the other classes, follow declaration order;
        ''' HotelReservation is a nested object serialized in full when not Nothing.
        ''' </summary>
        Private hotelReservationField As Hotel_Reservation

        ''' <summary>
        ''' Optional Boolean: with priceCalculateFieldSpecified False, no PriceCalculate element is
        ''' sent, which differs from sending false.
        ''' </summary>
        Private priceCalculateField As Boolean

        Private priceCalculateFieldSpecified As Boolean

        Private priceCategoryGuestNameField As String

        ''' <summary>
        ''' Same optional pattern as priceCalculateField; both flags must be set separately for the
        ''' two switches to be sent.
        ''' </summary>
        Private roomTypeAllowChangeField As Boolean

        Private roomTypeAllowChangeFieldSpecified As Boolean

        '''<remarks/>
        <XmlElementAttribute(IsNullable:=true)>
        Public Property HotelReservation() As Hotel_Reservation
            Get
                ' Returns the held reference, so changes made through it to the reservation are
                ' part of what gets serialized next.
                Return Me.hotelReservationField
            End Get
            Set
                Me.hotelReservationField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PriceCalculate() As Boolean
            Get
                Return Me.priceCalculateField
            End Get
            Set
                Me.priceCalculateField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnoreAttribute()>
        Public Property PriceCalculateSpecified() As Boolean
            Get
                Return Me.priceCalculateFieldSpecified
            End Get
            Set
                Me.priceCalculateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <XmlElementAttribute(IsNullable:=true)>
        Public Property PriceCategoryGuestName() As String
            Get
                ' Nothing is sent as a nil PriceCategoryGuestName element rather than omitted.
                Return Me.priceCategoryGuestNameField
            End Get
            Set
                Me.priceCategoryGuestNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RoomTypeAllowChange() As Boolean
            Get
                Return Me.roomTypeAllowChangeField
            End Get
            Set
                Me.roomTypeAllowChangeField = value
            End Set
        End Property

        '''<remarks/>
        <XmlIgnoreAttribute()>
        Public Property RoomTypeAllowChangeSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag off the wire; the serializer only uses it to decide
                ' whether RoomTypeAllowChange is written.
                Return Me.roomTypeAllowChangeFieldSpecified
            End Get
            Set
                Me.roomTypeAllowChangeFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
