' Drives an order-entry screen: stock cards are looked up by typed or scanned code, each hit is
' added to an OrderReceived_Collection passed in by the caller, and the finished order is turned
' into XML and sent to the OBERON web service. Lookups go through the global
' MAIN.pb_AppEngine.OBERONSaleEngine. The form subscribes to its StockCardFound and
' StockCardNotFound events in New and unsubscribes on closing and on disposal. TextChanged records
' keystroke timestamps, and TimerBarCode_Tick reads them to tell a scanner burst from hand typing
' and start a search. Every quantity added from a found card is also logged in lc_AmountMemory, so
' the history dialog can roll an item back to an earlier quantity.
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Numerics
Imports System.Windows.Forms
Imports SolraVo.Devices


Public Class frm_Items
    Public InventoryTerminal_Mode As Boolean = True
    Public lc_IsLoaded As Boolean = False

#Region "Barcode - Definition"
    ''' <summary>
    ''' One snapshot per TextChanged event: the tick count when the text changed and the text at
    ''' that moment. TimerBarCode_Tick compares consecutive snapshots to detect scanner input.
    ''' </summary>
    Private Class cls_ScanBarCodeItem
        Public Milisecond As Integer
        Public Value As String
    End Class
    ''' <summary>
    ''' Declared WithEvents so that lc_Barcode_Scanner_ev_Read is called when this object reports a
    ''' read. It starts as Nothing, so that handler can only run once an instance is assigned.
    ''' </summary>
    Private WithEvents lc_Barcode_Scanner As SolraVo.Devices.BarCode.BarCode = Nothing
    Private OrderReceived_Collection As OrderReceived_Collection
    ''' <summary>
    ''' Per-item delivery history, filled by Save_AmountChange and read and reset by
    ''' imgbtn_AmountHistory_Click.
    ''' </summary>
    Private lc_AmountMemory As cls_AmountMemory
    ''' <summary>
    ''' Guarded with SyncLock in both TextChanged and the timer tick. It is emptied at the start of
    ''' every search so that old keystrokes cannot trigger another one.
    ''' </summary>
    Private lc_ScanBarCodeList As List(Of cls_ScanBarCodeItem)

    Dim lc_Grid_Items As Integer = 0
    Dim lc_Grid_Items_Price As Decimal = Nothing
    Dim m_Price_Level As Integer = 1

    Dim lc_WebServiceIP As String

