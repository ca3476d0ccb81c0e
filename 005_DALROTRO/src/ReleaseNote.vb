' Holds one release note: header fields, a business partner and a list of line items. Callers add,
' find, adjust and remove items, and read totals. The note is exported to XML one stock at a time:
' ReleaseNote_Header_Export_ToXML writes the header and ends by creating an Items element, then
' ReleaseNote_Items_Export_ToXML appends only that stock's items under it. GetIDNumOfStocks
' supplies the distinct stock IDs to loop over. Items are matched by IDNum_StockCard in most
' methods, but Remove and the delivered-amount methods match by IDNum. Most methods run under On
' Error Resume Next, so a failing statement is skipped instead of reaching the caller.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Numerics
Imports SolraVo.Basic.XML

Public Class ReleaseNote
    Implements IDisposable

#Region " Polia "

    ''' <summary>
    ''' The list is public, so callers can change it directly; such changes, like the one-argument
    ''' Add, raise no ev_ItemChange.
    ''' </summary>
    Public ReleaseNote_Items As New List(Of ReleaseNote_Item)()
#End Region

#Region " Udalosti "

    ''' <summary>
    ''' In this class only the two-argument Add raises this event, with Add or Edit and the item
    ''' that was added or changed.
    ''' </summary>
    Public Event ev_ItemChange(ByVal u_enm_Action As enm_Action, ByVal u_cls_Document_Item As ReleaseNote_Item)

#End Region


    ''' <summary>
    ''' Public so that outside code that edits ReleaseNote_Items directly can raise ev_ItemChange
    ''' itself.
    ''' </summary>
    Public Overloads Sub on_ItemChange(ByVal u_enm_Action As enm_Action, ByVal u_cls_Document_Item As ReleaseNote_Item)
        RaiseEvent ev_ItemChange(u_enm_Action, u_cls_Document_Item)
    End Sub

#Region " Vlastnosti "

    Public Property IDNum() As Long
    Public Property IDNum_Specified() As Boolean

    Public Property Document_Number() As String
    Public Property Date_Document() As DateTime

    ''' <summary>
    ''' The header export reads neither this property nor Date_Document; it writes the current time
    ''' for both dates.
    ''' </summary>
    Public Property Date_Delivery() As String

    Public Property Notice() As String
    Public Property Person_Registered() As String

    Public Property Document_Text_BeforeItems() As String
    Public Property Document_Text_AfterItems() As String

    Public Property Document_State() As enm_Document_State

    Public Property DocumentBalanced() As String
    Public Property DocumentBalancedIDNum() As Long

    Public Property Document_Type_Name() As String
    Public Property Document_Type() As enm_Order_DocumentType

    Public Property Document_Classification() As String


    ''' <summary>
    ''' Sums the stored PriceWithVAT of every item, across all stocks, and rounds once at the end to
    ''' two decimals. It is recomputed on each read, so it reflects the list as it is now. If one
    ''' item's price cannot be read, that addition is skipped and the item simply drops out of the
    ''' sum.
    ''' </summary>
    Public ReadOnly Property TotalPrice() As Decimal
        Get
            'Naplni cenu 
            On Error Resume Next

            ' Nothing is zero for Decimal; resetting here keeps repeated reads from adding onto
            ' the previous total.
            prp_TotalPrice = Nothing

            For i As Integer = 0 To ReleaseNote_Items.Count - 1
                prp_TotalPrice = prp_TotalPrice + ReleaseNote_Items(i).PriceWithVAT
            Next
            ' Round takes a Double, so the sum passes through Double and is converted back to
            ' Decimal on assignment.
            prp_TotalPrice = Round(Convert.ToDouble(prp_TotalPrice), 2, enm_RoundType.Math)

            Return prp_TotalPrice
        End Get

    End Property
    ''' <summary>
    ''' Scratch field used only inside TotalPrice.
    ''' </summary>
    Dim prp_TotalPrice As Decimal


    Public Property BusinessPartner_Name() As String
    Public Property BusinessPartner_City() As String
    Public Property BusinessPartner_PSC() As String
    Public Property BusinessPartner_Street() As String
    Public Property BusinessPartner_IdentificationNumber() As String
    Public Property BusinessPartner_IdentificationNumberTax() As String
    Public Property BusinessPartner_IdentificationNumberVat() As String
    Public Property BusinessPartner_Branch() As String

    ''' <summary>
    ''' The header export reads Name, ICO, DIC, ICDPH, Ulica, Psc, Obec and Stat from this object,
    ''' so it must be set before exporting. The BusinessPartner_* string properties above are not
    ''' used by the export.
    ''' </summary>
    Public Property BusinessPartner() As OBERONSaleEngine.BusinessPartner
        Get
            Return prp_BusinessPartner
        End Get
        Set(ByVal value As OBERONSaleEngine.BusinessPartner)
            prp_BusinessPartner = value
        End Set
    End Property
    Public prp_BusinessPartner As OBERONSaleEngine.BusinessPartner
