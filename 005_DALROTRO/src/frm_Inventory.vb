' Runs a handheld inventory screen. A stock card code, typed or scanned, is looked up through the
' shared sale engine in MAIN.pb_AppEngine, and the engine's found and not-found events fill in the
' price, description, amount and unit. The user then changes the physical amount with buttons,
' arrow keys or an add dialog and saves it back through SaveValue. Scans come in two ways: the
' BarCode read event, and a 50 ms timer that watches timestamped text changes in the code box for
' a burst of fast input. txt_SaveStatus shows each stage by colour and text.
Option Explicit On

Imports SolraVo.Basic.Numerics
Imports SolraVo.Basic.Exceptions

Imports SolraVo.Devices.BarCode

Public Class frm_Inventory

#Region "Private Function"
    ''' <summary>
    ''' When False, a find still runs the engine lookup but leaves every control and the status box
    ''' as they were.
    ''' </summary>
    Public InventoryTerminal_Mode As Boolean = True

    Private Sub Set_DefaultSaveStatus()
        txt_SaveStatus.Text = ""
        txt_SaveStatus.BackColor = Color.Silver
    End Sub

    Public Sub Set_FoundSaveStatus()
        txt_SaveStatus.BackColor = Color.Green
        txt_SaveStatus.Text = "Nájdené"
    End Sub

    Private Sub Set_SearchSaveStatus()
        txt_SaveStatus.BackColor = Color.Yellow
        txt_SaveStatus.Text = "Načítanie..."
    End Sub

    Private Sub Set_NotFoundSaveStatus()
        txt_SaveStatus.BackColor = Color.Red
        txt_SaveStatus.Text = "Nenájdené"
    End Sub

    ''' <summary>
    ''' Raised by the engine after a successful lookup. A non-zero action price colours the price
    ''' violet, and an amount already set on the card turns the amount box green-yellow. Both
    ''' branches show the same amount text.
    ''' </summary>
    Private Sub lc_OBERONSaleEngine_ev_StockCardFound(ByVal u_StockCard As OBERONSaleEngine.StockCard)
        On Error Resume Next
        txt_SalesPrice.Text = u_StockCard.GetPrice_Inventory
        If u_StockCard.PriceInActionWithVAT = 0 Then
            txt_SalesPrice.ForeColor = Color.Black
        Else
            txt_SalesPrice.ForeColor = Color.BlueViolet
        End If
        txt_StockCard_Description.Text = u_StockCard.GetDescription_Inventory
        txt_Amount.BackColor = Color.White
        If u_StockCard.AmountIsSet = True Then
            txt_Amount.BackColor = Color.GreenYellow
            txt_Amount.Text = u_StockCard.GetAmount_Ph_Inventory
        Else
            txt_Amount.Text = u_StockCard.GetAmount_Ph_Inventory
        End If
        lbl_Unit.Text = u_StockCard.Get_Unit_Inventory
    End Sub

    ''' <summary>
    ''' Passes the engine's connection state straight to the status control.
    ''' </summary>
    Public Sub eh_WebServiceConnection(ByVal u_IsConnection As TriState)
        On Error Resume Next
        fro_ConnectionStatus.Set_Connection(u_IsConnection)
    End Sub

    ''' <summary>
    ''' Blanks the price and amount and puts the searched code into the description, so the user can
    ''' see which code failed.
    ''' </summary>
    Private Sub lc_OBERONSaleEngine_ev_StockCardNotFound(ByVal u_Value As String)
        On Error Resume Next
        txt_SalesPrice.Text = ""
        txt_Amount.Text = ""
        txt_StockCard_Description.Text = "Skladová karta s označením '" + u_Value + "' nebola nájdená."
    End Sub

#End Region

