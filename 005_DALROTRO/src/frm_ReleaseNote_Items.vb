' Builds a release note from scanned or typed stock-card numbers, keeps a per-item history of
' added quantities, and exports the note to the web service. Text-box changes are stamped with
' tick counts, and a timer decides from their spacing whether a scanner produced them; either way
' imgbtn_Find_Click asks the sale engine on MAIN.pb_AppEngine to look the card up. The engine
' answers through the ev_StockCardFound and ev_StockCardNotFound events handled here, which add
' the item to lc_ReleaseNote and record the quantity in lc_AmountMemory. The constructor
' subscribes to the engine events and the Closing handler unsubscribes once the form really
' closes. MenuItem2 builds one XML document per stock used in the note and sends each in turn.
Imports System.Data.SqlTypes
Imports System.Windows.Forms
Imports SolraVo.Devices.BarCode
Imports Microsoft.WindowsCE.Forms
Imports System.Xml

''' <summary>
''' The form works on the single ReleaseNote passed to its constructor and disposes that note when
''' it closes, so the caller must not use it afterwards.
''' </summary>
Public Class frm_ReleaseNote_Items

#Region "Objects/Variables"

    ''' <summary>
    ''' Starts as Nothing; the ev_Read handler below runs only once an instance has been assigned to
    ''' this field.
    ''' </summary>
    Private WithEvents lc_Barcode_Scanner As BarCode = Nothing
    ''' <summary>
    ''' Bound to the grid and read by every handler; set to Nothing by the Closing handler after
    ''' being disposed.
    ''' </summary>
    Private lc_ReleaseNote As ReleaseNote
    ''' <summary>
    ''' Text snapshots with tick stamps, appended by TextChanged and read and cleared by the barcode
    ''' timer and by Find; every access locks on this list object.
    ''' </summary>
    Private lc_ScanBarCodeList As List(Of cls_ScanBarCodeItem)
    ''' <summary>
    ''' Holds one history entry per stock item, each with parallel IncomingAmount and TotalAmount
    ''' lists, filled by Save_AmountChange and consumed by the amount-history dialog.
    ''' </summary>
    Private lc_AmountMemory As cls_AmountMemory
    ''' <summary>
    ''' Sent with every stock-card lookup; it stays 0 unless the note's partner has a nonzero IDNum
    ''' when the form loads.
    ''' </summary>
    Private BusinessPartnerIDNum As Long = 0

#End Region


#Region "Construction/Destruction"

    ''' <summary>
    ''' The engine events live on the shared MAIN.pb_AppEngine, which outlives this form, so each
    ''' AddHandler here must be matched by a RemoveHandler on close, or the engine keeps the form
    ''' alive and keeps calling its handlers.
    ''' </summary>
    Public Sub New(ByVal u_ReleaseNote As ReleaseNote)
        ' With Resume Next, any failing statement is skipped and the next one runs, so later setup
        ' still happens if one subscription fails.
        On Error Resume Next
        '---- This call is required by the Windows Form Designer.
        InitializeComponent()

        '---- Add any initialization after the InitializeComponent() call.
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_ELMELIASaleEngine_ev_StockCardFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_ELMELIASaleEngine_ev_StockCardNotFound
        AddHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection

        ' Both collections start empty for each new form instance.
        lc_ScanBarCodeList = New List(Of cls_ScanBarCodeItem)
        lc_AmountMemory = New cls_AmountMemory
        Me.lc_ReleaseNote = u_ReleaseNote
    End Sub

#End Region

#Region "Form Handlers"

    ''' <summary>
    ''' Whatever the user answers, closing ends in the same teardown: dispose the partner and the
    ''' note, then detach the three engine handlers. The only way to keep the form open is answering
    ''' No when the note still has items.
    ''' </summary>
    Private Sub frm_Order_Items_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        On Error Resume Next

        ' Only a note that still holds items triggers the warning that unsent quantities will be
        ' lost.
        If Me.lc_ReleaseNote.ReleaseNote_Items.Count > 0 Then
            Dim ASK As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Chystáte sa opustiť formulár položky výdajky. Ak ste ešte neodoslali výdajku, zadané množstvá budú zmazané. Pokračovať ?", MsgBoxStyle.YesNo, "ELMELIA PDA")

            If ASK = MsgBoxResult.Yes Then
                If Not Me.lc_ReleaseNote.BusinessPartner Is Nothing Then
                    Me.lc_ReleaseNote.BusinessPartner.Dispose()
                    Me.lc_ReleaseNote.BusinessPartner = Nothing
                End If

                Me.lc_ReleaseNote.ReleaseNote_Items.Clear()
                Me.lc_ReleaseNote.Dispose()
                Me.lc_ReleaseNote = Nothing
                ' Detaching after disposal stops the engine from calling handlers that would touch
                ' the now-Nothing lc_ReleaseNote.
                RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_ELMELIASaleEngine_ev_StockCardFound
                RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_ELMELIASaleEngine_ev_StockCardNotFound
                RemoveHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection
            Else
                ' Cancelling the close leaves the note, its partner and all subscriptions
                ' untouched.
                e.Cancel = True
            End If
        Else
            If Not Me.lc_ReleaseNote.BusinessPartner Is Nothing Then
                Me.lc_ReleaseNote.BusinessPartner.Dispose()
                Me.lc_ReleaseNote.BusinessPartner = Nothing
            End If

            Me.lc_ReleaseNote.ReleaseNote_Items.Clear()
            Me.lc_ReleaseNote.Dispose()
            Me.lc_ReleaseNote = Nothing
            RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf eh_ELMELIASaleEngine_ev_StockCardFound
            RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_ELMELIASaleEngine_ev_StockCardNotFound
            RemoveHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection
        End If

    End Sub

    ''' <summary>
    ''' Starts the connection-status timer, binds the grid to the note's current item list, sets the
    ''' row height to 30 and selects the first cell if any row exists.
    ''' </summary>
    Private Sub frm_Order_Items_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        Me.connection_Status.Timer_ConnectionStatus.Enabled = True

        '----- Nastavi datovy zdroj gridu
        Me.grid_ReleaseNote_Items.DataSource = Me.lc_ReleaseNote.ReleaseNote_Items

        '----- Nastavi velkost riadkov gridu
        For i As Integer = 0 To Me.grid_ReleaseNote_Items.Rows.Count - 1
            Me.grid_ReleaseNote_Items.Rows(i).Height = 30
        Next
        Me.grid_ReleaseNote_Items.Refresh()
        Me.grid_ReleaseNote_Items.FullRowSelect = True

        If Me.grid_ReleaseNote_Items.Rows.Count >= 1 Then
            Me.grid_ReleaseNote_Items.ActiveColumnIndex = 0
            Me.grid_ReleaseNote_Items.ActiveRowIndex = 0
        End If

        ' After binding, the note's item list is replaced by a new empty List; the grid keeps
        ' showing the earlier instance until a found-card, delete or edit handler rebinds
        ' DataSource.
        Me.lc_ReleaseNote.ReleaseNote_Items = New List(Of ReleaseNote_Item)

        ' An IDNum of 0 leaves BusinessPartnerIDNum at its initial 0, and that value is passed to
        ' every lookup.
        If Not (Me.lc_ReleaseNote.BusinessPartner.IDNum = 0) Then
            Me.BusinessPartnerIDNum = Me.lc_ReleaseNote.BusinessPartner.IDNum
        End If

        Me.lc_ReleaseNote.ReleaseNote_Items.Clear()
        ' The list was just emptied, so the count label shows 0 here.
        Me.lbl_Total_Amount.Text = Me.lc_ReleaseNote.ReleaseNote_Items.Count.ToString

        Dim lc_Amount_History_Item As cls_AmountMemory.cls_Item_AmountHistory
        ' Seeds amount memory with one history entry per item; with the list just cleared, this
        ' loop runs zero times.
        For i As Integer = 0 To Me.lc_ReleaseNote.ReleaseNote_Items.Count - 1
            lc_Amount_History_Item = New cls_AmountMemory.cls_Item_AmountHistory

            lc_Amount_History_Item.Item_ID = CStr(Me.lc_ReleaseNote.ReleaseNote_Items(i).IDNum_StockCard)
            lc_Amount_History_Item.Item_Name = Me.lc_ReleaseNote.ReleaseNote_Items(i).Name
            Me.lc_AmountMemory.Items_AmountHistory.Add(lc_Amount_History_Item)
        Next

        '---- Nastavi focus na textove policko
        Me.txt_StockCard_Number.Focus()
        ' Resets the cursor to the default arrow once loading finishes.
        Cursor.Current = Cursors.Default
    End Sub

