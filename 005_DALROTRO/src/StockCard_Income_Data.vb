''' <summary>
''' Carries the incoming quantity, VAT-inclusive unit price and unit for one stock card, plus an
''' optional alternate incoming unit with its conversion coefficient, as plain unvalidated
''' properties that ReceiveNote_Item.From_StockCard reads, with Use_Alternate_Unit deciding which
''' income values it copies.
''' </summary>
Public Class StockCard_Income_Data
    Private prp_Amount As Decimal
    Private prp_Amount_Income As Decimal
    Private prp_PriceWithVAT_Unit As Decimal
    Private prp_PriceWithVAT_Unit_Income As Decimal
    Private prp_Unit As String
    Private prp_Unit_Income As String
    ''' <summary>
    ''' Stored as Double and converted with CDec when copied into a receive-note item, where 0 or 1
    ''' makes the alternate price be refused.
    ''' </summary>
    Private prp_Unit_Income_Coeficient As Double
    ''' <summary>
    ''' When False, From_StockCard ignores Unit_Income, the coefficient, Amount_Income and
    ''' PriceWithVAT_Unit_Income, and the stock card's unit replaces Unit.
    ''' </summary>
    Private prp_Use_Alternate_Unit As Boolean

    Public Property Amount() As Decimal
        Get
            Return prp_Amount
        End Get
        Set(value As Decimal)
            prp_Amount = value
        End Set
    End Property

    Public Property Amount_Income() As Decimal
        Get
            Return prp_Amount_Income
        End Get
        Set(value As Decimal)
            prp_Amount_Income = value
        End Set
    End Property

    Public Property PriceWithVAT_Unit() As Decimal
        Get
            Return prp_PriceWithVAT_Unit
        End Get
        Set(value As Decimal)
            prp_PriceWithVAT_Unit = value
        End Set
    End Property

    Public Property PriceWithVAT_Unit_Income() As Decimal
        Get
            Return prp_PriceWithVAT_Unit_Income
        End Get
        Set(value As Decimal)
            prp_PriceWithVAT_Unit_Income = value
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

    Public Property Unit_Income() As String
        Get
            Return prp_Unit_Income
        End Get
        Set(value As String)
            prp_Unit_Income = value
        End Set
    End Property

    Public Property Unit_Income_Coeficient() As Double
        Get
            Return prp_Unit_Income_Coeficient
        End Get
        Set(value As Double)
            prp_Unit_Income_Coeficient = value
        End Set
    End Property

    Public Property Use_Alternate_Unit() As Boolean
        Get
            Return prp_Use_Alternate_Unit
        End Get
        Set(value As Boolean)
            prp_Use_Alternate_Unit = value
        End Set
    End Property

End Class
