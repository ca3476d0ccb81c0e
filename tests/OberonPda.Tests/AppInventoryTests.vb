' Exercises OBERONSaleEngine's card lookup, counting, marking and weight-code parsing, each test
' on its own OberonServerFixture. Every lookup goes through the Find helpers, which attach to
' ev_StockCardFound, call StockCardFind_Inventory and detach again, so the card comes from the
' event and not from the return value. SaveValue, MarkStockCard and UnmarkStockCard take no card
' argument, so each acts on the card the preceding Find made current. That is why every test looks
' a card up before changing it, then looks it up again to read the server's state.
Imports DALROTRO

' Inventory (menu item 0) and Price checker (menu item 3): OBERONSaleEngine against the server stand-in.
<Collection("App")>
Public Class AppInventoryTests

    ''' <summary>
    ''' Returns the card raised during the lookup, or Nothing when the event did not fire, and
    ''' passes the result object back through urf_Result. The tests rely on the event having fired
    ''' by the time StockCardFind_Inventory returns. Removing the handler keeps handlers from
    ''' earlier lookups from staying attached to the engine.
    ''' </summary>
    Private Shared Function Find(ByVal u_Engine As OBERONSaleEngine, ByVal u_Value As String, ByRef urf_Result As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException) As OBERONSaleEngine.StockCard
        Dim lc_Found As OBERONSaleEngine.StockCard = Nothing
        Dim lc_Handler As OBERONSaleEngine.ev_StockCardFoundEventHandler = Sub(u_Card As OBERONSaleEngine.StockCard) lc_Found = u_Card
        AddHandler u_Engine.ev_StockCardFound, lc_Handler
        urf_Result = u_Engine.StockCardFind_Inventory(u_Value, 0)
        RemoveHandler u_Engine.ev_StockCardFound, lc_Handler
        Return lc_Found
    End Function

    ''' <summary>
    ''' Overload for lookups that must succeed: a failed result fails the test, with the engine's
    ''' description as the message.
    ''' </summary>
    Private Shared Function Find(ByVal u_Engine As OBERONSaleEngine, ByVal u_Value As String) As OBERONSaleEngine.StockCard
        Dim lc_Result As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException = Nothing
        Dim lc_Card As OBERONSaleEngine.StockCard = Find(u_Engine, u_Value, lc_Result)
        Assert.True(lc_Result.Result, lc_Result.Description)
        Return lc_Card
    End Function

    ''' <summary>
    ''' Each check reads the card again with a new Find instead of reusing the earlier object, so
    ''' the assertions see the state the server stored.
    ''' </summary>
    <Fact>
    Public Sub Inventory_FindsByBarcode_SavesTheCount_AndFindsItAgain()
        Using lc_Server As New OberonServerFixture
            Dim lc_Engine As OBERONSaleEngine = lc_Server.StartApp().OBERONSaleEngine

            Dim lc_Card As OBERONSaleEngine.StockCard = Find(lc_Engine, "8586000100011")
            Assert.Equal("Mlieko polotučné 1,5% 1l", lc_Card.Name)
            ' The price comes back as display text with the currency sign, not as a number.
            Assert.Equal("0.99 €", lc_Card.GetPrice_Inventory)
            Assert.False(lc_Card.AmountIsSet)

            ' SaveValue writes 7 as the physical amount of the card found just before;
            ' ClearAmountPhysical below makes AmountIsSet False again.
            Assert.True(lc_Engine.SaveValue(OBERONSaleEngine.enm_SaveValueMode.SetAmountPhysical, 7D).Result)
            lc_Card = Find(lc_Engine, "8586000100011")
            Assert.True(lc_Card.AmountIsSet)
            Assert.Equal(7D, lc_Card.GetAmount_Ph_Inventory)

            Assert.True(lc_Engine.SaveValue(OBERONSaleEngine.enm_SaveValueMode.ClearAmountPhysical).Result)
            Assert.False(Find(lc_Engine, "8586000100011").AmountIsSet)
        End Using
    End Sub

    ''' <summary>
    ''' UnmarkAllStockCards clears every marked card at once: here 8586000100035 and then 85860017
    ''' are marked, and both read back unselected.
    ''' </summary>
    <Fact>
    Public Sub PriceChecker_MarksUnmarksAndUnmarksAll()
        Using lc_Server As New OberonServerFixture
            Dim lc_Engine As OBERONSaleEngine = lc_Server.StartApp().OBERONSaleEngine

            Assert.False(Find(lc_Engine, "8586000100035").IsStockCardSelected)
            Assert.True(lc_Engine.MarkStockCard().Result)
            Assert.True(Find(lc_Engine, "8586000100035").IsStockCardSelected)
            Assert.True(lc_Engine.UnmarkStockCard().Result)
            Assert.False(Find(lc_Engine, "8586000100035").IsStockCardSelected)

            Assert.True(lc_Engine.MarkStockCard().Result)
            ' Called only to make 85860017 the current card for the next MarkStockCard; the
            ' returned card is not needed.
            Find(lc_Engine, "85860017")
            Assert.True(lc_Engine.MarkStockCard().Result)
            Assert.True(lc_Engine.UnmarkAllStockCards().Result)
            Assert.False(Find(lc_Engine, "85860017").IsStockCardSelected)
            Assert.False(Find(lc_Engine, "8586000100035").IsStockCardSelected)
        End Using
    End Sub

    ''' <summary>
    ''' One entry point sorts the input by form: a 13-digit code, an 8-digit code, an item code
    ''' ("11"), a name fragment in lower case ("chlieb"), and a weight code.
    ''' </summary>
    <Fact>
    Public Sub Find_ClassesTheInput_AsBarcodeItemCodeNameOrWeightCode()
        Using lc_Server As New OberonServerFixture
            Dim lc_Engine As OBERONSaleEngine = lc_Server.StartApp().OBERONSaleEngine

            Assert.Equal("Minerálna voda perlivá 1,5l", Find(lc_Engine, "85860017").Name)
            Assert.Equal("Mlieko polotučné 1,5% 1l", Find(lc_Engine, "11").Name)
            Assert.Equal("Chlieb konzumný 1kg", Find(lc_Engine, "chlieb").Name)

            ' 2801230012345 is read as item code 0123 with weight 01234, and the card's unit kg
            ' turns the weight into 1.234.
            Dim lc_Weighed As OBERONSaleEngine.StockCard = Find(lc_Engine, "2801230012345")
            Assert.Equal("kg", lc_Weighed.Unit)
            Assert.Equal(1.234D, CDec(lc_Weighed.Weight))
        End Using
    End Sub

    <Fact>
    Public Sub WeightCode_SplitsTheItemCodeAndWeight_AndConvertsByUnit()
        ' No fixture: splitting and converting a weight code need only a bare engine.
        Dim lc_Engine As New OBERONSaleEngine
        Dim lc_Code As String = "", lc_Weight As String = ""
        ' From 2801230012345 the item code is characters 3–6 (0123) and the weight is characters
        ' 8–12 (01234).
        Assert.True(lc_Engine.WeightCode("2801230012345", lc_Code, lc_Weight))
        Assert.Equal("0123", lc_Code)
        Assert.Equal("01234", lc_Weight)
        ' A 13-digit product code is refused as well as the 11-character code, so length alone
        ' does not make a weight code.
        Assert.False(lc_Engine.WeightCode("8586000100011", lc_Code, lc_Weight))
        Assert.False(lc_Engine.WeightCode("28012300123", lc_Code, lc_Weight))

        lc_Weight = "01234"
        ' With kg the digits are divided by 1000 (01234 becomes 1.234); with g only the leading
        ' zero goes (1234); empty text comes back as 0.
        lc_Engine.WeightCode_Calculation(lc_Weight, "kg")
        Assert.Equal(1.234D, CDec(lc_Weight))
        lc_Weight = "01234"
        lc_Engine.WeightCode_Calculation(lc_Weight, "g")
        Assert.Equal("1234", lc_Weight)
        lc_Weight = ""
        lc_Engine.WeightCode_Calculation(lc_Weight, "kg")
        Assert.Equal("0", lc_Weight)
    End Sub

    ''' <summary>
    ''' Covers two failure paths: an unknown code, and a lookup made after the session has ended.
    ''' </summary>
    <Fact>
    Public Sub Find_UnknownCode_IsNotFound_AndNoSession_AsksForLogin()
        Using lc_Server As New OberonServerFixture
            Dim lc_App As AppEngine = lc_Server.StartApp()
            Dim lc_Engine As OBERONSaleEngine = lc_App.OBERONSaleEngine
            Dim lc_Result As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException = Nothing
            Dim lc_NotFound As String = Nothing
            AddHandler lc_Engine.ev_StockCardNotFound, Sub(u_Value As String) lc_NotFound = u_Value

            Assert.Null(Find(lc_Engine, "4000000000000", lc_Result))
            Assert.False(lc_Result.Result)
            ' 9170 is the number the library uses for enm_ErrNumbers.NotFound, as
            ' LibraryBasicTests shows.
            Assert.Equal(9170, lc_Result.ErrNumber)
            Assert.Equal("4000000000000", lc_NotFound)

            ' Ends the fixture user's session directly on the service the engine calls, so the
            ' next lookup runs without a login. The engine's own text then comes first in the
            ' description, and the message ends with vbCrLf.
            lc_Engine.StockCardInventoryService.Logout(OberonServerFixture.UserName)
            Assert.Null(Find(lc_Engine, "8586000100011", lc_Result))
            Assert.Equal("Chyba pri vyhľadaní skladovej karty.Používateľ nie je prihlásený." & vbCrLf, lc_Result.Description)
        End Using
    End Sub

End Class
