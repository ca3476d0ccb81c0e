''' <summary>
''' A dialog for entering the incoming quantity and unit price with VAT of one stock card, working
''' on the StockCard_Income_Data object handed to its constructor. When that data uses an alternate
''' unit, the combo holds the base unit at index 0 and the alternate unit at index 1, and choosing
''' one shows that unit's stored amount and price. Leaving either text box writes the typed value
''' into the data object and derives the other unit's value through Unit_Income_Coeficient, so both
''' units stay in step. Confirming sets DialogResult OK only when both texts are numeric.
''' </summary>
Public Class frm_Set_StockCard_Values

    ''' <summary>
    ''' Shared by every handler below; it stays Nothing until the constructor assigns it, so
    ''' handlers that fire earlier stop at their first access and On Error Resume Next ignores it.
    ''' </summary>
    Private lc_StockCard_Income_Data As StockCard_Income_Data = Nothing

    Private Sub txt_AddAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_AddAmount.GotFocus
       ' Selecting the whole text on focus lets a new number replace the old one instead of being
       ' appended.
       On Error Resume Next
        txt_AddAmount.SelectAll()
    End Sub

    Private Sub txt_Price_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Price.GotFocus
        On Error Resume Next
        txt_Price.SelectAll()
    End Sub

    Public Sub New(ByVal u_StockCardName As String, ByVal u_StockCardActualAmount As String, ByVal u_Use_LastPurchacePrice As Boolean, ByVal u_ExistingItem As Boolean, ByRef urf_StockCard_Income_Data As StockCard_Income_Data)
       ' Any failing step here is skipped and the next one runs, so a bad field only leaves that
       ' control unset.
       On Error Resume Next
        ' Tento volať (je vyžadovaný dizajnérom).
        InitializeComponent()

        ' The base-unit amount is shown first; the alternate-unit branch below may replace it.
        txt_AddAmount.Text = urf_StockCard_Income_Data.Amount

        lbl_StockCardName.Text = u_StockCardName
        lbl_AmountActual.Text = u_StockCardActualAmount

        ' This must come before the combo is filled, because setting SelectedIndex raises
        ' cmb_Units_SelectedIndexChanged, which reads this field.
        lc_StockCard_Income_Data = urf_StockCard_Income_Data

        cmb_Units.Items.Add(urf_StockCard_Income_Data.Unit) : cmb_Units.SelectedIndex = 0

        If u_Use_LastPurchacePrice Then
            txt_Price.Text = urf_StockCard_Income_Data.PriceWithVAT_Unit
            If urf_StockCard_Income_Data.Use_Alternate_Unit Then
                ' Selecting index 1 raises the change handler, which shows the old Amount_Income;
                ' the next lines recompute it and overwrite both boxes.
                cmb_Units.Items.Add(urf_StockCard_Income_Data.Unit_Income.ToString) : cmb_Units.SelectedIndex = 1
                txt_Price.Text = urf_StockCard_Income_Data.PriceWithVAT_Unit_Income

                ' Example: Amount 10 with coefficient 3 gives 3.333 after rounding to three
                ' decimals.
                lc_StockCard_Income_Data.Amount_Income = lc_StockCard_Income_Data.Amount / lc_StockCard_Income_Data.Unit_Income_Coeficient
                lc_StockCard_Income_Data.Amount_Income = Math.Round(lc_StockCard_Income_Data.Amount_Income, 3)
                txt_AddAmount.Text = lc_StockCard_Income_Data.Amount_Income
            End If
        Else
            If urf_StockCard_Income_Data.Use_Alternate_Unit Then
                lc_StockCard_Income_Data.Amount_Income = Math.Round(lc_StockCard_Income_Data.Amount / lc_StockCard_Income_Data.Unit_Income_Coeficient, 3)
                ' Here the change handler shows the Amount_Income just computed and the alternate
                ' price, and the price is then reset to 0 below.
                cmb_Units.Items.Add(urf_StockCard_Income_Data.Unit_Income.ToString) : cmb_Units.SelectedIndex = 1
            End If
            txt_Price.Text = "0"
        End If

    End Sub

    Private Sub frm_AddValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Enter in either text box acts like the confirm menu item; in any other control it does
        ' nothing.
        If e.KeyCode = MAIN.APP_KEYCODE_ENTER Then
            If txt_Price.Focused Then
                MenuItem2_Click(Nothing, Nothing)
            Else
                If txt_AddAmount.Focused Then
                    MenuItem2_Click(Nothing, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub frm_AddValue_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.BackColor = Color.White
    End Sub

    Private Sub MenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error Resume Next
        ' On invalid input, focus returns to the failing box and the dialog stays open.
        If Not IsNumeric(txt_AddAmount.Text) Then txt_AddAmount.Focus() : Exit Sub
        If Not IsNumeric(txt_Price.Text) Then txt_Price.Focus() : Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub cmb_Units_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Units.SelectedIndexChanged
        On Error Resume Next
        ' Without an alternate unit the combo holds a single entry, so there is nothing to swap.
        If lc_StockCard_Income_Data.Use_Alternate_Unit Then
            If cmb_Units.SelectedIndex = 0 Then
                txt_Price.Text = lc_StockCard_Income_Data.PriceWithVAT_Unit
                txt_AddAmount.Text = lc_StockCard_Income_Data.Amount
            Else
                If cmb_Units.SelectedIndex = 1 Then
                    txt_Price.Text = lc_StockCard_Income_Data.PriceWithVAT_Unit_Income
                    txt_AddAmount.Text = lc_StockCard_Income_Data.Amount_Income
                End If
            End If
        End If
    End Sub

    Private Sub txt_AddAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_AddAmount.KeyPress
        On Error Resume Next
        ' Only backspace (code 8), '.' and digits 48 to 57 get through. AndAlso binds tighter than
        ' Or, but '.' is already let through by the outer test, so every other character is
        ' dropped.
        If Asc(e.KeyChar) <> 8 AndAlso e.KeyChar <> "." Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 AndAlso e.KeyChar <> "." Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txt_Price_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Price.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) <> 8 AndAlso e.KeyChar <> "." Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 AndAlso e.KeyChar <> "." Then
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub txt_Price_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Price.LostFocus
        On Error Resume Next
        If lc_StockCard_Income_Data.Use_Alternate_Unit Then
            If cmb_Units.SelectedIndex = 0 Then
                ' Recalculation happens only when the price actually changed, so tabbing through
                ' the box keeps the stored values. Example: a base price of 1.5 with coefficient 6
                ' gives an alternate-unit price of 9.
                If lc_StockCard_Income_Data.PriceWithVAT_Unit <> CDec(txt_Price.Text) Then
                    lc_StockCard_Income_Data.PriceWithVAT_Unit_Income = CDec(txt_Price.Text) * lc_StockCard_Income_Data.Unit_Income_Coeficient
                    MAIN.pb_AppEngine.OBERONSaleEngine.Common_Functions.z_RoundNumber_ByOBERONSettings(lc_StockCard_Income_Data.PriceWithVAT_Unit_Income)
                    lc_StockCard_Income_Data.PriceWithVAT_Unit = txt_Price.Text
                End If
            Else
                If cmb_Units.SelectedIndex = 1 Then
                    If lc_StockCard_Income_Data.PriceWithVAT_Unit_Income <> CDec(txt_Price.Text) Then
                        ' The reverse direction divides: 9 with coefficient 6 gives a base-unit
                        ' price of 1.5.
                        lc_StockCard_Income_Data.PriceWithVAT_Unit = CDec(txt_Price.Text) / lc_StockCard_Income_Data.Unit_Income_Coeficient
                        MAIN.pb_AppEngine.OBERONSaleEngine.Common_Functions.z_RoundNumber_ByOBERONSettings(lc_StockCard_Income_Data.PriceWithVAT_Unit)
                        lc_StockCard_Income_Data.PriceWithVAT_Unit_Income = txt_Price.Text
                    End If
                End If
            End If
        Else
            ' With a single unit, the typed price is simply stored.
            If lc_StockCard_Income_Data.PriceWithVAT_Unit <> CDec(txt_Price.Text) Then
                lc_StockCard_Income_Data.PriceWithVAT_Unit = txt_Price.Text
            End If
        End If
    End Sub

    Private Sub txt_AddAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_AddAmount.LostFocus
        On Error Resume Next
        If lc_StockCard_Income_Data.Use_Alternate_Unit Then
            If cmb_Units.SelectedIndex = 0 Then
                ' Example with coefficient 6: 12 typed in the base unit stores Amount_Income 2,
                ' and both derived amounts are rounded to three decimals.
                If lc_StockCard_Income_Data.Amount <> CDec(txt_AddAmount.Text) Then
                    lc_StockCard_Income_Data.Amount_Income = CDec(txt_AddAmount.Text) / lc_StockCard_Income_Data.Unit_Income_Coeficient
                    lc_StockCard_Income_Data.Amount_Income = Math.Round(lc_StockCard_Income_Data.Amount_Income, 3)
                    lc_StockCard_Income_Data.Amount = txt_AddAmount.Text
                End If
            Else
                If cmb_Units.SelectedIndex = 1 Then
                    If lc_StockCard_Income_Data.Amount_Income <> CDec(txt_AddAmount.Text) Then
                        ' 2 typed in the alternate unit stores Amount 12.
                        lc_StockCard_Income_Data.Amount = CDec(txt_AddAmount.Text) * lc_StockCard_Income_Data.Unit_Income_Coeficient
                        lc_StockCard_Income_Data.Amount = Math.Round(lc_StockCard_Income_Data.Amount, 3)
                        lc_StockCard_Income_Data.Amount_Income = txt_AddAmount.Text
                    End If
                End If
            End If
        Else
            ' With no alternate unit, the typed amount is stored as it is.
            If lc_StockCard_Income_Data.Amount <> CDec(txt_AddAmount.Text) Then
                lc_StockCard_Income_Data.Amount = txt_AddAmount.Text
            End If
        End If
    End Sub
End Class
