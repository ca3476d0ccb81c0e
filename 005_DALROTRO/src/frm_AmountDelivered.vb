''' <summary>
''' Dialog for entering a delivered quantity. The constructor pre-fills the amount and shows the
''' stock card's name, unit, amount and adding method. The dialog returns DialogResult.OK only when
''' the entered text is numeric and not zero.
''' </summary>
Public Class frm_AmountDelivered

    Private Sub txt_AddAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_AddAmount.GotFocus

        On Error Resume Next

        ' Selecting the pre-filled value means the first keystroke replaces it.
        txt_AddAmount.SelectAll()

    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click

        On Error Resume Next

        If Not IsNumeric(txt_AddAmount.Text) Then
            MsgBox("Zadané množstvo nie je platné číslo.", MsgBoxStyle.Information, "Vydané množstvo")
        ElseIf txt_AddAmount.Text = 0 Then
            MsgBox("Nie je možné zadať nulové množstvo.", MsgBoxStyle.Information, "Vydané množstvo")
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Public Sub New(ByVal InputValue As Decimal, ByVal u_StockCardName As String, ByVal u_StockCardUnit As String, ByVal u_Amount As String, ByVal u_AddingMethod As String)
        MyBase.New()
        InitializeComponent()
        ' The decimal becomes text through implicit conversion using the current culture.
        txt_AddAmount.Text = InputValue
        lbl_StockCardName.Text = u_StockCardName
        lbl_Unit.Text = u_StockCardUnit
        lbl_Amount.Text = u_Amount
        lbl_AddingMethod.Text = u_AddingMethod

    End Sub

    Private Sub frm_AmountDelivered_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = MAIN.APP_KEYCODE_ENTER Then
            If txt_AddAmount.Focused Then
                ' Pressing Enter in the amount box runs the same validation as the OK button.
                btn_OK_Click(Nothing, Nothing)
            End If
        End If

    End Sub

    Private Sub frm_AmountDelivered_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        Me.BackColor = Color.White

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Closes without setting OK, so the caller does not see an accepted amount.
        Me.Close()
    End Sub

End Class
