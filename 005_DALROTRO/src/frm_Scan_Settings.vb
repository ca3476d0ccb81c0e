' Edits the application's stored settings: price level, input options, web service address and
' login, XML communication profile, branch, stock, movement document type, company details and
' hardware key codes. Load copies the shared configuration object under MAIN.pb_AppEngine into the
' controls, and the Closing handler copies the controls back and calls Save, so most edits take
' effect only when the form closes. The stock and movement type choices are the exception, because
' their TextChanged handlers write into the configuration at once. Drop-down lists start with only
' the stored value and are refilled from the web service each time they gain focus. Several
' handlers set the Url of the shared service object before calling it, so what they reach depends
' on the last URL set.
#Region " Imports "
Imports DALROTRO.OBERON_WebService
Imports SolraVo.Basic.Exceptions.mod_Exceptions
#End Region

Public Class frm_Scan_Settings

#Region " Private variables "
    Private WithEvents lc_StockCardInventoryService As New OBERONService(5000)
#End Region

#Region " Form events "
    ''' <summary>
    ''' Runs on every way of closing the form, including each close button, and is the single place
    ''' where the control values are committed to the configuration and persisted.
    ''' </summary>
    Private Sub frm_Scan_Settings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' With On Error Resume Next, a statement that raises is skipped and the next one runs, so
        ' one failing setting does not stop the rest from being written or Save from being called.
        On Error Resume Next

        ' The four radio buttons map to price levels 1 to 4, and level 1 is the fallback when none
        ' is checked; for example, a stored level of 7 leaves every radio unchecked in Load, so
        ' closing writes 1.
        If Me.RadioButton1.Checked = True Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 1
        ElseIf Me.RadioButton2.Checked = True Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 2
        ElseIf Me.RadioButton3.Checked = True Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 3
        ElseIf Me.RadioButton4.Checked = True Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 4
        Else
            MAIN.pb_AppEngine.AppConfiguration.Communication.Price_Level = 1
        End If

        If chk_AskAmount.Checked = True Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.EnterAmountManually = True
        ElseIf chk_AskAmount.Checked = False Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.EnterAmountManually = False
        End If

        If chk_KeyBoard_Show.Checked = True Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True
        ElseIf chk_KeyBoard_Show.Checked = False Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = False
        End If

        'Webservice_URL
        If Me.txt_WebserviceUrl.Text IsNot String.Empty Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL = txt_WebserviceUrl.Text.ToString
        End If

        'Webservice_XMLCommunication
        If Me.cmb_XMLCommunication.SelectedItem.ToString <> String.Empty Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_XMLCommunication = Me.cmb_XMLCommunication.SelectedItem.ToString
        End If

        'CompanyBranch
        If Me.cmb_branches.SelectedItem.ToString <> String.Empty Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.CompanyBranch = Me.cmb_branches.SelectedItem.ToString
        End If

        'MovementDocument_Type_Name
        MAIN.pb_AppEngine.AppConfiguration.Company.MovementDocument_Type_Name = Me.cmb_MovementDocumentType.SelectedItem.ToString

        'OrdersShowText
        If Me.cmb_OrdersDate.SelectedItem.ToString <> String.Empty Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.OrdersShowText = Me.cmb_OrdersDate.SelectedItem.ToString
        End If

        'ShowCompletedOrders
        If Me.chk_ShowCompletedOrders.Checked = False Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCompletedOrders = False
        Else
            MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCompletedOrders = True
        End If

        'ShowCRCode
        If Me.chk_ShowCRCode.Checked = False Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCRCode = False
        Else
            MAIN.pb_AppEngine.AppConfiguration.Communication.ShowCRCode = True
        End If

        'Company
        With MAIN.pb_AppEngine.AppConfiguration.Company
            .Name = Me.txtbox_Name.Text.ToString
            .Street = Me.txtbox_Ulica.Text.ToString
            .PostalCode = Me.txtbox_psc.Text.ToString
            .City = Me.txtbox_obec.Text.ToString
            .Region = Me.txtbox_stat.Text.ToString
            .IdentificationNumber = Me.txtbox_ICO.Text.ToString
            .IdentificationNumber_Tax = Me.txtbox_DIC.Text.ToString
            .IdentificationNumber_VAT = Me.txtbox_ICDPH.Text.ToString
        End With

        ' The key code labels are filled in Load and changed only by the key binding dialogs; the
        ' global codes are reassigned only when a label differs from them.
        If Me.lbl_KeyCode_Enter.Text <> APP_KEYCODE_ENTER Then APP_KEYCODE_ENTER = Me.lbl_KeyCode_Enter.Text
        If Me.lbl_KeyCode_ESC.Text <> APP_KEYCODE_ESC Then APP_KEYCODE_ESC = Me.lbl_KeyCode_ESC.Text
        If Me.lbl_KeyCode_CallUp.Text <> APP_KEYCODE_CALLUP Then APP_KEYCODE_CALLUP = Me.lbl_KeyCode_CallUp.Text

        ' Persists everything assigned above, and also whatever the TextChanged handlers, the
        ' login and the connection test put into the configuration while the form was open.
        MAIN.pb_AppEngine.AppConfiguration.Save()
    End Sub
    ''' <summary>
    ''' Fills the controls from the configuration; combo boxes are not loaded from the service here,
    ''' which keeps opening the form free of network calls.
    ''' </summary>
    Private Sub frm_Scan_Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.BackColor = System.Drawing.Color.White

        With MAIN.pb_AppEngine.AppConfiguration.Communication

            ' Only levels 1 to 4 check a radio button, so any other stored level shows with none
            ' checked.
            If .Price_Level = 1 Then
                Me.RadioButton1.Checked = True
            ElseIf .Price_Level = 2 Then
                Me.RadioButton2.Checked = True
            ElseIf .Price_Level = 3 Then
                Me.RadioButton3.Checked = True
            ElseIf .Price_Level = 4 Then
                Me.RadioButton4.Checked = True
            End If

            If .EnterAmountManually = True Then
                Me.chk_AskAmount.Checked = True
            ElseIf .EnterAmountManually = False Then
                Me.chk_AskAmount.Checked = False
            End If

            If .Keyboard_show = True Then
                Me.chk_KeyBoard_Show.Checked = True
            ElseIf .Keyboard_show = False Then
                Me.chk_KeyBoard_Show.Checked = False
            End If

            'Webservice_URL
            If .Webservice_URL = String.Empty Then
                ' A default address is shown when none is stored, so the field is never empty on
                ' first use.
                Me.txt_WebserviceUrl.Text = "http://192.168.16.100:21001/data"
            Else
                Me.txt_WebserviceUrl.Text = .Webservice_URL.ToString
            End If

            'Webservice_XMLCommunication
            If Not String.IsNullOrEmpty(.Webservice_XMLCommunication) Then
                ' The stored value becomes the only item so that it shows as selected; the full
                ' list arrives only when the combo gains focus. The orders date combo that follows
                ' keeps its own items, and setting SelectedItem to a value not among them leaves
                ' the selection unchanged.
                Me.cmb_XMLCommunication.Items.Add(.Webservice_XMLCommunication)
                Me.cmb_XMLCommunication.SelectedItem = .Webservice_XMLCommunication
            End If

            'CompanyBranch
            If Not String.IsNullOrEmpty(.CompanyBranch) Then
                Me.cmb_branches.Items.Add(.CompanyBranch)
                Me.cmb_branches.SelectedItem = .CompanyBranch
            End If

            'OrdersShowText
            If .OrdersShowText IsNot String.Empty Then Me.cmb_OrdersDate.SelectedItem = .OrdersShowText

            'ShowCompletedOrders
            If .ShowCompletedOrders = False Then
                Me.chk_ShowCompletedOrders.Checked = False
            Else
                Me.chk_ShowCompletedOrders.Checked = True
            End If

            'ShowCRCode
            If .ShowCRCode = False Then
                Me.chk_ShowCRCode.Checked = False
            Else
                Me.chk_ShowCRCode.Checked = True
            End If

            'Webservice_Stock
            Me.Cmb_StockList.Items.Add(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock)
            ' The stored stock is added as the only item and selected, so it stays selected until
            ' the list is refilled on focus.
            Me.Cmb_StockList.SelectedItem = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock

            'MovementDocument_Type_Name
            Me.cmb_MovementDocumentType.Items.Add(MAIN.pb_AppEngine.AppConfiguration.Company.MovementDocument_Type_Name)
            Me.cmb_MovementDocumentType.SelectedItem = MAIN.pb_AppEngine.AppConfiguration.Company.MovementDocument_Type_Name

            'Webservice_LoginName
            Me.txt_UserName.Text = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName

            'Webservice_LoginPassword
            Me.txt_UserPassword.Text = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword
        End With

        With MAIN.pb_AppEngine.AppConfiguration.Company
            'Company
            Me.txtbox_Name.Text = .Name
            Me.txtbox_obec.Text = .City
            Me.txtbox_Ulica.Text = .Street
            Me.txtbox_psc.Text = .PostalCode
            Me.txtbox_stat.Text = .Region
            Me.txtbox_ICO.Text = .IdentificationNumber
            Me.txtbox_DIC.Text = .IdentificationNumber_Tax
            Me.txtbox_ICDPH.Text = .IdentificationNumber_VAT
        End With

        ' The labels hold the current key codes and act as the working copy that the key binding
        ' dialogs edit before Closing commits them.
        Me.lbl_KeyCode_CallUp.Text = APP_KEYCODE_CALLUP
        Me.lbl_KeyCode_Enter.Text = APP_KEYCODE_ENTER
        Me.lbl_KeyCode_ESC.Text = APP_KEYCODE_ESC
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub btn_close_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
#End Region

