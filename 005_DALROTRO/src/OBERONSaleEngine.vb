' Looks up stock cards, business partners and orders through one stock web service client, and
' copies the service's result objects into the nested StockCard and BusinessPartner classes or
' into the caller's order objects. Results reach callers through events such as ev_StockCardFound
' and ev_OrdersFound, or through ByRef parameters, while a mod_Exceptions result object reports
' success or carries a message. The search methods pick a filter type from the shape of the typed
' text, fetch the server's filter settings, send a single filter, and open a modal pick list when
' more than one card comes back. The last inventory card chosen stays in a private field, so
' MarkStockCard, UnmarkStockCard and SaveValue act on whatever the most recent inventory lookup
' selected. Stock name, price level and login come from the global MAIN.pb_AppEngine
' configuration, and most methods run under On Error Resume Next, reading Err.Number after the
' service call instead of catching exceptions.
Imports System.Threading
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Converters

''' <summary>
''' Disposing the engine disposes the shared web service proxy and drops the reference to it, so no
''' lookup method can be used afterwards.
''' </summary>
Public Class OBERONSaleEngine
    Implements IDisposable

#Region "EVENTS"

    ''' <summary>
    ''' The NotFound events carry the text that was searched, not a message; in the stock card
    ''' searches this is the value after a weight barcode has been replaced by its item code.
    ''' </summary>
    Event ev_StockCardFound(ByVal u_StockCard As StockCard)
    Event ev_StockCardNotFound(ByVal u_Value As String)
    Event ev_SaveValue(ByVal u_AmountValue As Decimal)
    Event ev_BusinessPartnerFound(ByVal u_BusinessPartner As BusinessPartner)
    Event ev_BusinessPartnerNotFound(ByVal u_Value As String)
    Event ev_OrdersFound(ByVal u_OrderCollection As OrderIssued)
    Event ev_OrdersNotFound(ByVal u_Value As String)

    ''' <summary>
    ''' RaiseEvent can only be used inside the declaring class, so these public wrappers let other
    ''' code, such as the selection forms or the app engine, fire the events on this instance; the
    ''' search methods below also raise their events through them.
    ''' </summary>
    Public Sub on_ev_OrdersFound(ByVal u_OrderCollection As OrderIssued)
        RaiseEvent ev_OrdersFound(u_OrderCollection)
    End Sub

    Public Sub on_ev_OrdersNotFound(ByVal u_Value As String)
        RaiseEvent ev_OrdersNotFound(u_Value)
    End Sub

    Public Sub on_ev_BusinessPartnerFound(ByVal u_BusinessPartner As BusinessPartner)
        RaiseEvent ev_BusinessPartnerFound(u_BusinessPartner)
    End Sub

    Public Sub on_ev_BusinessPartnerNotFound(ByVal u_Value As String)
        RaiseEvent ev_BusinessPartnerNotFound(u_Value)
    End Sub

    Public Sub on_ev_StockCardFound(ByVal u_StockCard As StockCard)
        RaiseEvent ev_StockCardFound(u_StockCard)
    End Sub

    Public Sub on_ev_StockCardNotFound(ByVal u_Value As String)
        RaiseEvent ev_StockCardNotFound(u_Value)
    End Sub

    Public Sub on_ev_SaveValue(ByVal u_AmountValue As Decimal)
        RaiseEvent ev_SaveValue(u_AmountValue)
    End Sub

#End Region

#Region "DECLARATION"

    ''' <summary>
    ''' This is the single proxy every method uses. It is exposed as StockCardInventoryService, and
    ''' several methods and cls_Common_Functions reach it as
    ''' MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService, which is the same object only
    ''' when this instance is the global engine.
    ''' </summary>
    Dim WithEvents lc_StockCardService As New OBERON_WebService.OBERONService(150000)
    ''' <summary>
    ''' Scratch holder shared by the search methods; each search overwrites it with the filter
    ''' settings of its book type, and filter type IDs are then looked up in it by their display
    ''' text.
    ''' </summary>
    Dim lc_FilterSettings As OBERON_WebService.ResultValueOfBookFilterSettingsWzKyX03Q = Nothing

    ''' <summary>
    ''' Holds the result of the last inventory search. StockCard.GetDescription_PriceChecker and
    ''' GetDescription_Inventory read AmountEvidenceShow from it on the global engine, so those
    ''' descriptions reflect whichever inventory search ran last.
    ''' </summary>
    Public m_StockCardList_Inventory As OBERON_WebService.ResultValueOfStockCardInventoryDataWzKyX03Q
    Public m_StockCardList As OBERON_WebService.ResultValueOfStockCardDataWzKyX03Q
    ''' <summary>
    ''' Card that Mark/UnmarkStockCard and SaveValue act on. StockCardFind_Inventory,
    ''' GetStock_StockCard_Inventory and StockCardSelect_Inventory overwrite it, so a call to
    ''' GetStock_StockCard_Inventory, including those made from Get_OrderInfo, replaces the card the
    ''' user picked.
    ''' </summary>
    Private lc_Selected_Inventory_StockCard As OBERON_WebService.StockCardInventoryItem
    Private lc_Selected_StockCard As OBERON_WebService.StockCard
    Private lc_Selected_BusinessPartner As OBERON_WebService.BusinessPartner

    ''' <summary>
    ''' Rows for the stock card pick dialog, rebuilt only when a search returns more than one card.
    ''' The inventory searches set it back to Nothing on their common exit path.
    ''' </summary>
    Private prp_StockCards_List As List(Of StockCardSelect_Item) = Nothing
    ''' <summary>
    ''' Partner names for the partner pick dialog, filled by Find_BusinessPartners_ByFilter when
    ''' more than one partner matches, in the same order as the service's data array.
    ''' </summary>
    Private prp_BusinessPartner_List As List(Of String) = Nothing
    Public prp_CommonFunctions As cls_Common_Functions = Nothing

#End Region

#Region "PROPERTIES"

    Public ReadOnly Property StockCards_List As List(Of StockCardSelect_Item)
        Get
            Return prp_StockCards_List
        End Get
    End Property

    Public ReadOnly Property BusinessPartner_List As List(Of String)
        Get
            Return prp_BusinessPartner_List
        End Get
    End Property

    Public ReadOnly Property StockCardInventoryService As OBERON_WebService.OBERONService
        Get
            Return lc_StockCardService
        End Get
    End Property

    ''' <summary>
    ''' Returns the assembly's code base cut at the last backslash, for example "\Program
    ''' Files\App\App.exe" gives "\Program Files\App". The string must contain a backslash; with
    ''' none, LastIndexOf gives -1 and Substring throws.
    ''' </summary>
    Public Shared ReadOnly Property GetPath As String
        Get
            Dim _path As String = System.Reflection.Assembly.GetExecutingAssembly().GetName.CodeBase
            _path = _path.Substring(0, _path.LastIndexOf("\"))
            Return _path
        End Get
    End Property

    Public ReadOnly Property Common_Functions As cls_Common_Functions
        Get
            Return prp_CommonFunctions
        End Get
    End Property

#End Region

#Region "LIFETIME"

    ''' <summary>
    ''' The helper object gets this engine instance, but its methods work through
    ''' MAIN.pb_AppEngine.OBERONSaleEngine instead of that reference.
    ''' </summary>
    Public Sub New()
        prp_CommonFunctions = New cls_Common_Functions(Me)
    End Sub

#End Region

#Region "PUBLIC METHODS"

    ''' <summary>
    ''' Searches plain stock cards for u_Value and raises ev_StockCardFound with a copied StockCard
    ''' when one card is found or picked. It returns a mod_Exceptions result whose Result is True
    ''' only on that path. A missing stock name, an empty search, a service error or no hit returns
    ''' early with a message; no hit also raises ev_StockCardNotFound and uses code 9170.
    ''' </summary>
    Public Function StockCardFind(ByVal u_Value As String) As mod_Exceptions.ZalvonoException
        Dim lc_SelectedFilterIndex As Integer
        ' Errors do not throw from here on; execution resumes at the next statement, so failures
        ' are only seen where Err.Number or a Nothing result is checked explicitly.
        On Error Resume Next

        Dim _Return As mod_Exceptions.ZalvonoException = Nothing
        Dim p_ComboBox_Index As Integer
        Dim lc_FilterType As String
        Dim lc_FilterIndex As Integer
        Dim lc_StockCardIndex As Integer
        Dim lc_Weight_String As String
        Dim lc_IsNumeric As Boolean
        ''urobime si navratovy objekt
        Dim m_Result As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        ''kontrola
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock = "" Then
            ' The stock name from configuration is sent with every request, so the search is
            ' refused before any service call when it is empty.
            m_Result = mod_Exceptions.Get("Vyberte názov skladu.", 0)
            GoTo vyst
        End If

        ''odchytime si nastavenie filtrov
        lc_FilterSettings = New OBERON_WebService.ResultValueOfBookFilterSettingsWzKyX03Q

        ''kontrola
        If u_Value = "" Then
            m_Result = mod_Exceptions.Get("Zadajte text do vyhľadávacieho políčka.", 0)
            GoTo vyst
        End If

        Dim Result_Filters As Boolean = True
        ' Filter settings are fetched for the StockCards book type on every call. Filter type IDs
        ' come from this list and are matched by their display text, so the texts used below must
        ' match the server's texts exactly.
        lc_FilterSettings = lc_StockCardService.GetFilterSettings(OBERON_WebService.enm_BookTypes.StockCards, True, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock)
        'akcia trvala prilis dlho
        Dim m_Filters As New OBERON_WebService.BookFilters
        ' Only page 1 with at most 100 items is requested, using a single FilterItem. By the
        ' XmlSerializer convention for ...Specified members, a value-type field is sent only when
        ' its Specified flag is True, which is why each set value is paired with its flag.
        With m_Filters
            .ConditionJoinType = OBERON_WebService.Filterenm_ConditionMergeTypes.AND
            .PageIndex = 1
            .LimitItems = 100
            .Filters = New OBERON_WebService.FilterItem() {New OBERON_WebService.FilterItem()}
            .LimitItemsSpecified = True
            .ConditionJoinTypeSpecified = True
            .PageIndexSpecified = True
        End With

        'zistime co User zadava, na zaklade toho priradime typ hladaneho vyrazu
        lc_FilterType = Nothing
        lc_IsNumeric = False
        lc_Weight_String = String.Empty

        ' Text counts as numeric when IsNumeric accepts it either as typed or with every "," and
        ' "." removed. For example, "1.234,5" becomes "12345" on the second check, so grouped or
        ' decimal input is still treated as a code.
        lc_IsNumeric = IsNumeric(u_Value)
        If Not lc_IsNumeric Then


            Dim temp_String As String = String.Empty
            temp_String = u_Value

            temp_String = Replace(temp_String, ",", "")
            temp_String = Replace(temp_String, ".", "")

            lc_IsNumeric = IsNumeric(temp_String)
        End If

        'ak je aspon 7 cifier a pri tom je to cele cislo, hladame ciarovy kod, 
        'pokud mame 13 cifer ked zadal vahovy ciarovy kod skusime ho rozlomit
        If u_Value.Length >= 7 And lc_IsNumeric Then
            ' Numeric input of 7 or more characters is searched as a barcode, for example
            ' "4006381". If WeightCode recognises a 13-digit weight barcode, the search switches
            ' to the item code taken from it, and the weight digits stay in lc_Weight_String for
            ' the copy below.
            lc_FilterType = "Čiarový kód"
            Dim kodik As String = String.Empty
            'ak sa ale jedna o vahovy kod
            If WeightCode(u_Value, kodik, lc_Weight_String) Then
                lc_FilterType = "Kód položky"
                u_Value = String.Empty
                u_Value = kodik
            End If
            'inak ak je menej ako 6 tak to hladame podla kodu, pricom kod moze byt Cislo Skladovej Karty alebo Kod polozky
        Else
            ' Numeric input of up to 6 characters, such as "123", is matched exactly as an item
            ' code. Any non-numeric text, such as "ABC12", is searched by card name with Contains.
            If u_Value.Length <= 6 And lc_IsNumeric Then
                lc_FilterType = "Kód položky"
            Else
                'v opacnom pripade, alebo nevieme co hladame, v takom pripade hladame podla mena
                If Not lc_IsNumeric Then lc_FilterType = "Názov karty"

            End If
        End If


        'Cyklus, ktory najdeme vdaka tomu 2 vysledku z filtrov, a to hlada podla dvoch prioritnych parametrov vo vyhladavani

        Do
            ' The filter type is chosen by comparing its Text with lc_FilterType. If no text
            ' matches, lc_SelectedFilterIndex keeps its default 0, so the first filter type in the
            ' server's list is used.
            For lc_FilterIndex = 0 To lc_FilterSettings.data.FilterTypes.Length - 1

                If lc_FilterSettings.data.FilterTypes(lc_FilterIndex).Text = lc_FilterType Then
                    lc_SelectedFilterIndex = lc_FilterIndex
                    Exit For
                End If
            Next

            'ak su joby nastavene na FALSE, dame true
            'tu vytvarame filter
            m_Filters.Filters(0).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_SelectedFilterIndex).ID  'vyber zo zoznamu 
            'dame filter nasledovnym dvom
            If lc_FilterType = "Čiarový kód" Then
                'ak je to velmi dlhe, budeme mat problem, preto dame scan na true 
                m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.Contains
                ' The barcode is wrapped in "|" on both sides before a Contains match, so
                ' "4006381" is sent as "|4006381|"; the searched text must then contain the code
                ' bounded by that character.
                Dim lc_tempScan As String = u_Value
                Dim lc_char As String = "|"
                lc_tempScan = lc_tempScan.Insert(0, lc_char)
                lc_tempScan = lc_tempScan.Insert(lc_tempScan.Length, lc_char)

                m_Filters.Filters(0).Value1 = lc_tempScan

                m_Filters.Filters(0).ConditionTypeSpecified = True
                m_Filters.Filters(0).FilterTypeIDSpecified = True

                'prepis
                Dim XXX As New OBERON_WebService.StockCardListArg
                ' The list argument names the stock to search and asks for no small images.
                With XXX
                    .GetSmallImages = False
                    .GetSmallImagesSpecified = False
                    .StockOrStockGroupName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock
                End With

                ' Err is cleared just before the call, so the Err.Number test that follows
                ' reflects only an error raised by this service call.
                Err.Clear()
                m_StockCardList = lc_StockCardService.GetStock_StockCards(m_Filters, XXX)
            ElseIf lc_FilterType = "Názov karty" Then
                'ak je to velmi dlhe, budeme mat problem, preto dame scan na true 
                m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.Contains
                m_Filters.Filters(0).Value1 = u_Value

                m_Filters.Filters(0).ConditionTypeSpecified = True
                m_Filters.Filters(0).FilterTypeIDSpecified = True

                'prepis
                Dim XXX As New OBERON_WebService.StockCardListArg
                With XXX
                    ''bolo by vhodne to ponechat true
                    .GetSmallImages = False
                    .GetSmallImagesSpecified = False
                    .StockOrStockGroupName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock
                End With

                Err.Clear()
                m_StockCardList = lc_StockCardService.GetStock_StockCards(m_Filters, XXX)
            ElseIf lc_FilterType = "Kód položky" Then
                'ak je to velmi dlhe, budeme mat problem, preto dame scan na true 
                m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.IsEqual
                m_Filters.Filters(0).Value1 = u_Value

                m_Filters.Filters(0).ConditionTypeSpecified = True
                m_Filters.Filters(0).FilterTypeIDSpecified = True

                'prepis
                Dim XXX As New OBERON_WebService.StockCardListArg
                With XXX
                    ''bolo by vhodne to ponechat true
                    .GetSmallImages = False
                    .GetSmallImagesSpecified = False
                    .StockOrStockGroupName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock
                End With

                Err.Clear()
                m_StockCardList = lc_StockCardService.GetStock_StockCards(m_Filters, XXX)
            End If

            ' Failures are checked in this order: a call error, a Nothing result, result False
            ' with the server's description appended, then missing data. Each of these returns at
            ' once, without raising an event.
            If Err.Number Then
                'ERR porucha
                Dim _error As String = Err.Description
                m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby." &
                                              _error, 0)
                Return (m_Result)
            End If

            If m_StockCardList Is Nothing Then
                m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby.", 0)
                Return (m_Result)
            End If

            If m_StockCardList.result = False Then
                m_Result = mod_Exceptions.Get("Chyba pri vyhľadaní skladovej karty." &
                                              m_StockCardList.description, 0)
                Return (m_Result)
            End If

            If m_StockCardList.data Is Nothing Then
                m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby, chybný objekt 'Data'.", 0)
                Return (m_Result)
            End If


            ' An empty or missing Items array means no match. The method raises
            ' ev_StockCardNotFound with the searched value and returns the result built with code
            ' 9170.
            If m_StockCardList.data.Items Is Nothing OrElse
                        m_StockCardList.data.Items.Length = 0 Then

                If lc_FilterType = "Názov" Then
                    lc_FilterType = "Čiarový kód"
                    Continue Do
                End If

                m_Result = mod_Exceptions.Get("Položka nebola nájdená.",
                                              9170)
                on_ev_StockCardNotFound(u_Value)
                Return (m_Result)
            End If

            Exit Do
        Loop

        ' Index 0 is used when exactly one card came back. With more than one, the dialog's
        ' cmb_SelectedItemIndex indexes the same Items array, so the rows in prp_StockCards_List
        ' must keep the order of Items.
        p_ComboBox_Index = 0
        If m_StockCardList.data.Items.Length > 1 Then
            prp_StockCards_List = New List(Of StockCardSelect_Item)
            For lc_StockCardIndex = 0 To m_StockCardList.data.Items.Length - 1
                Dim _stockCardSelect As New StockCardSelect_Item
                _stockCardSelect.StockCard_Name = m_StockCardList.data.Items(lc_StockCardIndex).Name
                _stockCardSelect.StockCard_Amount = m_StockCardList.data.Items(lc_StockCardIndex).AmountEvidenceActual
                _stockCardSelect.StockCard_Unit = m_StockCardList.data.Items(lc_StockCardIndex).Unit

                prp_StockCards_List.Add(_stockCardSelect)
            Next

            ' The wait cursor is shown only while the form is constructed and is reset before the
            ' modal ShowDialog call.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim _stockCard_Select = New frm_StockCard_Select()
            System.Windows.Forms.Cursor.Current = Cursors.Default

            _stockCard_Select.ShowDialog()

            ' A selected index of -1 means the user picked nothing. The method returns without
            ' setting Result to True and without raising ev_StockCardFound.
            If _stockCard_Select.cmb_SelectedItemIndex = -1 Then
                Return (m_Result)
            End If

            p_ComboBox_Index = _stockCard_Select.cmb_SelectedItemIndex

        End If
        ' The chosen service object is kept in lc_Selected_StockCard, and only a copy of its
        ' values leaves the class, through the event.
        lc_Selected_StockCard = m_StockCardList.data.Items(p_ComboBox_Index)

        Dim lc_StockCard_Copy As New OBERONSaleEngine.StockCard
        With lc_StockCard_Copy
            .CardNumber = lc_Selected_StockCard.Number
            .IDNum = lc_Selected_StockCard.IDNum
            .Stock_IDNum = lc_Selected_StockCard.IDNum_Stock
            .Name = lc_Selected_StockCard.Name
            .Price_WithVAT_1 = lc_Selected_StockCard.PriceWithVAT1
            .Price_WithVAT_2 = lc_Selected_StockCard.PriceWithVAT2
            .Price_WithVAT_3 = lc_Selected_StockCard.PriceWithVAT3
            .Price_WithVAT_4 = lc_Selected_StockCard.PriceWithVAT4
            .Description = lc_Selected_StockCard.TextAdditional
            .BarCode = lc_Selected_StockCard.BarCode
            .VAT_Rate = lc_Selected_StockCard.VATRate
            .PriceInActionWithVAT = lc_Selected_StockCard.PriceInActionWithVAT
            .StockCardAmount_Actual = lc_Selected_StockCard.AmountEvidenceActual
            .Unit = lc_Selected_StockCard.Unit

            ' The weight digits are converted in place according to the card's unit. For a
            ' non-weight search lc_Weight_String is empty, WeightCode_Calculation turns it into 0,
            ' and Weight keeps its default.
            WeightCode_Calculation(lc_Weight_String, .Unit)

            If lc_Weight_String <> 0 Then
                .Weight = lc_Weight_String
            End If

        End With

        on_ev_StockCardFound(lc_StockCard_Copy)

        m_Result.Result = True

