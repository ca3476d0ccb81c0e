' Models a receive note: header fields, a business partner object and a list of ReceiveNote_Item
' rows. Items are matched by stock card id (Add, Get_Index), by item id (Remove), by name (the
' StockCard_Income_Data copy methods) or by number (Get_ID). Adds through the two-argument Add and
' removals through Remove are reported through ev_ItemChange. GetIDNumOfStocks collects the
' distinct stock ids of the items, and the per-stock methods (price total, header export, items
' export) filter items by such an id. The items export writes under a fixed Items path, which the
' header export creates as its last step, so the header must be exported first. Most methods run
' under On Error Resume Next, so failures are suppressed and the method returns with whatever was
' done up to that point.
Imports System.XML

Imports SolraVo.Basic.Numerics.mod_Numerics
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Exceptions.mod_Exceptions
Imports SolraVo.Basic.Reflexion.mod_Reflexion
Imports SolraVo.Basic.XML
Imports DALROTRO.OBERONSaleEngine

''' <summary>
''' Dispose only sets a flag, so a disposed note keeps its items and stays usable.
''' </summary>
Public Class ReceiveNote
    Implements IDisposable

    ''' <summary>
    ''' This class raises Add, Edit and Delete with the event below. Clear is not raised anywhere in
    ''' this file.
    ''' </summary>
    Enum enm_Action As Byte
        Add = 0
        Edit = 1
        Delete = 2
        Clear = 3
    End Enum

    ''' <summary>
    ''' The constructor creates an empty list. The field is public, so outside code can add to it or
    ''' replace it without raising ev_ItemChange. If it is set to Nothing, the loops below fail
    ''' silently under On Error Resume Next.
    ''' </summary>
    Public ReceiveNote_Items As List(Of ReceiveNote_Item) = Nothing

    ''' <summary>
    ''' Only the two-argument Add, Remove and direct calls to on_ItemChange raise this event.
    ''' Add(item), Change_AmountToSell and the StockCard_Income_Data setters change items without
    ''' notice.
    ''' </summary>
    Public Event ev_ItemChange(ByVal u_enm_Action As enm_Action, ByVal u_cls_Document_Item As ReceiveNote_Item)

    ''' <summary>
    ''' The values are not consecutive, so store and compare them as named members rather than as
    ''' positions.
    ''' </summary>
    Public Enum enm_Document_State
        Unknown = 0
        Pending_Order = 2
        PreparationInProgress = 8
        Completed = 64
        Canceled_Order = 1024
    End Enum
    ''' <summary>
    ''' Stored as a Byte, with the two values 1 and 11.
    ''' </summary>
    Public Enum enm_Order_DocumentType As Byte
        Order = 1
        Order_FC = 11
    End Enum