#End Region

#Region " Funkcnosti "


    ''' <summary>
    ''' Passed with ev_ItemChange; this class raises only Add and Edit.
    ''' </summary>
    Public Enum enm_Action As Byte
        Add = 0
        Edit = 1
        Delete = 2
        Clear = 3
    End Enum

    ''' <summary>
    ''' The values are distinct powers of two (2, 8, 64, 1024), but nothing in this class combines
    ''' them as flags.
    ''' </summary>
    Public Enum enm_Document_State As Integer
        Unknown = 0
        Pending_Order = 2
        PreparationInProgress = 8
        Completed = 64
        Canceled_Order = 1024
    End Enum

    Public Enum enm_Order_DocumentType As Byte
        Order = 1
        Order_FC = 11
    End Enum


    ''' <summary>
    ''' Appends without looking for an existing item with the same stock card and raises no event;
    ''' any exception is swallowed.
    ''' </summary>
    Public Sub Add(item As ReleaseNote_Item)
        Try
            ReleaseNote_Items.Add(item)

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Merges by stock card when u_AddToExisting is True. For example, an existing card 55 with
    ''' AmountToSell 1.5 plus a new item with 0.25 gives 1.75, rounded to two decimals, and Edit is
    ''' raised with the existing item. The new item object is discarded, and its prices and other
    ''' fields are not copied.
    ''' </summary>
    Public Sub Add(ByVal item As ReleaseNote_Item, ByVal u_AddToExisting As Boolean)
        Try
            ' If item is Nothing, this line throws, the Catch swallows it, and nothing is added.
            Dim i As Integer = Get_Index(item.IDNum_StockCard)

            If i >= 0 Then

                If u_AddToExisting = True Then
                    ReleaseNote_Items(i).AmountToSell = ReleaseNote_Items(i).AmountToSell + item.AmountToSell
                    ReleaseNote_Items(i).AmountToSell = Round(Convert.ToDouble(ReleaseNote_Items(i).AmountToSell), 2, enm_RoundType.Math)

                    'Upozornenie na zmenu položky
                    on_ItemChange(enm_Action.Edit, ReleaseNote_Items(i))
                Else
                    ' With u_AddToExisting False, a second item for the same stock card is kept,
                    ' but Get_Index will only ever find the first one.
                    ReleaseNote_Items.Add(item)

                    'Upozornenie na zmenu položky
                    on_ItemChange(enm_Action.Add, item)
                End If

            Else
                ReleaseNote_Items.Add(item)

                'Upozornenie na zmenu položky
                on_ItemChange(enm_Action.Add, item)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Updates every item with that stock card, not only the first one. It does not round and
    ''' raises no event.
    ''' </summary>
    Public Sub Change_AmountToSell(ByVal u_ID As Integer, ByVal u_AmountToSell As Decimal)
        On Error Resume Next

        For i As Integer = 0 To ReleaseNote_Items.Count - 1
            If ReleaseNote_Items(i).IDNum_StockCard = u_ID Then
                ReleaseNote_Items(i).AmountToSell = u_AmountToSell
            End If
        Next

    End Sub

    ''' <summary>
    ''' Leaves u_ID untouched when u_Number is empty or no item matches, so the caller must
    ''' initialise it. The loop does not stop at a match, so with several items of the same Number
    ''' the last one's stock card wins.
    ''' </summary>
    Public Sub Get_ID(u_Number As String, ByRef u_ID As Integer)
        On Error Resume Next

        If u_Number = String.Empty Then
            Exit Sub
        End If

        For i As Integer = 0 To ReleaseNote_Items.Count - 1
            If ReleaseNote_Items(i).Number = u_Number Then
                ' A stock card ID outside Integer range overflows here; Resume Next then skips the
                ' assignment.
                u_ID = CType(ReleaseNote_Items(i).IDNum_StockCard, Integer)
            End If
        Next

    End Sub



    ''' <summary>
    ''' Returns the first index whose IDNum_StockCard matches, or -1. The two-argument Add and
    ''' Get_ItemAmount rely on the -1 meaning not found.
    ''' </summary>
    Public Function Get_Index(u_IDNum_StockCard As Long) As Integer
        On Error Resume Next

        Dim idx As Integer = -1

        For i As Integer = 0 To ReleaseNote_Items.Count - 1
            If u_IDNum_StockCard = ReleaseNote_Items(i).IDNum_StockCard Then
                idx = i
                Exit For
            End If
        Next
        Return idx

    End Function


    Public Sub Get_ItemAmount(u_ID As Integer, ByRef u_Amount As Decimal)

        On Error Resume Next

        Dim index As Integer = Get_Index(u_ID)

        If index >= 0 Then
            u_Amount = ReleaseNote_Items(index).AmountToSell
        Else
            ' -1 tells the caller that no item has this stock card; an existing item can never
            ' report a negative amount this way.
            u_Amount = -1
        End If

    End Sub


    ''' <summary>
    ''' An empty list returns Nothing without an error; only a non-empty list with a bad index goes
    ''' to [Throw] with code 9020.
    ''' </summary>
    Public Function ItemByIndex(index As Integer) As ReleaseNote_Item
        'Okamzite vracia prvok podla aktualneho indexu
        On Error Resume Next

        Dim result As ReleaseNote_Item = Nothing

        If ReleaseNote_Items Is Nothing Then Return Nothing
        If ReleaseNote_Items.Count = 0 Then Return Nothing

        If 0 > index OrElse index >= ReleaseNote_Items.Count Then
            [Throw]("Index mimo rozsah.", 9020)
            ' Reached even if [Throw] raises, because Resume Next carries on to this line.
            Return Nothing
        End If

        result = ReleaseNote_Items(index)

        Return result

    End Function


    ''' <summary>
    ''' Removes at most one item, the first whose IDNum equals the number parsed from u_IDNum; for
    ''' example, "17" matches IDNum 17. Returns a Boolean boxed as Object, which is False when the
    ''' text cannot be parsed or no item matches. CDbl follows the current culture, so decimal
    ''' separators in u_IDNum must match it.
    ''' </summary>
    Public Function Remove(u_IDNum As String) As Object
        On Error Resume Next

        Dim result As Boolean = False
        Dim idx As Integer = -1

        Dim l_IDNum As Double = CDbl(u_IDNum)
        ' This check works only because Resume Next kept going after a failed CDbl and left Err
        ' set.
        If Err.Number <> 0 Then Return result

        'Vyhlada polozku podla ID
        For i As Integer = 0 To ReleaseNote_Items.Count - 1
            If ReleaseNote_Items(i).IDNum = l_IDNum Then
                result = ReleaseNote_Items.Remove(ReleaseNote_Items(i))

                If result = False Then
                    MsgBox(String.Concat("Chyba pri vymazaní položky '", ReleaseNote_Items(i).Name, "'."), MsgBoxStyle.Information, "Zmazanie položky")
                End If

                Exit For
            End If

        Next

        Return result

    End Function


    ''' <summary>
    ''' Sets Amount_Delivered to the passed amount plus one, not the stored amount plus one, so the
    ''' caller passes the current value; "3" gives 4. Every item with that IDNum is updated.
    ''' </summary>
    Public Sub Increase_AmountDelivered(u_IDNum As String, u_AmountDelivered As String)
        On Error Resume Next

        For i As Integer = 0 To ReleaseNote_Items.Count - 1
            If ReleaseNote_Items(i).IDNum = CDbl(u_IDNum) Then
                ReleaseNote_Items(i).Amount_Delivered = CDec(CDbl(u_AmountDelivered) + 1)

            End If
        Next

    End Sub


    ''' <summary>
    ''' The guard tests the stored Amount_Delivered, but the new value comes from the passed amount.
    ''' With a stored 2 and "3" passed, the result is 2; with a stored 0, nothing changes.
    ''' </summary>
    Public Sub Decrease_AmountDelivered(u_IDNum As String, u_AmountDelivered As String)
        On Error Resume Next

        For i As Integer = 0 To ReleaseNote_Items.Count - 1
            If ReleaseNote_Items(i).IDNum = CDbl(u_IDNum) Then
                If ReleaseNote_Items(i).Amount_Delivered > 0 Then
                    ReleaseNote_Items(i).Amount_Delivered = CDec(CDbl(u_AmountDelivered) - 1)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each group is opened with CreateElement and followed by Set_ParentElement back to the record
    ''' element, so the order of these calls decides where each value lands. Only the stock-name
    ''' lookup result is checked; every other parser result is overwritten unchecked.
    ''' </summary>
    Public Function ReleaseNote_Header_Export_ToXML(u_ExportParameters As cls_DataRecordExportParams, u_IDNumStock As Long) As ZalvonoException
        On Error Resume Next

        Dim result As ZalvonoException = GetDefault()
        Dim parser As ZalvonoException = GetDefault()

        Dim strString As String
        Dim node_Condition As Xml.XmlElement = Nothing

        Dim x As New XMLElementParser(u_ExportParameters.ParentElement)

        parser = x.Set_Node_Value("Document_Number", "1", False, False)
        parser = x.Set_Node_Value("Document_Type", "101", False, False)

        strString = String.Empty
        ' An unknown stock stops the export early and returns the lookup's result, with its
        ' description, to the caller.
        parser = Me.Get_StockNameByIDNum(u_IDNumStock, strString)
        If Not parser.Result Then Return parser
        parser = x.Set_Node_Value("Stock", strString, False, False)
        If MAIN.pb_AppEngine.AppConfiguration.Company.MovementDocument_Type_Name <> String.Empty Then
            parser = x.Set_Node_Value("MovementDocument_Type_Name", MAIN.pb_AppEngine.AppConfiguration.Company.MovementDocument_Type_Name, False, False)
        Else
            parser = x.Set_Node_Value("MovementDocument_Type_Name", "V-Tuzemsko", False, False)
        End If

        parser = x.Set_Node_Value_Date("Date_Document", Date.Now, False, False)
        parser = x.Set_Node_Value_Date("Date_Delivery", Date.Now, False, False)

        parser = x.CreateElement("Document_PriceValues", True, False)
        parser = x.Set_Node_Value("CurrencyCode", "Eur", False, False)
        parser = x.Set_Node_Value("VAT_Rate_Lower", "10", False, False)
        parser = x.Set_Node_Value("VAT_Rate_Upper", "20", False, False)
        ' TotalPrice sums items of every stock, while the item export writes only the items of
        ' u_IDNumStock.
        parser = x.Set_Node_Value("Price_Total", TotalPrice, False, False)

        parser = x.Set_ParentElement(u_ExportParameters.ParentElement)
        parser = x.CreateElement("Company", True, False)

        ' The Company element is filled from BusinessPartner, with literal fallbacks for an empty
        ' name and, below, an empty city.
        If BusinessPartner.Name = String.Empty Then
            parser = x.Set_Node_Value("Name", "Zákazník", False, False)
        Else
            parser = x.Set_Node_Value("Name", BusinessPartner.Name, False, False)
        End If
        parser = x.Set_Node_Value("IdentificationNumber", BusinessPartner.ICO, False, False)
        parser = x.Set_Node_Value("IdentificationNumber_Tax", BusinessPartner.DIC, False, False)
        parser = x.Set_Node_Value("IdentificationNumber_VAT", BusinessPartner.ICDPH, False, False)

        parser = x.CreateElement("Address_Residence", True, False)
        parser = x.Set_Node_Value("Street_Name_Full", BusinessPartner.Ulica, False, False)
        parser = x.Set_Node_Value("Postal_Code", BusinessPartner.Psc, False, False)
        If BusinessPartner.Obec = String.Empty Then
            parser = x.Set_Node_Value("City", "Bratislava", False, False)
        Else
            parser = x.Set_Node_Value("City", BusinessPartner.Obec, False, False)
        End If
        parser = x.Set_Node_Value("Country", BusinessPartner.Stat, False, False)

        parser = x.Set_ParentElement(u_ExportParameters.ParentElement)
        ' The BusinessPartner element is filled from the application's own company configuration.
        parser = x.CreateElement("BusinessPartner", True, False)
        parser = x.Set_Node_Value("Name", MAIN.pb_AppEngine.AppConfiguration.Company.Name, False, False)
        parser = x.Set_Node_Value("IdentificationNumber", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber, False, False)
        parser = x.Set_Node_Value("IdentificationNumber_Tax", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber_Tax, False, False)
        parser = x.Set_Node_Value("IdentificationNumber_VAT", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber_VAT, False, False)

        parser = x.CreateElement("Address_Residence", True, False)
        parser = x.Set_Node_Value("Street_Name_Full", MAIN.pb_AppEngine.AppConfiguration.Company.Street, False, False)
        parser = x.Set_Node_Value("Postal_Code", MAIN.pb_AppEngine.AppConfiguration.Company.PostalCode, False, False)
        parser = x.Set_Node_Value("City", MAIN.pb_AppEngine.AppConfiguration.Company.City, False, False)
        parser = x.Set_Node_Value("Country", MAIN.pb_AppEngine.AppConfiguration.Company.Region, False, False)

        parser = x.Set_ParentElement(u_ExportParameters.ParentElement)

        ' Written from the web service login name, not from the Person_Registered property.
        x.Set_Node_Value("Person_Registered", MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, False, False)
        parser = x.Set_ParentElement(u_ExportParameters.ParentElement)
        ' Must stay last: ReleaseNote_Items_Export_ToXML appends each Item under this Items
        ' element by its absolute path.
        parser = x.CreateElement("Items", True, False)


        result.Result = True
        Return result

    End Function

    ''' <summary>
    ''' Writes one Item per item whose IDNum_Stock equals u_IDNumStock, into the Items element that
    ''' the header export created. It reports success whatever the individual writes returned.
    ''' </summary>
    Public Function ReleaseNote_Items_Export_ToXML(ByVal u_ExportParameters As cls_DataRecordExportParams, u_IDNumStock As Long) As ZalvonoException
        On Error Resume Next

        Dim result As ZalvonoException = GetDefault()


        For i As Integer = 0 To ReleaseNote_Items.Count - 1
            If ReleaseNote_Items(i).IDNum_Stock <> u_IDNumStock Then Continue For
            Dim parser As ZalvonoException = GetDefault()
            Dim node_Condition As Xml.XmlElement = Nothing


            Dim x As New XMLElementParser(u_ExportParameters.ParentElement)

            ' Absolute path, so the header export must already have created Items under this
            ' record before this runs.
            parser = x.Set_ParentElement("/OBERON/Data/ReleaseNotes/Record/Items")

            parser = x.CreateElement("Item", True, False)

            parser = x.Set_Node_Value("Number", Me.ReleaseNote_Items(i).Number, False, False)
            parser = x.Set_Node_Value("Name", Me.ReleaseNote_Items(i).Name, False, False)
            parser = x.Set_Node_Value(Of Long)("IDNum_Stock", Me.ReleaseNote_Items(i).IDNum_Stock, False, False)
            parser = x.Set_Node_Value(Of Long)("IDNum_Stock_Card", Me.ReleaseNote_Items(i).IDNum_StockCard, False, False)

            ' For items with Unit_Calculation, Unit holds Unit_Other, Amount_Unit holds
            ' AmountToSell_Other, and Amount_UnitOther holds AmountToSell.
            If ReleaseNote_Items(i).Unit_Calculation = True Then

                parser = x.Set_Node_Value("Unit", Me.ReleaseNote_Items(i).Unit_Other, False, False)
                parser = x.Set_Node_Value("Unit_Other", Me.ReleaseNote_Items(i).Unit_Other, False, False)
                parser = x.Set_Node_Value("Unit_Other_Coeficient", Me.ReleaseNote_Items(i).Unit_Other_Coeficient, False, False)
                parser = x.Set_Node_Value("Amount_Unit", Me.ReleaseNote_Items(i).AmountToSell_Other, False, False)
                parser = x.Set_Node_Value("Amount_UnitOther", Me.ReleaseNote_Items(i).AmountToSell, False, False)
            Else
                parser = x.Set_Node_Value("Unit", Me.ReleaseNote_Items(i).Unit, False, False)
                parser = x.Set_Node_Value("Amount_Unit", Me.ReleaseNote_Items(i).AmountToSell, False, False)

            End If

            parser = x.Set_Node_Value("VAT_Rate", Me.ReleaseNote_Items(i).VATRate, False, False)
            parser = x.Set_Node_Value("Price_WithoutVAT", Me.ReleaseNote_Items(i).Price_WithoutVAT, False, False)
            parser = x.Set_Node_Value("Price_WithoutVAT_Unit", Me.ReleaseNote_Items(i).Price_WithoutVAT_Unit, False, False)

            parser = x.Set_Node_Value("Price_WithVAT", Me.ReleaseNote_Items(i).PriceWithVAT, False, False)
            parser = x.Set_Node_Value("Price_WithVAT_Unit", Me.ReleaseNote_Items(i).PriceWithVATUnit, False, False)
            parser = x.Set_Node_Value("Price_WithVAT_WithoutDiscount", Me.ReleaseNote_Items(i).Price_WithVAT_WithoutDiscount, False, False)

            parser = x.Set_Node_Value("BarCode", Me.ReleaseNote_Items(i).BarCode, False, False)
            parser = x.Set_Node_Value("CashRegister_Code", Me.ReleaseNote_Items(i).CashRegisterCode, False, False)
            parser = x.Set_Node_Value("Discount", Me.ReleaseNote_Items(i).Discount, False, False)
            parser = x.Set_Node_Value("Notice", Me.ReleaseNote_Items(i).Notice, False, False)

        Next

        result.Result = True
        Return result

    End Function

#End Region

    ''' <summary>
    ''' Appends each distinct IDNum_Stock in first-seen order; items on stocks 3, 5 and 3 add 3 and
    ''' 5. IDs already in the caller's list are not added again.
    ''' </summary>
    Public Function GetIDNumOfStocks(ByRef u_Stocks_IDNum As List(Of Long)) As ZalvonoException
        On Error Resume Next

        Dim result As ZalvonoException = GetDefault()
        Dim l_StockIDNum As Long = 0

        For i As Integer = 0 To ReleaseNote_Items.Count - 1
            l_StockIDNum = ReleaseNote_Items(i).IDNum_Stock
            'Overenie uniknosti - nebude duplikovat sklady - Znizenie poctu potrebnych requestov
            If u_Stocks_IDNum.Contains(l_StockIDNum) Then
                Continue For
            End If
            u_Stocks_IDNum.Add(l_StockIDNum)
        Next

        result.Result = True
        Return result

    End Function


    ''' <summary>
    ''' The lookup does not clear u_StockName, so the caller passes it empty, as the header export
    ''' does. Otherwise an unknown stock still reports success with the old name. When several
    ''' stocks match, the last one wins.
    ''' </summary>
    Public Function Get_StockNameByIDNum(ByVal u_IDNumStock As Long, ByRef u_StockName As String) As ZalvonoException
        On Error Resume Next

        Dim result As ZalvonoException = GetDefault()


        For i As Integer = 0 To MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Count - 1
            ' The configured IDNum is compared as Double against the Long argument.
            If CDbl(MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList(i).IDNum) = u_IDNumStock Then
                u_StockName = MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList(i).Name

            End If
        Next

        If u_StockName = String.Empty Then
            result.Description = "Nepodarilo sa nájsť názov skladu."
        Else
            result.Result = True
        End If

        Return result

    End Function

    ''' <summary>
    ''' Works on u_ReleaseNote, not on Me. Each line's total is its unit price times amount, rounded
    ''' to two decimals before it is added. Math.Round on Decimal rounds halves to even, so 0.125 ×
    ''' 1 gives 0.12. The result can therefore differ from TotalPrice, which adds the stored
    ''' PriceWithVAT and rounds once.
    ''' </summary>
    Public Sub CalculatePriceTotal_ByStockIDNum(u_IDNumStock As Long, u_ReleaseNote As ReleaseNote, ByRef u_PriceTotal As Decimal)
        On Error Resume Next

        u_PriceTotal = Nothing

        Dim l_PriceWithVATRounded As Decimal = 0
        l_PriceWithVATRounded = Decimal.Zero

        For i As Integer = 0 To u_ReleaseNote.ReleaseNote_Items.Count - 1
            Dim item As ReleaseNote_Item = u_ReleaseNote.ReleaseNote_Items(i)

            If item.IDNum_Stock = u_IDNumStock Then
                l_PriceWithVATRounded = item.PriceWithVATUnit * item.AmountToSell
                l_PriceWithVATRounded = Math.Round(l_PriceWithVATRounded, 2)
                u_PriceTotal = u_PriceTotal + l_PriceWithVATRounded
            End If

            item = Nothing

        Next

    End Sub

    ''' <summary>
    ''' Adds to the caller's list the name of each item whose Amount_Delivered is zero, and reports
    ''' success.
    ''' </summary>
    Public Function get_InvalidItems(u_ReleaseNote As ReleaseNote, ByRef u_SkippedItems As List(Of String)) As ZalvonoException
        On Error Resume Next

        Dim result As ZalvonoException = GetDefault()

        For i As Integer = 0 To u_ReleaseNote.ReleaseNote_Items.Count - 1
            If u_ReleaseNote.ReleaseNote_Items(i).Amount_Delivered = Decimal.Zero Then
                u_SkippedItems.Add(u_ReleaseNote.ReleaseNote_Items(i).Name)
            End If
        Next

        result.Result = True
        Return result

    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean = False

    ''' <summary>
    ''' Nothing is released here; the method only records that Dispose has run, so later calls do
    ''' nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            On Error Resume Next

        End If
        Me.disposedValue = True

    End Sub

    ''' <summary>
    ''' The public Dispose pattern: it delegates to Dispose(True) and suppresses finalization.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.Dispose(True)

        System.GC.SuppressFinalize(Me)

    End Sub

#End Region

End Class
