''' <summary>
''' Dialog for entering an amount for a stock card. The constructor shows the card name, its current
''' amount as given text and the proposed amount. Load focuses that amount and selects it so that
''' typing replaces it. Enter or OK accepts the amount only when it is numeric and not zero,
''' otherwise the dialog stays open. Retry closes with DialogResult.Retry without any check.
''' </summary>
Public Class frm_Set_StockCard_Amount

    Public Sub New(ByVal u_Amount As Decimal, ByVal u_StockCardName As String, ByVal u_StockCardActualAmount As String)
        On Error Resume Next
        InitializeComponent()

        txt_AddAmount.Text = u_Amount.ToString
        lbl_StockCardName.Text = u_StockCardName
        lbl_AmountActual.Text = u_StockCardActualAmount
    End Sub

    Private Sub frm_Set_StockCard_Amount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.BackColor = Color.White
        txt_AddAmount.Focus()
        txt_AddAmount.SelectAll()
    End Sub

    Private Sub frm_Set_StockCard_Amount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = MAIN.APP_KEYCODE_ENTER Then btn_OK_Click(Nothing, Nothing)
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        On Error Resume Next
        ' Input that IsNumeric rejects keeps the dialog open, with the field focused for another
        ' try.
        If Not IsNumeric(txt_AddAmount.Text) Then
            MsgBox("Zadané množstvo nie je platné číslo.", MsgBoxStyle.Information, "OBERON PDA")
            txt_AddAmount.Focus()
            Exit Sub
        End If
        ' Zero is refused only after the numeric check has passed, so an entry such as 0 keeps the
        ' dialog open without moving focus.
        If CDbl(txt_AddAmount.Text) = 0 Then
            MsgBox("Nie je možné zadať nulové množstvo.", MsgBoxStyle.Information, "OBERON PDA")
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn_Retry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Retry.Click
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub
End Class
