' Defines plain data classes that XmlSerializer maps to and from XML elements in the namespace
' given by each XmlTypeAttribute. None of them holds logic beyond storing what is assigned. Data
' nests downward: the result wrapper holds one StockCardInventoryData, which holds an array of
' StockCardInventoryItem, and each item holds its own StockCardPriceValues and an array of
' StockCardInventoryVariantItem; StockCardFindData separately holds an array of StockCard. Every
' value-type member is paired with a Boolean ...Specified property that is kept out of the XML but
' decides whether that member is written, so callers must set both the value and its flag before
' serializing, and must check the flag after deserializing. Every reference-type member carries
' IsNullable, so Nothing is written as an explicit nil element rather than dropped.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these trivial accessors, and
    ''' DesignerCategory("code") opens the type in the code editor rather than a designer.
    ''' XmlTypeAttribute sets the XML namespace the serializer writes and expects for this type's
    ''' content, so changing that string changes what the type will match on read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardInventoryItem
        
        ''' <summary>
        ''' Backing store for AmountDeficit. As with every Decimal amount below, a new instance
        ''' holds 0 until assigned, and that 0 is not written unless the matching Specified flag is
        ''' also set.
        ''' </summary>
        Private amountDeficitField As Decimal
        
        ''' <summary>
        ''' Defaults to False, so a freshly built item serializes with no AmountDeficit element at
        ''' all. For example, AmountDeficit = 12.5 with this flag left False sends nothing, and the
        ''' reader gets 0 with its own flag False.
        ''' </summary>
        Private amountDeficitFieldSpecified As Boolean
        
        Private amountEvidenceField As Decimal
        
        Private amountEvidenceFieldSpecified As Boolean
        
        Private amountEvidenceActualField As Decimal
        
        Private amountEvidenceActualFieldSpecified As Boolean
        
        Private amountPhysicalField As Decimal
        
        Private amountPhysicalFieldSpecified As Boolean
        
        ''' <summary>
        ''' AmountPhysicalIsSet is itself a Boolean payload and is separate from its Specified flag.
        ''' IsSet = False with Specified = True writes an element containing false, while Specified
        ''' = False omits the element whatever IsSet holds.
        ''' </summary>
        Private amountPhysicalIsSetField As Boolean
        
        Private amountPhysicalIsSetFieldSpecified As Boolean
        
        Private amountPhysicalPreviousField As Decimal
        
        Private amountPhysicalPreviousFieldSpecified As Boolean
        
        Private amountSurplusField As Decimal
        
        Private amountSurplusFieldSpecified As Boolean
        
        Private barCodeField As String
        
        Private cardNumberField As String
        
        Private cashRegisterCodeField As String
        
        Private catalogNumberField As String
        
        ''' <summary>
        ''' Long identifier with no range check here; 0 is both the default and a value that can be
        ''' sent, and IDNumSpecified is the only thing that tells the two apart.
        ''' </summary>
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private isSelectedField As Boolean
        
        Private isSelectedFieldSpecified As Boolean
        
        Private locationField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' Reference-type member, so it has no Specified partner. Whether it is written or sent as
        ''' nil depends only on whether it is Nothing.
        ''' </summary>
        Private priceValuesField As StockCardPriceValues
        
        Private productGroupField As String
        
        Private stockGroupField As String
        
        Private stockIDNumField As Long
        
        Private stockIDNumFieldSpecified As Boolean
        
        Private stockNameField As String
        
        Private unitField As String
        
        Private unit_CalculationField As Boolean
        
        Private unit_CalculationFieldSpecified As Boolean
        
        Private unit_IncomeField As String
        
        ''' <summary>
        ''' Double conversion factor stored as received. Nothing in this class validates it or
        ''' divides by it, so 0, negative or NaN values pass through unchanged.
        ''' </summary>
        Private unit_Income_CoefficientField As Double
        
        Private unit_Income_CoefficientFieldSpecified As Boolean
        
        Private unit_OutcomeField As String
        
        Private unit_Outcome_CoefficientField As Double
        
        Private unit_Outcome_CoefficientFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array of variant rows. It is Nothing by default, and it stays distinct from a
        ''' zero-length array when serialized.
        ''' </summary>
        Private variantsField() As StockCardInventoryVariantItem
        
        ''' <summary>
        ''' The setter stores the value only and does not touch AmountDeficitSpecified. Assigning an
        ''' amount does not, on its own, make it appear in the XML.
        ''' </summary>
        Public Property AmountDeficit() As Decimal
            Get
                Return Me.amountDeficitField
            End Get
            Set
                Me.amountDeficitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML, but XmlSerializer still finds it by the name
        ''' pattern Member + "Specified". It reads the flag to decide whether to write AmountDeficit
        ''' and sets it to True when the element is present on read. Renaming either property
        ''' without the other breaks the pairing, and the amount is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountDeficitSpecified() As Boolean
            Get
                Return Me.amountDeficitFieldSpecified
            End Get
            Set
                Me.amountDeficitFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same value-plus-flag contract as AmountDeficit. Set AmountEvidenceSpecified as well, or
        ''' the amount is omitted.
        ''' </summary>
        Public Property AmountEvidence() As Decimal
            Get
                Return Me.amountEvidenceField
            End Get
            Set
                Me.amountEvidenceField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountEvidenceSpecified() As Boolean
            Get
                Return Me.amountEvidenceFieldSpecified
            End Get
            Set
                Me.amountEvidenceFieldSpecified = value
            End Set
        End Property
        
        Public Property AmountEvidenceActual() As Decimal
            Get
                Return Me.amountEvidenceActualField
            End Get
            Set
                Me.amountEvidenceActualField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountEvidenceActualSpecified() As Boolean
            Get
                Return Me.amountEvidenceActualFieldSpecified
            End Get
            Set
                Me.amountEvidenceActualFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' When reading, compare AmountPhysicalSpecified before trusting this value: an absent
        ''' element and a real 0 both give 0 here.
        ''' </summary>
        Public Property AmountPhysical() As Decimal
            Get
                Return Me.amountPhysicalField
            End Get
            Set
                Me.amountPhysicalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalSpecified() As Boolean
            Get
                Return Me.amountPhysicalFieldSpecified
            End Get
            Set
                Me.amountPhysicalFieldSpecified = value
            End Set
        End Property
        
        Public Property AmountPhysicalIsSet() As Boolean
            Get
                Return Me.amountPhysicalIsSetField
            End Get
            Set
                Me.amountPhysicalIsSetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalIsSetSpecified() As Boolean
            Get
                Return Me.amountPhysicalIsSetFieldSpecified
            End Get
            Set
                Me.amountPhysicalIsSetFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of AmountPhysical. Assigning one does not copy into or compare with the
        ''' other.
        ''' </summary>
        Public Property AmountPhysicalPrevious() As Decimal
            Get
                Return Me.amountPhysicalPreviousField
            End Get
            Set
                Me.amountPhysicalPreviousField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalPreviousSpecified() As Boolean
            Get
                Return Me.amountPhysicalPreviousFieldSpecified
            End Get
            Set
                Me.amountPhysicalPreviousFieldSpecified = value
            End Set
        End Property
        
        Public Property AmountSurplus() As Decimal
            Get
                Return Me.amountSurplusField
            End Get
            Set
                Me.amountSurplusField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountSurplusSpecified() As Boolean
            Get
                Return Me.amountSurplusFieldSpecified
            End Get
            Set
                Me.amountSurplusFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable makes Nothing serialize as an element marked xsi:nil rather than being left
        ''' out, and a nil element reads back as Nothing. The same holds for every string property
        ''' below that carries this attribute.
        ''' </summary>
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
        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CatalogNumber() As String
            Get
                Return Me.catalogNumberField
            End Get
            Set
                Me.catalogNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with IDNumSpecified like the Decimal amounts. When reading, check IDNumSpecified
        ''' before treating 0 as a real identifier.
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
        ''' A False here with IsSelectedSpecified False means the element was absent, not that the
        ''' sender chose False.
        ''' </summary>
        Public Property IsSelected() As Boolean
            Get
                Return Me.isSelectedField
            End Get
            Set
                Me.isSelectedField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IsSelectedSpecified() As Boolean
            Get
                Return Me.isSelectedFieldSpecified
            End Get
            Set
                Me.isSelectedFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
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
        
        ''' <summary>
        ''' The nested StockCardPriceValues object is written as a child element using its own
        ''' serialization rules. Nothing is sent as nil, and there is no Specified flag to suppress
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PriceValues() As StockCardPriceValues
            Get
                Return Me.priceValuesField
            End Get
            Set
                Me.priceValuesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property ProductGroup() As String
            Get
                Return Me.productGroupField
            End Get
            Set
                Me.productGroupField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StockGroup() As String
            Get
                Return Me.stockGroupField
            End Get
            Set
                Me.stockGroupField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Separate Long from IDNum with its own Specified flag. Neither is checked against the
        ''' other.
        ''' </summary>
        Public Property StockIDNum() As Long
            Get
                Return Me.stockIDNumField
            End Get
            Set
                Me.stockIDNumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property StockIDNumSpecified() As Boolean
            Get
                Return Me.stockIDNumFieldSpecified
            End Get
            Set
                Me.stockIDNumFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StockName() As String
            Get
                Return Me.stockNameField
            End Get
            Set
                Me.stockNameField = value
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
        ''' Boolean payload paired with Unit_CalculationSpecified. Leaving the flag False omits the
        ''' element even when this is True.
        ''' </summary>
        Public Property Unit_Calculation() As Boolean
            Get
                Return Me.unit_CalculationField
            End Get
            Set
                Me.unit_CalculationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Unit_CalculationSpecified() As Boolean
            Get
                Return Me.unit_CalculationFieldSpecified
            End Get
            Set
                Me.unit_CalculationFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Unit_Income() As String
            Get
                Return Me.unit_IncomeField
            End Get
            Set
                Me.unit_IncomeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Value and flag must be set together. For example, Unit_Income_Coefficient = 2.5 with the
        ''' flag left False sends no element, and the receiver sees 0.
        ''' </summary>
        Public Property Unit_Income_Coefficient() As Double
            Get
                Return Me.unit_Income_CoefficientField
            End Get
            Set
                Me.unit_Income_CoefficientField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Unit_Income_CoefficientSpecified() As Boolean
            Get
                Return Me.unit_Income_CoefficientFieldSpecified
            End Get
            Set
                Me.unit_Income_CoefficientFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain nullable string with no link to Unit_Outcome_Coefficient. Either can be set
        ''' without the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Unit_Outcome() As String
            Get
                Return Me.unit_OutcomeField
            End Get
            Set
                Me.unit_OutcomeField = value
            End Set
        End Property
        
        Public Property Unit_Outcome_Coefficient() As Double
            Get
                Return Me.unit_Outcome_CoefficientField
            End Get
            Set
                Me.unit_Outcome_CoefficientField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Unit_Outcome_CoefficientSpecified() As Boolean
            Get
                Return Me.unit_Outcome_CoefficientFieldSpecified
            End Get
            Set
                Me.unit_Outcome_CoefficientFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes an outer Variants element wrapping one child per entry. Nothing produces
        ''' a nil wrapper, and a zero-length array produces an empty wrapper, so the two cases stay
        ''' distinct in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Variants() As StockCardInventoryVariantItem()
            Get
                Return Me.variantsField
            End Get
            Set
                Me.variantsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one page of inventory items plus the page position and the name shared by the listing.
    ''' PageIndex and PageCount are stored as given, and nothing here checks them against each other
    ''' or against Items.Length.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardInventoryData
        
        Private amountEvidenceShowField As Boolean
        
        Private amountEvidenceShowFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as a String, so no date parsing or format checking happens in this class; whatever
        ''' text is assigned is written unchanged.
        ''' </summary>
        Private dateBeginField As String
        
        ''' <summary>
        ''' Each element is a StockCardInventoryItem that carries its own Specified flags. This
        ''' array can be Nothing, which is sent as a nil wrapper.
        ''' </summary>
        Private itemsField() As StockCardInventoryItem
        
        Private pageCountField As Integer
        
        Private pageCountFieldSpecified As Boolean
        
        Private pageIndexField As Integer
        
        Private pageIndexFieldSpecified As Boolean
        
        Private stockNameField As String
        
        ''' <summary>
        ''' Boolean paired with AmountEvidenceShowSpecified. Only the flag controls whether it is
        ''' written.
        ''' </summary>
        Public Property AmountEvidenceShow() As Boolean
            Get
                Return Me.amountEvidenceShowField
            End Get
            Set
                Me.amountEvidenceShowField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountEvidenceShowSpecified() As Boolean
            Get
                Return Me.amountEvidenceShowFieldSpecified
            End Get
            Set
                Me.amountEvidenceShowFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateBegin() As String
            Get
                Return Me.dateBeginField
            End Get
            Set
                Me.dateBeginField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Items() As StockCardInventoryItem()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer with no bounds check. A PageIndex larger than PageCount, or negative values, are
        ''' stored and sent as they are.
        ''' </summary>
        Public Property PageCount() As Integer
            Get
                Return Me.pageCountField
            End Get
            Set
                Me.pageCountField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PageCountSpecified() As Boolean
            Get
                Return Me.pageCountFieldSpecified
            End Get
            Set
                Me.pageCountFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check PageIndexSpecified on read, because an absent element and an index of 0 both leave
        ''' 0 here.
        ''' </summary>
        Public Property PageIndex() As Integer
            Get
                Return Me.pageIndexField
            End Get
            Set
                Me.pageIndexField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PageIndexSpecified() As Boolean
            Get
                Return Me.pageIndexFieldSpecified
            End Get
            Set
                Me.pageIndexFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StockName() As String
            Get
                Return Me.stockNameField
            End Get
            Set
                Me.stockNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Envelope combining a success flag, an error number, a description and a
    ''' StockCardInventoryData payload. Callers must read each value-type member together with its
    ''' Specified flag to know whether the sender supplied it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfStockCardInventoryDataWzKyX03Q
        
        ''' <summary>
        ''' Payload of the envelope. Nothing is carried as a nil element, so a reader can get a
        ''' result with no data.
        ''' </summary>
        Private dataField As StockCardInventoryData
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' No ElementName is given, so the serializer uses the lowercase property name as the
        ''' element name. Renaming the property changes the XML it reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As StockCardInventoryData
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
        
        ''' <summary>
        ''' Integer paired with errNumberSpecified. An absent element leaves this at 0 with the flag
        ''' False, which is not the same as a sent 0.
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
        
        ''' <summary>
        ''' A False here with resultSpecified False is indistinguishable by value alone from an
        ''' omitted element. Test resultSpecified first to tell a reported failure from a missing
        ''' result.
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
    ''' Carries a partner identifier, a price level and a stock name. The two Long members are only
    ''' written when their Specified flags are set, while StockName is always written, as nil when
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardInventoryListArg
        
        ''' <summary>
        ''' Long identifier stored as given. Leaving BusinessPartnerIDNumSpecified False omits it
        ''' entirely rather than sending 0.
        ''' </summary>
        Private businessPartnerIDNumField As Long
        
        Private businessPartnerIDNumFieldSpecified As Boolean
        
        Private price_LevelField As Long
        
        Private price_LevelFieldSpecified As Boolean
        
        Private stockNameField As String
        
        Public Property BusinessPartnerIDNum() As Long
            Get
                Return Me.businessPartnerIDNumField
            End Get
            Set
                Me.businessPartnerIDNumField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BusinessPartnerIDNumSpecified() As Boolean
            Get
                Return Me.businessPartnerIDNumFieldSpecified
            End Get
            Set
                Me.businessPartnerIDNumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as a Long with no range check. It is written only when Price_LevelSpecified is
        ''' True.
        ''' </summary>
        Public Property Price_Level() As Long
            Get
                Return Me.price_LevelField
            End Get
            Set
                Me.price_LevelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Price_LevelSpecified() As Boolean
            Get
                Return Me.price_LevelFieldSpecified
            End Get
            Set
                Me.price_LevelFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable string. Nothing is sent as an explicit nil element, unlike the Long members,
        ''' which vanish when unflagged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property StockName() As String
            Get
                Return Me.stockNameField
            End Get
            Set
                Me.stockNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has no value-type members, so it has no Specified flags. Both members are serialized
    ''' whenever present and sent as nil when Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardFindData
        
        Private itemsField() As StockCard
        
        Private stockOrStockGroupNameField As String
        
        ''' <summary>
        ''' StockCard array wrapped in an outer Items element. Nothing and a zero-length array stay
        ''' distinct, as with the other arrays here.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Items() As StockCard()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A single string field. Nothing in this class records or checks whether the text names a
        ''' stock or a stock group.
        ''' </summary>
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
    
End Namespace
