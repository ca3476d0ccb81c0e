''' <summary>
''' Holds one line of a sale order built from a stock card: identifiers, name, units, amounts, unit
''' prices with and without VAT, and a discount. From_StockCard fills the line from a card and an
''' amount to sell. It takes the unit price with VAT from the action price or from the configured
''' price level, and when the card has an outcome unit it converts that price and changes the
''' displayed unit. Most properties only store values, but AmountToSell_Other and Price_WithVAT are
''' recomputed on every read from AmountToSell, the unit coefficient and the unit price, so they
''' must be read after those are set. The setters for prices per alternative unit refuse values
''' while the coefficient is 0 or 1. Discount records the current price with VAT as the undiscounted
''' price while the discount is still zero.
''' </summary>
Public Class cls_OrderReceived
   Implements IDisposable

#Region " Konštanty "

   ''' <summary>
   ''' Udáva odchylku medzi zadaním ceny bez DPH a s DPH pri fiškalizácii pokladničným zariadením. Cena bez DPH je prepočítavaná z uvedenej ceny s DPH a pokladničné zariadenie ju kontroluje. Prepočítavanie sa môže mierne líšiť od pôvodného nastavenia, z toho dôvodu sa zadáva tolerancia odchylky. Bez zadania tejto tolerancie hrozí, že pokladničné zariadenie vráti chybu a tá skončí neuzatvoreným dokladom v programe Oberon.
   ''' </summary>
   ''' <remarks></remarks>
   Public Const CONST_ValidatePrice_Difference As Single = 0.03

#End Region

#Region " Interné premenné "

   Private lc_Amount_Unit_BeforeSet As Decimal
#End Region

#Region " Enumy "

   ''' <summary>
   ''' Says in which currency a user entered a price: the default currency or another one, with None
   ''' meaning no choice was made.
   ''' </summary>
   Public Enum enm_Price_User_Input_Currency_Mode
      None
      set_Currency_Default
      set_Currency_Other
   End Enum

   ''' <summary>
   ''' Says whether a user entered a price with VAT or without VAT, with None meaning no choice was
   ''' made.
   ''' </summary>
   Public Enum enm_Price_User_Input_VAT_Mode
      None
      set_price_WithVAT
      set_price_WithoutVAT
   End Enum

   ''' <summary>
   ''' Names which value was just changed, so a price calculation can tell where to start. The first
   ''' group counts up from set_VAT_Rate = 1, so set_Amount_Unit is 2, set_Amount_UnitOther is 3,
   ''' set_UnitOther_Coefficient is 4 and set_Discount is 5.
   ''' </summary>
   Public Enum enm_PriceCalculation
      None = 0
      set_VAT_Rate = 1
      set_Amount_Unit = set_VAT_Rate + 1
      set_Amount_UnitOther = set_Amount_Unit + 1
      set_UnitOther_Coefficient = set_Amount_UnitOther + 1
      set_Discount = set_UnitOther_Coefficient + 1

      ''' <summary>
      ''' Prices in the default currency use 11 to 17, so they never overlap the amount and rate
      ''' codes 1 to 5.
      ''' </summary>
      set_Price_WithoutVAT_Unit = 11
      set_Price_WithoutVAT_Unit_Other = 12
      set_Price_WithVAT_Unit = 13
      set_Price_WithVAT_Unit_Other = 14
      set_Price_WithoutVAT = 15
      set_Price_WithVAT = 16
      set_Price_WithVAT_WithoutDiscount = 17

      ''' <summary>
      ''' Prices in the other currency use 21 to 27, matching the 11 to 17 block in the same order;
      ''' for example set_FC_Price_WithVAT (26) pairs with set_Price_WithVAT (16).
      ''' </summary>
      set_FC_Price_WithoutVAT_Unit = 21
      set_FC_Price_WithoutVAT_Unit_Other = 22
      set_FC_Price_WithVAT_Unit = 23
      set_FC_Price_WithVAT_Unit_Other = 24
      set_FC_Price_WithoutVAT = 25
      set_FC_Price_WithVAT = 26
      set_FC_Price_WithVAT_WithoutDiscount = 27

      ''' <summary>
      ''' 99 lies outside all the other blocks and marks a recalculation after a line has been
      ''' loaded, not a change to one value.
      ''' </summary>
      initialize_After_Loading = 99
   End Enum

#End Region