' Only the missing-stock and empty-text checks jump here; the other exits return directly.
vyst:

        Return (m_Result)
    End Function

    ''' <summary>
    ''' Works like StockCardFind but against the inventory book, passes the optional business
    ''' partner and the configured price level, and copies the richer inventory fields, including
    ''' amounts and unit conversion data. The chosen item becomes lc_Selected_Inventory_StockCard,
    ''' which the mark and save methods then use. Every exit except a cancelled pick dialog passes
    ''' through vyst, which clears prp_StockCards_List.
    ''' </summary>
    Public Function StockCardFind_Inventory(ByVal u_Value As String, ByVal u_BusinessPartnerIDNum As Long) As mod_Exceptions.ZalvonoException
        Dim lc_SelectedFilterIndex As Integer
        On Error Resume Next

        Dim _Return As mod_Exceptions.ZalvonoException = Nothing
        Dim p_ComboBox_Index As Integer
        Dim lc_FilterType As String
        Dim lc_FilterIndex As Integer
        Dim lc_StockCardIndex As Integer
        Dim lc_Weight_String As String
        Dim lc_IsNumeric As Boolean
        ''urobime si navratovy objekt
        Dim m_Result As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        ''kontrola
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock = "" Then
            m_Result = mod_Exceptions.Get("Vyberte názov skladu.", 0)
            GoTo vyst
        End If

        ''odchytime si nastavenie filtrov
        lc_FilterSettings = New OBERON_WebService.ResultValueOfBookFilterSettingsWzKyX03Q

        ''kotrola
        If u_Value = "" Then
            m_Result = mod_Exceptions.Get("Zadajte text do vyhľadávacieho políčka.", 0)
            GoTo vyst
        End If

        Dim Result_Filters As Boolean = True
        ' Filter settings come from the StockCardsInventory book type, whose filter texts differ
        ' from the plain stock card book; for example, the name filter here is "Názov".
        lc_FilterSettings = lc_StockCardService.GetFilterSettings(OBERON_WebService.enm_BookTypes.StockCardsInventory, True, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock)

        'akcia trvala prilis dlho
        Dim m_Filters As New OBERON_WebService.BookFilters
        With m_Filters
            .ConditionJoinType = OBERON_WebService.Filterenm_ConditionMergeTypes.AND
            .PageIndex = 1
            .LimitItems = 100
            .Filters = New OBERON_WebService.FilterItem() {New OBERON_WebService.FilterItem()}
            .LimitItemsSpecified = True
            .ConditionJoinTypeSpecified = True
            .PageIndexSpecified = True
        End With

        'zistime co User zadava, na zaklade toho priradime typ hladaneho vyrazu
        lc_FilterType = Nothing
        lc_IsNumeric = False
        lc_Weight_String = String.Empty

        lc_IsNumeric = IsNumeric(u_Value)
        If Not lc_IsNumeric Then


            Dim temp_String As String = String.Empty
            temp_String = u_Value

            temp_String = Replace(temp_String, ",", "")
            temp_String = Replace(temp_String, ".", "")

            lc_IsNumeric = IsNumeric(temp_String)
        End If

        'ak je 8 cifier a pri tom je to cele cislo, hladame ciarovy kod
        If u_Value.Length = 8 And lc_IsNumeric Then
            ' Exactly 8 numeric characters is taken as a barcode, for example "40063813".
            lc_FilterType = "Čiarový kód"
        ElseIf u_Value.Length >= 12 And lc_IsNumeric Then
            ' 12 or more numeric characters is a barcode too, unless WeightCode accepts it as a
            ' 13-digit weight barcode, in which case the 4-character item code is searched
            ' instead.
            lc_FilterType = "Čiarový kód"
            Dim kodik As String = String.Empty
            'ak sa ale jedna o vahovy kod
            If WeightCode(u_Value, kodik, lc_Weight_String) Then
                lc_FilterType = "Kód položky"
                u_Value = String.Empty
                u_Value = kodik
            End If
        Else
            'inak to hladame podla kodu
            If u_Value.Length <= 11 And lc_IsNumeric Then
                ' Numeric input of other lengths up to 11, such as "123" or "123456789", is
                ' matched exactly as an item code; non-numeric text goes to the name filter.
                lc_FilterType = "Kód položky"
            Else
                'v opacnom pripade, alebo nevieme co hladame, v takom pripade hladame podla mena
                If Not lc_IsNumeric Then lc_FilterType = "Názov"

            End If
        End If


        'Cyklus, ktory najdeme dvma vysledkamy z filtrov, a to hlada podla dvoch prioritnych parametrov vo vyhladavani

        Do
            For lc_FilterIndex = 0 To lc_FilterSettings.data.FilterTypes.Length - 1

                If lc_FilterSettings.data.FilterTypes(lc_FilterIndex).Text = lc_FilterType Then
                    lc_SelectedFilterIndex = lc_FilterIndex
                    Exit For
                End If
            Next

            'ak su joby nastavene na FALSE, dame true
            'tu vytvarame filter
            m_Filters.Filters(0).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_SelectedFilterIndex).ID  'vyber zo zoznamu 
            'dame filter nasledovnym dvom
            If lc_FilterType = "Čiarový kód" Then
                'ak je to velmi dlhe, budeme mat problem, preto dame scan na true 
                m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.Contains
                Dim lc_tempScan As String = u_Value
                Dim lc_char As String = "|"
                lc_tempScan = lc_tempScan.Insert(0, lc_char)
                lc_tempScan = lc_tempScan.Insert(lc_tempScan.Length, lc_char)

                m_Filters.Filters(0).Value1 = lc_tempScan

                m_Filters.Filters(0).ConditionTypeSpecified = True
                m_Filters.Filters(0).FilterTypeIDSpecified = True

                'prepis
                Dim XXX As New OBERON_WebService.StockCardInventoryListArg
                XXX.StockName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock

                ' A business partner ID of 0 means none, so the partner fields are not sent at
                ' all.
                If u_BusinessPartnerIDNum <> 0 Then
                    XXX.BusinessPartnerIDNumSpecified = True
                    XXX.BusinessPartnerIDNum = u_BusinessPartnerIDNum
                End If

                ' The configured price level is always sent, so the returned PriceValues match
                ' that level.
                XXX.Price_LevelSpecified = True
                XXX.Price_Level = MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level

                Err.Clear()
                m_StockCardList_Inventory = lc_StockCardService.GetStock_StockCardsInventory(m_Filters, XXX)
            ElseIf lc_FilterType = "Názov" Then
                'ak je to velmi dlhe, budeme mat problem, preto dame scan na true 
                m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.Contains
                m_Filters.Filters(0).Value1 = u_Value

                m_Filters.Filters(0).ConditionTypeSpecified = True
                m_Filters.Filters(0).FilterTypeIDSpecified = True

                'prepis
                Dim XXX As New OBERON_WebService.StockCardInventoryListArg
                XXX.StockName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock

                If u_BusinessPartnerIDNum <> 0 Then
                    XXX.BusinessPartnerIDNumSpecified = True
                    XXX.BusinessPartnerIDNum = u_BusinessPartnerIDNum
                End If

                XXX.Price_LevelSpecified = True
                XXX.Price_Level = MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level

                Err.Clear()
                m_StockCardList_Inventory = lc_StockCardService.GetStock_StockCardsInventory(m_Filters, XXX)
            ElseIf lc_FilterType = "Kód položky" Then
                'ak je to velmi dlhe, budeme mat problem, preto dame scan na true 
                m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.IsEqual
                m_Filters.Filters(0).Value1 = u_Value

                m_Filters.Filters(0).ConditionTypeSpecified = True
                m_Filters.Filters(0).FilterTypeIDSpecified = True

                'prepis
                Dim XXX As New OBERON_WebService.StockCardInventoryListArg
                XXX.StockName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock

                If u_BusinessPartnerIDNum <> 0 Then
                    XXX.BusinessPartnerIDNumSpecified = True
                    XXX.BusinessPartnerIDNum = u_BusinessPartnerIDNum
                End If

                XXX.Price_LevelSpecified = True
                XXX.Price_Level = MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level

                Err.Clear()
                m_StockCardList_Inventory = lc_StockCardService.GetStock_StockCardsInventory(m_Filters, XXX)
            End If

            If Err.Number Then
                'ERR porucha
                Dim _error As String = Err.Description
                m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby." &
                                              _error, 0)
                ' Unlike StockCardFind, failures here jump to vyst, so prp_StockCards_List is
                ' cleared on every error exit.
                GoTo vyst
            End If

            If m_StockCardList_Inventory Is Nothing Then
                m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby.", 0)
                GoTo vyst
            End If

            If m_StockCardList_Inventory.result = False Then
                m_Result = mod_Exceptions.Get("Chyba pri vyhľadaní skladovej karty." &
                                              m_StockCardList_Inventory.description, 0)
                GoTo vyst
            End If

            If m_StockCardList_Inventory.data Is Nothing Then
                m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby, chybný objekt 'Data'.", 0)
                GoTo vyst
            End If

            If m_StockCardList_Inventory.data.Items Is Nothing OrElse
                        m_StockCardList_Inventory.data.Items.Length = 0 Then


                ' A name search with no hits is retried once as a barcode search with the same
                ' text. For example, "milk" becomes "|milk|" with Contains. After the switch
                ' lc_FilterType is no longer "Názov", so a second empty result ends in the
                ' not-found path and the loop cannot repeat.
                If lc_FilterType = "Názov" Then
                    lc_FilterType = "Čiarový kód"
                    Continue Do
                End If

                m_Result = mod_Exceptions.Get("Položka nebola nájdená.",
                                              9170)
                on_ev_StockCardNotFound(u_Value)
                GoTo vyst
            End If

            Exit Do
        Loop

        p_ComboBox_Index = 0
        If m_StockCardList_Inventory.data.Items.Length > 1 Then
            prp_StockCards_List = New List(Of StockCardSelect_Item)
            For lc_StockCardIndex = 0 To m_StockCardList_Inventory.data.Items.Length - 1
                Dim _stockCardSelect As New StockCardSelect_Item
                _stockCardSelect.StockCard_Name = m_StockCardList_Inventory.data.Items(lc_StockCardIndex).Name
                _stockCardSelect.StockCard_Amount = m_StockCardList_Inventory.data.Items(lc_StockCardIndex).AmountEvidenceActual
                _stockCardSelect.StockCard_Unit = m_StockCardList_Inventory.data.Items(lc_StockCardIndex).Unit

                prp_StockCards_List.Add(_stockCardSelect)
            Next

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim _stockCard_Select = New frm_StockCard_Select()
            System.Windows.Forms.Cursor.Current = Cursors.Default

            _stockCard_Select.ShowDialog()

            ' A cancelled pick returns directly, skipping vyst, so prp_StockCards_List keeps its
            ' rows in that case.
            If _stockCard_Select.cmb_SelectedItemIndex = -1 Then
                Return (m_Result)
            End If

            p_ComboBox_Index = _stockCard_Select.cmb_SelectedItemIndex

        End If
        ' From here on this item is the current inventory card that MarkStockCard, UnmarkStockCard
        ' and SaveValue work on.
        lc_Selected_Inventory_StockCard = m_StockCardList_Inventory.data.Items(p_ComboBox_Index)

        Dim lc_StockCard_Copy As New OBERONSaleEngine.StockCard
        With lc_StockCard_Copy
            .CardNumber = lc_Selected_Inventory_StockCard.CardNumber
            .IDNum = lc_Selected_Inventory_StockCard.IDNum
            .Stock_IDNum = lc_Selected_Inventory_StockCard.StockIDNum
            .Name = lc_Selected_Inventory_StockCard.Name
            .Price_WithVAT_1 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT1
            .Price_WithVAT_2 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT2
            .Price_WithVAT_3 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT3
            .Price_WithVAT_4 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT4
            .Description = lc_Selected_Inventory_StockCard.ProductGroup
            .BarCode = lc_Selected_Inventory_StockCard.BarCode
            .CashRegisterCode = lc_Selected_Inventory_StockCard.CashRegisterCode
            .VAT_Rate = lc_Selected_Inventory_StockCard.PriceValues.VATRate
            .AmountEvidence = lc_Selected_Inventory_StockCard.AmountEvidence
            .AmountPhysical = lc_Selected_Inventory_StockCard.AmountPhysical
            .AmountIsSet = lc_Selected_Inventory_StockCard.AmountPhysicalIsSet
            .PriceInActionWithVAT = lc_Selected_Inventory_StockCard.PriceValues.PriceInActionWithVAT
            .IsStockCardSelected = lc_Selected_Inventory_StockCard.IsSelected
            .StockCardAmount_Actual = lc_Selected_Inventory_StockCard.AmountEvidenceActual
            .Unit = lc_Selected_Inventory_StockCard.Unit
            .PriceInActionText = lc_Selected_Inventory_StockCard.PriceValues.PriceInActionText
            .PriceLastPurchaseSpecified = lc_Selected_Inventory_StockCard.PriceValues.PriceLastPurchaseSpecified
            .PriceLastPurchase = lc_Selected_Inventory_StockCard.PriceValues.PriceLastPurchase
            .PriceSupplySpecified = lc_Selected_Inventory_StockCard.PriceValues.PriceSupplySpecified
            .PriceSupply = lc_Selected_Inventory_StockCard.PriceValues.PriceSupply
            ' Income and outcome units and their coefficients are copied only when the card uses
            ' unit calculation; otherwise those fields keep their defaults.
            If lc_Selected_Inventory_StockCard.Unit_Calculation Then
                .Unit_Calculation = True
                .Unit_Income = lc_Selected_Inventory_StockCard.Unit_Income
                .Unit_Income_Coefficient = lc_Selected_Inventory_StockCard.Unit_Income_Coefficient
                .Unit_Outcome = lc_Selected_Inventory_StockCard.Unit_Outcome
                .Unit_Outcome_Coefficient = lc_Selected_Inventory_StockCard.Unit_Outcome_Coefficient

            Else
                .Unit_Calculation = False
            End If

            WeightCode_Calculation(lc_Weight_String, .Unit)

            If lc_Weight_String <> 0 Then
                .Weight = lc_Weight_String
            End If

        End With

        on_ev_StockCardFound(lc_StockCard_Copy)

        m_Result.Result = True
vyst:
        ' The pick list rows are dropped once the search is finished, whatever its outcome.
        If prp_StockCards_List IsNot Nothing Then
            prp_StockCards_List = Nothing
        End If
        Return (m_Result)

    End Function

    ''' <summary>
    ''' Looks up one inventory card with an explicit filter text in u_FindBy, "Čiarový kód",
    ''' "Názov", "Číslo" or "Kód položky", and returns the first hit through urf_StockCard. It shows
    ''' no dialog, raises no event and ignores weight barcodes. It still replaces
    ''' lc_Selected_Inventory_StockCard and m_StockCardList_Inventory, and urf_StockCard is left
    ''' untouched on any failure.
    ''' </summary>
    Public Function GetStock_StockCard_Inventory(ByVal u_Value As String,
                                                 ByVal u_BusinessPartnerIDNum As Long,
                                                 ByVal u_FindBy As String,
                                                 ByRef urf_StockCard As StockCard) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim m_Result As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        If MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock = "" Then
            m_Result = mod_Exceptions.Get("Vyberte názov skladu.", 0)
            GoTo vyst
        End If
        lc_FilterSettings = New OBERON_WebService.ResultValueOfBookFilterSettingsWzKyX03Q
        If u_Value = "" Then
            m_Result = mod_Exceptions.Get("Hľadaný výraz je prázdny.", 0)
            GoTo vyst
        End If
        Dim lc_Do_Find As Boolean = True
        lc_FilterSettings = lc_StockCardService.GetFilterSettings(OBERON_WebService.enm_BookTypes.StockCardsInventory, True, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock)
        Dim m_Filters As New OBERON_WebService.BookFilters
        With m_Filters
            .ConditionJoinType = OBERON_WebService.Filterenm_ConditionMergeTypes.AND
            .PageIndex = 1
            .LimitItems = 100
            .Filters = New OBERON_WebService.FilterItem() {New OBERON_WebService.FilterItem()}
            .LimitItemsSpecified = True
            .ConditionJoinTypeSpecified = True
            .PageIndexSpecified = True
        End With
        Dim lc_index As Integer
        Dim lc_SelectedFilterIndex As Integer = 0
        ' The filter type whose text equals u_FindBy is used; when none matches, index 0, the
        ' first filter type, is used.
        For lc_index = 0 To lc_FilterSettings.data.FilterTypes.Length - 1

            If lc_FilterSettings.data.FilterTypes(lc_index).Text = u_FindBy Then
                lc_SelectedFilterIndex = lc_index
                Exit For
            End If
        Next
        m_Filters.Filters(0).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_SelectedFilterIndex).ID
        ' "Čiarový kód" wraps the value in "|" and uses Contains; "Názov" and "Číslo" use Contains
        ' on the raw value; "Kód položky" uses IsEqual. For any other u_FindBy no request is sent,
        ' so the checks below see whatever m_StockCardList_Inventory held before.
        If u_FindBy = "Čiarový kód" Then
            m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.Contains
            Dim lc_tempScan As String = u_Value
            Dim lc_char As String = "|"
            lc_tempScan = lc_tempScan.Insert(0, lc_char)
            lc_tempScan = lc_tempScan.Insert(lc_tempScan.Length, lc_char)

            m_Filters.Filters(0).Value1 = lc_tempScan

            m_Filters.Filters(0).ConditionTypeSpecified = True
            m_Filters.Filters(0).FilterTypeIDSpecified = True

            Dim lc_StockCardInventoryListArg As New OBERON_WebService.StockCardInventoryListArg
            lc_StockCardInventoryListArg.StockName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock

            If u_BusinessPartnerIDNum <> 0 Then
                lc_StockCardInventoryListArg.BusinessPartnerIDNumSpecified = True
                lc_StockCardInventoryListArg.BusinessPartnerIDNum = u_BusinessPartnerIDNum
            End If


            Err.Clear()

            m_StockCardList_Inventory = lc_StockCardService.GetStock_StockCardsInventory(m_Filters, lc_StockCardInventoryListArg)
        ElseIf u_FindBy = "Názov" Then
            m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.Contains
            m_Filters.Filters(0).Value1 = u_Value

            m_Filters.Filters(0).ConditionTypeSpecified = True
            m_Filters.Filters(0).FilterTypeIDSpecified = True
            Dim lc_StockCardInventoryListArg As New OBERON_WebService.StockCardInventoryListArg
            lc_StockCardInventoryListArg.StockName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock

            If u_BusinessPartnerIDNum <> 0 Then
                lc_StockCardInventoryListArg.BusinessPartnerIDNumSpecified = True
                lc_StockCardInventoryListArg.BusinessPartnerIDNum = u_BusinessPartnerIDNum
            End If


            Err.Clear()

            m_StockCardList_Inventory = lc_StockCardService.GetStock_StockCardsInventory(m_Filters, lc_StockCardInventoryListArg)
        ElseIf u_FindBy = "Číslo" Then
            ' Number search uses Contains, so "12" also matches cards whose number merely contains
            ' "12"; the first item returned is taken below.
            m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.Contains
            m_Filters.Filters(0).Value1 = u_Value
            m_Filters.Filters(0).ConditionTypeSpecified = True
            m_Filters.Filters(0).FilterTypeIDSpecified = True
            Dim lc_StockCardInventoryListArg As New OBERON_WebService.StockCardInventoryListArg
            lc_StockCardInventoryListArg.StockName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock

            If u_BusinessPartnerIDNum <> 0 Then
                lc_StockCardInventoryListArg.BusinessPartnerIDNumSpecified = True
                lc_StockCardInventoryListArg.BusinessPartnerIDNum = u_BusinessPartnerIDNum
            End If


            Err.Clear()

            m_StockCardList_Inventory = lc_StockCardService.GetStock_StockCardsInventory(m_Filters, lc_StockCardInventoryListArg)
        ElseIf u_FindBy = "Kód položky" Then
            m_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.IsEqual
            m_Filters.Filters(0).Value1 = u_Value

            m_Filters.Filters(0).ConditionTypeSpecified = True
            m_Filters.Filters(0).FilterTypeIDSpecified = True
            Dim lc_StockCardInventoryListArg As New OBERON_WebService.StockCardInventoryListArg
            lc_StockCardInventoryListArg.StockName = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock

            If u_BusinessPartnerIDNum <> 0 Then
                lc_StockCardInventoryListArg.BusinessPartnerIDNumSpecified = True
                lc_StockCardInventoryListArg.BusinessPartnerIDNum = u_BusinessPartnerIDNum
            End If


            Err.Clear()

            m_StockCardList_Inventory = lc_StockCardService.GetStock_StockCardsInventory(m_Filters, lc_StockCardInventoryListArg)
        End If
        If Err.Number Then
            Dim _error As String = Err.Description
            m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby." &
                                          _error, 0)
            GoTo vyst
        End If
        If m_StockCardList_Inventory Is Nothing Then
            m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby.", 0)
            GoTo vyst
        End If
        If m_StockCardList_Inventory.result = False Then
            m_Result = mod_Exceptions.Get("Chyba pri vyhľadaní skladovej karty." &
                                          m_StockCardList_Inventory.description, 0)
            GoTo vyst
        End If
        If m_StockCardList_Inventory.data Is Nothing Then
            m_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby, chybný objekt 'Data'.", 0)
            GoTo vyst
        End If
        If m_StockCardList_Inventory.data.Items Is Nothing OrElse
                        m_StockCardList_Inventory.data.Items.Length = 0 Then
            m_Result = mod_Exceptions.Get("Položka nebola nájdená.",
                                              9170)
            GoTo vyst
        End If
        ' The first returned item is always taken, even when several cards match.
        Dim p_ComboBox_Index As Integer = 0
        lc_Selected_Inventory_StockCard = m_StockCardList_Inventory.data.Items(p_ComboBox_Index)
        Dim lc_StockCard_Copy As New OBERONSaleEngine.StockCard
        With lc_StockCard_Copy
            .CardNumber = lc_Selected_Inventory_StockCard.CardNumber
            .IDNum = lc_Selected_Inventory_StockCard.IDNum
            .Stock_IDNum = lc_Selected_Inventory_StockCard.StockIDNum
            .Name = lc_Selected_Inventory_StockCard.Name
            .Price_WithVAT_1 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT1
            .Price_WithVAT_2 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT2
            .Price_WithVAT_3 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT3
            .Price_WithVAT_4 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT4
            .Description = lc_Selected_Inventory_StockCard.ProductGroup
            .BarCode = lc_Selected_Inventory_StockCard.BarCode
            .CashRegisterCode = lc_Selected_Inventory_StockCard.CashRegisterCode
            .VAT_Rate = lc_Selected_Inventory_StockCard.PriceValues.VATRate
            .AmountEvidence = lc_Selected_Inventory_StockCard.AmountEvidence
            .AmountPhysical = lc_Selected_Inventory_StockCard.AmountPhysical
            .AmountIsSet = lc_Selected_Inventory_StockCard.AmountPhysicalIsSet
            .PriceInActionWithVAT = lc_Selected_Inventory_StockCard.PriceValues.PriceInActionWithVAT
            .IsStockCardSelected = lc_Selected_Inventory_StockCard.IsSelected
            .StockCardAmount_Actual = lc_Selected_Inventory_StockCard.AmountEvidenceActual
            .Unit = lc_Selected_Inventory_StockCard.Unit
            .PriceInActionText = lc_Selected_Inventory_StockCard.PriceValues.PriceInActionText
            .PriceLastPurchaseSpecified = lc_Selected_Inventory_StockCard.PriceValues.PriceLastPurchaseSpecified
            .PriceLastPurchase = lc_Selected_Inventory_StockCard.PriceValues.PriceLastPurchase
            .PriceSupplySpecified = lc_Selected_Inventory_StockCard.PriceValues.PriceSupplySpecified
            .PriceSupply = lc_Selected_Inventory_StockCard.PriceValues.PriceSupply
            If lc_Selected_Inventory_StockCard.Unit_Calculation Then
                .Unit_Calculation = True
                .Unit_Income = lc_Selected_Inventory_StockCard.Unit_Income
                .Unit_Income_Coefficient = lc_Selected_Inventory_StockCard.Unit_Income_Coefficient
                .Unit_Outcome = lc_Selected_Inventory_StockCard.Unit_Outcome
                .Unit_Outcome_Coefficient = lc_Selected_Inventory_StockCard.Unit_Outcome_Coefficient

            Else
                .Unit_Calculation = False
            End If
        End With

        ' The card is handed back only through the ByRef parameter; the caller reads it only when
        ' Result is True.
        urf_StockCard = lc_StockCard_Copy

        m_Result.Result = True
