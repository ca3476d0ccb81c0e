' Records delivered quantities for the items of one order on a Windows CE device and then sends
' the order as release notes to the OBERON web service. A stock card number arrives by typing, by
' a scanner burst in the text box detected by the timer, or through the scanner's ev_Read event,
' and imgbtn_Find_Click passes it to the sale engine. The engine answers through the
' ev_StockCardFound and ev_StockCardNotFound events. The found handler adds to the matching item's
' Amount_Delivered and logs each change through Save_AmountChange into lc_AmountMemory, which the
' history button uses to roll an item back. lc_SelectedOrder.lc_Order_Items is the grid's data
' source and holds the state every handler shares, while lc_AmountMemory keeps one entry per item
' in the same order. The engine handlers are attached in the constructor and must be removed in
' Closing.
Imports Microsoft.WindowsCE.Forms
Imports SolraVo.Basic
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Numerics
Imports System.Threading
Imports System.Runtime.CompilerServices
Imports System.Xml
Imports DALROTRO.OBERON_WebService
Imports ImageButton_CE
Imports SolraVo.Devices.BarCode
Imports System.ComponentModel
Imports System.Reflection.Assembly

Public Class frm_Order_Items

    ''' <summary>
    ''' Order being edited; its lc_Order_Items list is bound to the grid, every amount change is
    ''' written straight into it, and Closing sets it to Nothing.
    ''' </summary>
    Private lc_SelectedOrder As cls_Order
    ''' <summary>
    ''' Timestamped snapshots of the stock card text box, one per TextChanged; shared by the text
    ''' handler and the timer, which both lock on the list itself.
    ''' </summary>
    Private lc_ScanBarCodeList As List(Of cls_ScanBarCodeItem)
    ''' <summary>
    ''' WithEvents wires ev_Read through its Handles clause, so that handler runs only once a
    ''' scanner instance is assigned to this field.
    ''' </summary>
    Private WithEvents lc_Barcode_Scanner As BarCode = Nothing
    ''' <summary>
    ''' Per-item log of delivered-amount changes; Load appends one entry per order item in item
    ''' order, so entry i matches item i and grid row i, which ibnDelete relies on.
    ''' </summary>
    Private lc_AmountMemory As cls_AmountMemory

    Public Sub New(ByVal u_Order As cls_Order)
        ' With On Error Resume Next, as in every method here, a failing statement is skipped and
        ' execution continues with the next one, so failures leave state unchanged instead of
        ' raising.
        On Error Resume Next
        InitializeComponent()
        ' Lookup results arrive as events from the shared engine rather than as return values.
        ' Because the engine holds these delegates, they must be removed on close, or the engine
        ' keeps calling this form.
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_OBERONSaleEngine_ev_StockCardFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
        AddHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection
        ' Both lists are created here because Load and the text handler read them.
        lc_ScanBarCodeList = New List(Of cls_ScanBarCodeItem)
        lc_AmountMemory = New cls_AmountMemory
        lc_SelectedOrder = u_Order
    End Sub

    Private Sub frm_Order_Items_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        On Error Resume Next
        ' An order with items asks for confirmation; an empty one closes straight away. Both
        ' accepted paths drop the item list, so quantities that were not sent are lost.
        If lc_SelectedOrder.lc_Order_Items.Count > 0 Then
            Dim lc_result As MsgBoxResult
            lc_result = MsgBox("Chystáte sa opustiť formulár položky výdajky. Ak ste ešte neodoslali výdajku, zadané množstvá budú zmazané. Pokračovať ?", MsgBoxStyle.YesNo, "OBERON PDA")
            If lc_result = MsgBoxResult.Yes Then
                lc_SelectedOrder.lc_Order_Items = Nothing
                RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_OBERONSaleEngine_ev_StockCardFound
                RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
                RemoveHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection
            Else
                ' Answering No keeps the form open with its handlers still attached.
                e.Cancel = True
            End If
        Else
            lc_SelectedOrder.lc_Order_Items = Nothing
            RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_OBERONSaleEngine_ev_StockCardFound
            RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
            RemoveHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection
        End If
    End Sub

    Private Sub frm_Order_Items_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Starts the connection indicator, which eh_WebServiceConnection updates from engine
        ' events.
        connection_Status.Timer_ConnectionStatus.Enabled = True

        ' Binding to the same list object that the handlers change means edits appear after a grid
        ' Refresh.
        grid_Order_Items.DataSource = lc_SelectedOrder.lc_Order_Items

        Dim lc_i As Integer
        ' Rows get 30 px height; the same loop runs again after every rebinding further down.
        For lc_i = 0 To grid_Order_Items.Rows.Count - 1
            grid_Order_Items.Rows(lc_i).Height = 30
        Next

        ' Column 2 is 5 px narrower while the horizontal scrollbar is showing.
        If grid_Order_Items.ScrollHVisible = True Then
            grid_Order_Items.Columns(2).Width = 60
        Else
            grid_Order_Items.Columns(2).Width = 65
        End If
        grid_Order_Items.Refresh()
        grid_Order_Items.FullRowSelect = True
        ' Makes the first cell active when there is at least one row.
        If grid_Order_Items.Rows.Count >= 1 Then
            grid_Order_Items.ActiveColumnIndex = 0
            grid_Order_Items.ActiveRowIndex = 0
        End If

        ' The label shows the number of order lines, not a sum of quantities.
        lbl_Total_Amount.Text = lc_SelectedOrder.lc_Order_Items.Count.ToString

        Dim lc_Item_AmountHistory As cls_AmountMemory.cls_Item_AmountHistory

        Dim lc_AmountCount As Integer
        ' Appends a history entry with the item's number and name for every item, in list order;
        ' the amount lists of each entry start empty and Save_AmountChange fills them.
        For lc_AmountCount = 0 To lc_SelectedOrder.lc_Order_Items.Count - 1
            lc_Item_AmountHistory = New cls_AmountMemory.cls_Item_AmountHistory

            lc_Item_AmountHistory.Item_ID = lc_SelectedOrder.lc_Order_Items(lc_AmountCount).Number 'item id
            lc_Item_AmountHistory.Item_Name = lc_SelectedOrder.lc_Order_Items(lc_AmountCount).Name 'item name

            lc_AmountMemory.Items_AmountHistory.Add(lc_Item_AmountHistory)
        Next

        ' Puts input focus in the stock card box so that scanned or typed text lands there.
        txt_StockCard_Number.Focus()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Public so it can be attached as an engine event handler; it forwards the tri-state
    ''' connection flag to the indicator.
    ''' </summary>
    Public Sub eh_WebServiceConnection(ByVal u_IsConnection As Microsoft.VisualBasic.TriState)
        On Error Resume Next
        connection_Status.Set_Connection(u_IsConnection)
    End Sub

    Private Sub btn_Keyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Keyboard.Click
        On Error Resume Next
        ' The soft input panel is toggled only when the configuration allows it. When it is shown,
        ' the box is refocused and selected so that new input replaces the old number.
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then
            If ISP.Enabled = True Then
                ISP.Enabled = False
            Else
                ISP.Enabled = True
                txt_StockCard_Number.Focus()
                txt_StockCard_Number.SelectAll()
            End If
        End If
    End Sub

    Private Sub Timer_Barcode_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerBarcode.Tick
        On Error Resume Next
        ' Locked because TextChanged appends to the same list; leaving with Exit Sub inside
        ' SyncLock still releases the lock.
        SyncLock lc_ScanBarCodeList
            ' With no text changes recorded there is nothing to judge.
            If lc_ScanBarCodeList.Count = 0 Then Exit Sub
            ' If the newest change is under 20 ms old, input is treated as still arriving and the
            ' check waits for a later tick.
            If (Environment.TickCount - lc_ScanBarCodeList(lc_ScanBarCodeList.Count - 1).Milisecond) < 20 Then
                Exit Sub
            End If

            Dim lc_CorrectBarcode As Boolean
            lc_CorrectBarcode = False

            Dim lc_Count As Integer
            ' Walks from the newest snapshot backwards. Example: changes at 1000, 1010 and 1018 ms
            ' with a tick at 1100 give a newest age of 82 and a previous age of 90, a gap of 8 <
            ' 20, so it counts as a scan. Hand typing at 1000 and 1200 with a tick at 1300 gives a
            ' gap of 200, so the loop ends with no search and the list is kept.
            For lc_Count = lc_ScanBarCodeList.Count - 1 To 0 Step -1
                Dim lc_Duration As Integer
                lc_Duration = Int(Environment.TickCount) - lc_ScanBarCodeList(lc_Count).Milisecond
                ' Any snapshot older than 500 ms ends the check without searching, so stale or
                ' slow input is never sent.
                If lc_Duration > 500 Then
                    Exit Sub
                End If

                lc_Duration = Int(Environment.TickCount) - lc_ScanBarCodeList(lc_Count).Milisecond

                If (lc_Count - 1) >= 0 Then
                    Dim lc_Duration_previus As Integer
                    lc_Duration_previus = Int(Environment.TickCount) - lc_ScanBarCodeList(lc_Count - 1).Milisecond

                    ' The absolute difference of the two ages equals the gap between two adjacent
                    ' changes; a gap under 20 ms is taken as scanner speed.
                    If Math.Abs(lc_Duration - lc_Duration_previus) < 20 Then 'avarage value of read one char from barcode
                        txt_StockCard_Number.SelectAll()
                        lc_CorrectBarcode = True
                        Exit For
                    End If

                End If
            Next

            If lc_CorrectBarcode = True Then
                ' The buffer is cleared so the same burst is not detected again. The timer is
                ' stopped around the search so that no tick runs while the search and any dialog
                ' its event handlers open are in progress.
                lc_ScanBarCodeList.Clear()
                TimerBarcode.Enabled = False
                imgbtn_Find_Click()
                TimerBarcode.Enabled = True
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' One snapshot holds the tick count at the change and the text at that moment; the timer reads
    ''' only the tick count.
    ''' </summary>
    Private Class cls_ScanBarCodeItem
        Public Milisecond As Integer
        Public Value As String
    End Class

    ''' <summary>
    ''' Every change adds an entry, including the clearing done by the found handler and by ev_Read.
    ''' </summary>
    Private Sub txt_StockCard_Number_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.TextChanged
        On Error Resume Next
        SyncLock lc_ScanBarCodeList
            Dim lc_ReadItem As cls_ScanBarCodeItem

            lc_ReadItem = New cls_ScanBarCodeItem
            lc_ReadItem.Milisecond = Int(Environment.TickCount)
            lc_ReadItem.Value = txt_StockCard_Number.Text
            lc_ScanBarCodeList.Add(lc_ReadItem)

        End SyncLock
    End Sub

    Private Sub txt_StockCard_Number_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.GotFocus
        On Error Resume Next
        ' Selecting everything on focus makes the next scan replace the number instead of
        ' appending to it.
        txt_StockCard_Number.SelectAll()
    End Sub

    ''' <summary>
    ''' Folder from the application configuration, used when a failed release note's XML is saved
    ''' locally.
    ''' </summary>
    Public Shared ReadOnly Property GetPath() As String
        Get
            Dim lc_Path As String
            lc_Path = AppConfiguration.GetPath
            Return lc_Path
        End Get
    End Property

    Private Sub lc_Barcode_Scanner_ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Handles lc_Barcode_Scanner.ev_Read
        On Error Resume Next
        If u_Result = True Then
            ' Clearing first guarantees a real text change even when the same code is scanned
            ' twice; the search is then started directly, without waiting for the timer.
            txt_StockCard_Number.Text = ""
            txt_StockCard_Number.Text = u_Text
            imgbtn_Find_Click()
        End If
    End Sub

    ''' <summary>
    ''' sprava a zapisovanie dodaneho mnozstva do zoznamu (list)
    ''' </summary>
    ''' <param name="u_ItemID"></param>
    ''' <param name="u_AmountToAdd"></param>
    ''' <remarks></remarks>
    Public Sub Save_AmountChange(ByVal u_ItemID As Integer, ByVal u_AmountToAdd As Decimal, ByVal u_StartingAmount As Decimal)
        ' Every history entry whose ID matches gets the added amount in IncomingAmount and the
        ' pre-change delivered amount in TotalAmount at the same index. Callers pass the amount
        ' before they update Amount_Delivered. Item_ActualAmount becomes start plus added, rounded
        ' to 2 places; Math.Round on Decimal rounds halves to even, so 3.5 + 1.255 = 4.755 gives
        ' 4.76.
        On Error Resume Next
        Dim lc_AmountCount As Integer
        For lc_AmountCount = 0 To lc_AmountMemory.Items_AmountHistory.Count - 1
            If lc_AmountMemory.Items_AmountHistory.Item(lc_AmountCount).Item_ID = u_ItemID Then
                With lc_AmountMemory.Items_AmountHistory.Item(lc_AmountCount)
                    Dim lc_IncomeAmountDecimal As Decimal = u_AmountToAdd
                    Dim lc_TotalAmountDecimal As Decimal = u_StartingAmount
                    .IncomingAmount.Add(lc_IncomeAmountDecimal)
                    .TotalAmount.Add(lc_TotalAmountDecimal)

                    .Item_ActualAmount = Decimal.Add(lc_IncomeAmountDecimal, lc_TotalAmountDecimal)
                    .Item_ActualAmount = Math.Round(.Item_ActualAmount, 2)
                End With
            End If
        Next
    End Sub

    Private Sub eh_OBERONSaleEngine_ev_StockCardFound(ByVal u_StockCard As OBERONSaleEngine.StockCard)
        On Error Resume Next
        ' Clearing the box prepares it for the next scan and also records a TextChanged snapshot.
        txt_StockCard_Number.Text = ""
        Dim lc_Result As Boolean
        lc_Result = False

        Dim lc_ItemNumber As String = u_StockCard.CardNumber
        Dim lc_Count As Integer
        ' Every item whose Number equals the card number is updated; if none matches, lc_Result
        ' stays False and the message below is shown.
        For lc_Count = 0 To lc_SelectedOrder.lc_Order_Items.Count - 1
            Dim lc_Temp_Item As cls_Order_Item
            lc_Temp_Item = lc_SelectedOrder.lc_Order_Items(lc_Count)
            If lc_Temp_Item.Number = lc_ItemNumber Then
                lc_Result = True
                If u_StockCard.Weight <> 0 Then 'ak ma skladova karta vahu, tak zoberie to ze to je vaha a nie pocet
                    ' Example: a delivered amount of 1.2 with a card weight of 0.35 logs (0.35,
                    ' 1.2) and becomes 1.55.
                    Save_AmountChange(lc_Temp_Item.Number, u_StockCard.Weight, lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered)

                    lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered = Decimal.Add(lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered, u_StockCard.Weight)
                    grid_Order_Items.ActiveRowIndex = lc_Count
                    grid_Order_Items.Refresh()
                Else 'inak sa zoberie ako jednotka
                    ' An item ordered in an amount of exactly 1 gets one more unit per scan
                    ' without a dialog.
                    If lc_SelectedOrder.lc_Order_Items(lc_Count).Amount = New Decimal(1) Then
                        Save_AmountChange(lc_Temp_Item.Number, 1, lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered)

                        lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered = Decimal.Add(lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered, 1) 'added one
                        grid_Order_Items.ActiveRowIndex = lc_Count
                        grid_Order_Items.Refresh()
                    Else
                        If lc_SelectedOrder.lc_Order_Items(lc_Count).Amount <> New Decimal(1) Then

                            'if new item is picked then show frm_amountDeliver
                            Dim lc_Message As String
                            ' Any other ordered amount opens a dialog showing the current
                            ' delivered amount, and the value the user enters is added to it, as
                            ' the message says.
                            lc_Message = "Nasledujúca hodnota bude pripočítaná k aktuálnemu dodanému množstvu."

                            Dim lc_Amount As Decimal
                            lc_Amount = mod_Numerics.Val(lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered)

                            Cursor.Current = Cursors.WaitCursor

                            Dim lc_frm_AmountDeliver As frm_AmountDelivered
                            lc_frm_AmountDeliver = New frm_AmountDelivered(lc_Amount, lc_SelectedOrder.lc_Order_Items(lc_Count).Name, lc_SelectedOrder.lc_Order_Items(lc_Count).Unit, lc_SelectedOrder.lc_Order_Items(lc_Count).Amount, lc_Message)

                            Cursor.Current = Cursors.Default
                            Dim lc_DialogResult As System.Windows.Forms.DialogResult
                            lc_DialogResult = lc_frm_AmountDeliver.ShowDialog
                            ' On Cancel nothing is changed and no history entry is written.
                            If lc_DialogResult = DialogResult.OK Then

                                lc_Amount = mod_Numerics.Val(lc_frm_AmountDeliver.txt_AddAmount.Text)

                                Save_AmountChange(lc_Temp_Item.Number, lc_Amount, lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered)

                                lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered = Decimal.Add(lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered, lc_Amount)
                            End If
                            lc_frm_AmountDeliver.Dispose()
                            lc_frm_AmountDeliver = Nothing

                            grid_Order_Items.ActiveRowIndex = lc_Count
                            grid_Order_Items.Refresh()
                        End If
                    End If
                End If
            End If
            lc_Temp_Item = Nothing
        Next

        If lc_Result = False Then
            MsgBox("Položka s názvom '" & u_StockCard.Name & "' sa v tomto doklade nenachádza.", MsgBoxStyle.Information, "Položka dokladu")
        End If

        ' Rebinding to the list and resetting the row heights refreshes the grid after any change;
        ' the label again counts lines.
        grid_Order_Items.DataSource = lc_SelectedOrder.lc_Order_Items
        Dim i As Integer
        For i = 0 To grid_Order_Items.Rows.Count - 1
            grid_Order_Items.Rows(i).Height = 30
        Next
        grid_Order_Items.Refresh()
        lbl_Total_Amount.Text = lc_SelectedOrder.lc_Order_Items.Count.ToString
    End Sub

    Private Sub lc_OBERONSaleEngine_ev_StockCardNotFound(ByVal u_Value As String)
        On Error Resume Next
        ' Shows the value that was searched for when the engine finds no stock card.
        MsgBox("Skladová karta s označením '" & u_Value & "' nebola nájdená.", MsgBoxStyle.Critical, "OBERON PDA")
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        On Error Resume Next
        ' Close goes through the Closing handler, so the confirmation and unsubscribing happen
        ' there.
        Close()
    End Sub

    Private Sub ibnDelete_Click() Handles ibnDelete.Click
        On Error Resume Next
        If grid_Order_Items.Rows.Count > 0 Then
            If Not (grid_Order_Items.SelectedCell.Row Is Nothing) Then
                Dim lc_Result As MsgBoxResult = MsgBoxResult.No
                Dim lc_Message As String
                lc_Message = "Zmazať položku '" & grid_Order_Items.SelectedCell.Row("Name").ToString & "'?"
                lc_Result = MsgBox(lc_Message, MsgBoxStyle.YesNo)
                If lc_Result = MsgBoxResult.Yes Then
                    Dim lc_StockCardNumber As String = grid_Order_Items.SelectedCell.Row("IDNum").ToString
                    ' The history entry is removed by grid row index and the order item by its
                    ' "IDNum" cell value; this works because both lists keep the item order built
                    ' in Load.
                    lc_AmountMemory.Items_AmountHistory.RemoveAt(grid_Order_Items.SelectedCell.RowIndex)
                    lc_SelectedOrder.Remove(lc_StockCardNumber)

                    ' After removal the grid is rebound and the label recounts lines.
                    lbl_Total_Amount.Text = lc_SelectedOrder.lc_Order_Items.Count.ToString

                    grid_Order_Items.DataSource = lc_SelectedOrder.lc_Order_Items
                    Dim i As Integer
                    For i = 0 To grid_Order_Items.Rows.Count - 1
                        grid_Order_Items.Rows(i).Height = 30
                    Next
                    grid_Order_Items.Refresh()
                End If
            End If
        End If
    End Sub

    Private Sub imgbtn_AmountHistory_Click() Handles imgbtn_AmountHistory.Click
        On Error Resume Next
        If grid_Order_Items.Rows.Count > 0 Then
            ' Opens the rollback dialog only when a row is selected and the item has at least one
            ' recorded change.
            If Not (grid_Order_Items.SelectedCell.Row Is Nothing) Then
                'Show History Of amounts
                Dim lc_Result As System.Windows.Forms.DialogResult

                'ziskat ID zvoleneho riadka
                Dim lc_ItemID As Integer = grid_Order_Items.SelectedCell.Row("Number")

                Dim lc_ItemName As String = grid_Order_Items.SelectedCell.Row("Name")

                Dim lc_HistoryCount As Integer = 0
                Dim lc_HistoryIndex As Integer
                For lc_HistoryIndex = 0 To lc_AmountMemory.Items_AmountHistory.Count - 1
                    If lc_AmountMemory.Items_AmountHistory.Item(lc_HistoryIndex).Item_ID = lc_ItemID Then
                        ' When several entries share the ID, the count of the last match is used.
                        lc_HistoryCount = lc_AmountMemory.Items_AmountHistory.Item(lc_HistoryIndex).IncomingAmount.Count
                    End If
                Next

                If lc_HistoryCount = 0 Then
                    MsgBox("Položka neobsahuje históriu dodaných množstiev.", MsgBoxStyle.Critical, "OBERON PDA")
                    Exit Sub
                End If

                Dim lc_frm_AmountHistory As frm_AmountHistory
                lc_frm_AmountHistory = New frm_AmountHistory(lc_AmountMemory, lc_ItemID, lc_ItemName)

                Cursor.Current = Cursors.Default

                lc_Result = lc_frm_AmountHistory.ShowDialog
                ' On OK, choosing change i restores Amount_Delivered to TotalAmount(i), the value
                ' just before that change, and clears both lists so history starts again. Example:
                ' delivered 0, then +2, then +3 gives TotalAmount [0, 2] and delivered 5; choosing
                ' index 1 returns 2 and index 0 returns 0.
                If lc_Result = DialogResult.OK Then

                    Dim lc_AmountIndex As Integer = 0
                    lc_AmountIndex = lc_frm_AmountHistory.lstbox_AmountHistory.SelectedIndex

                    Dim lc_AmountCount As Integer
                    Dim lc_RearAmount As Decimal

                    For lc_AmountCount = 0 To lc_AmountMemory.Items_AmountHistory.Count - 1
                        If lc_ItemID = lc_AmountMemory.Items_AmountHistory.Item(lc_AmountCount).Item_ID Then
                            lc_RearAmount = lc_AmountMemory.Items_AmountHistory.Item(lc_AmountCount).TotalAmount.Item(lc_AmountIndex)
                            lc_AmountMemory.Items_AmountHistory.Item(lc_AmountCount).IncomingAmount.Clear()
                            lc_AmountMemory.Items_AmountHistory.Item(lc_AmountCount).TotalAmount.Clear()
                        End If
                    Next

                    Dim lc_Count As Integer
                    For lc_Count = 0 To lc_SelectedOrder.lc_Order_Items.Count - 1
                        If lc_SelectedOrder.lc_Order_Items(lc_Count).Number = lc_ItemID Then
                            ' The order item is matched by its Number against the integer ID read
                            ' from the grid.
                            lc_SelectedOrder.lc_Order_Items(lc_Count).Amount_Delivered = lc_RearAmount
                        End If
                    Next

                    grid_Order_Items.Refresh()
                End If
                lc_frm_AmountHistory.Dispose()
                lc_frm_AmountHistory = Nothing
            End If
        End If
    End Sub

    Private Sub imgbtn_Find_Click() Handles imgbtn_Find.Click
        On Error Resume Next

        ' Clears the scan buffer so the timer does not fire a second search for the same input.
        lc_ScanBarCodeList.Clear()

        Dim lc_Itemnumber As Long
        lc_Itemnumber = 0

        Dim lc_Exception As mod_Exceptions.ZalvonoException
        ' Only starts the lookup; the outcome reaches this form through ev_StockCardFound or
        ' ev_StockCardNotFound.
        lc_Exception = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(txt_StockCard_Number.Text, lc_Itemnumber)
    End Sub

    Private Sub btn_Plus_Click() Handles btn_Plus.Click
        On Error Resume Next

        Dim lc_Result As System.Windows.Forms.DialogResult

        ' Unlike the found handler, the entered value replaces the delivered amount of the
        ' selected row, and no history entry is written through Save_AmountChange.
        Dim lc_Message As String = "Nasledujúca hodnota nahradí celkové dodané množstvo."
        Dim lc_Amount As Decimal = mod_Numerics.Val(grid_Order_Items.SelectedCell.Row("Amount_Delivered"))

        Cursor.Current = Cursors.WaitCursor

        Dim lc_frm_AmountDeliver As frm_AmountDelivered
        lc_frm_AmountDeliver = New frm_AmountDelivered(lc_Amount, grid_Order_Items.SelectedCell.Row("Name"), grid_Order_Items.SelectedCell.Row("Unit"), grid_Order_Items.SelectedCell.Row("Amount"), lc_Message)

        Cursor.Current = Cursors.Default

        lc_Result = lc_frm_AmountDeliver.ShowDialog
        If lc_Result = DialogResult.OK Then
            lc_Amount = mod_Numerics.Val(lc_frm_AmountDeliver.txt_AddAmount.Text)
            ' The value is written into the bound row, and the grid is refreshed after the dialog
            ' is disposed.
            grid_Order_Items.SelectedCell.Row("Amount_Delivered") = lc_Amount
        End If
        lc_frm_AmountDeliver.Dispose()
        lc_frm_AmountDeliver = Nothing

        grid_Order_Items.Refresh()
    End Sub

    ''' <summary>
    ''' odoslat doklad
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Sending runs these steps in order: check for items, check quantities, check
        ' reachability, log in, build one XML note per ID, then post each note. Any early stop
        ' jumps to lb_Exitsub, which re-enables the menu that is disabled here to block a second
        ' send.
        On Error Resume Next
        MenuItem2.Enabled = False
        Dim lc_Exception As mod_Exceptions.ZalvonoException
        lc_Exception = mod_Exceptions.GetDefault
        Dim lc_ServiceResult As OBERON_WebService.ResultValueOfstring
        Dim lc_ConnectionOK As Boolean
        Dim lc_VersionInfo As OBERON_WebService.VersionInfo

        Dim lc_SetStock_Arg_ReleaseNote As OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg
        Dim lc_SetStock_Arg_ReleaseNote_list As List(Of OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg)
        Dim lc_ItemIDList As List(Of Long)

        Dim lc_XMLDoc As XmlDocument = Nothing
        Dim lc_XMLElem As XmlNode = Nothing

        If grid_Order_Items.Rows.Count = 0 Then
            MsgBox("Doklad neobsahuje žiadne položky. Nie je možné pokračovať v exporte.", MsgBoxStyle.Critical, "Export výdajky")
            GoTo lb_Exitsub
        End If

        Dim lc_Items As List(Of String)
        lc_Items = Nothing

        lc_Items = New List(Of String)
        ' get_InvalidItems fills lc_Items with the items that, per the message, have no issued
        ' quantity; any such item blocks the export.
        lc_SelectedOrder.get_InvalidItems(lc_SelectedOrder, lc_Items)
        If lc_Items.Count > 0 Then
            Dim lc_Message As String
            lc_Message = "Niektoré položky (celkom '" & lc_Items.Count & "') nemajú nastavené vydané množstvo. Nie je možné pokračovať v exporte výdajky. Zadajte aspoň jeden kus."
            MsgBox(lc_Message, MsgBoxStyle.Critical, "Export výdajky")
            GoTo lb_Exitsub
        End If

        lc_ConnectionOK = False
        ' A non-Nothing version reply is the only reachability test before logging in.
        lc_VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion()
        If Not lc_VersionInfo Is Nothing Then lc_ConnectionOK = True

        If lc_ConnectionOK = False Then
            MsgBox("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne zariadenie nemá signál).", MsgBoxStyle.Critical, "OBERON PDA")
            GoTo lb_Exitsub
        End If

        ' Logs in with the configured credentials; a failure shows the service's description, or a
        ' generic text when the description is empty.
        lc_ServiceResult = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)
        If lc_ServiceResult.result = False Then
            If lc_ServiceResult.description = String.Empty = True Then
                MsgBox("Nepodarilo sa pripojiť k webovej službe.", MsgBoxStyle.Critical, "OBERON PDA")
            Else
                MsgBox(lc_ServiceResult.description, MsgBoxStyle.Critical, "OBERON PDA")
            End If
            GoTo lb_ExitSub
        End If

        lc_SetStock_Arg_ReleaseNote_list = New List(Of OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg)
        lc_ItemIDList = New List(Of Long)

        ' Fills the list of IDs; each ID gets its own release note, because the header and item
        ' exports below are filtered by that ID.
        lc_SelectedOrder.GetIDNumOfStocks(lc_ItemIDList)

        Dim lc_TypeIndex As Integer = 0 'index zaznamov
        For lc_TypeIndex = 0 To lc_ItemIDList.Count - 1

            Cursor.Current = Cursors.WaitCursor

            ' A new document is created into lc_XMLDoc on each pass, so after the loop it holds
            ' the last note built.
            lc_Exception = XML.mod_XML.OBERONXmlDocument_Create(XML.mod_XML.enm_XmlCommunication_FileType.OBERON_Document, "PDA", "Admin", "Webová služba", lc_XMLDoc) 'vytvorenie noveho xml suboru
            If lc_Exception.Result = False Then
                MsgBox("Chyba pri vytváraní XML dokumentu. " & lc_Exception.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                GoTo lb_ExitSub
            End If

            Dim lc_Parser As XML.XMLElementParser
            lc_Parser = New XML.XMLElementParser(lc_XMLDoc)

            ' Builds the path /OBERON/Data/ReleaseNotes/Record, into which the header and items of
            ' this note are written.
            lc_Exception = lc_Parser.Set_ParentElement("/OBERON")
            If lc_Exception.Result = False Then
                MsgBox("Nepodarilo sa vytvoriť základný element v XML dokumente." & lc_Exception.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                GoTo lb_ExitSub
            End If

            'vytvaranie 'DATA' elementu
            lc_Exception = lc_Parser.CreateElement("Data", True, False)
            If lc_Exception.Result = False Then
                MsgBox("Nepodarilo sa vytvoriť element DATA v XML dokumente." & lc_Exception.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                GoTo lb_ExitSub
            End If

            'vytvaranie 'ReleaseNotes' elementu
            lc_Exception = lc_Parser.CreateElement("ReleaseNotes", True, False)
            If lc_Exception.Result = False Then
                MsgBox("Nepodarilo sa vytvoriť element OrderReceived v XML dokumente." & lc_Exception.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                GoTo lb_ExitSub
            End If

            'vytvaranie element recordu.. nasledovat budu dalsie
            lc_Exception = lc_Parser.CreateElement("Record", True, False)
            If lc_Exception.Result = False Then
                MsgBox("Nepodarilo sa vytvoriť element OrderReceived v XML dokumente." & lc_Exception.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                GoTo lb_ExitSub
            End If

            Dim lc_DataRecordExportParams As SolraVo.Basic.XML.cls_DataRecordExportParams
            ' The export params wrap the parser so that both exports write into the current
            ' Record.
            lc_DataRecordExportParams = New SolraVo.Basic.XML.cls_DataRecordExportParams(lc_Parser)

            lc_Exception = lc_SelectedOrder.ReleaseNote_Header_Export_ToXML(lc_DataRecordExportParams, lc_ItemIDList(lc_TypeIndex))
            If lc_Exception.Result = False Then
                MsgBox("Chyba pri zapisovaní do XML dokumentu objednávky." & lc_Exception.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                GoTo lb_ExitSub
            End If

            lc_Exception = lc_SelectedOrder.ReleaseNote_Items_Export_ToXML(lc_DataRecordExportParams, lc_ItemIDList(lc_TypeIndex))
            If lc_Exception.Result = False Then
                MsgBox("Chyba pri zapisovaní do XML dokumentu položiek objednávky." & lc_Exception.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                GoTo lb_ExitSub
            End If

            lc_SetStock_Arg_ReleaseNote = New OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg
            ' The XML is captured as a string now, so the argument does not depend on documents
            ' built in later passes.
            lc_SetStock_Arg_ReleaseNote.XMLData = lc_XMLDoc.InnerXml
            lc_SetStock_Arg_ReleaseNote.ImportAsOriginal = True
            ' With the companion Specified flag False, an XmlSerializer-based proxy leaves
            ' ImportAsOriginal out of the request.
            lc_SetStock_Arg_ReleaseNote.ImportAsOriginalSpecified = False

            lc_SetStock_Arg_ReleaseNote.XMLCommunicationSettings = Nothing

            lc_SetStock_Arg_ReleaseNote_list.Add(lc_SetStock_Arg_ReleaseNote)
        Next

        Dim lc_ReleaseNoteIndex As Integer
        For lc_ReleaseNoteIndex = 0 To lc_SetStock_Arg_ReleaseNote_list.Count - 1
            ' The timeout is raised to 25000 ms only for this call and restored afterwards, so
            ' other service calls keep their own timeout.
            Dim lc_OldTimeout As Integer = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout
            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = 25000
            Dim lc_Result As OBERON_WebService.ResultValueOfRecordBaseInfoWzKyX03Q
            lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.SetStock_ReleaseNoteFromXML(lc_SetStock_Arg_ReleaseNote_list(lc_ReleaseNoteIndex))
            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = lc_OldTimeout
            If lc_Result Is Nothing OrElse lc_Result.result = False Then

                If lc_Result Is Nothing Then
                    ' A Nothing reply resets the service URL from configuration and queries the
                    ' version again before the message is shown.
                    MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL

                    lc_VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion
                    MsgBox("Objekt webovej služby je prázdny. Skontrolujte verziu programu. Táto funkcia je podporovaná od verzie Apríl/2017 (revízia 2.3.50.0).", MsgBoxStyle.Critical, "Vyskladnenie objednávky")

                    'XML Write 
                    If Not lc_XMLDoc Is Nothing Then
                        Dim lc_Result_XMLText As MsgBoxResult = Nothing
                        lc_Result_XMLText = MsgBox("Export výdajky neprebehol úspešne, prajete si uložiť kópiu vytvoreného XML na lokálne úložište PDA? Túto kópiu XML je možné importovať do OBERON-u samostatne.", MsgBoxStyle.YesNo, "Uloženie XML")
                        If lc_Result_XMLText = MsgBoxResult.Yes Then
                            ' Reloads the failing note's stored XML before saving, so the file
                            ' holds that note rather than the last one built; the name comes from
                            ' the document number, so an existing file of that name is
                            ' overwritten.
                            lc_XMLDoc.LoadXml(lc_SetStock_Arg_ReleaseNote_list(lc_ReleaseNoteIndex).XMLData)
                            lc_XMLDoc.Save(GetPath & "\" & lc_SelectedOrder.Document_Number & ".xml")
                            MsgBox("XML súbor bol uložený. Cesta k súboru: " & GetPath & "\" & lc_SelectedOrder.Document_Number & ".xml", MsgBoxStyle.Information, "Uloženie XML")
                        End If
                    End If
                    ' Leaving the loop means the notes after a failure are not posted, while notes
                    ' posted before it stay sent.
                    Exit For
                End If

                MsgBox(lc_Result.data.Info & lc_Result.description, MsgBoxStyle.Critical, "OBERON PDA")
                'XML Write 
                Dim lc_Result_XMLText2 As MsgBoxResult = Nothing
                lc_Result_XMLText2 = MsgBox("Export výdajky neprebehol úspešne, prajete si uložiť kópiu vytvoreného XML na lokálne úložište PDA? Túto kópiu XML je možné importovať do OBERON-u samostatne.", MsgBoxStyle.YesNo, "Uloženie XML")
                If lc_Result_XMLText2 = MsgBoxResult.Yes Then
                    lc_XMLDoc.LoadXml(lc_SetStock_Arg_ReleaseNote_list(lc_ReleaseNoteIndex).XMLData)
                    lc_XMLDoc.Save(GetPath & "\" & lc_SelectedOrder.Document_Number & ".xml")
                    MsgBox("XML súbor bol uložený. Cesta k súboru: " & GetPath & "\" & lc_SelectedOrder.Document_Number & ".xml", MsgBoxStyle.Information, "Uloženie XML")
                End If
                Exit For
            Else
                ' On success, the number under which the server registered the note is shown after
                ' two CR/LF line breaks.
                MsgBox(String.Format("Výdajka bola úspešne zaslaná do systému OBERON.{0}{0}Zaevidovaná pod číslom: {1}", Chr(13) & Chr(10), lc_Result.data.Value), MsgBoxStyle.Information)
            End If
        Next

' Common exit point for every path: restores the cursor and re-enables the send menu.
lb_Exitsub:
        Cursor.Current = Cursors.Default
        MenuItem2.Enabled = True
    End Sub
End Class