#Region " Vlastnosti "

   Private prp_Number As String
   Public Property Number() As String
      Get
         Return prp_Number
      End Get
      Set(ByVal Value As String)
         prp_Number = Value
      End Set
   End Property

   Private prp_Name As String
   Public Property Name() As String
      Get
         Return prp_Name
      End Get
      Set(ByVal Value As String)
         prp_Name = Value
      End Set
   End Property

   ''' <summary>
   ''' Obsahuje nastavenú mernú jednotku objednávky. Je to buď základná merná jednotka skladovej karty alebo alternatívna merná jednotka skladovej karty.
   ''' </summary>
   ''' <remarks></remarks>
   Private prp_Unit As String
   Public Property Unit() As String
      Get
         Return prp_Unit
      End Get
      Set(ByVal Value As String)
         On Error Resume Next
         prp_Unit = Value
         If prp_Unit_Other <> Nothing AndAlso prp_Unit_Other <> String.Empty Then
            If prp_Unit = prp_Unit_Other Then
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Obsahuje nastavenú mernú jednotku pre zobrazenie v objednávke. Je to buď základná merná jednotka skladovej karty alebo alternatívna merná jednotka skladovej karty.
   ''' </summary>
   ''' <remarks></remarks>
   Private prp_GridUnit As String
   Public Property GridUnit() As String
      Get
         Return prp_GridUnit
      End Get
      Set(ByVal Value As String)
         prp_GridUnit = Value
      End Set
   End Property

   Private prp_Unit_Calculation As Boolean
   Public Property Unit_Calculation() As Boolean
      Get
         Return prp_Unit_Calculation
      End Get
      Set(ByVal Value As Boolean)
         prp_Unit_Calculation = Value
      End Set
   End Property

   Private prp_Unit_Other As String
   Public Property Unit_Other() As String
      Get
         Return prp_Unit_Other
      End Get
      Set(ByVal Value As String)
         prp_Unit_Other = Value
      End Set
   End Property

   Private prp_Unit_Other_Coeficient As Decimal
   ''' <summary>
   ''' Factor that links the base unit to the alternative unit. The two setters for prices per
   ''' alternative unit treat 0 and 1 as "no conversion set".
   ''' </summary>
   Public Property Unit_Other_Coeficient() As Decimal
      Get
         Return prp_Unit_Other_Coeficient
      End Get
      Set(ByVal Value As Decimal)
         prp_Unit_Other_Coeficient = Value
      End Set
   End Property

   Private prp_AmountEvidence As Decimal
   Public Property AmountEvidence() As Decimal
      Get
         Return prp_AmountEvidence
      End Get
      Set(ByVal Value As Decimal)
         prp_AmountEvidence = Value
      End Set
   End Property

   Private prp_AmountToSell As Decimal
   Public Property AmountToSell() As Decimal
      Get
         Return prp_AmountToSell
      End Get
      Set(ByVal Value As Decimal)
         prp_AmountToSell = Value
      End Set
   End Property

   Private prp_AmountToSell_Other As Decimal
   ''' <summary>
   ''' The getter ignores any stored value and recomputes it as AmountToSell times
   ''' Unit_Other_Coeficient, rounded to 4 decimals. For example, 2.5 × 0.333333 = 0.8333325 is
   ''' returned as 0.8333. A value passed to the setter is overwritten on the next read.
   ''' </summary>
   Public Property AmountToSell_Other() As Decimal
      Get
         Dim loc_AmountToSell_Other As Decimal
         loc_AmountToSell_Other = AmountToSell * Unit_Other_Coeficient
         loc_AmountToSell_Other = Math.Round(loc_AmountToSell_Other, 4)
         prp_AmountToSell_Other = loc_AmountToSell_Other
         Return prp_AmountToSell_Other
      End Get
      Set(ByVal Value As Decimal)
         prp_AmountToSell_Other = value
      End Set
   End Property

   Private prp_AmountPhysical As Decimal
   Public Property AmountPhysical() As Decimal
      Get
         Return prp_AmountPhysical
      End Get
      Set(ByVal Value As Decimal)
         prp_AmountPhysical = Value
      End Set
   End Property

   Private prp_Price_WithoutVAT_Unit As Decimal
   Public Property Price_WithoutVAT_Unit() As Decimal
      Get
         Return prp_Price_WithoutVAT_Unit
      End Get
      Set(ByVal Value As Decimal)
         prp_Price_WithoutVAT_Unit = Value
      End Set
   End Property

   Private prp_Price_WithoutVAT_Unit_Other As Decimal
   Public Property Price_WithoutVAT_Unit_Other() As Decimal
      Get
         Return prp_Price_WithoutVAT_Unit_Other
      End Get
      Set(ByVal Value As Decimal)
         On Error Resume Next
         ' A coefficient of 0 or 1 means no alternative unit is defined. The value is then
         ' reported through Exceptions.Throw and not stored, so the old price stays in place.
         If prp_Unit_Other_Coeficient = 0 Or prp_Unit_Other_Coeficient = 1 Then
            SolraVo.Basic.Exceptions.Throw("Nie je možné nastaviť cenu za alternatívnu mernú jednotku bez DPH, nie je zadaný koeficient prepočtu merných jednotiek.", 0) : Exit Property
         Else
            prp_Price_WithoutVAT_Unit_Other = Value
         End If
      End Set
   End Property

   Private prp_Price_WithVAT_Unit As Decimal
   Public Property Price_WithVAT_Unit() As Decimal
      Get
         Return prp_Price_WithVAT_Unit
      End Get
      Set(ByVal Value As Decimal)
         prp_Price_WithVAT_Unit = Value
      End Set
   End Property

   Private prp_Price_WithVAT_Unit_Other As Decimal
   Public Property Price_WithVAT_Unit_Other() As Decimal
      Get
         Return prp_Price_WithVAT_Unit_Other
      End Get
      Set(ByVal Value As Decimal)
         On Error Resume Next
         ' Same guard as Price_WithoutVAT_Unit_Other: with a coefficient of 0 or 1, nothing is
         ' stored.
         If prp_Unit_Other_Coeficient = 0 Or prp_Unit_Other_Coeficient = 1 Then
            SolraVo.Basic.Exceptions.Throw("Nie je možné nastaviť cenu za alternatívnu mernú jednotku, nie je zadaný koeficient prepočtu merných jednotiek.", 0)
            Exit Property
         Else
            prp_Price_WithVAT_Unit_Other = Value
         End If
      End Set
   End Property

   Private prp_Price_WithoutVAT As Decimal
   Public Property Price_WithoutVAT() As Decimal
      Get
         Return prp_Price_WithoutVAT
      End Get
      Set(ByVal Value As Decimal)
         prp_Price_WithoutVAT = Value
      End Set
   End Property

   Private prp_Price_WithVAT As Decimal
   ''' <summary>
   ''' Always recomputed on read as AmountToSell × Price_WithVAT_Unit, rounded by the company's
   ''' PriceRounding_WithVAT setting. The rounding goes through Double and back to Decimal. For
   ''' example, 3 × 1.99 gives 5.97 before rounding. The result is also cached in prp_Price_WithVAT,
   ''' which the Discount setter reads.
   ''' </summary>
   Public Property Price_WithVAT() As Decimal
      Get
         Dim lc_Price_WithVAT As New Decimal
         lc_Price_WithVAT = 0
         lc_Price_WithVAT = AmountToSell * Price_WithVAT_Unit
         lc_Price_WithVAT = New Decimal(SolraVo.Basic.Numerics.Round(Convert.ToDouble(lc_Price_WithVAT), pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT, SolraVo.Basic.Numerics.enm_RoundType.Math))
         prp_Price_WithVAT = lc_Price_WithVAT
         Return prp_Price_WithVAT
      End Get
      Set(ByVal Value As Decimal)
         prp_Price_WithVAT = Value
      End Set
   End Property

   Private prp_Price_WithVAT_WithoutDiscount As Decimal
   Public Property Price_WithVAT_WithoutDiscount() As Decimal
      Get
         Return prp_Price_WithVAT_WithoutDiscount
      End Get
      Set(ByVal Value As Decimal)
         prp_Price_WithVAT_WithoutDiscount = Value
      End Set
   End Property

   Private prp_Discount As Decimal
   Public Property Discount() As Decimal
      Get
         Return prp_Discount
      End Get
      Set(ByVal Value As Decimal)

         ' While the discount is still zero, the current stored price with VAT is copied as the
         ' undiscounted price. This happens before the new discount is stored, so the first
         ' non-zero discount keeps the price from before it. Later changes to a non-zero discount
         ' keep that snapshot. The field is read, not the property, so the snapshot is only
         ' current if Price_WithVAT was read or set beforehand.
         If prp_Discount = 0 Then prp_Price_WithVAT_WithoutDiscount = prp_Price_WithVAT

         If prp_Discount = Value Then
         Else
            prp_Discount = Value
         End If
      End Set
   End Property

   Private prp_CashRegister_Code As String
   Public Property CashRegister_Code() As String
      Get
         Return prp_CashRegister_Code
      End Get
      Set(ByVal Value As String)
         prp_CashRegister_Code = Value
      End Set
   End Property

   Private prp_BarCode As String
   Public Property BarCode() As String
      Get
         Return prp_BarCode
      End Get
      Set(ByVal Value As String)
         prp_BarCode = Value
      End Set
   End Property

   Private prp_ID As Long
   Public Property ID() As Long
      Get
         Return prp_ID
      End Get
      Set(ByVal Value As Long)
         prp_ID = Value
      End Set
   End Property

   Private prp_IDNum_Stock As Long
   Public Property IDNum_Stock() As Long
      Get
         Return prp_IDNum_Stock
      End Get
      Set(ByVal Value As Long)
         prp_IDNum_Stock = Value
      End Set
   End Property

   Private prp_IDNum_Stock_Card As Long
   Public Property IDNum_Stock_Card() As Long
      Get
         Return prp_IDNum_Stock_Card
      End Get
      Set(ByVal Value As Long)
         prp_IDNum_Stock_Card = Value
      End Set
   End Property

   Private prp_IDNum_Stock_Card_Variant As Long
   Public Property IDNum_Stock_Card_Variant() As Long
      Get
         Return prp_IDNum_Stock_Card_Variant
      End Get
      Set(ByVal Value As Long)
         prp_IDNum_Stock_Card_Variant = Value
      End Set
   End Property

   Private prp_VAT_Rate As Byte
   Public Property VAT_Rate() As Byte
      Get
         Return prp_VAT_Rate
      End Get
      Set(ByVal Value As Byte)
         prp_VAT_Rate = Value
      End Set
   End Property

   Private prp_VariantName As String
   Public Property VariantName() As String
      Get
         Return prp_VariantName
      End Get
      Set(ByVal Value As String)
         prp_VariantName = Value
      End Set
   End Property

#Region " Komplexné vlastnosti "

   Private prp_Notice As String
   Public Property Notice() As String
      Get
         Return prp_Notice
      End Get
      Set(ByVal Value As String)
         prp_Notice = Value
      End Set
   End Property

   ''' <summary>
   ''' Obsahuje TAG. Táto premenná z výhodou slúži k nastaveniu aplikáciou a sám o sebe nemá nijaký význam pre chod programu.
   ''' </summary>
   ''' <remarks>Ak táto vlastnosť nie je nastavená na hodnotu Nothing - Nič, program predpokladá, že prebehla úprava tejto položky. Ak je zistené, že táto vlastnosť je nastavena na hodnotu Nothing - Nič, software predpokladá, že nenastala zmena položky. Ak je ale táto vlastnosť nastavená na hodnotu Nothing - Nič vráti funkcia logickú hodnotu Nepravda.</remarks>
   Private prp_Tag As Object
   Public Property Tag() As Object
      Get
         Return prp_Tag
      End Get
      Set(ByVal Value As Object)
         prp_Tag = Value
      End Set
   End Property

#End Region

#End Region

#Region " Konštruktory / Deštruktory "

   ''' <summary>
   ''' Aktualizácia vlastností skladovou kartou.
   ''' </summary>
   ''' <param name="u_StockCard"></param>
   ''' <remarks></remarks>
   Public Sub From_StockCard(ByVal u_StockCard As OBERONSaleEngine.StockCard, ByVal u_AmountToSell As Decimal)
      ' Any failing read from the card skips only that assignment. The line then keeps whatever
      ' value that property held before, and the remaining assignments still run.
      On Error Resume Next

      Number = u_StockCard.CardNumber
      IDNum_Stock_Card = u_StockCard.IDNum
      IDNum_Stock = u_StockCard.Stock_IDNum
      Name = u_StockCard.Name
      Notice = u_StockCard.Description
      BarCode = u_StockCard.BarCode
      VAT_Rate = u_StockCard.VAT_Rate

      AmountEvidence = u_StockCard.AmountEvidence
      AmountToSell = u_AmountToSell
      ' This second assignment replaces the one two lines above, so AmountEvidence ends up as the
      ' card's actual amount.
      AmountEvidence = u_StockCard.StockCardAmount_Actual
      AmountPhysical = u_StockCard.AmountPhysical

      ' An action price that is not zero takes precedence over the price list. Otherwise the
      ' column is chosen by Price_Level 1 to 4. Any other level assigns nothing, and
      ' Price_WithVAT_Unit keeps its previous value.
      If u_StockCard.PriceInActionWithVAT <> 0 Then
         Price_WithVAT_Unit = u_StockCard.PriceInActionWithVAT
      Else
         ' Získanie ceny s a bez DPH podľa prepínača Stĺpca cenníku
         If pb_AppEngine.AppConfiguration.Communication.Price_Level = 2 Then
            Price_WithVAT_Unit = u_StockCard.Price_WithVAT_2
         ElseIf pb_AppEngine.AppConfiguration.Communication.Price_Level = 3 Then
            Price_WithVAT_Unit = u_StockCard.Price_WithVAT_3
         ElseIf pb_AppEngine.AppConfiguration.Communication.Price_Level = 4 Then
            Price_WithVAT_Unit = u_StockCard.Price_WithVAT_4
         ElseIf pb_AppEngine.AppConfiguration.Communication.Price_Level = 1 Then
            Price_WithVAT_Unit = u_StockCard.Price_WithVAT_1
         End If
      End If

      ' The conversion runs only when the card asks for unit calculation and has an outcome unit.
      ' Unit stays the base unit, while GridUnit shows the outcome unit to the user.
      If u_StockCard.Unit_Calculation AndAlso Not u_StockCard.Unit_Outcome Is Nothing Then
         Unit_Other = u_StockCard.Unit_Outcome
         Unit_Other_Coeficient = u_StockCard.Unit_Outcome_Coefficient

         Unit = u_StockCard.Unit
         GridUnit = u_StockCard.Unit_Outcome

         ' Turns the unit price into the price per outcome unit by multiplying by the card's
         ' coefficient. For example, 1.99 × 0.333 = 0.66267.
         Dim lc_Price_WithVAT_Unit As Decimal = Price_WithVAT_Unit * u_StockCard.Unit_Outcome_Coefficient

         ' A rounding setting of 2 or more is used as the number of decimals. A setting below 2
         ' falls back to 4 decimals, so the example above becomes 0.66 with setting 2 and 0.6627
         ' with setting 0 or 1. Math.Round rounds midpoints to the nearest even digit.
         If pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT >= 2 Then
            lc_Price_WithVAT_Unit = System.Math.Round(lc_Price_WithVAT_Unit, pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT)
         Else : lc_Price_WithVAT_Unit = System.Math.Round(lc_Price_WithVAT_Unit, 4)
         End If

         ' From here on, Price_WithVAT_Unit is the price per outcome unit, and Price_WithVAT
         ' multiplies it by AmountToSell.
         Price_WithVAT_Unit = lc_Price_WithVAT_Unit
         Unit_Calculation = True
      Else
         ' Without conversion, both the stored and the displayed unit are the base unit.
         ' Unit_Other and its coefficient are not changed here, so they keep their earlier values.
         Unit = u_StockCard.Unit
         GridUnit = u_StockCard.Unit
         Unit_Calculation = False
      End If

   End Sub

