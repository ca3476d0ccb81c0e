' Stand-in for the OBERON ERP server: the calls the app makes, done on the data loaded from data.xml.
' Each public function has the signature of the proxy method of the same name (DALROTRO.OBERON_WebService.OBERONService),
' Program.vb hands it the parameter values read from the request. State lives in memory while the server runs.
Imports System.Globalization
Imports System.Xml
Imports System.Xml.Linq
Imports DALROTRO.OBERON_WebService

Public Class OBERONStandIn

#Region "DATA"

    Private Class CardData
        Public IDNum As Long
        Public Number, Name, BarCode, CashRegisterCode, Unit, ProductGroup As String
        Public VATRate, PriceInAction, PriceLastPurchase As Decimal
        Public Prices As Decimal()
        Public PriceInActionText, UnitIncome, UnitOutcome As String
        Public UnitIncomeCoefficient, UnitOutcomeCoefficient As Double
    End Class

    Private Class StockData
        Public IDNum As Long
        Public Name As String
        Public AmountEvidenceShow As Boolean
    End Class

    ' A stock card in one stock: its evidence amount at the inventory's start and now, the counted (physical) amount, the mark.
    Private Class CardInStock
        Public Card As CardData
        Public Stock As StockData
        Public EvidenceBegin, Evidence, Physical As Decimal
        Public PhysicalIsSet, IsSelected As Boolean
    End Class

    Private Class FilterData
        Public ID As Integer
        Public Text, Field As String
    End Class

    Private Class OrderData
        Public IDNum As Long
        Public Number, Branch, Classification As String
        Public DateEvidence, DateDelivery As Date
        Public Partner As DocumentBusinessPartner
        Public Items As New List(Of StockOrderItem)
    End Class

    Private Class DocumentData
        Public Kind, Number As String
        Public Stock As StockData
        Public Items As New List(Of NoteLine)
    End Class

    Private Class NoteLine
        Public Card As CardData
        Public Amount As Decimal
        Public OrderItem As StockOrderItem
    End Class

    Private ReadOnly lc_Version As VersionInfo
    Private ReadOnly lc_Users As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly lc_Sessions As New Dictionary(Of String, String)
    Private ReadOnly lc_Company As CompanyInfo
    Private ReadOnly lc_Branches As New List(Of CompanyBranch)
    Private ReadOnly lc_XmlSettings As New List(Of XMLCommunicationSettings)
    Private ReadOnly lc_MovementTypes As New List(Of MovementDocument_Type)
    Private ReadOnly lc_Filters As New Dictionary(Of String, List(Of FilterData))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly lc_Stocks As New List(Of StockData)
    Private ReadOnly lc_Cards As New List(Of CardData)
    Private ReadOnly lc_CardsInStocks As New List(Of CardInStock)
    Private ReadOnly lc_Partners As New List(Of BusinessPartner)
    Private ReadOnly lc_Orders As New List(Of OrderData)
    Private ReadOnly lc_Documents As New List(Of DocumentData)

    ' The session token the current request came with (request header userData).
    Public Property CallerToken As String

    Public Sub New(ByVal dataFile As String)
        Dim root As XElement = XDocument.Load(dataFile).Root

        Dim version As XElement = root.Element("Version")
        lc_Version = New VersionInfo With {.OBERONVersion = A(version, "OBERONVersion")}

        For Each user As XElement In root.Element("Users").Elements("User")
            lc_Users(A(user, "Name")) = A(user, "Password")
        Next

        Dim company As XElement = root.Element("Company")
        lc_Company = New CompanyInfo With {.Name = A(company, "Name"), .Address_Street = A(company, "Street"), .Address_City = A(company, "City"),
                                           .Address_PostalCode = A(company, "PostalCode"), .Address_Country = A(company, "Country"),
                                           .IdentificationNumber = A(company, "IdentificationNumber"), .IdentificationNumber_TAX = A(company, "IdentificationNumberTax"),
                                           .IdentificationNumber_VAT = A(company, "IdentificationNumberVat"),
                                           .Price_Rounding_WithVAT = CSByte(N(company, "PriceRoundingWithVAT"))}

        For Each branch As XElement In root.Element("Branches").Elements("Branch")
            lc_Branches.Add(New CompanyBranch With {.BranchName = A(branch, "Name")})
        Next

        For Each setting As XElement In root.Element("XMLCommunicationSettings").Elements("Setting")
            lc_XmlSettings.Add(New XMLCommunicationSettings With {.Name = A(setting, "Name")})
        Next

        For Each type As XElement In root.Element("MovementDocumentTypes").Elements("Type")
            lc_MovementTypes.Add(New MovementDocument_Type With {.Name = A(type, "Name"), .MovementType = A(type, "MovementType")})
        Next

        For Each book As XElement In root.Element("FilterSettings").Elements("Book")
            lc_Filters(A(book, "Name")) = book.Elements("Filter").Select(Function(f) New FilterData With {.ID = CInt(N(f, "ID")), .Text = A(f, "Text"), .Field = A(f, "Field")}).ToList()
        Next

        For Each stock As XElement In root.Element("Stocks").Elements("Stock")
            lc_Stocks.Add(New StockData With {.IDNum = CLng(N(stock, "IDNum")), .Name = A(stock, "Name"), .AmountEvidenceShow = A(stock, "AmountEvidenceShow") = "true"})
        Next

        For Each card As XElement In root.Element("StockCards").Elements("StockCard")
            Dim c As New CardData With {.IDNum = CLng(N(card, "IDNum")), .Number = A(card, "Number"), .Name = A(card, "Name"), .BarCode = A(card, "BarCode"),
                                        .CashRegisterCode = A(card, "CashRegisterCode"), .Unit = A(card, "Unit"), .VATRate = N(card, "VATRate"),
                                        .Prices = New Decimal() {N(card, "Price1"), N(card, "Price2"), N(card, "Price3"), N(card, "Price4")},
                                        .PriceInAction = N(card, "PriceInAction"), .PriceInActionText = A(card, "PriceInActionText"),
                                        .PriceLastPurchase = N(card, "PriceLastPurchase"), .ProductGroup = A(card, "ProductGroup"),
                                        .UnitIncome = A(card, "UnitIncome"), .UnitIncomeCoefficient = N(card, "UnitIncomeCoefficient"),
                                        .UnitOutcome = A(card, "UnitOutcome"), .UnitOutcomeCoefficient = N(card, "UnitOutcomeCoefficient")}
            lc_Cards.Add(c)
            For Each amount As XElement In card.Elements("Amount")
                Dim s As CardInStock = CardIn(FindStock(CLng(N(amount, "Stock"))), c)
                s.Evidence = N(amount, "Evidence")
                s.EvidenceBegin = s.Evidence
            Next
        Next

        For Each partner As XElement In root.Element("BusinessPartners").Elements("BusinessPartner")
            lc_Partners.Add(New BusinessPartner With {.IDNum = CLng(N(partner, "IDNum")), .Name = A(partner, "Name"),
                                                      .Address = New AddressInfo With {.Street = A(partner, "Street"), .City = A(partner, "City"), .PostalCode = A(partner, "PostalCode")},
                                                      .IdentificationNumber = A(partner, "IdentificationNumber"), .IdentificationNumberTax = A(partner, "IdentificationNumberTax"),
                                                      .IdentificationNumberVat = A(partner, "IdentificationNumberVat"), .PhoneNumber = A(partner, "PhoneNumber"),
                                                      .Contact = A(partner, "Contact"), .Email = A(partner, "Email"), .WebPage = A(partner, "WebPage"),
                                                      .LSPriceLevel = CByte(N(partner, "PriceLevel"))})
        Next

        For Each order As XElement In root.Element("OrdersReceived").Elements("Order")
            Dim p As BusinessPartner = lc_Partners.Find(Function(x) x.IDNum = CLng(N(order, "Partner")))
            Dim o As New OrderData With {.IDNum = CLng(N(order, "IDNum")), .Number = A(order, "Number"), .Branch = A(order, "Branch"),
                                         .Classification = A(order, "Classification"),
                                         .DateEvidence = Date.Now.Date.AddDays(-N(order, "DaysAgo")).AddHours(9)}
            o.DateDelivery = o.DateEvidence.Date.AddDays(N(order, "DeliveryInDays"))
            o.Partner = New DocumentBusinessPartner With {.Name = p.Name, .Address = p.Address, .IdentificationNumber = p.IdentificationNumber,
                                                          .IdentificationNumberTax = p.IdentificationNumberTax, .IdentificationNumberVat = p.IdentificationNumberVat, .BranchName = o.Branch}
            For Each item As XElement In order.Elements("Item")
                Dim c As CardData = FindCard(CLng(N(item, "StockCard")))
                Dim price As Decimal = If(A(item, "Price") = String.Empty, c.Prices(0), N(item, "Price"))
                o.Items.Add(OrderItem(CLng(N(item, "IDNum")), CLng(N(item, "Stock")), c, N(item, "Amount"), price, N(item, "Discount")))
                o.Items(o.Items.Count - 1).AmountDelivered = N(item, "Delivered")
            Next
            lc_Orders.Add(o)
        Next
    End Sub

    Private Shared Function A(ByVal element As XElement, ByVal name As String) As String
        Dim attribute As XAttribute = element.Attribute(name)
        Return If(attribute Is Nothing, String.Empty, attribute.Value)
    End Function

    Private Shared Function N(ByVal element As XElement, ByVal name As String) As Decimal
        Dim value As Decimal
        ParseNumber(A(element, name), value)
        Return value
    End Function

    Private Shared Function ParseNumber(ByVal text As String, ByRef value As Decimal) As Boolean
        Return Decimal.TryParse(If(text, String.Empty).Trim().Replace(","c, "."c), NumberStyles.Float, CultureInfo.InvariantCulture, value)
    End Function

    Private Function FindStock(ByVal idNum As Long) As StockData
        Return lc_Stocks.Find(Function(s) s.IDNum = idNum)
    End Function

    Private Function FindStock(ByVal name As String) As StockData
        Return lc_Stocks.Find(Function(s) String.Equals(s.Name, If(name, String.Empty).Trim(), StringComparison.OrdinalIgnoreCase))
    End Function

    Private Function FindCard(ByVal idNum As Long) As CardData
        Return lc_Cards.Find(Function(c) c.IDNum = idNum)
    End Function

    ' The card's record in the stock; added (with nothing in evidence) if the card is not in that stock yet.
    Private Function CardIn(ByVal stock As StockData, ByVal card As CardData) As CardInStock
        Dim found As CardInStock = lc_CardsInStocks.Find(Function(s) s.Stock Is stock AndAlso s.Card Is card)
        If found Is Nothing Then
            found = New CardInStock With {.Stock = stock, .Card = card}
            lc_CardsInStocks.Add(found)
        End If
        Return found
    End Function

    Private Function OrderItem(ByVal idNum As Long, ByVal stockIDNum As Long, ByVal card As CardData, ByVal amount As Decimal, ByVal price As Decimal, ByVal discount As Decimal) As StockOrderItem
        Dim priceTotal As Decimal = Math.Round(amount * price * (1D - discount / 100D), 2)
        Return New StockOrderItem With {.IDNum = idNum, .IDNum_Stock = stockIDNum, .IDNum_StockCard = card.IDNum, .Number = card.Number, .Name = card.Name,
                                        .Unit = card.Unit, .VatRate = card.VATRate, .Amount = amount, .PriceWithVATUnit = price, .DiscountPercent = discount, .PriceWithVAT = priceTotal}
    End Function

    Private Shared Function Ok(Of T As New)(ByVal data As Object) As T
        Dim result As New T
        GetType(T).GetProperty("data").SetValue(result, data, Nothing)
        GetType(T).GetProperty("result").SetValue(result, True, Nothing)
        GetType(T).GetProperty("description").SetValue(result, String.Empty, Nothing)
        Return result
    End Function

    Private Shared Function Fail(Of T As New)(ByVal description As String, Optional ByVal data As Object = Nothing) As T
        Dim result As New T
        If data IsNot Nothing Then GetType(T).GetProperty("data").SetValue(result, data, Nothing)
        GetType(T).GetProperty("result").SetValue(result, False, Nothing)
        GetType(T).GetProperty("description").SetValue(result, description, Nothing)
        Return result
    End Function

