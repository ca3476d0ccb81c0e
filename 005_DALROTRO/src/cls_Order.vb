' Holds one order as a list of order items, adjusts how much of each item was delivered, and
' exports the delivered part to an XML release-note structure one stock at a time. Items enter
' through Add. They leave through Remove or Clear, and removing by item or clearing also disposes
' them. GetIDNumOfStocks yields the distinct stock IDs among the items, and every export method
' takes one such ID. The header export writes document, partner, company and total nodes and ends
' by creating an Items element. The items export then adds one Item per delivered line of that
' stock under the Items path.
Imports SolraVo.Basic.Exceptions.mod_Exceptions
Imports SolraVo.Basic.XML

Public Class cls_Order
    Implements IDisposable, ICollection(Of cls_Order_Item)
    Private disposedValue As Boolean = False        ' Zjistit nadmiernost

    ''' <summary>
    ''' Shared item list that every member scans. It is created in the constructor. Only Count
    ''' treats Nothing as empty; the other members index it directly.
    ''' </summary>
    Public lc_Order_Items As List(Of cls_Order_Item) = Nothing

    Public Sub New()
        lc_Order_Items = New List(Of cls_Order_Item)
    End Sub

    Public Enum enm_Document_State
        Unknown = 0
        Pending_Order = 2
        PreparationInProgress = 8
        Completed = 64
        Canceled_Order = 1024
    End Enum

    Public Enum enm_Order_DocumentType As Byte
        Order = 1                           ' Objednávka
        Order_FC = 11                       ' Objednávka - faktúra
    End Enum

#Region " Clear "
    ''' <summary>
    ''' Disposes each item before emptying the list, so items taken out this way must not be used
    ''' afterwards. Any exception is swallowed, and the list may then be left partly disposed and
    ''' not cleared.
    ''' </summary>
    Public Sub Clear() Implements ICollection(Of cls_Order_Item).Clear
        Dim _Counter As Integer
        Try

            For _Counter = 0 To lc_Order_Items.Count - 1

                lc_Order_Items.Item(_Counter).Dispose()
                lc_Order_Items.Item(_Counter) = Nothing

            Next _Counter
            lc_Order_Items.Clear()
        Catch _Exc As Exception

        End Try
    End Sub
#End Region

#Region " Increase_AmountDelivered "
    ''' <summary>
    ''' Sets Amount_Delivered of every item with a matching IDNum to the passed amount plus one,
    ''' converting the string to a number. For example, "3" gives 4. If the conversion fails, On
    ''' Error Resume Next skips that assignment and the item keeps its value.
    ''' </summary>
    Public Sub Increase_AmountDelivered(ByVal u_IDNum As String, ByVal u_AmountDelivered As String)
        On Error Resume Next
        Dim lc_Counter As Integer

        For lc_Counter = 0 To lc_Order_Items.Count - 1
            If lc_Order_Items.Item(lc_Counter).IDNum = u_IDNum Then
                lc_Order_Items.Item(lc_Counter).Amount_Delivered = u_AmountDelivered + 1
            End If
        Next
    End Sub
#End Region