#Region " Properties "

    Private prp_IDNum As Long
    Property IDNum() As Long
        Get
            Return prp_IDNum
        End Get
        Set(ByVal value As Long)
            prp_IDNum = value
        End Set
    End Property

    Private prp_IDNum_Specified As Boolean
    Property IDNum_Specified() As Boolean
        Get
            Return prp_IDNum_Specified
        End Get
        Set(ByVal value As Boolean)
            prp_IDNum_Specified = value
        End Set
    End Property

    Private prp_Document_Number As String
    Property Document_Number() As String
        Get
            Return prp_Document_Number
        End Get
        Set(ByVal value As String)
            prp_Document_Number = value
        End Set
    End Property

    Private prp_External_Document_Number As String
    Property External_Document_Number() As String
        Get
            Return prp_External_Document_Number
        End Get
        Set(ByVal value As String)
            prp_External_Document_Number = value
        End Set
    End Property

    Private prp_Date_Document As Date
    Property Date_Document() As Date
        Get
            Return prp_Date_Document
        End Get
        Set(ByVal value As Date)
            prp_Date_Document = value
        End Set
    End Property

    ''' <summary>
    ''' This date is held as text, unlike Date_Document. The header export reads neither property:
    ''' it writes the current time for both dates.
    ''' </summary>
    Private prp_Date_Delivery As String
    Property Date_Delivery() As String
        Get
            Return prp_Date_Delivery
        End Get
        Set(ByVal value As String)
            prp_Date_Delivery = value
        End Set
    End Property

    Private prp_Notice As String
    Property Notice() As String
        Get
            Return prp_Notice
        End Get
        Set(ByVal value As String)
            prp_Notice = value
        End Set
    End Property

    ''' <summary>
    ''' The header export writes the configured webservice login name into Person_Registered, not
    ''' this value.
    ''' </summary>
    Private prp_Person_Registered As String
    Property Person_Registered() As String
        Get
            Return prp_Person_Registered
        End Get
        Set(ByVal value As String)
            prp_Person_Registered = value
        End Set
    End Property

    Private prp_Document_Text_BeforeItems As String
    Property Document_Text_BeforeItems() As String
        Get
            Return prp_Document_Text_BeforeItems
        End Get
        Set(ByVal value As String)
            prp_Document_Text_BeforeItems = value
        End Set
    End Property

    Private prp_Document_Text_AfterItems As String
    Property Document_Text_AfterItems() As String
        Get
            Return prp_Document_Text_AfterItems
        End Get
        Set(ByVal value As String)
            prp_Document_Text_AfterItems = value
        End Set
    End Property

    Private prp_Document_State As enm_Document_State
    Property Document_State() As enm_Document_State
        Get
            Return prp_Document_State
        End Get
        Set(ByVal value As enm_Document_State)
            prp_Document_State = value
        End Set
    End Property

    Private prp_DocumentBalanced As String
    Property DocumentBalanced() As String
        Get
            Return prp_DocumentBalanced
        End Get
        Set(ByVal value As String)
            prp_DocumentBalanced = value
        End Set
    End Property

    Private prp_DocumentBalancedIDNum As Long
    Property DocumentBalancedIDNum() As Long
        Get
            Return prp_DocumentBalancedIDNum
        End Get
        Set(ByVal value As Long)
            prp_DocumentBalancedIDNum = value
        End Set
    End Property

    Private prp_Document_Type_Name As String
    Property Document_Type_Name() As String
        Get
            Return prp_Document_Type_Name
        End Get
        Set(ByVal value As String)
            prp_Document_Type_Name = value
        End Set
    End Property

    Private prp_Document_Type As enm_Order_DocumentType
    Property Document_Type() As enm_Order_DocumentType
        Get
            Return prp_Document_Type
        End Get
        Set(ByVal value As enm_Order_DocumentType)
            prp_Document_Type = value
        End Set
    End Property

    Private prp_Document_Classification As String
    Property Document_Classification() As String
        Get
            Return prp_Document_Classification
        End Get
        Set(ByVal value As String)
            prp_Document_Classification = value
        End Set
    End Property

    ''' <summary>
    ''' Backing field for TotalPrice. It is overwritten on every read, so it holds only the last
    ''' computed total.
    ''' </summary>
    Private prp_TotalPrice As Decimal
    ''' <summary>
    ''' Sums PriceWithVAT over every item of the note, whatever its stock, and then rounds to two
    ''' decimals. For example, item prices 1.231 and 2.112 give 3.343, which is returned as 3.34.
    ''' Errors are suppressed, so a failing item is skipped and the partial sum is returned.
    ''' </summary>
    ReadOnly Property TotalPrice() As Decimal
        Get
            On Error Resume Next

            ' Resets the Decimal to zero so that repeated reads do not keep adding onto the
            ' previous total.
            prp_TotalPrice = Nothing
            Dim iCnt_Document_Item As Integer
            For iCnt_Document_Item = 0 To Me.ReceiveNote_Items.Count - 1
                prp_TotalPrice = Decimal.Add(prp_TotalPrice, Me.ReceiveNote_Items.Item(iCnt_Document_Item).PriceWithVAT)
            Next

            ' Rounding goes through Double, so the sum passes through Double precision before the
            ' two-decimal result is stored back as Decimal.
            prp_TotalPrice = Round(Convert.ToDouble(prp_TotalPrice), 2, enm_RoundType.Math)
            Return prp_TotalPrice
        End Get
    End Property

    ''' <summary>
    ''' These separate partner text fields are not read by the header export. It takes partner data
    ''' from the BusinessPartner object instead.
    ''' </summary>
    Private prp_BusinessPartner_Name As String
    Property BusinessPartner_Name() As String
        Get
            Return prp_BusinessPartner_Name
        End Get
        Set(ByVal value As String)
            prp_BusinessPartner_Name = value
        End Set
    End Property

    Private prp_BusinessPartner_City As String
    Property BusinessPartner_City() As String
        Get
            Return prp_BusinessPartner_City
        End Get
        Set(ByVal value As String)
            prp_BusinessPartner_City = value
        End Set
    End Property

    Private prp_BusinessPartner_PSC As String
    Property BusinessPartner_PSC() As String
        Get
            Return prp_BusinessPartner_PSC
        End Get
        Set(ByVal value As String)
            prp_BusinessPartner_PSC = value
        End Set
    End Property

    Private prp_BusinessPartner_Street As String
    Property BusinessPartner_Street() As String
        Get
            Return prp_BusinessPartner_Street
        End Get
        Set(ByVal value As String)
            prp_BusinessPartner_Street = value
        End Set
    End Property

    Private prp_BusinessPartner_IdentificationNumber As String
    Property BusinessPartner_IdentificationNumber() As String
        Get
            Return prp_BusinessPartner_IdentificationNumber
        End Get
        Set(ByVal value As String)
            prp_BusinessPartner_IdentificationNumber = value
        End Set
    End Property

    Private prp_BusinessPartner_IdentificationNumberTax As String
    Property BusinessPartner_IdentificationNumberTax() As String
        Get
            Return prp_BusinessPartner_IdentificationNumberTax
        End Get
        Set(ByVal value As String)
            prp_BusinessPartner_IdentificationNumberTax = value
        End Set
    End Property

    Private prp_BusinessPartner_IdentificationNumberVat As String
    Property BusinessPartner_IdentificationNumberVat() As String
        Get
            Return prp_BusinessPartner_IdentificationNumberVat
        End Get
        Set(ByVal value As String)
            prp_BusinessPartner_IdentificationNumberVat = value
        End Set
    End Property

    Private prp_BusinessPartner_Branch As String
    Property BusinessPartner_Branch() As String
        Get
            Return prp_BusinessPartner_Branch
        End Get
        Set(ByVal value As String)
            prp_BusinessPartner_Branch = value
        End Set
    End Property

    ''' <summary>
    ''' The field is public as well as wrapped by the property, so both write the same reference.
    ''' The header export reads Name, ICO, DIC, ICDPH, Ulica, Psc, Obec and Stat from it, so it must
    ''' be assigned before exporting.
    ''' </summary>
    Public prp_BusinessPartner As BusinessPartner
    Property BusinessPartner() As BusinessPartner
        Get
            Return prp_BusinessPartner
        End Get
        Set(ByVal value As BusinessPartner)
            prp_BusinessPartner = value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' This is public, so outside code can raise ev_ItemChange for changes made directly on
    ''' ReceiveNote_Items.
    ''' </summary>
    Public Sub on_ItemChange(ByVal u_enm_Action As enm_Action, ByVal u_cls_Document_Item As ReceiveNote_Item)
        RaiseEvent ev_ItemChange(u_enm_Action, u_cls_Document_Item)
    End Sub

    ''' <summary>
    ''' Creates the item list up front so that the lookup and export loops can assume it exists.
    ''' </summary>
    Public Sub New()
        Me.ReceiveNote_Items = New List(Of ReceiveNote_Item)
    End Sub

    ''' <summary>
    ''' Appends with no duplicate check and without raising ev_ItemChange. Any exception, for
    ''' example from a missing list, is swallowed, and the item is simply not added.
    ''' </summary>
    Public Sub Add(ByVal item As ReceiveNote_Item)
        Try
            Me.ReceiveNote_Items.Add(item)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Merges by IDNum_StockCard, using the first match from Get_Index. With u_AddToExisting set
    ''' and a match found, the existing row is updated and Edit is raised for it; the incoming
    ''' object itself is not stored. Otherwise the item is appended, even when its stock card
    ''' already exists, and Add is raised. A Nothing item throws on IDNum_StockCard and is swallowed
    ''' with no change.
    ''' </summary>
    Public Sub Add(ByVal item As ReceiveNote_Item, ByVal u_AddToExisting As Boolean)
        Try
            Dim iIndex As Integer = Me.Get_Index(item.IDNum_StockCard)
            If iIndex >= 0 Then
                If u_AddToExisting Then
                    ' Example: an existing amount of 1.25 plus an incoming 2.333 gives 3.583. The
                    ' next line rounds this to 3.58. AmountToSell_Other is summed but not rounded.
                    Me.ReceiveNote_Items.Item(iIndex).AmountToSell = Decimal.Add(Me.ReceiveNote_Items.Item(iIndex).AmountToSell, item.AmountToSell)
                    Me.ReceiveNote_Items.Item(iIndex).AmountToSell = Round(Convert.ToDouble(Me.ReceiveNote_Items.Item(iIndex).AmountToSell), 2, enm_RoundType.Math)
                    Me.ReceiveNote_Items.Item(iIndex).AmountToSell_Other = Decimal.Add(Me.ReceiveNote_Items.Item(iIndex).AmountToSell_Other, item.AmountToSell_Other)
                    ' The incoming unit price replaces the stored one instead of being averaged,
                    ' so the last added line sets the price for the merged quantity.
                    Me.ReceiveNote_Items.Item(iIndex).PriceWithVATUnit = item.PriceWithVATUnit
                    Me.on_ItemChange(enm_Action.Edit, Me.ReceiveNote_Items.Item(iIndex))
                Else
                    Me.ReceiveNote_Items.Add(item)
                    Me.on_ItemChange(enm_Action.Add, item)
                End If
            Else
                Me.ReceiveNote_Items.Add(item)
                Me.on_ItemChange(enm_Action.Add, item)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies price, unit and amount from items whose Name equals u_Name into the caller's record.
    ''' Every matching item is applied in turn, so the last match wins. Alternate-unit data,
    ''' including Use_Alternate_Unit = True, is copied only when the item has Unit_Calculation set;
    ''' otherwise the record keeps its previous alternate fields. Result becomes True only on a
    ''' match. An empty name returns False at once.
    ''' </summary>
    Public Function Set_StockCard_Income_Data_FromExisting_Item(ByVal u_Name As String, ByRef urf_StockCard_Income_Data As StockCard_Income_Data) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim uExError As mod_Exceptions.ZalvonoException = GetDefault()

        If u_Name = String.Empty Then
            uExError.Result = False
            Return uExError
        End If

        Dim iCnt_Item As Integer

        For iCnt_Item = 0 To Me.ReceiveNote_Items.Count - 1
            If Me.ReceiveNote_Items.Item(iCnt_Item).Name = u_Name Then
                With Me.ReceiveNote_Items.Item(iCnt_Item)
                    urf_StockCard_Income_Data.PriceWithVAT_Unit = .PriceWithVATUnit
                    urf_StockCard_Income_Data.Unit = .Unit
                    urf_StockCard_Income_Data.Amount = .AmountToSell

                    If .Unit_Calculation Then
                        urf_StockCard_Income_Data.PriceWithVAT_Unit_Income = .Price_WithVAT_Unit_Other
                        urf_StockCard_Income_Data.Unit_Income = .Unit_Other
                        urf_StockCard_Income_Data.Unit_Income_Coeficient = Convert.ToDouble(.Unit_Other_Coeficient)
                        urf_StockCard_Income_Data.Use_Alternate_Unit = True
                    End If

                    uExError.Result = True
                End With
            End If
        Next

        Return uExError
    End Function
    ''' <summary>
    ''' The reverse of the previous method: it writes the record into every item named u_Name.
    ''' Alternate amounts, prices, unit and coefficient are written only when the record's
    ''' Use_Alternate_Unit is set. The item's Unit_Calculation flag is never changed here, so an
    ''' item whose flag was previously off can get alternate values that the export will not write.
    ''' </summary>
    Public Function Set_ReceiveNote_Item_From_StockCard_Income_Data(ByVal u_Name As String, ByRef urf_StockCard_Income_Data As StockCard_Income_Data) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim uExError As mod_Exceptions.ZalvonoException = GetDefault()

        If u_Name = String.Empty Then
            uExError.Result = False
            Return uExError
        End If

        Dim iCnt_Item As Integer

        For iCnt_Item = 0 To Me.ReceiveNote_Items.Count - 1
            If Me.ReceiveNote_Items.Item(iCnt_Item).Name = u_Name Then
                With Me.ReceiveNote_Items.Item(iCnt_Item)
                    .PriceWithVATUnit = urf_StockCard_Income_Data.PriceWithVAT_Unit
                    .Unit = urf_StockCard_Income_Data.Unit
                    .AmountToSell = urf_StockCard_Income_Data.Amount

                    If urf_StockCard_Income_Data.Use_Alternate_Unit Then
                        .AmountToSell_Other = urf_StockCard_Income_Data.Amount_Income
                        .Price_WithVAT_Unit_Other = urf_StockCard_Income_Data.PriceWithVAT_Unit_Income
                        .Unit_Other = urf_StockCard_Income_Data.Unit_Income
                        .Unit_Other_Coeficient = urf_StockCard_Income_Data.Unit_Income_Coeficient
                    End If

                    uExError.Result = True
                End With
            End If
        Next

        Return uExError
    End Function

    ''' <summary>
    ''' Sets the amount on every item with this stock card id. There is no rounding, no merge and no
    ''' ev_ItemChange. If nothing matches, nothing changes.
    ''' </summary>
    Public Sub Change_AmountToSell(ByVal u_ID As Integer, ByVal u_AmountToSell As Decimal)
        On Error Resume Next

        Dim iCnt As Integer
        For iCnt = 0 To Me.ReceiveNote_Items.Count - 1
            If Me.ReceiveNote_Items.Item(iCnt).IDNum_StockCard = u_ID Then
                Me.ReceiveNote_Items.Item(iCnt).AmountToSell = u_AmountToSell
            End If
        Next

    End Sub
    ''' <summary>
    ''' Looks items up by Number, not by name or id, and returns the stock card id through u_ID.
    ''' When several items match, the last one wins. When none match, or the number is empty, u_ID
    ''' is left as the caller passed it, so the caller should preset a value it can recognise.
    ''' </summary>
    Public Sub Get_ID(ByVal u_Number As String, ByRef u_ID As Integer)
        On Error Resume Next

        If u_Number = String.Empty Then Exit Sub
        Dim iCnt_Items As Integer
        For iCnt_Items = 0 To Me.ReceiveNote_Items.Count - 1
            If Me.ReceiveNote_Items.Item(iCnt_Items).Number = u_Number Then
                u_ID = Me.ReceiveNote_Items.Item(iCnt_Items).IDNum_StockCard
            End If
        Next

    End Sub
    ''' <summary>
    ''' Like Set_StockCard_Income_Data_FromExisting_Item, but it always sets Use_Alternate_Unit from
    ''' the item's Unit_Calculation, so it can also switch the flag off. It does not copy the amount
    ''' and has no empty-name check. The last matching item wins.
    ''' </summary>
    Public Function Get_ExistingReceiveNote_Prices(ByVal u_StockCardName As String, ByRef urf_StockCard_Income_Data As StockCard_Income_Data) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim uExError As mod_Exceptions.ZalvonoException = GetDefault()

        If Me.ReceiveNote_Items.Count > 0 Then

            Dim iCnt_ReceiveNoteItems As Integer

            For iCnt_ReceiveNoteItems = 0 To Me.ReceiveNote_Items.Count - 1
                If Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Name = u_StockCardName Then
                    urf_StockCard_Income_Data.PriceWithVAT_Unit = Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).PriceWithVATUnit
                    urf_StockCard_Income_Data.Unit = Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit
                    urf_StockCard_Income_Data.Use_Alternate_Unit = Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit_Calculation
                    If Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit_Calculation Then
                        urf_StockCard_Income_Data.PriceWithVAT_Unit_Income = Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Price_WithVAT_Unit_Other
                        urf_StockCard_Income_Data.Unit_Income = Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit_Other
                        urf_StockCard_Income_Data.Unit_Income_Coeficient = Convert.ToDouble(Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit_Other_Coeficient)
                    End If
                    uExError.Result = True
                End If
            Next
        End If

        Return uExError
    End Function
    ''' <summary>
    ''' Returns the index of the first item with the given stock card id, or -1. For example, stock
    ''' cards [5, 7, 5] and a request for 5 give 0. A missing list also yields -1, because the error
    ''' is suppressed before iIndex changes.
    ''' </summary>
    Public Function Get_Index(ByVal u_IDNum_StockCard As Long) As Integer
        On Error Resume Next
        Dim iIndex As Integer = -1

        Dim iCnt_Item As Integer
        For iCnt_Item = 0 To Me.ReceiveNote_Items.Count - 1
            If u_IDNum_StockCard = Me.ReceiveNote_Items.Item(iCnt_Item).IDNum_StockCard Then
                iIndex = iCnt_Item
                Exit For
            End If
        Next

        Return iIndex

    End Function
    ''' <summary>
    ''' Returns -1 through u_Amount when no item has the stock card id, so the caller can tell a
    ''' missing item from a zero amount. The Integer id is widened to Long for Get_Index.
    ''' </summary>
    Public Sub Get_ItemAmount(ByVal u_ID As Integer, ByRef u_Amount As Decimal)
        On Error Resume Next
        Dim iIndex As Integer = Me.Get_Index(u_ID)

        If iIndex >= 0 Then
            u_Amount = Me.ReceiveNote_Items(iIndex).AmountToSell
        Else
            u_Amount = -1
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing for a missing or empty list. For an index outside 0 to Count-1 (for example
    ''' 3 with three items) it reports error code 9020 through mod_Exceptions.Throw. Any exception
    ''' raised there is absorbed by On Error Resume Next, so the next line still returns Nothing.
    ''' </summary>
    Public Function ItemByIndex(ByVal index As Integer) As ReceiveNote_Item
        On Error Resume Next
        Dim uItem As ReceiveNote_Item = Nothing

        If Me.ReceiveNote_Items Is Nothing OrElse Me.ReceiveNote_Items.Count = 0 Then
            Return Nothing
        End If

        If (index < 0 OrElse Me.ReceiveNote_Items.Count <= index) Then
            mod_Exceptions.[Throw]("Index mimo rozsah.", 9020)
            Return Nothing
        End If

        uItem = Me.ReceiveNote_Items.Item(index)

        Return uItem
    End Function
    ''' <summary>
    ''' Takes the item id as text and converts it with CLng. If the conversion fails, Err is set and
    ''' the method returns Nothing. It removes only the first item whose IDNum matches, raises
    ''' Delete with that removed object and returns it. If nothing matches, the unassigned Object
    ''' yields Nothing.
    ''' </summary>
    Public Function Remove(ByVal u_IDNum As String) As Object
        On Error Resume Next
        Dim bState As Boolean = False
        Dim iIndex As Integer = -1

        Dim objb_Item As Object

        Dim l_IDNum As Long = CLng(u_IDNum)
        If Err.Number <> 0 Then Return Nothing

        Dim iCnt_Items As Integer
        For iCnt_Items = 0 To Me.ReceiveNote_Items.Count - 1
            If Me.ReceiveNote_Items.Item(iCnt_Items).IDNum = l_IDNum Then
                objb_Item = Me.ReceiveNote_Items.Item(iCnt_Items)
                bState = Me.ReceiveNote_Items.Remove(Me.ReceiveNote_Items.Item(iCnt_Items))
                If bState = False Then
                    MsgBox("Chyba pri vymazaní položky '" & Me.ReceiveNote_Items.Item(iCnt_Items).Name & "'.", MsgBoxStyle.Information, "Zmazanie položky")
                Else
                    Me.on_ItemChange(enm_Action.Delete, CType(objb_Item, ReceiveNote_Item))
                End If
                ' The For bound was fixed before the removal, so continuing the loop would read
                ' one slot past the shortened list.
                Exit For
            End If
        Next

        Return objb_Item

    End Function
    ''' <summary>
    ''' Matches by item IDNum against the text argument. It sets Amount_Delivered from the passed
    ''' value rather than from the stored one: with loose typing, "3" + 1 becomes 4. This applies to
    ''' every matching item. A non-numeric argument fails silently and leaves the amount unchanged.
    ''' </summary>
    Public Sub Increase_AmountDelivered(ByVal u_IDNum As String, ByVal u_AmountDelivered As String)
        On Error Resume Next
        Dim iCnt As Integer
        For iCnt = 0 To Me.ReceiveNote_Items.Count - 1
            If Me.ReceiveNote_Items.Item(iCnt).IDNum = u_IDNum Then
                Me.ReceiveNote_Items.Item(iCnt).Amount_Delivered = u_AmountDelivered + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Changes only items whose current Amount_Delivered is above zero, so a stored zero is never
    ''' lowered. The new value comes from the argument, not the stored amount: "3" gives 2 even if 5
    ''' was stored.
    ''' </summary>
    Public Sub Decrease_AmountDelivered(ByVal u_IDNum As String, ByVal u_AmountDelivered As String)
        On Error Resume Next
        Dim iCnt As Integer
        For iCnt = 0 To Me.ReceiveNote_Items.Count - 1
            If Me.ReceiveNote_Items.Item(iCnt).IDNum = u_IDNum Then
                If Me.ReceiveNote_Items.Item(iCnt).Amount_Delivered > 0 Then
                    Me.ReceiveNote_Items.Item(iCnt).Amount_Delivered = u_AmountDelivered - 1
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Appends each item's IDNum_Stock to the caller's list in order of first appearance and skips
    ''' ids already present, including ids the caller put there. For example, item stocks [3, 5, 3]
    ''' added to an empty list give [3, 5]. These ids are the ones the per-stock total and export
    ''' methods filter on. Result ends True even if steps failed under On Error Resume Next.
    ''' </summary>
    Public Function GetIDNumOfStocks(ByRef u_Stocks_IDNum As List(Of Long)) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim uExError As mod_Exceptions.ZalvonoException = GetDefault()

        Dim lIDNumStock As Long = Nothing

        '=== Collect the data ============================================================
        Dim iCnt_ReceiveNoteItems As Integer
        For iCnt_ReceiveNoteItems = 0 To Me.ReceiveNote_Items.Count - 1
            lIDNumStock = Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).IDNum_Stock

            If u_Stocks_IDNum.Contains(lIDNumStock) Then
                Continue For
            Else
                u_Stocks_IDNum.Add(lIDNumStock)
            End If
        Next
        uExError.Result = True

        '=== Result ======================================================================
        Return uExError
    End Function

#Region " Reporting "
    ''' <summary>
    ''' Searches the application's configured stock list and keeps the name of the last entry whose
    ''' IDNum matches. Success is judged only by u_StockName being non-empty, so the caller must
    ''' pass an empty string: a preset value would count as found even with no match. On failure
    ''' only Description is set.
    ''' </summary>
    Public Function Get_StockNameByIDNum(ByVal u_IDNumStock As Long, ByRef u_StockName As String) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim uExError As mod_Exceptions.ZalvonoException = GetDefault()

        Dim iCnt_Stocks As Integer
        For iCnt_Stocks = 0 To pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Count - 1
            If pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList(iCnt_Stocks).IDNum = u_IDNumStock Then
                u_StockName = pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList(iCnt_Stocks).Name
            End If
        Next

        If u_StockName = String.Empty Then
            uExError.Description = "Nepodarilo sa nájsť názov skladu."
        Else
            uExError.Result = True
        End If

        Return uExError
    End Function
    ''' <summary>
    ''' Works on the note passed in, not on Me. For each item of the given stock, it multiplies the
    ''' unit price by the amount and rounds to two decimals. Math.Round on Decimal rounds midpoints
    ''' to even, so 0.125 becomes 0.12, while 1.25 × 3 = 3.75 stays 3.75. Summing lines rounded one
    ''' by one can differ from TotalPrice, which sums PriceWithVAT and rounds only once.
    ''' </summary>
    Public Sub CalculatePriceTotal_ByStockIDNum(ByVal u_IDNumStock As Long, ByVal u_ReceiveNote As ReceiveNote, ByRef u_PriceTotal As Decimal)
        On Error Resume Next

        u_PriceTotal = Nothing
        Dim dPriceWithVAT As Decimal = Nothing

        Dim iCnt_ReceiveNoteItems As Integer
        For iCnt_ReceiveNoteItems = 0 To u_ReceiveNote.ReceiveNote_Items.Count - 1
            With u_ReceiveNote.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems)
                If .IDNum_Stock = u_IDNumStock Then
                    'Calculate the price for 1 item
                    dPriceWithVAT = Decimal.Multiply(.PriceWithVATUnit, .AmountToSell)
                    dPriceWithVAT = Math.Round(dPriceWithVAT, 2)

                    'Sum up the prices
                    u_PriceTotal = Decimal.Add(u_PriceTotal, dPriceWithVAT)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Adds the name of every item whose Amount_Delivered is exactly zero to the caller's list. The
    ''' list is not cleared first, so repeated calls pile up names. Result is always set True.
    ''' </summary>
    Public Function get_InvalidItems(ByVal u_ReceiveNote As ReceiveNote, ByRef u_SkippedItems As List(Of String)) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim uExError As mod_Exceptions.ZalvonoException = GetDefault()

        Dim iCnt_ReceiveNoteItems As Integer
        For iCnt_ReceiveNoteItems = 0 To u_ReceiveNote.ReceiveNote_Items.Count - 1
            If Decimal.Compare(u_ReceiveNote.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Amount_Delivered, Decimal.Zero) = 0 Then
                u_SkippedItems.Add(u_ReceiveNote.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Name)
            End If
        Next

        uExError.Result = True
        Return uExError
    End Function

    ''' <summary>
    ''' Writes the header for one stock under the export parameters' parent element. It writes
    ''' constant document number and type values, the stock name, the external number (used twice),
    ''' the current time for both dates, a price section, the partner, the own company, the
    ''' registering user, and finally an empty Items element. Only a failed stock-name lookup ends
    ''' the method early. The other write results are overwritten without being checked, so the
    ''' method otherwise returns True.
    ''' </summary>
    Public Function ReceiveNote_Header_Export_ToXML(ByVal u_ExportParameters As cls_DataRecordExportParams, ByVal u_IDNumStock As Long) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim uExErrorToReturn As mod_Exceptions.ZalvonoException = GetDefault()
        Dim uExError As mod_Exceptions.ZalvonoException = GetDefault()

        '--- Create XML node parser --- [/OBERON/Data/ReceiveNotes]-------------------------------------------------------------------------------------------------------------
        Dim xElementOBERONTransmissionData As System.Xml.XmlElement = Nothing
        Dim uElementParser As New XMLElementParser(u_ExportParameters.ParentElement)

        '--- Set values into XML node [/OBERON/Data/ReceiveNotes] -------------------------------------------------------------------------------------------------------------
        uExError = uElementParser.Set_Node_Value("Document_Number", "1", False, False)
        uExError = uElementParser.Set_Node_Value("Document_Type", "101", False, False)

        '--- Get stock name by its IDNum --------------------------------------------------------------------------------------------------------------------------------------
        Dim sStockName As String = String.Empty
        uExError = Me.Get_StockNameByIDNum(u_IDNumStock, sStockName)
        ' Returns the lookup's error before any partner or item data is written, so the record is
        ' left partly built.
        If Not uExError.Result Then Return uExError

        uExError = uElementParser.Set_Node_Value("Stock", sStockName, False, False)
        uExError = uElementParser.Set_Node_Value("MovementDocument_Type_Name", "P-Tuzemsko", False, False)
        uExError = uElementParser.Set_Node_Value("Number_External", Me.External_Document_Number, False, False)
        uExError = uElementParser.Set_Node_Value("Number_DeliveryNote", Me.External_Document_Number, False, False)
        uExError = uElementParser.Set_Node_Value_Date("Date_Document", Date.Now, False, False)
        uExError = uElementParser.Set_Node_Value_Date("Date_Delivery", Date.Now, False, False)

        '--- Add section with price values -------------------------------------------------------------------------------------------------------------------------------------
        uExError = uElementParser.CreateElement("Document_PriceValues", True, False)

        uExError = uElementParser.Set_Node_Value("CurrencyCode", "Eur", False, False)
        ' VAT rates and currency are written as fixed text, not taken from the items.
        uExError = uElementParser.Set_Node_Value("VAT_Rate_Lower", "10", False, False)
        uExError = uElementParser.Set_Node_Value("VAT_Rate_Upper", "20", False, False)
        ' TotalPrice covers all items of the note, not only those of u_IDNumStock.
        uExError = uElementParser.Set_Node_Value("Price_Total", Me.TotalPrice, False, False)

        '--- Set parent element ----------------------------------------------------------------------------------------------------------------------------------------------
        uExError = uElementParser.Set_ParentElement(u_ExportParameters.ParentElement)

        '--- Insert data about Company ---------------------------------------------------------------------------------------------------------------------------------------
        uExError = uElementParser.CreateElement("Company", True, False)

        ' The Company element is filled from this note's BusinessPartner object. An empty partner
        ' name is replaced by a fixed placeholder name, and an empty city by a fixed city, so
        ' these nodes are never blank.
        If Me.BusinessPartner.Name = String.Empty Then
            uExError = uElementParser.Set_Node_Value("Name", "Zákazník", False, False)
        Else
            uExError = uElementParser.Set_Node_Value("Name", Me.BusinessPartner.Name, False, False)
        End If
        uExError = uElementParser.Set_Node_Value("IdentificationNumber", Me.BusinessPartner.ICO, False, False)
        uExError = uElementParser.Set_Node_Value("IdentificationNumber_Tax", Me.BusinessPartner.DIC, False, False)
        uExError = uElementParser.Set_Node_Value("IdentificationNumber_VAT", Me.BusinessPartner.ICDPH, False, False)

        uExError = uElementParser.CreateElement("Address_Residence", True, False)
        uExError = uElementParser.Set_Node_Value("Street_Name_Full", Me.BusinessPartner.Ulica, False, False)
        uExError = uElementParser.Set_Node_Value("Postal_Code", Me.BusinessPartner.Psc, False, False)
        If Me.BusinessPartner.Obec = String.Empty Then
            uExError = uElementParser.Set_Node_Value("City", "Bratislava", False, False)
        Else
            uExError = uElementParser.Set_Node_Value("City", Me.BusinessPartner.Obec, False, False)
        End If
        uExError = uElementParser.Set_Node_Value("Country", Me.BusinessPartner.Stat, False, False)

        '--- Set parent element ----------------------------------------------------------------------------------------------------------------------------------------------
        uExError = uElementParser.Set_ParentElement(u_ExportParameters.ParentElement)

        '--- Insert data about BusinessPartner (eg. DALROTRO, etc.) --------------------------------------------------------------------------------------------------------
        uExError = uElementParser.CreateElement("BusinessPartner", True, False)

        ' The BusinessPartner element is filled from the application's configured company data,
        ' not from this note.
        uExError = uElementParser.Set_Node_Value("Name", pb_AppEngine.AppConfiguration.Company.Name, False, False)
        uExError = uElementParser.Set_Node_Value("IdentificationNumber", pb_AppEngine.AppConfiguration.Company.IdentificationNumber, False, False)
        uExError = uElementParser.Set_Node_Value("IdentificationNumber_Tax", pb_AppEngine.AppConfiguration.Company.IdentificationNumber_Tax, False, False)
        uExError = uElementParser.Set_Node_Value("IdentificationNumber_VAT", pb_AppEngine.AppConfiguration.Company.IdentificationNumber_VAT, False, False)

        uExError = uElementParser.CreateElement("Address_Residence", True, False)
        uExError = uElementParser.Set_Node_Value("Street_Name_Full", pb_AppEngine.AppConfiguration.Company.Street, False, False)
        uExError = uElementParser.Set_Node_Value("Postal_Code", pb_AppEngine.AppConfiguration.Company.PostalCode, False, False)
        uExError = uElementParser.Set_Node_Value("City", pb_AppEngine.AppConfiguration.Company.City, False, False)
        uExError = uElementParser.Set_Node_Value("Country", pb_AppEngine.AppConfiguration.Company.Region, False, False)

        '--- Set parent element ----------------------------------------------------------------------------------------------------------------------------------------------
        uExError = uElementParser.Set_ParentElement(u_ExportParameters.ParentElement)

        ' The result of this write is not assigned, unlike the other writes.
        uElementParser.Set_Node_Value("Person_Registered", pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, False, False)

        '--- Set parent element ----------------------------------------------------------------------------------------------------------------------------------------------
        uExError = uElementParser.Set_ParentElement(u_ExportParameters.ParentElement)

        '--- Create element before writing data ------------------------------------------------------------------------------------------------------------------------------
        uExError = uElementParser.CreateElement("Items", True, False)

        uExErrorToReturn.Result = True
        Return uExErrorToReturn
    End Function
    ''' <summary>
    ''' Appends one Item element per item of the given stock under the fixed Items path. Unlike the
    ''' other methods, it uses Try/Catch, so the first exception stops the loop and returns Result
    ''' False with the exception message. Items already written stay in the XML. Individual write
    ''' results are not checked.
    ''' </summary>
    Public Function ReceiveNote_Items_Export_ToXML(ByVal u_ExportParameters As cls_DataRecordExportParams, ByVal u_IDNumStock As Long) As mod_Exceptions.ZalvonoException
        Dim uExErrorToReturn As mod_Exceptions.ZalvonoException = GetDefault()
        Dim uExError As mod_Exceptions.ZalvonoException
        Try

        Dim iCnt_ReceiveNoteItems As Integer
        For iCnt_ReceiveNoteItems = 0 To Me.ReceiveNote_Items.Count - 1
            '--- Reset helper variables ------------------------------------------------------------------------------------------------------------------------------------------
            If Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).IDNum_Stock <> u_IDNumStock Then Continue For
            uExError = GetDefault()
            Dim xElementOBERONTransmissionData As System.Xml.XmlElement = Nothing

            ' A fresh parser per item is redirected to the absolute Items path, so each Item is
            ' created there rather than next to the previous one.
            Dim uElementParser As New XMLElementParser(u_ExportParameters.ParentElement)

            '--- Set parent element ----------------------------------------------------------------------------------------------------------------------------------------------
            uExError = uElementParser.Set_ParentElement("/OBERON/Data/ReceiveNotes/Record/Items")

            '--- Create new element - Item ---------------------------------------------------------------------------------------------------------------------------------------
            uExError = uElementParser.CreateElement("Item", True, False)
            uExError = uElementParser.Set_Node_Value("Number", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Number, False, False)
            uExError = uElementParser.Set_Node_Value("Name", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Name, False, False)
            uExError = uElementParser.Set_Node_Value(Of Long)("IDNum_Stock", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).IDNum_Stock, False, False)
            uExError = uElementParser.Set_Node_Value(Of Long)("IDNum_Stock_Card", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).IDNum_StockCard, False, False)

            ' Alternate-unit fields (unit, coefficient, amount and price in that unit) are written
            ' only when the item uses a unit calculation. Otherwise only the base unit and amount
            ' are written.
            If Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit_Calculation Then
                uExError = uElementParser.Set_Node_Value("Unit", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit, False, False)
                uExError = uElementParser.Set_Node_Value("Unit_Other", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit_Other, False, False)
                uExError = uElementParser.Set_Node_Value("Unit_Other_Coeficient", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit_Other_Coeficient, False, False)
                uExError = uElementParser.Set_Node_Value("Amount_Unit", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).AmountToSell, False, False)
                uExError = uElementParser.Set_Node_Value("Amount_UnitOther", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).AmountToSell_Other, False, False)
                uExError = uElementParser.Set_Node_Value("Price_WithVAT_UnitOther", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Price_WithVAT_Unit_Other, False, False)
            Else
                uExError = uElementParser.Set_Node_Value("Unit", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Unit, False, False)
                uExError = uElementParser.Set_Node_Value("Amount_Unit", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).AmountToSell, False, False)
            End If

            ' Price, VAT, code and notice fields are written for both unit cases.
            uExError = uElementParser.Set_Node_Value("VAT_Rate", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).VATRate, False, False)
            uExError = uElementParser.Set_Node_Value("Price_WithoutVAT", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Price_WithoutVAT, False, False)
            uExError = uElementParser.Set_Node_Value("Price_WithoutVAT_Unit", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Price_WithoutVAT_Unit, False, False)
            uExError = uElementParser.Set_Node_Value("Price_WithVAT", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).PriceWithVAT, False, False)
            uExError = uElementParser.Set_Node_Value("Price_WithVAT_Unit", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).PriceWithVATUnit, False, False)
            uExError = uElementParser.Set_Node_Value("Price_WithVAT_WithoutDiscount", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Price_WithVAT_WithoutDiscount, False, False)
            uExError = uElementParser.Set_Node_Value("BarCode", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).BarCode, False, False)
            uExError = uElementParser.Set_Node_Value("CashRegister_Code", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).CashRegisterCode, False, False)
            uExError = uElementParser.Set_Node_Value("Discount", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Discount, False, False)
            uExError = uElementParser.Set_Node_Value("Notice", Me.ReceiveNote_Items.Item(iCnt_ReceiveNoteItems).Notice, False, False)
        Next

        uExErrorToReturn.Result = True
        Return uExErrorToReturn
        Catch ex As Exception
            uExErrorToReturn.Description = ex.Message
            uExErrorToReturn.Result = False
            Return uExErrorToReturn
        End Try
    End Function
#End Region


#Region " IDispose - pattern "
    ''' <summary>
    ''' Set after the first Dispose call so that later calls do nothing more.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Releases no resources in either branch. Its only effect is to mark the object as disposed.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            On Error Resume Next
        End If
        Me.disposedValue = True
    End Sub
#Region " IDisposable "
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' No finalizer is declared in this class, so this call only follows the standard dispose
        ' pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
#End Region

End Class