#End Region

#Region "FILTERS"

    ' Records of a book that pass all the filters the client sent (only filters with FilterTypeID given count), at most LimitItems of them.
    ' field(record, fieldName) gives the record's value of a filter's field. Returns Nothing (and a message) for an unknown filter type.
    Private Function ApplyFilters(Of T)(ByVal records As IEnumerable(Of T), ByVal filters As BookFilters, ByVal bookName As String,
                                        ByVal field As Func(Of T, String, String), ByRef message As String) As List(Of T)
        Dim active As New List(Of KeyValuePair(Of FilterItem, FilterData))
        If filters IsNot Nothing AndAlso filters.Filters IsNot Nothing Then
            For Each item As FilterItem In filters.Filters
                If item Is Nothing OrElse Not item.FilterTypeIDSpecified Then Continue For
                Dim type As FilterData = Nothing
                If lc_Filters.ContainsKey(bookName) Then type = lc_Filters(bookName).Find(Function(f) f.ID = item.FilterTypeID)
                If type Is Nothing Then
                    message = "Neznámy typ filtra (ID " & item.FilterTypeID & ")."
                    Return Nothing
                End If
                active.Add(New KeyValuePair(Of FilterItem, FilterData)(item, type))
            Next
        End If

        Dim found As List(Of T) = records.Where(Function(r) active.All(Function(f) Matches(f.Key, f.Value, field(r, f.Value.Field)))).ToList()
        If filters IsNot Nothing AndAlso filters.LimitItemsSpecified AndAlso filters.LimitItems > 0 Then found = found.Take(filters.LimitItems).ToList()
        Return found
    End Function

    Private Shared Function Matches(ByVal item As FilterItem, ByVal type As FilterData, ByVal value As String) As Boolean
        Dim value1 As String = If(item.Value1, String.Empty).Trim()
        value = If(value, String.Empty)

        ' "Posledných počet dní": the record is at most Value1 days old (value = the record's age in days).
        If type.Field = "LastDays" Then
            Dim days As Decimal
            If Not ParseNumber(value1, days) Then Return True
            Return CDec(value) <= days
        End If

        ' Bar codes: a card may have several, kept as code|code; the client searches for |code| with Contains.
        If type.Field = "BarCode" Then value = "|" & value & "|"

        Select Case If(item.ConditionTypeSpecified, item.ConditionType, enm_ConditionTypes.None)
            Case enm_ConditionTypes.IsEqual : Return Compare(value, value1) = 0
            Case enm_ConditionTypes.Contains : Return value.ToLower(CultureInfo.InvariantCulture).Contains(value1.ToLower(CultureInfo.InvariantCulture))
            Case Else : Return True
        End Select
    End Function

    ' Numbers compare as numbers (so item code 0123 equals 123), other texts without regard to case.
    Private Shared Function Compare(ByVal a As String, ByVal b As String) As Integer
        Dim numberA, numberB As Decimal
        If ParseNumber(a, numberA) AndAlso ParseNumber(b, numberB) Then Return Decimal.Compare(numberA, numberB)
        Return String.Compare(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function CardField(ByVal card As CardData, ByVal field As String) As String
        Select Case field
            Case "BarCode" : Return card.BarCode
            Case "CashRegisterCode" : Return card.CashRegisterCode
            Case "Name" : Return card.Name
            Case "Number" : Return card.Number
            Case Else : Return String.Empty
        End Select
    End Function

#End Region

#Region "LOGIN"

    Public Function IsLoggedIn(ByVal token As String) As Boolean
        Return Not String.IsNullOrEmpty(token) AndAlso lc_Sessions.ContainsKey(token)
    End Function

    Public Function GetVersion() As VersionInfo
        Return lc_Version
    End Function

    Public Function LoginUser(ByVal username As String, ByVal password As String) As ResultValueOfstring
        Dim known As String = Nothing
        If String.IsNullOrEmpty(username) OrElse Not lc_Users.TryGetValue(username, known) OrElse known <> If(password, String.Empty) Then
            Return Fail(Of ResultValueOfstring)("Nesprávne meno alebo heslo používateľa.")
        End If
        Dim token As String = Guid.NewGuid().ToString()
        lc_Sessions(token) = username
        Return Ok(Of ResultValueOfstring)(token)
    End Function

    ' The app passes its login name: that ends the caller's session and every session of that user (or the session with that token).
    Public Function Logout(ByVal GUID As String) As ResultValueOfstring
        Dim ended As List(Of String) = lc_Sessions.Where(Function(s) s.Key = CallerToken OrElse s.Key = GUID OrElse String.Equals(s.Value, GUID, StringComparison.OrdinalIgnoreCase)).Select(Function(s) s.Key).ToList()
        For Each token As String In ended
            lc_Sessions.Remove(token)
        Next
        Return Ok(Of ResultValueOfstring)(ended.Count.ToString())
    End Function

#End Region

#Region "SETTINGS"

    Public Function GetStock_Stocks() As ResultValueOfArrayOfStockWzKyX03Q
        Return Ok(Of ResultValueOfArrayOfStockWzKyX03Q)(lc_Stocks.Select(Function(s) New Stock With {.IDNum = s.IDNum, .Name = s.Name}).ToArray())
    End Function

    Public Function GetStock_StockOrStockGroups() As ResultValueOfArrayOfStockOrStockGroupWzKyX03Q
        Return Ok(Of ResultValueOfArrayOfStockOrStockGroupWzKyX03Q)(lc_Stocks.Select(Function(s) New StockOrStockGroup With {.Name = s.Name}).ToArray())
    End Function

    Public Function GetXMLCommunicationSettings() As ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q
        Return Ok(Of ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q)(lc_XmlSettings.ToArray())
    End Function

    Public Function GetCompanyBranches() As ResultValueOfArrayOfCompanyBranchWzKyX03Q
        Return Ok(Of ResultValueOfArrayOfCompanyBranchWzKyX03Q)(lc_Branches.ToArray())
    End Function

    Public Function GetCompanyInfo() As ResultValueOfCompanyInfoWzKyX03Q
        Return Ok(Of ResultValueOfCompanyInfoWzKyX03Q)(lc_Company)
    End Function

    Public Function GetShared_MovementDocument_Types(ByVal Shared_MovementDocumentTypesArgs As MovementDocument_Types_Args) As ResultValueOfMovementDocument_TypeDataWzKyX03Q
        Dim kind As MovementDocument_Types_Argsenm_MovementTypes = MovementDocument_Types_Argsenm_MovementTypes.All
        If Shared_MovementDocumentTypesArgs IsNot Nothing AndAlso Shared_MovementDocumentTypesArgs.MovementTypeSpecified Then kind = Shared_MovementDocumentTypesArgs.MovementType
        Dim types As MovementDocument_Type() = lc_MovementTypes.Where(Function(t) kind = MovementDocument_Types_Argsenm_MovementTypes.All OrElse t.MovementType = kind.ToString()).ToArray()
        Return Ok(Of ResultValueOfMovementDocument_TypeDataWzKyX03Q)(New MovementDocument_TypeData With {.Items = types})
    End Function

    Public Function GetFilterSettings(ByVal book As enm_BookTypes, ByVal bookSpecified As Boolean, ByVal StockOrStockGroupName As String) As ResultValueOfBookFilterSettingsWzKyX03Q
        If Not String.IsNullOrEmpty(StockOrStockGroupName) AndAlso FindStock(StockOrStockGroupName) Is Nothing Then
            Return Fail(Of ResultValueOfBookFilterSettingsWzKyX03Q)("Sklad '" & StockOrStockGroupName & "' neexistuje.")
        End If
        If Not bookSpecified OrElse Not lc_Filters.ContainsKey(book.ToString()) Then
            Return Fail(Of ResultValueOfBookFilterSettingsWzKyX03Q)("Kniha '" & book.ToString() & "' nemá nastavenia filtrov.")
        End If
        Dim types As BookFiltersItemType() = lc_Filters(book.ToString()).Select(Function(f) New BookFiltersItemType With {.ID = f.ID, .Text = f.Text}).ToArray()
        Return Ok(Of ResultValueOfBookFilterSettingsWzKyX03Q)(New BookFilterSettings With {.FilterTypes = types})
    End Function

#End Region

#Region "BUSINESS PARTNERS"

    Public Function GetBusinessPartners(ByVal filters As BookFilters) As ResultValueOfArrayOfBusinessPartnerWzKyX03Q
        Dim message As String = Nothing
        Dim found As List(Of BusinessPartner) = ApplyFilters(lc_Partners, filters, "BusinessPartners", Function(p, field) p.Name, message)
        If found Is Nothing Then Return Fail(Of ResultValueOfArrayOfBusinessPartnerWzKyX03Q)(message)
        Return Ok(Of ResultValueOfArrayOfBusinessPartnerWzKyX03Q)(found.ToArray())
    End Function

#End Region

#Region "STOCK CARDS"

    Private Function PriceValues(ByVal card As CardData, ByVal priceLevel As Integer) As StockCardPriceValues
        ' The promotion price counts only where it is below the price of the client's price level.
        Dim inAction As Decimal = If(card.PriceInAction > 0D AndAlso card.PriceInAction < card.Prices(priceLevel - 1), card.PriceInAction, 0D)
        Return New StockCardPriceValues With {
            .PriceWithVAT1 = card.Prices(0), .PriceWithVAT2 = card.Prices(1), .PriceWithVAT3 = card.Prices(2), .PriceWithVAT4 = card.Prices(3),
            .VATRate = CByte(card.VATRate), .PriceInActionWithVAT = inAction,
            .PriceInActionText = If(inAction > 0D, card.PriceInActionText, String.Empty),
            .PriceLastPurchase = card.PriceLastPurchase, .PriceSupply = card.PriceLastPurchase}
    End Function

    ' Price level 1-4: the one asked for, else the business partner's, else 1.
    Private Function PriceLevel(ByVal levelSpecified As Boolean, ByVal level As Long, ByVal partnerSpecified As Boolean, ByVal partnerIDNum As Long) As Integer
        If levelSpecified AndAlso level >= 1 AndAlso level <= 4 Then Return CInt(level)
        Dim partner As BusinessPartner = If(partnerSpecified, lc_Partners.Find(Function(p) p.IDNum = partnerIDNum), Nothing)
        If partner IsNot Nothing AndAlso partner.LSPriceLevel >= 1 AndAlso partner.LSPriceLevel <= 4 Then Return partner.LSPriceLevel
        Return 1
    End Function

    Public Function GetStock_StockCardsInventory(ByVal filters As BookFilters, ByVal listArgs As StockCardInventoryListArg) As ResultValueOfStockCardInventoryDataWzKyX03Q
        If listArgs Is Nothing OrElse String.IsNullOrEmpty(listArgs.StockName) Then Return Fail(Of ResultValueOfStockCardInventoryDataWzKyX03Q)("Nie je zadaný názov skladu.")
        Dim stock As StockData = FindStock(listArgs.StockName)
        If stock Is Nothing Then Return Fail(Of ResultValueOfStockCardInventoryDataWzKyX03Q)("Sklad '" & listArgs.StockName & "' neexistuje.")
        Dim level As Integer = PriceLevel(listArgs.Price_LevelSpecified, listArgs.Price_Level, listArgs.BusinessPartnerIDNumSpecified, listArgs.BusinessPartnerIDNum)

        Dim message As String = Nothing
        Dim found As List(Of CardInStock) = ApplyFilters(lc_CardsInStocks.Where(Function(s) s.Stock Is stock), filters, "StockCardsInventory",
                                                         Function(s, field) CardField(s.Card, field), message)
        If found Is Nothing Then Return Fail(Of ResultValueOfStockCardInventoryDataWzKyX03Q)(message)

        Dim items As StockCardInventoryItem() = found.Select(Function(s) New StockCardInventoryItem With {
            .IDNum = s.Card.IDNum, .CardNumber = s.Card.Number, .Name = s.Card.Name, .BarCode = s.Card.BarCode, .CashRegisterCode = s.Card.CashRegisterCode,
            .ProductGroup = s.Card.ProductGroup, .StockIDNum = s.Stock.IDNum, .Unit = s.Card.Unit,
            .AmountEvidence = s.EvidenceBegin, .AmountEvidenceActual = s.Evidence, .AmountPhysical = s.Physical, .AmountPhysicalIsSet = s.PhysicalIsSet,
            .IsSelected = s.IsSelected,
            .Unit_Calculation = s.Card.UnitIncome <> String.Empty OrElse s.Card.UnitOutcome <> String.Empty,
            .Unit_Income = s.Card.UnitIncome, .Unit_Income_Coefficient = s.Card.UnitIncomeCoefficient,
            .Unit_Outcome = s.Card.UnitOutcome, .Unit_Outcome_Coefficient = s.Card.UnitOutcomeCoefficient,
            .PriceValues = PriceValues(s.Card, level)}).ToArray()

        Return Ok(Of ResultValueOfStockCardInventoryDataWzKyX03Q)(New StockCardInventoryData With {
            .Items = items, .AmountEvidenceShow = stock.AmountEvidenceShow})
    End Function

    ' Sets (AmountPhysicalIsSet) or clears the counted amount of the card in the stock.
    Public Function SetStock_StockCardsInventory(ByVal StockName As String, ByVal StockCardInventoryItem As StockCardInventoryItem, ByVal u_IDNumUser As Long, ByVal u_IDNumUserSpecified As Boolean) As ResultValueOfstring
        Dim stock As StockData = FindStock(StockName)
        If stock Is Nothing Then Return Fail(Of ResultValueOfstring)("Sklad '" & StockName & "' neexistuje.")
        If StockCardInventoryItem Is Nothing OrElse Not StockCardInventoryItem.IDNumSpecified Then Return Fail(Of ResultValueOfstring)("Nie je zadaná skladová karta.")
        Dim item As StockCardInventoryItem = StockCardInventoryItem
        Dim s As CardInStock = lc_CardsInStocks.Find(Function(x) x.Stock Is stock AndAlso x.Card.IDNum = item.IDNum)
        If s Is Nothing Then Return Fail(Of ResultValueOfstring)("Skladová karta s IDNum " & item.IDNum & " nie je v sklade '" & stock.Name & "'.")

        If item.AmountPhysicalIsSet Then
            s.Physical = item.AmountPhysical
            s.PhysicalIsSet = True
        Else
            s.Physical = 0D
            s.PhysicalIsSet = False
        End If
        Return Ok(Of ResultValueOfstring)(s.Physical.ToString(CultureInfo.InvariantCulture))
    End Function

    ' Marks or unmarks cards in a stock; data = how many cards of the stock are marked afterwards.
    Public Function SetStock_StockCardsSelection(ByVal StockCardsSelectionArg As StockCardsSelectionArg) As ResultValueOfint
        Dim arg As StockCardsSelectionArg = StockCardsSelectionArg
        If arg Is Nothing OrElse Not arg.SelectionTypeSpecified Then Return Fail(Of ResultValueOfint)("Nie je zadaný spôsob označenia.")
        Dim stock As StockData = If(arg.StockIDNumSpecified, FindStock(arg.StockIDNum), Nothing)
        If stock Is Nothing Then Return Fail(Of ResultValueOfint)("Sklad s IDNum " & arg.StockIDNum & " neexistuje.")
        Dim inStock As List(Of CardInStock) = lc_CardsInStocks.FindAll(Function(s) s.Stock Is stock)

        Select Case arg.SelectionType
            Case StockCardsSelectionArgenm_StockCardsSelectionTypes.UnSelectAll
                inStock.ForEach(Sub(s) s.IsSelected = False)
            Case Else
                Dim s As CardInStock = inStock.Find(Function(x) arg.StockCardIDNumSpecified AndAlso x.Card.IDNum = arg.StockCardIDNum)
                If s Is Nothing Then Return Fail(Of ResultValueOfint)("Skladová karta s IDNum " & arg.StockCardIDNum & " nie je v sklade '" & stock.Name & "'.")
                s.IsSelected = (arg.SelectionType = StockCardsSelectionArgenm_StockCardsSelectionTypes.SelectSingle)
        End Select
        Return Ok(Of ResultValueOfint)(inStock.Where(Function(s) s.IsSelected).Count())
    End Function

#End Region

#Region "DOCUMENTS FROM XML"

    Private Shared Function Text(ByVal parent As XElement, ByVal name As String) As String
        Dim element As XElement = If(parent Is Nothing, Nothing, parent.Element(name))
        Return If(element Is Nothing, String.Empty, element.Value.Trim())
    End Function

    ' The Record elements of /OBERON/Data/<section>; Nothing (and a message) if the XML is not such a document.
    Private Shared Function ParseRecords(ByVal xmlData As String, ByVal section As String, ByRef message As String) As List(Of XElement)
        If String.IsNullOrEmpty(xmlData) Then
            message = "Nie sú zadané údaje XML dokladu."
            Return Nothing
        End If
        Dim root As XElement
        Try
            root = XDocument.Parse(xmlData).Root
        Catch ex As XmlException
            message = "Chybný XML dokument: " & ex.Message
            Return Nothing
        End Try
        Dim records As List(Of XElement) = Nothing
        If root.Name.LocalName = "OBERON" AndAlso root.Element("Data") IsNot Nothing AndAlso root.Element("Data").Element(section) IsNot Nothing Then
            records = root.Element("Data").Element(section).Elements("Record").ToList()
        End If
        If records Is Nothing OrElse records.Count = 0 Then
            message = "XML neobsahuje doklad (/OBERON/Data/" & section & "/Record)."
            Return Nothing
        End If
        Return records
    End Function

    Private Function RecordResult(ByVal documentNumbers As IEnumerable(Of String), ByVal kind As String) As ResultValueOfRecordBaseInfoWzKyX03Q
        Dim numbers As String = String.Join(", ", documentNumbers)
        Return Ok(Of ResultValueOfRecordBaseInfoWzKyX03Q)(New RecordBaseInfo With {.Value = numbers, .Info = kind & " " & numbers})
    End Function

    Private Shared Function RecordFailure(ByVal description As String) As ResultValueOfRecordBaseInfoWzKyX03Q
        ' The app shows data.Info & description when a document is refused.
        Return Fail(Of ResultValueOfRecordBaseInfoWzKyX03Q)(description, New RecordBaseInfo With {.Info = "Doklad nebol zaevidovaný. ", .Value = String.Empty})
    End Function

    Public Function SetStock_ReceiveNoteFromXML(ByVal SetStock_ReceiveNoteFromXML_Arg As SetStock_ReceiveNoteFromXML_Arg) As ResultValueOfRecordBaseInfoWzKyX03Q
        Return ImportNote(If(SetStock_ReceiveNoteFromXML_Arg Is Nothing, Nothing, SetStock_ReceiveNoteFromXML_Arg.XMLData), "ReceiveNotes", True)
    End Function

    Public Function SetStock_ReleaseNoteFromXML(ByVal SetStock_ReleaseNoteFromXML_Arg As SetStock_ReleaseNoteFromXML_Arg) As ResultValueOfRecordBaseInfoWzKyX03Q
        Return ImportNote(If(SetStock_ReleaseNoteFromXML_Arg Is Nothing, Nothing, SetStock_ReleaseNoteFromXML_Arg.XMLData), "ReleaseNotes", False)
    End Function

    ' A receive note adds each item's Amount_Unit to the card's evidence in the note's stock, a release note subtracts it
    ' (and adds it to the delivered amount of the order item named by DocumentSource_IDNum). Items of other stocks are left out.
    ' The whole XML is checked before anything changes.
    Private Function ImportNote(ByVal xmlData As String, ByVal section As String, ByVal incoming As Boolean) As ResultValueOfRecordBaseInfoWzKyX03Q
        Dim kind As String = If(incoming, "Príjemka", "Výdajka")
        Dim message As String = Nothing
        Dim records As List(Of XElement) = ParseRecords(xmlData, section, message)
        If records Is Nothing Then Return RecordFailure(message)

        Dim documents As New List(Of DocumentData)
        For Each record As XElement In records
            Dim stock As StockData = FindStock(Text(record, "Stock"))
            If stock Is Nothing Then Return RecordFailure("Sklad '" & Text(record, "Stock") & "' neexistuje.")
            Dim typeName As String = Text(record, "MovementDocument_Type_Name")
            If typeName <> String.Empty AndAlso Not lc_MovementTypes.Exists(Function(t) t.Name = typeName AndAlso t.MovementType = If(incoming, "Incoming", "Outcoming")) Then
                Return RecordFailure("Druh skladového pohybu '" & typeName & "' neexistuje alebo nie je " & If(incoming, "príjmový.", "výdajový."))
            End If

            Dim document As New DocumentData With {.Kind = kind, .Stock = stock}
            For Each item As XElement In record.Elements("Items").Elements("Item")
                Dim cardText As String = Text(item, "IDNum_Stock_Card")
                If cardText = String.Empty Then Continue For
                Dim stockIDNum, cardIDNum, amount, sourceIDNum As Decimal
                If ParseNumber(Text(item, "IDNum_Stock"), stockIDNum) AndAlso stockIDNum <> stock.IDNum Then Continue For
                If Not ParseNumber(cardText, cardIDNum) OrElse FindCard(CLng(cardIDNum)) Is Nothing Then Return RecordFailure("Skladová karta s IDNum '" & cardText & "' neexistuje.")
                If Not ParseNumber(Text(item, "Amount_Unit"), amount) Then Return RecordFailure("Chybné množstvo položky '" & Text(item, "Name") & "'.")
                Dim line As New NoteLine With {.Card = FindCard(CLng(cardIDNum)), .Amount = amount}
                If Not incoming AndAlso Text(item, "DocumentSource_IDNum") <> String.Empty Then
                    ParseNumber(Text(item, "DocumentSource_IDNum"), sourceIDNum)
                    line.OrderItem = lc_Orders.SelectMany(Function(o) o.Items).FirstOrDefault(Function(i) i.IDNum = sourceIDNum)
                    If line.OrderItem Is Nothing Then Return RecordFailure("Položka objednávky s IDNum '" & Text(item, "DocumentSource_IDNum") & "' neexistuje.")
                End If
                document.Items.Add(line)
            Next
            If document.Items.Count = 0 Then Return RecordFailure("Doklad neobsahuje žiadne položky pre sklad '" & stock.Name & "'.")
            documents.Add(document)
        Next

        For Each document As DocumentData In documents
            For Each line As NoteLine In document.Items
                CardIn(document.Stock, line.Card).Evidence += If(incoming, line.Amount, -line.Amount)
                If line.OrderItem IsNot Nothing Then line.OrderItem.AmountDelivered += line.Amount
            Next
            document.Number = If(incoming, "PR", "VY") & "-" & (lc_Documents.Where(Function(d) d.Kind = kind).Count() + 1).ToString("0000")
            lc_Documents.Add(document)
        Next
        Return RecordResult(documents.Select(Function(d) d.Number), kind)
    End Function

    ' An order from the PDA becomes an open received order (listed by GetStock_OrdersReceived) of the given company branch.
    Public Function SetStock_OrderReceivedFromXML(ByVal XMLData As String, ByVal ImportAsOriginal As Boolean, ByVal ImportAsOriginalSpecified As Boolean, ByVal XMLCommunicationSettings As String, ByVal BranchName As String) As ResultValueOfRecordBaseInfoWzKyX03Q
        If Not String.IsNullOrEmpty(XMLCommunicationSettings) AndAlso Not lc_XmlSettings.Exists(Function(s) s.Name = XMLCommunicationSettings) Then
            Return RecordFailure("Nastavenie XML komunikácie '" & XMLCommunicationSettings & "' neexistuje.")
        End If
        Dim branch As String = If(BranchName, String.Empty).Trim()
        If branch = "Všetky" Then branch = String.Empty
        If branch <> String.Empty AndAlso Not lc_Branches.Exists(Function(b) b.BranchName = branch) Then Return RecordFailure("Prevádzka '" & branch & "' neexistuje.")

        Dim message As String = Nothing
        Dim records As List(Of XElement) = ParseRecords(XMLData, "OrdersReceived", message)
        If records Is Nothing Then Return RecordFailure(message)

        Dim orders As New List(Of OrderData)
        Dim nextItemIDNum As Long = lc_Orders.SelectMany(Function(o) o.Items).Select(Function(i) i.IDNum).DefaultIfEmpty(0L).Max() + 1
        For Each record As XElement In records
            Dim company As XElement = record.Element("Company")
            Dim address As XElement = If(company Is Nothing, Nothing, company.Element("Address_Residence"))
            Dim o As New OrderData With {.Branch = branch, .Classification = Text(record, "Document_Classification"), .DateEvidence = Date.Now}
            o.Partner = New DocumentBusinessPartner With {.Name = Text(company, "Name"), .IdentificationNumber = Text(company, "IdentificationNumber"),
                                                          .IdentificationNumberTax = Text(company, "IdentificationNumber_Tax"), .IdentificationNumberVat = Text(company, "IdentificationNumber_VAT"),
                                                          .BranchName = branch, .Address = New AddressInfo With {.Street = Text(address, "Street_Name_Full"), .PostalCode = Text(address, "Postal_Code"), .City = Text(address, "City")}}
            If Not Date.TryParseExact(Text(record, "Date_Delivery"), "dd.MM.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, o.DateDelivery) Then o.DateDelivery = Date.Today

            For Each item As XElement In record.Elements("Items").Elements("Item")
                Dim stockIDNum, cardIDNum, amount, amountOther, price, discount As Decimal
                If Not ParseNumber(Text(item, "IDNum_Stock_Card"), cardIDNum) OrElse FindCard(CLng(cardIDNum)) Is Nothing Then Return RecordFailure("Skladová karta s IDNum '" & Text(item, "IDNum_Stock_Card") & "' neexistuje.")
                If Not ParseNumber(Text(item, "IDNum_Stock"), stockIDNum) OrElse FindStock(CLng(stockIDNum)) Is Nothing Then Return RecordFailure("Sklad s IDNum '" & Text(item, "IDNum_Stock") & "' neexistuje.")
                If Not ParseNumber(Text(item, "Amount_Unit"), amount) Then Return RecordFailure("Chybné množstvo položky '" & Text(item, "Name") & "'.")
                ParseNumber(Text(item, "Price_WithVAT_Unit"), price)
                ParseNumber(Text(item, "Discount"), discount)
                ' Amount_Unit is in the card's unit; with another unit the price is per that unit (Amount_UnitOther of them).
                If ParseNumber(Text(item, "Amount_UnitOther"), amountOther) AndAlso amount <> 0D AndAlso amountOther <> amount Then price = Math.Round(price * amountOther / amount, 4)
                o.Items.Add(OrderItem(nextItemIDNum, CLng(stockIDNum), FindCard(CLng(cardIDNum)), amount, price, discount))
                nextItemIDNum += 1
            Next
            If o.Items.Count = 0 Then Return RecordFailure("Objednávka neobsahuje žiadne položky.")
            orders.Add(o)
        Next

        For Each o As OrderData In orders
            o.IDNum = lc_Orders.Select(Function(x) x.IDNum).DefaultIfEmpty(0L).Max() + 1
            o.Number = "OP-" & (lc_Orders.Count + 1).ToString("0000")
            lc_Orders.Add(o)
        Next
        Return RecordResult(orders.Select(Function(o) o.Number), "Objednávka")
    End Function

#End Region

#Region "ORDERS"

    Private Shared Function OrderState(ByVal o As OrderData) As String
        If o.Items.All(Function(i) i.AmountDelivered >= i.Amount) Then Return "Vybavená"
        If o.Items.Any(Function(i) i.AmountDelivered > 0D) Then Return "Čiastočne vybavená"
        Return "Nevybavená"
    End Function

    Private Shared Function OrderOut(ByVal o As OrderData, ByVal withItems As Boolean) As StockOrder
        Dim total As Decimal = o.Items.Sum(Function(i) i.PriceWithVAT)
        Return New StockOrder With {.IDNum = o.IDNum, .Number = o.Number, .OrderState = OrderState(o), .Document_Classification = o.Classification,
                                    .DateEvidence = o.DateEvidence.ToString("dd.MM.yyyy HH:mm:ss"), .DateDelivery = o.DateDelivery.ToString("dd.MM.yyyy HH:mm:ss"),
                                    .BusinessPartner = o.Partner, .Prices = New DocumentPrices With {.PriceTotal = total},
                                    .Items = If(withItems, o.Items.ToArray(), Nothing)}
    End Function

    ' Orders (newest first) that pass the filters: "Posledných počet dní" (age in days), "Prevádzka" (branch).
    ' Completed orders are listed too; the app hides them unless it is set to show them.
    Public Function GetStock_OrdersReceived(ByVal filters As BookFilters) As ResultValueOfArrayOfStockOrderWzKyX03Q
        Dim message As String = Nothing
        Dim found As List(Of OrderData) = ApplyFilters(lc_Orders.OrderByDescending(Function(o) o.DateEvidence), filters, "OrdersIssued",
                                                       Function(o, field) If(field = "LastDays", (Date.Today - o.DateEvidence.Date).Days.ToString(), o.Branch), message)
        If found Is Nothing Then Return Fail(Of ResultValueOfArrayOfStockOrderWzKyX03Q)(message)
        Return Ok(Of ResultValueOfArrayOfStockOrderWzKyX03Q)(found.Select(Function(o) OrderOut(o, False)).ToArray())
    End Function

    Public Function GetStock_OrderReceivedInfo(ByVal IDNum As Long, ByVal IDNumSpecified As Boolean, ByVal GetItems As Boolean, ByVal GetItemsSpecified As Boolean) As ResultValueOfStockOrderWzKyX03Q
        Dim o As OrderData = lc_Orders.Find(Function(x) x.IDNum = IDNum)
        If Not IDNumSpecified OrElse o Is Nothing Then Return Fail(Of ResultValueOfStockOrderWzKyX03Q)("Objednávka s IDNum " & IDNum & " neexistuje.")
        Return Ok(Of ResultValueOfStockOrderWzKyX03Q)(OrderOut(o, GetItems))
    End Function

#End Region

End Class