vyst:
        If prp_StockCards_List IsNot Nothing Then
            prp_StockCards_List = Nothing
        End If
        Return (m_Result)

    End Function

    ''' <summary>
    ''' Lets the user pick a card from an inventory result the caller already holds, and returns the
    ''' copy through urf_StockCard. The chosen item also becomes lc_Selected_Inventory_StockCard. It
    ''' returns without Result True when the dialog is cancelled.
    ''' </summary>
    Public Function StockCardSelect_Inventory(ByVal u_StockCard_List As OBERON_WebService.ResultValueOfStockCardInventoryDataWzKyX03Q,
                                              ByRef urf_StockCard As StockCard) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim _Return As mod_Exceptions.ZalvonoException = Nothing
        ''urobime si navratovy objekt
        Dim lc_Result As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        Dim lc_StockCardIndex As Integer = 0
        Dim lc_Weight_String As String = String.Empty

        ' The dialog rows are read from m_StockCardList_Inventory while the pick itself indexes
        ' u_StockCard_List, so both must hold the same items in the same order.
        If u_StockCard_List.data.Items.Length > 1 Then
            prp_StockCards_List = New List(Of StockCardSelect_Item)
            For lc_StockCardIndex = 0 To u_StockCard_List.data.Items.Length - 1
                Dim _stockCardSelect As New StockCardSelect_Item
                _stockCardSelect.StockCard_Name = m_StockCardList_Inventory.data.Items(lc_StockCardIndex).Name
                _stockCardSelect.StockCard_Amount = m_StockCardList_Inventory.data.Items(lc_StockCardIndex).AmountEvidenceActual
                _stockCardSelect.StockCard_Unit = m_StockCardList_Inventory.data.Items(lc_StockCardIndex).Unit

                prp_StockCards_List.Add(_stockCardSelect)
            Next

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim _stockCard_Select = New frm_StockCard_Select()
            System.Windows.Forms.Cursor.Current = Cursors.Default

            _stockCard_Select.ShowDialog()

            ' A cancel jumps past the list cleanup, so prp_StockCards_List keeps its rows.
            If _stockCard_Select.cmb_SelectedItemIndex = -1 Then
                GoTo vyst
            End If

            lc_StockCardIndex = _stockCard_Select.cmb_SelectedItemIndex
        End If
        ' lc_StockCardIndex is still 0 here when the list had one item.
        lc_Selected_Inventory_StockCard = u_StockCard_List.data.Items(lc_StockCardIndex)

        Dim lc_StockCard_Copy As New OBERONSaleEngine.StockCard
        With lc_StockCard_Copy
            .CardNumber = lc_Selected_Inventory_StockCard.CardNumber
            .IDNum = lc_Selected_Inventory_StockCard.IDNum
            .Stock_IDNum = lc_Selected_Inventory_StockCard.StockIDNum
            .Name = lc_Selected_Inventory_StockCard.Name
            .Price_WithVAT_1 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT1
            .Price_WithVAT_2 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT2
            .Price_WithVAT_3 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT3
            .Price_WithVAT_4 = lc_Selected_Inventory_StockCard.PriceValues.PriceWithVAT4
            .Description = lc_Selected_Inventory_StockCard.ProductGroup
            .BarCode = lc_Selected_Inventory_StockCard.BarCode
            .VAT_Rate = lc_Selected_Inventory_StockCard.PriceValues.VATRate
            .AmountEvidence = lc_Selected_Inventory_StockCard.AmountEvidence
            .AmountPhysical = lc_Selected_Inventory_StockCard.AmountPhysical
            .AmountIsSet = lc_Selected_Inventory_StockCard.AmountPhysicalIsSet
            .PriceInActionWithVAT = lc_Selected_Inventory_StockCard.PriceValues.PriceInActionWithVAT
            .IsStockCardSelected = lc_Selected_Inventory_StockCard.IsSelected
            .StockCardAmount_Actual = lc_Selected_Inventory_StockCard.AmountEvidenceActual
            .Unit = lc_Selected_Inventory_StockCard.Unit
            .PriceInActionText = lc_Selected_Inventory_StockCard.PriceValues.PriceInActionText
            .PriceLastPurchaseSpecified = lc_Selected_Inventory_StockCard.PriceValues.PriceLastPurchaseSpecified
            .PriceLastPurchase = lc_Selected_Inventory_StockCard.PriceValues.PriceLastPurchase
            .PriceSupplySpecified = lc_Selected_Inventory_StockCard.PriceValues.PriceSupplySpecified
            .PriceSupply = lc_Selected_Inventory_StockCard.PriceValues.PriceSupply
            If lc_Selected_Inventory_StockCard.Unit_Calculation Then
                .Unit_Calculation = True
                .Unit_Income = lc_Selected_Inventory_StockCard.Unit_Income
                .Unit_Income_Coefficient = lc_Selected_Inventory_StockCard.Unit_Income_Coefficient
                .Unit_Outcome = lc_Selected_Inventory_StockCard.Unit_Outcome
                .Unit_Outcome_Coefficient = lc_Selected_Inventory_StockCard.Unit_Outcome_Coefficient

            Else
                .Unit_Calculation = False
            End If
        End With

        urf_StockCard = lc_StockCard_Copy

        lc_Result.Result = True

        If prp_StockCards_List IsNot Nothing Then
            prp_StockCards_List = Nothing
        End If
vyst:
        Return (lc_Result)

    End Function

    ''' <summary>
    ''' Recognises a 13-character weight barcode whose first two characters read as 20 to 29. It
    ''' returns the 4-character item code in u_KP and the 5-character weight in u_Weight, and leaves
    ''' both untouched otherwise. For example, "2501230015008" gives item code "0123" (positions 2
    ''' to 5) and weight "01500" (positions 7 to 11); the character at position 6 and the last one
    ''' are not used.
    ''' </summary>
    Public Function WeightCode(ByVal u_Value As String, ByRef u_KP As String, ByRef u_Weight As String) As Boolean
        On Error Resume Next

        If u_Value.Length = 13 Then
            ' Under On Error Resume Next, a prefix that is not a number leaves i_Prefix at 0, so
            ' such input returns False instead of throwing.
            Dim i_Prefix As Integer = CType(u_Value.Substring(0, 2), Integer)
            If i_Prefix >= 20 And i_Prefix <= 29 Then
                u_KP = u_Value.Substring(2, 4) 'cislo polozky
                u_Weight = u_Value.Substring(7, 5) 'vaha 

                Return True
            Else

                Return False
            End If
        Else
            Return False

        End If
    End Function

    ''' <summary>
    ''' Converts the weight digits in u_Weight in place according to u_Unit and always returns a
    ''' result with Result True. "kg" divides by 1000, so "01500" becomes 1.5; "mg" multiplies by
    ''' 1000; "dk" divides by 10; "t" divides by 1000000; "g" and any other unit become an Integer,
    ''' so "01500" becomes 1500. The converted number is stored back into the string.
    ''' </summary>
    Public Function WeightCode_Calculation(ByRef u_Weight As String, ByVal u_Unit As String) As ZalvonoException
        On Error Resume Next
        Dim m_Result As ZalvonoException = GetDefault

        If u_Weight <> String.Empty Then
            If u_Unit IsNot String.Empty Then
                Select Case u_Unit
                    Case "kg"
                        u_Weight = CType(u_Weight, Double) / 1000

                    Case "mg"
                        u_Weight = CType(u_Weight, Double) * 1000

                    Case "dk"
                        u_Weight = CType(u_Weight, Double) / 10

                    Case "g"
                        u_Weight = CType(u_Weight, Integer)

                    Case "t"
                        u_Weight = CType(u_Weight, Double) / 1000000

                    Case Else
                        u_Weight = CType(u_Weight, Integer)

                End Select
            End If
        Else
            ' An empty weight becomes 0, which the callers read as no weight to apply.
            u_Weight = 0
        End If

        m_Result.Result = True
        Return (m_Result)
    End Function

    ''' <summary>
    ''' Marks the current inventory card as selected on the server, identified by the card IDNum and
    ''' stock IDNum of lc_Selected_Inventory_StockCard. Without a current card, or with an empty
    ''' name, it only sets a description and Result stays as GetDefault made it. A server refusal
    ''' copies the server's description into the result.
    ''' </summary>
    Public Function MarkStockCard() As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim p_Result As mod_Exceptions.ZalvonoException = GetDefault
        ''skontrolujeme zobrazeny objekt
        If lc_Selected_Inventory_StockCard Is Nothing OrElse
            lc_Selected_Inventory_StockCard.Name = String.Empty Then

            p_Result.Description = "Nie je vybraná skladová karta pre označenie."
            GoTo vyst
        End If

        Dim p_StockCardsSelectionArg As New OBERON_WebService.StockCardsSelectionArg
        With p_StockCardsSelectionArg
            .SelectionType = OBERON_WebService.StockCardsSelectionArgenm_StockCardsSelectionTypes.SelectSingle
            .SelectionTypeSpecified = True

            .StockCardIDNum = lc_Selected_Inventory_StockCard.IDNum
            .StockCardIDNumSpecified = True

            .StockIDNum = lc_Selected_Inventory_StockCard.StockIDNum
            .StockIDNumSpecified = True

        End With

        Dim _ReturnValue As OBERON_WebService.ResultValueOfint = Nothing

        _ReturnValue = lc_StockCardService.SetStock_StockCardsSelection(p_StockCardsSelectionArg)
        If _ReturnValue.result = False Then
            p_Result.Description = _ReturnValue.description
            GoTo vyst
        End If

        p_Result.Result = True