#Region " Public methods "
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region " Private methods "

    ' # Front Side settings
    Private Sub fro_txt_WebserviceUrl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_WebserviceUrl.Validating
        ' Normalises the typed URL when the box is validated, so the test and login buttons see a
        ' complete address.
        On Error Resume Next
        If Not (Me.txt_WebserviceUrl.Text.StartsWith("http://") OrElse Me.txt_WebserviceUrl.Text.StartsWith("https://")) Then Me.txt_WebserviceUrl.Text = "http://" + Me.txt_WebserviceUrl.Text
        If Not Me.txt_WebserviceUrl.Text.EndsWith("/data") Then Me.txt_WebserviceUrl.Text = Me.txt_WebserviceUrl.Text + "/data"
    End Sub
    ''' <summary>
    ''' Checks the typed URL by asking the service for its version, and stores the URL in the
    ''' configuration only when an answer comes back.
    ''' </summary>
    Private Sub btn_TestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_TestConnection.Click
        On Error Resume Next
        ' The timeout and URL are set on the shared service object, so they stay in effect for
        ' every later call that uses it.
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Timeout = 3000
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = Me.txt_WebserviceUrl.Text
        Dim lc_versioninfo As OBERON_WebService.VersionInfo = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.GetVersion

        ' A call that raises is skipped, which leaves the version info Nothing and leads to the
        ' failure message.
        If Not lc_versioninfo Is Nothing Then
            MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL = Me.txt_WebserviceUrl.Text.ToString
            MsgBox("Pripojenie na webovú službu bolo úspešné." + vbNewLine + "Verzia OBERON-u: " + lc_versioninfo.OBERONVersion, MsgBoxStyle.Information, "OBERON PDA")
        Else
            MsgBox("Pri pripojení sa vyskytol problém, webová služba nie je dostupná.", MsgBoxStyle.Critical, "OBERON PDA")
        End If

    End Sub
    ''' <summary>
    ''' Applies the same two normalisation steps as the Validating handler.
    ''' </summary>
    Private Sub fro_txt_WebserviceUrl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If Not (Me.txt_WebserviceUrl.Text.StartsWith("http://") OrElse Me.txt_WebserviceUrl.Text.StartsWith("https://")) Then Me.txt_WebserviceUrl.Text = "http://" + Me.txt_WebserviceUrl.Text
        If Not Me.txt_WebserviceUrl.Text.EndsWith("/data") Then Me.txt_WebserviceUrl.Text = Me.txt_WebserviceUrl.Text + "/data"
    End Sub

    ' # XMLCommunication
    Private Sub cmb_XMLCommunication_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_XMLCommunication.GotFocus
        ' Queries the available XML communication profiles each time the combo gains focus, so the
        ' list always reflects the server.
        On Error Resume Next
        Cursor.Current = Cursors.WaitCursor

        Dim lc_Exception As ZalvonoException = Nothing
        Dim lc_Result As OBERON_WebService.ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q = Nothing

        ' The result is returned through the ByRef argument, and the returned exception object
        ' carries the success flag and a message.
        lc_Exception = MAIN.pb_AppEngine.OBERONSaleEngine.prp_CommonFunctions.Get_XMLCommunication(lc_Result)

        If Not lc_Exception.Result Then
            MsgBox(lc_Exception.Description, MsgBoxStyle.Information, "XML komunikácia")
            Me.Focus()
        Else
            ' Clearing the items also clears the selection, so if the user leaves without
            ' choosing, Closing keeps the stored profile.
            Me.cmb_XMLCommunication.Items.Clear()
            Dim i As Integer
            For i = 0 To lc_Result.data.Length - 1
                Me.cmb_XMLCommunication.Items.Add(lc_Result.data(i).Name)
            Next

        End If

        Cursor.Current = Cursors.Default
    End Sub


    ' # Company
    Private Sub btn_FillCompanyData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_FillCompanyData.Click
        ' Fetches company details from the service into the text boxes; they reach the
        ' configuration only when the form closes.
        On Error Resume Next
        Cursor.Current = Cursors.WaitCursor
        ' The button is disabled during the call to stop repeated requests and is re-enabled
        ' afterwards on both paths.
        Me.btn_FillCompanyData.Enabled = False

        Dim lc_Exception As ZalvonoException = Nothing
        Dim lc_value As OBERON_WebService.ResultValueOfCompanyInfoWzKyX03Q = Nothing

        lc_Exception = MAIN.pb_AppEngine.OBERONSaleEngine.Common_Functions.Get_CompanyInfo(lc_value)

        If Not lc_Exception.Result Then
            MsgBox(lc_Exception.Description, MsgBoxStyle.Information, "Údaje firmy")
            Me.Focus()
        Else
            With lc_value.data
                Me.txtbox_Name.Text = .Name.ToString
                Me.txtbox_Ulica.Text = .Address_Street.ToString
                Me.txtbox_obec.Text = .Address_City.ToString
                Me.txtbox_psc.Text = .Address_PostalCode.ToString
                Me.txtbox_ICO.Text = .IdentificationNumber.ToString
                Me.txtbox_DIC.Text = .IdentificationNumber_TAX.ToString
                Me.txtbox_ICDPH.Text = .IdentificationNumber_VAT.ToString
                ' The country from the service is shown in the state box, which Closing stores as
                ' Region.
                Me.txtbox_stat.Text = .Address_Country.ToString
                ' Price rounding has no control on this form, so it is written straight into the
                ' configuration.
                MAIN.pb_AppEngine.AppConfiguration.Company.PriceRounding_WithVAT = lc_value.data.Price_Rounding_WithVAT
            End With

        End If

        Me.btn_FillCompanyData.Enabled = True

        Cursor.Current = Cursors.Default
    End Sub

    ' # Communication
    Private Sub Cmb_StockList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_StockList.GotFocus
        ' Loads the stock list, but first logs in again, because the list request needs an
        ' authenticated session on the shared service.
        On Error Resume Next
        Cursor.Current = Cursors.WaitCursor

        ' Uses the stored URL and stored credentials rather than the text boxes, so a URL or login
        ' typed but not yet tested or confirmed has no effect here.
        MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL

        Dim lc_StockCardInventoryService_Result As OBERON_WebService.ResultValueOfstring = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName, MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword)

        ' A missing result or a false flag counts as a failed login; focus is moved to a label
        ' before the message, away from the combo.
        If lc_StockCardInventoryService_Result Is Nothing OrElse lc_StockCardInventoryService_Result.result = False Then
            Me.Label4.Focus()
            MsgBox("Chyba pri pripojení k webovej službe. ", MsgBoxStyle.Information, "Zoznam skladov")

        Else
            Dim lc_Exception As ZalvonoException
            lc_Exception = Nothing

            Dim lc_value As OBERON_WebService.ResultValueOfArrayOfStockOrStockGroupWzKyX03Q = Nothing
            lc_Exception = MAIN.pb_AppEngine.OBERONSaleEngine.Common_Functions.Get_Stock_List(lc_value)

            If Not lc_Exception.Result Then
                Me.Focus()
                MsgBox(lc_Exception.Description, MsgBoxStyle.Critical, "Zoznam skladov")
            Else
                ' Items are cleared and refilled with stock names; the previous selection is
                ' dropped until the user picks again.
                Me.Cmb_StockList.Items.Clear()
                Dim i As Integer
                For i = 0 To lc_value.data.Length - 1
                    Me.Cmb_StockList.Items.Add(lc_value.data(i).Name)
                Next
            End If

        End If

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Refills the branch list from the service on each focus.
    ''' </summary>
    Private Sub cmb_branches_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_branches.GotFocus
        On Error Resume Next
        Cursor.Current = Cursors.WaitCursor

        Dim lc_Exception As ZalvonoException = Nothing
        Dim lc_value As OBERON_WebService.ResultValueOfArrayOfCompanyBranchWzKyX03Q = Nothing

        lc_Exception = MAIN.pb_AppEngine.OBERONSaleEngine.prp_CommonFunctions.Get_CompanyBranches(lc_value)

        If Not lc_Exception.Result Then
            MsgBox(lc_Exception.Description, MsgBoxStyle.Critical, "Prevádzky")
        Else
            Me.cmb_branches.Items.Clear()
            Dim i As Integer
            For i = 0 To lc_value.data.Length - 1
                Me.cmb_branches.Items.Add(lc_value.data(i).BranchName)
            Next

            ' An extra entry meaning all branches is appended after the server's branches, so it
            ' is always the last item.
            Me.cmb_branches.Items.Add("Všetky")

        End If


        Cursor.Current = Cursors.Default
    End Sub
    Private Sub Cmb_StockList_TextChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_StockList.TextChanged
        On Error Resume Next
        ' The chosen stock goes into the configuration at once instead of waiting for Closing;
        ' when nothing is selected the ToString raises and is skipped.
        MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_Stock = Me.Cmb_StockList.SelectedItem.ToString
    End Sub

    ' # Order
    Private Sub cmb_MovementDocumentType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_MovementDocumentType.GotFocus
        ' Loads the document types for outgoing stock movements each time the combo gains focus.
        On Error Resume Next
        Cursor.Current = Cursors.WaitCursor

        Dim lc_Exception As ZalvonoException = Nothing

        'Vytvorenie konfiguracie
        Dim lc_Args As OBERON_WebService.MovementDocument_Types_Args = Nothing
        lc_Args = New OBERON_WebService.MovementDocument_Types_Args

        ' The Specified flag must be true for the serializer to send MovementType; otherwise the
        ' enum value would be left out of the request.
        lc_Args.MovementTypeSpecified = True
        lc_Args.MovementType = OBERON_WebService.MovementDocument_Types_Argsenm_MovementTypes.Outcoming

        Dim lc_Result As OBERON_WebService.MovementDocument_TypeData = Nothing
        lc_Result = New OBERON_WebService.MovementDocument_TypeData

        'Ziskanie zoznamu druhov dokladov
        lc_Exception = MAIN.pb_AppEngine.OBERONSaleEngine.prp_CommonFunctions.Get_MovementDocument_Types_List(lc_Args, lc_Result)

        ' On success the combo is cleared and filled with type names; on failure the previous
        ' items and selection stay.
        If Not lc_Exception.Result Then
            MsgBox(lc_Exception.Description, MsgBoxStyle.Critical, "Druh skladového pohybu")
        Else
            Me.cmb_MovementDocumentType.Items.Clear()
            Dim i As Integer
            For i = 0 To lc_Result.Items.Length - 1
                Me.cmb_MovementDocumentType.Items.Add(lc_Result.Items(i).Name)
            Next
        End If

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Like the stock handler, this writes the chosen type into the configuration immediately.
    ''' </summary>
    Private Sub cmb_MovementDocumentType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_MovementDocumentType.TextChanged
        On Error Resume Next
        MAIN.pb_AppEngine.AppConfiguration.Company.MovementDocument_Type_Name = cmb_MovementDocumentType.SelectedItem.ToString
    End Sub

    ''' <summary>
    ''' Closing the form runs the Closing handler, so every close button also saves the settings.
    ''' </summary>
    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub btn_close_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ' # Communication
    Private Sub btn_LogIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LogIn.Click
        ' Logs in with the typed credentials and stores them only after the service accepts them.
        On Error Resume Next
        ' The check reads the stored URL, which is set only by a successful connection test; the
        ' login itself goes to the URL in the text box.
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_URL = String.Empty Then
            MsgBox("Je potrebné nastaviť adresu webovej služby, napr. http://192.168.16.100:21001/data.", MsgBoxStyle.Information, "OBERON PDA")
            Exit Sub
        Else
            MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.Url = Me.txt_WebserviceUrl.Text

            Dim lc_StockCardInventoryService_Result As OBERON_WebService.ResultValueOfstring = MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService.LoginUser(Me.txt_UserName.Text.ToString, Me.txt_UserPassword.Text.ToString)

            ' A missing result or a false flag is a failure; the service's own description is
            ' shown when it has one, otherwise a generic message.
            If lc_StockCardInventoryService_Result Is Nothing OrElse lc_StockCardInventoryService_Result.result = False Then
                If lc_StockCardInventoryService_Result Is Nothing OrElse lc_StockCardInventoryService_Result.description = String.Empty Then
                    MsgBox("Nepodarilo sa pripojiť k webovej službe.", MsgBoxStyle.Critical, "OBERON PDA")
                Else
                    MsgBox(lc_StockCardInventoryService_Result.description, MsgBoxStyle.Critical, "OBERON PDA")
                End If
            Else
                MsgBox("Prihlásenie prebehlo úspešne.", MsgBoxStyle.Information, "OBERON PDA")
                ' Stored credentials are reused later by the stock list handler for its own login.
                MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginName = Me.txt_UserName.Text.ToString
                MAIN.pb_AppEngine.AppConfiguration.Communication.Webservice_LoginPassword = Me.txt_UserPassword.Text.ToString
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Each of these buttons only closes the form, which commits the settings through the Closing
    ''' handler.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub txt_UserName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_UserName.GotFocus
        ' The on-screen input panel is shown while a credential box has focus, and only when the
        ' keyboard option is on.
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txt_UserName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_UserName.LostFocus
        ' The matching LostFocus hides the panel again under the same condition.
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then Me.InputPanel1.Enabled = False
    End Sub

    Private Sub txt_UserPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_UserPassword.GotFocus
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then Me.InputPanel1.Enabled = True
    End Sub

    Private Sub txt_UserPassword_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_UserPassword.LostFocus
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then Me.InputPanel1.Enabled = False
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the key binding dialog for the Enter key and copies the captured code into the label
    ''' on OK.
    ''' </summary>
    Private Sub btn_SetEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetEnter.Click
        On Error Resume Next
        Dim lc_dialogResult As Windows.Forms.DialogResult = Windows.Forms.DialogResult.None

        Using lc_Form As New frm_SetKeyBindings("Enter")
        lc_dialogResult = lc_Form.ShowDialog()

        ' Retry leaves without changes, and any other result also changes nothing; leaving the
        ' Using block by Exit Sub still disposes the dialog.
        If lc_dialogResult = Windows.Forms.DialogResult.OK Then
            Me.lbl_KeyCode_Enter.Text = lc_Form.lbl_KeyCode.Text
        ElseIf lc_dialogResult = Windows.Forms.DialogResult.Retry Then
            Exit Sub
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Same flow as the Enter binding, for the Escape key label.
    ''' </summary>
    Private Sub btn_SetESC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetESC.Click
        On Error Resume Next
        Dim lc_dialogResult As Windows.Forms.DialogResult = Windows.Forms.DialogResult.None

        Using lc_Form As New frm_SetKeyBindings("ESC")
        lc_dialogResult = lc_Form.ShowDialog()

        If lc_dialogResult = Windows.Forms.DialogResult.OK Then
            Me.lbl_KeyCode_ESC.Text = lc_Form.lbl_KeyCode.Text
        ElseIf lc_dialogResult = Windows.Forms.DialogResult.Retry Then
            Exit Sub
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Same flow again, for the call-up key; the caption passed to the dialog is its displayed
    ''' name.
    ''' </summary>
    Private Sub btn_SetCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SetCall.Click
        On Error Resume Next
        Dim lc_dialogResult As Windows.Forms.DialogResult = Windows.Forms.DialogResult.None

        Using lc_Form As New frm_SetKeyBindings("Zodvihnúť hovor")
        lc_dialogResult = lc_Form.ShowDialog()

        If lc_dialogResult = Windows.Forms.DialogResult.OK Then
            Me.lbl_KeyCode_CallUp.Text = lc_Form.lbl_KeyCode.Text
        ElseIf lc_dialogResult = Windows.Forms.DialogResult.Retry Then
            Exit Sub
        End If
        End Using
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