#End Region


#Region "AppEngine Handlers"

    ''' <summary>
    ''' Receives the tri-state connection result raised by the app engine and passes it straight to
    ''' the status control.
    ''' </summary>
    Public Sub eh_WebServiceConnection(ByVal u_IsConnection As TriState)
        On Error Resume Next
        Me.connection_Status.Set_Connection(u_IsConnection)
    End Sub
#End Region

#Region "Object handlers"

    ''' <summary>
    ''' Toggles the input panel only when configuration allows a keyboard; opening it focuses the
    ''' number box and selects its text, so the next input replaces it.
    ''' </summary>
    Private Sub btn_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Keyboard.Click
        On Error Resume Next


        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show Then
            If Me.ISP.Enabled Then
                Me.ISP.Enabled = False
            Else
                Me.ISP.Enabled = True
                Me.txt_StockCard_Number.Focus()
                Me.txt_StockCard_Number.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides whether the recent text changes came from a scanner by their spacing, then runs
    ''' Find. It waits while the newest change is under 20 ms old, then walks from newest to oldest
    ''' and treats the input as a scan as soon as two consecutive stamps lie under 20 ms apart. For
    ''' example, stamps 1000, 1008, 1016 at tick 1040: the newest is 24 ms old, and its gap to 1008
    ''' is 8 ms, so it is a scan. Typing at 200 ms intervals never matches.
    ''' </summary>
    Private Sub Timer_Barcode_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerBarcode.Tick
        On Error Resume Next
        SyncLock Me.lc_ScanBarCodeList
            ' Nothing has been typed since the last Find or clear, so there is nothing to
            ' classify.
            If lc_ScanBarCodeList.Count = 0 Then Exit Sub

            'ukladame casovanie posledneho znaku. Ked je doba poslednoho uderenia kratsia od 20ms tak sa resti nespustaju
            If (Environment.TickCount - Me.lc_ScanBarCodeList(Me.lc_ScanBarCodeList.Count - 1).Milisecond) < 20 Then Exit Sub

            'vypocita rozdiel v milisekundach medzi prvym a poslednym uderenim znaku
            'ak je rozdiel sucasne rovnaky tak je zrejme ze ide o stlacenie klavesu. Ak sa rozdiel zvacsuje, jedna sa o nihzsiu rychlost nez
            'toho o aku sa jedna pri scan-y. Ak sa rozdiel zmensuje, takisto ide o stlacenie klavesu. Scanny ma rozdiel stabilny. +/- 20ms
            Dim lc_IsBarCode As Boolean = False
            For i As Integer = Me.lc_ScanBarCodeList.Count - 1 To 0 Step -1
                Dim MSBegin = Int(Environment.TickCount) - lc_ScanBarCodeList(i).Milisecond
                ' Any entry older than 500 ms ends the whole tick without clearing the list, so
                ' those entries stay until Find clears them.
                If (MSBegin) > 500 Then Exit Sub
                Dim MSBegin0 = Int(Environment.TickCount) - lc_ScanBarCodeList(i).Milisecond
                ' A lone entry has no predecessor to compare with, so at least two changes are
                ' needed before input counts as a scan.
                If (i - 1 >= 0) Then
                    Dim MSBegin1 = Int(Environment.TickCount) - lc_ScanBarCodeList(i - 1).Milisecond
                    ' MSBegin0 minus MSBegin1 reduces to the gap between the two stored stamps,
                    ' because the current tick cancels out.
                    If (Math.Abs(MSBegin0 - MSBegin1)) < 20 Then
                        txt_StockCard_Number.SelectAll()
                        lc_IsBarCode = True
                        Exit For
                    End If
                End If
            Next


            'ked zlyhala v minulej podmienke testovania, nemozeme interpretovat udalost ako scan
            If lc_IsBarCode = False Then Exit Sub

            ' The list is cleared before Find so the next tick starts fresh, and the timer is off
            ' during Find so message boxes shown meanwhile cannot let a tick re-enter.
            Me.lc_ScanBarCodeList.Clear()
            'vykoname findovanie
            Me.TimerBarcode.Enabled = False
            Me.imgbtn_Find_Click()
            Me.TimerBarcode.Enabled = True
        End SyncLock
    End Sub

    ''' <summary>
    ''' Every change adds a snapshot, including those made by code, such as setting Text to empty or
    ''' to a scanned or recalled value.
    ''' </summary>
    Private Sub txt_StockCard_Number_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.TextChanged
        On Error Resume Next
        SyncLock Me.lc_ScanBarCodeList
            '--- ulozime do zoznamu ScanBarCodeItem
            Dim lc_ScanBarCodeItem As New cls_ScanBarCodeItem
            ' Environment.TickCount is the millisecond counter the timer subtracts from to measure
            ' gaps.
            lc_ScanBarCodeItem.Milisecond = Int(Environment.TickCount)
            lc_ScanBarCodeItem.Value = Me.txt_StockCard_Number.Text
            Me.lc_ScanBarCodeList.Add(lc_ScanBarCodeItem)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Selecting all on focus makes the next scan or typed number overwrite the previous one
    ''' instead of appending to it.
    ''' </summary>
    Private Sub txt_StockCard_Number_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.GotFocus
        On Error Resume Next
        Me.txt_StockCard_Number.SelectAll()
    End Sub

    ''' <summary>
    ''' Shared folder path from AppConfiguration; the export uses it as the folder for local XML
    ''' copies when sending fails.
    ''' </summary>
    Public Shared ReadOnly Property GetPath() As String
        Get
            Dim lc_Path As String = AppConfiguration.GetPath
            Return lc_Path
        End Get
    End Property

    ''' <summary>
    ''' The call-up key restores the last searched text, stored by Find, and puts the caret at its
    ''' end; the enter key runs Find directly.
    ''' </summary>
    Private Sub frm_ReleaseNote_Items_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next

        If e.KeyCode = MAIN.APP_KEYCODE_CALLUP Then
            If Not (MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString = "") Then
                ' Clearing first guarantees a change even when the recalled text equals the
                ' current text. Both assignments add snapshots milliseconds apart, which the
                ' timer's under-20-ms gap test can match.
                Me.txt_StockCard_Number.Text = ""
                Me.txt_StockCard_Number.Text = MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString
                Me.txt_StockCard_Number.SelectionStart = Me.txt_StockCard_Number.Text.Length
            End If
        ElseIf e.KeyCode = MAIN.APP_KEYCODE_ENTER Then
            Me.imgbtn_Find_Click()
        End If
    End Sub

    ''' <summary>
    ''' A failed read (u_Result False) is ignored; a good one replaces the text and runs Find at
    ''' once without waiting for the timer.
    ''' </summary>
    Private Sub lc_Barcode_Scanner_ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Handles lc_Barcode_Scanner.ev_Read
        On Error Resume Next
        If Not (u_Result) Then Exit Sub
        Me.txt_StockCard_Number.Text = ""
        Me.txt_StockCard_Number.Text = u_Text
        Me.imgbtn_Find_Click()
    End Sub

    ''' <summary>
    ''' Records one quantity addition for an item. Every history entry whose Item_ID matches gets
    ''' u_AmountToAdd appended to IncomingAmount and u_StartingAmount minus u_AmountToAdd appended
    ''' to TotalAmount. An item with no entry, including the empty-history case, gets a new entry
    ''' with the added amount and a TotalAmount of 0.
    ''' </summary>
    Public Sub Save_AmountChange(ByVal u_ItemID As Integer, ByVal u_AmountToAdd As Decimal, ByVal u_StartingAmount As Decimal, ByVal u_StockCardName As String)
        On Error Resume Next

        Dim lc_ItemExist As Boolean = False


        If Me.lc_AmountMemory.Items_AmountHistory.Count > 0 Then
            '---adds amounts to existing item in Amount history
            For i As Integer = 0 To Me.lc_AmountMemory.Items_AmountHistory.Count - 1
                If Me.lc_AmountMemory.Items_AmountHistory(i).Item_ID = u_ItemID Then
                    With Me.lc_AmountMemory.Items_AmountHistory(i)

                        Dim lc_TotalAmount As Decimal
                        Dim lc_ActualAmount As Decimal

                        lc_TotalAmount = u_AmountToAdd
                        ' With a starting amount of 5 and an addition of 2, IncomingAmount gets 2
                        ' and TotalAmount gets 3.
                        lc_ActualAmount = u_StartingAmount - u_AmountToAdd

                        .IncomingAmount.Add(lc_TotalAmount)
                        .TotalAmount.Add(lc_ActualAmount)

                        ' The sum collapses back to u_StartingAmount, rounded to two decimals, so
                        ' 3.456 becomes 3.46.
                        .Item_ActualAmount = CDec(lc_TotalAmount + lc_ActualAmount)
                        .Item_ActualAmount = Math.Round(.Item_ActualAmount, 2)

                        lc_ItemExist = True
                    End With
                End If
            Next

            ' Item_ID is compared with an Integer here but is assigned a string at load, so
            ' matching relies on implicit conversion.
            If Not lc_ItemExist Then
                '---adds new item to the Amount history, because its not there yet
                Dim lc_AmountHistoryItemRecord As New cls_AmountMemory.cls_Item_AmountHistory
                lc_AmountHistoryItemRecord.Item_ID = u_ItemID
                lc_AmountHistoryItemRecord.Item_Name = u_StockCardName
                lc_AmountHistoryItemRecord.IncomingAmount.Add(u_AmountToAdd)
                lc_AmountHistoryItemRecord.TotalAmount.Add(0)

                Me.lc_AmountMemory.Items_AmountHistory.Add(lc_AmountHistoryItemRecord)
            End If
        Else
            '---Amount history is empty, filling new items
            Dim lc_AmountHistoryItemRecord As New cls_AmountMemory.cls_Item_AmountHistory
            lc_AmountHistoryItemRecord.Item_ID = u_ItemID
            lc_AmountHistoryItemRecord.Item_Name = u_StockCardName
            lc_AmountHistoryItemRecord.IncomingAmount.Add(u_AmountToAdd)
            lc_AmountHistoryItemRecord.TotalAmount.Add(0)

            Me.lc_AmountMemory.Items_AmountHistory.Add(lc_AmountHistoryItemRecord)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the engine finds the searched card. The timer is off while the item is added, so
    ''' text changes made here cannot trigger another Find. The quantity is the card's weight when
    ''' that is nonzero, otherwise 1, or a value entered in a dialog when configuration asks for
    ''' manual amounts. The grid and the totals are then rebuilt.
    ''' </summary>
    Private Sub eh_ELMELIASaleEngine_ev_StockCardFound(ByVal u_StockCard As OBERONSaleEngine.StockCard)
        On Error Resume Next

        Me.TimerBarcode.Enabled = False
        Me.txt_StockCard_Number.Text = ""

        '--flag for new item checking
        Dim lc_NewItem As Boolean = False


        If Not (u_StockCard.Weight = 0) Then
            '--- Ak je nastaveny priznak, ze je dana polozka vazeny tovar
            Dim lc_ReleaseNote_Item As New ReleaseNote_Item

            lc_ReleaseNote_Item.From_StockCard(u_StockCard, u_StockCard.Weight)
            Me.lc_ReleaseNote.Add(lc_ReleaseNote_Item, True)
            '-- zistenie starting Amount-u, aby sme mohli povedat, akko bolo nasadene mnozstvo na sklade, ked sme do TO dali mnozstvo
            Dim lc_StartingAmount As Decimal
            ' Reads the note's amount for this card after the Add, so the starting amount passed
            ' to the history already includes this addition.
            Me.lc_ReleaseNote.Get_ItemAmount(u_StockCard.IDNum, lc_StartingAmount)
            Save_AmountChange(u_StockCard.IDNum, u_StockCard.Weight, lc_StartingAmount, u_StockCard.Name)

        ElseIf MAIN.pb_AppEngine.AppConfiguration.Communication.EnterAmountManually = False Then
            '-- nie je vazeny tovar, automaticky navysuje o 1
            Dim lc_ReleaseNote_Item As New ReleaseNote_Item

            lc_ReleaseNote_Item.From_StockCard(u_StockCard, 1)
            Me.lc_ReleaseNote.Add(lc_ReleaseNote_Item, True)
            '-- zistenie starting Amount-u, aby sme mohli povedat, akko bolo nasadene mnozstvo na sklade, ked sme do TO dali mnozstvo
            Dim lc_StartingAmount As Decimal
            Me.lc_ReleaseNote.Get_ItemAmount(u_StockCard.IDNum, lc_StartingAmount)
            Save_AmountChange(u_StockCard.IDNum, 1, lc_StartingAmount, u_StockCard.Name)
        Else
            '-- nie je vazeny tovar, ale mame nastavenu rucne zadavanie mnozstiev. Zada mnozstvo v Dialogu
            Dim AddVal As Decimal = 1
            Cursor.Current = Cursors.WaitCursor
            ' The dialog opens prefilled with 1, the card name and the card's current stock
            ' amount.
            Dim lc_SetStockCardAmount As New frm_Set_StockCard_Amount(AddVal, u_StockCard.Name, CStr(u_StockCard.StockCardAmount_Actual))
            Cursor.Current = Cursors.Default
            Dim lc_DialogResult As DialogResult
            lc_DialogResult = lc_SetStockCardAmount.ShowDialog

            ' OK parses the typed amount. Retry re-enables the timer and leaves without adding
            ' anything. Any other result keeps AddVal at 1 and still adds the item.
            If lc_DialogResult = Windows.Forms.DialogResult.OK Then
                AddVal = SolraVo.Basic.Numerics.Val(lc_SetStockCardAmount.txt_AddAmount.Text)
            ElseIf lc_DialogResult = Windows.Forms.DialogResult.Retry Then
                Me.TimerBarcode.Enabled = True
                Exit Sub
            End If

            lc_SetStockCardAmount.Dispose()
            lc_SetStockCardAmount = Nothing

            Dim lc_ReleaseNote_Item As New ReleaseNote_Item

            lc_ReleaseNote_Item.From_StockCard(u_StockCard, AddVal)
            Me.lc_ReleaseNote.Add(lc_ReleaseNote_Item, True)
            '-- zistenie starting Amount-u, aby sme mohli povedat, akko bolo nasadene mnozstvo na sklade, ked sme do TO dali mnozstvo
            Dim lc_StartingAmount As Decimal
            Me.lc_ReleaseNote.Get_ItemAmount(u_StockCard.IDNum, lc_StartingAmount)
            Save_AmountChange(u_StockCard.IDNum, AddVal, lc_StartingAmount, u_StockCard.Name)
        End If

        '---- Nastavi gridu novy datovy zdroj
        Me.grid_ReleaseNote_Items.DataSource = Me.lc_ReleaseNote.ReleaseNote_Items
        '---- NastaViTotal Amount
        Me.lbl_Total_Amount.Text = CStr(Me.lc_ReleaseNote.ReleaseNote_Items.Count)

        ' The euro sign is appended to TotalPrice's default string form, so the price has no fixed
        ' number format.
        Me.lbl_Total_Price.Text = CStr(Me.lc_ReleaseNote.TotalPrice.ToString()) & " €"

        If Me.lc_ReleaseNote.ReleaseNote_Items.Count > 0 Then
            Dim lc_VehicleAddedName As String = u_StockCard.Name
            Dim i As Integer

            ' Selects the first row whose Name equals the card's name, so cards sharing a name
            ' always highlight the earliest row.
            For i = 0 To Me.lc_ReleaseNote.ReleaseNote_Items.Count - 1
                If (Me.lc_ReleaseNote.ReleaseNote_Items(i).Name = lc_VehicleAddedName) Then
                    Me.grid_ReleaseNote_Items.ActiveRowIndex = i
                    Exit For
                End If
            Next
        End If
        Me.grid_ReleaseNote_Items.Refresh()
        ' The timer is re-enabled only at the end, after all grid updates.
        Me.TimerBarcode.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the text that was searched, so the user can see what failed to match.
    ''' </summary>
    Private Sub lc_ELMELIASaleEngine_ev_StockCardNotFound(ByVal u_Value As String)
        On Error Resume Next
        MsgBox("Skladová karta s označením '" & u_Value & "' nebola nájdená.", MsgBoxStyle.Critical, "ELMELIA PDA")
    End Sub

    ''' <summary>
    ''' Closing goes through the Closing handler, so the unsent-items prompt and the teardown still
    ''' apply.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs at least one row and a selected row. After the user confirms, the item is removed from
    ''' the note by the row's IDNum column value, the count and price labels are refreshed, and the
    ''' grid is rebound with row height 30. The item's history in lc_AmountMemory is left as is.
    ''' </summary>
    Private Sub ibnDelete_Click() Handles ibnDelete.Click
        On Error Resume Next

        If Not (Me.grid_ReleaseNote_Items.Rows.Count > 0) Then Exit Sub
        If Me.grid_ReleaseNote_Items.SelectedCell.Row Is Nothing Then Exit Sub

        Dim lc_Answer As Microsoft.VisualBasic.MsgBoxResult = MsgBoxResult.No
        Dim lc_Msg As String = "Zmazať položku '" & Me.grid_ReleaseNote_Items.SelectedCell.Row("Name").ToString & "'?"
        lc_Answer = MsgBox(lc_Msg, MsgBoxStyle.YesNo)

        If lc_Answer = MsgBoxResult.Yes Then
            Dim lc_IDNum As String

            With Me.grid_ReleaseNote_Items
                lc_IDNum = .SelectedCell.Row("IDNum").ToString
            End With

            '----- Odstranenie polozky
            Me.lc_ReleaseNote.Remove(lc_IDNum)

            '----- Aktualizuje Total Amount
            Me.lbl_Total_Amount.Text = Me.lc_ReleaseNote.ReleaseNote_Items.Count.ToString

            '----- Aktualizuje Total Price
            Me.lbl_Total_Price.Text = CStr(Me.lc_ReleaseNote.TotalPrice.ToString()) & " €"

            '----- Nastavi Grid-u Datovy zdroj
            Me.grid_ReleaseNote_Items.DataSource = Me.lc_ReleaseNote.ReleaseNote_Items

            For i As Integer = 0 To Me.grid_ReleaseNote_Items.Rows.Count - 1
                Me.grid_ReleaseNote_Items.Rows(i).Height = 30
            Next
            Me.grid_ReleaseNote_Items.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user restore an item's amount from its history. The selected row's Number is
    ''' resolved to an ID through Get_ID, and the dialog lists lc_AmountMemory entries for that ID.
    ''' On OK, the TotalAmount at the chosen index becomes the new amount to sell and that item's
    ''' history is cleared. For example, TotalAmount [0, 3, 5] with index 1 sets 3.
    ''' </summary>
    Private Sub imgbtn_AmountHistory_Click() Handles imgbtn_AmountHistory.Click
        On Error Resume Next
        If Not (Me.grid_ReleaseNote_Items.Rows.Count > 0) Then Exit Sub
        If Me.grid_ReleaseNote_Items.SelectedCell.Row Is Nothing Then Exit Sub

        Dim lc_ItemNumber As String = CStr(Me.grid_ReleaseNote_Items.SelectedCell.Row("Number"))
        Dim lc_IDNum As Integer = 0
        Me.lc_ReleaseNote.Get_ID(lc_ItemNumber, lc_IDNum)
        Dim lc_ItemName As String = CStr(Me.grid_ReleaseNote_Items.SelectedCell.Row("Name"))
        Dim lc_AmountHistory_Dialog As New frm_AmountHistory(Me.lc_AmountMemory, lc_IDNum, lc_ItemName)
        ' The dialog has been constructed but is never shown when the item has no history.
        If lc_AmountHistory_Dialog.lstbox_AmountHistory.Items.Count = 0 Then
            MsgBox("Položka neobsahuje históriu dodaných množstiev.", MsgBoxStyle.Critical, "ELMELIA PDA")
            Exit Sub
        Else
            Cursor.Current = Cursors.Default
            Dim lc_DialogResult As DialogResult = lc_AmountHistory_Dialog.ShowDialog

            If lc_DialogResult = Windows.Forms.DialogResult.OK Then
                Dim lc_RowIndex As Integer = 0
                lc_RowIndex = lc_AmountHistory_Dialog.lstbox_AmountHistory.SelectedIndex
                Dim lc_SellAmountTotal As Decimal
                For i As Integer = 0 To Me.lc_AmountMemory.Items_AmountHistory.Count - 1
                    If lc_IDNum = CDbl(Me.lc_AmountMemory.Items_AmountHistory(i).Item_ID) Then

                        ' When several history entries carry this ID, the last one's value is used
                        ' and every one of them is cleared.
                        lc_SellAmountTotal = Me.lc_AmountMemory.Items_AmountHistory(i).TotalAmount(lc_RowIndex)
                        Me.lc_AmountMemory.Items_AmountHistory(i).IncomingAmount.Clear()
                        Me.lc_AmountMemory.Items_AmountHistory(i).TotalAmount.Clear()
                    End If
                Next

                Me.lc_ReleaseNote.Change_AmountToSell(lc_IDNum, lc_SellAmountTotal)

                Me.grid_ReleaseNote_Items.Refresh()
                Me.lbl_Total_Price.Text = CStr(Me.lc_ReleaseNote.TotalPrice.ToString()) & " €"

            End If
            lc_AmountHistory_Dialog.Dispose()
            lc_AmountHistory_Dialog = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Clears pending scan snapshots, stores the text as the last search for the call-up key, and
    ''' asks the engine to find the card within the partner given by BusinessPartnerIDNum. The
    ''' result arrives through the found and not-found events; the box is then cleared and refocused
    ''' for the next entry.
    ''' </summary>
    Private Sub imgbtn_Find_Click() Handles imgbtn_Find.Click
        On Error Resume Next

        Me.lc_ScanBarCodeList.Clear()
        MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString = Me.txt_StockCard_Number.Text

        Cursor.Current = Cursors.WaitCursor
        Dim EX As SolraVo.Basic.Exceptions.ZalvonoException

        EX = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(Me.txt_StockCard_Number.Text, Me.BusinessPartnerIDNum)
        Me.txt_StockCard_Number.Text = ""
        Me.txt_StockCard_Number.Focus()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens a dialog prefilled with the selected row's AmountToSell, name and unit. On OK the
    ''' entered value replaces the row's AmountToSell rather than adding to it. Price and grid are
    ''' refreshed whatever the dialog result.
    ''' </summary>
    Private Sub btn_Plus_Click() Handles btn_Plus.Click
        On Error Resume Next

        Dim lc_Text As String = "Nasledujúca hodnota nahradí celkové dodané množstvo."
        If Me.grid_ReleaseNote_Items.Rows.Count > 0 Then
            If Me.grid_ReleaseNote_Items.SelectedCell.RowIndex > -1 Then

                Dim AddVal As Decimal = SolraVo.Basic.Numerics.Val(Me.grid_ReleaseNote_Items.SelectedCell.Row("AmountToSell"))
                Cursor.Current = Cursors.WaitCursor
                Dim frm As New frm_AddAmount(AddVal, CStr(Me.grid_ReleaseNote_Items.SelectedCell.Row("Name")), CStr(Me.grid_ReleaseNote_Items.SelectedCell.Row("GridUnit")), CStr(Me.grid_ReleaseNote_Items.SelectedCell.Row("AmountToSell")))
                Cursor.Current = Cursors.Default
                Dim lc_DialogResult As DialogResult
                lc_DialogResult = frm.ShowDialog

                If lc_DialogResult = Windows.Forms.DialogResult.OK Then
                    AddVal = SolraVo.Basic.Numerics.Val(frm.txt_AddAmount.Text)
                    Me.grid_ReleaseNote_Items.SelectedCell.Row("AmountToSell") = AddVal
                End If

                frm.Dispose()
                frm = Nothing

                Me.lbl_Total_Price.Text = CStr(Me.lc_ReleaseNote.TotalPrice.ToString()) & " €"
                Me.grid_ReleaseNote_Items.DataSource = Me.lc_ReleaseNote.ReleaseNote_Items
                Me.grid_ReleaseNote_Items.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exports the note. The menu item is disabled while this runs and re-enabled on every exit
    ''' path. Steps: reject an empty grid; check reachability through GetVersion; log in; load the
    ''' stock list; build one XML document per stock used by the note; send each document. Sending
    ''' stops at the first failure, after offering to save that document locally; documents already
    ''' sent stay sent.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error Resume Next
        Me.MenuItem2.Enabled = False

        Dim DL As DALROTRO.OBERON_WebService.ResultValueOfstring
        Dim DSTOCKS As DALROTRO.OBERON_WebService.ResultValueOfArrayOfStockWzKyX03Q
        Dim EX As SolraVo.Basic.Exceptions.ZalvonoException = SolraVo.Basic.Exceptions.GetDefault()
        Dim V As DALROTRO.OBERON_WebService.VersionInfo
        Dim XmlDoc As System.Xml.XmlDocument = Nothing
        Dim XMLNode As System.Xml.XmlNode = Nothing
        Dim lc_XMLCommunication_Arg As DALROTRO.OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg
        Dim lc_Args As List(Of DALROTRO.OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg)
        Dim lc_Stocks As List(Of Long)


        If Me.grid_ReleaseNote_Items.Rows.Count = 0 Then
            MsgBox("Doklad neobsahuje žiadne položky. Nie je možné pokračovať v exporte.", MsgBoxStyle.Critical, "Export výdajky")
            Cursor.Current = Cursors.Default
            Me.MenuItem2.Enabled = True
            Exit Sub
        Else
            Dim ISVer As Boolean = False
            V = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion
            ' A Nothing version is taken to mean the server cannot be reached, and the export
            ' stops before logging in.
            If Not (V Is Nothing) Then ISVer = True Else ISVer = False

            If ISVer = False Then
                MsgBox("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne zariadenie nemá signál).", MsgBoxStyle.Critical, "ELMELIA PDA")
                Cursor.Current = Cursors.Default
                Me.MenuItem2.Enabled = True
                Exit Sub
            End If
            DL = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

            If DL.result = False Then
                ' A failed login shows the server's description, or a generic message when the
                ' description is empty.
                If DL.description = String.Empty Then
                    MsgBox("Nepodarilo sa pripojiť k webovej službe.", MsgBoxStyle.Critical, "ELMELIA PDA")
                Else
                    MsgBox(DL.description, MsgBoxStyle.Critical, "ELMELIA PDA")
                End If

                Cursor.Current = Cursors.Default
                Me.MenuItem2.Enabled = True
                Exit Sub
            End If

            DSTOCKS = New DALROTRO.OBERON_WebService.ResultValueOfArrayOfStockWzKyX03Q
            DSTOCKS = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetStock_Stocks()

            ' An empty stock list ends the export silently, with no message to the user.
            If DSTOCKS.data.Length = 0 Then
                Cursor.Current = Cursors.Default
                Me.MenuItem2.Enabled = True
                Exit Sub
            End If

            Dim lc_Item_Stock As AppConfiguration.cls_OBERON_Stocks.cls_OBERON_Stock
            ' Fetched stocks are appended to the configuration's StockList on each export, without
            ' checking whether they are already present.
            For i As Integer = 0 To DSTOCKS.data.Length - 1
                lc_Item_Stock = New AppConfiguration.cls_OBERON_Stocks.cls_OBERON_Stock
                lc_Item_Stock.IDNum = CStr(DSTOCKS.data(i).IDNum)
                lc_Item_Stock.Name = DSTOCKS.data(i).Name
                MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Add(lc_Item_Stock)
            Next

            lc_Args = New List(Of DALROTRO.OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg)
            lc_Stocks = New List(Of Long)

            ' lc_Stocks is filled with the IDs of the stocks the note's items use; each ID gets
            ' its own document below.
            Me.lc_ReleaseNote.GetIDNumOfStocks(lc_Stocks)


            '----- cyklus pre jednotlive sklady v dokumente, pre kazdy sklad zvlast XML
            For i As Integer = 0 To lc_Stocks.Count - 1
                Cursor.Current = Cursors.WaitCursor
                ' Each pass builds a fresh document skeleton, then the /OBERON root, then nested
                ' Data, ReleaseNotes and Record elements. Any failing step aborts the whole export
                ' before anything is sent.
                EX = SolraVo.Basic.XML.mod_XML.OBERONXmlDocument_Create(SolraVo.Basic.XML.mod_XML.enm_XmlCommunication_FileType.OBERON_Document, "PDA", "Admin", "Webová služba", XmlDoc)

                If Not (EX.Result) Then
                    MsgBox("Chyba pri vytváraní XML dokumentu. " & EX.GetFullDescription, MsgBoxStyle.Critical, "ELMELIA PDA")
                    Cursor.Current = Cursors.Default
                    Me.MenuItem2.Enabled = True
                    Exit Sub
                End If

                Dim lc_XMLElementParser As New SolraVo.Basic.XML.XMLElementParser(XmlDoc)

                EX = lc_XMLElementParser.Set_ParentElement("/OBERON")
                If Not (EX.Result) Then
                    MsgBox("Nepodarilo sa vytvoriť základný element v XML dokumente." & EX.GetFullDescription, MsgBoxStyle.Critical, "ELMELIA PDA")
                    Cursor.Current = Cursors.Default
                    Me.MenuItem2.Enabled = True
                    Exit Sub
                End If

                EX = lc_XMLElementParser.CreateElement("Data", True, False)

                If Not (EX.Result) Then
                    MsgBox("Nepodarilo sa vytvoriť element DATA v XML dokumente." & EX.GetFullDescription, MsgBoxStyle.Critical, "ELMELIA PDA")
                    Cursor.Current = Cursors.Default
                    Me.MenuItem2.Enabled = True
                    Exit Sub
                End If
                EX = lc_XMLElementParser.CreateElement("ReleaseNotes", True, False)

                If Not (EX.Result) Then
                    MsgBox("Nepodarilo sa vytvoriť element OrderReceived v XML dokumente." & EX.GetFullDescription, MsgBoxStyle.Critical, "ELMELIA PDA")
                    Cursor.Current = Cursors.Default
                    Me.MenuItem2.Enabled = True
                    Exit Sub
                End If

                EX = lc_XMLElementParser.CreateElement("Record", True, False)

                If Not (EX.Result) Then
                    MsgBox("Nepodarilo sa vytvoriť element OrderReceived v XML dokumente." & EX.GetFullDescription, MsgBoxStyle.Critical, "ELMELIA PDA")
                    Cursor.Current = Cursors.Default
                    Me.MenuItem2.Enabled = True
                    Exit Sub
                End If

                Dim lc_cls_DataRecordExportParams As SolraVo.Basic.XML.cls_DataRecordExportParams
                lc_cls_DataRecordExportParams = New SolraVo.Basic.XML.cls_DataRecordExportParams(lc_XMLElementParser)

                ' Header and items are written filtered by the current stock ID, so each document
                ' carries only that stock's lines.
                EX = Me.lc_ReleaseNote.ReleaseNote_Header_Export_ToXML(lc_cls_DataRecordExportParams, lc_Stocks(i))
                If Not (EX.Result) Then
                    MsgBox("Chyba pri zapisovaní do XML dokumentu objednávky." & EX.GetFullDescription, MsgBoxStyle.Critical, "ELMELIA PDA")
                    Cursor.Current = Cursors.Default
                    Me.MenuItem2.Enabled = True
                    Exit Sub
                End If

                EX = Me.lc_ReleaseNote.ReleaseNote_Items_Export_ToXML(lc_cls_DataRecordExportParams, lc_Stocks(i))
                If Not (EX.Result) Then
                    MsgBox("Chyba pri zapisovaní do XML dokumentu položiek objednávky." & EX.GetFullDescription, MsgBoxStyle.Critical, "ELMELIA PDA")
                    Cursor.Current = Cursors.Default
                    Me.MenuItem2.Enabled = True
                    Exit Sub
                End If

                lc_XMLCommunication_Arg = New DALROTRO.OBERON_WebService.SetStock_ReleaseNoteFromXML_Arg
                ' Only the serialized text is stored, so the local-save fallback can reload it
                ' into XmlDoc later.
                lc_XMLCommunication_Arg.XMLData = XmlDoc.InnerXml
                lc_XMLCommunication_Arg.ImportAsOriginal = True
                ' In the generated service proxy, a False *Specified flag means ImportAsOriginal
                ' is left out of the request.
                lc_XMLCommunication_Arg.ImportAsOriginalSpecified = False
                lc_XMLCommunication_Arg.XMLCommunicationSettings = Nothing

                lc_Args.Add(lc_XMLCommunication_Arg)
            Next


            Dim lc_Result As DALROTRO.OBERON_WebService.ResultValueOfRecordBaseInfoWzKyX03Q
            Dim lc_WebService_Timeout As Integer


            For i As Integer = 0 To lc_Args.Count - 1
                lc_WebService_Timeout = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout
                ' The timeout is raised to 15 s for this call only and then restored. Because of
                ' Resume Next, the restore still runs if the call raises an error.
                MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = 15000
                lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.SetStock_ReleaseNoteFromXML(lc_Args(i))
                MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = lc_WebService_Timeout

                If lc_Result Is Nothing OrElse Not (lc_Result.result) Then
                    ' A Nothing result resets the service Url to the configured one and calls
                    ' GetVersion again before the version message is shown.
                    If lc_Result Is Nothing Then
                        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL
                        V = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion
                        MsgBox("Objekt webovej služby je prázdny. Skontrolujte verziu programu. Táto funkcia je podporovaná od verzie Apríl/2017 (revízia 2.3.50.0).", MsgBoxStyle.Critical, "Vyskladnenie objednávky")

                        If Not (XmlDoc Is Nothing) Then
                            Dim lc_SaveResult As MsgBoxResult = Nothing
                            lc_SaveResult = MsgBox("Export výdajky neprebehol úspešne, prajete si uložiť kópiu vytvoreného XML na lokálne úložište PDA? Túto kópiu XML je možné importovať do ELMELIA-u samostatne.", MsgBoxStyle.YesNo, "Uloženie XML")

                            If lc_SaveResult = MsgBoxResult.Yes Then
                                ' The failing document is reloaded from its stored text and saved
                                ' as the note's Document_Number plus .xml in GetPath. Since the
                                ' loop stops here, at most one file is written per attempt.
                                XmlDoc.LoadXml(lc_Args(i).XMLData)
                                XmlDoc.Save(GetPath & "\" & Me.lc_ReleaseNote.Document_Number & ".xml")
                                MsgBox("XML súbor bol uložený. Cesta k súboru: " & GetPath & "\" & Me.lc_ReleaseNote.Document_Number & ".xml", MsgBoxStyle.Information, "Uloženie XML")
                            End If
                        End If
                        Exit For
                    Else
                        MsgBox(lc_Result.data.Info & lc_Result.description, MsgBoxStyle.Critical, "ELMELIA PDA")
                        Dim lc_SaveResult As MsgBoxResult = Nothing
                        lc_SaveResult = MsgBox("Export výdajky neprebehol úspešne, prajete si uložiť kópiu vytvoreného XML na lokálne úložište PDA? Túto kópiu XML je možné importovať do ELMELIA-u samostatne.", MsgBoxStyle.YesNo, "Uloženie XML")

                        If lc_SaveResult = MsgBoxResult.Yes Then
                            XmlDoc.LoadXml(lc_Args(i).XMLData)
                            XmlDoc.Save(GetPath & "\" & Me.lc_ReleaseNote.Document_Number & ".xml")
                            MsgBox("XML súbor bol uložený. Cesta k súboru: " & GetPath & "\" & Me.lc_ReleaseNote.Document_Number & ".xml", MsgBoxStyle.Information, "Uloženie XML")
                        End If
                        Exit For
                    End If
                Else
                    ' Each successfully sent stock document gets its own message with the number
                    ' the server assigned to it.
                    MsgBox(String.Format("Výdajka bola úspešne zaslaná do systému ELMELIA.{0}{0}Zaevidovaná pod číslom: {1}", vbCrLf, lc_Result.data.Value), MsgBoxStyle.Information)
                End If
            Next
        End If
        Cursor.Current = Cursors.Default
        Me.MenuItem2.Enabled = True

    End Sub

#End Region
  
    ''' <summary>
    ''' One snapshot of the number box: the tick count and the full text at that change.
    ''' </summary>
    Private Class cls_ScanBarCodeItem
        Public Milisecond As Integer
        Public Value As String
    End Class
End Class