vyst:

        Return (p_Result)

    End Function

    ''' <summary>
    ''' Same as MarkStockCard but sends UnSelectSingle for the current inventory card.
    ''' </summary>
    Public Function UnmarkStockCard() As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim p_Result As mod_Exceptions.ZalvonoException = GetDefault
        ''skontrolujeme zobrazeny objekt
        If lc_Selected_Inventory_StockCard Is Nothing OrElse
            lc_Selected_Inventory_StockCard.Name = String.Empty Then

            p_Result.Description = "Nie je vybraná skladová karta pre odznačenie."
            GoTo vyst
        End If

        Dim p_StockCardsSelectionArg As New OBERON_WebService.StockCardsSelectionArg
        With p_StockCardsSelectionArg
            .SelectionType = OBERON_WebService.StockCardsSelectionArgenm_StockCardsSelectionTypes.UnSelectSingle
            .SelectionTypeSpecified = True

            .StockCardIDNum = lc_Selected_Inventory_StockCard.IDNum
            .StockCardIDNumSpecified = True

            .StockIDNum = lc_Selected_Inventory_StockCard.StockIDNum
            .StockIDNumSpecified = True

        End With

        Dim _ReturnValue As OBERON_WebService.ResultValueOfint = Nothing

        _ReturnValue = lc_StockCardService.SetStock_StockCardsSelection(p_StockCardsSelectionArg)
        If _ReturnValue.result = False Then
            p_Result.Description = _ReturnValue.description
            GoTo vyst
        End If

        p_Result.Result = True

vyst:

        Return (p_Result)

    End Function

    ''' <summary>
    ''' Clears the selection mark on every card of the configured stock. The stock's IDNum is
    ''' resolved by name from the server's stock list, so the request is never sent with a stock
    ''' name the server does not know.
    ''' </summary>
    Public Function UnmarkAllStockCards() As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim p_Result As mod_Exceptions.ZalvonoException = GetDefault

        Dim _StockIDNum As Long = 0
        Dim _ReturnValue As OBERON_WebService.ResultValueOfint
        Dim p_StockCardsSelectionArg As New OBERON_WebService.StockCardsSelectionArg
        With p_StockCardsSelectionArg
            .SelectionType = OBERON_WebService.StockCardsSelectionArgenm_StockCardsSelectionTypes.UnSelectAll
            .SelectionTypeSpecified = True

        End With

        'Check whether Stock is correct. We cannot work with wrong Stock Name!
        Dim lc_CheckStock As OBERON_WebService.ResultValueOfArrayOfStockWzKyX03Q = lc_StockCardService.GetStock_Stocks()
        Dim lc_Index As Integer
        Dim lc_CheckStockResult As Boolean = False
        ' The loop does not stop at the first match, so if several stocks share the configured
        ' name, the last one's IDNum is used.
        For lc_Index = 0 To lc_CheckStock.data.Length - 1
            If lc_CheckStock.data(lc_Index).Name = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock Then
                _StockIDNum = lc_CheckStock.data(lc_Index).IDNum
                lc_CheckStockResult = True
            End If
        Next

        If Not lc_CheckStockResult Then
            p_Result.Description = "Nepodarilo sa nájsť zadaný sklad."
            GoTo vyst
        End If

        p_StockCardsSelectionArg.StockIDNum = _StockIDNum
        p_StockCardsSelectionArg.StockIDNumSpecified = True

        _ReturnValue = lc_StockCardService.SetStock_StockCardsSelection(p_StockCardsSelectionArg)
        If _ReturnValue.result = False Then
            p_Result.Description = _ReturnValue.description
            GoTo vyst
        End If

        p_Result.Result = True