#End Region

    ''' <summary>
    ''' Both branches run the same teardown. The user is only asked for confirmation when the order
    ''' still holds items, and answering No cancels the close. The engine handlers must be removed
    ''' here because the engine is global and would otherwise keep calling into a closed form.
    ''' </summary>
    Private Sub frm_Items_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        On Error Resume Next
        If Me.OrderReceived_Collection.Count > 0 Then
            Dim msg As MsgBoxResult = MsgBox("Zatvoriť momentálne spracovávanú objednávku ?", MsgBoxStyle.YesNo, "Návrat do menu")
            If msg = MsgBoxResult.Yes Then
                If Me.OrderReceived_Collection.BusinessPartner Is Nothing = False Then
                    Me.OrderReceived_Collection.BusinessPartner.Dispose()
                    Me.OrderReceived_Collection.BusinessPartner = Nothing
                End If
                Me.OrderReceived_Collection.Clear()
                Me.OrderReceived_Collection.Dispose()
                RemoveHandler Me.OrderReceived_Collection.ev_ItemChange, AddressOf eh_ItemChange
                Me.OrderReceived_Collection = Nothing
                RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_OBERONSaleEngine_ev_StockCardFound
                RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
            Else
                e.Cancel = True
            End If
        Else
            If Me.OrderReceived_Collection.BusinessPartner Is Nothing = False Then
                Me.OrderReceived_Collection.BusinessPartner.Dispose()
                Me.OrderReceived_Collection.BusinessPartner = Nothing
            End If
            Me.OrderReceived_Collection.Clear()
            Me.OrderReceived_Collection.Dispose()
            RemoveHandler Me.OrderReceived_Collection.ev_ItemChange, AddressOf eh_ItemChange
            Me.OrderReceived_Collection = Nothing
            RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_OBERONSaleEngine_ev_StockCardFound
            RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
        End If
    End Sub

    Private Sub frm_Items_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub


    ''' <summary>
    ''' Wired to the engine in New. It only reports the searched value; the item list stays
    ''' unchanged.
    ''' </summary>
    Private Sub lc_OBERONSaleEngine_ev_StockCardNotFound(ByVal u_Value As String)
        On Error Resume Next

        MsgBox("Skladová karta s označením '" & u_Value & "' nebola nájdená.")
    End Sub

    ''' <summary>
    ''' Sent with every stock card search. It stays 0 when the order's business partner has IDNum 0.
    ''' </summary>
    Private BusinessPartnerIDNum As Int64 = 0

    ''' <summary>
    ''' The form works directly on the caller's collection, so items added here remain in that
    ''' collection after the form closes unless Closing clears them.
    ''' </summary>
    Public Sub New(ByVal u_DocumentItem_Collection As OrderReceived_Collection)
        On Error Resume Next

        Me.InitializeComponent()

        ' Calling RemoveHandler before AddHandler means each handler is attached once, even if
        ' this form instance was wired up before. The engine is shared, so a second attachment
        ' would add each found card twice.
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_OBERONSaleEngine_ev_StockCardFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_OBERONSaleEngine_ev_StockCardFound

        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound

        Me.lc_ScanBarCodeList = New List(Of cls_ScanBarCodeItem)
        Me.OrderReceived_Collection = u_DocumentItem_Collection
        Me.lc_AmountMemory = New cls_AmountMemory
        ' Under On Error Resume Next, a missing BusinessPartner makes this test fail silently.
        ' Execution then continues with BusinessPartnerIDNum still 0.
        If Me.OrderReceived_Collection.BusinessPartner.IDNum <> 0 Then
            BusinessPartnerIDNum = Me.OrderReceived_Collection.BusinessPartner.IDNum
        End If


        ' The collection raises ev_ItemChange when its contents change. eh_ItemChange then
        ' rebuilds the labels and the grid.
        RemoveHandler Me.OrderReceived_Collection.ev_ItemChange, AddressOf eh_ItemChange
        AddHandler Me.OrderReceived_Collection.ev_ItemChange, AddressOf eh_ItemChange
    End Sub

    ''' <summary>
    ''' u_StartingAmount is the item's quantity after the current addition, because every caller
    ''' reads it with Get_ItemAmount after Add. TotalAmount therefore stores the quantity from
    ''' before this delivery. Example: 3 units on the order, scan adds 2, start = 5, so
    ''' IncomingAmount gets 2, TotalAmount gets 3 and Item_ActualAmount becomes 5.
    ''' </summary>
    Public Sub Save_AmountChange(ByVal u_ItemID As Integer, ByVal u_AmountToAdd As Decimal, _
                                 ByVal u_StartingAmount As Decimal, ByVal u_StockCardName As String)
        On Error Resume Next
        Dim u_ItemUpdated As Boolean = False

        Dim u_ReceivedAmount As Decimal
        Dim u_FinalAmount As Decimal
        ' The loop does not stop at the first match, so every history entry with this ID is
        ' updated. A new entry is created only when none matches.
        If Me.lc_AmountMemory.Items_AmountHistory.Count > 0 Then
            For i As Integer = 0 To Me.lc_AmountMemory.Items_AmountHistory.Count - 1
                If Me.lc_AmountMemory.Items_AmountHistory(i).Item_ID = CStr(u_ItemID) Then
                    With Me.lc_AmountMemory.Items_AmountHistory(i)
                        u_ReceivedAmount = u_AmountToAdd
                        u_FinalAmount = u_StartingAmount - u_AmountToAdd
                        .IncomingAmount.Add(u_ReceivedAmount)
                        .TotalAmount.Add(u_FinalAmount)
                        ' Adding the received amount back to the final amount gives
                        ' u_StartingAmount again, rounded to two decimals.
                        .Item_ActualAmount = u_ReceivedAmount + u_FinalAmount
                        .Item_ActualAmount = Math.Round(.Item_ActualAmount, 2)
                        u_ItemUpdated = True
                    End With

                End If
            Next
            ' A first-time item stores 0 as its prior total. Choosing that history line later sets
            ' the item's quantity to 0.
            If u_ItemUpdated = False Then
                Dim newItem_AmountHistory As New cls_AmountMemory.cls_Item_AmountHistory
                With newItem_AmountHistory
                    .Item_ID = CStr(u_ItemID)
                    .Item_Name = u_StockCardName
                    .IncomingAmount.Add(u_AmountToAdd)
                    .TotalAmount.Add(0)
                End With
                Me.lc_AmountMemory.Items_AmountHistory.Add(newItem_AmountHistory)
            End If
        Else
            ' Same creation path as above, for when the history is still completely empty.
            Dim newItem_AmountHistory As New cls_AmountMemory.cls_Item_AmountHistory
            With newItem_AmountHistory
                .Item_ID = CStr(u_ItemID)
                .Item_Name = u_StockCardName
                .IncomingAmount.Add(u_AmountToAdd)
                .TotalAmount.Add(0)
            End With
            Me.lc_AmountMemory.Items_AmountHistory.Add(newItem_AmountHistory)
        End If

    End Sub

    Private Sub frm_Items_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next

        ' The recall key puts the last search back into the text box. Clearing the box first makes
        ' TextChanged fire even when the text is identical. The two quick changes add two
        ' timestamps only milliseconds apart, which the barcode timer will normally treat as a
        ' scan and turn into a search.
        If CInt(e.KeyCode) = MAIN.APP_KEYCODE_CALLUP Then
            If MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString <> "" Then
                Me.txt_StockCard_Number.Text = ""
                Me.txt_StockCard_Number.Text = MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString
                ' Places the caret after the recalled text instead of leaving it selected.
                Me.txt_StockCard_Number.SelectionStart = Me.txt_StockCard_Number.Text.Length
            End If
        ElseIf CInt(e.KeyCode) = MAIN.APP_KEYCODE_ENTER Then
            Me.imgbtn_Find_Click_1()
        End If
    End Sub


    ''' <summary>
    ''' Stores the text as the recall value before searching. The search result itself does not add
    ''' anything here; items are added only in eh_OBERONSaleEngine_ev_StockCardFound.
    ''' </summary>
    Private Sub imgbtn_Find_Click_1() Handles imgbtn_Find.Click
        On Error Resume Next
        ' Clearing the keystroke log here stops TimerBarCode_Tick from starting a second search
        ' for the same text.
        Me.lc_ScanBarCodeList.Clear()
        MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString = Me.txt_StockCard_Number.Text

        Cursor.Current = Cursors.WaitCursor

        Dim lc_Result As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException
        ' Raises the service timeout to 8000 ms for this one call and then restores the previous
        ' value, leaving other calls unaffected.
        Dim u_OldTimeout As Integer = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = 8000
        lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(Me.txt_StockCard_Number.Text, Me.BusinessPartnerIDNum)
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = u_OldTimeout

        If lc_Result.Result = False Then
            Dim errorList As New System.Collections.Generic.List(Of String)
            errorList.Add(lc_Result.Description)

            ' The re-login is attempted only when the description matches this text exactly,
            ' including the trailing CrLf. Any other failure falls through to clearing the text
            ' box.
            Dim notLoggedInMessage As String = "Chyba pri vyhľadaní skladovej karty.Používateľ nie je prihlásený." & vbCrLf

            If errorList.Contains(notLoggedInMessage) Then
                Dim loginResult As DALROTRO.OBERON_WebService.ResultValueOfstring = _
                    MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

                If Not loginResult.result Then
                    ' A failed login with an empty description is read as the server being
                    ' unreachable. A failed login with a description shows that description. Both
                    ' paths exit before the text box is cleared.
                    If loginResult.description = String.Empty Then
                        MsgBox("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne zariadenie nemá signál).", MsgBoxStyle.Critical, "OBERON PDA")
                        Exit Sub
                    Else
                        MsgBox(loginResult.description, MsgBoxStyle.Critical, "OBERON PDA")
                        Exit Sub
                    End If
                Else
                    ' After a successful login the search is repeated once, using the restored
                    ' timeout.
                    lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(Me.txt_StockCard_Number.Text, Me.BusinessPartnerIDNum)
                End If
            End If


        End If
        ' Setting the text to empty raises TextChanged and adds one empty snapshot to the log,
        ' which has just been cleared.
        Me.txt_StockCard_Number.Text = ""

        Me.txt_StockCard_Number.Focus()
        Cursor.Current = Cursors.Default

    End Sub


    ''' <summary>
    ''' Passes the selected row's stock card ID and its current AmountToSell to the collection. The
    ''' collection decides the new quantity. The grid is then rebound from ToList, whether or not a
    ''' row was selected.
    ''' </summary>
    Private Sub btn_Minus_Click() Handles btn_Minus.Click
        On Error Resume Next

        Dim lc_Amount As String
        Dim lc_Stock_Card_ID As String

        If Me.SmartGrid1.Rows.Count > 0 Then
            If Me.SmartGrid1.SelectedCell.Row Is Nothing = False Then

                ' Reads the named columns of the bound row. CLng and CDec convert these strings
                ' before the call.
                lc_Stock_Card_ID = Me.SmartGrid1.SelectedCell.Row("IDNum_Stock_Card").ToString
                lc_Amount = Me.SmartGrid1.SelectedCell.Row("AmountToSell").ToString

                Me.OrderReceived_Collection.Minus_AmountToSell(CLng(lc_Stock_Card_ID), CDec(lc_Amount))
            End If
        End If

        Me.lbl_Total_Price.Text = Me.OrderReceived_Collection.TotalPrice.ToString & " €"
        Me.SmartGrid1.DataSource = Me.OrderReceived_Collection.ToList
        Me.SmartGrid1.Refresh()

    End Sub

    ''' <summary>
    ''' The counterpart of btn_Minus_Click: same row lookup and the same refresh afterwards, but
    ''' calling Add_AmountToSell.
    ''' </summary>
    Private Sub btn_Plus_Click() Handles btn_Plus.Click
        On Error Resume Next

        Dim lc_Amount As String
        Dim lc_Stock_Card_ID As String

        If Me.SmartGrid1.Rows.Count > 0 Then
            If Me.SmartGrid1.SelectedCell.Row Is Nothing = False Then

                lc_Stock_Card_ID = Me.SmartGrid1.SelectedCell.Row("IDNum_Stock_Card").ToString
                lc_Amount = Me.SmartGrid1.SelectedCell.Row("AmountToSell").ToString

                Me.OrderReceived_Collection.Add_AmountToSell(CLng(lc_Stock_Card_ID), CDec(lc_Amount))

            End If
        End If

        Me.lbl_Total_Price.Text = Me.OrderReceived_Collection.TotalPrice.ToString & " €"
        Me.SmartGrid1.DataSource = Me.OrderReceived_Collection.ToList
        Me.SmartGrid1.Refresh()

    End Sub

    ''' <summary>
    ''' Asks for confirmation using the item's name. Answering No leaves before any refresh. With no
    ''' rows or no selected row, only the labels and the grid are refreshed.
    ''' </summary>
    Private Sub ibnDelete_Click() Handles ibnDelete.Click
        On Error Resume Next
        Dim msg As MsgBoxResult
        msg = MsgBoxResult.Yes


        Dim lc_Amount As String
        Dim lc_Stock_Card_ID As String
        Dim lc_Stock_Card_Name As String

        If Me.SmartGrid1.Rows.Count > 0 Then

            If Me.SmartGrid1.SelectedCell.Row Is Nothing = False Then

                lc_Stock_Card_ID = Me.SmartGrid1.SelectedCell.Row("IDNum_Stock_Card").ToString
                lc_Amount = Me.SmartGrid1.SelectedCell.Row("AmountToSell").ToString
                lc_Stock_Card_Name = Me.SmartGrid1.SelectedCell.Row("Name").ToString


                msg = MsgBox("Vymazať položku s názvom '" & lc_Stock_Card_Name & "'?", MsgBoxStyle.YesNo, "Položky objednávky")
                If msg = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' Passes both the ID and the row's current amount to the collection's Remove.
                Me.OrderReceived_Collection.Remove(CLng(lc_Stock_Card_ID), CDec(lc_Amount))

            End If

        End If


        Me.lbl_Total_Price.Text = Me.OrderReceived_Collection.TotalPrice.ToString & " €"
        ' The count label is also updated here, because removing an item changes the count.
        Me.lbl_Total_Amount.Text = Me.OrderReceived_Collection.Count.ToString

        Me.SmartGrid1.DataSource = Me.OrderReceived_Collection.ToList
        Me.SmartGrid1.Refresh()

    End Sub

    ''' <summary>
    ''' Opens the amount dialog on the selected row. On OK, the new value is written straight into
    ''' the row's AmountToSell cell, and the labels and grid are then rebuilt from the collection.
    ''' </summary>
    Private Sub imgbtn_AddValue_Click() Handles imgbtn_AddValue.Click
        On Error Resume Next

        If Me.SmartGrid1.Rows.Count > 0 Then
            If Me.SmartGrid1.SelectedCell.RowIndex > -1 Then
                Dim result As System.Windows.Forms.DialogResult
                Dim frm_AddAmount As frm_AddAmount
                ' Val reads only the leading numeric part and always uses a period as the decimal
                ' mark. "2.5" gives 2.5, "2,5" gives 2, and non-numeric text gives 0.
                Dim actualAmount As Decimal = CDec(Val(Me.SmartGrid1.SelectedCell.Row("AmountToSell")))

                Cursor.Current = Cursors.WaitCursor
                frm_AddAmount = New DALROTRO.frm_AddAmount(actualAmount, CStr(Me.SmartGrid1.SelectedCell.Row("Name")), _
                                                             CStr(Me.SmartGrid1.SelectedCell.Row("Unit")), CStr(Me.SmartGrid1.SelectedCell.Row("AmountToSell")))
                Cursor.Current = Cursors.Default
                result = frm_AddAmount.ShowDialog()
                If result = Windows.Forms.DialogResult.OK Then
                    actualAmount = CDec(Val(frm_AddAmount.txt_AddAmount.Text))
                    Me.SmartGrid1.SelectedCell.Row("AmountToSell") = actualAmount
                End If
                frm_AddAmount.Dispose()
                frm_AddAmount = Nothing
                Me.lbl_Total_Price.Text = Me.OrderReceived_Collection.TotalPrice.ToString & " €"
                Me.SmartGrid1.DataSource = Me.OrderReceived_Collection.ToList
                Me.SmartGrid1.Refresh()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows an item's delivery history. On OK, the item's quantity is set back to the total stored
    ''' for the chosen line, and that item's history is cleared.
    ''' </summary>
    Private Sub imgbtn_AmountHistory_Click() Handles imgbtn_AmountHistory.Click
        On Error Resume Next
        Dim result As System.Windows.Forms.DialogResult
        Dim frm_AmountHistory As frm_AmountHistory
        If Me.SmartGrid1.Rows.Count > 0 Then
            If Me.SmartGrid1.SelectedCell.Row Is Nothing = False Then

                Dim stockCardNO As String = CStr(Me.SmartGrid1.SelectedCell.Row("Number"))
                Dim id As Integer = Nothing
                ' Looks up the numeric ID from the row's stock card Number, because
                ' lc_AmountMemory is keyed by the ID as a string.
                Me.OrderReceived_Collection.Get_ID(stockCardNO, id)
                Dim stockCardName As String = CStr(Me.SmartGrid1.SelectedCell.Row("Name"))
                Dim stockCardNewAmount As Decimal = Nothing


                frm_AmountHistory = New frm_AmountHistory(Me.lc_AmountMemory, id, stockCardName)
                ' The dialog fills its list in its constructor, so an empty list means nothing was
                ' recorded for this item.
                If frm_AmountHistory.lstbox_AmountHistory.Items.Count = 0 Then
                    MsgBox("Položka neobsahuje históriu dodaných množstiev.", MsgBoxStyle.Critical, "OBERON PDA")
                    Exit Sub
                End If
                Cursor.Current = Cursors.Default

                result = frm_AmountHistory.ShowDialog()
                If result = Windows.Forms.DialogResult.OK Then

                    Dim selectedHistoryIndex As Integer = Nothing
                    selectedHistoryIndex = frm_AmountHistory.lstbox_AmountHistory.SelectedIndex

                    For i As Integer = 0 To Me.lc_AmountMemory.Items_AmountHistory.Count - 1
                        If CStr(id) = Me.lc_AmountMemory.Items_AmountHistory(i).Item_ID Then
                            ' The selected list index is used directly as an index into
                            ' TotalAmount. Per Save_AmountChange, that entry is the quantity
                            ' before the chosen delivery. Example: totals [0, 3] with index 1
                            ' restore 3.
                            stockCardNewAmount = Me.lc_AmountMemory.Items_AmountHistory(i).TotalAmount(selectedHistoryIndex)
                            Me.lc_AmountMemory.Items_AmountHistory(i).IncomingAmount.Clear()
                            Me.lc_AmountMemory.Items_AmountHistory(i).TotalAmount.Clear()
                        End If
                    Next
                    ' The new quantity is applied after the history is cleared. The history then
                    ' starts again from the next scan.
                    Me.OrderReceived_Collection.Change_AmountToSell(id, stockCardNewAmount)

                    Me.SmartGrid1.Refresh()

                    Me.lbl_Total_Price.Text = Me.OrderReceived_Collection.TotalPrice.ToString & " €"
                End If
                frm_AmountHistory.Dispose()
                frm_AmountHistory = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' A successful read is put into the text box and searched at once. Find clears the keystroke
    ''' log, so the timer does not start a second search for the same code. Failed reads are
    ''' ignored.
    ''' </summary>
    Private Sub lc_Barcode_Scanner_ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Handles lc_Barcode_Scanner.ev_Read
        On Error Resume Next

        If u_Result = True Then
            Me.txt_StockCard_Number.Text = ""
            Me.txt_StockCard_Number.Text = u_Text
            Me.imgbtn_Find_Click_1()
        End If
    End Sub

    Private Sub txt_StockCard_Number_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.GotFocus
        On Error Resume Next
        Me.txt_StockCard_Number.SelectAll()
    End Sub
    Private Sub txt_StockCard_Number_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.LostFocus
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Every change, whether typed, scanned or set in code, is timestamped. TimerBarCode_Tick uses
    ''' these entries to detect a fast burst.
    ''' </summary>
    Private Sub txt_StockCard_Number_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.TextChanged
        On Error Resume Next
        Dim item As cls_ScanBarCodeItem

        SyncLock Me.lc_ScanBarCodeList
            item = New cls_ScanBarCodeItem
            item.Milisecond = Int(Environment.TickCount)
            item.Value = Me.txt_StockCard_Number.Text
            Me.lc_ScanBarCodeList.Add(item)
        End SyncLock

    End Sub

    ''' <summary>
    ''' Unhooks from the global engine a second time. This covers disposal without Closing; removing
    ''' a handler that is not attached has no effect.
    ''' </summary>
    Private Sub frm_Items_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        On Error Resume Next

        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_OBERONSaleEngine_ev_StockCardFound
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
    End Sub
    ''' <summary>
    ''' Detects scanner input from the timing of text changes. The tick waits until the last change
    ''' is at least 20 ms old, so the burst has ended. Walking back from the newest entry, it stops
    ''' if an entry is over 500 ms old. It searches as soon as two neighbouring entries are less
    ''' than 20 ms apart.
    ''' </summary>
    Private Sub TimerBarCode_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerBarCode.Tick
        On Error Resume Next

        Dim wasFound As Boolean
        Dim curr_Time As Integer

        Dim curr_Time_2 As Integer
        Dim curr_Time_3 As Integer

        SyncLock Me.lc_ScanBarCodeList
            ' Exit Sub inside SyncLock still releases the lock.
            If Me.lc_ScanBarCodeList.Count = 0 Then Exit Sub

            curr_Time_3 = Environment.TickCount
            curr_Time_2 = Me.lc_ScanBarCodeList(Me.lc_ScanBarCodeList.Count - 1).Milisecond

            ' Still inside a burst: the next tick will check again.
            If ((curr_Time_3 - curr_Time_2) < 20) Then Exit Sub

            wasFound = False
            For i As Integer = Me.lc_ScanBarCodeList.Count - 1 To 0 Step -1

                curr_Time = Int(Environment.TickCount) - Me.lc_ScanBarCodeList(i).Milisecond
                ' Once the newest entry is over 500 ms old, every tick exits here until new text
                ' arrives or a search clears the log.
                If curr_Time > 500 Then Exit Sub

                'Ak rýchlosť posledného znaku bola menšia, vyskoč
                curr_Time = Int(Environment.TickCount) - Me.lc_ScanBarCodeList(i).Milisecond
                ' The difference between the two ages equals the gap between the two timestamps.
                ' Example: changes at 1000 and 1010 give a gap of 10, which counts as a scan.
                ' Hand-typed keys at 1000 and 1200 give 200, which does not.
                If i - 1 >= 0 Then
                    Dim pred_Time As Integer = Int(Environment.TickCount) - Me.lc_ScanBarCodeList(i - 1).Milisecond
                    If Math.Abs(curr_Time - pred_Time) < 20 Then
                        Me.txt_StockCard_Number.SelectAll()
                        wasFound = True
                        Exit For
                    End If
                End If
            Next
            ' With no fast pair, the log is kept, so later keystrokes can still be matched against
            ' it.
            If wasFound = False Then
                'Do nothing...
            Else
                Me.lc_ScanBarCodeList.Clear()
                ' The timer is paused while the search runs, so a tick cannot start a second one.
                ' It is switched back on after the text is cleared.
                Me.TimerBarCode.Enabled = False
                Me.imgbtn_Find_Click_1()
                Me.txt_StockCard_Number.Text = ""
                Me.TimerBarCode.Enabled = True
            End If

        End SyncLock

    End Sub

    ''' <summary>
    ''' Toggles the input panel only when on-screen keyboard support is enabled in the
    ''' configuration. Opening it puts focus and a full selection in the search box.
    ''' </summary>
    Private Sub btn_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Keyboard.Click
        On Error Resume Next
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then

            If Me.ISP.Enabled = True Then
                Me.ISP.Enabled = False
            Else
                Me.ISP.Enabled = True
                Me.txt_StockCard_Number.Focus()
                Me.txt_StockCard_Number.SelectAll()

            End If

        End If
    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        On Error Resume Next
        Me.Close()

    End Sub



    ''' <summary>
    ''' Sends the order in a fixed sequence: check the service is reachable, log in, check a stock
    ''' name is set, build the XML, export the header and then the items, and post the result. The
    ''' menu item is disabled during the send and re-enabled on every exit path, so a second tap
    ''' cannot send twice.
    ''' </summary>
    Private Sub MenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error Resume Next
        Me.MenuItem2.Enabled = False
        Dim lc_Result As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        Dim xmlResult As DALROTRO.OBERON_WebService.ResultValueOfstring
        Dim lc_DataRecordExportParams As SolraVo.Basic.XML.cls_DataRecordExportParams
        Dim lc_Stock As String
        Dim lc_XmlDocument As Xml.XmlDocument = Nothing
        Dim lc_root As Xml.XmlNode = Nothing
        Dim lc_ElementParser As SolraVo.Basic.XML.XMLElementParser

        'Kontroluje verziu webservice
        Dim serviceAvailable As Boolean = False
        Dim VersionInfo As DALROTRO.OBERON_WebService.VersionInfo
        ' A Nothing reply from GetVersion is the only reachability test. It is done before login
        ' so that a missing connection shows the no-signal message.
        VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion()
        If VersionInfo IsNot Nothing Then
            serviceAvailable = True
        Else
            serviceAvailable = False
        End If
        If serviceAvailable = False Then
            MsgBox("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne zariadenie nemá signál).", MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If

        xmlResult = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)
        If xmlResult.result = False Then
            If xmlResult.description = String.Empty Then
                MsgBox("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne zariadenie nemá signál).", MsgBoxStyle.Critical, "OBERON PDA")
                Me.MenuItem2.Enabled = True
                Exit Sub
            End If
            MsgBox(xmlResult.description, MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If

        lc_Stock = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock
        ' The stock name is checked before any XML is built. An empty setting stops the send.
        If lc_Stock = "" Then
            MsgBox("V nastaveniach webovej služby vyberte názov skladu.", MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor


        ' Creates the base document and then nests Data, OrdersReceived and Record beneath
        ' /OBERON. Each step must succeed before the next, because each new element is created
        ' under the one before it.
        lc_Result = SolraVo.Basic.XML.mod_XML.OBERONXmlDocument_Create(SolraVo.Basic.XML.mod_XML.enm_XmlCommunication_FileType.OBERON_Document, "PDA", "Admin", "Webová služba", lc_XmlDocument)
        If lc_Result.Result = False Then
            MsgBox("Chyba pri vytváraní databázového pripojenia. " & lc_Result.GetFullDescription(), MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If
        lc_ElementParser = New SolraVo.Basic.XML.XMLElementParser(lc_XmlDocument)
        lc_Result = lc_ElementParser.Set_ParentElement("/OBERON")
        If lc_Result.Result = False Then
            MsgBox("Nepodarilo sa vytvoriť základný element v XML dokumente." & lc_Result.GetFullDescription(), MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If
        lc_Result = lc_ElementParser.CreateElement("Data", True, False)
        If lc_Result.Result = False Then
            MsgBox("Nepodarilo sa vytvoriť element DATA v XML dokumente." & lc_Result.GetFullDescription(), MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If
        lc_Result = lc_ElementParser.CreateElement("OrdersReceived", True, False)
        If lc_Result.Result = False Then
            MsgBox("Nepodarilo sa vytvoriť element OrderReceived v XML dokumente." & lc_Result.GetFullDescription(), MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If
        lc_Result = lc_ElementParser.CreateElement("Record", True, False)
        If lc_Result.Result = False Then
            MsgBox("Nepodarilo sa vytvoriť element OrderReceived v XML dokumente." & lc_Result.GetFullDescription())
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If

        ' The same export parameters are used for both the order header and its items, so both are
        ' written into the Record element prepared above.
        lc_DataRecordExportParams = New SolraVo.Basic.XML.cls_DataRecordExportParams(lc_ElementParser)
        lc_Result = Me.OrderReceived_Collection.Order_Export_ToXML(lc_DataRecordExportParams)
        If lc_Result.Result = False Then
            MsgBox("Chyba pri zapisovaní do XML dokumentu objednávky." & lc_Result.GetFullDescription())
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If

        lc_Result = Me.OrderReceived_Collection.OrderItems_Export_ToXML(lc_DataRecordExportParams)
        If lc_Result.Result = False Then
            MsgBox("Chyba pri zapisovaní do XML dokumentu položiek objednávky." & lc_Result.GetFullDescription(), MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
            Exit Sub
        End If

        Dim oldTimeout As Integer = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout
        ' The send gets a longer 15000 ms timeout, and the previous value is restored right after
        ' the call.
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = 15000
        Dim WSResult As DALROTRO.OBERON_WebService.ResultValueOfRecordBaseInfoWzKyX03Q
        WSResult = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.SetStock_OrderReceivedFromXML(lc_XmlDocument.InnerXml, False, False, _
                                                                                                              MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_XMLCommunication, _
                                                                                                              MAIN.pb_AppEngine.AppConfiguration.Communication.CompanyBranch)
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = oldTimeout

        ' No reply does not prove the order was lost, so the message asks for a manual check
        ' instead of suggesting a resend.
        If WSResult Is Nothing Then
            MsgBox("Chyba! Po odoslaní objednávky webová služba neodpovedá. Skontrolujte zaslanie objednávky manuálne.", MsgBoxStyle.Critical, "OBERON PDA")
            Me.MenuItem2.Enabled = True
        Else
            If WSResult.result = False Then
                MsgBox(WSResult.description & WSResult.data.Info, MsgBoxStyle.Critical, "OBERON PDA")
                Me.MenuItem2.Enabled = True
            Else
                ' On success the order stays in the collection and the form stays open. The number
                ' returned by the server is shown in the message.
                MsgBox(String.Format("Objednávka bola úspešne zaslaná do systému OBERON.{0}{0}Zaevidovaná pod číslom: {1}", vbCrLf, WSResult.data.value), MsgBoxStyle.Information, "OBERON PDA")
            End If
        End If
        Cursor.Current = Cursors.Default

        Me.MenuItem2.Enabled = True
    End Sub


    ''' <summary>
    ''' Raised by the collection on any item change. The action and the item are not used; the
    ''' counts, the total and the grid are always rebuilt in full.
    ''' </summary>
    Private Sub eh_ItemChange(ByVal u_enm_Action As OrderReceived_Collection.enm_Action, ByVal u_cls_Document_Item As cls_OrderReceived)
        On Error Resume Next

        Me.lbl_Total_Amount.Text = Me.OrderReceived_Collection.Count.ToString
        Me.lbl_Total_Price.Text = Me.OrderReceived_Collection.TotalPrice.ToString & " €"

        Me.SmartGrid1.DataSource = Me.OrderReceived_Collection.ToList
        Me.SmartGrid1.Refresh()
    End Sub


    ''' <summary>
    ''' Adds a found card to the order. A card with a nonzero Weight adds that weight. Otherwise it
    ''' adds 1, or a quantity entered in a dialog when manual entry is configured. The barcode timer
    ''' is paused for the whole handler and switched back on at every exit.
    ''' </summary>
    Private Sub eh_OBERONSaleEngine_ev_StockCardFound(ByVal u_StockCard As OBERONSaleEngine.StockCard)
        On Error Resume Next

        Me.TimerBarCode.Enabled = False
        Dim lc_Result As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException = Nothing
        ' Clearing the text box here means a scan that arrives while the dialog is open starts
        ' from an empty field.
        Me.txt_StockCard_Number.Text = ""

        Dim zmenene As Boolean = False
        'LEN VÁHA
        If u_StockCard.Weight <> 0 Then
            Dim newRecord As New cls_OrderReceived

            newRecord.From_StockCard(u_StockCard, u_StockCard.Weight)
            Me.OrderReceived_Collection.Add(newRecord, True)

            Dim lastAmount As Decimal = Nothing
            ' Reads the item's quantity after the Add. Save_AmountChange relies on getting the
            ' post-add value.
            Me.OrderReceived_Collection.Get_ItemAmount(CInt(u_StockCard.IDNum), lastAmount)
            Me.Save_AmountChange(CInt(u_StockCard.IDNum), u_StockCard.Weight, lastAmount, u_StockCard.Name)
        Else
            If MAIN.pb_AppEngine.AppConfiguration.Communication.EnterAmountManually = False Then
                Dim newRecord As New cls_OrderReceived
                newRecord.From_StockCard(u_StockCard, 1)
                Me.OrderReceived_Collection.Add(newRecord, True)

                Dim lastAmount As Decimal = Nothing
                Me.OrderReceived_Collection.Get_ItemAmount(CInt(u_StockCard.IDNum), lastAmount)
                Me.Save_AmountChange(CInt(u_StockCard.IDNum), 1, lastAmount, u_StockCard.Name)
            Else
                Dim result As System.Windows.Forms.DialogResult
                Dim frm_Set_StockCard_Amount As frm_Set_StockCard_Amount
                Dim dec_NewAmount As Decimal = 1
                ' The dialog is shown again after each Retry. OK ends the loop with the entered
                ' amount. Retry re-runs StockCardSelect_Inventory on the inventory list and leaves
                ' the handler if that fails. Any other result ends the loop and leaves the handler
                ' below, without adding anything.
                Do While True
                    ' Resets the proposed amount to 1 each time the dialog is reopened.
                    dec_NewAmount = 1
                    Cursor.Current = Cursors.WaitCursor
                    frm_Set_StockCard_Amount = New frm_Set_StockCard_Amount(dec_NewAmount, u_StockCard.Name, CStr(u_StockCard.StockCardAmount_Actual))
                    Cursor.Current = Cursors.Default
                    result = frm_Set_StockCard_Amount.ShowDialog()
                    If result = Windows.Forms.DialogResult.OK Then
                        ' Val parsing means text that is not a number adds 0.
                        dec_NewAmount = CDec(Val(frm_Set_StockCard_Amount.txt_AddAmount.Text))
                        Exit Do
                    ElseIf result = Windows.Forms.DialogResult.Retry Then
                        lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardSelect_Inventory(MAIN.pb_AppEngine.OBERONSaleEngine.m_StockCardList_Inventory, u_StockCard)
                        If lc_Result.Result = False Then
                            Me.TimerBarCode.Enabled = True
                            Exit Sub
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                If result = Windows.Forms.DialogResult.Abort Then
                    Me.TimerBarCode.Enabled = True
                    Exit Sub
                ElseIf result <> Windows.Forms.DialogResult.OK Then
                    Me.TimerBarCode.Enabled = True
                    Exit Sub
                End If

                frm_Set_StockCard_Amount.Dispose()
                frm_Set_StockCard_Amount = Nothing

                Dim newRecord As New cls_OrderReceived
                newRecord.From_StockCard(u_StockCard, dec_NewAmount)
                Me.OrderReceived_Collection.Add(newRecord, True)

                Dim lastAmount As Decimal = Nothing
                Me.OrderReceived_Collection.Get_ItemAmount(CInt(u_StockCard.IDNum), lastAmount)
                Me.Save_AmountChange(CInt(u_StockCard.IDNum), dec_NewAmount, lastAmount, u_StockCard.Name)
            End If
        End If


        ' Rebinds the grid and then selects the first row whose Name matches the card, so the
        ' added item is highlighted. If names repeat, the first match wins.
        Me.SmartGrid1.DataSource = Me.OrderReceived_Collection.ToList

        If Me.OrderReceived_Collection.Count > 0 Then
            Dim stockCardName As String = u_StockCard.Name
            For i As Integer = 0 To Me.OrderReceived_Collection.Count - 1
                If Me.OrderReceived_Collection.ToList()(i).Name = stockCardName Then
                    Me.SmartGrid1.ActiveRowIndex = i
                    Exit For
                End If
            Next

        End If
        Me.SmartGrid1.Refresh()
        Me.TimerBarCode.Enabled = True
    End Sub

End Class
