''' <summary>
''' Represents one order line, built from a stock card by From_StockCard, with the unit price taken
''' from the card's action price or from the configured price level. AmountAndUnit and PriceWithVAT
''' are computed from other properties each time they are read, and a value assigned to them is
''' replaced on the next read. NameWithCashRegisterCode is computed when it is assigned and then
''' kept, so it must be assigned after Name and CashRegisterCode. The order class reads
''' Amount_Delivered and PriceWithVAT when it totals and exports lines.
''' </summary>
Public Class cls_Order_Item
    Implements IDisposable
    Private disposedValue As Boolean = False        ' Zjistit nadmiernost

    Private prp_AmountAndUnit As String
    Private prp_NameWithCashRegisterCode As String
    Private prp_PriceWithVAT As Decimal

#Region " From_StockCard "
    Public Sub From_StockCard(ByVal u_StockCard As OBERONSaleEngine.StockCard)
        ' Turns off any active error handler, so a failure while copying from the card propagates
        ' to the caller.
        On Error GoTo 0
        With u_StockCard
            Me.IDNum = .IDNum
            Me.IDNum_Stock = .Stock_IDNum
            Me.Amount = 1D
            Me.Amount_Delivered = 0D
            Me.Name = .Name
            Me.Unit = .Unit
            Me.Number = .CardNumber
            Me.VATRate = .VAT_Rate
            Me.CashRegisterCode = .CashRegisterCode
            ' The setter ignores this empty value and builds the text from Name and
            ' CashRegisterCode, which is why it comes after both are set.
            Me.NameWithCashRegisterCode = String.Empty
            ' A non-zero action price takes precedence. Otherwise the configured price level 1 to
            ' 4 chooses the price, and any other level leaves PriceWithVATUnit unchanged.
            If u_StockCard.PriceInActionWithVAT <> 0D Then
                Me.PriceWithVATUnit = u_StockCard.PriceInActionWithVAT
            Else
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

        End With
    End Sub
#End Region

#Region " (prp) Properties "
    Public Property IDNum() As Long
    Public Property IDNum_Stock() As Long
    Public Property IDNum_StockCard() As Long
    Public Property IDNum_Parent() As Long

    Public Property Amount_Delivered() As Decimal
    Public Property Amount() As Decimal
    Public Property AmountAndUnit() As String
        Get
            ' Rebuilt from Amount and Unit on every read, for example 2.5 and "kg" give "2.5 kg",
            ' using the current culture's number format.
            Dim lc_Result As String = Me.Amount.ToString
            lc_Result &= " " & Me.Unit
            prp_AmountAndUnit = lc_Result
            Return prp_AmountAndUnit
        End Get
        Set(ByVal value As String)
            prp_AmountAndUnit = value
        End Set
    End Property
    Public Property AmountSpecified() As Decimal

    Public Property Discount() As Decimal
    Public Property Name() As String
    Public Property NameWithCashRegisterCode() As String
        Get
            Return prp_NameWithCashRegisterCode
        End Get
        Set(ByVal value As String)
            ' The assigned value is discarded. With ShowCRCode on, the name is cut or padded with
            ' spaces to exactly 14 characters, then a space and the code are added, so "Milk" with
            ' code "12" gives "Milk" plus 10 spaces, then " 12". The stored text does not follow
            ' later changes to Name until it is assigned again.
            Dim lc_Name As String = If(Me.Name, String.Empty)
            Dim lc_CashRegisterCode As String = Me.CashRegisterCode
            If MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCRCode Then
                If lc_Name.Length > 14 Then
                    lc_Name = lc_Name.Substring(0, 14)
                Else
                    Dim lc_SpaceCount As Integer = 14 - lc_Name.Length
                    Dim lc_Counter As Integer
                    For lc_Counter = 1 To lc_SpaceCount
                        lc_Name &= " "
                    Next
                End If
                prp_NameWithCashRegisterCode = lc_Name & " " & lc_CashRegisterCode
            Else
                prp_NameWithCashRegisterCode = lc_Name
            End If

        End Set
    End Property

    Public Property Number() As String
    Public Property Unit() As String

    Public Property PriceWithVAT() As Decimal
        Get
            Dim lc_Result As New Decimal()

            ' Uses the delivered amount, not the ordered Amount, rounded to two decimals. For
            ' example, 3 × 1.235 gives 3.70, because Decimal rounding sends halves to even.
            lc_Result = Me.Amount_Delivered * Me.PriceWithVATUnit
            lc_Result = Math.Round(lc_Result, 2)

            prp_PriceWithVAT = lc_Result
            Return prp_PriceWithVAT
        End Get
        Set(ByVal value As Decimal)
            prp_PriceWithVAT = value
        End Set
    End Property
    Public Property PriceWithVATUnit() As Decimal
    Public Property VATRate() As Decimal
    Public Property CashRegisterCode() As String
#End Region

#Region " Dispose "
    ''' <summary>
    ''' Only sets the disposed flag; the item holds nothing to release.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

            End If

            ' Free other state (unmanaged objects).
        End If
        Me.disposedValue = True
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
