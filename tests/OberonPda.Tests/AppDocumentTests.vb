' Runs the item screens' document flows from start to end against the server run by
' OberonServerFixture. Each test starts the app through StartApp, finds partners and cards through
' the engine's events, and builds an order, receive note or release note from those cards. It then
' exports the document into an XML record made by NewRecord and sends it through the web service.
' SendPerStock splits a note into one XML and one call per stock, and Evidence finds a card again
' so a test can compare its stock amount before and after sending. State is shared through
' MAIN.pb_AppEngine and its AppConfiguration, so StartApp runs first, and the two-stock tests set
' the stock setting back before their fixture is disposed.
Imports DALROTRO
Imports WS = DALROTRO.OBERON_WebService
Imports SolraVo.Basic.XML

' The documents of menu items 2 (order received), 1 (receive note) and 4 (release note), built with the program's own
' classes the way frm_Items, frm_ReceiveNote_Items and frm_ReleaseNote_Items join them, and sent to the server stand-in.
<Collection("App")>
Public Class AppDocumentTests

    Private Const Milk As String = "8586000100011"      ' 101, 10 % VAT, 0.99, last purchase 0.72, 48 in stock 1
    Private Const Water As String = "85860017"          ' 104, 20 % VAT, 0.59, last purchase 0.30, "bal" = 6 ks, 120 in stock 1
    Private Const Cheese As String = "2801230012345"    ' 106, weight code 1.234 kg, 7.90/kg, 5.5 in stock 1
    Private Const Coffee As String = "8586000100059"    ' 105, only in stock 2 (Sklad Nitra)

    ' The app started against the stand-in with what the Settings screen keeps: XML communication, branch,
    ' the release-note movement type, and the rounding taken from the server's company info.
    Private Shared Function StartApp(ByVal u_Server As OberonServerFixture) As WS.OBERONService
        ' All settings are written into the engine's configuration before any card is found or any
        ' document is built, since the exports read them from there; the release test finds
        ' "V-Predaj" from here in its sent XML.
        Dim lc_Engine As AppEngine = u_Server.StartApp()
        With lc_Engine.AppConfiguration
            .Communication.Webservice_XMLCommunication = "PDA objednávky"
            .Communication.CompanyBranch = "Centrála"
            .Company.MovementDocument_Type_Name = "V-Predaj"
            ' The rounding is copied from the server's company info rather than fixed, so totals
            ' such as 15.27 round the same way in the app as on the server.
            .Company.PriceRounding_WithVAT = lc_Engine.OBERONSaleEngine.StockCardInventoryService.GetCompanyInfo().data.Price_Rounding_WithVAT
        End With
        ' The engine's own service object is returned, so the tests' direct calls and the app's
        ' calls reach the same server.
        Return lc_Engine.OBERONSaleEngine.StockCardInventoryService
    End Function

    ' A card as the item screens find it (code typed or scanned, Enter): the engine's ev_StockCardFound.
    Private Shared Function Find(ByVal u_Code As String, Optional ByVal u_PartnerIDNum As Long = 0) As OBERONSaleEngine.StockCard
        Dim lc_Found As OBERONSaleEngine.StockCard = Nothing
        ' The lambda writes the captured local, so the card comes back through the event and not
        ' through the call's result; if the engine raises no event, Find returns Nothing.
        Dim lc_Handler As OBERONSaleEngine.ev_StockCardFoundEventHandler = Sub(u_Card) lc_Found = u_Card
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, lc_Handler
        ' A failed find fails the test with the code as its message; the handler is removed
        ' afterwards, so each call's lambda collects only its own find.
        Assert.True(MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(u_Code, u_PartnerIDNum).Result, u_Code)
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, lc_Handler
        Return lc_Found
    End Function

    ' A partner as the partner screens find it (one hit): the engine's ev_BusinessPartnerFound.
    Private Shared Function FindPartner(ByVal u_Name As String) As OBERONSaleEngine.BusinessPartner
        Dim lc_Found As OBERONSaleEngine.BusinessPartner = Nothing
        Dim lc_Handler As OBERONSaleEngine.ev_BusinessPartnerFoundEventHandler = Sub(u_Partner) lc_Found = u_Partner
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, lc_Handler
        ' If the filter raises the event more than once, only the last partner is kept, so the
        ' names passed in are chosen to hit one partner each.
        Assert.True(MAIN.pb_AppEngine.OBERONSaleEngine.Find_BusinessPartners_ByFilter(u_Name).Result, u_Name)
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, lc_Handler
        Return lc_Found
    End Function

    ''' <summary>
    ''' The card is found again each time, so the amount reflects the server after a send; the stock
    ''' it counts follows Webservice_Stock, as the two-stock release test shows.
    ''' </summary>
    Private Shared Function Evidence(ByVal u_Code As String) As Decimal
        Return Find(u_Code).StockCardAmount_Actual
    End Function

    ' The XML the item screens start a document with: /OBERON/Data/<section>/Record, the record being the export parent.
    Private Shared Function NewRecord(ByVal u_Section As String, ByRef urf_Params As cls_DataRecordExportParams) As Xml.XmlDocument
        Dim lc_Xml As Xml.XmlDocument = Nothing
        Assert.True(mod_XML.OBERONXmlDocument_Create(mod_XML.enm_XmlCommunication_FileType.OBERON_Document, "PDA", "Admin", "Webová služba", lc_Xml).Result)
        Dim lc_Parser As New XMLElementParser(lc_Xml)
        Assert.True(lc_Parser.Set_ParentElement("/OBERON").Result)
        Assert.True(lc_Parser.CreateElement("Data", True, False).Result)
        Assert.True(lc_Parser.CreateElement(u_Section, True, False).Result)
        Assert.True(lc_Parser.CreateElement("Record", True, False).Result)
        ' The params are made only after Record is created, so the parser's current element,
        ' Record, is the one the exports fill.
        urf_Params = New cls_DataRecordExportParams(lc_Parser)
        Return lc_Xml
    End Function

    ' "Odoslať" on the receive and release note screens: the stocks from the server, then one XML and one call per stock of the note's lines.
    Private Shared Function SendPerStock(ByVal u_Service As WS.OBERONService, ByVal u_Section As String, ByVal u_GetStocks As Func(Of List(Of Long), Object),
                                         ByVal u_Export As Func(Of cls_DataRecordExportParams, Long, Boolean),
                                         ByVal u_Send As Func(Of String, WS.ResultValueOfRecordBaseInfoWzKyX03Q), ByVal u_Sent As List(Of Xml.XmlDocument)) As List(Of String)
        ' The stock list in AppConfiguration is filled from the server before the note is asked
        ' for its stocks; each call appends to it, so it runs once per test.
        For Each lc_Stock As WS.Stock In u_Service.GetStock_Stocks().data
            MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Add(New AppConfiguration.cls_OBERON_Stocks.cls_OBERON_Stock With {.IDNum = CStr(lc_Stock.IDNum), .Name = lc_Stock.Name})
        Next
        Dim lc_Stocks As New List(Of Long)
        ' u_GetStocks is used only to fill lc_Stocks, and its return value is ignored.
        u_GetStocks(lc_Stocks)
        Dim lc_Numbers As New List(Of String)
        For Each lc_StockIDNum As Long In lc_Stocks
            Dim lc_Params As cls_DataRecordExportParams = Nothing
            ' Each stock gets a fresh document and fresh params, so one stock's lines never reach
            ' another stock's XML, which the two-stock tests check with ItemNumbers.
            Dim lc_Xml As Xml.XmlDocument = NewRecord(u_Section, lc_Params)
            Assert.True(u_Export(lc_Params, lc_StockIDNum))
            ' The XML is recorded before it is sent, so a test can still inspect it; if the server
            ' refuses it, the result's description becomes the assertion message.
            u_Sent.Add(lc_Xml)
            Dim lc_Result As WS.ResultValueOfRecordBaseInfoWzKyX03Q = u_Send(lc_Xml.InnerXml)
            Assert.True(lc_Result.result, lc_Result.description)
            ' data.Value is the number the server gave the new document, e.g. PR-0001, and the
            ' list keeps the order of the stocks.
            lc_Numbers.Add(lc_Result.data.Value)
        Next
        Return lc_Numbers
    End Function

    Private Shared Function SendReceiveNote(ByVal u_Service As WS.OBERONService, ByVal u_Note As ReceiveNote, Optional ByVal u_Sent As List(Of Xml.XmlDocument) = Nothing) As List(Of String)
        ' Header and items are exported into the same params. AndAlso skips the items when the
        ' header fails, and the resulting False then fails the assertion in SendPerStock. Without
        ' a list from the caller, the sent XML goes to a list nobody reads.
        Return SendPerStock(u_Service, "ReceiveNotes", Function(s) u_Note.GetIDNumOfStocks(s),
                            Function(p, s) u_Note.ReceiveNote_Header_Export_ToXML(p, s).Result AndAlso u_Note.ReceiveNote_Items_Export_ToXML(p, s).Result,
                            Function(x) u_Service.SetStock_ReceiveNoteFromXML(New WS.SetStock_ReceiveNoteFromXML_Arg With {.XMLData = x, .ImportAsOriginal = True}),
                            If(u_Sent, New List(Of Xml.XmlDocument)))
    End Function

    Private Shared Function SendReleaseNote(ByVal u_Service As WS.OBERONService, ByVal u_Note As ReleaseNote, Optional ByVal u_Sent As List(Of Xml.XmlDocument) = Nothing) As List(Of String)
        ' This works like SendReceiveNote, using the ReleaseNotes section, the release exports and
        ' the release service call.
        Return SendPerStock(u_Service, "ReleaseNotes", Function(s) u_Note.GetIDNumOfStocks(s),
                            Function(p, s) u_Note.ReleaseNote_Header_Export_ToXML(p, s).Result AndAlso u_Note.ReleaseNote_Items_Export_ToXML(p, s).Result,
                            Function(x) u_Service.SetStock_ReleaseNoteFromXML(New WS.SetStock_ReleaseNoteFromXML_Arg With {.XMLData = x, .ImportAsOriginal = True}),
                            If(u_Sent, New List(Of Xml.XmlDocument)))
    End Function

    ' A line as frm_Items / frm_ReleaseNote_Items make it for a found card: its weight from a weight code, otherwise 1.
    Private Shared Function Amount(ByVal u_Card As OBERONSaleEngine.StockCard) As Decimal
        ' Cheese's weight code gives 1.234, while milk and water carry no weight, so each scan of
        ' them adds 1 of the card's unit.
        Return If(u_Card.Weight <> 0, u_Card.Weight, 1D)
    End Function

    ' What frm_ReceiveNote_Items offers in frm_Set_StockCard_Values for a found card: the card's price already on the note,
    ' else its last purchase price with VAT (per unit and per income unit).
    Private Shared Function OfferedValues(ByVal u_Note As ReceiveNote, ByVal u_Card As OBERONSaleEngine.StockCard) As StockCard_Income_Data
        ' Use_Alternate_Unit starts True and is cleared only when no income-unit price can be
        ' derived; a price already on the note wins and skips both lookups.
        Dim lc_Data As New StockCard_Income_Data With {.Use_Alternate_Unit = True}
        Dim lc_Functions = MAIN.pb_AppEngine.OBERONSaleEngine.Common_Functions
        If Not u_Note.Get_ExistingReceiveNote_Prices(u_Card.Name, lc_Data).Result Then
            Dim lc_VAT_Included As Boolean = True
            ' The per-unit lookup runs only for a nonzero last purchase price, and if it fails the
            ' income-unit price is asked for without VAT. Milk gives 0.72 x 1.1 = 0.792, offered
            ' as 0.79.
            If u_Card.PriceLastPurchase <> 0 AndAlso Not lc_Functions.z_Get_LastPurchacePrice_WithVAT_Unit(u_Card, lc_Data).Result Then lc_VAT_Included = False
            ' Water has 6 pieces per bal, so 0.36 x 6 = 2.16 per bal; milk has no income unit, so
            ' its offer comes back with Use_Alternate_Unit False and coefficient 0.
            If Not lc_Functions.z_Get_LastPurchacePrice_WithVAT_IncomeUnit(u_Card, lc_VAT_Included, lc_Data).Result Then lc_Data.Use_Alternate_Unit = False
        End If
        ' Amount and unit are reset to 1 of the card's unit in every case, even after the note's
        ' prices were copied, so callers set the typed amounts afterwards.
        lc_Data.Amount = 1
        lc_Data.Unit = u_Card.Unit
        Return lc_Data
    End Function

    <Fact>
    Public Sub OrderReceived_SentFromTheLines_ServerListsItAsOpenOrder()
        Using lc_Server As New OberonServerFixture
            Dim lc_Service As WS.OBERONService = StartApp(lc_Server)
            ' Cards are found with the partner's IDNum, and the same partner goes into the
            ' exported order.
            Dim lc_Order As New OrderReceived_Collection With {.BusinessPartner = FindPartner("Jednota")}
            ' The second milk scan merges into the first line, giving the asserted 2, so three
            ' lines remain in the order their cards were first seen.
            For Each lc_Code As String In {Milk, Cheese, Water, Milk}
                Dim lc_Card As OBERONSaleEngine.StockCard = Find(lc_Code, lc_Order.BusinessPartner.IDNum)
                Dim lc_Line As New cls_OrderReceived
                lc_Line.From_StockCard(lc_Card, Amount(lc_Card))
                lc_Order.Add(lc_Line, True)
            Next
            ' Water's line keeps 1 in its card unit bal, while the server item checked below
            ' counts 6 pieces.
            Assert.Equal({2D, 1.234D, 1D}, lc_Order.Select(Function(l) l.AmountToSell))
            Assert.Equal({"ks", "kg", "bal"}, lc_Order.Select(Function(l) l.GridUnit))
            Assert.Equal(15.27D, lc_Order.TotalPrice)                   ' 2 x 0.99 + 1.234 x 7.90 + 1 bal (6 x 0.59)

            Dim lc_Params As cls_DataRecordExportParams = Nothing
            Dim lc_Xml As Xml.XmlDocument = NewRecord("OrdersReceived", lc_Params)
            Assert.True(lc_Order.Order_Export_ToXML(lc_Params).Result)
            Assert.True(lc_Order.OrderItems_Export_ToXML(lc_Params).Result)
            With MAIN.pb_AppEngine.AppConfiguration.Communication
                ' The XML communication and branch set in StartApp are passed along with the
                ' document.
                Dim lc_Result = lc_Service.SetStock_OrderReceivedFromXML(lc_Xml.InnerXml, False, False, .Webservice_XMLCommunication, .CompanyBranch)
                Assert.True(lc_Result.result, lc_Result.description)
                Assert.Equal("OP-0004", lc_Result.data.Value)
            End With

            ' The order is read back by its number to check what the server stored: open state,
            ' partner name and the same 15.27 total.
            Dim lc_Listed As WS.StockOrder = lc_Service.GetStock_OrdersReceived(New WS.BookFilters).data.Single(Function(o) o.Number = "OP-0004")
            Assert.Equal("Nevybavená", lc_Listed.OrderState)
            Assert.Equal("Jednota COOP Trnava", lc_Listed.BusinessPartner.Name)
            Assert.Equal(15.27D, lc_Listed.Prices.PriceTotal)
            Dim lc_Items As WS.StockOrderItem() = lc_Service.GetStock_OrderReceivedInfo(lc_Listed.IDNum, True, True, True).data.Items
            ' The server lists water as 6, the one bal counted in pieces, while the app's line
            ' shows 1 bal.
            Assert.Equal({2D, 1.234D, 6D}, lc_Items.Select(Function(i) i.Amount))
        End Using
    End Sub

    <Fact>
    Public Sub ReceiveNote_SentPerStock_StockRises()
        Using lc_Server As New OberonServerFixture
            Dim lc_Service As WS.OBERONService = StartApp(lc_Server)
            Dim lc_Note As New ReceiveNote With {.BusinessPartner = FindPartner("Jednota"), .External_Document_Number = "DL-2024-17"}
            ' amounts as typed in frm_Set_StockCard_Values: 10 ks of milk, 2 bal of water, then 5 ks of milk again
            For Each lc_Entry In {New With {.Code = Milk, .Amount = 10D, .Income = 0D}, New With {.Code = Water, .Amount = 12D, .Income = 2D}, New With {.Code = Milk, .Amount = 5D, .Income = 0D}}
                ' Each entry first gets the offered values and then has them overwritten with the
                ' typed amounts, so the prices stay those offered: milk 0.79, water 0.36.
                Dim lc_Card As OBERONSaleEngine.StockCard = Find(lc_Entry.Code, lc_Note.BusinessPartner.IDNum)
                Dim lc_Data As StockCard_Income_Data = OfferedValues(lc_Note, lc_Card)
                lc_Data.Amount = lc_Entry.Amount
                lc_Data.Amount_Income = lc_Entry.Income
                Dim lc_Line As New ReceiveNote_Item
                lc_Line.From_StockCard(lc_Card, lc_Data)
                ' The second milk entry merges into the first line, 10 + 5 = 15, and water's 12
                ' pieces were typed as 2 bal.
                lc_Note.Add(lc_Line, True)
            Next
            Assert.Equal({15D, 12D}, lc_Note.ReceiveNote_Items.Select(Function(l) l.AmountToSell))
            Assert.Equal(16.17D, lc_Note.TotalPrice)                    ' 15 x 0.79 + 12 x 0.36

            ' The stock is read before sending so the rise can be compared: +15 for milk and +12
            ' pieces for water.
            Dim lc_Before As Decimal() = {Evidence(Milk), Evidence(Water)}
            Dim lc_Sent As New List(Of Xml.XmlDocument)
            ' All lines are in one stock, so one note and one number come back.
            Assert.Equal({"PR-0001"}, SendReceiveNote(lc_Service, lc_Note, lc_Sent))
            ' The note's External_Document_Number is exported as Number_External.
            Assert.Equal("DL-2024-17", lc_Sent(0).SelectSingleNode("//Record/Number_External").InnerText)
            Assert.Equal({lc_Before(0) + 15D, lc_Before(1) + 12D}, {Evidence(Milk), Evidence(Water)})
        End Using
    End Sub

    <Fact>
    Public Sub ReleaseNote_SentPerStock_WithTheSettingsMovementType_StockFalls()
        Using lc_Server As New OberonServerFixture
            Dim lc_Service As WS.OBERONService = StartApp(lc_Server)
            Dim lc_Note As New ReleaseNote With {.BusinessPartner = FindPartner("Hradom")}
            ' Release lines merge like order lines: milk 1 + 1 = 2, water stays 1 bal and cheese
            ' 1.234 kg. These are the same goods as the order test, hence the same 15.27.
            For Each lc_Code As String In {Milk, Milk, Water, Cheese}
                Dim lc_Card As OBERONSaleEngine.StockCard = Find(lc_Code, lc_Note.BusinessPartner.IDNum)
                Dim lc_Line As New ReleaseNote_Item
                lc_Line.From_StockCard(lc_Card, Amount(lc_Card))
                lc_Note.Add(lc_Line, True)
            Next
            Assert.Equal({2D, 1D, 1.234D}, lc_Note.ReleaseNote_Items.Select(Function(l) l.AmountToSell))
            Assert.Equal({"ks", "bal", "kg"}, lc_Note.ReleaseNote_Items.Select(Function(l) l.GridUnit))
            Assert.Equal(15.27D, lc_Note.TotalPrice)

            Dim lc_Before As Decimal() = {Evidence(Milk), Evidence(Water), Evidence(Cheese)}
            Dim lc_Sent As New List(Of Xml.XmlDocument)
            Assert.Equal({"VY-0001"}, SendReleaseNote(lc_Service, lc_Note, lc_Sent))
            ' The movement type comes from the configuration StartApp set, not from the note.
            Assert.Equal("V-Predaj", lc_Sent(0).SelectSingleNode("//Record/MovementDocument_Type_Name").InnerText)
            ' Water falls by 6, the pieces in its one bal.
            Assert.Equal({lc_Before(0) - 2D, lc_Before(1) - 6D, lc_Before(2) - 1.234D}, {Evidence(Milk), Evidence(Water), Evidence(Cheese)})
        End Using
    End Sub

    ' The delete button passes the selected grid row's IDNum; +/- and the order screen's delete pass the card and amount.
    <Fact>
    Public Sub Lines_DeleteRemovesTheSelectedLine_PlusMinusAndTotalsRound()
        Using lc_Server As New OberonServerFixture
            StartApp(lc_Server)
            ' Cards are found without a partner, because these documents are never sent.
            Dim lc_Cards As OBERONSaleEngine.StockCard() = {Find(Milk), Find(Water), Find(Cheese)}

            Dim lc_Release As New ReleaseNote
            Dim lc_Receive As New ReceiveNote
            Dim lc_Order As New OrderReceived_Collection
            For Each lc_Card As OBERONSaleEngine.StockCard In lc_Cards
                Dim lc_ReleaseLine As New ReleaseNote_Item
                lc_ReleaseLine.From_StockCard(lc_Card, Amount(lc_Card))
                lc_Release.Add(lc_ReleaseLine, True)
                Dim lc_ReceiveLine As New ReceiveNote_Item
                ' Receive lines get a fixed unit price of 0.333, so the rounding of line and total
                ' prices shows.
                lc_ReceiveLine.From_StockCard(lc_Card, New StockCard_Income_Data With {.Amount = 1, .Unit = lc_Card.Unit, .PriceWithVAT_Unit = 0.333D})
                lc_Receive.Add(lc_ReceiveLine, True)
                Dim lc_OrderLine As New cls_OrderReceived
                lc_OrderLine.From_StockCard(lc_Card, Amount(lc_Card))
                lc_Order.Add(lc_OrderLine, True)
            Next

            ' Index 1 is water in each document. Both notes remove by the row's IDNum as text, and
            ' the order removes by card IDNum and amount; all three keep milk and cheese.
            lc_Release.Remove(CStr(lc_Release.ReleaseNote_Items(1).IDNum))
            Assert.Equal({"10001", "10006"}, lc_Release.ReleaseNote_Items.Select(Function(l) l.Number))
            lc_Receive.Remove(CStr(lc_Receive.ReceiveNote_Items(1).IDNum))
            Assert.Equal({"10001", "10006"}, lc_Receive.ReceiveNote_Items.Select(Function(l) l.Number))
            lc_Order.Remove(lc_Order.ItemByIndex(1).IDNum_Stock_Card, lc_Order.ItemByIndex(1).AmountToSell)
            Assert.Equal({"10001", "10006"}, lc_Order.Select(Function(l) l.Number))

            ' Amounts are changed by card IDNum: 101 is milk and 106 is cheese.
            lc_Order.Add_AmountToSell(101, 1D)
            lc_Order.Add_AmountToSell(101, 2D)
            lc_Order.Minus_AmountToSell(106, 1.234D)
            lc_Order.Minus_AmountToSell(106, 0.234D)
            Assert.Equal({3D, 0.234D}, lc_Order.Select(Function(l) l.AmountToSell))
            Assert.Equal({2.97D, 1.85D}, lc_Order.Select(Function(l) l.Price_WithVAT))   ' 0.234 x 7.90 = 1.8486
            ' 2.97 + 1.8486 = 4.8186, which rounds to 4.82 whether or not the line prices are
            ' rounded first.
            Assert.Equal(4.82D, lc_Order.TotalPrice)

            lc_Receive.ReceiveNote_Items(0).AmountToSell = 3D                            ' 3 x 0.333 = 0.999
            ' Cheese's line still holds 1 x 0.333, shown as 0.33.
            Assert.Equal({1D, 0.33D}, lc_Receive.ReceiveNote_Items.Select(Function(l) l.PriceWithVAT))
            ' 1.00 + 0.33 = 1.33, and the unrounded 0.999 + 0.333 = 1.332 rounds to the same
            ' total.
            Assert.Equal(1.33D, lc_Receive.TotalPrice)
        End Using
    End Sub

    ' frm_ReceiveNote_Items offers the note's own price (and unit) for a card found again, the last purchase price x 1.2
    ' for a new one; merging and editing a line keep its amount in the other unit.
    <Fact>
    Public Sub ReceiveNote_OfferedValuesForNewAndRepeatedCards_MergeAndEditKeepTheOtherUnit()
        Using lc_Server As New OberonServerFixture
            StartApp(lc_Server)
            Dim lc_Note As New ReceiveNote
            Dim lc_Milk As OBERONSaleEngine.StockCard = Find(Milk)
            Dim lc_Water As OBERONSaleEngine.StockCard = Find(Water)

            ' The note is still empty, so the offer falls back to the card's last purchase price.
            Dim lc_Offer As StockCard_Income_Data = OfferedValues(lc_Note, lc_Milk)
            Assert.Equal({0.79D, 0D}, {lc_Offer.PriceWithVAT_Unit, CDec(lc_Offer.Unit_Income_Coeficient)})   ' 0.72 x 1.1 (the card's 10 %)
            Assert.False(lc_Offer.Use_Alternate_Unit)
            ' Typing 0.75 instead of the offered 0.79 lets the later offer for milk show that it
            ' came from the note.
            lc_Offer.PriceWithVAT_Unit = 0.75D
            Dim lc_Line As New ReceiveNote_Item
            lc_Line.From_StockCard(lc_Milk, lc_Offer)
            lc_Note.Add(lc_Line, True)

            lc_Offer = OfferedValues(lc_Note, lc_Water)
            Assert.True(lc_Offer.Use_Alternate_Unit)
            Assert.Equal({0.36D, 2.16D, 6D}, {lc_Offer.PriceWithVAT_Unit, lc_Offer.PriceWithVAT_Unit_Income, CDec(lc_Offer.Unit_Income_Coeficient)})   ' 0.30 x 1.2 (the card's 20 %), x 6
            ' The 12 pieces are entered together with their 2 bal of 6.
            lc_Offer.Amount = 12D
            lc_Offer.Amount_Income = 2D
            lc_Line = New ReceiveNote_Item
            lc_Line.From_StockCard(lc_Water, lc_Offer)
            lc_Note.Add(lc_Line, True)

            ' found again: the note's price, the note's unit
            lc_Offer = OfferedValues(lc_Note, lc_Milk)
            Assert.False(lc_Offer.Use_Alternate_Unit)
            Assert.Equal(0.75D, lc_Offer.PriceWithVAT_Unit)
            lc_Offer = OfferedValues(lc_Note, lc_Water)
            Assert.True(lc_Offer.Use_Alternate_Unit)
            Assert.Equal({0.36D, 2.16D, 6D}, {lc_Offer.PriceWithVAT_Unit, lc_Offer.PriceWithVAT_Unit_Income, CDec(lc_Offer.Unit_Income_Coeficient)})
            ' Adding 6 pieces (1 bal) merges into the existing water line: 12 + 6 = 18 pieces and
            ' 2 + 1 = 3 bal.
            lc_Offer.Amount = 6D
            lc_Offer.Amount_Income = 1D
            lc_Line = New ReceiveNote_Item
            lc_Line.From_StockCard(lc_Water, lc_Offer)
            lc_Note.Add(lc_Line, True)
            Assert.Equal({18D, 3D}, {lc_Note.ReceiveNote_Items(1).AmountToSell, lc_Note.ReceiveNote_Items(1).AmountToSell_Other})

            ' the edit button (btn_Plus): 4 bal
            Dim lc_Edit As New StockCard_Income_Data
            ' The edit flow copies the existing water line into lc_Edit by card name, then writes
            ' the new amounts back to that line, replacing them rather than adding: 24 pieces and
            ' 4 bal.
            Assert.True(lc_Note.Set_StockCard_Income_Data_FromExisting_Item(lc_Water.Name, lc_Edit).Result)
            lc_Edit.Amount = 24D
            lc_Edit.Amount_Income = 4D
            Assert.True(lc_Note.Set_ReceiveNote_Item_From_StockCard_Income_Data(lc_Water.Name, lc_Edit).Result)
            Assert.Equal({24D, 4D}, {lc_Note.ReceiveNote_Items(1).AmountToSell, lc_Note.ReceiveNote_Items(1).AmountToSell_Other})
        End Using
    End Sub

    ' A release note with cards of two stocks: one XML and one note per stock, each stock loses its own card only.
    <Fact>
    Public Sub ReleaseNote_CardsOfTwoStocks_OneNotePerStock()
        Using lc_Server As New OberonServerFixture
            Dim lc_Service As WS.OBERONService = StartApp(lc_Server)
            Dim lc_Note As New ReleaseNote With {.BusinessPartner = FindPartner("Hradom")}
            Dim lc_Lines As New List(Of OBERONSaleEngine.StockCard) From {Find(Milk)}
            ' Switching Webservice_Stock between the two finds makes milk a card of the first
            ' stock and coffee a card of Sklad Nitra, the only stock that has coffee.
            MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock = "Sklad Nitra"
            lc_Lines.Add(Find(Coffee))
            ' Evidence now reads in Sklad Nitra, so milk's value here is that stock's amount,
            ' which the release leaves unchanged.
            Dim lc_Before As Decimal() = {Evidence(Milk), Evidence(Coffee)}
            For Each lc_Card As OBERONSaleEngine.StockCard In lc_Lines
                Dim lc_Line As New ReleaseNote_Item
                lc_Line.From_StockCard(lc_Card, 1D)
                lc_Note.Add(lc_Line, True)
            Next

            Dim lc_Sent As New List(Of Xml.XmlDocument)
            ' Two stocks give two notes, numbered in the order of the stocks.
            Assert.Equal({"VY-0001", "VY-0002"}, SendReleaseNote(lc_Service, lc_Note, lc_Sent))
            Assert.Equal({"Hlavný sklad", "Sklad Nitra"}, lc_Sent.Select(Function(x) x.SelectSingleNode("//Record/Stock").InnerText))
            Assert.Equal({"10001", "10005"}, lc_Sent.Select(AddressOf ItemNumbers))
            Assert.Equal({lc_Before(0), lc_Before(1) - 1D}, {Evidence(Milk), Evidence(Coffee)})        ' milk in Sklad Nitra, coffee
            ' Back in the first stock, milk shows 48 - 1 = 47, the one piece released there.
            MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock = "Hlavný sklad"
            Assert.Equal(47D, Evidence(Milk))
        End Using
    End Sub

    ' The same for a receive note: each stock's XML holds that stock's lines only.
    <Fact>
    Public Sub ReceiveNote_CardsOfTwoStocks_EachStocksNoteHoldsItsOwnLines()
        Using lc_Server As New OberonServerFixture
            Dim lc_Service As WS.OBERONService = StartApp(lc_Server)
            Dim lc_Note As New ReceiveNote With {.BusinessPartner = FindPartner("Jednota"), .External_Document_Number = "DL-2024-18"}
            Dim lc_Lines As New List(Of OBERONSaleEngine.StockCard) From {Find(Milk)}
            MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock = "Sklad Nitra"
            lc_Lines.Add(Find(Coffee))
            For Each lc_Card As OBERONSaleEngine.StockCard In lc_Lines
                Dim lc_Line As New ReceiveNote_Item
                ' The offered values are used unchanged, so each line is 1 of the card's unit at
                ' the offered price.
                lc_Line.From_StockCard(lc_Card, OfferedValues(lc_Note, lc_Card))
                lc_Note.Add(lc_Line, True)
            Next

            Dim lc_Sent As New List(Of Xml.XmlDocument)
            Assert.Equal({"PR-0001", "PR-0002"}, SendReceiveNote(lc_Service, lc_Note, lc_Sent))
            Assert.Equal({"10001", "10005"}, lc_Sent.Select(AddressOf ItemNumbers))
            ' The stock setting is set back, as in the release test, so later reads use the first
            ' stock again.
            MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock = "Hlavný sklad"
        End Using
    End Sub

    ' Answers each dialog the item screens open in turn, as the user would: a click on the next of the named buttons.
    Private Shared Function Clicking(ByVal ParamArray u_Buttons() As String) As EventHandler
        ' One button is taken from the queue per dialog, and lc_Answered keeps the dialog last
        ' clicked, so repeated Idle events while it closes don't click it again.
        Dim lc_Buttons As New Queue(Of String)(u_Buttons)
        Dim lc_Answered As Windows.Forms.Form = Nothing
        Return Sub(s, e)
                   ' The last visible modal form is taken as the dialog on top. Idle is raised
                   ' inside a dialog's own modal loop too, which lets this handler answer dialogs
                   ' shown during a find.
                   Dim lc_Dialog = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
                   If lc_Dialog Is Nothing OrElse lc_Dialog Is lc_Answered OrElse lc_Buttons.Count = 0 Then Return
                   lc_Answered = lc_Dialog
                   ' Controls.Find also searches nested controls by name; a name missing from the
                   ' dialog makes index 0 throw and fails the test.
                   CType(lc_Dialog.Controls.Find(lc_Buttons.Dequeue(), True)(0), Windows.Forms.Button).PerformClick()
               End Sub
    End Function

    ' The release note and order item screens with amounts typed by hand: Späť in the amount dialog (on the order screen, then
    ' Späť in the card choice it goes back to) adds no line and leaves the screen's scan detection on.
    <Fact>
    Public Sub ItemScreens_AmountDialogBack_AddsNothing_ScanDetectionStaysOn()
        Using lc_Server As New OberonServerFixture
            StartApp(lc_Server)
            ' With amounts typed by hand, a found card leads to the amount dialog, which the
            ' queued clicks answer.
            MAIN.pb_AppEngine.AppConfiguration.Communication.EnterAmountManually = True
            Dim lc_Note As New ReleaseNote
            Dim lc_Answers As EventHandler = Clicking("btn_Retry")
            AddHandler Windows.Forms.Application.Idle, lc_Answers
            Using lc_Screen As New frm_ReleaseNote_Items(lc_Note)
                ' The find is made while the screen exists, and its dialog is answered during this
                ' call. Afterwards no line and a still-enabled barcode timer show the screen is as
                ' it was.
                Find(Milk)
                Assert.Equal(0, lc_Note.ReleaseNote_Items.Count)
                Assert.True(lc_Screen.TimerBarcode.Enabled)
            End Using
            RemoveHandler Windows.Forms.Application.Idle, lc_Answers

            Dim lc_Order As New OrderReceived_Collection
            lc_Answers = Clicking("btn_OK", "btn_Retry", "btn_Cancel")          ' "Mlieko": two cards
            AddHandler Windows.Forms.Application.Idle, lc_Answers
            Using lc_Screen As New frm_Items(lc_Order)
                ' The name Mlieko matches two cards, so the order screen shows a card choice
                ' first: OK there, Späť in the amount dialog, then btn_Cancel in the choice it
                ' returns to.
                Find("Mlieko")
                Assert.Equal(0, lc_Order.Count)
                Assert.True(lc_Screen.TimerBarCode.Enabled)
            End Using
            RemoveHandler Windows.Forms.Application.Idle, lc_Answers
        End Using
    End Sub

    ''' <summary>
    ''' Joins the Number of every item under the record with spaces, so a test can compare each sent
    ''' XML's lines as one string, e.g. 10001 for milk alone.
    ''' </summary>
    Private Shared Function ItemNumbers(ByVal u_Xml As Xml.XmlDocument) As String
        Return String.Join(" ", u_Xml.SelectNodes("//Record/Items/Item/Number").Cast(Of Xml.XmlNode).Select(Function(n) n.InnerText))
    End Function

End Class
