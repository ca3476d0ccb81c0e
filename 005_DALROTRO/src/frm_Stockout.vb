''' <summary>
''' Lists issued orders in a grid and opens a selected order's items in a dialog. The constructor
''' subscribes to the sale engine's found and not-found events and creates the order collection, so
''' MAIN.pb_AppEngine must already exist. Load and refresh pass that collection to the engine with
''' an empty filter. The grid is bound only in the ev_OrdersFound handler, to a ToList snapshot.
''' Double-click and the menu item read the selected row's IDNum, have the engine fill a new
''' cls_Order and show its items unless there are none.
''' </summary>
Public Class frm_Stockout

    Dim lc_Order_Collection As OrderIssued


    Private Sub frm_Stockout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next


        Cursor.Current = Cursors.WaitCursor


        ' An empty string is passed as the filter; the grid is not filled here but in
        ' eh_OBERONSaleEngine_ev_OrdersFound.
        MAIN.pb_AppEngine.OBERONSaleEngine.Get_Orders_Details_ByFilter(String.Empty, lc_Order_Collection)


        Cursor.Current = Cursors.Default


    End Sub


    Private Sub eh_OBERONSaleEngine_ev_OrdersFound(ByVal u_OrderCollection As OrderIssued)

        On Error Resume Next

        ' The grid binds to a snapshot list, so later changes to the collection appear only after
        ' the next found event.
        grid_Orders.DataSource = u_OrderCollection.ToList()

        For x = 0 To grid_Orders.Rows.Count - 1
            grid_Orders.Rows(x).Height = 30
        Next

        grid_Orders.FullRowSelect = True


        ' Selecting the first cell gives MenuItem2_Click a valid SelectedCell.RowIndex without the
        ' user having to click first.
        If grid_Orders.Rows.Count >= 1 Then

            grid_Orders.ActiveColumnIndex = 0
            grid_Orders.ActiveRowIndex = 0

        End If

        grid_Orders.Refresh()

    End Sub


    Private Sub eh_OBERONSaleEngine_ev_OrdersNotFound(ByVal u_Value As String)

        On Error Resume Next

    End Sub


    Public Sub New()

        MyBase.New()

        ' Tento hovor je požadován Windows Form Designer-om.
        InitializeComponent()

        ' Vložte prosím všechen kód inicialise do volání InitializeComponent.
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_OrdersFound, AddressOf Me.eh_OBERONSaleEngine_ev_OrdersFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_OrdersNotFound, AddressOf Me.eh_OBERONSaleEngine_ev_OrdersNotFound


        lc_Order_Collection = New OrderIssued

    End Sub

    ''' <summary>
    ''' The row's IDNum is converted with CDec and passed to Get_OrderInfo, which fills lc_Order;
    ''' the items dialog opens only when at least one order item came back.
    ''' </summary>
    Private Sub btn_ShowItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        Cursor.Current = Cursors.WaitCursor

        Dim lc_Order As New cls_Order

        If grid_Orders.Rows.Count > 0 Then
            If Not grid_Orders.SelectedCell.Row Is Nothing Then

                Dim lc_Doc_Num As String = grid_Orders.SelectedCell.Row.Item("IDNum").ToString
                Dim lc_Document_Number As String = grid_Orders.SelectedCell.Row.Item("Document_Number").ToString


                MAIN.pb_AppEngine.OBERONSaleEngine.Get_OrderInfo(CDec(lc_Doc_Num), lc_Order)


                If lc_Order.lc_Order_Items.Count = 0 Then
                    MsgBox("Doklad neobsahuje žiadne položky.", MsgBoxStyle.Information, "Položky dokladu")
                    Exit Sub
                Else
                    Dim lc_Frm_Order_Items As New frm_Order_Items(lc_Order)

                    lc_Frm_Order_Items.ShowDialog()

                    Cursor.Current = Cursors.Default
                End If


            End If
        End If


        Cursor.Current = Cursors.Default


    End Sub

    Private Sub grid_Orders_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grid_Orders.DoubleClick

        On Error Resume Next


        ' Double-click reuses the menu handler, so both paths share one selection check and dialog
        ' flow.
        MenuItem2_Click(Nothing, Nothing)


    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error Resume Next

        Cursor.Current = Cursors.WaitCursor

        Dim lc_Order As New cls_Order

        If grid_Orders.Rows.Count > 0 Then

            ' RowIndex -1 means no row is selected, which leads to the "no document selected"
            ' message instead of a lookup.
            If grid_Orders.SelectedCell.RowIndex <> -1 Then

                Dim lc_Doc_Num As String = grid_Orders.SelectedCell.Row.Item("IDNum").ToString
                Dim lc_Document_Number As String = grid_Orders.SelectedCell.Row.Item("Document_Number").ToString

                MAIN.pb_AppEngine.OBERONSaleEngine.Get_OrderInfo(CDec(lc_Doc_Num), lc_Order)

                If lc_Order.lc_Order_Items.Count = 0 Then
                    MsgBox("Doklad neobsahuje žiadne položky.", MsgBoxStyle.Information, "Položky dokladu")
                    Exit Sub
                Else
                    Dim lc_Frm_Order_Items As New frm_Order_Items(lc_Order)

                    lc_Frm_Order_Items.ShowDialog()

                    ' The dialog is disposed explicitly because closing a form shown with
                    ' ShowDialog does not dispose it.
                    lc_Frm_Order_Items.Dispose()
                    lc_Frm_Order_Items = Nothing

                    Cursor.Current = Cursors.Default
                End If

            Else
                MsgBox("Nie je označený žiadny doklad.", MsgBoxStyle.Information, "Výber dokladu")
            End If

        End If


        Cursor.Current = Cursors.Default


    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Close()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        On Error Resume Next

        Refresh_Orders()

    End Sub

    ''' <summary>
    ''' Clear disposes the old orders before a fresh collection is handed to the engine, so the grid
    ''' is rebound only when the engine raises ev_OrdersFound again.
    ''' </summary>
    Private Sub Refresh_Orders()

        On Error Resume Next

        Cursor.Current = Cursors.WaitCursor

        lc_Order_Collection.Clear()

        lc_Order_Collection = Nothing

        lc_Order_Collection = New OrderIssued

        MAIN.pb_AppEngine.OBERONSaleEngine.Get_Orders_Details_ByFilter(String.Empty, lc_Order_Collection)

        Cursor.Current = Cursors.Default

    End Sub

End Class
