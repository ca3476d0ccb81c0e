' Price-checker form: the user types or scans a stock card number, and the shared sale engine
' looks it up. The engine answers through found and not-found events that fill the price and
' description boxes. A coloured status box reports searching, found, not found and the result of
' the mark, unmark and unmark-all calls. Typed keystrokes are logged with timestamps by the number
' box's TextChanged handler, and a 50 ms timer reads that log to start a search on its own once a
' fast burst of input stops. Engine handlers are attached in the constructor and removed on
' Disposed, and closing the form logs out of the web service.
Imports ImageButton_CE
Imports DALROTRO.OBERON_WebService
Imports SolraVo.Basic.Exceptions

Public Class frm_PriceChecker

#Region "Definicie Scan a Clipboard funkcionality"
    'Scan čítačka
    Private WithEvents lc_Barcode_Scanner As SolraVo.Devices.BarCode.BarCode = Nothing

#End Region

    Private ISLoaded As Boolean = False

    ''' <summary>
    ''' Silver with no text is the idle state; any new description text brings the status box back
    ''' to it.
    ''' </summary>
    Private Sub Set_DefaultSaveStatus()
        txt_SaveStatus.Text = ""
        txt_SaveStatus.BackColor = Drawing.Color.Silver
    End Sub
    Public Sub Set_FoundSaveStatus()
        txt_SaveStatus.BackColor = Drawing.Color.Green
        txt_SaveStatus.Text = "Nájdené"
    End Sub
    Private Sub Set_SearchSaveStatus()
        txt_SaveStatus.BackColor = Drawing.Color.Yellow
        txt_SaveStatus.Text = "Načítanie..."
    End Sub
    Private Sub Set_NotFoundSaveStatus()
        txt_SaveStatus.BackColor = Drawing.Color.Red
        txt_SaveStatus.Text = "Nenájdené"
    End Sub
    ''' <summary>
    ''' Fills the form from the card the engine found. Because of On Error Resume Next, a failing
    ''' line is skipped and the remaining lines still run.
    ''' </summary>
    Private Sub lc_OBERONSaleEngine_ev_StockCardFound(ByVal u_StockCard As OBERONSaleEngine.StockCard)
        On Error Resume Next

        ' Cena
        txt_SalesPrice.Text = u_StockCard.GetPrice_Inventory()

        ' A non-zero action price turns the price text blue-violet; zero leaves it black.
        If u_StockCard.PriceInActionWithVAT = 0 Then
            txt_SalesPrice.ForeColor = Drawing.Color.Black
        Else
            txt_SalesPrice.ForeColor = Drawing.Color.BlueViolet
        End If

        'Popis
        txt_StockCard_Description.Text = u_StockCard.GetDescription_PriceChecker()

    End Sub
    ''' <summary>
    ''' Passes the engine's three-state connection flag straight to the connection status control.
    ''' </summary>
    Public Sub eh_WebServiceConnection(ByVal u_IsConnection As TriState)
        On Error Resume Next

        fro_ConnectionStatus.Set_Connection(u_IsConnection)
    End Sub
    ''' <summary>
    ''' Clears the price and writes a message naming the searched value into the description box.
    ''' </summary>
    Private Sub lc_OBERONSaleEngine_ev_StockCardNotFound(ByVal u_Value As String)
        On Error Resume Next

        txt_SalesPrice.Text = ""

        'Popis
        txt_StockCard_Description.Text = "Skladová karta s označením '" & u_Value & "' nebola nájdená."

    End Sub

    ''' <summary>
    ''' The scan log list must exist before any TextChanged or timer tick locks on it, so it is
    ''' created here, right after the controls.
    ''' </summary>
    Public Sub New()

        On Error Resume Next


        InitializeComponent()

        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf Me.lc_OBERONSaleEngine_ev_StockCardFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf Me.lc_OBERONSaleEngine_ev_StockCardNotFound
        AddHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf Me.eh_WebServiceConnection

        Me.lc_ScanBarCodeList = New List(Of cls_ScanBarCodeItem)

    End Sub
    ''' <summary>
    ''' Public layout setup: it shows the three mark buttons, enlarges the price box to 126x38 with
    ''' 18 pt Tahoma, and puts focus in the number box.
    ''' </summary>
    Public Sub PriceChecker_Load()

        On Error Resume Next

        Me.btn_MarkStockCard.Visible = True
        Me.btn_UnmarkStockCard.Visible = True
        Me.btn_UnmarkAll.Visible = True

        Me.txt_SalesPrice.Width = 126
        Me.txt_SalesPrice.Height = 38
        Me.txt_SalesPrice.Font = New Font("Tahoma", 18, Drawing.FontStyle.Regular)

        Me.imgbtn_Find.TabIndex = 2
        Me.txt_SalesPrice.TabIndex = 0
        Me.txt_SaveStatus.TabIndex = 0
        Me.txt_SaveStatus.TabStop = False

        Me.txt_StockCard_Number.Focus()
    End Sub
    ''' <summary>
    ''' Mark and Unmark stay disabled until a search succeeds; imgbtn_Find_Click enables them again.
    ''' </summary>
    Public Sub DisableControlsAfterLoad()
        On Error Resume Next
        Me.btn_MarkStockCard.Enabled = False
        Me.btn_UnmarkStockCard.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs a search on the number box text. It is started by the button, by Enter in the number
    ''' box, by a scanner read, and by the timer burst detector.
    ''' </summary>
    Private Sub imgbtn_Find_Click() Handles imgbtn_Find.Click
        On Error Resume Next

        ' Clears the keystroke log so the burst detector does not start a second search for the
        ' same input.
        Me.lc_ScanBarCodeList.Clear()

        Me.Set_SearchSaveStatus()

        Dim lc_res As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException
        lc_res = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(Me.txt_StockCard_Number.Text, 0)

        ' The number box is emptied only after its text has been passed to the engine.
        Me.txt_StockCard_Number.Text = ""

        If lc_res.Result = False Then
            ' Error number 9170 skips the message box. Both branches then mark the result not
            ' found and disable all three mark buttons.
            If lc_res.ErrNumber <> 9170 Then
                MsgBox(lc_res.GetFullDescription(), MsgBoxStyle.Critical)
                Me.txt_StockCard_Number.Focus()
                Me.txt_StockCard_Number.SelectAll()
                Me.Set_NotFoundSaveStatus()
                Me.btn_MarkStockCard.Enabled = False
                Me.btn_UnmarkStockCard.Enabled = False
                Me.btn_UnmarkAll.Enabled = False
            Else
                Me.txt_StockCard_Number.Focus()
                Me.txt_StockCard_Number.SelectAll()
                Me.Set_NotFoundSaveStatus()

                Me.btn_MarkStockCard.Enabled = False
                Me.btn_UnmarkStockCard.Enabled = False
                Me.btn_UnmarkAll.Enabled = False
            End If

        Else
            ' On success the status turns green and all three mark buttons are enabled for the
            ' card just found.
            Beep()
            Me.txt_StockCard_Number.Focus()
            Me.txt_StockCard_Number.SelectAll()
            Me.Set_FoundSaveStatus()

            Me.btn_MarkStockCard.Enabled = True
            Me.btn_UnmarkStockCard.Enabled = True
            Me.btn_UnmarkAll.Enabled = True

        End If

    End Sub
    Private Sub Timer_TimeNow_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_TimeNow.Tick
        On Error Resume Next
        Me.lbl_Time.Text = TimeOfDay.ToString("h:mm:ss tt")
    End Sub

    ''' <summary>
    ''' On a good read the scanned text replaces the box contents and a search runs at once; failed
    ''' reads are ignored.
    ''' </summary>
    Private Sub lc_Barcode_Scanner_ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Handles lc_Barcode_Scanner.ev_Read
        On Error Resume Next
        If u_Result Then
            Me.txt_StockCard_Number.Text = ""
            Me.txt_StockCard_Number.Text = u_Text

            Me.imgbtn_Find_Click()
        End If
    End Sub

    Private Sub txt_StockCard_Number_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.GotFocus
        On Error Resume Next
        Me.txt_StockCard_Number.SelectAll()
    End Sub

    ''' <summary>
    ''' Each text change is logged with Environment.TickCount in milliseconds. TimerBarCode_Tick
    ''' reads these timestamps to spot rapid input. The lock keeps the tick handler from walking the
    ''' list while an entry is being added.
    ''' </summary>
    Private Sub txt_StockCard_Number_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.TextChanged
        On Error Resume Next
        SyncLock Me.lc_ScanBarCodeList
            Dim u_obj As New cls_ScanBarCodeItem
            u_obj.Milisecond = Int(Environment.TickCount)
            u_obj.Value = Me.txt_StockCard_Number.Text
            Me.lc_ScanBarCodeList.Add(u_obj)
        End SyncLock
    End Sub


