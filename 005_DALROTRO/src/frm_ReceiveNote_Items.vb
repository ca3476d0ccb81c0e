' Lets a handheld user build a goods receipt note from stock cards and send it to the OBERON web
' service. Codes come from the text box, the Enter key or a barcode reader, and the text box's
' changes are timed to tell a fast scan from hand typing. Each search goes to the shared sale
' engine, and a found card comes back through an engine event that opens a dialog for amount and
' price before the item is added to the note. The export menu builds one XML document per stock
' taken from the note and sends each one in turn. The note passed to the constructor is disposed
' when the form closes, together with its business partner, and the engine handlers are detached
' then too.
Imports SolraVo.Common.Functions
Imports SolraVo.Devices.BarCode.mod_BarCode
Imports SolraVo.Basic
Imports SolraVo.Devices.Scanner
Imports SolraVo.Devices
Imports SolraVo.Devices.BarCode

Imports System.Reflection

''' <summary>
''' Works on the single ReceiveNote given to the constructor and treats it as its own: closing the
''' form disposes it.
''' </summary>
Public Class frm_ReceiveNote_Items

    ''' <summary>
    ''' The note being edited, shared by every handler in the form. It is set to Nothing only while
    ''' the form is closing.
    ''' </summary>
    Private lc_ReceiveNote As ReceiveNote

    ''' <summary>
    ''' Holds one entry per text box change, with a timestamp. Timer_Barcode_Tick reads it to detect
    ''' scanner bursts and imgbtn_Find_Click empties it. The list object itself is the lock used by
    ''' both the timer and the TextChanged handler.
    ''' </summary>
    Private lc_ScanBarCodeList As List(Of cls_ScanBarCodeItem)
    ''' <summary>
    ''' Declared WithEvents so that lc_Barcode_Scanner_ev_Read is wired whenever an instance is
    ''' assigned to this field.
    ''' </summary>
    Private WithEvents lc_Barcode_Scanner As SolraVo.Devices.BarCode.BarCode = Nothing
    '--Uprava 08.07.2010 - zmena pocitania nameraneho mnozstva v poslenej zadanej karte
    Private lc_AmountMemory As cls_AmountMemory
    ''' <summary>
    ''' Business partner filter passed to every stock card search. It stays 0 unless the note's
    ''' partner has a non-zero IDNum when the form loads.
    ''' </summary>
    Private BusinessPartnerIDNum As Long = 0

    ''' <summary>
    ''' The handlers attached here live on the shared application engine and outlive the form. The
    ''' Closing handler detaches them again, but only when the close goes ahead.
    ''' </summary>
    Public Sub New(ByVal u_ReceiveNote As ReceiveNote)
        MyBase.New()
        ' With On Error Resume Next, a failure in any statement below is skipped silently, so a
        ' handler or list may be missing if something throws.
        On Error Resume Next
        InitializeComponent()

        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf Me.eh_OBERONSaleEngine_ev_StockCardFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf Me.lc_OBERONSaleEngine_ev_StockCardNotFound
        AddHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf Me.eh_WebServiceConnection

        ' Both lists must exist before Load runs, because the TextChanged handler and the Load
        ' loop use them.
        lc_ScanBarCodeList = New List(Of frm_ReceiveNote_Items.cls_ScanBarCodeItem)
        lc_AmountMemory = New cls_AmountMemory

        lc_ReceiveNote = u_ReceiveNote

    End Sub

    ''' <summary>
    ''' Asks for confirmation only when the note has items. If the user answers No, e.Cancel keeps
    ''' the form open and the note and engine handlers stay as they are.
    ''' </summary>
    Private Sub frm_Order_Items_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        On Error Resume Next
        If lc_ReceiveNote.ReceiveNote_Items.Count > 0 Then
            Dim h_Result As MsgBoxResult = MsgBox("Chystáte sa opustiť formulár položky príjemky. Ak ste ešte neodoslali príjemku, zadané množstvá budú zmazané. Pokračovať ?", MsgBoxStyle.YesNo, "OBERON PDA")
            If h_Result = MsgBoxResult.Yes Then

                ' The partner is disposed and cleared before the note itself, so the note's
                ' Dispose never sees a disposed partner still attached.
                If Not lc_ReceiveNote.BusinessPartner Is Nothing Then
                    lc_ReceiveNote.BusinessPartner.Dispose()
                    lc_ReceiveNote.BusinessPartner = Nothing
                End If

                lc_ReceiveNote.ReceiveNote_Items.Clear()

                lc_ReceiveNote.Dispose()
                lc_ReceiveNote = Nothing

                ' Detaching is needed because the engine is application-wide; a handler left
                ' attached would still run on this closed form the next time a card is found.
                RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf Me.eh_OBERONSaleEngine_ev_StockCardFound
                RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf Me.lc_OBERONSaleEngine_ev_StockCardNotFound
                RemoveHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf Me.eh_WebServiceConnection

            Else
                e.Cancel = True
            End If


        Else


            ' Same teardown as the confirmed branch, done without a prompt because no entered
            ' amounts would be lost.
            If Not lc_ReceiveNote.BusinessPartner Is Nothing Then
                lc_ReceiveNote.BusinessPartner.Dispose()
                lc_ReceiveNote.BusinessPartner = Nothing
            End If

            lc_ReceiveNote.ReceiveNote_Items.Clear()

            lc_ReceiveNote.Dispose()
            lc_ReceiveNote = Nothing

            RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf Me.eh_OBERONSaleEngine_ev_StockCardFound
            RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf Me.lc_OBERONSaleEngine_ev_StockCardNotFound
            RemoveHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf Me.eh_WebServiceConnection

        End If

    End Sub

    ''' <summary>
    ''' Runs once the form is shown. It binds the grid, resets the note's item list and prepares the
    ''' search box for the first scan.
    ''' </summary>
    Private Sub frm_Order_Items_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        ' Starts the connection indicator's polling. eh_WebServiceConnection also updates it when
        ' the engine reports a change.
        connection_Status.Timer_ConnectionStatus.Enabled = True

        grid_ReceiveNote_Items.DataSource = lc_ReceiveNote.ReceiveNote_Items

        '--Uprava 13.10.2010 - nastavenie hodnot v gride
        Dim h As Integer
        ' Row heights are set per row after binding. Every other place that rebinds the grid
        ' repeats this loop, except eh_OBERONSaleEngine_ev_StockCardFound.
        For h = 0 To grid_ReceiveNote_Items.Rows.Count - 1
            grid_ReceiveNote_Items.Rows(h).Height = 30
        Next


        grid_ReceiveNote_Items.Refresh()

        grid_ReceiveNote_Items.FullRowSelect = True

        ' Selects the first cell only when there is a row, because setting the active index on an
        ' empty grid has no row to point to.
        If grid_ReceiveNote_Items.Rows.Count >= 1 Then
            grid_ReceiveNote_Items.ActiveColumnIndex = 0
            grid_ReceiveNote_Items.ActiveRowIndex = 0
        End If

        ' The note gets a fresh, empty item list here, after the grid was bound to the previous
        ' list, so the item count shown below starts from the new list.
        lc_ReceiveNote.ReceiveNote_Items = New List(Of ReceiveNote_Item)
        ' Copied into a field so that each later search sends the partner filter without reading
        ' through the note again.
        If lc_ReceiveNote.BusinessPartner.IDNum <> 0 Then
            BusinessPartnerIDNum = lc_ReceiveNote.BusinessPartner.IDNum
        End If
        lc_ReceiveNote.ReceiveNote_Items.Clear()

        lbl_Total_Amount.Text = lc_ReceiveNote.ReceiveNote_Items.Count.ToString

        Dim u As Integer
        Dim h_AmountHistory As cls_AmountMemory.cls_Item_AmountHistory

        ' Adds one amount-history entry per item, keyed by stock card ID and name. It runs zero
        ' times when the item list is empty.
        For u = 0 To lc_ReceiveNote.ReceiveNote_Items.Count - 1
            h_AmountHistory = New cls_AmountMemory.cls_Item_AmountHistory
            h_AmountHistory.Item_ID = lc_ReceiveNote.ReceiveNote_Items(u).IDNum_StockCard
            h_AmountHistory.Item_Name = lc_ReceiveNote.ReceiveNote_Items(u).Name
            lc_AmountMemory.Items_AmountHistory.Add(h_AmountHistory)
        Next

        ' Focus goes to the search box so the first scan or keystroke lands there.
        txt_StockCard_Number.Focus()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Engine callback that forwards the connection state, a TriState, to the status control.
    ''' </summary>
    Public Sub eh_WebServiceConnection(ByVal u_IsConnection As TriState)
        On Error Resume Next
        connection_Status.Set_Connection(u_IsConnection)
    End Sub

    Private Sub btn_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Keyboard.Click
        On Error Resume Next
        ' The button does nothing unless the configuration allows the on-screen keyboard.
        ' Otherwise each press toggles the input panel.
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then
            If ISP.Enabled = True Then
                ISP.Enabled = False
            Else
                ISP.Enabled = True
                ' When the panel opens, the search box gets focus with its text selected, so
                ' typing replaces the old code.
                txt_StockCard_Number.Focus()
                txt_StockCard_Number.SelectAll()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Runs on a timer and decides, from the timing of the last text changes, whether a scanner has
    ''' finished a burst. If so, it starts a search. Hand typing never triggers a search here; the
    ''' user presses Enter or the find button instead.
    ''' </summary>
    Private Sub Timer_Barcode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBarcode.Tick
        On Error Resume Next
        Dim IsScan As Boolean
        Dim h_Diff As Integer
        Dim h As Integer
        Dim h_Diff1 As Integer
        ' The lock stops TextChanged from adding entries while the list is being read or cleared.
        ' Exit Sub inside SyncLock still releases the lock.
        SyncLock lc_ScanBarCodeList
            ' Nothing has been typed or scanned since the last search.
            If lc_ScanBarCodeList.Count = 0 Then : Exit Sub
            End If
            'go from last to first

            '-If the last item is older x milisecond, no more items will be added, add start fnishing process
            If (System.Environment.TickCount - lc_ScanBarCodeList(lc_ScanBarCodeList.Count - 1).Milisecond) < 20 Then : Exit Sub
            End If

            'find second item from the end

            IsScan = False
            ' Walks from newest to oldest. Scanner characters arrive only milliseconds apart,
            ' while a person types far more slowly.
            For h = lc_ScanBarCodeList.Count - 1 To 0 Step -1

                ' h_Diff is the age of entry h in milliseconds. Any entry older than 500 ms ends
                ' the check, so a burst must be recent to count.
                h_Diff = Microsoft.VisualBasic.Int(Environment.TickCount) - lc_ScanBarCodeList(h).Milisecond
                'If the barcode is too old -> exit - (x milisecond between keys)
                If h_Diff > 500 Then
                    Exit Sub
                End If

                ' This repeats the value just computed. The real test is the age difference
                ' between entry h and the entry before it.
                h_Diff = Microsoft.VisualBasic.Int(Environment.TickCount) - lc_ScanBarCodeList(h).Milisecond

                ' The oldest entry has no predecessor, so the loop ends without a match when every
                ' neighbour pair is 20 ms or more apart.
                If (h - 1) >= 0 Then
                    h_Diff1 = Microsoft.VisualBasic.Int(Environment.TickCount) - lc_ScanBarCodeList(h - 1).Milisecond
                    ' Two changes less than 20 ms apart count as a scan. Example: entries at ticks
                    ' 1000, 1005 and 1010, checked at 1040, give ages 30 and 35, a difference of
                    ' 5, so IsScan is set. Typed entries at 1000 and 1200, checked at 1230, give
                    ' 30 and 230, a difference of 200, so there is no match.
                    If Math.Abs(h_Diff - h_Diff1) < 20 Then
                        txt_StockCard_Number.SelectAll()
                        IsScan = True
                        Exit For
                    End If

                End If
            Next

            ' The list is cleared and the timer stopped before searching, so the same burst cannot
            ' fire a second search while the lookup and its dialog run. The timer is started again
            ' afterwards.
            If IsScan Then

                lc_ScanBarCodeList.Clear()
                Me.TimerBarcode.Enabled = False
                Call imgbtn_Find_Click()

                Me.TimerBarcode.Enabled = True

            End If

        End SyncLock

    End Sub

    ''' <summary>
    ''' Records a timestamped copy of the text on every change. Programmatic changes count too, so
    ''' code that sets the text also adds entries.
    ''' </summary>
    Private Sub txt_StockCard_Number_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.TextChanged
        On Error Resume Next
        Dim h_item As cls_ScanBarCodeItem
        SyncLock lc_ScanBarCodeList
            h_item = New cls_ScanBarCodeItem
            ' Environment.TickCount is in milliseconds, the unit the timer's 20 ms and 500 ms
            ' limits use.
            h_item.Milisecond = Microsoft.VisualBasic.Int(Environment.TickCount)
            h_item.Value = txt_StockCard_Number.Text
            lc_ScanBarCodeList.Add(h_item)

        End SyncLock
    End Sub

    ''' <summary>
    ''' One recorded change: the text at that moment and the TickCount value when it happened.
    ''' </summary>
    Private Class cls_ScanBarCodeItem
        Public Value As String
        Public Milisecond As Integer
    End Class

    ''' <summary>
    ''' Selecting all on focus lets the next scan or typed code replace the previous one instead of
    ''' being appended to it.
    ''' </summary>
    Private Sub txt_StockCard_Number_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.GotFocus
        On Error Resume Next
        txt_StockCard_Number.SelectAll()
    End Sub

    ''' <summary>
    ''' Folder where the export routine saves a copy of an XML document that failed to send.
    ''' </summary>
    Public Shared ReadOnly Property GetPath() As [String]
        Get
            Dim res As String
            res = AppConfiguration.GetPath
            Return res.ToString()
        End Get
    End Property

    ''' <summary>
    ''' Two keys are handled here: the call-up key restores the last searched code, and the Enter
    ''' key runs a search.
    ''' </summary>
    Private Sub frm_ReceiveNote_Items_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next
        If e.KeyCode = MAIN.APP_KEYCODE_CALLUP Then
            If MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString <> "" Then
                ' Clearing first makes the next assignment a real change, so TextChanged records
                ' it even when the box already holds the same text.
                txt_StockCard_Number.Text = ""
                txt_StockCard_Number.Text = MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString
                ' The caret goes to the end, so the restored code can be extended or corrected.
                txt_StockCard_Number.SelectionStart = txt_StockCard_Number.Text.Length
            End If

        ElseIf e.KeyCode = MAIN.APP_KEYCODE_ENTER Then
            Me.imgbtn_Find_Click()
        End If

    End Sub

    ''' <summary>
    ''' Reader callback. On success it puts the code into the box and searches at once, without
    ''' waiting for the timer's burst detection. A failed read is ignored.
    ''' </summary>
    Private Sub lc_Barcode_Scanner_ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Handles lc_Barcode_Scanner.ev_Read
        On Error Resume Next
        If u_Result Then
            txt_StockCard_Number.Text = ""
            txt_StockCard_Number.Text = u_Text
            Call Me.imgbtn_Find_Click()
        End If
    End Sub

    ''' <summary>
    ''' Handles a found card. It works out a starting price and unit, lets the user confirm amount
    ''' and price in a dialog, then adds the item, refreshes the grid and totals, and selects the
    ''' added card's row.
    ''' </summary>
    Private Sub eh_OBERONSaleEngine_ev_StockCardFound(ByVal u_StockCard As OBERONSaleEngine.StockCard)
        On Error Resume Next
        ' The timer is paused so that typing inside the dialog cannot be mistaken for a scan.
        ' Every exit path below turns it back on.
        TimerBarcode.Enabled = False
        Dim h_Result As DialogResult
        Dim h_Form As frm_Set_StockCard_Values = Nothing
        Dim i_Error As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException = Nothing

        txt_StockCard_Number.Text = ""
        Dim h_NewItem As ReceiveNote_Item
        Dim h_Exists As Boolean = False
        Dim h_VAT_Included As Boolean = True
        Dim h_Existing_Document_Price As Boolean = False
        Dim h_DialogResult As String
        Dim h_StockCard_Amount_Data As StockCard_Income_Data = Nothing

        h_StockCard_Amount_Data = New StockCard_Income_Data()
        h_StockCard_Amount_Data.Use_Alternate_Unit = True
        h_DialogResult = String.Empty

        '---ak este doklad nema polozky tak vyhladat cenu v doklade
        i_Error = Me.lc_ReceiveNote.Get_ExistingReceiveNote_Prices(u_StockCard.Name, h_StockCard_Amount_Data)
        If Not i_Error.Result Then
            If Not u_StockCard.PriceLastPurchase = 0 Then
                i_Error = MAIN.pb_AppEngine.OBERONSaleEngine.Common_Functions.z_Get_LastPurchacePrice_WithVAT_Unit(u_StockCard, h_StockCard_Amount_Data)
                '-Get Last Purchace Price in the IncomeUnit
                If Not i_Error.Result Then
                    ' If the last purchase price with VAT cannot be read, the dialog is told that
                    ' the price excludes VAT, and the income-unit lookup below also receives
                    ' False.
                    h_VAT_Included = False
                    i_Error = SolraVo.Basic.Exceptions.mod_Exceptions.GetDefault
                End If
            End If

            '-Get Last Purchace Price in the Income Unit with VAT included
            i_Error = MAIN.pb_AppEngine.OBERONSaleEngine.Common_Functions.z_Get_LastPurchacePrice_WithVAT_IncomeUnit(u_StockCard, h_VAT_Included, h_StockCard_Amount_Data)
            '-Get Last Purchace Price in the IncomeUnit
            If Not i_Error.Result Then
                ' Without an income-unit price, the alternate unit is switched off and the card's
                ' base unit is used.
                h_StockCard_Amount_Data.Use_Alternate_Unit = False
                i_Error = SolraVo.Basic.Exceptions.mod_Exceptions.GetDefault
            End If
            ' Errors are reset here on purpose, since a missing price only lowers what the dialog
            ' starts with.
            i_Error = SolraVo.Basic.Exceptions.mod_Exceptions.GetDefault
        Else
            h_Existing_Document_Price = True
        End If

        ' Each new entry starts at an amount of 1 in the card's own unit. The user can change both
        ' in the dialog.
        h_StockCard_Amount_Data.Amount = 1
        h_StockCard_Amount_Data.Unit = u_StockCard.Unit

        Cursor.Current = Cursors.WaitCursor
        ' Both branches build the same dialog. The flag passed in tells it whether the price came
        ' from this note.
        If Not h_Existing_Document_Price Then
            h_Form = New frm_Set_StockCard_Values(u_StockCard.Name, u_StockCard.StockCardAmount_Actual, h_VAT_Included, h_Existing_Document_Price, h_StockCard_Amount_Data)
        Else
            h_Form = New frm_Set_StockCard_Values(u_StockCard.Name, u_StockCard.StockCardAmount_Actual, h_VAT_Included, h_Existing_Document_Price, h_StockCard_Amount_Data)
        End If
        Cursor.Current = Cursors.Default
        h_Result = h_Form.ShowDialog

        ' Any result other than OK discards the card: nothing is added to the note.
        If h_Result = Windows.Forms.DialogResult.OK Then
        Else
            TimerBarcode.Enabled = True
            h_Form.Dispose()
            Exit Sub
        End If
        h_Form.Dispose()
        h_Form = Nothing
        h_NewItem = New ReceiveNote_Item
        ' Built from the same h_StockCard_Amount_Data instance the dialog was given, so the item
        ' uses the values the dialog leaves in it.
        h_NewItem.From_StockCard(u_StockCard, h_StockCard_Amount_Data)

        Call Me.lc_ReceiveNote.Add(h_NewItem, True)

        grid_ReceiveNote_Items.DataSource = lc_ReceiveNote.ReceiveNote_Items

        lbl_Total_Amount.Text = lc_ReceiveNote.ReceiveNote_Items.Count
        ' TotalPrice is shown in euros. The label is refreshed on every add, delete and edit.
        lbl_Total_Price.Text = lc_ReceiveNote.TotalPrice.ToString & " €"

        If lc_ReceiveNote.ReceiveNote_Items.Count > 0 Then
            Dim h_Name As String
            Dim u As Integer
            h_Name = u_StockCard.Name

            ' Selects the first row whose Name matches the scanned card. If names repeat, the
            ' earliest row wins.
            For u = 0 To lc_ReceiveNote.ReceiveNote_Items.Count - 1

                If lc_ReceiveNote.ReceiveNote_Items.Item(u).Name = h_Name Then

                    grid_ReceiveNote_Items.ActiveRowIndex = u
                    Exit For
                End If
            Next
        End If
        grid_ReceiveNote_Items.Refresh()

        TimerBarcode.Enabled = True

        If h_StockCard_Amount_Data IsNot Nothing Then
            h_StockCard_Amount_Data = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Shows the code that was searched, so the user can see what was not found.
    ''' </summary>
    Private Sub lc_OBERONSaleEngine_ev_StockCardNotFound(ByVal u_Value As String)
        On Error Resume Next
        MsgBox("Skladová karta s označením '" & u_Value & "' nebola nájdená.", MsgBoxStyle.Critical, "OBERON PDA")

    End Sub


    ''' <summary>
    ''' Closing here goes through the Closing handler, including its confirmation prompt when items
    ''' exist.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        On Error Resume Next
        Me.Close()

    End Sub

    ''' <summary>
    ''' Deletes the selected row after a Yes/No prompt. The item is removed from the note by the
    ''' row's IDNum, and the grid and totals are then rebuilt from the note.
    ''' </summary>
    Private Sub ibnDelete_Click() Handles ibnDelete.Click
        On Error Resume Next
        Dim h_Answer As MsgBoxResult = Nothing
        Dim h_Text As String
        If grid_ReceiveNote_Items.Rows.Count > 0 Then
            If Not grid_ReceiveNote_Items.SelectedCell.Row Is Nothing Then

                h_Answer = MsgBoxResult.No
                h_Text = "Zmazať položku '" & grid_ReceiveNote_Items.SelectedCell.Row("Name").ToString & "'?"
                h_Answer = MsgBox(h_Text, MsgBoxStyle.YesNo)

                If h_Answer = MsgBoxResult.Yes Then
                    Dim h_IDNum As String = grid_ReceiveNote_Items.SelectedCell.Row("IDNum").ToString

                    Call Me.lc_ReceiveNote.Remove(h_IDNum)

                    lbl_Total_Amount.Text = lc_ReceiveNote.ReceiveNote_Items.Count.ToString
                    lbl_Total_Price.Text = lc_ReceiveNote.TotalPrice.ToString & " €"
                    grid_ReceiveNote_Items.DataSource = lc_ReceiveNote.ReceiveNote_Items

                    Dim h As Integer
                    ' Rebinding resets row layout, so the 30-pixel row height used in Load is set
                    ' again.
                    For h = 0 To grid_ReceiveNote_Items.Rows.Count - 1
                        grid_ReceiveNote_Items.Rows(h).Height = 30

                    Next
                    grid_ReceiveNote_Items.Refresh()

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Searches for the code in the text box. The form reacts to a found or missing card in the
    ''' engine's ev_StockCardFound and ev_StockCardNotFound handlers; this method only checks the
    ''' returned error.
    ''' </summary>
    Private Sub imgbtn_Find_Click() Handles imgbtn_Find.Click
        On Error Resume Next
        Dim i_Error As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException
        Dim i_List As List(Of String)
        Dim i_InfoText As String
        ' Clearing first discards the keystrokes of this code, so the timer cannot start a second
        ' search for it.
        lc_ScanBarCodeList.Clear()
        ' Saved so the call-up key can bring this code back after the box is cleared below.
        MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString = txt_StockCard_Number.Text

        Cursor.Current = Cursors.WaitCursor
        ' The service timeout is raised to 8000 ms for this one call and then restored, so other
        ' calls keep their own setting.
        Dim h_WebServiceTimeout As Integer = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = 8000
        i_Error = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(txt_StockCard_Number.Text, Me.BusinessPartnerIDNum)
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = h_WebServiceTimeout

        If Not i_Error.Result Then
            i_List = New List(Of String)

            i_List.Add(i_Error.Description)

            ' Only this exact not-logged-in message, with its trailing newline, triggers the login
            ' and retry. Any other failure ends here with no message.
            i_InfoText = "Chyba pri vyhľadaní skladovej karty.Používateľ nie je prihlásený." & ControlChars.NewLine

            '-Catch the error because engine MUST be login 
            If i_List.Contains(i_InfoText) Then
                Dim G_Result As OBERON_WebService.ResultValueOfstring

                ' Logs in with the configured credentials. An empty description on failure is
                ' reported as the server being unreachable.
                G_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)
                If Not G_Result.result Then
                    If G_Result.description = String.Empty Then
                        MsgBox("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne zariadenie nemá signál).", MsgBoxStyle.Critical, "OBERON PDA")
                    Else
                        MsgBox(G_Result.description, MsgBoxStyle.Critical, "OBERON PDA")

                    End If

                    Cursor.Current = Cursors.Default
                    Exit Sub
                End If

                ' The retry happens once, with the service's normal timeout, and its result is not
                ' checked here.
                i_Error = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(txt_StockCard_Number.Text, Me.BusinessPartnerIDNum)
            End If

        End If
        ' The box is emptied and refocused after every search, ready for the next scan.
        txt_StockCard_Number.Text = ""
        txt_StockCard_Number.Focus()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Edits the selected item. Its current values are loaded by name, the same dialog used for new
    ''' items is shown, and on OK the changes are written back to the note by name.
    ''' </summary>
    Private Sub btn_Plus_Click() Handles btn_Plus.Click
        On Error Resume Next
        Const h_MsgErr_CanNotMerge As String = "Nasledujúca hodnota nahradí celkové dodané množstvo."

        Dim h_Form As frm_Set_StockCard_Values
        Dim h_Result As DialogResult
        Dim i_Error As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException = Nothing
        Dim i_StockCardAmount As StockCard_Income_Data = Nothing

        If grid_ReceiveNote_Items.Rows.Count > 0 Then

            ' A RowIndex of -1 means no row is selected, so there is nothing to edit.
            If grid_ReceiveNote_Items.SelectedCell.RowIndex > -1 Then

                Dim h_StockCardName As String = String.Empty
                i_StockCardAmount = New StockCard_Income_Data

                h_StockCardName = CStr(grid_ReceiveNote_Items.SelectedCell.Row("Name"))

                ' Items are found by card name both here and when saving, so the name must
                ' identify one item in the note.
                i_Error = lc_ReceiveNote.Set_StockCard_Income_Data_FromExisting_Item(h_StockCardName, i_StockCardAmount)

                If i_Error.Result = False Then
                    MsgBox("Chyba pri získavaní údajov položky.", MsgBoxStyle.Critical, "OBERON PDA")
                    Exit Sub
                End If
                Cursor.Current = Cursors.WaitCursor
                ' The dialog is given the existing item's amount and, in the flag slot, its
                ' Use_Alternate_Unit setting.
                h_Form = New frm_Set_StockCard_Values(h_StockCardName, i_StockCardAmount.Amount, True, i_StockCardAmount.Use_Alternate_Unit, i_StockCardAmount)
                Cursor.Current = Cursors.Default

                h_Result = h_Form.ShowDialog
                If h_Result = Windows.Forms.DialogResult.OK Then

                    i_Error = lc_ReceiveNote.Set_ReceiveNote_Item_From_StockCard_Income_Data(h_StockCardName, i_StockCardAmount)

                    If Not i_Error.Result Then
                        MsgBox("Chyba pri zápise zmien na položku s názvom '" & h_StockCardName & "'.", MsgBoxStyle.Critical, "OBERON PDA")
                        h_Form.Dispose()
                        Exit Sub
                    End If

                End If
                ' Disposed on both OK and Cancel. The totals are refreshed even after a cancel.
                h_Form.Dispose()
                h_Form = Nothing

                lbl_Total_Price.Text = lc_ReceiveNote.TotalPrice.ToString & " €"
                grid_ReceiveNote_Items.DataSource = lc_ReceiveNote.ReceiveNote_Items
                grid_ReceiveNote_Items.Refresh()

                If i_StockCardAmount IsNot Nothing Then
                    i_StockCardAmount = Nothing
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sends the note to OBERON. It asks for the external document number, checks that the service
    ''' is reachable and logs in, loads the stock list, builds one XML receipt per stock used in the
    ''' note, and sends them in order.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error Resume Next
        ' Disabled while the export runs, so a second tap cannot start a parallel export. It is
        ' re-enabled at lbl_End.
        MenuItem2.Enabled = False
        Dim h_DialogResult As DialogResult
        Dim h_DialogForm As frm_ReceiveNote_Set_ExternalNumber
        Dim G_Result As DALROTRO.OBERON_WebService.ResultValueOfstring
        Dim G_StockResult As DALROTRO.OBERON_WebService.ResultValueOfArrayOfStockWzKyX03Q
        Dim h_Connection As Boolean
        Dim i_VersionInfo As DALROTRO.OBERON_WebService.VersionInfo
        Dim i_Error As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException = SolraVo.Basic.Exceptions.mod_Exceptions.GetDefault
        Dim i_ReceiveCreateArgs As DALROTRO.OBERON_WebService.SetStock_ReceiveNoteFromXML_Arg
        Dim i_ReceiveCreateList As List(Of DALROTRO.OBERON_WebService.SetStock_ReceiveNoteFromXML_Arg)
        Dim h_externalNumber As String
        Dim OBERONStockIDNumList As List(Of Long)

        If grid_ReceiveNote_Items.Rows.Count = 0 Then
            MsgBox("Doklad neobsahuje žiadne položky. Nie je možné pokračovať v exporte.", MsgBoxStyle.Critical, "OBERON PDA")
        Else
            h_externalNumber = String.Empty
            h_DialogForm = New frm_ReceiveNote_Set_ExternalNumber(h_externalNumber)

            h_DialogResult = h_DialogForm.ShowDialog
            If h_DialogResult = Windows.Forms.DialogResult.OK Then
                ' Typing "end" leaves quietly without a message, and so does an empty number or a
                ' cancelled dialog, after showing an error.
                If h_DialogForm.txt_ExternalDocumentNumber.Text = "end" Then
                    GoTo lbl_End
                ElseIf h_DialogForm.txt_ExternalDocumentNumber.Text <> String.Empty Then
                    Me.lc_ReceiveNote.External_Document_Number = h_DialogForm.txt_ExternalDocumentNumber.Text
                Else
                    MsgBox("Je potrebné zadať číslo externého dokladu.", MsgBoxStyle.Critical, "OBERON PDA")
                    GoTo lbl_End
                End If
            Else
                MsgBox("Je potrebné zadať číslo externého dokladu.", MsgBoxStyle.Critical, "OBERON PDA")
                GoTo lbl_End
            End If

            h_DialogForm.Dispose()
            h_DialogForm = Nothing

            h_Connection = False
            ' A non-null GetVersion result is the only connection test before login.
            i_VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion
            If Not i_VersionInfo Is Nothing Then
                h_Connection = True
            Else
                h_Connection = False
            End If

            If Not h_Connection Then
                MsgBox("Server webovej služby nie je v tejto chvíli dostupný (pravdepodobne zariadenie nemá signál).", MsgBoxStyle.Critical, "OBERON PDA")
            Else
                G_Result = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)
                If Not G_Result.result Then
                    If G_Result.description = String.Empty Then
                        MsgBox("Nepodarilo sa pripojiť k webovej službe.", MsgBoxStyle.Critical, "OBERON PDA")
                    Else
                        MsgBox(G_Result.description, MsgBoxStyle.Critical, "OBERON PDA")

                    End If

                Else

                    G_StockResult = New DALROTRO.OBERON_WebService.ResultValueOfArrayOfStockWzKyX03Q
                    G_StockResult = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetStock_Stocks()

                    ' An empty stock list ends the export without a message.
                    If G_StockResult.data.Length = 0 Then
                    Else
                        Dim i_OBERON_Stock As AppConfiguration.cls_OBERON_Stocks.cls_OBERON_Stock

                        ' Each stock returned by the server is appended to the shared
                        ' configuration's StockList, with its IDNum stored as text.
                        For h As Integer = 0 To G_StockResult.data.Length - 1
                            i_OBERON_Stock = New AppConfiguration.cls_OBERON_Stocks.cls_OBERON_Stock
                            i_OBERON_Stock.IDNum = CStr(G_StockResult.data(h).IDNum)
                            i_OBERON_Stock.Name = G_StockResult.data(h).Name
                            MAIN.pb_AppEngine.AppConfiguration.OBERON_Stocks.StockList.Add(i_OBERON_Stock)
                        Next
                        i_ReceiveCreateList = New List(Of DALROTRO.OBERON_WebService.SetStock_ReceiveNoteFromXML_Arg)
                        OBERONStockIDNumList = New List(Of Long)
                        ' Fills the list with the stock IDs the note's items belong to. One XML
                        ' document is built per ID, so a note split across two stocks sends two
                        ' receipts.
                        Me.lc_ReceiveNote.GetIDNumOfStocks(OBERONStockIDNumList)

                        Dim h_XMLDocument As System.Xml.XmlDocument = Nothing
                        Dim h_XMLRoot As System.Xml.XmlNode = Nothing
                        Dim h_XmlParser As SolraVo.Basic.XML.XMLElementParser

                        For h As Integer = 0 To OBERONStockIDNumList.Count - 1

                            Dim h_ElementName As String

                            Cursor.Current = Cursors.WaitCursor

                            '-1. Create XMLDocument
                            i_Error = SolraVo.Basic.XML.mod_XML.OBERONXmlDocument_Create(SolraVo.Basic.XML.mod_XML.enm_XmlCommunication_FileType.OBERON_Document, "PDA", "Admin", "Webová služba", h_XMLDocument)

                            If Not i_Error.Result Then
                                MsgBox("Chyba pri vytváraní XML dokumentu. " & i_Error.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                                GoTo lbl_End
                            End If
                            h_XmlParser = New SolraVo.Basic.XML.XMLElementParser(h_XMLDocument)

                            '-2. Create Parent Element
                            h_ElementName = "/OBERON"
                            i_Error = h_XmlParser.Set_ParentElement(h_ElementName)
                            If Not i_Error.Result Then
                                MsgBox("Nepodarilo sa vytvoriť základný element v XML dokumente." & i_Error.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                                GoTo lbl_End
                            End If
                            '-3. Create non unique Elements Data
                            i_Error = h_XmlParser.CreateElement("Data", True, False)
                            If Not i_Error.Result Then
                                MsgBox("Nepodarilo sa vytvoriť element DATA v XML dokumente." & i_Error.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                                GoTo lbl_End
                            End If


                            i_Error = h_XmlParser.CreateElement("ReceiveNotes", True, False)
                            If Not i_Error.Result Then
                                MsgBox("Nepodarilo sa vytvoriť element OrderReceived v XML dokumente." & i_Error.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                                GoTo lbl_End
                            End If

                            i_Error = h_XmlParser.CreateElement("Record", True, False)
                            If Not i_Error.Result Then
                                MsgBox("Nepodarilo sa vytvoriť element OrderReceived v XML dokumente." & i_Error.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                                GoTo lbl_End
                            End If
                            Dim i_DataExportParams As SolraVo.Basic.XML.cls_DataRecordExportParams

                            i_DataExportParams = New SolraVo.Basic.XML.cls_DataRecordExportParams(h_XmlParser)

                            ' Header and items are exported with the current stock ID, so each
                            ' document holds only that stock's part of the note.
                            i_Error = Me.lc_ReceiveNote.ReceiveNote_Header_Export_ToXML(i_DataExportParams, OBERONStockIDNumList(h))

                            If Not i_Error.Result Then
                                MsgBox("Chyba pri zapisovaní do XML dokumentu objednávky." & i_Error.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                                GoTo lbl_End
                            End If

                            i_Error = Me.lc_ReceiveNote.ReceiveNote_Items_Export_ToXML(i_DataExportParams, OBERONStockIDNumList(h))

                            If Not i_Error.Result Then
                                MsgBox("Chyba pri zapisovaní do XML dokumentu položiek objednávky." & i_Error.GetFullDescription, MsgBoxStyle.Critical, "OBERON PDA")
                                GoTo lbl_End
                            End If

                            i_ReceiveCreateArgs = New OBERON_WebService.SetStock_ReceiveNoteFromXML_Arg
                            ' The XML is stored as text in the argument, so the saved payload does
                            ' not change when the document is rebuilt later.
                            i_ReceiveCreateArgs.XMLData = h_XMLDocument.InnerXml
                            i_ReceiveCreateArgs.ImportAsOriginal = True
                            i_ReceiveCreateArgs.ImportAsOriginalSpecified = False
                            i_ReceiveCreateArgs.XMLCommunicationSettings = Nothing
                            i_ReceiveCreateList.Add(i_ReceiveCreateArgs)

                        Next

                        Dim g_ResultDelivery As OBERON_WebService.ResultValueOfRecordBaseInfoWzKyX03Q

                        ' Sends each document in order, and stops at the first one that fails.
                        ' Receipts sent before it stay sent.
                        For h As Integer = 0 To i_ReceiveCreateList.Count - 1

                            Dim h_WebServideTimeout As Integer

                            h_WebServideTimeout = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout
                            ' The timeout is raised to 15000 ms around each send and then
                            ' restored.
                            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = 15000
                            g_ResultDelivery = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.SetStock_ReceiveNoteFromXML(i_ReceiveCreateList(h))
                            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = h_WebServideTimeout
                            If g_ResultDelivery Is Nothing OrElse g_ResultDelivery.result = False Then

                                If g_ResultDelivery Is Nothing Then
                                    ' A null result resets the service URL to the configured one
                                    ' and calls GetVersion again before reporting the version
                                    ' message.
                                    MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL
                                    i_VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion
                                    MsgBox("Objekt webovej služby je prázdny. Skontrolujte verziu programu. Táto funkcia je podporovaná od verzie Apríl/2017 (revízia 2.3.50.0).", MsgBoxStyle.Critical, "Vyskladnenie objednávky")
                                    If Not h_XMLDocument Is Nothing Then
                                        Dim h_DialogResult2 As MsgBoxResult
                                        h_DialogResult2 = Nothing

                                        h_DialogResult2 = MsgBox("Export výdajky neprebehol úspešne, prajete si uložiť kópiu vytvoreného XML na lokálne úložište PDA? Túto kópiu XML je možné importovať do OBERON-u samostatne.", MsgBoxStyle.YesNo, "Uloženie XML")
                                        If h_DialogResult2 = MsgBoxResult.Yes Then
                                            ' h_XMLDocument still holds the last document built,
                                            ' so the failed payload is loaded back into it first,
                                            ' and the saved file matches the request that failed.
                                            h_XMLDocument.LoadXml(i_ReceiveCreateList(h).XMLData)
                                            ' The file is named after the note's Document_Number
                                            ' in the GetPath folder, so each save overwrites any
                                            ' earlier file for that note.
                                            h_XMLDocument.Save(GetPath() & "\" & lc_ReceiveNote.Document_Number & ".xml")
                                            MsgBox("XML súbor bol uložený. Cesta k súboru: " & GetPath() & "\" & lc_ReceiveNote.Document_Number & ".xml", MsgBoxStyle.Information, "Uloženie XML")
                                        End If
                                    End If
                                    Exit For
                                Else
                                    ' For a result that came back but failed, the server's Info
                                    ' and description are shown together.
                                    MsgBox(g_ResultDelivery.data.Info & g_ResultDelivery.description, MsgBoxStyle.Critical, "OBERON PDA")
                                    Dim h_DialogResult2 As MsgBoxResult
                                    h_DialogResult2 = Nothing

                                    h_DialogResult2 = MsgBox("Export výdajky neprebehol úspešne, prajete si uložiť kópiu vytvoreného XML na lokálne úložište PDA? Túto kópiu XML je možné importovať do OBERON-u samostatne.", MsgBoxStyle.YesNo, "Uloženie XML")
                                    If h_DialogResult2 = MsgBoxResult.Yes Then
                                        h_XMLDocument.LoadXml(i_ReceiveCreateList(h).XMLData)
                                        h_XMLDocument.Save(GetPath() & "\" & lc_ReceiveNote.Document_Number & ".xml")
                                        MsgBox("XML súbor bol uložený. Cesta k súboru: " & GetPath() & "\" & lc_ReceiveNote.Document_Number & ".xml", MsgBoxStyle.Information, "Uloženie XML")
                                    End If
                                    Exit For
                                End If
                            Else
                                ' Success shows the number under which OBERON registered the
                                ' receipt, taken from data.Value.
                                MsgBox(String.Format("Príjemka bola úspešne zaslaná do systému OBERON.{0}{0}Zaevidovaná pod číslom: {1}" _
                                                    , ControlChars.NewLine, g_ResultDelivery.data.Value), _
                                                    MsgBoxStyle.Information)
                            End If

                        Next
                    End If
                End If
            End If
        End If
' Every early exit and the normal end meet here, so the dialog is disposed, the cursor reset and
' the menu item re-enabled on all paths.
lbl_End:
        If Not h_DialogForm Is Nothing Then h_DialogForm.Dispose()
        Cursor.Current = Cursors.Default
        MenuItem2.Enabled = True
    End Sub

End Class
