' Holds one line of a receive note: stock identifiers, name, quantities, units and VAT-inclusive
' prices, mostly as plain get/set properties over private fields. From_StockCard fills the item
' from a stock card and a StockCard_Income_Data object. It chooses between the card's own unit and
' an alternate incoming unit with a conversion coefficient. AmountAndUnit and PriceWithVAT are
' recomputed from other properties on every read, so a value written to them is overwritten at the
' next get. The alternate-unit price is only stored once a coefficient other than 0 or 1 is set,
' which fixes the order of assignments in From_StockCard.
Imports SolraVo.Basic

Public Class ReceiveNote_Item
    Implements IDisposable
    Private prp_IDNum As Long
    Private prp_IDNum_Stock As Long
    Private prp_IDNum_StockCard As Long
    Private prp_IDNum_Parent As Long
    Private prp_Amount_Delivered As Decimal
    Private prp_Amount As Decimal
    Private prp_AmountAndUnit As String
    Private prp_AmountSpecified As Decimal
    Private prp_Discount As Decimal
    Private prp_Name As String
    Private prp_Number As String
    Private prp_Unit As String
    Private prp_Price_WithoutVAT As Decimal
    Private prp_Price_WithoutVAT_Unit As Decimal
    Private prp_PriceWithVAT As Decimal
    Private prp_Price_WithVAT_Unit_Other As Decimal
    Private prp_Price_WithVAT_WithoutDiscount As Decimal
    Private prp_PriceWithVATUnit As Decimal
    Private prp_VATRate As Decimal
    Private prp_CashRegisterCode As Decimal
    Private prp_BarCode As String
    Private prp_AmountEvidence As Decimal
    Private prp_AmountToSell As Decimal
    Private prp_AmountToSell_Other As Decimal
    Private prp_AmountPhysical As Decimal
    Private prp_GridUnit As String
    Private prp_Unit_Calculation As Boolean
    Private prp_Unit_Other As String
    ''' <summary>
    ''' Conversion coefficient between the alternate unit and the main unit; 0 (the default) and 1
    ''' both keep Price_WithVAT_Unit_Other from being stored.
    ''' </summary>
    Private prp_Unit_Other_Coeficient As Decimal
    Private prp_Notice As String

    Public Property IDNum() As Long
        Get
            Return prp_IDNum
        End Get
        Set(value As Long)
            prp_IDNum = value
        End Set
    End Property

    Public Property IDNum_Stock() As Long
        Get
            Return prp_IDNum_Stock
        End Get
        Set(value As Long)
            prp_IDNum_Stock = value
        End Set
    End Property

    Public Property IDNum_StockCard() As Long
        Get
            Return prp_IDNum_StockCard
        End Get
        Set(value As Long)
            prp_IDNum_StockCard = value
        End Set
    End Property

    Public Property IDNum_Parent() As Long
        Get
            Return prp_IDNum_Parent
        End Get
        Set(value As Long)
            prp_IDNum_Parent = value
        End Set
    End Property

    Public Property Amount_Delivered() As Decimal
        Get
            Return prp_Amount_Delivered
        End Get
        Set(value As Decimal)
            prp_Amount_Delivered = value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return prp_Amount
        End Get
        Set(value As Decimal)
            prp_Amount = value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilt on every get from Amount (not AmountToSell) and Unit joined by a space, e.g. 2.5 and
    ''' "kg" give "2.5 kg" with the current culture's decimal separator; a Nothing Unit gives "2.5 "
    ''' because &amp; treats Nothing as an empty string.
    ''' </summary>
    Public Property AmountAndUnit() As String
        Get
            Dim str_Temp As String = Amount.ToString
            str_Temp = str_Temp & " " & Unit
            prp_AmountAndUnit = str_Temp
            Return prp_AmountAndUnit
        End Get
        Set(value As String)
            prp_AmountAndUnit = value
        End Set
    End Property

    Public Property AmountSpecified() As Decimal
        Get
            Return prp_AmountSpecified
        End Get
        Set(value As Decimal)
            prp_AmountSpecified = value
        End Set
    End Property

    Public Property Discount() As Decimal
        Get
            Return prp_Discount
        End Get
        Set(value As Decimal)
            prp_Discount = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return prp_Name
        End Get
        Set(value As String)
            prp_Name = value
        End Set
    End Property

    Public Property Number() As String
        Get
            Return prp_Number
        End Get
        Set(value As String)
            prp_Number = value
        End Set
    End Property

    Public Property Unit() As String
        Get
            Return prp_Unit
        End Get
        Set(value As String)
            prp_Unit = value
        End Set
    End Property

    Public Property Price_WithoutVAT() As Decimal
        Get
            Return prp_Price_WithoutVAT
        End Get
        Set(value As Decimal)
            prp_Price_WithoutVAT = value
        End Set
    End Property

    Public Property Price_WithoutVAT_Unit() As Decimal
        Get
            Return prp_Price_WithoutVAT_Unit
        End Get
        Set(value As Decimal)
            prp_Price_WithoutVAT_Unit = value
        End Set
    End Property

    ''' <summary>
    ''' Computed on each get as AmountToSell times PriceWithVATUnit, rounded to the configured
    ''' PriceRounding_WithVAT decimals, so a set value has no lasting effect.
    ''' </summary>
    Public Property PriceWithVAT() As Decimal
        Get
            Dim dec_Temp As Decimal
            dec_Temp = 0
            dec_Temp = AmountToSell * PriceWithVATUnit
            ' Math.Round on Decimal rounds midpoints to even by default: 3 × 1.235 = 3.705 at 2
            ' decimals gives 3.70, not 3.71; a decimals setting outside 0–28 makes it throw
            ' ArgumentOutOfRangeException.
            dec_Temp = Math.Round(dec_Temp, MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT)

            prp_PriceWithVAT = dec_Temp
            Return prp_PriceWithVAT
        End Get
        Set(value As Decimal)
            prp_PriceWithVAT = value
        End Set
    End Property

    Public Property Price_WithVAT_Unit_Other() As Decimal
        Get
            Return prp_Price_WithVAT_Unit_Other
        End Get
        Set(value As Decimal)
            ' Under On Error Resume Next, execution reaches Exit Property whether or not
            ' Exceptions.Throw raises an error, so a rejected value is never stored and such an
            ' error does not leave the setter.
            On Error Resume Next
            ' A coefficient of 0 or 1 means no unit conversion is defined, so the alternate-unit
            ' price is refused and the previous value kept.
            If (prp_Unit_Other_Coeficient = 0) Or (prp_Unit_Other_Coeficient = 1) Then
                Exceptions.Throw("Nie je možné nastaviť cenu za alternatívnu mernú jednotku, nie je zadaný koeficient prepočtu merných jednotiek.", 0)
                Exit Property
            End If

            prp_Price_WithVAT_Unit_Other = value
        End Set
    End Property

    Public Property Price_WithVAT_WithoutDiscount() As Decimal
        Get
            Return prp_Price_WithVAT_WithoutDiscount
        End Get
        Set(value As Decimal)
            prp_Price_WithVAT_WithoutDiscount = value
        End Set
    End Property

    Public Property PriceWithVATUnit() As Decimal
        Get
            Return prp_PriceWithVATUnit
        End Get
        Set(value As Decimal)
            prp_PriceWithVATUnit = value
        End Set
    End Property

    Public Property VATRate() As Decimal
        Get
            Return prp_VATRate
        End Get
        Set(value As Decimal)
            prp_VATRate = value
        End Set
    End Property

    Public Property CashRegisterCode() As Decimal
        Get
            Return prp_CashRegisterCode
        End Get
        Set(value As Decimal)
            prp_CashRegisterCode = value
        End Set
    End Property

    Public Property BarCode() As String
        Get
            Return prp_BarCode
        End Get
        Set(value As String)
            prp_BarCode = value
        End Set
    End Property

    Public Property AmountEvidence() As Decimal
        Get
            Return prp_AmountEvidence
        End Get
        Set(value As Decimal)
            prp_AmountEvidence = value
        End Set
    End Property

    Public Property AmountToSell() As Decimal
        Get
            Return prp_AmountToSell
        End Get
        Set(value As Decimal)
            prp_AmountToSell = value
        End Set
    End Property

    Public Property AmountToSell_Other() As Decimal
        Get
            Return prp_AmountToSell_Other
        End Get
        Set(value As Decimal)
            prp_AmountToSell_Other = value
        End Set
    End Property

    Public Property AmountPhysical() As Decimal
        Get
            Return prp_AmountPhysical
        End Get
        Set(value As Decimal)
            prp_AmountPhysical = value
        End Set
    End Property

    Public Property GridUnit() As String
        Get
            Return prp_GridUnit
        End Get
        Set(value As String)
            prp_GridUnit = value
        End Set
    End Property

    Public Property Unit_Calculation() As Boolean
        Get
            Return prp_Unit_Calculation
        End Get
        Set(value As Boolean)
            prp_Unit_Calculation = value
        End Set
    End Property

    Public Property Unit_Other() As String
        Get
            Return prp_Unit_Other
        End Get
        Set(value As String)
            prp_Unit_Other = value
        End Set
    End Property

    Public Property Unit_Other_Coeficient() As Decimal
        Get
            Return prp_Unit_Other_Coeficient
        End Get
        Set(value As Decimal)
            prp_Unit_Other_Coeficient = value
        End Set
    End Property

    Public Property Notice() As String
        Get
            Return prp_Notice
        End Get
        Set(value As String)
            prp_Notice = value
        End Set
    End Property

    ''' <summary>
    ''' Copies identity, description, VAT rate and stock quantities from the card, plus the incoming
    ''' amount and unit price from the income data, then branches on Use_Alternate_Unit; in both
    ''' branches GridUnit ends equal to Unit.
    ''' </summary>
    Public Sub From_StockCard(u_StockCard As OBERONSaleEngine.StockCard, u_StockCard_Income_Data As StockCard_Income_Data)
        ' A failing assignment, such as from a Nothing argument or a coefficient too large for
        ' Decimal, is skipped and the remaining properties are still copied, so a partly filled
        ' item can result without any error reaching the caller.
        On Error Resume Next

        Number = u_StockCard.CardNumber
        ' IDNum and IDNum_StockCard both take the card's IDNum.
        IDNum = u_StockCard.IDNum
        IDNum_StockCard = u_StockCard.IDNum
        IDNum_Stock = u_StockCard.Stock_IDNum
        Name = u_StockCard.Name
        Notice = u_StockCard.Description
        BarCode = u_StockCard.BarCode
        VATRate = u_StockCard.VAT_Rate
        ' Provisional; the non-alternate branch replaces it with the card's unit.
        GridUnit = u_StockCard_Income_Data.Unit

        AmountToSell = u_StockCard_Income_Data.Amount
        AmountEvidence = u_StockCard.StockCardAmount_Actual
        AmountPhysical = u_StockCard.AmountPhysical
        PriceWithVATUnit = u_StockCard_Income_Data.PriceWithVAT_Unit

        If u_StockCard_Income_Data.Use_Alternate_Unit Then
            Unit_Other = u_StockCard_Income_Data.Unit_Income
            ' Must be assigned before Price_WithVAT_Unit_Other below, whose setter refuses the
            ' price while the coefficient is 0 or 1; an incoming coefficient of exactly 1
            ' therefore leaves the alternate price at its previous value.
            Unit_Other_Coeficient = CDec(u_StockCard_Income_Data.Unit_Income_Coeficient)
            Unit = u_StockCard_Income_Data.Unit
            AmountToSell_Other = u_StockCard_Income_Data.Amount_Income
            Price_WithVAT_Unit_Other = u_StockCard_Income_Data.PriceWithVAT_Unit_Income
            Unit_Calculation = True
        Else
            Unit = u_StockCard.Unit
            GridUnit = u_StockCard.Unit
            ' Unit_Other, its coefficient, AmountToSell_Other and the alternate price are not
            ' touched here, so values from an earlier call on the same item remain.
            Unit_Calculation = False
        End If

    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean = False

    ''' <summary>
    ''' Releases nothing; it only records disposal in disposedValue, which is set to True again on
    ''' repeated calls.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)
        ' The class declares no finalizer; this stops a derived class's finalizer from running
        ' after an explicit Dispose.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