#Region " Decrease_AmountDelivered "
    ''' <summary>
    ''' Sets matching items to the passed amount minus one, but only while their current delivered
    ''' amount is above zero. For example, "3" gives 2, while an item already at 0 is left
    ''' unchanged.
    ''' </summary>
    Public Sub Decrease_AmountDelivered(ByVal u_IDNum As String, ByVal u_AmountDelivered As String)
        On Error Resume Next
        Dim lc_Counter As Integer

        For lc_Counter = 0 To lc_Order_Items.Count - 1
            If lc_Order_Items.Item(lc_Counter).IDNum = u_IDNum Then
                If lc_Order_Items.Item(lc_Counter).Amount_Delivered > 0 Then
                    lc_Order_Items.Item(lc_Counter).Amount_Delivered = u_AmountDelivered - 1
                End If
            End If
        Next
    End Sub
#End Region

#Region " Implements "
    Public ReadOnly Property Count() As Integer Implements _
        ICollection(Of cls_Order_Item).Count
        Get
            On Error Resume Next
            ' Reports zero instead of failing when the list was never created.
            If lc_Order_Items Is Nothing Then
                Return 0
            Else
                Return lc_Order_Items.Count
            End If
        End Get
    End Property

    Public Function Contains(ByVal item As cls_Order_Item) As Boolean _
        Implements ICollection(Of cls_Order_Item).Contains

        Return lc_Order_Items.Contains(item)
    End Function

    Public Sub Add(ByVal item As cls_Order_Item) Implements _
       ICollection(Of cls_Order_Item).Add
        Try
            lc_Order_Items.Add(item)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub CopyTo(ByVal array() As cls_Order_Item, ByVal arrayIndex As Integer) _
        Implements ICollection(Of cls_Order_Item).CopyTo

    End Sub

    Public ReadOnly Property IsReadOnly() As Boolean _
        Implements ICollection(Of cls_Order_Item).IsReadOnly
        Get

        End Get
    End Property

    ''' <summary>
    ''' Disposes the item only when the list actually removed it. An item that is not in the list
    ''' comes back False and is left untouched.
    ''' </summary>
    Public Function Remove(ByVal item As cls_Order_Item) As Boolean _
        Implements ICollection(Of cls_Order_Item).Remove

        Try
            Dim result1 As Boolean = lc_Order_Items.Remove(item)
            If result1 Then item.Dispose()
            Return result1

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Removes only the first item whose IDNum equals the numeric form of the text and does not
    ''' dispose it. The item is compared to the converted Long, not to the string.
    ''' </summary>
    Public Function Remove(ByVal u_IDNum As String)
        On Error Resume Next
        Dim lc_Result As Boolean = False
        Dim lc_Counter As Integer = -1

        Dim lc_IDNum As Long = CLng(u_IDNum)
        ' A non-numeric ID makes CLng fail under On Error Resume Next, so the method returns False
        ' before scanning.
        If Err.Number <> 0 Then Return lc_Result

        For lc_Counter = 0 To lc_Order_Items.Count - 1
            If lc_Order_Items.Item(lc_Counter).IDNum = lc_IDNum Then

                lc_Result = lc_Order_Items.Remove(lc_Order_Items.Item(lc_Counter))
                If lc_Result = False Then MsgBox("Chyba pri vymazaní položky '" & lc_Order_Items.Item(lc_Counter).Name & "'.", MsgBoxStyle.Information, "Zmazanie položky")
                Exit For
            End If
        Next


    End Function

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of cls_Order_Item) Implements _
        System.Collections.Generic.IEnumerable(Of cls_Order_Item).GetEnumerator

    End Function

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements _
        System.Collections.IEnumerable.GetEnumerator

    End Function
#End Region

#Region " (prp) Properties "
    Public Property IDNum() As Long
    Public Property IDNum_Specified() As Boolean
    Public Property Document_Number() As String
    Public Property Date_Document() As Date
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
    Public Property Price_Total() As Decimal

    Public Property BusinessPartner_Name() As String
    Public Property BusinessPartner_City() As String
    Public Property BusinessPartner_PSC() As String
    Public Property BusinessPartner_Street() As String
    Public Property BusinessPartner_IdentificationNumber() As String
    Public Property BusinessPartner_IdentificationNumberTax() As String
    Public Property BusinessPartner_IdentificationNumberVat() As String
    Public Property BusinessPartner_Branch() As String
#End Region

#Region " ReleaseNote_Header_Export_ToXML "
    ''' <summary>
    ''' Returns a non-success result only when the stock name cannot be found. The result of every
    ''' node write is overwritten by the next one, and On Error Resume Next skips any failing step,
    ''' so success otherwise means the method reached its end.
    ''' </summary>
    Public Function ReleaseNote_Header_Export_ToXML(ByVal u_ExportParameters As cls_DataRecordExportParams, ByVal u_IDNumStock As Long) As ZalvonoException
        On Error Resume Next
        Dim lc_Result As ZalvonoException = GetDefault()
        Dim lc_Result_Node As ZalvonoException
        lc_Result_Node = GetDefault()

        Dim lc_i As Decimal
        Dim lc_StockName As String
        Dim lc_Element As Xml.XmlElement = Nothing
        Dim lc_xmlParser As New XMLElementParser(u_ExportParameters.ParentElement)

        ' The document number is the current tick count, so each export gets a new value rather
        ' than the order's own number, which goes into Number_Order.
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Document_Number", Date.Now.Ticks, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Document_Type", "101", False, False)

        ' Must start empty, because Get_StockNameByIDNum treats any non-empty name as a successful
        ' lookup.
        lc_StockName = String.Empty
        lc_Result_Node = Get_StockNameByIDNum(u_IDNumStock, lc_StockName)
        If Not lc_Result_Node.Result Then Return lc_Result_Node
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Stock", lc_StockName, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("MovementDocument_Type_Name", "V-Tuzemsko", False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value_Date("Date_Document", Date.Now, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value_Date("Date_Delivery", Date.Now, False, False)

        lc_Result_Node = lc_xmlParser.Set_Node_Value("Notice", Me.Notice, False, True)

        lc_Result_Node = lc_xmlParser.Set_Node_Value("Number_Order", Me.Document_Number, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Document_Classification", Me.Document_Classification, False, False)

        lc_Result_Node = lc_xmlParser.CreateElement("Document_PriceValues", True, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("CurrencyCode", "Eur", False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("VAT_Rate_Lower", "10", False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("VAT_Rate_Upper", "20", False, False)
        ' The total covers only this stock's items, each priced as delivered amount times unit
        ' price and rounded per line.
        Me.CalculatePriceTotal_ByStockIDNum(u_IDNumStock, Me, lc_i)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Price_Total", lc_i, False, False)


        ' The parser is set back to the export parent element before each new group, so the next
        ' CreateElement starts from there rather than inside the previous group.
        lc_Result_Node = lc_xmlParser.Set_ParentElement(u_ExportParameters.ParentElement)


        ' Company is filled from this order's business partner fields, while BusinessPartner below
        ' is filled from the application's configured company.
        lc_Result_Node = lc_xmlParser.CreateElement("Company", True, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Name", Me.BusinessPartner_Name, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("IdentificationNumber", Me.BusinessPartner_IdentificationNumber, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("IdentificationNumber_Tax", Me.BusinessPartner_IdentificationNumberTax, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("IdentificationNumber_VAT", Me.BusinessPartner_IdentificationNumberVat, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("IdentificationNumber_VAT", Me.BusinessPartner_IdentificationNumberVat, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Branch_Name", Me.BusinessPartner_Branch, False, False)

        lc_Result_Node = lc_xmlParser.CreateElement("Address_Residence", True, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Street_Name_Full", Me.BusinessPartner_Street, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Postal_Code", Me.BusinessPartner_PSC, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("City", Me.BusinessPartner_City, False, False)


        lc_Result_Node = lc_xmlParser.Set_ParentElement(u_ExportParameters.ParentElement)

        lc_Result_Node = lc_xmlParser.CreateElement("BusinessPartner", True, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Name", MAIN.pb_AppEngine.AppConfiguration.Company.Name, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("IdentificationNumber", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("IdentificationNumber_Tax", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber_Tax, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("IdentificationNumber_VAT", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber_VAT, False, False)
        lc_Result_Node = lc_xmlParser.CreateElement("Address_Residence", True, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Street_Name_Full", MAIN.pb_AppEngine.AppConfiguration.Company.Street, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Postal_Code", MAIN.pb_AppEngine.AppConfiguration.Company.PostalCode, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("City", MAIN.pb_AppEngine.AppConfiguration.Company.City, False, False)
        lc_Result_Node = lc_xmlParser.Set_Node_Value("Country", MAIN.pb_AppEngine.AppConfiguration.Company.Region, False, False)


        lc_Result_Node = lc_xmlParser.Set_ParentElement(u_ExportParameters.ParentElement)

        lc_xmlParser.Set_Node_Value("Person_Registered", MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, False, False)

        lc_Result_Node = lc_xmlParser.Set_ParentElement(u_ExportParameters.ParentElement)
        ' This Items element is the target that ReleaseNote_Items_Export_ToXML looks up by
        ' absolute path.
        lc_Result_Node = lc_xmlParser.CreateElement("Items", True, False)

        lc_Result.Result = True
        Return lc_Result

    End Function
#End Region

#Region " ReleaseNote_Items_Export_ToXML "
    ''' <summary>
    ''' Writes one Item for each line of the given stock whose delivered amount is non-zero. Lines
    ''' with zero delivered are left out; get_InvalidItems lists their names.
    ''' </summary>
    Public Function ReleaseNote_Items_Export_ToXML(ByVal u_ExportParameters As cls_DataRecordExportParams, ByVal u_IDNumStock As Long) As ZalvonoException
        On Error Resume Next
        Dim lc_Result As ZalvonoException = GetDefault()
        Dim lc_Counter As Integer
        Dim lc_Result_Item As ZalvonoException
        Dim lc_Element As Xml.XmlElement
        Dim lc_xmlParser As XMLElementParser

        For lc_Counter = 0 To lc_Order_Items.Count - 1

            lc_Result_Item = GetDefault()
            lc_Element = Nothing
            ' A fresh parser is created for each item. Each one is positioned by the absolute path
            ' below rather than relative to the parent, so an Items element must already exist
            ' there.
            lc_xmlParser = New XMLElementParser(u_ExportParameters.ParentElement)

            lc_Result_Item = lc_xmlParser.Set_ParentElement("/OBERON/Data/ReleaseNotes/Record/Items")

            If lc_Order_Items.Item(lc_Counter).IDNum_Stock = u_IDNumStock And Not lc_Order_Items.Item(lc_Counter).Amount_Delivered = 0 Then
                lc_Result_Item = lc_xmlParser.CreateElement("Item", True, False)

                lc_Result_Item = lc_xmlParser.Set_Node_Value("Number", lc_Order_Items.Item(lc_Counter).Number, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("Name", lc_Order_Items.Item(lc_Counter).Name, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("DocumentSource_Type", 5, False, False)       ' 5 = Objednávka. - pozri: 02-Controls, mod_Enums.vb
                lc_Result_Item = lc_xmlParser.Set_Node_Value("DocumentSource_IDNum", lc_Order_Items.Item(lc_Counter).IDNum, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("IDNum_Stock", lc_Order_Items.Item(lc_Counter).IDNum_Stock, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("IDNum_Stock_Card", lc_Order_Items.Item(lc_Counter).IDNum_StockCard, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("Unit", lc_Order_Items.Item(lc_Counter).Unit, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("VAT_Rate", lc_Order_Items.Item(lc_Counter).VATRate, False, False)
                ' The exported quantity is the delivered amount, not the ordered Amount.
                ' Price_WithVAT is computed by the item from that same delivered amount.
                lc_Result_Item = lc_xmlParser.Set_Node_Value("Amount_Unit", lc_Order_Items.Item(lc_Counter).Amount_Delivered, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("Price_WithVAT", lc_Order_Items.Item(lc_Counter).PriceWithVAT, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("Price_WithVAT_Unit", lc_Order_Items.Item(lc_Counter).PriceWithVATUnit, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("CashRegister_Code", lc_Order_Items.Item(lc_Counter).CashRegisterCode, False, False)
                lc_Result_Item = lc_xmlParser.Set_Node_Value("Discount", lc_Order_Items.Item(lc_Counter).Discount, False, False)

            End If

        Next

        lc_Result.Result = True
        Return lc_Result

    End Function
#End Region

#Region " GetIDNumOfStocks "
    ''' <summary>
    ''' Appends each item's stock ID that is not already in the caller's list, in order of first
    ''' appearance. For example, items in stocks 3, 5, 3 added to an empty list give [3, 5]. IDs the
    ''' list already held are kept.
    ''' </summary>
    Public Function GetIDNumOfStocks(ByRef u_Stocks_IDNum As List(Of Long)) As ZalvonoException
        On Error Resume Next
        Dim lc_Result As ZalvonoException = GetDefault()
        Dim lc_i As Long = 0L
        Dim lc_Counter As Integer

        For lc_Counter = 0 To lc_Order_Items.Count - 1
            lc_i = lc_Order_Items.Item(lc_Counter).IDNum_Stock
            If u_Stocks_IDNum.Contains(lc_i) Then Continue For
            u_Stocks_IDNum.Add(lc_i)
        Next

        lc_Result.Result = True
        Return lc_Result

    End Function
#End Region

#Region " Get_StockNameByIDNum "
    ''' <summary>
    ''' Scans the configured stock list without stopping at a match, so the last stock with that ID
    ''' supplies the name.
    ''' </summary>
    Public Function Get_StockNameByIDNum(ByVal u_IDNumStock As Long, ByRef u_StockName As String) As ZalvonoException
        On Error Resume Next
        Dim lc_Result As ZalvonoException = GetDefault()
        Dim lc_Counter As Integer

        For lc_Counter = 0 To MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Count - 1
            If MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Item(lc_Counter).IDNum = u_IDNumStock Then
                u_StockName = MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Item(lc_Counter).Name
            End If
        Next

        ' An empty name means the lookup failed, including when the stock was found but has an
        ' empty name. The result then carries a description and stays unsuccessful.
        If u_StockName = String.Empty Then
            lc_Result.Description = "Nepodarilo sa nájsť názov skladu."
        Else
            lc_Result.Result = True
        End If

        Return lc_Result

    End Function
#End Region

#Region " CalculatePriceTotal_ByStockIDNum "
    ''' <summary>
    ''' Sums, for items of the given stock in the passed order, the unit price times the delivered
    ''' amount, rounding each line to two decimals before adding. Decimal Math.Round rounds halves
    ''' to even, so 1.235 × 3 = 3.705 becomes 3.70. This matches each item's PriceWithVAT, so the
    ''' total equals the sum of that stock's exported Price_WithVAT values.
    ''' </summary>
    Public Sub CalculatePriceTotal_ByStockIDNum(ByVal u_IDNumStock As Long, ByVal u_Order As cls_Order, ByRef u_PriceTotal As Decimal)
        On Error Resume Next
        u_PriceTotal = 0D
        Dim lc_Partial_Decimal As Decimal = 0D
        Dim lc_Counter As Integer
        Dim lc_Order_Item As cls_Order_Item

        For lc_Counter = 0 To u_Order.lc_Order_Items.Count - 1
            lc_Order_Item = u_Order.lc_Order_Items.Item(lc_Counter)
            If lc_Order_Item.IDNum_Stock = u_IDNumStock Then
                lc_Partial_Decimal = lc_Order_Item.PriceWithVATUnit * lc_Order_Item.Amount_Delivered
                lc_Partial_Decimal = Math.Round(lc_Partial_Decimal, 2)
                u_PriceTotal += lc_Partial_Decimal
            End If
            lc_Order_Item = Nothing
        Next
    End Sub
#End Region

#Region " get_InvalidItems "
    ''' <summary>
    ''' Appends the name of every item in the passed order whose delivered amount is zero, across
    ''' all stocks. The caller's list is not cleared first.
    ''' </summary>
    Public Function get_InvalidItems(ByVal u_Order As cls_Order, ByRef u_SkippedItems As List(Of String)) As ZalvonoException
        On Error Resume Next
        Dim lc_Result As ZalvonoException = GetDefault()
        Dim lc_Counter As Integer


        For lc_Counter = 0 To u_Order.lc_Order_Items.Count - 1

            If u_Order.lc_Order_Items.Item(lc_Counter).Amount_Delivered = 0 Then u_SkippedItems.Add(u_Order.lc_Order_Items.Item(lc_Counter).Name)

        Next

        lc_Result.Result = True
        Return lc_Result

    End Function
#End Region

#Region " Dispose "
    ''' <summary>
    ''' Only marks the object as disposed and does not dispose the items. Items are disposed through
    ''' Clear or Remove by item.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

            End If
            On Error Resume Next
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