#Region "      -------------cls_ScanBarCodeItem    "
    ''' <summary>
    ''' Shared between TextChanged, which appends entries, and TimerBarCode_Tick and
    ''' imgbtn_Find_Click, which clear the list. Only the timer reads it.
    ''' </summary>
    Private lc_ScanBarCodeList As List(Of cls_ScanBarCodeItem)
    Private Class cls_ScanBarCodeItem
        Public Milisecond As Int32
        Public Value As String

    End Class
#End Region

    ''' <summary>
    ''' Resets the status box and shrinks the font for long text. Example: a 150-character
    ''' description is shown at 7.5 pt, and one of 120 characters or fewer at 9 pt.
    ''' </summary>
    Private Sub txt_StockCard_Description_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_StockCard_Description.TextChanged
        On Error Resume Next

        Me.Set_DefaultSaveStatus()

        If Me.txt_StockCard_Description.TextLength > 120 Then
            txt_StockCard_Description.Font = New Drawing.Font("Tahoma", 7.5, Drawing.FontStyle.Regular)
        Else
            txt_StockCard_Description.Font = New Drawing.Font("Tahoma", 9, Drawing.FontStyle.Regular)
        End If

    End Sub

    ''' <summary>
    ''' Logs the configured login name out of the inventory service when the form closes; the
    ''' returned result is not checked.
    ''' </summary>
    Private Sub frm_PriceChecker_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        On Error Resume Next
        Dim lc As ResultValueOfstring = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Logout(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName)
    End Sub

    Private Sub frm_PriceChecker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' The Up arrow on the Mark button moves focus back to the number box.
        If e.KeyCode = Windows.Forms.Keys.Up Then
            If Me.btn_MarkStockCard.Focused Then
                Me.txt_StockCard_Number.Focus()
            End If
        End If
        ' Enter starts a search only while the number box has focus.
        If e.KeyCode = MAIN.APP_KEYCODE_ENTER Then
            If Me.txt_StockCard_Number.Focused Then
                Me.imgbtn_Find_Click()
            End If
        End If
    End Sub

    Private Sub frm_PriceChecker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        ' The controls start with Mark and Unmark disabled, and the burst-detection timer checks
        ' every 50 ms.
        MAIN.Set_ApplicationFormParameters(Me, , False)

        Me.lc_Barcode_Scanner = New SolraVo.Devices.BarCode.BarCode(SolraVo.Devices.BarCode.BarCode.enm_DeviceTypes.HTTscanner)
        Me.BackColor = Drawing.Color.White

        Me.DisableControlsAfterLoad()

        Me.TimerBarCode.Interval = 50
        Me.TimerBarCode.Enabled = True


        Me.fro_ConnectionStatus.Timer_ConnectionStatus.Enabled = True

        ' The ISP control starts enabled only when the configuration allows the keyboard;
        ' btn_Keyboard_Click toggles it under the same setting.
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show Then
            Me.ISP.Enabled = True
        Else
            Me.ISP.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Detaches the three engine handlers added in the constructor, so the engine no longer calls
    ''' into a disposed form.
    ''' </summary>
    Private Sub frm_PriceChecker_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        On Error Resume Next
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf Me.lc_OBERONSaleEngine_ev_StockCardFound
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf Me.lc_OBERONSaleEngine_ev_StockCardNotFound
        RemoveHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf Me.eh_WebServiceConnection
    End Sub

    ''' <summary>
    ''' Detects the end of a fast input burst, for example from a keyboard-wedge scanner.
    ''' </summary>
    Private Sub TimerBarCode_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerBarCode.Tick
        On Error Resume Next

        SyncLock Me.lc_ScanBarCodeList
            If Me.lc_ScanBarCodeList.Count = 0 Then Return
            ' If the newest entry is under 20 ms old, input may still be arriving, so this tick
            ' does nothing.
            If Environment.TickCount - Me.lc_ScanBarCodeList(Me.lc_ScanBarCodeList.Count - 1).Milisecond < 20 Then Return

            Dim u_Find As Boolean = False
            ' Walks from the newest entry back. The walk ends as soon as an entry older than 500
            ' ms is met. A match is two neighbouring entries logged less than 20 ms apart.
            ' Example: entries at 1000, 1010 and 1015 with TickCount 1040. The newest is 25 ms
            ' old, and its gap to 1010 is 5 ms, so a search fires.
            For index As Int32 = Me.lc_ScanBarCodeList.Count - 1 To 0 Step -1
                Dim u_IntervalFromCurrentItem As Int32
                u_IntervalFromCurrentItem = Int(Environment.TickCount) - Me.lc_ScanBarCodeList(index).Milisecond
                If u_IntervalFromCurrentItem > 500 Then
                    Return
                End If
                u_IntervalFromCurrentItem = Int(Environment.TickCount) - Me.lc_ScanBarCodeList(index).Milisecond
                If index - 1 >= 0 Then
                    Dim u_IntervalFromBefoItem As Int32
                    u_IntervalFromBefoItem = Int(Environment.TickCount) - Me.lc_ScanBarCodeList(index - 1).Milisecond
                    ' Both intervals are measured from the same current tick, so their difference
                    ' equals the gap between the two entries' timestamps.
                    Dim u_CalcInterval As Int32 = Math.Abs(u_IntervalFromCurrentItem - u_IntervalFromBefoItem)
                    If u_CalcInterval < 20 Then
                        Me.txt_StockCard_Number.SelectAll()
                        u_Find = True
                        Exit For
                    End If
                End If

            Next

            If u_Find Then
                ' The log is cleared and the timer paused so the search is not started again while
                ' it runs; the timer is re-enabled afterwards.
                Me.lc_ScanBarCodeList.Clear()

                Me.TimerBarCode.Enabled = False
                Me.imgbtn_Find_Click()
                Me.TimerBarCode.Enabled = True
            End If

        End SyncLock
    End Sub


    ''' <summary>
    ''' Marks the card from the last search through the engine. Red status and a message mean
    ''' failure; green means success and returns focus to the number box.
    ''' </summary>
    Private Sub btn_MarkStockCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_MarkStockCard.Click
        On Error Resume Next
        Me.txt_SaveStatus.BackColor = Drawing.Color.Yellow
        Me.txt_SaveStatus.Text = "Prebieha..."

        Dim lc_Result As ZalvonoException
        lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.MarkStockCard()

        If lc_Result.Result = False Then
            Me.txt_SaveStatus.BackColor = Drawing.Color.Red
            Me.txt_SaveStatus.Text = "Neuložené"
            MsgBox("Vybratá skladová karta nebola označená." & lc_Result.Description, MsgBoxStyle.Critical)
            Return
        End If

        Me.txt_SaveStatus.BackColor = Drawing.Color.Green
        Me.txt_SaveStatus.Text = "Označené"
        Me.txt_StockCard_Number.Focus()
        Me.txt_StockCard_Number.SelectAll()
    End Sub
    ''' <summary>
    ''' Same flow as marking, but it calls UnmarkStockCard for the last found card.
    ''' </summary>
    Private Sub btn_UnmarkStockCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_UnmarkStockCard.Click
        On Error Resume Next
        Me.txt_SaveStatus.BackColor = Drawing.Color.Yellow
        Me.txt_SaveStatus.Text = "Prebieha..."

        Dim lc_Result As ZalvonoException
        lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.UnmarkStockCard()

        If lc_Result.Result = False Then
            Me.txt_SaveStatus.BackColor = Drawing.Color.Red
            Me.txt_SaveStatus.Text = "Neuložené"
            MsgBox("Vybratá skladová karta nebola odznačená." & lc_Result.Description, MsgBoxStyle.Critical)
            Return
        End If

        Me.txt_SaveStatus.BackColor = Drawing.Color.Green
        Me.txt_SaveStatus.Text = "Odznačené"
        Me.txt_StockCard_Number.Focus()
        Me.txt_StockCard_Number.SelectAll()
    End Sub

    Private Sub btn_UnmarkAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_UnmarkAll.Click
        On Error Resume Next

        ' Unmarking every card needs a Yes in the confirmation box; No leaves the status
        ' unchanged.
        Select Case MsgBox("Naozaj chcete odznačiť všetky skladové karty ?", MsgBoxStyle.YesNo)
            Case MsgBoxResult.Yes
                Me.txt_SaveStatus.BackColor = Drawing.Color.Yellow
                Me.txt_SaveStatus.Text = "Prebieha..."

                Dim lc_Result As ZalvonoException
                lc_Result = MAIN.pb_AppEngine.OBERONSaleEngine.UnmarkAllStockCards()

                If lc_Result.Result = False Then
                    Me.txt_SaveStatus.BackColor = Drawing.Color.Red
                    Me.txt_SaveStatus.Text = "Neuložené"
                    MsgBox("Skladové karty neboli odznačené." & lc_Result.Description, MsgBoxStyle.Critical)
                    Return
                End If

                Me.txt_SaveStatus.BackColor = Drawing.Color.Green
                Me.txt_SaveStatus.Text = "Odznačené všetko"
                Me.txt_StockCard_Number.Focus()
                Me.txt_StockCard_Number.SelectAll()
            Case MsgBoxResult.No
                Return
        End Select

    End Sub

    Private Sub btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Does nothing unless the keyboard is enabled in the configuration. Turning ISP on also puts
    ''' focus and a full selection in the number box.
    ''' </summary>
    Private Sub btn_Keyboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Keyboard.Click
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

End Class