vyst:

        Return (p_Result)

    End Function

    ''' <summary>
    ''' Sets or clears the physical amount counted for the current inventory card and writes the
    ''' whole item back to the server. ClearAmountPhysical sets the amount to 0 and marks it unset;
    ''' any other mode stores u_AmountValue and marks it set. The cached item is changed before the
    ''' call, so it keeps the new amount even when the server rejects it.
    ''' </summary>
    Public Function SaveValue(ByVal u_SaveValueMode As enm_SaveValueMode, Optional u_AmountValue As Decimal = 0) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim p_Result As mod_Exceptions.ZalvonoException = GetDefault

        ''skontrolujeme zobrazeny objekt
        If lc_Selected_Inventory_StockCard Is Nothing OrElse
            lc_Selected_Inventory_StockCard.Name = String.Empty Then

            p_Result.Description = "Nie je vybratá skladová karta pre zadanie fyzického množstva."
            GoTo vyst
        End If

        'setnem teraz AmountPhysical..
        If u_SaveValueMode = enm_SaveValueMode.ClearAmountPhysical Then
            ' Both the flag and the amount are reset, so the server receives an item with no
            ' counted amount.
            lc_Selected_Inventory_StockCard.AmountPhysicalIsSet = False
            lc_Selected_Inventory_StockCard.AmountPhysical = 0
        Else
            lc_Selected_Inventory_StockCard.AmountPhysicalIsSet = True
            lc_Selected_Inventory_StockCard.AmountPhysical = u_AmountValue
        End If

        Dim _ReturnValue As OBERON_WebService.ResultValueOfString = Nothing
        ' The changed item object itself is sent together with the configured stock name.
        _ReturnValue = lc_StockCardService.SetStock_StockCardsInventory(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock, lc_Selected_Inventory_StockCard, 0L, False)

        'check ak to nebol vobec uskutocneny navrat z webservicu.. toto sa nikdy nestalo, fail safe
        If _ReturnValue Is Nothing Then
            ' A Nothing return, which can also come from a call error swallowed by On Error Resume
            ' Next, is reported as the service being unavailable.
            p_Result.Description = "Webová služba nie je v tejto chvíli dostupná."
            GoTo vyst
        End If

        'check tu uz je navrat z webservicu, matame sa teda v logike webservicu
        If _ReturnValue.result = False Then
            If _ReturnValue.description = String.Empty Then
                p_Result.Description = "Neznáma chyba pri aktualizovaní fyzického množstva."
            Else
                p_Result.Description = _ReturnValue.description
            End If

            GoTo vyst

        End If

        p_Result.Result = True