#Region ""


    ''' <summary>
    ''' The engine handlers are attached here and detached in frm_Inventory_Disposed. Without the
    ''' removal, the long-lived engine would keep calling into this form after it is disposed.
    ''' </summary>
    Public Sub New()
        On Error Resume Next

        InitializeComponent()

        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf lc_OBERONSaleEngine_ev_StockCardFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
        AddHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection

        ' The list must exist before the form's Load starts TimerBarCode, which locks and reads
        ' it.
        lc_ScanBarCodeList = New List(Of cls_ScanBarCodeItem)
    End Sub

    ''' <summary>
    ''' Public setup that shows the amount editing controls, resizes the price box, sets tab order
    ''' and puts the cursor in the code box.
    ''' </summary>
    Public Sub InventoryTerminal_Load()
        On Error Resume Next

        Me.Text = "Inventúra"

        btn_Save.Visible = True
        btn_AddAmount.Visible = True
        btn_Plus.Visible = True
        btn_Minus.Visible = True
        txt_Amount.Visible = True
        lbl_Unit.Visible = True
        Label3.Visible = True

        txt_SalesPrice.Width = 126
        txt_SalesPrice.Height = 23
        txt_SalesPrice.Font = New Font("Tahoma", 10, FontStyle.Regular)

        imgbtn_Find.TabIndex = 2
        txt_SalesPrice.TabIndex = 9
        txt_SaveStatus.TabIndex = 11

        txt_StockCard_Number.Focus()
    End Sub

    ''' <summary>
    ''' Amount editing stays off until a lookup succeeds. imgbtn_Find_Click_1 turns it back on.
    ''' </summary>
    Public Sub DisableControlsAfterLoad()
        On Error Resume Next

        btn_Save.Enabled = False
        txt_Amount.Enabled = False
        btn_AddAmount.Enabled = False
        btn_Plus.Enabled = False
        btn_Minus.Enabled = False
    End Sub

#End Region

#Region "Find StockCard"

    Private Sub imgbtn_Find_Click_1() Handles imgbtn_Find.Click
        On Error Resume Next

        ' Dropping the pending timestamps stops TimerBarCode from firing a second lookup for the
        ' same input.
        lc_ScanBarCodeList.Clear()

        Set_SearchSaveStatus()

        ' Saved before the box is cleared, so the CALLUP key in frm_Inventory_KeyDown can restore
        ' it.
        MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString = txt_StockCard_Number.Text

        Dim u_Result As mod_Exceptions.ZalvonoException = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardFind_Inventory(txt_StockCard_Number.Text, 0)
        txt_StockCard_Number.Text = ""

        If Me.InventoryTerminal_Mode = True Then
            If u_Result.Result = False Then
                ' Error 9170 is handled without a message box, and it also disables the amount
                ' box. Any other failure reports the full description.
                If u_Result.ErrNumber <> 9170 Then
                    MsgBox(u_Result.GetFullDescription, MsgBoxStyle.Critical)
                    btn_Save.Enabled = False
                    txt_StockCard_Number.Focus()
                    txt_StockCard_Number.SelectAll()
                    Set_NotFoundSaveStatus()
                    btn_Minus.Enabled = False
                    btn_Plus.Enabled = False
                    btn_AddAmount.Enabled = False
                Else
                    txt_StockCard_Number.Focus()
                    txt_StockCard_Number.SelectAll()
                    Set_NotFoundSaveStatus()
                    btn_Save.Enabled = False
                    txt_Amount.Enabled = False
                    btn_Minus.Enabled = False
                    btn_Plus.Enabled = False
                    btn_AddAmount.Enabled = False
                End If

            Else
                Beep()
                btn_Save.Enabled = True
                txt_Amount.Enabled = True
                txt_Amount.Focus()
                txt_Amount.SelectAll()
                ' The description change handler resets the status to default. Setting Found last
                ' leaves green "Nájdené" showing even if the description changed during the
                ' lookup.
                Set_DefaultSaveStatus()
                btn_Minus.Enabled = True
                btn_Plus.Enabled = True
                btn_AddAmount.Enabled = True
                Set_FoundSaveStatus()
            End If
        End If

    End Sub

#End Region

#Region "BTN"

    Private Sub btn_Plus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Plus.Click
        On Error Resume Next

        Dim _Amount As New Decimal
        ' The text must pass IsNumericSafe; otherwise nothing changes. Val reads the leading
        ' number, so "4" becomes 5.
        If IsNumericSafe(txt_Amount.Text) = True Then
            _Amount = Val(txt_Amount.Text)
            _Amount = _Amount + 1
            txt_Amount.Text = _Amount
        End If
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        On Error Resume Next

        Dim u_Go As Boolean = True

        txt_SaveStatus.BackColor = Color.Yellow
        txt_SaveStatus.Text = "Prebieha..."

        ' More than 8 characters is rejected before any save. For example "123456789" resets the
        ' box to "0" and marks the status red.
        If txt_Amount.TextLength > 8 Then
            MsgBox("Chybne zadané množstvo. '" & txt_Amount.Text.ToString & "'", MsgBoxStyle.Critical, "OBERON PDA")
            txt_Amount.Text = "0"
            txt_Amount.Focus()
            txt_Amount.SelectAll()
            u_Go = False
            txt_SaveStatus.BackColor = Color.Red
            txt_SaveStatus.Text = "Neuložené"
        End If

        If u_Go = True Then
            Dim u_Result As mod_Exceptions.ZalvonoException
            txt_Amount.Text = Trim(txt_Amount.Text)
            ' An empty box, after trimming, clears the physical amount on the card. Any other text
            ' is saved as its Val, so "12" saves 12.
            If txt_Amount.Text = String.Empty Then
                u_Result = MAIN.pb_AppEngine.OBERONSaleEngine.SaveValue(OBERONSaleEngine.enm_SaveValueMode.ClearAmountPhysical, 0)
            Else
                u_Result = MAIN.pb_AppEngine.OBERONSaleEngine.SaveValue(OBERONSaleEngine.enm_SaveValueMode.SetAmountPhysical, Val(txt_Amount.Text))
            End If

            If u_Result.Result = False Then
                txt_SaveStatus.BackColor = Color.Red
                txt_SaveStatus.Text = "Neuložené"
                MsgBox("Zadané množstvo na skladovej karte nebolo aktualizované." & u_Result.Description, MsgBoxStyle.Critical, "OBERON PDA")
            Else
                txt_SaveStatus.BackColor = Color.Green
                txt_SaveStatus.Text = "Uložené"
                ' On success, focus goes back to the code box with its text selected, ready for
                ' the next scan.
                txt_StockCard_Number.Focus()
                txt_StockCard_Number.SelectAll()
            End If
        End If
    End Sub

    Private Sub Timer_TimeNow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_TimeNow.Tick
        On Error Resume Next
        ' A 12-hour clock with seconds and AM/PM marker.
        lbl_Time.Text = TimeOfDay.ToString("h:mm:ss tt")
    End Sub

    Private Sub btn_Minus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Minus.Click
        On Error Resume Next
        Dim _Amount As New Decimal

        If IsNumericSafe(txt_Amount.Text) = True Then
            _Amount = Val(txt_Amount.Text)

            ' Only a positive amount is lowered, so 0 stays 0.
            If _Amount > 0 Then
                _Amount = _Amount - 1
                txt_Amount.Text = _Amount
            End If
        End If
    End Sub

    Private Sub btn_AddAmount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AddAmount.Click
        On Error Resume Next

        Dim result As DialogResult
        ' The current amount is passed to the dialog, and on OK the dialog's entry is added to it.
        ' For example 5 plus "3" gives 8.
        Dim u_NewAmount As Decimal = Val(txt_Amount.Text)

        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As New frm_Inventory_AddValue(u_NewAmount)
        Cursor.Current = System.Windows.Forms.Cursors.Default

        result = frm.ShowDialog()

        If result = DialogResult.OK Then
            u_NewAmount = u_NewAmount + Val(frm.txt_AddAmount.Text)
            ' The box is cleared before the new value is set.
            txt_Amount.Text = ""
            txt_Amount.Text = u_NewAmount
            txt_Amount.Focus()
            txt_Amount.SelectAll()
        End If

        ' A form shown with ShowDialog is not disposed on close, so it is disposed here.
        frm.Dispose()
        frm = Nothing

    End Sub

#End Region

#Region "Scanning BarCode"
    ''' <summary>
    ''' A successful device read acts like typing the code and pressing find. A failed read is
    ''' ignored.
    ''' </summary>
    Private Sub lc_Barcode_Scanner_ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Handles lc_Barcode_Scanner.ev_Read
        On Error Resume Next

        If u_Result = True Then
            ' Clearing first means a change event fires even when the same code is scanned twice
            ' in a row.
            txt_StockCard_Number.Text = ""
            txt_StockCard_Number.Text = u_Text
            imgbtn_Find_Click_1()
        End If
    End Sub

    Private Sub txt_Amount_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Amount.GotFocus
        On Error Resume Next
        txt_Amount.SelectAll()
    End Sub

    Private Sub txt_Amount_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Amount.KeyPress
        On Error Resume Next
        ' Enter is skipped so the status set by an Enter-triggered save stays visible. Any other
        ' key marks the amount as edited.
        If e.KeyChar = Chr(13) Then Exit Sub
        Set_DefaultSaveStatus()
    End Sub

    Private Sub txt_StockCard_Number_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.GotFocus
        On Error Resume Next
        txt_StockCard_Number.SelectAll()
    End Sub

    Private Sub txt_StockCard_Number_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.LostFocus
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' One text change in the code box: the Environment.TickCount in milliseconds and the text at
    ''' that moment.
    ''' </summary>
    Private Class cls_ScanBarCodeItem
        Public Milisecond As Integer
        Public Value As String
    End Class

    ''' <summary>
    ''' Every text change, typed, scanned or set in code, is timestamped for TimerBarCode. Both this
    ''' handler and the timer lock the list.
    ''' </summary>
    Private Sub txt_StockCard_Number_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StockCard_Number.TextChanged
        On Error Resume Next
        Dim u As cls_ScanBarCodeItem
        SyncLock lc_ScanBarCodeList
            u = New cls_ScanBarCodeItem

            u.Milisecond = Environment.TickCount
            u.Value = txt_StockCard_Number.Text


            lc_ScanBarCodeList.Add(u)
        End SyncLock
    End Sub

#Region "Handel Form"
    ''' <summary>
    ''' Cached fonts, swapped by description length and disposed with the form.
    ''' </summary>
    Private lc_DescriptionFontSmall As Font = New Font("Tahoma", 7.5, FontStyle.Regular)
    Private lc_DescriptionFontNormal As Font = New Font("Tahoma", 9, FontStyle.Regular)

    Private Sub txt_StockCard_Description_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_StockCard_Description.TextChanged
        On Error Resume Next

        Set_DefaultSaveStatus()

        ' Descriptions longer than 120 characters drop to 7.5 pt. For example 121 characters uses
        ' the small font, and 120 keeps 9 pt.
        If txt_StockCard_Description.TextLength > 120 Then
            txt_StockCard_Description.Font = lc_DescriptionFontSmall
        Else
            txt_StockCard_Description.Font = lc_DescriptionFontNormal
        End If
    End Sub

    Private Sub frm_Inventory_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        On Error Resume Next

        ' Logs the configured login name out of the inventory service as the form closes.
        Dim u_Value As OBERON_WebService.ResultValueOfstring = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Logout(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName)
    End Sub

    Private Sub frm_Inventory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        On Error Resume Next
        ' Enter in the code box runs the find and returns before the key chain below, so it never
        ' also triggers a save.
        If e.KeyCode = APP_KEYCODE_ENTER Then
            If txt_StockCard_Number.Focused = True Then
                imgbtn_Find_Click_1()
                Exit Sub
            End If
        End If

        ' CALLUP restores the last searched code and puts the caret after it.
        If e.KeyCode = APP_KEYCODE_CALLUP Then
            If MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString <> "" Then
                txt_StockCard_Number.Text = ""
                txt_StockCard_Number.Text = MAIN.pb_AppEngine.AppConfiguration.Communication.LastSearchString
                txt_StockCard_Number.SelectionStart = txt_StockCard_Number.Text.Length
            End If
        End If

        ' Up and Down mirror btn_Plus and btn_Minus, but only while the amount box has focus.
        If e.KeyCode = Keys.Down Then
            If txt_Amount.Focused = True Then
                Dim _Amount As New Decimal

                If IsNumericSafe(txt_Amount.Text) = True Then
                    _Amount = Val(txt_Amount.Text)

                    If _Amount > 0 Then
                        _Amount = _Amount - 1
                        txt_Amount.Text = _Amount
                    End If
                End If
            End If
        ElseIf e.KeyCode = Keys.Up Then
            If txt_Amount.Focused = True Then
                Dim _Amount As New Decimal

                If IsNumericSafe(txt_Amount.Text) = True Then
                    _Amount = Val(txt_Amount.Text)
                    _Amount = _Amount + 1
                    txt_Amount.Text = _Amount
                End If
            End If
        ElseIf e.KeyCode = APP_KEYCODE_ENTER Then
            If txt_Amount.Focused = True Then
                btn_Save_Click(Nothing, Nothing)
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.F1 Then
            If txt_Amount.Focused = True Then
                Dim result As DialogResult
                Dim u_NewAmount As Decimal = Val(txt_Amount.Text)

                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim frm As New frm_Inventory_AddValue(u_NewAmount)
                Cursor.Current = System.Windows.Forms.Cursors.Default

                result = frm.ShowDialog()

                If result = DialogResult.OK Then
                    u_NewAmount = u_NewAmount + Val(frm.txt_AddAmount.Text)
                    txt_Amount.Text = ""
                    txt_Amount.Text = u_NewAmount
                    txt_Amount.Focus()
                    txt_Amount.SelectAll()
                End If

                frm.Dispose()
                frm = Nothing
            End If
        End If

    End Sub

    Private WithEvents lc_Barcode_Scanner As BarCode = Nothing
    Private lc_ScanBarCodeList As List(Of cls_ScanBarCodeItem)
    Private WebServiceIP As String

    Private ISLoaded As Boolean = False

    Private Sub frm_Inventory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        ' The scanner device is created on load with automatic device type detection. Read results
        ' arrive through lc_Barcode_Scanner_ev_Read.
        lc_Barcode_Scanner = New BarCode(BarCode.enm_DeviceTypes.AUTO)
        Me.BackColor = Color.White
        fro_ConnectionStatus.Timer_ConnectionStatus.Enabled = True

        DisableControlsAfterLoad()
        ' Every 50 ms the tick checks lc_ScanBarCodeList for a burst of fast changes.
        TimerBarCode.Interval = 50
        TimerBarCode.Enabled = True

        Timer_TimeNow.Enabled = True

    End Sub

    Private Sub frm_Inventory_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        On Error Resume Next
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardFound, AddressOf lc_OBERONSaleEngine_ev_StockCardFound
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_StockCardNotFound, AddressOf lc_OBERONSaleEngine_ev_StockCardNotFound
        RemoveHandler MAIN.pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection
        lc_DescriptionFontSmall.Dispose()
        lc_DescriptionFontNormal.Dispose()
    End Sub

    ''' <summary>
    ''' Looks for scanner-speed input. It waits until the newest change is at least 20 ms old, then
    ''' walks back from the newest entry. It stops without acting at any entry older than 500 ms. It
    ''' treats two neighbouring changes less than 20 ms apart as a scan. Example: changes at ticks
    ''' 1000, 1010 and 1200, checked at 1230. The newest is 30 ms old; 1200 and 1010 differ by 190;
    ''' 1010 and 1000 differ by 10, so the find runs.
    ''' </summary>
    Private Sub TimerBarCode_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerBarCode.Tick
        On Error Resume Next
        Dim _Result As Boolean
        Dim u_Count As Integer
        Dim u_IntervalNow As Integer
        Dim u_IntervalBefore As Integer

        SyncLock lc_ScanBarCodeList
            If lc_ScanBarCodeList.Count = 0 Then Exit Sub
            ' A change under 20 ms ago may mean input is still arriving, so the check waits for a
            ' later tick.
            If (Environment.TickCount - lc_ScanBarCodeList.Item(lc_ScanBarCodeList.Count - 1).Milisecond) < 20 Then Exit Sub

            _Result = False
            For u_Count = lc_ScanBarCodeList.Count - 1 To 0 Step -1
                u_IntervalNow = Environment.TickCount - lc_ScanBarCodeList.Item(u_Count).Milisecond
                If u_IntervalNow > 500 Then Exit Sub
                u_IntervalNow = Environment.TickCount - lc_ScanBarCodeList.Item(u_Count).Milisecond

                If (u_Count - 1) >= 0 Then
                    u_IntervalBefore = Environment.TickCount - lc_ScanBarCodeList.Item(u_Count - 1).Milisecond

                    ' The difference of the two ages equals the gap between the two timestamps.
                    If Math.Abs(u_IntervalNow - u_IntervalBefore) < 20 Then
                        txt_StockCard_Number.SelectAll()
                        _Result = True
                        Exit For
                    End If
                End If
            Next

            If _Result = True Then
                ' The list is cleared and the timer paused before the lookup, so the same burst is
                ' not matched again while the find and focus changes run.
                lc_ScanBarCodeList.Clear()
                TimerBarCode.Enabled = False
                imgbtn_Find_Click_1()
                txt_Amount.Focus()
                txt_Amount.SelectAll()
                TimerBarCode.Enabled = True
            End If
        End SyncLock
    End Sub

#End Region

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub btn_Keyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Keyboard.Click
        On Error Resume Next
        ' Toggles ISP only when Keyboard_show is set in the configuration. Turning it on also
        ' returns focus to the code box.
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

#End Region

End Class
