''' <summary>
''' Dialog for entering an external document number. The constructor fills the text box with the
''' given value and Load gives it focus. Enter or OK closes with DialogResult.OK, and Cancel closes
''' with Cancel.
''' </summary>
Public Class frm_ReceiveNote_Set_ExternalNumber

    Public Sub New(ByVal u_ExternalDocumentNumber As String)
        InitializeComponent()
        txt_ExternalDocumentNumber.Text = u_ExternalDocumentNumber
    End Sub

    Private Sub frm_ReceiveNote_Set_ExternalNumber_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.BackColor = Color.White
        txt_ExternalDocumentNumber.Focus()
    End Sub

    Private Sub frm_ReceiveNote_Set_ExternalNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Enter is routed through btn_OK_Click so that the keyboard and a tap on OK confirm the
        ' same way; that handler ignores its Nothing arguments.
        If e.KeyCode = MAIN.APP_KEYCODE_ENTER Then btn_OK_Click(Nothing, Nothing)
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
