' Entry point and shared globals: Main creates the application engine, starts it and, only when
' the returned result reports success, shows the main form modally. The engine stays in
' pb_AppEngine for other forms to reach until that form closes. After that it is disposed and
' cleared.
Imports SolraVo.Basic.Exceptions

Module MAIN

    Public Const APP_NAME As String = "OBERON PDA"
    Public Const APP_VERSION_DATE As String = "20.11.2020"

    Public APP_KEYCODE_ENTER As Integer = 13
    Public APP_KEYCODE_ESC As Integer = 27
    Public APP_KEYCODE_CALLUP As Integer = 125

    Public frm_MainForm As System.Windows.Forms.Form = Nothing
    Public pb_AppEngine As AppEngine = Nothing


    Public Sub Main()

        On Error Resume Next


        Dim lc_ret_Val As mod_Exceptions.ZalvonoException = Nothing

        pb_AppEngine = New AppEngine

        lc_ret_Val = pb_AppEngine.Start

        If Not lc_ret_Val.Result Then

            MsgBox("Chyba pri spustení aplikácie. " & lc_ret_Val.Description, MsgBoxStyle.Critical)
            Return
        End If

        ' ShowDialog blocks until the main form closes, so the engine below is disposed only after
        ' the whole UI has ended.
        frm_MainForm = New frm_Main
        frm_MainForm.ShowDialog()

        pb_AppEngine.Dispose()
        pb_AppEngine = Nothing

    End Sub

    ''' <summary>
    ''' Callers that pass only the form get the application name as the caption and a visible
    ''' control box.
    ''' </summary>
    Public Sub Set_ApplicationFormParameters(ByVal u_Form As System.Windows.Forms.Form, Optional ByVal u_Text As String = APP_NAME, Optional ByVal u_ControlBox As Boolean = True)
        On Error Resume Next
        u_Form.Text = u_Text
        u_Form.ControlBox = u_ControlBox
    End Sub

    Private Sub z_Status_SplashSet(ByVal u_Text As String, ByVal u_Percent As Integer)

        On Error Resume Next


    End Sub

End Module