vyst:

        Return (p_Result)

    End Function

    ''' <summary>
    ''' Searches business partners whose filtered value contains u_Value and raises
    ''' ev_BusinessPartnerFound with a copy of the chosen partner. Reachability is checked with
    ''' GetVersion and a fresh login is done first. Zero hits show a message box and return without
    ''' Result True and without raising ev_BusinessPartnerNotFound. The stopwatch object is only
    ''' created and disposed; nothing here reads it.
    ''' </summary>
    Public Function Find_BusinessPartners_ByFilter(ByVal u_Value As String) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim lc_Result As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        Dim lc_BusinessPartner_SelectedIndex As Integer
        Dim lc_VersionInfo As OBERON_WebService.VersionInfo
        Dim lc_Exception As mod_Exceptions.ZalvonoException = Nothing
        Dim lc_Found_BusinessPartners As OBERON_WebService.ResultValueOfArrayOfBusinessPartnerWzKyX03Q
        Dim lc_Filters As OBERON_WebService.BookFilters
        Dim lc_FilterResult As Boolean = False
        ''meriame cas
        Dim lc_StopWatch As SolraVo.Basic.CodeDom.CounterWatch = Nothing

        lc_StopWatch = New SolraVo.Basic.CodeDom.CounterWatch

        ' GetVersion returning Nothing is treated as the server being unreachable; the method
        ' stops before logging in.
        lc_VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion()
        If lc_VersionInfo Is Nothing Then
            lc_Result = mod_Exceptions.Get("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne PDA nemá signál).", 0)

            GoTo vyst
        End If

        ' The version check and login go through the global engine's proxy, while the search below
        ' uses this instance's proxy; both are the same object only when this is the global
        ' engine.
        Dim lc_LoginResult As OBERON_WebService.ResultValueOfString = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

        If lc_LoginResult.result = False Then
            If lc_LoginResult.description = String.Empty Then
                lc_Result = mod_Exceptions.Get("Nepodarilo sa pripojiť k webovej službe.", 0)
            Else
                lc_Result = mod_Exceptions.Get(lc_LoginResult.description, 0)
            End If
            GoTo vyst
        Else
            lc_FilterResult = True

            lc_Filters = New OBERON_WebService.BookFilters
            With lc_Filters
                .ConditionJoinType = OBERON_WebService.Filterenm_ConditionMergeTypes.AND
                .PageIndex = 1
                ' Up to 15000 partners are requested on one page, so the whole matching set
                ' normally comes back in a single call.
                .LimitItems = 15000
                .Filters = New OBERON_WebService.FilterItem() {New OBERON_WebService.FilterItem()}
                .LimitItemsSpecified = True
                .ConditionJoinTypeSpecified = True
                .PageIndexSpecified = True
            End With

            ' FilterTypeID is never assigned, yet FilterTypeIDSpecified is True, so the field's
            ' default value is sent as the filter type.
            lc_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.Contains
            lc_Filters.Filters(0).Value1 = u_Value

            lc_Filters.Filters(0).ConditionTypeSpecified = True
            lc_Filters.Filters(0).FilterTypeIDSpecified = True
            Err.Clear()

            lc_Found_BusinessPartners = lc_StockCardService.GetBusinessPartners(lc_Filters)


            If Err.Number Then
                'ERR porucha
                Dim _error As String = Err.Description
                lc_Result = mod_Exceptions.Get("Chyba pri komunikácii s webovou službou. " &
                                               _error, 0)
                GoTo vyst
            End If

            If lc_Found_BusinessPartners Is Nothing Then
                lc_Result = mod_Exceptions.Get("Chyba pri komunikácii s webovou službou, neboli prijaté požadované údaje.", 0)
                GoTo vyst
            End If

            If lc_Found_BusinessPartners.result = False Then
                lc_Result = mod_Exceptions.Get("Chyba pri vyhľadaní obchodného partnera." &
                                               lc_Found_BusinessPartners.description, 0)
                GoTo vyst
            End If

            If lc_Found_BusinessPartners.data Is Nothing Then
                lc_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby, chybný objekt 'Data'.", 0)
                GoTo vyst
            End If

            ' No match is shown to the user directly with a message box instead of through an
            ' event.
            If lc_Found_BusinessPartners.data.Length = 0 Then
                Dim m_Message As String = "Pre hľadaný názov " & u_Value & " sa nenašiel žiadny výsledok."
                MsgBox(m_Message, MsgBoxStyle.Critical, "Obchodný partner")
                GoTo vyst
            End If

            lc_BusinessPartner_SelectedIndex = 0


            ' With several matches, the names are listed in the order of data, and the dialog's
            ' selected index is used directly as the index into data.
            If lc_Found_BusinessPartners.data.Length > 1 Then
                ''vypisat moznosti
                prp_BusinessPartner_List = New List(Of String)
                For lc_StockCardIndex As Integer = 0 To lc_Found_BusinessPartners.data.Length - 1

                    prp_BusinessPartner_List.Add(lc_Found_BusinessPartners.data(lc_StockCardIndex).Name)
                Next
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Dim _stockCard_Select = New frm_BusinessPartner_Select()
                System.Windows.Forms.Cursor.Current = Cursors.Default
                _stockCard_Select.ShowDialog()

                lc_BusinessPartner_SelectedIndex = _stockCard_Select.cmb_SelectedItemIndex
                lc_Selected_BusinessPartner = lc_Found_BusinessPartners.data(lc_BusinessPartner_SelectedIndex)
            Else
                If lc_Found_BusinessPartners.data.Length = 1 Then
                    lc_Selected_BusinessPartner = lc_Found_BusinessPartners.data(lc_BusinessPartner_SelectedIndex)

                Else
                    lc_Selected_BusinessPartner = lc_Found_BusinessPartners.data(lc_BusinessPartner_SelectedIndex)

                End If
            End If

            ' Only these fields are copied to the BusinessPartner raised through the event; the
            ' service object stays in lc_Selected_BusinessPartner.
            Dim lc_BusinessPartner_Copy As New OBERONSaleEngine.BusinessPartner
            With lc_BusinessPartner_Copy
                .IDNum = lc_Selected_BusinessPartner.IDNum
                .Name = lc_Selected_BusinessPartner.Name
                .Ulica = lc_Selected_BusinessPartner.Address.Street
                .Obec = lc_Selected_BusinessPartner.Address.City
                .Psc = lc_Selected_BusinessPartner.Address.PostalCode
                .ICO = lc_Selected_BusinessPartner.IdentificationNumber
                .DIC = lc_Selected_BusinessPartner.IdentificationNumberTax
                .ICDPH = lc_Selected_BusinessPartner.IdentificationNumberVat
                .Stat = lc_Selected_BusinessPartner.Address.City
                .Telefon = lc_Selected_BusinessPartner.PhoneNumber
                .Kontakt = lc_Selected_BusinessPartner.Contact
                .Email = lc_Selected_BusinessPartner.Email
                .Web = lc_Selected_BusinessPartner.WebPage
                .CenaPredaj = lc_Selected_BusinessPartner.LSPriceLevel

            End With
            on_ev_BusinessPartnerFound(lc_BusinessPartner_Copy)
            lc_Result.Result = True
        End If

vyst:
        If lc_StopWatch IsNot Nothing Then lc_StopWatch.Dispose() : lc_StopWatch = Nothing
        Return (lc_Result)
    End Function

    ''' <summary>
    ''' Loads the order list filtered by the configured day range and company branch, adds one
    ''' cls_Order per order to u_Order_Collection, and raises ev_OrdersFound with it. It also
    ''' appends every stock from the server to the configured stock list. An empty server result
    ''' shows a message box and returns without Result True; a list left empty only by the
    ''' completed-order filter still raises the event and sets Result True.
    ''' </summary>
    Public Function Get_Orders_Details_ByFilter(ByVal u_Value As String, ByVal u_Order_Collection As OrderIssued) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim lc_Result As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        Dim lc_Filter_SelectedIndex As Integer
        Dim lc_LoginResult As OBERON_WebService.ResultValueOfString
        Dim lc_Found_StockName As OBERON_WebService.ResultValueOfArrayOfStockWzKyX03Q
        Dim lc_VersionInfo As OBERON_WebService.VersionInfo
        Dim lc_Exception As mod_Exceptions.ZalvonoException = Nothing
        Dim lc_Filters As OBERON_WebService.BookFilters
        Dim lc_FilterResult As Boolean = False
        ''meriame cas
        Dim lc_StopWatch As SolraVo.Basic.CodeDom.CounterWatch = Nothing

        Dim lc_Order_Collection As OrderIssued
        Dim lc_Orders As OBERON_WebService.ResultValueOfArrayOfStockOrderWzKyX03Q
        Dim l_StockName As AppConfiguration.cls_OBERON_Stocks.cls_OBERON_Stock

        lc_Orders = New OBERON_WebService.ResultValueOfArrayOfStockOrderWzKyX03Q
        lc_FilterSettings = New OBERON_WebService.ResultValueOfBookFilterSettingsWzKyX03Q

        lc_StopWatch = New SolraVo.Basic.CodeDom.CounterWatch

        ''testneme verziu
        lc_VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion()
        If lc_VersionInfo Is Nothing Then
            lc_Result = mod_Exceptions.Get("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne PDA nemá signál).", 0)

            GoTo vyst
        End If

        lc_LoginResult = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)
        If lc_LoginResult.result = False Then
            If lc_LoginResult.description = String.Empty Then
                lc_Result = mod_Exceptions.Get("Nepodarilo sa pripojiť k webovej službe.", 0)
            Else
                lc_Result = mod_Exceptions.Get(lc_LoginResult.description, 0)
            End If
            GoTo vyst
        Else
            ' Filter settings are fetched for the OrdersIssued book type, and the filter IDs below
            ' are found by their texts in that list.
            lc_FilterSettings = lc_StockCardService.GetFilterSettings(OBERON_WebService.enm_BookTypes.OrdersIssued, True, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock)

            lc_Filters = New OBERON_WebService.BookFilters
            With lc_Filters
                .ConditionJoinType = OBERON_WebService.Filterenm_ConditionMergeTypes.AND
                .PageIndex = 1
                .LimitItems = 10000
                ' Two filter items are prepared: item 0 for the day range and item 1 for the
                ' branch. The items are joined with AND, and an item left with its Specified flags
                ' False adds no condition.
                .Filters = New OBERON_WebService.FilterItem() {New OBERON_WebService.FilterItem(), New OBERON_WebService.FilterItem()}
                .LimitItemsSpecified = True
                .ConditionJoinTypeSpecified = True
                .PageIndexSpecified = True
            End With

            lc_Filters.Filters(0).ConditionType = OBERON_WebService.enm_ConditionTypes.None

            'Vyhľadám si filter, ktorý chcem použiť. Chcem aby web servis, vrátil objednávky len z posledných 31 dní
            lc_Filter_SelectedIndex = -1
            ' The day-range filter is looked up by its exact text "Posledných počet dní";
            ' lc_Filter_SelectedIndex stays -1 when the server has no such filter.
            For lc_Index As Integer = 0 To lc_FilterSettings.data.FilterTypes.Length - 1
                If lc_FilterSettings.data.FilterTypes(lc_Index).Text = "Posledných počet dní" Then
                    lc_Filter_SelectedIndex = lc_Index
                    Exit For
                End If
            Next

            ' OrdersShowDate -1 sends the filter item with its Specified flags False, so no day
            ' range applies. The values 155, 31, 7 and 1 send that number of days as Value1. Any
            ' other value leaves item 0 unset.
            If MAIN.pb_AppEngine.AppConfiguration.Communication.OrdersShowDate = -1 Then
                lc_Filters.Filters(0).Value1 = ""
                lc_Filters.Filters(0).ConditionTypeSpecified = False
                lc_Filters.Filters(0).FilterTypeIDSpecified = False
                lc_Filters.Filters(0).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_Filter_SelectedIndex).ID

            ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.OrdersShowDate = 155 Then
                lc_Filters.Filters(0).Value1 = "155"
                lc_Filters.Filters(0).ConditionTypeSpecified = True
                lc_Filters.Filters(0).FilterTypeIDSpecified = True
                lc_Filters.Filters(0).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_Filter_SelectedIndex).ID

            ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.OrdersShowDate = 31 Then
                lc_Filters.Filters(0).Value1 = "31"
                lc_Filters.Filters(0).ConditionTypeSpecified = True
                lc_Filters.Filters(0).FilterTypeIDSpecified = True
                lc_Filters.Filters(0).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_Filter_SelectedIndex).ID
            ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.OrdersShowDate = 7 Then
                lc_Filters.Filters(0).Value1 = "7"
                lc_Filters.Filters(0).ConditionTypeSpecified = True
                lc_Filters.Filters(0).FilterTypeIDSpecified = True
                lc_Filters.Filters(0).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_Filter_SelectedIndex).ID
            ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.OrdersShowDate = 1 Then
                lc_Filters.Filters(0).Value1 = "1"
                lc_Filters.Filters(0).ConditionTypeSpecified = True
                lc_Filters.Filters(0).FilterTypeIDSpecified = True
                lc_Filters.Filters(0).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_Filter_SelectedIndex).ID
            End If


            'Vyhľadám si filter, ktorý chcem použiť. Chcem aby web servis, vrátil objednávky len značke prevádzky, označ. používateľom v Stocks
            lc_Filter_SelectedIndex = -1
            ' The branch filter is looked up by the text "Prevádzka" in the same settings list.
            For lc_Index As Integer = 0 To lc_FilterSettings.data.FilterTypes.Length - 1
                If lc_FilterSettings.data.FilterTypes(lc_Index).Text = "Prevádzka" Then
                    lc_Filter_SelectedIndex = lc_Index
                    Exit For
                End If
            Next

            'Nastav filter pre pobočku
            If lc_Filter_SelectedIndex = -1 Then
                'Filter pre pobočku sa nepodarilo nájsť, nebudem ho použ.
            Else
                ' No branch condition is added when the configured branch is empty or "Všetky";
                ' any other value must equal the order's branch exactly (IsEqual).
                If MAIN.pb_AppEngine.AppConfiguration.Communication.CompanyBranch = String.Empty Then
                    'prazdne tlacidlo? to je zle, neskor toto moze byt volitelne! 
                ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.CompanyBranch = "Všetky" Then
                    'Všetky znamená pre všetky pobočky, takže filter nepoužijem
                Else

                    lc_Filters.Filters(1).ConditionType = OBERON_WebService.enm_ConditionTypes.IsEqual
                    lc_Filters.Filters(1).Value1 = MAIN.pb_AppEngine.AppConfiguration.Communication.CompanyBranch
                    lc_Filters.Filters(1).ConditionTypeSpecified = True
                    lc_Filters.Filters(1).FilterTypeIDSpecified = True
                    lc_Filters.Filters(1).FilterTypeID = lc_FilterSettings.data.FilterTypes(lc_Filter_SelectedIndex).ID
                End If
            End If


            Err.Clear()
            ' The request goes to GetStock_OrdersReceived with at most 10000 orders from page 1.
            lc_Orders = lc_StockCardService.GetStock_OrdersReceived(lc_Filters)

            If Err.Number Then
                'ERR porucha
                Dim _error As String = Err.Description
                lc_Result = mod_Exceptions.Get("Chyba pri komunikácii s webovou službou. " &
                                               _error, 0)
                GoTo vyst
            End If

            If lc_Orders Is Nothing Then
                lc_Result = mod_Exceptions.Get("Chyba pri komunikácii s webovou službou, neboli prijaté požadované údaje.", 0)
                GoTo vyst
            End If

            If lc_Orders.result = False Then
                lc_Result = mod_Exceptions.Get("Chyba pri vyhľadaní zoznamu objednávok." &
                                               lc_Orders.description, 0)
                GoTo vyst
            End If

            If lc_Orders.data Is Nothing Then
                lc_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby, chybný objekt 'Data'.", 0)
                GoTo vyst
            End If

            ' An empty server list ends here with a message box, so the OrdersNotFound branch just
            ' below is not reached from this path.
            If lc_Orders.data.Length = 0 Then
                Dim m_Message As String = "Podľa zadaného filtra '" & MAIN.pb_AppEngine.AppConfiguration.Communication.OrdersShowText & "' sa nenašli žiadne objednávky."
                MsgBox(m_Message, MsgBoxStyle.Critical, "Vyskladnenie dokladu")
                GoTo vyst
            End If

            If lc_Orders.data.Length = 0 Then
                on_ev_OrdersNotFound("Zoznam objednávok je prázdny.")
            Else

                lc_Order_Collection = u_Order_Collection

                For lc_StockCardIndex As Integer = 0 To lc_Orders.data.Length - 1
                    Dim lc_Order_Copy As New cls_Order
                    ' With ShowCompletedOrders off, orders whose OrderState is "Vybavená" are
                    ' skipped and never added to the collection.
                    If MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCompletedOrders = False Then
                        If lc_Orders.data(lc_StockCardIndex).OrderState = "Vybavená" Then
                            Continue For

                        End If
                    End If

                    Dim lc_UserString_DateFormat As String = "dd/MM/yyyy"
                    With lc_Orders.data(lc_StockCardIndex)
                        lc_Order_Copy.Document_Number = .Number
                        lc_Order_Copy.Document_State = .OrderState
                        lc_Order_Copy.Price_Total = .Prices.PriceTotal
                        lc_Order_Copy.IDNum = .IDNum
                        lc_Order_Copy.IDNum_Specified = .IDNumSpecified
                        lc_Order_Copy.Document_State = .OrderState
                        lc_Order_Copy.Date_Delivery = .DateDelivery
                        ' Remove(10, 9) keeps the first 10 characters and drops the next 9, so the
                        ' delivery date string must be at least 19 characters long; a 19-character
                        ' value keeps only its first 10.
                        lc_Order_Copy.Date_Delivery = lc_Order_Copy.Date_Delivery.Remove(10, 9)
                        lc_Order_Copy.Date_Document = .DateEvidence
                        lc_Order_Copy.BusinessPartner_Name = .BusinessPartner.Name
                        lc_Order_Copy.BusinessPartner_City = .BusinessPartner.Address.City
                        lc_Order_Copy.BusinessPartner_PSC = .BusinessPartner.Address.PostalCode
                        lc_Order_Copy.BusinessPartner_Street = .BusinessPartner.Address.Street
                        lc_Order_Copy.BusinessPartner_IdentificationNumber = .BusinessPartner.IdentificationNumber
                        lc_Order_Copy.BusinessPartner_IdentificationNumberTax = .BusinessPartner.IdentificationNumberTax
                        lc_Order_Copy.BusinessPartner_IdentificationNumberVat = .BusinessPartner.IdentificationNumberVat
                        lc_Order_Copy.BusinessPartner_Branch = .BusinessPartner.BranchName

                    End With

                    lc_Order_Collection.Add(lc_Order_Copy)
                Next

                ' The stock list is fetched through the global engine's proxy, and every stock is
                ' appended as a new entry; the configured list is not cleared here, so each call
                ' adds all stocks again.
                Dim lc_Stocks As New OBERON_WebService.ResultValueOfArrayOfStockWzKyX03Q
                lc_Stocks = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetStock_Stocks

                If lc_Stocks.data.Length = 0 Then
                    GoTo vyst
                Else
                    For lc_index As Integer = 0 To lc_Stocks.data.Length - 1
                        l_StockName = New AppConfiguration.cls_OBERON_Stocks.cls_OBERON_Stock

                        l_StockName.IDNum = lc_Stocks.data(lc_index).IDNum
                        l_StockName.Name = lc_Stocks.data(lc_index).Name


                        MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Add(l_StockName)
                    Next
                End If
                ' The collection can be empty here when every order was skipped as completed; the
                ' user is told, yet the event is still raised and Result is set to True.
                If lc_Order_Collection.Count = 0 Then
                    'nenašli sa žiadne objednávky
                    Dim m_Message As String = "Podľa zadaného filtra '" & MAIN.pb_AppEngine.AppConfiguration.Communication.OrdersShowText & "' sa nenašli žiadne objednávky."
                    MsgBox(m_Message, MsgBoxStyle.Critical, "Vyskladnenie dokladu")
                End If

                on_ev_OrdersFound(lc_Order_Collection)
                lc_Result.Result = True

            End If
        End If
