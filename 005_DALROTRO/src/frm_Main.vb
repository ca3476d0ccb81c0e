' Main menu form that opens each working screen as a modal dialog. For most menu entries it first
' logs in to the web service through Log_In. The constructor subscribes eh_WebServiceConnection to
' the engine's connection event, which forwards each status change to the status control on this
' form, and Load turns on that control's timer. Closing the form saves the application
' configuration.
Imports SolraVo.Basic

Public Class frm_Main
    Inherits System.Windows.Forms.Form

    Public frm_BusinessPartner As frm_BusinessPartner
    Public frm_BusinessPartner_ReleaseNote As frm_BusinessPartner_ReleaseNote
    Public frm_BusinessPartner_ReceiveNote As frm_BusinessPartner_ReceiveNote


    ''' <summary>
    ''' Starts from the default exception object and sets Result from the LoginUser outcome. Menu
    ''' callers go on only when Result is True, and on failure the user has already seen a message
    ''' here.
    ''' </summary>
    Private Function Log_In() As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException
        On Error Resume Next
        Log_In = SolraVo.Basic.Exceptions.mod_Exceptions.GetDefault
        ' The URL is copied from configuration before every login, so a changed Webservice_URL
        ' takes effect at the next menu choice without a restart.
        pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = pb_AppEngine.AppConfiguration.Communication.Webservice_URL
        Dim a_Ret As DALROTRO.OBERON_WebService.ResultValueOfstring = pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)
        If a_Ret.result = False Then
            Log_In.Result = False
            ' An empty description means the service gave no reason, so a generic
            ' connection-failure message is shown in its place.
            If a_Ret.description = String.Empty Then
                MsgBox("Pripojenie k webovej službe zlyhalo.", vbOKOnly + vbCritical, "OBERON PDA")
            Else
                MsgBox(a_Ret.description, vbOKOnly + vbCritical, "OBERON PDA")
            End If
        Else
            Log_In.Result = True
        End If
        Return Log_In
    End Function
    ''' <summary>
    ''' Raised through pb_AppEngine.ev_WebServiceConnection, which is wired in New. The TriState
    ''' value is passed unchanged to the status control.
    ''' </summary>
    Public Sub eh_WebServiceConnection(ByVal u_IsConnection As TriState)
        On Error Resume Next
        fro_ConnectionStatus_MainForm.Set_Connection(u_IsConnection)
    End Sub
    Private Sub frm_Main_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Saving on close keeps any configuration changed during the session.
        pb_AppEngine.AppConfiguration.Save()
    End Sub
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim ms_HostName As String = System.Net.Dns.GetHostName()
        lbl_AssemblyVersion.Text = "Verzia zo dňa 20.11.2020 (" & Me.GetType().Assembly.GetName().Version.ToString & ")"
        Me.BackColor = Color.White
        SystemCE.clsISP.pubCurISP = 0
        fro_ConnectionStatus_MainForm.Timer_ConnectionStatus.Enabled = True
    End Sub
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The input panel is shown while the user name box has focus, but only when Keyboard_show is
    ''' set. The LostFocus handler hides it again.
    ''' </summary>
    Private Sub txt_UserName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then
            ISP.Enabled = True
        End If
    End Sub
    Private Sub txt_UserName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then
            ISP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same Keyboard_show-gated show/hide pairing as for the user name box.
    ''' </summary>
    Private Sub txt_UserPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then
            ISP.Enabled = True
        End If
    End Sub

    Private Sub txt_UserPassword_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then
            ISP.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on fixed item positions, so reordering ListView_Menu items changes what each
    ''' entry opens. Items are tested in the order 7, 6, 3, 2, 1, 0, 4, 5, and the first selected
    ''' one wins. Every branch except 7 and 6 calls Log_In first and returns without further action
    ''' when Result is False. Each screen is shown modally and disposed as soon as it closes.
    ''' </summary>
    Private Sub ListView1_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Menu.ItemActivate
        ' A runtime error in any branch jumps to ErrMenu, which shows Err.Description instead of
        ' ending the program.
        On Error GoTo ErrMenu
        Dim ret As SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException = Nothing

        If ListView_Menu.Items(7).Selected Then
          'Scan nastavenia
            Dim frm_Sett As New frm_Scan_Settings
            frm_Sett.ShowDialog()
            frm_Sett.Dispose()
        ElseIf ListView_Menu.Items(6).Selected Then
            MsgBox("V tejto verzii programu nie je táto možnosť podporovaná.", MsgBoxStyle.Information, "Pokladnica")
            Exit Sub

        ElseIf ListView_Menu.Items(3).Selected Then
            ret = Log_In()
            If ret.Result = False Then
                Exit Sub
            End If

            Dim frm_Price_Checker As New frm_PriceChecker
            frm_Price_Checker.ShowDialog()
            frm_Price_Checker.Dispose()
        ElseIf ListView_Menu.Items(2).Selected Then 'Objednavka prijata
            ret = Log_In()
            If ret.Result = False Then
                Exit Sub
            End If

            ' The instance is kept in the public field rather than a local variable, so it can be
            ' reached through this form while the dialog is open. After Dispose the field still
            ' points to the disposed form.
            frm_BusinessPartner = New frm_BusinessPartner
            frm_BusinessPartner.ShowDialog()
            frm_BusinessPartner.Dispose()
        ElseIf ListView_Menu.Items(1).Selected Then 'Prijemka
            ret = Log_In()
            If ret.Result = False Then
                Exit Sub
            End If

            frm_BusinessPartner_ReceiveNote = New frm_BusinessPartner_ReceiveNote
            frm_BusinessPartner_ReceiveNote.ShowDialog()
            frm_BusinessPartner_ReceiveNote.Dispose()
        ElseIf ListView_Menu.Items(0).Selected Then 'Inventar
            ret = Log_In()
            If ret.Result = False Then
                Exit Sub
            End If

            Dim frm_Invetory As New frm_Inventory
            frm_Invetory.ShowDialog()
            frm_Invetory.Dispose()
        ElseIf ListView_Menu.Items(4).Selected Then 'VP
            ret = Log_In()
            If ret.Result = False Then
                Exit Sub
            End If

            frm_BusinessPartner_ReleaseNote = New frm_BusinessPartner_ReleaseNote
            frm_BusinessPartner_ReleaseNote.ShowDialog()
            frm_BusinessPartner_ReleaseNote.Dispose()
        ElseIf ListView_Menu.Items(5).Selected Then
            ret = Log_In()
            If ret.Result = False Then
                Exit Sub
            End If

            Dim frm_Stock As New frm_Stockout
            frm_Stock.ShowDialog()
            frm_Stock.Dispose()
        End If
        ' Without this exit, the normal path would fall through into the ErrMenu message.
        Exit Sub
ErrMenu:
        MsgBox(Err.Description, vbOKOnly + vbCritical, "OBERON PDA")
    End Sub

    Private Sub btn_close_Click_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        ' The handler is attached after InitializeComponent, so connection events arriving later
        ' find the form's controls already built.
        AddHandler pb_AppEngine.ev_WebServiceConnection, AddressOf eh_WebServiceConnection
    End Sub
End Class
