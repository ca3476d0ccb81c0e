' Runs the stockout flow against an OberonServerFixture through MAIN.pb_AppEngine, which the tests
' use after StartApp without taking its return value. ListOrders writes the day, branch and
' completed filters into the communication settings and asks the engine for matching orders.
' LoadOrder fetches one order with its lines, LineOf maps a code to a line through the found
' card's number, and SendReleaseNotes posts one XML release note per stock. The tests list first,
' then load, then set delivered amounts on the loaded order, and finally either check validation
' or send and reload.
Imports DALROTRO

' Menu item 5 "Vyskladnenie objednávky": frm_Stockout lists the received orders, frm_Order_Items takes the delivered
' amounts and sends a release note per stock. The forms' inline steps are repeated here, each calling the program's classes.
<Collection("App")>
Public Class AppStockoutTests

    ' The orders frm_Stockout lists with these settings (days as in Settings, branch, show completed).
    Private Shared Function ListOrders(ByVal u_Days As String, ByVal u_Branch As String, ByVal u_ShowCompleted As Boolean) As List(Of cls_Order)
        ' Get_Orders_Details_ByFilter receives only an empty text filter, so these three settings
        ' decide which orders come back.
        With MAIN.pb_AppEngine.AppConfiguration.Communication
            .OrdersShowText = u_Days
            .CompanyBranch = u_Branch
            .ShowCompletedOrders = u_ShowCompleted
        End With
        Dim lc_Orders As New OrderIssued
        Assert.True(MAIN.pb_AppEngine.OBERONSaleEngine.Get_Orders_Details_ByFilter(String.Empty, lc_Orders).Result)
        Return lc_Orders.ToList()
    End Function

    Private Shared Function Numbers(ByVal u_Orders As List(Of cls_Order)) As String
        ' Sorted, so the result does not depend on the order the server returns, then joined with
        ' spaces, e.g. "OP-0001 OP-0002".
        Return String.Join(" ", u_Orders.Select(Function(o) o.Document_Number).OrderBy(Function(n) n))
    End Function

    Private Shared Function LoadOrder(ByVal u_IDNum As Long) As cls_Order
        Dim lc_Order As New cls_Order
        Assert.True(MAIN.pb_AppEngine.OBERONSaleEngine.Get_OrderInfo(u_IDNum, lc_Order).Result)
        Return lc_Order
    End Function

    ' The order line a scanned or typed code lands on, as frm_Order_Items matches the found card (Nothing: refused).
    Private Shared Function LineOf(ByVal u_Order As cls_Order, ByVal u_Code As String) As cls_Order_Item
        Dim lc_Card As OBERONSaleEngine.StockCard = Nothing
        ' Same capture-and-detach pattern as in the inventory tests; the lookup's result is
        ' ignored and only the raised card counts, and Assert.NotNull fails the test when none was
        ' raised.
        Dim lc_Handler As OBERONSaleEngine.ev_StockCardFoundEventHandler = Sub(u_Card) lc_Card = u_Card
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, lc_Handler
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(u_Code, 0)
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, lc_Handler
        Assert.NotNull(lc_Card)
        ' Matching on CardNumber lets every code of a card, either bar code or the typed item
        ' code, land on the same line; a card that is not in the order gives Nothing.
        Return u_Order.lc_Order_Items.Find(Function(i) i.Number = lc_Card.CardNumber)
    End Function

    ' "Odoslať": one release note per stock of the order's items, built and sent as frm_Order_Items.MenuItem2_Click does.
    Private Shared Function SendReleaseNotes(ByVal u_Order As cls_Order) As List(Of String)
        Dim lc_Numbers As New List(Of String)
        Dim lc_Stocks As New List(Of Long)
        ' Fills the list with the stock IDs of the order's items; the loop sends one note per ID,
        ' so items spread over two stocks produce two notes.
        u_Order.GetIDNumOfStocks(lc_Stocks)
        For Each lc_Stock As Long In lc_Stocks
            Dim lc_XMLDoc As Xml.XmlDocument = Nothing
            ' Each note starts from a fresh OBERON document, so no note carries another stock's
            ' records.
            Assert.True(SolraVo.Basic.XML.mod_XML.OBERONXmlDocument_Create(SolraVo.Basic.XML.mod_XML.enm_XmlCommunication_FileType.OBERON_Document, "PDA", "Admin", "Webová služba", lc_XMLDoc).Result)
            Dim lc_Parser As New SolraVo.Basic.XML.XMLElementParser(lc_XMLDoc)
            Assert.True(lc_Parser.Set_ParentElement("/OBERON").Result)
            ' These calls build /OBERON/Data/ReleaseNotes/Record, which the header and item
            ' exports then fill through lc_Params.
            Assert.True(lc_Parser.CreateElement("Data", True, False).Result)
            Assert.True(lc_Parser.CreateElement("ReleaseNotes", True, False).Result)
            Assert.True(lc_Parser.CreateElement("Record", True, False).Result)
            Dim lc_Params As New SolraVo.Basic.XML.cls_DataRecordExportParams(lc_Parser)
            ' Both exports receive lc_Stock, so header and items are written for this stock only.
            Assert.True(u_Order.ReleaseNote_Header_Export_ToXML(lc_Params, lc_Stock).Result)
            Assert.True(u_Order.ReleaseNote_Items_Export_ToXML(lc_Params, lc_Stock).Result)

            Dim lc_Arg As New OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg
            lc_Arg.XMLData = lc_XMLDoc.InnerXml
            lc_Arg.ImportAsOriginal = True
            ' Under the usual web-service proxy convention, a False ...Specified flag leaves
            ' ImportAsOriginal out of the request.
            lc_Arg.ImportAsOriginalSpecified = False
            Dim lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.SetStock_ReleaseNoteFromXML(lc_Arg)
            Assert.True(lc_Result.result, lc_Result.description)
            ' The service returns the new note's document number, e.g. VY-0001.
            lc_Numbers.Add(lc_Result.data.Value)
        Next
        Return lc_Numbers
    End Function

    ''' <summary>
    ''' Full pass over order 301. It is listed, its three lines are loaded with nothing delivered,
    ''' 24, 8 and 12 are set, none is invalid, one note is sent, and a reload shows the stored
    ''' amounts.
    ''' </summary>
    <Fact>
    Public Sub Stockout_ListPickDeliverSend_ServerHasTheDeliveredAmounts()
        Using lc_Server As New OberonServerFixture
            lc_Server.StartApp()
            ' Set before LoadOrder, whose lines are then checked for their CashRegisterCode
            ' values.
            MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCRCode = True
            Assert.Equal("OP-0001", Numbers(ListOrders("7 dní", "Centrála", False)))

            Dim lc_Order As cls_Order = LoadOrder(301)
            Assert.Equal("OP-0001", lc_Order.Document_Number)
            Assert.Equal({"11", "21", "31"}, lc_Order.lc_Order_Items.Select(Function(i) i.CashRegisterCode).ToArray())
            Assert.All(lc_Order.lc_Order_Items, Sub(i) Assert.Equal(0D, i.Amount_Delivered))

            ' Delivered amounts: scanned cards add (asked through frm_AmountDelivered), "+" replaces.
            LineOf(lc_Order, "8586000100011").Amount_Delivered += 24D
            LineOf(lc_Order, "8586000100035").Amount_Delivered += 8D
            LineOf(lc_Order, "85860017").Amount_Delivered = 12D

            Dim lc_Invalid As New List(Of String)
            ' get_InvalidItems fills the list with the names of lines that lack a delivered
            ' amount; an empty list lets the send go ahead.
            lc_Order.get_InvalidItems(lc_Order, lc_Invalid)
            Assert.Empty(lc_Invalid)
            ' All three lines share one stock here, hence a single note.
            Assert.Equal({"VY-0001"}, SendReleaseNotes(lc_Order).ToArray())

            Dim lc_Again As cls_Order = LoadOrder(301)
            Assert.Equal({24D, 8D, 12D}, lc_Again.lc_Order_Items.Select(Function(i) i.Amount_Delivered).ToArray())
            ' After the send the order is still listed, with ShowCompletedOrders False.
            Assert.Equal("OP-0001", Numbers(ListOrders("7 dní", "Centrála", False)))
        End Using
    End Sub

    ''' <summary>
    ''' "Všetky" as the branch lists both branches (OP-0001, OP-0002), while "Predajňa Nitra"
    ''' narrows the list to OP-0002. ShowCompleted adds OP-0003, and "Všetky" days with an empty
    ''' branch and ShowCompleted gives all three.
    ''' </summary>
    <Fact>
    Public Sub OrderList_FollowsDaysBranchAndCompletedSettings()
        Using lc_Server As New OberonServerFixture
            lc_Server.StartApp()
            Assert.Equal("OP-0001 OP-0002", Numbers(ListOrders("7 dní", "Všetky", False)))
            Assert.Equal("OP-0002", Numbers(ListOrders("7 dní", "Predajňa Nitra", False)))
            Assert.Equal("OP-0001", Numbers(ListOrders("1 mesiac", "Centrála", False)))
            Assert.Equal("OP-0001 OP-0003", Numbers(ListOrders("1 mesiac", "Centrála", True)))
            Assert.Equal("OP-0001 OP-0002 OP-0003", Numbers(ListOrders("Všetky", "", True)))
            ' The "Dodanie do" column: the delivery date without the time (OP-0001: 2 days old, delivery a day later).
            Assert.Equal(Date.Today.AddDays(-1).ToString("dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture),
                         ListOrders("7 dní", "Centrála", False).Single().Date_Delivery)

            ' Order 302 belongs to the Nitra branch and already has 1 delivered on its first line.
            Dim lc_Order As cls_Order = LoadOrder(302)
            Assert.Equal("Predajňa Nitra", lc_Order.BusinessPartner_Branch)
            Assert.Equal({1D, 0D}, lc_Order.lc_Order_Items.Select(Function(i) i.Amount_Delivered).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ScannedCode_LandsOnItsOrderLine_OtherCardsAreRefused()
        Using lc_Server As New OberonServerFixture
            lc_Server.StartApp()
            ' Lists with the standard filter before loading order 301, in the same order as the
            ' full flow.
            ListOrders("7 dní", "Centrála", False)
            Dim lc_Order As cls_Order = LoadOrder(301)

            Assert.Equal(3011L, LineOf(lc_Order, "8586000100011").IDNum)   ' EAN-13
            Assert.Equal(3012L, LineOf(lc_Order, "8586000100042").IDNum)   ' the card's second bar code
            Assert.Equal(3013L, LineOf(lc_Order, "85860017").IDNum)        ' EAN-8
            Assert.Equal(3013L, LineOf(lc_Order, "31").IDNum)              ' typed item code
            Assert.Null(LineOf(lc_Order, "8586000100028"))                 ' a card of the stock, not of the order
        End Using
    End Sub

    <Fact>
    Public Sub Send_IsRefusedWhileALineHasNoDeliveredAmount()
        Using lc_Server As New OberonServerFixture
            lc_Server.StartApp()
            ListOrders("7 dní", "Centrála", False)
            Dim lc_Order As cls_Order = LoadOrder(301)
            ' Only the first line gets an amount, so the other two lines are reported by item
            ' name.
            lc_Order.lc_Order_Items(0).Amount_Delivered = 24D

            Dim lc_Invalid As New List(Of String)
            lc_Order.get_InvalidItems(lc_Order, lc_Invalid)
            Assert.Equal({"Chlieb konzumný 1kg", "Minerálna voda perlivá 1,5l"}, lc_Invalid.ToArray())
        End Using
    End Sub

End Class