vyst:
        If lc_StopWatch IsNot Nothing Then lc_StopWatch.Dispose() : lc_StopWatch = Nothing
        Return (lc_Result)
    End Function

    ''' <summary>
    ''' Fills u_Order with the header and all items of one order, fetched by IDNum. When ShowCRCode
    ''' is on, it also looks up each item's cash register code and sorts the items by that code.
    ''' Failures return a message before u_Order is touched.
    ''' </summary>
    Public Function Get_OrderInfo(ByVal u_Order_IDNum As Decimal, ByVal u_Order As cls_Order) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Dim lc_Result As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        Dim lc_LoginResult As OBERON_WebService.ResultValueOfString
        Dim lc_VersionInfo As OBERON_WebService.VersionInfo
        Dim lc_Exception As mod_Exceptions.ZalvonoException = Nothing
        Dim lc_FilterResult As Boolean = False
        ''meriame cas
        Dim lc_StopWatch As SolraVo.Basic.CodeDom.CounterWatch = Nothing

        Dim lc_Order As cls_Order
        Dim lc_OrderItem As cls_Order_Item
        Dim lc_Order_Receive As OBERON_WebService.ResultValueOfStockOrderWzKyX03Q
        Dim lc_TimeOut_Default As Integer

        lc_Order_Receive = New OBERON_WebService.ResultValueOfStockOrderWzKyX03Q

        lc_StopWatch = New SolraVo.Basic.CodeDom.CounterWatch

        ''testneme verziu
        lc_VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion()
        If lc_VersionInfo Is Nothing Then
            lc_Result = mod_Exceptions.Get("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne PDA nemá signál).", 0)

            GoTo vyst
        End If

        lc_LoginResult = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)
        If lc_LoginResult.result = False Then
            If lc_LoginResult.description = String.Empty Then
                lc_Result = mod_Exceptions.Get("Nepodarilo sa pripojiť k webovej službe.", 0)
            Else
                lc_Result = mod_Exceptions.Get(lc_LoginResult.description, 0)
            End If
            GoTo vyst
        Else
            Err.Clear()
            ' The proxy timeout is saved, set to 25000 for this one call, then restored. Because
            ' of On Error Resume Next, the restore line still runs when the call fails, so later
            ' calls keep the earlier timeout.
            lc_TimeOut_Default = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout
            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = 25000
            lc_Order_Receive = lc_StockCardService.GetStock_OrderReceivedInfo(CLng(u_Order_IDNum), True, True, True)
            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = lc_TimeOut_Default
            If Err.Number Then
                'ERROR porucha
                Dim _error As String = Err.Description
                lc_Result = mod_Exceptions.Get("Chyba pri komunikácii s webovou službou. " &
                                               _error, 0)
                GoTo vyst
            End If

            If lc_Order_Receive Is Nothing Then
                lc_Result = mod_Exceptions.Get("Chyba pri komunikácii s webovou službou, neboli prijaté požadované údaje.", 0)
                GoTo vyst
            End If

            If lc_Order_Receive.result = False Then
                lc_Result = mod_Exceptions.Get("Chyba pri vyhľadaní zoznamu objednávok." &
                                               lc_Order_Receive.description, 0)
                GoTo vyst
            End If

            If lc_Order_Receive.data Is Nothing Then
                lc_Result = mod_Exceptions.Get("Chyba pri volaní webovej služby, chybný objekt 'Data'.", 0)
                GoTo vyst
            End If


            lc_Order = u_Order
            With lc_Order_Receive.data
                lc_Order.Document_Number = .Number
                lc_Order.Document_State = .OrderState
                lc_Order.Price_Total = .Prices.PriceTotal
                lc_Order.IDNum = .IDNum
                lc_Order.IDNum_Specified = .IDNumSpecified
                lc_Order.Document_State = .OrderState
                lc_Order.Date_Delivery = .DateDelivery
                lc_Order.Date_Document = .DateEvidence
                lc_Order.BusinessPartner_Name = .BusinessPartner.Name
                lc_Order.BusinessPartner_City = .BusinessPartner.Address.City
                lc_Order.BusinessPartner_PSC = .BusinessPartner.Address.PostalCode
                lc_Order.BusinessPartner_Street = .BusinessPartner.Address.Street
                lc_Order.BusinessPartner_IdentificationNumber = .BusinessPartner.IdentificationNumber
                lc_Order.BusinessPartner_IdentificationNumberTax = .BusinessPartner.IdentificationNumberTax
                lc_Order.BusinessPartner_IdentificationNumberVat = .BusinessPartner.IdentificationNumberVat
                lc_Order.BusinessPartner_Branch = .BusinessPartner.BranchName
                lc_Order.Document_Classification = .Document_Classification
            End With

            For lc_StockCardIndex As Integer = 0 To lc_Order_Receive.data.Items.Length - 1
                lc_OrderItem = New cls_Order_Item

                With lc_Order_Receive.data.Items(lc_StockCardIndex)
                    lc_OrderItem.IDNum = .IDNum
                    lc_OrderItem.IDNum_Stock = .IDNum_Stock
                    lc_OrderItem.IDNum_StockCard = .IDNum_StockCard
                    lc_OrderItem.Amount = .Amount
                    lc_OrderItem.Amount_Delivered = .AmountDelivered
                    lc_OrderItem.AmountSpecified = .AmountSpecified
                    lc_OrderItem.Discount = .DiscountPercent
                    lc_OrderItem.Name = .Name

                    ' Each item needs its own card lookup by number, one extra service call per
                    ' item. Each lookup also replaces lc_Selected_Inventory_StockCard and
                    ' m_StockCardList_Inventory. When a lookup fails, dc keeps its defaults and
                    ' the item gets an empty cash register code.
                    If MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCRCode Then
                        Dim dc As New OBERONSaleEngine.StockCard

                        MAIN.pb_AppEngine.OBERONSaleEngine.GetStock_StockCard_Inventory(.Number, 0, "Číslo", dc)

                        lc_OrderItem.CashRegisterCode = dc.CashRegisterCode
                    End If


                    lc_OrderItem.Unit = .Unit
                    lc_OrderItem.Number = .Number
                    lc_OrderItem.PriceWithVATUnit = .PriceWithVATUnit
                    lc_OrderItem.VATRate = .VatRate
                    lc_OrderItem.NameWithCashRegisterCode = String.Empty
                End With

                lc_Order.Add(lc_OrderItem)
            Next

            ' Sorting happens only after all items are added and only when the cash register codes
            ' were fetched above; it compares the code strings with CompareTo.
            If MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCRCode Then
                lc_Order.lc_Order_Items.Sort(Function(x As cls_Order_Item, y As cls_Order_Item) x.CashRegisterCode.CompareTo(y.CashRegisterCode))
            End If

            lc_Result.Result = True

        End If
vyst:
        If lc_StopWatch IsNot Nothing Then lc_StopWatch.Dispose() : lc_StopWatch = Nothing
        Return (lc_Result)
    End Function

#End Region

#Region "CLASSES"

    ''' <summary>
    ''' Plain data holder that the search methods fill from service objects, so callers see one
    ''' shape for plain and inventory cards. Fields the copying code never sets, such as StockName,
    ''' Location or AmountDifference, keep their defaults. The formatting methods below read
    ''' configuration and the global engine, not only these fields.
    ''' </summary>
    Class StockCard
        Public IDNum As Long
        Public Stock_IDNum As Long

        Public StockName As Long
        Public CardNumber As String
        Public Name As String
        Public CatalogNumber As String
        Public CashRegisterCode As String
        Public Unit As String
        Public Unit_Calculation As Boolean
        Public Unit_Outcome As String
        Public Unit_Outcome_Coefficient As Double
        Public Unit_Income As String
        Public Unit_Income_Coefficient As Double
        Public BarCode As String
        Public StockGroup As String
        Public ProductGroup As String
        Public Location As String
        Public StockCardAmount_Actual As Decimal
        Public AmountEvidence As Decimal
        Public AmountPhysicalIsSet As Boolean
        Public AmountPhysicalPrevious As Decimal
        Public AmountPhysical As Decimal
        Public AmountDifference As Decimal
        Public Description As String

        Public VAT_Rate As Double

        Public Price_WithVAT_1 As Decimal
        Public Price_WithVAT_2 As Decimal
        Public Price_WithVAT_3 As Decimal
        Public Price_WithVAT_4 As Decimal
        Public AmountIsSet As Boolean
        Public AmountEvidencedShow As Boolean
        Public PriceInActionWithVAT As Decimal
        Public PriceInActionText As String
        Public PriceLastPurchase As Decimal
        Public PriceLastPurchaseSpecified As Boolean
        Public PriceSupply As Decimal
        Public PriceSupplySpecified As Boolean

        Public IsStockCardSelected As Boolean


        Public Weight As Decimal

        ''' <summary>
        ''' Set only by GetPrice_Inventory when an action price exists, so the descriptions show the
        ''' original price line only if GetPrice_Inventory was called first on the same instance.
        ''' </summary>
        Private lc_PriceInActionIsSet As Boolean = False
        Private lc_InventoryItem As OBERON_WebService.StockCardInventoryItem

        ''' <summary>
        ''' Builds a multi-line CRLF text: number and name, then optional description and barcode
        ''' lines, the original price at the configured level when an action price applies, the
        ''' actual amount, and the marked status. Lines for empty Description or BarCode are left
        ''' out.
        ''' </summary>
        Public Function GetDescription_PriceChecker() As String
            On Error Resume Next
            Dim m_StringBuilder As New System.Text.StringBuilder

            With m_StringBuilder
                .Append(Me.CardNumber & " - " & Me.Name)


                If Me.Description <> String.Empty Then
                    .Append(ChrW(13) + ChrW(10))
                    .Append("Popis: " & Me.Description)
                End If

                If Me.BarCode <> String.Empty Then
                    .Append(ChrW(13) + ChrW(10))
                    .Append("Čiarový kód: " & Me.BarCode)
                End If

                If lc_PriceInActionIsSet Then
                    .Append(ChrW(13) + ChrW(10))
                    If MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 1 Then
                        .Append("Pôvodná predajná cena: " & CType(Me.Price_WithVAT_1, String) & " €")
                    ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 2 Then
                        .Append("Pôvodná predajná cena: " & CType(Me.Price_WithVAT_2, String) & " €")
                    ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 3 Then
                        .Append("Pôvodná predajná cena: " & CType(Me.Price_WithVAT_3, String) & " €")
                    ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 4 Then
                        .Append("Pôvodná predajná cena: " & CType(Me.Price_WithVAT_4, String) & " €")
                    End If
                End If

                ' The actual amount is shown only when the last inventory search on the global
                ' engine allowed it; otherwise "-" is shown followed by the unit.
                If MAIN.pb_AppEngine.OBERONSaleEngine.m_StockCardList_Inventory.data.AmountEvidenceShow = True Then
                    .Append(ChrW(13) + ChrW(10))
                    .Append("Aktuálne množstvo: " & CType(Me.StockCardAmount_Actual, String))
                    .Append(" ")
                    .Append(Me.Unit)
                Else
                    .Append(ChrW(13) + ChrW(10))
                    .Append("Aktuálne množstvo: " & "-")
                    .Append(" ")
                    .Append(Me.Unit)
                End If
                .Append(ChrW(13) + ChrW(10))
                .Append("Status: ")
                If Me.IsStockCardSelected = True Then
                    .Append("Označená")
                Else
                    .Append("Neoznačená")
                End If



            End With

            Return (m_StringBuilder.ToString)

        End Function

        ''' <summary>
        ''' Same layout as GetDescription_PriceChecker without the status line; it shows
        ''' AmountEvidence instead of the actual amount, and adds no amount line at all when the
        ''' service hides amounts.
        ''' </summary>
        Public Function GetDescription_Inventory() As String
            On Error Resume Next
            Dim m_StringBuilder As New System.Text.StringBuilder
            With m_StringBuilder
                If Me.Name.Length > 10 Then
                End If

                .Append(Me.CardNumber & " - " & Me.Name)


                If Me.Description <> String.Empty Then
                    .Append(ChrW(13) + ChrW(10))
                    .Append("Popis: " & Me.Description)
                End If

                If Me.BarCode <> String.Empty Then
                    .Append(ChrW(13) + ChrW(10))
                    .Append("Čiarový kód: " & Me.BarCode)
                End If

                If lc_PriceInActionIsSet Then
                    .Append(ChrW(13) + ChrW(10))
                    If MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 1 Then
                        .Append("Pôvodná predajná cena: " & CType(Me.Price_WithVAT_1, String) & " €")
                    ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 2 Then
                        .Append("Pôvodná predajná cena: " & CType(Me.Price_WithVAT_2, String) & " €")
                    ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 3 Then
                        .Append("Pôvodná predajná cena: " & CType(Me.Price_WithVAT_3, String) & " €")
                    ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 4 Then
                        .Append("Pôvodná predajná cena: " & CType(Me.Price_WithVAT_4, String) & " €")
                    End If
                End If

                If MAIN.pb_AppEngine.OBERONSaleEngine.m_StockCardList_Inventory.data.AmountEvidenceShow = True Then
                    .Append(ChrW(13) + ChrW(10))
                    .Append("Inventúrne množstvo: " & CType(Me.AmountEvidence, String))
                    .Append(" ")
                    .Append(Me.Unit)
                End If
            End With

            Return (m_StringBuilder.ToString)

        End Function

        ''' <summary>
        ''' Returns the price to display with " €". A nonzero action price wins and sets
        ''' lc_PriceInActionIsSet; otherwise the price at Price_Level 1 to 4 is used. Values go
        ''' through Single and print in the current culture, so 3.49 at level 2 gives "3.49 €" or
        ''' "3,49 €". Any other level gives only " €".
        ''' </summary>
        Public Function GetPrice_Inventory() As String
            On Error Resume Next
            Dim m_StringBuilder As New System.Text.StringBuilder
            If Me.PriceInActionWithVAT <> 0 Then
                lc_PriceInActionIsSet = True
                m_StringBuilder.Append(CType(Me.PriceInActionWithVAT, Single))
            Else
                If MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 1 Then
                    m_StringBuilder.Append(CType(Me.Price_WithVAT_1, Single))
                ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 2 Then
                    m_StringBuilder.Append(CType(Me.Price_WithVAT_2, Single))
                ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 3 Then
                    m_StringBuilder.Append(CType(Me.Price_WithVAT_3, Single))
                ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 4 Then
                    m_StringBuilder.Append(CType(Me.Price_WithVAT_4, Single))
                End If
            End If

            m_StringBuilder.Append(" €")

            Return (m_StringBuilder.ToString)

        End Function

        ''' <summary>
        ''' The physical amount goes through Single and a string before the implicit conversion back
        ''' to Decimal, so only about 7 significant digits survive, for example 1234567.89 comes
        ''' back close to 1234568.
        ''' </summary>
        Public Function GetAmount_Ph_Inventory() As Decimal
            On Error Resume Next
            Dim m_StringBuilder As New System.Text.StringBuilder
            m_StringBuilder.Append(CType(Me.AmountPhysical, Single))
            Return (m_StringBuilder.ToString)

        End Function

        Public Function Get_Unit_Inventory() As String
            On Error Resume Next
            Dim m_StringBuilder As New System.Text.StringBuilder
            With m_StringBuilder
                .Append((Me.Unit))
            End With

            Return (m_StringBuilder.ToString)

        End Function

        ''' <summary>
        ''' Stores the item reference only; since no return value is assigned, the function returns
        ''' False, the Boolean default.
        ''' </summary>
        Public Function FromStockCardInventoryItem(ByVal u_InventoryItem As OBERON_WebService.StockCardInventoryItem) As Boolean
            lc_InventoryItem = u_InventoryItem
        End Function

    End Class

    ''' <summary>
    ''' Data holder for the partner raised by ev_BusinessPartnerFound. CenaPredaj carries the
    ''' partner's LSPriceLevel as a Byte, and Dispose only sets a flag because no resources are
    ''' held.
    ''' </summary>
    Public Class BusinessPartner
        Implements IDisposable

        Public IDNum As Long
        Public Name As String
        Public Ulica As String
        Public Obec As String
        Public Psc As String
        Public ICO As String
        Public DIC As String
        Public ICDPH As String
        Public Stat As String
        Public Telefon As String
        Public Kontakt As String
        Public Email As String
        Public Web As String
        Public CenaPredaj As Byte

        Private disposedValue As Boolean = False        ' To detect redundant calls

        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Configuration helpers that each point the global proxy at the configured URL, log in, and
    ''' fetch one kind of data for setup screens. The result is returned through a ByRef parameter,
    ''' with Result True only when both the login and the fetch succeed.
    ''' </summary>
    Class cls_Common_Functions

#Region "DECLARATION"

        ''' <summary>
        ''' Kept from the constructor; the methods below use MAIN.pb_AppEngine.OBERONSaleEngine
        ''' instead of this reference.
        ''' </summary>
        Private lc_OBERONSaleEngine As OBERONSaleEngine

#End Region

#Region "LIFETIME"

        Public Sub New(ByVal u_OBERONSaleEngine As OBERONSaleEngine)
            lc_OBERONSaleEngine = u_OBERONSaleEngine
        End Sub

#End Region

#Region "PUBLIC METHODS"

        ''' <summary>
        ''' The URL is set before the login, so a changed configuration takes effect on this call.
        ''' On a login failure the login description is returned; on a fetch failure the fetch
        ''' description is returned, and urf_Stock_List still holds the failed result.
        ''' </summary>
        Public Function Get_Stock_List(ByRef urf_Stock_List As OBERON_WebService.ResultValueOfArrayOfStockOrStockGroupWzKyX03Q) As mod_Exceptions.ZalvonoException
            On Error Resume Next

            Dim lc_Result = mod_Exceptions.GetDefault
            Dim lc_Exception As mod_Exceptions.ZalvonoException = Nothing

            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL

            Dim _Return As OBERON_WebService.ResultValueOfString = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

            If _Return IsNot Nothing AndAlso _Return.result = True Then

                urf_Stock_List = New OBERON_WebService.ResultValueOfArrayOfStockOrStockGroupWzKyX03Q
                urf_Stock_List = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetStock_StockOrStockGroups()

                If urf_Stock_List.result = False Then
                    lc_Result.Description = urf_Stock_List.description
                    GoTo vyst
                End If
            Else
                lc_Result.Description = _Return.description
                GoTo vyst
            End If

            lc_Result.Result = True