#Region " IDisposable Support "
   ''' <summary>
   ''' Set after the first Dispose call, so later calls skip the block below.
   ''' </summary>
   Private disposedValue As Boolean = False        ' To detect redundant calls

   ' IDisposable
   Protected Overridable Sub Dispose(ByVal disposing As Boolean)
      ' No resources are released here; the call only marks the object as disposed.
      If Not Me.disposedValue Then
         If disposing Then
         End If
         On Error Resume Next
      End If
      Me.disposedValue = True
   End Sub

#Region " Deštruktory "

   ' This code added by Visual Basic to correctly implement the disposable pattern.
   Public Sub Dispose() Implements IDisposable.Dispose
      ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
      Dispose(True)
      ' Tells the garbage collector not to run a finalizer for this object, since Dispose has
      ' already been called.
      GC.SuppressFinalize(Me)
   End Sub

#End Region

#End Region

#Region "Udržiavanie cien"

   ''' <summary>
   ''' Revaluation modes take their values in order, so Percento is 1 and Value is 2.
   ''' OnlyClearDiscount is set explicitly to 5, leaving 3 and 4 unused.
   ''' </summary>
   Public Enum enm_Revaluation_Mode
      None
      Percento
      Value
      OnlyClearDiscount = 5
   End Enum

   ''' <summary>
   ''' Bundles a revaluation's total price with its discount given both as a percentage and as a
   ''' value.
   ''' </summary>
   Public Structure stc_Items_Revaluation_Test_Values
      Public Price_Total As Decimal
      Public Discount_Percento As Decimal
      Public Discount_Value As Decimal
   End Structure

#End Region

#End Region

End Class
