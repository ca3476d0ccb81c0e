''' <summary>
''' Holds one line of a release note: the identifiers, quantities, units and prices of a stock item.
''' From_StockCard fills the item from a stock card and the application configuration. It takes the
''' unit price from the action price or from the configured price level, and it converts that price
''' to the card's outcome unit when the card defines one with a non-zero coefficient. AmountAndUnit,
''' PriceWithVAT and AmountToSell_Other recompute their value from other properties on every read
''' and store it in their backing field, so a value written through their setters lasts only until
''' the next read. PriceWithVAT therefore depends on AmountToSell and PriceWithVATUnit being set
''' first, and disposal releases nothing and only records that it ran.
''' </summary>
Public Class ReleaseNote_Item
    Implements IDisposable

#Region "Properties"

    ' IDNum

    Private prp_IDNum As Int64

    Public Property IDNum() As Int64
        Get
            Return prp_IDNum
        End Get
        Set(ByVal value As Int64)
            prp_IDNum = value
        End Set
    End Property

    ' IDNum_Stock

    Private prp_IDNum_Stock As Int64

    Public Property IDNum_Stock() As Int64
        Get
            Return prp_IDNum_Stock
        End Get
        Set(ByVal value As Int64)
            prp_IDNum_Stock = value
        End Set
    End Property

    ' IDNum_StockCard

    Private prp_IDNum_StockCard As Int64

    Public Property IDNum_StockCard() As Int64
        Get
            Return prp_IDNum_StockCard
        End Get
        Set(ByVal value As Int64)
            prp_IDNum_StockCard = value
        End Set
    End Property

    ' IDNum_Parent

    Private prp_IDNum_Parent As Int64

    Public Property IDNum_Parent() As Int64
        Get
            Return prp_IDNum_Parent
        End Get
        Set(ByVal value As Int64)
            prp_IDNum_Parent = value
        End Set
    End Property

    ' Amount_Delivered

    Private prp_Amount_Delivered As Decimal

    Public Property Amount_Delivered() As Decimal
        Get
            Return prp_Amount_Delivered
        End Get
        Set(ByVal value As Decimal)
            prp_Amount_Delivered = value
        End Set
    End Property

    ' Amount

    Private prp_Amount As Decimal

    Public Property Amount() As Decimal
        Get
            Return prp_Amount
        End Get
        Set(ByVal value As Decimal)
            prp_Amount = value
        End Set
    End Property

    ' AmountAndUnit

    Private prp_AmountAndUnit As String

    Public Property AmountAndUnit() As String
        Get
            Dim t_Result As String
            ' The text is built from Amount, not AmountToSell, and From_StockCard never sets
            ' Amount, so after that call alone the result shows zero. With Amount 5 and Unit "kg"
            ' the result is "5 kg". A Nothing Unit concatenates as empty text, giving "5 ".
            ' ToString follows the current culture's decimal separator.
            t_Result = Me.Amount.ToString
            t_Result &= " " & Me.Unit

            ' The getter overwrites the backing field on every read, so any value passed to the
            ' setter is replaced the next time this property is read.
            Me.prp_AmountAndUnit = t_Result
            Return Me.prp_AmountAndUnit
        End Get
        Set(ByVal value As String)
            prp_AmountAndUnit = value
        End Set
    End Property

    ' AmountSpecified

    Private prp_AmountSpecified As Decimal

    Public Property AmountSpecified() As Decimal
        Get
            Return prp_AmountSpecified
        End Get
        Set(ByVal value As Decimal)
            prp_AmountSpecified = value
        End Set
    End Property

    ' Discount

    Private prp_Discount As Decimal

    Public Property Discount() As Decimal
        Get
            Return prp_Discount
        End Get
        Set(ByVal value As Decimal)
            prp_Discount = value
        End Set
    End Property

    ' Name

    Private prp_Name As String

    Public Property Name() As String
        Get
            Return prp_Name
        End Get
        Set(ByVal value As String)
            prp_Name = value
        End Set
    End Property

    ' Number

    Private prp_Number As String

    Public Property Number() As String
        Get
            Return prp_Number
        End Get
        Set(ByVal value As String)
            prp_Number = value
        End Set
    End Property

    ' Unit

    Private prp_Unit As String

    Public Property Unit() As String
        Get
            Return prp_Unit
        End Get
        Set(ByVal value As String)
            prp_Unit = value
        End Set
    End Property

    ' Price_WithoutVAT

    Private prp_Price_WithoutVAT As Decimal

    Public Property Price_WithoutVAT() As Decimal
        Get
            Return prp_Price_WithoutVAT
        End Get
        Set(ByVal value As Decimal)
            prp_Price_WithoutVAT = value
        End Set
    End Property

    ' Price_WithoutVAT_Unit

    Private prp_Price_WithoutVAT_Unit As Decimal

    Public Property Price_WithoutVAT_Unit() As Decimal
        Get
            Return prp_Price_WithoutVAT_Unit
        End Get
        Set(ByVal value As Decimal)
            prp_Price_WithoutVAT_Unit = value
        End Set
    End Property

    ' PriceWithVAT

    Private prp_PriceWithVAT As Decimal

    Public Property PriceWithVAT() As Decimal
        Get
            Dim t_Result As Decimal
            t_Result = 0

            ' The line total is the amount times the unit price. When From_StockCard has switched
            ' to the alternative unit, the unit price is already per alternative unit. Example:
            ' AmountToSell 3 and PriceWithVATUnit 1.333 give 3.999.
            t_Result = Me.AmountToSell * PriceWithVATUnit
            ' The number of decimals comes from the company configuration, so 3.999 with a setting
            ' of 2 becomes 4.00. Math.Round on Decimal rounds exact midpoints to the even digit,
            ' and it throws if the setting falls outside 0 to 28.
            t_Result = Math.Round(t_Result, CInt(MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT))

            ' The computed total replaces whatever the setter stored, just as in AmountAndUnit.
            Me.prp_PriceWithVAT = t_Result
            Return Me.prp_PriceWithVAT
        End Get
        Set(ByVal value As Decimal)
            prp_PriceWithVAT = value
        End Set
    End Property

    ' Price_WithVAT_Unit_Other

    Private prp_Price_WithVAT_Unit_Other As Decimal

    Public Property Price_WithVAT_Unit_Other() As Decimal
        Get
            Return prp_Price_WithVAT_Unit_Other
        End Get
        Set(ByVal value As Decimal)
            ' With On Error Resume Next in force, an error raised by the call below resumes at the
            ' following statement. The caller sees no error, and Exit Property leaves the stored
            ' price unchanged.
            On Error Resume Next

            ' The alternative price needs a conversion coefficient
            If prp_Unit_Other_Coeficient = 0 Or prp_Unit_Other_Coeficient = 1 Then
                ' A coefficient of 0 or 1 rejects the value, so the field is only written when a
                ' real conversion factor was set beforehand. This means Unit_Other_Coeficient must
                ' be assigned before this property.
                SolraVo.Basic.Exceptions.mod_Exceptions.Throw("Nie je možné nastaviť cenu za alternatívnu mernú jednotku, nie je zadaný koeficient prepočtu merných jednotiek.", 0)
                Exit Property
            End If

            prp_Price_WithVAT_Unit_Other = value
        End Set
    End Property

    ' Price_WithVAT_WithoutDiscount

    Private prp_Price_WithVAT_WithoutDiscount As Decimal

    Public Property Price_WithVAT_WithoutDiscount() As Decimal
        Get
            Return prp_Price_WithVAT_WithoutDiscount
        End Get
        Set(ByVal value As Decimal)
            prp_Price_WithVAT_WithoutDiscount = value
        End Set
    End Property

    ' PriceWithVATUnit

    Private prp_PriceWithVATUnit As Decimal

    Public Property PriceWithVATUnit() As Decimal
        Get
            Return prp_PriceWithVATUnit
        End Get
        Set(ByVal value As Decimal)
            prp_PriceWithVATUnit = value
        End Set
    End Property

    ' VATRate

    Private prp_VATRate As Decimal

    Public Property VATRate() As Decimal
        Get
            Return prp_VATRate
        End Get
        Set(ByVal value As Decimal)
            prp_VATRate = value
        End Set
    End Property

    ' CashRegisterCode

    Private prp_CashRegisterCode As Decimal

    Public Property CashRegisterCode() As Decimal
        Get
            Return prp_CashRegisterCode
        End Get
        Set(ByVal value As Decimal)
            prp_CashRegisterCode = value
        End Set
    End Property

    ' BarCode

    Private prp_BarCode As String

    Public Property BarCode() As String
        Get
            Return prp_BarCode
        End Get
        Set(ByVal value As String)
            prp_BarCode = value
        End Set
    End Property

    ' AmountEvidence

    Private prp_AmountEvidence As Decimal

    Public Property AmountEvidence() As Decimal
        Get
            Return prp_AmountEvidence
        End Get
        Set(ByVal value As Decimal)
            prp_AmountEvidence = value
        End Set
    End Property

    ' AmountToSell

    Private prp_AmountToSell As Decimal

    Public Property AmountToSell() As Decimal
        Get
            Return prp_AmountToSell
        End Get
        Set(ByVal value As Decimal)
            prp_AmountToSell = value
        End Set
    End Property

    ' AmountToSell_Other

    Private prp_AmountToSell_Other As Decimal

    Public Property AmountToSell_Other() As Decimal
        Get
            ' Calculate the final amount
            Dim t_Result As Decimal = Me.AmountToSell * Me.Unit_Other_Coeficient
            ' The alternative amount is the sold amount times the coefficient, rounded to two
            ' places. Example: 2.5 × 0.333 = 0.8325, which becomes 0.83. With no coefficient set,
            ' the result is 0.
            t_Result = Math.Round(t_Result, 2)

            Me.prp_AmountToSell_Other = t_Result
            Return Me.prp_AmountToSell_Other
        End Get
        Set(ByVal value As Decimal)
            prp_AmountToSell_Other = value
        End Set
    End Property

    ' AmountPhysical

    Private prp_AmountPhysical As Decimal

    Public Property AmountPhysical() As Decimal
        Get
            Return prp_AmountPhysical
        End Get
        Set(ByVal value As Decimal)
            prp_AmountPhysical = value
        End Set
    End Property

    ' GridUnit

    Private prp_GridUnit As String

    Public Property GridUnit() As String
        Get
            Return prp_GridUnit
        End Get
        Set(ByVal value As String)
            prp_GridUnit = value
        End Set
    End Property

    ' Unit_Calculation

    Private prp_Unit_Calculation As Boolean

    Public Property Unit_Calculation() As Boolean
        Get
            Return prp_Unit_Calculation
        End Get
        Set(ByVal value As Boolean)
            prp_Unit_Calculation = value
        End Set
    End Property

    ' Unit_Other

    Private prp_Unit_Other As String

    Public Property Unit_Other() As String
        Get
            Return prp_Unit_Other
        End Get
        Set(ByVal value As String)
            prp_Unit_Other = value
        End Set
    End Property

    ' Unit_Other_Coeficient

    Private prp_Unit_Other_Coeficient As Decimal

    Public Property Unit_Other_Coeficient() As Decimal
        Get
            Return prp_Unit_Other_Coeficient
        End Get
        Set(ByVal value As Decimal)
            prp_Unit_Other_Coeficient = value
        End Set
    End Property

    ' Notice

    Private prp_Notice As String

    Public Property Notice() As String
        Get
            Return prp_Notice
        End Get
        Set(ByVal value As String)
            prp_Notice = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Copies identity, description and stock quantities from the card, then picks the unit price
    ''' and finally decides between the standard unit and the alternative outcome unit. The price
    ''' must be chosen before the unit branch, because the alternative price is derived from it.
    ''' </summary>
    Public Sub From_StockCard(ByVal u_StockCard As OBERONSaleEngine.StockCard, ByVal u_AmountToSell As Decimal)
        ' Any failing assignment is skipped and execution continues with the next line, so a
        ' partly filled item can result instead of an error.
        On Error Resume Next

        ' Copy the necessary values
        Me.Number = u_StockCard.CardNumber
        Me.IDNum = u_StockCard.IDNum
        ' IDNum and IDNum_StockCard both receive the card's own identifier; IDNum_Parent is not
        ' touched here.
        Me.IDNum_StockCard = u_StockCard.IDNum
        Me.IDNum_Stock = u_StockCard.Stock_IDNum
        Me.Name = u_StockCard.Name
        Me.Notice = u_StockCard.Description
        Me.BarCode = u_StockCard.BarCode
        Me.VATRate = u_StockCard.VAT_Rate
        Me.AmountToSell = u_AmountToSell
        Me.AmountEvidence = u_StockCard.StockCardAmount_Actual
        Me.AmountPhysical = u_StockCard.AmountPhysical

        ' Set the price
        If u_StockCard.PriceInActionWithVAT <> 0 Then
            ' Price in an action
            Me.PriceWithVATUnit = u_StockCard.PriceInActionWithVAT
        Else
            ' A non-zero action price wins over the price levels. Otherwise the configured level 1
            ' to 4 selects the matching card price. Any other level leaves PriceWithVATUnit at its
            ' previous value, which is 0 on a new item.
            If MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 2 Then
                Me.PriceWithVATUnit = u_StockCard.Price_WithVAT_2
            ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 3 Then
                Me.PriceWithVATUnit = u_StockCard.Price_WithVAT_3
            ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 4 Then
                Me.PriceWithVATUnit = u_StockCard.Price_WithVAT_4
            ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 1 Then
                Me.PriceWithVATUnit = u_StockCard.Price_WithVAT_1
            End If
        End If

        ' Check if the stock card has 'Unit_Calculation' value enabled.
        If u_StockCard.Unit_Calculation = True Then
            ' A missing or empty outcome unit falls back to the standard unit, even when the card
            ' asks for unit calculation.
            If u_StockCard.Unit_Outcome = String.Empty Or u_StockCard.Unit_Outcome = Nothing Then
                ' Set the standard unit
                Me.Unit = u_StockCard.Unit
                Me.GridUnit = u_StockCard.Unit
                Me.Unit_Calculation = False
                Exit Sub
            End If

            ' Check for the alternative unit
            If u_StockCard.Unit_Outcome_Coefficient = 0 Then
                ' No coeficient given, use the native unit.
                Me.Unit = u_StockCard.Unit
                Me.GridUnit = u_StockCard.Unit
                Me.Unit_Calculation = False
                Exit Sub
            Else
                ' Use the alternative unit
                Me.Unit_Other = u_StockCard.Unit_Outcome
                ' From here the item carries both units: Unit stays the card's standard unit, and
                ' Unit_Other and its coefficient describe the outcome unit used for
                ' AmountToSell_Other.
                Me.Unit_Other_Coeficient = u_StockCard.Unit_Outcome_Coefficient

                ' The primary unit is the 'standard' one, unit_other is the 'alternative'
                Me.Unit = u_StockCard.Unit
                ' The grid shows the alternative unit while Unit remains the standard one.
                Me.GridUnit = u_StockCard.Unit_Outcome

                ' Set the alternative price
                Dim t_Result As Decimal = CDbl(Me.PriceWithVATUnit) * u_StockCard.Unit_Outcome_Coefficient
                ' The price per alternative unit is the standard price times the coefficient,
                ' computed in Double and converted back to Decimal on assignment. It is rounded to
                ' the company setting when that setting is 2 or more, and to 4 places otherwise.
                ' Example: price 1.239 and coefficient 3 give 3.717, which becomes 3.72 with a
                ' setting of 2 and stays 3.717 with a setting of 1.
                If MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT >= 2 Then
                    t_Result = Math.Round(t_Result, CInt(MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT))
                Else
                    t_Result = Math.Round(t_Result, 4)
                End If
                ' The standard unit price is overwritten by the converted one, so PriceWithVAT
                ' afterwards multiplies AmountToSell by the price per alternative unit.
                Me.PriceWithVATUnit = t_Result

                ' The flag is true only on this path, where a non-empty outcome unit and a
                ' non-zero coefficient were both present.
                Me.Unit_Calculation = True
            End If
        Else
            ' Use the native unit only
            Me.Unit = u_StockCard.Unit
            Me.GridUnit = u_StockCard.Unit
            Me.Unit_Calculation = False
        End If
    End Sub

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set by the first Dispose call and never reset.
    ''' </summary>
    Private disposedValue As Boolean = False    ' To detect redundant calls

    ''' <summary>
    ''' No resources are held, so both branches do nothing; only the disposed flag changes.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' no code required...
            End If

        End If
        ' The flag is set on every call, including repeated ones.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' No finalizer is declared in this class, so suppressing finalization has an effect only
        ' if a derived class adds one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