vyst:

            Return lc_Result

        End Function

        ''' <summary>
        ''' Same login-then-fetch sequence as Get_Stock_List, for the XML communication settings.
        ''' </summary>
        Public Function Get_XMLCommunication(ByRef urf_XML_List As OBERON_WebService.ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q) As mod_Exceptions.ZalvonoException
            On Error Resume Next

            Dim lc_Result = mod_Exceptions.GetDefault
            Dim lc_Exception As mod_Exceptions.ZalvonoException = Nothing

            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL

            Dim _Return As OBERON_WebService.ResultValueOfString = MAIN.pb_AppEngine.OBERONSaleEngine.lc_StockCardService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

            If _Return IsNot Nothing AndAlso _Return.result = True Then

                urf_XML_List = New OBERON_WebService.ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q
                urf_XML_List = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetXMLCommunicationSettings()

                If urf_XML_List.result = False Then
                    lc_Result.Description = urf_XML_List.description
                    GoTo vyst
                End If
            Else
                lc_Result.Description = _Return.description
                GoTo vyst
            End If

            lc_Result.Result = True
vyst:

            Return lc_Result

        End Function

        ''' <summary>
        ''' Same login-then-fetch sequence, returning the company information result through
        ''' urf_CompanyInfo.
        ''' </summary>
        Public Function Get_CompanyInfo(ByRef urf_CompanyInfo As OBERON_WebService.ResultValueOfCompanyInfoWzKyX03Q) As mod_Exceptions.ZalvonoException
            On Error Resume Next

            Dim lc_Result = mod_Exceptions.GetDefault
            Dim lc_Exception As mod_Exceptions.ZalvonoException = Nothing

            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL

            Dim _Return As OBERON_WebService.ResultValueOfString = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

            If _Return IsNot Nothing AndAlso _Return.result = True Then

                urf_CompanyInfo = New OBERON_WebService.ResultValueOfCompanyInfoWzKyX03Q

                urf_CompanyInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetCompanyInfo()

                If urf_CompanyInfo.result = False Then
                    lc_Result.Description = urf_CompanyInfo.description
                    GoTo vyst
                End If
            Else
                lc_Result.Description = _Return.description
                GoTo vyst
            End If

            lc_Result.Result = True
vyst:

            Return lc_Result

        End Function

        ''' <summary>
        ''' Same sequence, but only the data part of the result is handed back, and only when the
        ''' fetch succeeded; on failure urf_MovementDocument_TypesData is left as the caller passed
        ''' it.
        ''' </summary>
        Public Function Get_MovementDocument_Types_List(ByVal u_MovementDocument_Types_Args As OBERON_WebService.MovementDocument_Types_Args, ByRef urf_MovementDocument_TypesData As OBERON_WebService.MovementDocument_TypeData) As mod_Exceptions.ZalvonoException
            On Error Resume Next

            Dim lc_Result = mod_Exceptions.GetDefault
            Dim lc_Exception As mod_Exceptions.ZalvonoException = Nothing

            Dim m_Result As OBERON_WebService.ResultValueOfMovementDocument_TypeDataWzKyX03Q = Nothing

            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL

            Dim _Return As OBERON_WebService.ResultValueOfString = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

            If Not _Return Is Nothing AndAlso _Return.result = True Then

                m_Result = New OBERON_WebService.ResultValueOfMovementDocument_TypeDataWzKyX03Q

                m_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetShared_MovementDocument_Types(u_MovementDocument_Types_Args)

                If m_Result.result = False Then
                    lc_Result.Description = m_Result.description
                    GoTo vyst
                End If
            Else
                lc_Result.Description = _Return.description
                GoTo vyst
            End If

            urf_MovementDocument_TypesData = m_Result.data

            lc_Result.Result = True
vyst:

            Return lc_Result

        End Function

        ''' <summary>
        ''' Same login-then-fetch sequence for the company branch list, whose names the order filter
        ''' compares against the configured CompanyBranch.
        ''' </summary>
        Public Function Get_CompanyBranches(ByRef urf_BranchList As OBERON_WebService.ResultValueOfArrayOfCompanyBranchWzKyX03Q) As mod_Exceptions.ZalvonoException
            On Error Resume Next

            Dim lc_Result = mod_Exceptions.GetDefault
            Dim lc_Exception As mod_Exceptions.ZalvonoException = Nothing

            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL

            Dim _Return As OBERON_WebService.ResultValueOfString = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

            If _Return IsNot Nothing AndAlso _Return.result = True Then

                urf_BranchList = New OBERON_WebService.ResultValueOfArrayOfCompanyBranchWzKyX03Q

                urf_BranchList = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetCompanyBranches()

                If urf_BranchList.result = False Then
                    lc_Result.Description = urf_BranchList.description
                    GoTo vyst
                End If
            Else
                lc_Result.Description = _Return.description
                GoTo vyst
            End If

            lc_Result.Result = True
vyst:

            Return lc_Result

        End Function

        ''' <summary>
        ''' Picks the unit price with VAT in the same order as StockCard.GetPrice_Inventory: a
        ''' nonzero action price first, then the price at Price_Level 1 to 4. With any other level
        ''' the ByRef value stays unchanged.
        ''' </summary>
        Public Sub z_GetStockCard_PriceWithVATUnit(ByVal u_StockCard As OBERONSaleEngine.StockCard, ByRef urf_PriceWithVATUnit As Decimal)
            On Error Resume Next

            If u_StockCard.PriceInActionWithVAT <> 0 Then
                urf_PriceWithVATUnit = u_StockCard.PriceInActionWithVAT
            Else
                If MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 2 Then
                    urf_PriceWithVATUnit = u_StockCard.Price_WithVAT_2
                ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 3 Then
                    urf_PriceWithVATUnit = u_StockCard.Price_WithVAT_3
                ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 4 Then
                    urf_PriceWithVATUnit = u_StockCard.Price_WithVAT_4
                ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 1 Then
                    urf_PriceWithVATUnit = u_StockCard.Price_WithVAT_1
                End If
            End If

        End Sub

        ''' <summary>
        ''' Fills urf_StockCard_Income_Data with the income unit, its coefficient and, if requested,
        ''' the last purchase price with VAT per income unit. It needs unit calculation, a non-empty
        ''' income unit and a nonzero coefficient, and stops without Result True as soon as one is
        ''' missing; fields filled before that point stay filled.
        ''' </summary>
        Public Function z_Get_LastPurchacePrice_WithVAT_IncomeUnit(ByVal u_StockCard As OBERONSaleEngine.StockCard,
                                                          ByVal u_Use_LastPurchacePrice As Boolean,
                                                          ByRef urf_StockCard_Income_Data As StockCard_Income_Data) As mod_Exceptions.ZalvonoException
            On Error Resume Next

            Dim _Return As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
            'nasiel nejaku prijemku
            If u_StockCard.Unit_Calculation Then

                If u_StockCard.Unit_Income <> String.Empty And
                        u_StockCard.Unit_Income IsNot Nothing Then
                    urf_StockCard_Income_Data.Unit_Income = u_StockCard.Unit_Income
                Else
                    _Return.Result = False
                    GoTo vyst
                End If

                If u_StockCard.Unit_Income_Coefficient <> 0 And
                        u_StockCard.Unit_Income_Coefficient.ToString() <> String.Empty Then
                    urf_StockCard_Income_Data.Unit_Income_Coeficient = u_StockCard.Unit_Income_Coefficient
                Else
                    _Return.Result = False
                    GoTo vyst
                End If

                If u_Use_LastPurchacePrice Then
                    ' The price is rounded twice, once per base unit and once after the
                    ' coefficient. For example, last purchase price 10, VAT 20, rounding 2 and
                    ' coefficient 6 give 10 × 1.2 = 12.00, then 72.00.
                    urf_StockCard_Income_Data.PriceWithVAT_Unit_Income = u_StockCard.PriceLastPurchase * (1 + u_StockCard.VAT_Rate / 100)

                    If MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT >= 2 Then
                        urf_StockCard_Income_Data.PriceWithVAT_Unit_Income = Math.Round(urf_StockCard_Income_Data.PriceWithVAT_Unit_Income, MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT)
                    Else
                        urf_StockCard_Income_Data.PriceWithVAT_Unit_Income = Math.Round(urf_StockCard_Income_Data.PriceWithVAT_Unit_Income, 4)
                    End If

                    urf_StockCard_Income_Data.PriceWithVAT_Unit_Income = urf_StockCard_Income_Data.PriceWithVAT_Unit_Income * u_StockCard.Unit_Income_Coefficient

                    If MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT >= 2 Then
                        urf_StockCard_Income_Data.PriceWithVAT_Unit_Income = Math.Round(urf_StockCard_Income_Data.PriceWithVAT_Unit_Income, MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT)
                    Else
                        urf_StockCard_Income_Data.PriceWithVAT_Unit_Income = Math.Round(urf_StockCard_Income_Data.PriceWithVAT_Unit_Income, 4)
                    End If

                End If
            Else
                _Return.Result = False
                GoTo vyst
            End If

            _Return.Result = True
vyst:
            Return (_Return)

        End Function

        ''' <summary>
        ''' Computes the last purchase price with VAT per base unit together with the unit name. A
        ''' zero last purchase price ends without Result True and without touching
        ''' urf_StockCard_Income_Data. For example, 10 at VAT 20 gives 12, rounded by the company
        ''' setting.
        ''' </summary>
        Public Function z_Get_LastPurchacePrice_WithVAT_Unit(ByVal u_StockCard As OBERONSaleEngine.StockCard,
                                                          ByRef urf_StockCard_Income_Data As StockCard_Income_Data) As mod_Exceptions.ZalvonoException
            On Error Resume Next

            Dim _Return As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

            If u_StockCard.PriceLastPurchase = 0 Then
                _Return.Result = False
                GoTo vyst
            End If

            urf_StockCard_Income_Data.PriceWithVAT_Unit = u_StockCard.PriceLastPurchase * (1 + u_StockCard.VAT_Rate / 100)
            urf_StockCard_Income_Data.Unit = u_StockCard.Unit

            If MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT >= 2 Then
                urf_StockCard_Income_Data.PriceWithVAT_Unit = Math.Round(urf_StockCard_Income_Data.PriceWithVAT_Unit, MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT)
            Else
                urf_StockCard_Income_Data.PriceWithVAT_Unit = Math.Round(urf_StockCard_Income_Data.PriceWithVAT_Unit, 4)
            End If



            _Return.Result = True
vyst:
            Return (_Return)

        End Function

        ''' <summary>
        ''' Rounds to PriceRounding_WithVAT decimals when that setting is 2 or more, otherwise to 4
        ''' decimals. For example, with setting 3, 1.23456 becomes 1.235; with setting 0 or 1 it
        ''' becomes 1.2346. Decimal Math.Round rounds exact midpoints to even. The function returns
        ''' no value.
        ''' </summary>
        Public Function z_RoundNumber_ByOBERONSettings(ByRef urf_Number As Decimal)
            On Error Resume Next

            If MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT >= 2 Then
                urf_Number = Math.Round(urf_Number, MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT)
            Else
                urf_Number = Math.Round(urf_Number, 4)
            End If

        End Function

        Public Function z_Dispose_BusinessPartner()
            On Error Resume Next


        End Function

#End Region

    End Class

    ''' <summary>
    ''' One row of the stock card pick dialog. Amount is kept as a String and receives the numeric
    ''' actual amount by implicit conversion. Dispose only sets a flag because the row holds no
    ''' resources.
    ''' </summary>
    Public Class StockCardSelect_Item
        Implements IDisposable

        Private prp_StockCard_Name As String
        Public Property StockCard_Name As String
            Get
                Return prp_StockCard_Name
            End Get
            Set(value As String)
                prp_StockCard_Name = value
            End Set
        End Property

        Private prp_StockCard_Amount As String
        Public Property StockCard_Amount As String
            Get
                Return prp_StockCard_Amount
            End Get
            Set(value As String)
                prp_StockCard_Amount = value
            End Set
        End Property

        Private prp_StockCard_Unit As String
        Public Property StockCard_Unit As String
            Get
                Return prp_StockCard_Unit
            End Get
            Set(value As String)
                prp_StockCard_Unit = value
            End Set
        End Property

        Private disposedValue As Boolean = False        ' To detect redundant calls

        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

    End Class

#End Region

#Region "ENUMS"

    ''' <summary>
    ''' SaveValue treats ClearAmountPhysical as a reset and every other value as storing the given
    ''' amount.
    ''' </summary>
    Public Enum enm_SaveValueMode As Byte
        SetAmountPhysical = 0
        ClearAmountPhysical = 1
    End Enum

#End Region

#Region "DISPOSE"

    Private disposedValue As Boolean = False
    ''' <summary>
    ''' The disposedValue flag makes repeated calls harmless; the proxy is disposed and released
    ''' only on the first call, whatever the disposing argument is.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        On Error Resume Next

        If Me.disposedValue = False Then
            If disposing Then
                'dispose any managed resources
            End If

            If lc_StockCardService IsNot Nothing Then
                lc_StockCardService.Dispose()
            End If
            Me.lc_StockCardService = Nothing
        End If
        Me.disposedValue = True
    End Sub

    ''' <summary>
    ''' Finalization is suppressed after the explicit dispose, as the standard IDisposable pattern
    ''' does.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)

    End Sub

#End Region


End Class
