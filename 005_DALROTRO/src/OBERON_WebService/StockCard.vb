Namespace OBERON_WebService
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class StockCard
        
        Private amountEvidenceActualField As Decimal
        
        Private barCodeField As String
        
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private iDNum_StockField As Long
        
        Private iDNum_StockFieldSpecified As Boolean
        
        Private nameField As String
        
        Private numberField As String
        
        Private priceInActionWithVATField As Decimal
        
        Private priceInActionWithVATFieldSpecified As Boolean
        
        Private priceWithVAT1Field As Decimal
        
        Private priceWithVAT1FieldSpecified As Boolean
        
        Private priceWithVAT2Field As Decimal
        
        Private priceWithVAT2FieldSpecified As Boolean
        
        Private priceWithVAT3Field As Decimal
        
        Private priceWithVAT3FieldSpecified As Boolean
        
        Private priceWithVAT4Field As Decimal
        
        Private priceWithVAT4FieldSpecified As Boolean
        
        Private textAdditionalField As String
        
        Private unitField As String
        
        Private vATRateField As Decimal
        
        Private vATRateFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property AmountEvidenceActual() As Decimal
            Get
                Return Me.amountEvidenceActualField
            End Get
            Set
                Me.amountEvidenceActualField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BarCode() As String
            Get
                Return Me.barCodeField
            End Get
            Set
                Me.barCodeField = value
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
        Public Property IDNum_Stock() As Long
            Get
                Return Me.iDNum_StockField
            End Get
            Set
                Me.iDNum_StockField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNum_StockSpecified() As Boolean
            Get
                Return Me.iDNum_StockFieldSpecified
            End Get
            Set
                Me.iDNum_StockFieldSpecified = value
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
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PriceInActionWithVAT() As Decimal
            Get
                Return Me.priceInActionWithVATField
            End Get
            Set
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
        Public Property PriceWithVAT1() As Decimal
            Get
                Return Me.priceWithVAT1Field
            End Get
            Set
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
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TextAdditional() As String
            Get
                Return Me.textAdditionalField
            End Get
            Set
                Me.textAdditionalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Unit() As String
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VATRate() As Decimal
            Get
                Return Me.vATRateField
            End Get
            Set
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
                Me.vATRateFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
