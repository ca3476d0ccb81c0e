' Keeps the lines of a received order in one list, finds lines by their IDNum_Stock_Card value,
' and writes the order header and its lines into an XML export. Lines enter through the two Add
' overloads, and the second overload can merge a new line into an existing line for the same stock
' card. The Add overloads, Clear and Remove(item) raise ev_ItemChange. The amount helpers and
' Remove by ID change the list without raising it. For export, BusinessPartner has to be set
' first, and Order_Export_ToXML runs before OrderItems_Export_ToXML because it creates the Items
' element that the item export looks up by path.
Imports DALROTRO.OBERONSaleEngine
Imports DALROTRO.MAIN
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.XML
Imports SolraVo.Basic.Numerics
Imports SolraVo.Basic.DataTypes
Imports SolraVo.Basic.Enums
Imports System.Xml
Imports SolraVo.Basic.FileFolder
''' <summary>
''' Implements ICollection over a private list, and adds lookups and amount edits keyed by stock
''' card.
''' </summary>
Public Class OrderReceived_Collection
    Implements ICollection(Of cls_OrderReceived)
    Implements IDisposable

    ''' <summary>
    ''' Backing store for every member. Items keep insertion order, so IndexOf and the merging Add
    ''' act on the earliest line for a stock card.
    ''' </summary>
    Dim lc_Items As New Generic.List(Of cls_OrderReceived)

    ''' <summary>
    ''' Nothing in the class assigns this field after its initializer, so IsReadOnly reports False.
    ''' </summary>
    Dim lc_IsReadOnly As Boolean = False

    Public Enum enm_Action As Byte
        Add		            ' = 0 
        Edit	    	        ' = 1           
        Delete                ' = 2
        Clear 	            ' = 3
    End Enum


    ''' <summary>
    ''' For Clear the item argument is Nothing, because the event is raised once for the whole list.
    ''' </summary>
    Public Event ev_ItemChange(ByVal u_enm_Action As enm_Action, ByVal u_cls_Document_Item As cls_OrderReceived)

    ''' <summary>
    ''' Public, so outside code can raise ev_ItemChange through it as well as the collection itself.
    ''' </summary>
    Public Sub on_ItemChange(ByVal u_enm_Action As enm_Action, ByVal u_cls_Document_Item As cls_OrderReceived)
        RaiseEvent ev_ItemChange(u_enm_Action, u_cls_Document_Item)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Sets the amount on every line whose stock card matches, not just the first. It raises no
    ''' event and does no rounding.
    ''' </summary>
    Public Sub Change_AmountToSell(ByVal u_ID As Integer, ByVal u_AmountToSell As Decimal)
        On Error Resume Next

        For liCounter As Integer = 0 To lc_Items.Count - 1
            If lc_Items(liCounter).IDNum_Stock_Card = u_ID Then
                lc_Items(liCounter).AmountToSell = u_AmountToSell
            End If
        Next

    End Sub


    ''' <summary>
    ''' The last matching line wins because the loop has no Exit For. If the number is empty or no
    ''' line matches, u_ID keeps whatever value the caller passed in.
    ''' </summary>
    Public Sub Get_ID(ByVal u_Number As String, ByRef u_ID As Integer)
        On Error Resume Next
        If u_Number = String.Empty Then Exit Sub

        For liCounter As Integer = 0 To lc_Items.Count - 1
            If lc_Items(liCounter).Number = u_Number Then
                u_ID = CInt(lc_Items(liCounter).IDNum_Stock_Card)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Always appends, even when a line for the same stock card is already present. If the append
    ''' throws, the Catch skips the event. An exception thrown by an event handler is also swallowed
    ''' here.
    ''' </summary>
    Public Sub Add(ByVal item As cls_OrderReceived) Implements System.Collections.Generic.ICollection(Of cls_OrderReceived).Add
        Try

            lc_Items.Add(item)

            on_ItemChange(enm_Action.Add, item)


        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' If record does not exist, we add it, otherwise, we increment the amount with the existed one
    ''' </summary>
    ''' <param name="item"></param>
    ''' <param name="u_AddToExisting"></param>
    ''' <remarks></remarks>
    Public Sub Add(ByVal item As cls_OrderReceived, ByVal u_AddToExisting As Boolean)
        Try

            'We try to get old,saved order.
            'If there is no previous saved Item, even if we have to add to existing, the Add is set as new

            Dim liIndex As Integer = Me.IndexOf(item.IDNum_Stock_Card)


            ' A negative index means no line exists for this stock card, so the item is appended
            ' whatever u_AddToExisting says. When u_AddToExisting is False, a second line for the
            ' same card is appended.
            If liIndex >= 0 Then

                If u_AddToExisting = True Then
                    ' Merges into the existing line and leaves the passed item out of the list.
                    ' For example, 2.5 already present plus 1.234 gives 3.734, which the next line
                    ' rounds to 3.73.
                    lc_Items(liIndex).AmountToSell += item.AmountToSell
                    lc_Items(liIndex).AmountToSell = Round(lc_Items(liIndex).AmountToSell, 2)
                    on_ItemChange(enm_Action.Edit, lc_Items(liIndex))
                Else
                    lc_Items.Add(item)
                    on_ItemChange(enm_Action.Add, item)
                End If


            Else
                lc_Items.Add(item)
                on_ItemChange(enm_Action.Add, item)

            End If


        Catch ex As Exception


        End Try

    End Sub


    ''' <summary>
    ''' Writes -1 into u_Amount when no line has this stock card, so callers can tell "absent" apart
    ''' from a real amount of zero.
    ''' </summary>
    Public Sub Get_ItemAmount(ByVal u_ID As Integer, ByRef u_Amount As Decimal)
        On Error Resume Next

        Dim liIndex As Integer

        liIndex = Me.IndexOf(u_ID)


        If liIndex >= 0 Then

            u_Amount = lc_Items(liIndex).AmountToSell
        Else
            u_Amount = Decimal.MinusOne
        End If

    End Sub

    ''' <summary>
    ''' Disposes each line before the list is emptied, so the items must not be used after Clear. If
    ''' any Dispose throws, the Catch skips the rest, and the list stays uncleared with no event
    ''' raised.
    ''' </summary>
    Public Sub Clear() Implements System.Collections.Generic.ICollection(Of cls_OrderReceived).Clear
        Try

            For liCounter As Integer = 0 To lc_Items.Count - 1
                lc_Items(liCounter).Dispose()
                lc_Items(liCounter) = Nothing
            Next


            lc_Items.Clear()
            on_ItemChange(enm_Action.Clear, Nothing)
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Compares whole items through List.Contains. To find a line by stock card, use IndexOf.
    ''' </summary>
    Public Function Contains(ByVal item As cls_OrderReceived) As Boolean Implements System.Collections.Generic.ICollection(Of cls_OrderReceived).Contains
        Return lc_Items.Contains(item)
    End Function

    Public Function ItemByIndex(ByVal index As Integer) As cls_OrderReceived
        On Error Resume Next
        Dim C As cls_OrderReceived = Nothing

        ' An empty list returns Nothing quietly, before the range check can report anything.
        If lc_Items Is Nothing OrElse lc_Items.Count = 0 Then Return Nothing

        ' Because On Error Resume Next is active, if [Throw] raises, execution continues to the
        ' Return Nothing below.
        If (index < 0 OrElse lc_Items.Count <= index) Then
            [Throw]("Index mimo rozsah.", 9020)

            Return Nothing
        End If

        Return lc_Items(index)
    End Function


    Public Sub CopyTo(ByVal array() As cls_OrderReceived, ByVal arrayIndex As Integer) Implements System.Collections.Generic.ICollection(Of cls_OrderReceived).CopyTo
        lc_Items.CopyTo(array, arrayIndex)
    End Sub

    ''' <summary>
    ''' Returns 0 when the list is Nothing instead of failing.
    ''' </summary>
    Public ReadOnly Property Count() As Integer Implements System.Collections.Generic.ICollection(Of cls_OrderReceived).Count
        Get
            On Error Resume Next
            If lc_Items Is Nothing Then Return 0
            Return lc_Items.Count
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.Generic.ICollection(Of cls_OrderReceived).IsReadOnly
        Get
            Return lc_IsReadOnly
        End Get
    End Property

    Dim prp_TotalPrice As Decimal
    Public ReadOnly Property TotalPrice() As Decimal
        Get
            On Error Resume Next
            ' New Decimal is zero. The total is rebuilt from scratch on every read, so repeated
            ' reads do not accumulate.
            prp_TotalPrice = New Decimal

            For liCounter As Integer = 0 To lc_Items.Count - 1
                ' Sums the VAT-inclusive prices of all lines. For example, 1.20 plus 3.456 is
                ' 4.656, which is rounded to 4.66 below.
                prp_TotalPrice += lc_Items(liCounter).Price_WithVAT

            Next liCounter

            prp_TotalPrice = Round(prp_TotalPrice, 2)

            Return prp_TotalPrice
        End Get

    End Property

    ''' <summary>
    ''' The public field and the property expose the same value. Order_Export_ToXML reads Name, ICO,
    ''' DIC, ICDPH, Ulica, Psc, Obec and Stat from it.
    ''' </summary>
    Public prp_BusinessPartner As BusinessPartner
    Public Property BusinessPartner As BusinessPartner
        Get
            Return prp_BusinessPartner
        End Get
        Set(value As BusinessPartner)
            prp_BusinessPartner = value
        End Set
    End Property


    ''' <summary>
    ''' The event fires before Dispose, so handlers still see the item intact. A failing handler
    ''' does not stop the disposal.
    ''' </summary>
    Public Function Remove(ByVal item As cls_OrderReceived) As Boolean Implements System.Collections.Generic.ICollection(Of cls_OrderReceived).Remove
        Try
            Dim Success As Boolean = lc_Items.Remove(item)
            If Success Then
                Try
                    on_ItemChange(enm_Action.Delete, item)
                Catch ex As Exception

                End Try
                item.Dispose()
            End If

            Return Success
        Catch ex As Exception

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes every line that matches both the stock card and the exact current amount. It raises
    ''' no event and does not dispose the removed lines.
    ''' </summary>
    Public Function Remove(ByVal u_IDNum_StockCard As Long, ByVal u_AmountToSell As Decimal)
        On Error Resume Next

        Dim liIndex As Integer = -1

        ' Walks backwards so that RemoveAt only shifts lines that have already been visited.
        For liCounter = lc_Items.Count - 1 To 0 Step -1
            If lc_Items(liCounter).IDNum_Stock_Card = u_IDNum_StockCard Then

                If lc_Items(liCounter).AmountToSell = u_AmountToSell Then
                    lc_Items.RemoveAt(liCounter)
                End If

            End If
        Next

    End Function


    ''' <summary>
    ''' Adds 1 to each line whose stock card and current amount both equal the arguments. A line
    ''' with the same card but a different amount is left alone.
    ''' </summary>
    Public Function Add_AmountToSell(ByVal u_IDNum_StockCard As Long, ByVal u_AmountToSell As Decimal)
        On Error Resume Next

        Dim liIndex As Integer = -1

        For liCounter = 0 To lc_Items.Count - 1
            If lc_Items(liCounter).IDNum_Stock_Card = u_IDNum_StockCard Then

                If lc_Items(liCounter).AmountToSell = u_AmountToSell Then
                    lc_Items(liCounter).AmountToSell += 1D
                End If

            End If
        Next

    End Function

    ''' <summary>
    ''' Counterpart of Add_AmountToSell. It matches on stock card and exact current amount, then
    ''' lowers the amount by 1.
    ''' </summary>
    Public Function Minus_AmountToSell(ByVal u_IDNum_StockCard As Long, ByVal u_AmountToSell As Decimal)
        On Error Resume Next

        Dim liIndex As Integer = -1

        For liCounter = 0 To lc_Items.Count - 1
            If lc_Items(liCounter).IDNum_Stock_Card = u_IDNum_StockCard Then

                If lc_Items(liCounter).AmountToSell = u_AmountToSell Then

                    ' The amount only drops while it is above 1. For example, 3 becomes 2, and 1
                    ' or 0.5 stays unchanged.
                    If lc_Items(liCounter).AmountToSell > 1D Then
                        lc_Items(liCounter).AmountToSell -= 1D
                    End If
                End If

            End If
        Next

    End Function

    ''' <summary>
    ''' Hands out the list's own enumerator, so adding or removing items during a For Each makes the
    ''' enumeration throw.
    ''' </summary>
    Public Function GetEnumerator() As Generic.IEnumerator(Of cls_OrderReceived) Implements Generic.IEnumerable(Of cls_OrderReceived).GetEnumerator
        Return lc_Items.GetEnumerator
    End Function

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return lc_Items.GetEnumerator
    End Function

    Public Function RemoveItems()
        On Error Resume Next


    End Function

    ''' <summary>
    ''' Writes the order header, the partner block, the configured company block and an empty Items
    ''' element under the export parent. The parser is re-targeted at the export parent before each
    ''' group is created.
    ''' </summary>
    Public Function Order_Export_ToXML(ByVal u_ExportParameters As cls_DataRecordExportParams) As ZalvonoException
        On Error Resume Next
        Dim liException As ZalvonoException = GetDefault()

        Dim lc_Result As ZalvonoException = GetDefault()

        Dim lc_ParentElement As XmlElement = Nothing

        Dim lc_XMLElementParser As New XMLElementParser(u_ExportParameters.ParentElement)

        ' Document number, type and both dates are fixed values or the current time, not taken
        ' from the items.
        lc_Result = lc_XMLElementParser.Set_Node_Value("Document_Number", "0")
        lc_Result = lc_XMLElementParser.Set_Node_Value("Document_Type", "101")
        lc_Result = lc_XMLElementParser.Set_Node_Value_Date("Date_Document", Date.Now)
        lc_Result = lc_XMLElementParser.Set_Node_Value_Date("Date_Delivery", Date.Now)

        ' The currency code and both VAT rates are literal values. Price_Total is the rounded
        ' TotalPrice of all lines.
        lc_Result = lc_XMLElementParser.CreateElement("Document_PriceValues")
        lc_Result = lc_XMLElementParser.Set_Node_Value("CurrencyCode", "Eur")
        lc_Result = lc_XMLElementParser.Set_Node_Value("VAT_Rate_Lower", "10")
        lc_Result = lc_XMLElementParser.Set_Node_Value("VAT_Rate_Upper", "20")
        lc_Result = lc_XMLElementParser.Set_Node_Value("Price_Total", TotalPrice)

        lc_Result = lc_XMLElementParser.Set_ParentElement(u_ExportParameters.ParentElement)

        lc_Result = lc_XMLElementParser.CreateElement("Company")
        If BusinessPartner.Name = String.Empty Then lc_Result = lc_XMLElementParser.Set_Node_Value("Name", "Zákazník") Else lc_Result = lc_XMLElementParser.Set_Node_Value("Name", BusinessPartner.Name)
        lc_Result = lc_XMLElementParser.Set_Node_Value("IdentificationNumber", BusinessPartner.ICO)
        lc_Result = lc_XMLElementParser.Set_Node_Value("IdentificationNumber_Tax", BusinessPartner.DIC)
        lc_Result = lc_XMLElementParser.Set_Node_Value("IdentificationNumber_VAT", BusinessPartner.ICDPH)
        lc_Result = lc_XMLElementParser.CreateElement("Address_Residence")
        lc_Result = lc_XMLElementParser.Set_Node_Value("Street_Name_Full", BusinessPartner.Ulica)
        lc_Result = lc_XMLElementParser.Set_Node_Value("Postal_Code", BusinessPartner.Psc)
        If BusinessPartner.Obec = String.Empty Then lc_Result = lc_XMLElementParser.Set_Node_Value("City", "Bratislava") Else lc_Result = lc_XMLElementParser.Set_Node_Value("City", BusinessPartner.Obec)
        lc_Result = lc_XMLElementParser.Set_Node_Value("Country", BusinessPartner.Stat)

        lc_Result = lc_XMLElementParser.Set_ParentElement(u_ExportParameters.ParentElement)

        ' The BusinessPartner element is filled from the application's configured company, while
        ' the Company element above holds this order's partner.
        lc_Result = lc_XMLElementParser.CreateElement("BusinessPartner")
        lc_Result = lc_XMLElementParser.Set_Node_Value("Name", MAIN.pb_AppEngine.AppConfiguration.Company.Name)
        lc_Result = lc_XMLElementParser.Set_Node_Value("IdentificationNumber", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber)
        lc_Result = lc_XMLElementParser.Set_Node_Value("IdentificationNumber_Tax", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber_Tax)
        lc_Result = lc_XMLElementParser.Set_Node_Value("IdentificationNumber_VAT", MAIN.pb_AppEngine.AppConfiguration.Company.IdentificationNumber_VAT)
        lc_Result = lc_XMLElementParser.CreateElement("Address_Residence")
        lc_Result = lc_XMLElementParser.Set_Node_Value("Street_Name_Full", MAIN.pb_AppEngine.AppConfiguration.Company.Street)
        lc_Result = lc_XMLElementParser.Set_Node_Value("Postal_Code", MAIN.pb_AppEngine.AppConfiguration.Company.PostalCode)
        lc_Result = lc_XMLElementParser.Set_Node_Value("City", MAIN.pb_AppEngine.AppConfiguration.Company.City)
        lc_Result = lc_XMLElementParser.Set_Node_Value("Country", MAIN.pb_AppEngine.AppConfiguration.Company.Region)

        lc_Result = lc_XMLElementParser.Set_ParentElement(u_ExportParameters.ParentElement)

        ' This call's result is not stored, unlike the other parser calls.
        lc_XMLElementParser.Set_Node_Value("Person_Registered", MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName)

        lc_Result = lc_XMLElementParser.Set_ParentElement(u_ExportParameters.ParentElement)

        ' Items is created last and left empty. OrderItems_Export_ToXML locates it by absolute
        ' path and fills it.
        lc_Result = lc_XMLElementParser.CreateElement("Items")

        ' Reports success whatever the individual parser calls returned, since every lc_Result is
        ' overwritten and never checked.
        liException.Result = True
        Return liException
    End Function

    ''' <summary>
    ''' Adds one Item element per line under the Items element found by path. It stops early only
    ''' when locating that element or creating an Item fails.
    ''' </summary>
    Public Function OrderItems_Export_ToXML(ByVal u_ExportParameters As cls_DataRecordExportParams) As ZalvonoException
        On Error Resume Next
        Dim liException As ZalvonoException = GetDefault()

        For liCounter As Integer = 0 To lc_Items.Count - 1
            Dim lc_Result As ZalvonoException = GetDefault()

            Dim lc_ParentElement As XmlElement = Nothing

            Dim lc_XMLElementParser As New XMLElementParser(u_ExportParameters.ParentElement)

            ' A new parser is re-pointed at the same absolute path on each pass, so each Item is
            ' created as a sibling under the one Items element.
            lc_Result = lc_XMLElementParser.Set_ParentElement("/OBERON/Data/OrdersReceived/Record/Items")
            If Not lc_Result.Result Then Return lc_Result
            lc_Result = lc_XMLElementParser.CreateElement("Item")
            If Not lc_Result.Result Then Return lc_Result
            lc_Result = lc_XMLElementParser.Set_Node_Value("Number", lc_Items(liCounter).Number)
            lc_Result = lc_XMLElementParser.Set_Node_Value("Name", lc_Items(liCounter).Name)
            lc_Result = lc_XMLElementParser.Set_Node_Value("IDNum_Stock", lc_Items(liCounter).IDNum_Stock)
            lc_Result = lc_XMLElementParser.Set_Node_Value("IDNum_Stock_Card", lc_Items(liCounter).IDNum_Stock_Card)
            ' When Unit_Calculation is set, Unit_Other is written into both Unit and Unit_Other,
            ' and the amounts are crossed: Amount_Unit receives AmountToSell_Other and
            ' Amount_UnitOther receives AmountToSell.
            If lc_Items(liCounter).Unit_Calculation = True Then
                lc_Result = lc_XMLElementParser.Set_Node_Value("Unit", lc_Items(liCounter).Unit_Other)
                lc_Result = lc_XMLElementParser.Set_Node_Value("Unit_Other", lc_Items(liCounter).Unit_Other)
                lc_Result = lc_XMLElementParser.Set_Node_Value("Unit_Other_Coeficient", lc_Items(liCounter).Unit_Other_Coeficient)
                lc_Result = lc_XMLElementParser.Set_Node_Value("Amount_Unit", lc_Items(liCounter).AmountToSell_Other)
                lc_Result = lc_XMLElementParser.Set_Node_Value("Amount_UnitOther", lc_Items(liCounter).AmountToSell)
            Else
                lc_Result = lc_XMLElementParser.Set_Node_Value("Unit", lc_Items(liCounter).Unit)
                lc_Result = lc_XMLElementParser.Set_Node_Value("Amount_Unit", lc_Items(liCounter).AmountToSell)
            End If
            ' Failures from these value writes are not checked, so a line can be exported with
            ' missing fields.
            lc_Result = lc_XMLElementParser.Set_Node_Value("VAT_Rate", lc_Items(liCounter).VAT_Rate)
            lc_Result = lc_XMLElementParser.Set_Node_Value("Price_WithoutVAT", lc_Items(liCounter).Price_WithoutVAT)
            lc_Result = lc_XMLElementParser.Set_Node_Value("Price_WithoutVAT_Unit", lc_Items(liCounter).Price_WithoutVAT_Unit)
            lc_Result = lc_XMLElementParser.Set_Node_Value("Price_WithVAT", lc_Items(liCounter).Price_WithVAT)
            lc_Result = lc_XMLElementParser.Set_Node_Value("Price_WithVAT_Unit", lc_Items(liCounter).Price_WithVAT_Unit)
            lc_Result = lc_XMLElementParser.Set_Node_Value("Price_WithVAT_WithoutDiscount", lc_Items(liCounter).Price_WithVAT_WithoutDiscount)
            lc_Result = lc_XMLElementParser.Set_Node_Value("BarCode", lc_Items(liCounter).BarCode)
            lc_Result = lc_XMLElementParser.Set_Node_Value("CashRegister_Code", lc_Items(liCounter).CashRegister_Code)
            lc_Result = lc_XMLElementParser.Set_Node_Value("Discount", lc_Items(liCounter).Discount)
            lc_Result = lc_XMLElementParser.Set_Node_Value("Notice", lc_Items(liCounter).Notice)
        Next

        liException.Result = True
        Return liException
    End Function

    ''' <summary>
    ''' Returns the index of the first line with this stock card, or -1 if there is none. The
    ''' argument is a Long, so callers passing an Integer ID widen it.
    ''' </summary>
    Public Function IndexOf(ByVal u_IDNum_StockCard As Long) As Integer
        On Error Resume Next
        Dim liResult As Integer = -1

        For liCounter As Integer = 0 To lc_Items.Count - 1
            If u_IDNum_StockCard = lc_Items(liCounter).IDNum_Stock_Card Then
                liResult = liCounter
                Exit For
            End If
        Next

        Return liResult
    End Function

    ''' <summary>
    ''' Builds a new list, so adding to or removing from the result leaves this collection's list
    ''' unchanged.
    ''' </summary>
    Public Function ToList() As Generic.List(Of cls_OrderReceived)
        Dim lc_Result As Generic.List(Of cls_OrderReceived) = New Generic.List(Of cls_OrderReceived)

        For liCounter As Integer = 0 To Me.Count - 1
            lc_Result.Add(ItemByIndex(liCounter))
        Next

        Return lc_Result

    End Function

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The disposing branch releases nothing, so disposing the collection does not dispose its
        ' lines; Clear and Remove(item) are the members that do.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set even on repeat calls, so later calls see the collection as already disposed.
        Me.disposedValue = True
    End Sub

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object after an explicit
        ' Dispose.
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
