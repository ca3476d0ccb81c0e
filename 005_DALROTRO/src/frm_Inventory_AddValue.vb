''' <summary>
''' Modal dialog that shows a prefilled value for the user to edit and returns DialogResult.OK when
''' OK is clicked or Enter is pressed while the text box has focus.
''' </summary>
Public Class frm_Inventory_AddValue
    Private Sub txt_AddAmount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_AddAmount.GotFocus

        '## error handler
        On Error Resume Next
        ' Selecting all on focus makes typing replace the prefilled value.
        txt_AddAmount.SelectAll()

    End Sub

    Private Sub btn_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_OK.Click

        '## error handler
        On Error Resume Next
        ' The text is not checked here, so whatever the box holds stays in it when the dialog
        ' returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Public Sub New(ByVal InputValue As Decimal)

        Me.InitializeComponent()

        txt_AddAmount.Text = InputValue

    End Sub

    Private Sub frm_AddValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '## error handler
        On Error Resume Next
        If e.KeyCode = APP_KEYCODE_ENTER Then
            ' Enter only counts while the box has focus and reuses the OK handler.
            If Me.txt_AddAmount.Focused Then Me.btn_OK_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub frm_AddValue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '## error handler
        On Error Resume Next
        Me.BackColor = Color.White

    End Sub
End Class
