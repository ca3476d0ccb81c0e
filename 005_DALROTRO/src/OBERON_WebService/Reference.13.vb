' Defines the data types that carry release notes, stock-card inventory batches and stock-card
' prices between this program and a web service, in the shape XmlSerializer reads and writes.
' Every class here is a plain holder: each public property reads or writes one private field, with
' no checks, defaults or calculations, so whatever a caller assigns is what gets sent. Each
' value-typed member is paired with an XmlIgnore'd ...Specified flag that decides whether the
' element is written at all, while each String, array or object member carries IsNullable so that
' Nothing travels as an explicit nil element. Two ResultValue... wrappers carry a result flag,
' error number, description and payload, and ReleaseNote derives from the empty
' WebServiceBaseEngine, whose XmlInclude lets the serializer recognise a ReleaseNote where the
' base type is declared.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory("code") keeps the IDE from opening the class in a designer. The XmlType
    ''' namespace here is the release-notes one, not the one used by WebServiceBaseEngine and the
    ''' other classes; the data array of ResultValueOfArrayOfReleaseNoteqIs2nd_PU names the same
    ''' namespace for its items, and item elements in any other namespace are not read into
    ''' ReleaseNote, so the two strings must stay equal.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON.ReleaseNotes")>  _
    Public Class ReleaseNote
        Inherits DALROTRO.OBERON_WebService.WebServiceBaseEngine
        
        ''' <summary>
        ''' Backing field for BranchName; it starts as Nothing, which the serializer writes as a nil
        ''' element rather than leaving the element out.
        ''' </summary>
        Private branchNameField As String
        
        ''' <summary>
        ''' The getter hands back this same object reference, so changing a member of the returned
        ''' partner changes the partner held by this release note.
        ''' </summary>
        Private businessPartnerField As DocumentBusinessPartner
        
        ''' <summary>
        ''' The document date is kept as text, not as a Date; nothing here parses or checks its
        ''' format, so the string goes out exactly as assigned and comes back exactly as received.
        ''' </summary>
        Private dateDocumentField As String
        
        ''' <summary>
        ''' As an enumeration this is a value type and can never be Nothing, so whether it appears
        ''' in the XML is decided only by hasAmountStockOutFieldSpecified.
        ''' </summary>
        Private hasAmountStockOutField As ReleaseNoteenm_HasAmountStockOut
        
        ''' <summary>
        ''' Starts False, so HasAmountStockOut is left out of the XML until a caller sets
        ''' HasAmountStockOutSpecified to True; when XmlSerializer reads the element it sets this
        ''' flag to True itself.
        ''' </summary>
        Private hasAmountStockOutFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to 0. A ReleaseNote read from XML without an IDNum element has IDNum = 0 and
        ''' IDNumSpecified = False, which is the only way to tell an absent number from a real 0.
        ''' </summary>
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing and an empty array are different states: Nothing is written as a nil Items
        ''' element, while an array of length 0 is written as an Items element with no children.
        ''' </summary>
        Private itemsField() As ReleaseNote_Item
        
        Private movementDocumentTypeField As String
        
        ''' <summary>
        ''' Free text with no length or content check here.
        ''' </summary>
        Private noticeField As String
        
        Private numberField As String
        
        ''' <summary>
        ''' Kept as a String, so leading zeros or letters in an order number survive the round trip
        ''' unchanged.
        ''' </summary>
        Private numberOrderField As String
        
        ''' <summary>
        ''' Object reference shared with the caller in the same way as businessPartnerField; a nil
        ''' element on input leaves it as Nothing.
        ''' </summary>
        Private priceValuesField As DocumentPrices
        
        ''' <summary>
        ''' Held as a String rather than a Guid, so no format check is made and any text, including
        ''' an empty string, is accepted and sent.
        ''' </summary>
        Private recordGUIDField As String
        
        ''' <summary>
        ''' False is both the default and a real answer; only settledFieldSpecified shows whether
        ''' False was actually sent or simply never set.
        ''' </summary>
        Private settledField As Boolean
        
        Private settledFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same rule as iDNumField: 0 with the Specified flag False means the stock number was not
        ''' supplied.
        ''' </summary>
        Private stockIDNumField As Long
        
        Private stockIDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing is sent as a nil element because of IsNullable on the StockName property.
        ''' </summary>
        Private stockNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BranchName() As String
            Get
                Return Me.branchNameField
            End Get
            Set
                Me.branchNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BusinessPartner() As DocumentBusinessPartner
            Get
                Return Me.businessPartnerField
            End Get
            Set
                Me.businessPartnerField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateDocument() As String
            Get
                Return Me.dateDocumentField
            End Get
            Set
                Me.dateDocumentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HasAmountStockOut() As ReleaseNoteenm_HasAmountStockOut
            Get
                Return Me.hasAmountStockOutField
            End Get
            Set
                ' Setting the value does not touch HasAmountStockOutSpecified; a caller must set
                ' both, in either order, before serialization, or the new value is silently left
                ' out of the request.
                Me.hasAmountStockOutField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HasAmountStockOutSpecified() As Boolean
            Get
                Return Me.hasAmountStockOutFieldSpecified
            End Get
            Set
                Me.hasAmountStockOutFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDNum() As Long
            Get
                Return Me.iDNumField
            End Get
            Set
                ' For example, IDNum = 42 with IDNumSpecified still False produces no IDNum
                ' element at all, so the service receives no number.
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
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Items() As ReleaseNote_Item()
            Get
                ' Returns the stored array itself, not a copy, so writing into its elements
                ' changes this note's items directly.
                Return Me.itemsField
            End Get
            Set
                ' The array is stored by reference; a caller that keeps and later changes the
                ' array it assigned changes this note as well.
                Me.itemsField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property MovementDocumentType() As String
            Get
                Return Me.movementDocumentTypeField
            End Get
            Set
                Me.movementDocumentTypeField = value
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
                ' No uniqueness or format rule is kept here; two notes may hold the same Number.
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumberOrder() As String
            Get
                Return Me.numberOrderField
            End Get
            Set
                Me.numberOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PriceValues() As DocumentPrices
            Get
                Return Me.priceValuesField
            End Get
            Set
                Me.priceValuesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property RecordGUID() As String
            Get
                Return Me.recordGUIDField
            End Get
            Set
                Me.recordGUIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Settled() As Boolean
            Get
                Return Me.settledField
            End Get
            Set
                ' Like the other value-typed setters, this leaves SettledSpecified unchanged, so
                ' Settled = True is only sent once SettledSpecified is also True.
                Me.settledField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SettledSpecified() As Boolean
            Get
                Return Me.settledFieldSpecified
            End Get
            Set
                Me.settledFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StockIDNum() As Long
            Get
                Return Me.stockIDNumField
            End Get
            Set
                ' A negative value is accepted, since Long has no range check beyond its own
                ' limits.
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReleaseNote)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class WebServiceBaseEngine
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfReleaseNoteqIs2nd_PU
        
        ''' <summary>
        ''' Result envelope for a call that returns release notes: result and errNumber are value
        ''' types gated by their Specified flags, description is free text and data holds the notes.
        ''' No code here ties the fields together, so data may be Nothing, empty or filled whatever
        ''' result says, and each field has to be read on its own.
        ''' </summary>
        Private dataField() As ReleaseNote
        
        Private descriptionField As String
        
        ''' <summary>
        ''' 0 is the default, so an error number of 0 that was sent and one that was never sent are
        ''' told apart only by errNumberFieldSpecified.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' When resultFieldSpecified is False after reading, the element was absent and this False
        ''' is just the default, not a failure reported by the service.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON.ReleaseNotes"),  _
         System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As ReleaseNote()
            Get
                ' Returns the stored array reference; each element is a ReleaseNote read with the
                ' namespace named in the XmlArrayItem attribute above.
                Return Me.dataField
            End Get
            Set
                ' Nothing is written as a nil data element and an empty array as an empty one,
                ' following the same IsNullable rule as ReleaseNote.Items.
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
                ' XmlIgnore keeps this flag itself out of the XML; it only steers whether
                ' errNumber is written.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardInventoryItemBatch
        
        ''' <summary>
        ''' One stock card in an inventory batch, carrying its physical amount, the previous
        ''' physical amount, identifiers, a name and its variants; StockCardInventoryListBatchArg
        ''' holds an array of these. Amounts are Decimal, so a value such as 12.5 is kept exactly
        ''' rather than as a binary fraction.
        ''' </summary>
        Private amountPhysicalField As Decimal
        
        Private amountPhysicalFieldSpecified As Boolean
        
        ''' <summary>
        ''' This Boolean is data in its own right and is separate from amountPhysicalFieldSpecified:
        ''' that flag only decides whether AmountPhysical is written, while this value is sent as
        ''' its own element, itself gated by amountPhysicalIsSetFieldSpecified. For example,
        ''' AmountPhysical = 0 with AmountPhysicalSpecified = True, plus AmountPhysicalIsSet = False
        ''' with AmountPhysicalIsSetSpecified = True, sends both elements with 0 and false.
        ''' </summary>
        Private amountPhysicalIsSetField As Boolean
        
        Private amountPhysicalIsSetFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored alongside AmountPhysical with no link between them; setting AmountPhysical does
        ''' not move the old value here.
        ''' </summary>
        Private amountPhysicalPreviousField As Decimal
        
        Private amountPhysicalPreviousFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as text, so the card number is sent exactly as assigned with no format check.
        ''' </summary>
        Private cardNumberField As String
        
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private nameField As String
        
        ''' <summary>
        ''' Defaults to 0 and is left out of the XML unless StockIDNumSpecified is True.
        ''' </summary>
        Private stockIDNumField As Long
        
        Private stockIDNumFieldSpecified As Boolean
        
        ''' <summary>
        ''' Variants of this card; Nothing becomes a nil element and an empty array an empty
        ''' element, as with the other nullable arrays.
        ''' </summary>
        Private variantsField() As StockCardInventoryVariantItem
        
        '''<remarks/>
        Public Property AmountPhysical() As Decimal
            Get
                Return Me.amountPhysicalField
            End Get
            Set
                ' Assigning an amount does not set AmountPhysicalSpecified; without that flag the
                ' amount is not sent.
                Me.amountPhysicalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalSpecified() As Boolean
            Get
                Return Me.amountPhysicalFieldSpecified
            End Get
            Set
                Me.amountPhysicalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AmountPhysicalIsSet() As Boolean
            Get
                Return Me.amountPhysicalIsSetField
            End Get
            Set
                ' Neither this setter nor the AmountPhysical setter changes the other, so a caller
                ' keeps the two in step itself if they are meant to agree.
                Me.amountPhysicalIsSetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalIsSetSpecified() As Boolean
            Get
                Return Me.amountPhysicalIsSetFieldSpecified
            End Get
            Set
                Me.amountPhysicalIsSetFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AmountPhysicalPrevious() As Decimal
            Get
                Return Me.amountPhysicalPreviousField
            End Get
            Set
                Me.amountPhysicalPreviousField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalPreviousSpecified() As Boolean
            Get
                Return Me.amountPhysicalPreviousFieldSpecified
            End Get
            Set
                Me.amountPhysicalPreviousFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CardNumber() As String
            Get
                ' Returns Nothing when the element was nil or absent on input.
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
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
        Public Property StockIDNum() As Long
            Get
                Return Me.stockIDNumField
            End Get
            Set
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Variants() As StockCardInventoryVariantItem()
            Get
                ' Returns the stored array itself, so changes to its elements reach this batch
                ' item.
                Return Me.variantsField
            End Get
            Set
                Me.variantsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardInventoryVariantItem
        
        ''' <summary>
        ''' One variant under a stock card, with an evidence amount, a physical amount, a previous
        ''' physical amount and a difference, plus barcode, name, sort order and a disabled flag.
        ''' AmountDifference is stored as given and is not computed from the other amounts: setting
        ''' AmountEvidence = 10 and AmountPhysical = 8 leaves AmountDifference at whatever it held,
        ''' 0 by default.
        ''' </summary>
        Private amountDifferenceField As Decimal
        
        Private amountDifferenceFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal like the other amounts, with its own Specified flag deciding whether it is sent.
        ''' </summary>
        Private amountEvidenceField As Decimal
        
        Private amountEvidenceFieldSpecified As Boolean
        
        Private amountPhysicalField As Decimal
        
        Private amountPhysicalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same split as in StockCardInventoryItemBatch: this is a value sent as an element, while
        ''' its Specified flag below only controls whether that element is written.
        ''' </summary>
        Private amountPhysicalIsSetField As Boolean
        
        Private amountPhysicalIsSetFieldSpecified As Boolean
        
        Private amountPhysicalPreviousField As Decimal
        
        Private amountPhysicalPreviousFieldSpecified As Boolean
        
        ''' <summary>
        ''' A barcode held as text keeps leading zeros, which a numeric type would drop; no check
        ''' digit or length is verified here.
        ''' </summary>
        Private barcodeField As String
        
        ''' <summary>
        ''' False is both the default and a real value, so only disabledFieldSpecified shows whether
        ''' the service actually sent it.
        ''' </summary>
        Private disabledField As Boolean
        
        Private disabledFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to 0 and is told apart from a real 0 only by iDNumFieldSpecified.
        ''' </summary>
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private nameField As String
        
        ''' <summary>
        ''' No ordering is applied anywhere here; a Variants array keeps the order it was assigned
        ''' or read in, whatever the SortOrder values say.
        ''' </summary>
        Private sortOrderField As Long
        
        Private sortOrderFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property AmountDifference() As Decimal
            Get
                Return Me.amountDifferenceField
            End Get
            Set
                ' Setting the difference leaves AmountEvidence and AmountPhysical unchanged, and
                ' they leave it unchanged in turn.
                Me.amountDifferenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountDifferenceSpecified() As Boolean
            Get
                Return Me.amountDifferenceFieldSpecified
            End Get
            Set
                Me.amountDifferenceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AmountEvidence() As Decimal
            Get
                Return Me.amountEvidenceField
            End Get
            Set
                Me.amountEvidenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountEvidenceSpecified() As Boolean
            Get
                Return Me.amountEvidenceFieldSpecified
            End Get
            Set
                Me.amountEvidenceFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AmountPhysical() As Decimal
            Get
                Return Me.amountPhysicalField
            End Get
            Set
                Me.amountPhysicalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalSpecified() As Boolean
            Get
                Return Me.amountPhysicalFieldSpecified
            End Get
            Set
                Me.amountPhysicalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AmountPhysicalIsSet() As Boolean
            Get
                Return Me.amountPhysicalIsSetField
            End Get
            Set
                ' Changing this flag does not clear or alter AmountPhysical; both are written
                ' independently when their Specified flags are True.
                Me.amountPhysicalIsSetField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalIsSetSpecified() As Boolean
            Get
                Return Me.amountPhysicalIsSetFieldSpecified
            End Get
            Set
                Me.amountPhysicalIsSetFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AmountPhysicalPrevious() As Decimal
            Get
                Return Me.amountPhysicalPreviousField
            End Get
            Set
                Me.amountPhysicalPreviousField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property AmountPhysicalPreviousSpecified() As Boolean
            Get
                Return Me.amountPhysicalPreviousFieldSpecified
            End Get
            Set
                Me.amountPhysicalPreviousFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Barcode() As String
            Get
                Return Me.barcodeField
            End Get
            Set
                Me.barcodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Disabled() As Boolean
            Get
                Return Me.disabledField
            End Get
            Set
                ' The setter only stores the flag; nothing here skips or filters disabled
                ' variants.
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
        Public Property SortOrder() As Long
            Get
                Return Me.sortOrderField
            End Get
            Set
                ' Any Long is accepted, including negatives and duplicates across variants.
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
                Me.sortOrderFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardInventoryListBatchArg
        
        ''' <summary>
        ''' Argument object grouping an array of StockCardInventoryItemBatch with a stock name; both
        ''' members are reference types marked nullable, so this class has no Specified flags and
        ''' Nothing goes out as nil.
        ''' </summary>
        Private itemsField() As StockCardInventoryItemBatch
        
        ''' <summary>
        ''' Plain text with no check; it is sent as assigned, independent of the StockIDNum values
        ''' inside the items.
        ''' </summary>
        Private stockNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property Items() As StockCardInventoryItemBatch()
            Get
                ' Returns the stored array reference, so adding items means building a new array
                ' and assigning it, since arrays cannot grow in place.
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfstring
        
        ''' <summary>
        ''' Result envelope with the same shape as ResultValueOfArrayOfReleaseNoteqIs2nd_PU but a
        ''' String payload. Neither class derives from the other, so code handling both has to treat
        ''' them as separate types, and here too data, description, errNumber and result are read
        ''' independently with no rule linking them.
        ''' </summary>
        Private dataField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Sent only when errNumberSpecified is True; on input an absent element leaves 0 and the
        ''' flag False.
        ''' </summary>
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        ''' <summary>
        ''' As with the other envelope, False here with resultFieldSpecified False means no result
        ''' element was read.
        ''' </summary>
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As String
            Get
                ' Nothing means the data element was nil or missing; an empty string means it was
                ' present but empty.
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
                ' The meaning of particular error numbers is not defined here; the value is passed
                ' through unchanged.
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
                ' Storing True does not set resultSpecified, so a result built here for sending
                ' needs both.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCardPriceValues
        
        ''' <summary>
        ''' Price set for one stock card: a discount mode, an action price with its text, last
        ''' purchase and supply prices, four numbered price levels with and without VAT, and a VAT
        ''' rate. Each of the 14 value-typed members has its own Specified flag, and no price is
        ''' derived from another: setting PriceWithoutVAT1 = 100 and VATRate = 20 leaves
        ''' PriceWithVAT1 at 0, and with PriceWithVAT1Specified still False it is not sent at all.
        ''' </summary>
        Private discountModeField As StockCardPriceValuesenm_DiscountMode
        
        ''' <summary>
        ''' Starts False, so DiscountMode is omitted until a caller sets DiscountModeSpecified; an
        ''' enumeration cannot be Nothing, so this flag is its only way to be absent.
        ''' </summary>
        Private discountModeFieldSpecified As Boolean
        
        ''' <summary>
        ''' The only String in the class and so the only member that can be Nothing; it is sent as a
        ''' nil element in that case.
        ''' </summary>
        Private priceInActionTextField As String
        
        ''' <summary>
        ''' The action price with and without VAT are stored separately and are not computed from
        ''' each other or from VATRate.
        ''' </summary>
        Private priceInActionWithVATField As Decimal
        
        Private priceInActionWithVATFieldSpecified As Boolean
        
        Private priceInActionWithoutVATField As Decimal
        
        Private priceInActionWithoutVATFieldSpecified As Boolean
        
        ''' <summary>
        ''' A 0 here may be a real price or just the default; priceLastPurchaseFieldSpecified
        ''' decides which.
        ''' </summary>
        Private priceLastPurchaseField As Decimal
        
        Private priceLastPurchaseFieldSpecified As Boolean
        
        Private priceSupplyField As Decimal
        
        Private priceSupplyFieldSpecified As Boolean
        
        ''' <summary>
        ''' Levels 1 to 4 are separate fields rather than an array, so another level would need its
        ''' own field, property and Specified flag in the same pattern.
        ''' </summary>
        Private priceWithVAT1Field As Decimal
        
        Private priceWithVAT1FieldSpecified As Boolean
        
        Private priceWithVAT2Field As Decimal
        
        Private priceWithVAT2FieldSpecified As Boolean
        
        Private priceWithVAT3Field As Decimal
        
        Private priceWithVAT3FieldSpecified As Boolean
        
        Private priceWithVAT4Field As Decimal
        
        Private priceWithVAT4FieldSpecified As Boolean
        
        Private priceWithoutVAT1Field As Decimal
        
        Private priceWithoutVAT1FieldSpecified As Boolean
        
        Private priceWithoutVAT2Field As Decimal
        
        Private priceWithoutVAT2FieldSpecified As Boolean
        
        Private priceWithoutVAT3Field As Decimal
        
        Private priceWithoutVAT3FieldSpecified As Boolean
        
        Private priceWithoutVAT4Field As Decimal
        
        Private priceWithoutVAT4FieldSpecified As Boolean
        
        ''' <summary>
        ''' Byte limits the rate to whole numbers from 0 to 255: converting 300 with CByte throws
        ''' OverflowException, and CByte(20.5) gives 20 because VB rounds halves to the even number.
        ''' </summary>
        Private vATRateField As Byte
        
        ''' <summary>
        ''' Sent only when True, so a rate of 0 that should reach the service needs VATRateSpecified
        ''' set as well.
        ''' </summary>
        Private vATRateFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property DiscountMode() As StockCardPriceValuesenm_DiscountMode
            Get
                Return Me.discountModeField
            End Get
            Set
                ' Storing a mode has no effect on any price here; the prices stay as they were
                ' assigned.
                Me.discountModeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DiscountModeSpecified() As Boolean
            Get
                Return Me.discountModeFieldSpecified
            End Get
            Set
                Me.discountModeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PriceInActionText() As String
            Get
                Return Me.priceInActionTextField
            End Get
            Set
                Me.priceInActionTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceInActionWithVAT() As Decimal
            Get
                Return Me.priceInActionWithVATField
            End Get
            Set
                ' Assigning this does not update PriceInActionWithoutVAT or any Specified flag.
                Me.priceInActionWithVATField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceInActionWithVATSpecified() As Boolean
            Get
                Return Me.priceInActionWithVATFieldSpecified
            End Get
            Set
                Me.priceInActionWithVATFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceInActionWithoutVAT() As Decimal
            Get
                Return Me.priceInActionWithoutVATField
            End Get
            Set
                Me.priceInActionWithoutVATField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceInActionWithoutVATSpecified() As Boolean
            Get
                Return Me.priceInActionWithoutVATFieldSpecified
            End Get
            Set
                Me.priceInActionWithoutVATFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceLastPurchase() As Decimal
            Get
                Return Me.priceLastPurchaseField
            End Get
            Set
                Me.priceLastPurchaseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceLastPurchaseSpecified() As Boolean
            Get
                Return Me.priceLastPurchaseFieldSpecified
            End Get
            Set
                Me.priceLastPurchaseFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceSupply() As Decimal
            Get
                Return Me.priceSupplyField
            End Get
            Set
                Me.priceSupplyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceSupplySpecified() As Boolean
            Get
                Return Me.priceSupplyFieldSpecified
            End Get
            Set
                Me.priceSupplyFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithVAT1() As Decimal
            Get
                Return Me.priceWithVAT1Field
            End Get
            Set
                ' Level 1 with VAT is independent of level 1 without VAT; a caller sending both
                ' sets both values and both flags.
                Me.priceWithVAT1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithVAT1Specified() As Boolean
            Get
                Return Me.priceWithVAT1FieldSpecified
            End Get
            Set
                Me.priceWithVAT1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithVAT2() As Decimal
            Get
                Return Me.priceWithVAT2Field
            End Get
            Set
                Me.priceWithVAT2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithVAT2Specified() As Boolean
            Get
                Return Me.priceWithVAT2FieldSpecified
            End Get
            Set
                Me.priceWithVAT2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithVAT3() As Decimal
            Get
                Return Me.priceWithVAT3Field
            End Get
            Set
                Me.priceWithVAT3Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithVAT3Specified() As Boolean
            Get
                Return Me.priceWithVAT3FieldSpecified
            End Get
            Set
                Me.priceWithVAT3FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithVAT4() As Decimal
            Get
                Return Me.priceWithVAT4Field
            End Get
            Set
                Me.priceWithVAT4Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithVAT4Specified() As Boolean
            Get
                Return Me.priceWithVAT4FieldSpecified
            End Get
            Set
                Me.priceWithVAT4FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithoutVAT1() As Decimal
            Get
                Return Me.priceWithoutVAT1Field
            End Get
            Set
                ' The same pattern holds for every level from 1 to 4 in this class.
                Me.priceWithoutVAT1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithoutVAT1Specified() As Boolean
            Get
                Return Me.priceWithoutVAT1FieldSpecified
            End Get
            Set
                Me.priceWithoutVAT1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithoutVAT2() As Decimal
            Get
                Return Me.priceWithoutVAT2Field
            End Get
            Set
                Me.priceWithoutVAT2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithoutVAT2Specified() As Boolean
            Get
                Return Me.priceWithoutVAT2FieldSpecified
            End Get
            Set
                Me.priceWithoutVAT2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithoutVAT3() As Decimal
            Get
                Return Me.priceWithoutVAT3Field
            End Get
            Set
                Me.priceWithoutVAT3Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithoutVAT3Specified() As Boolean
            Get
                Return Me.priceWithoutVAT3FieldSpecified
            End Get
            Set
                Me.priceWithoutVAT3FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceWithoutVAT4() As Decimal
            Get
                Return Me.priceWithoutVAT4Field
            End Get
            Set
                Me.priceWithoutVAT4Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PriceWithoutVAT4Specified() As Boolean
            Get
                Return Me.priceWithoutVAT4FieldSpecified
            End Get
            Set
                Me.priceWithoutVAT4FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VATRate() As Byte
            Get
                Return Me.vATRateField
            End Get
            Set
                ' Takes a Byte, so callers passing an Integer or Decimal convert first and meet
                ' the range and rounding rules above.
                Me.vATRateField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VATRateSpecified() As Boolean
            Get
                Return Me.vATRateFieldSpecified
            End Get
            Set
                ' XmlIgnore keeps this flag out of the XML; after reading it is True only if a
                ' VATRate element was present.
                Me.vATRateFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
