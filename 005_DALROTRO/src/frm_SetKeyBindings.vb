''' <summary>
''' Dialog that captures one key for a binding. The label names the action, every key is intercepted
''' in ProcessCmdKey and its key code is shown as a number. OK closes with OK, while Cancel closes
''' with Retry rather than Cancel.
''' </summary>
Public Class frm_SetKeyBindings

    Public Sub New(ByVal u_KeyName As String)
        InitializeComponent()
        lbl_KeyName.Text = "Stlačte kláves pre: " & u_KeyName
    End Sub

    Private Sub frm_SetKeyBindings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.BackColor = Color.White
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Každý kláves (aj Enter) sa iba zobrazí, tlačidlá sa stláčajú dotykom.
        lbl_KeyCode.Text = CStr(CInt(keyData And Keys.KeyCode))
        ' Returning True marks the key as handled so no control acts on it; masking with
        ' Keys.KeyCode drops modifiers, so Shift+A shows 65.
        Return True
    End Function

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Retry
        Me.Close()
    End Sub
End Class
