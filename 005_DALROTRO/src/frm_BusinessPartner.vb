' Lets the user look up a business partner by name and then go on to enter items for that partner.
' The constructor subscribes to the engine's found and not-found events. The search button calls
' the engine's filter search, and the results come back through those events: the found handler
' fills the four text boxes and stores the partner in DocumentItems. The menu item that opens
' frm_Items first copies the boxes into DocumentItems, and closing the form unsubscribes the
' handlers.
Imports SolraVo.Basic.General
Imports SolraVo.Basic.Exceptions.mod_Exceptions
Imports SolraVo.Basic.General.mod_General

Public Class frm_BusinessPartner
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Carries the partner for the life of the form. Load shows it, the found handler replaces it,
    ''' Closing and MenuItem2 write the boxes into it, and frm_Items receives it.
    ''' </summary>
    Private DocumentItems As New OrderReceived_Collection

    ''' <summary>
    ''' Detaching here undoes the subscriptions made in New, so the engine stops calling into a
    ''' closed form.
    ''' </summary>
    Private Sub frm_BusinessPartner_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        On Error Resume Next
        '
        ' Vypnem obsluhu udalosti
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf eh_OBERONSaleEngine_ev_BusinessPartnerFound
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf eh_OBERONSaleEngine_ev_BusinessPartnerNotFound
        '
        ' Ulozim hodnotu aj do premennej
        If txtbox_Name.Text <> String.Empty Then DocumentItems.BusinessPartner.Name = txtbox_Name.Text.ToString
        If txtbox_City.Text <> String.Empty Then DocumentItems.BusinessPartner.Obec = txtbox_City.Text.ToString
        If txtbox_ICO.Text <> String.Empty Then DocumentItems.BusinessPartner.ICO = txtbox_ICO.Text.ToString
        If txtbox_PSC.Text <> String.Empty Then DocumentItems.BusinessPartner.Psc = txtbox_PSC.Text.ToString
    End Sub


    Private Sub frm_BusinessPartner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        '
        ' Ak uz bol nekedy vyhladany obchodny partner, tak ho zobrazim
        If DocumentItems.BusinessPartner.Name <> String.Empty Then
            txtbox_Name.Text = DocumentItems.BusinessPartner.Name
            txtbox_City.Text = DocumentItems.BusinessPartner.Obec
            txtbox_PSC.Text = DocumentItems.BusinessPartner.Psc
            txtbox_ICO.Text = DocumentItems.BusinessPartner.ICO
        End If
        '
        ' Klavesnica
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show Then
            ' When the keyboard is configured, ISP is switched on if it is off. In both branches
            ' the name box is focused and selected again just below.
            If ISP.Enabled = True Then
                txtbox_Name.Focus()
                txtbox_Name.SelectAll()
            Else
                ISP.Enabled = True
                txtbox_Name.SelectAll()
            End If

        End If
        '
        ' Zameriam sa na vyhladavanie
        txtbox_Name.Focus()
        txtbox_Name.SelectAll()
    End Sub


    ''' <summary>
    ''' Obchodny partner nebol najdeny
    ''' </summary>
    ''' <param name="u_Value"></param>
    ''' <remarks></remarks>
    Private Sub eh_OBERONSaleEngine_ev_BusinessPartnerNotFound(ByVal u_Value As String)
        On Error Resume Next
        '
        MsgBox("Obchodný partner s názvom " & "'" & u_Value & "' sa nenašiel.", MsgBoxStyle.Critical, "OBERON PDA")
        txtbox_Name.Focus()
        txtbox_Name.SelectAll()
    End Sub

    ''' <summary>
    ''' Obchodny partner bol najdeny
    ''' </summary>
    ''' <param name="u_BusinessPartner">nasjdeny obchodny partner</param>
    ''' <remarks></remarks>
    Private Sub eh_OBERONSaleEngine_ev_BusinessPartnerFound(ByVal u_BusinessPartner As OBERONSaleEngine.BusinessPartner)
        On Error Resume Next
        '
        ' Zobrazenie parametrov zakaznika
        txtbox_Name.Text = u_BusinessPartner.Name
        txtbox_City.Text = u_BusinessPartner.Obec
        txtbox_ICO.Text = u_BusinessPartner.ICO
        txtbox_PSC.Text = u_BusinessPartner.Psc
        '
        ' Ulozenie v kolekcii
        DocumentItems.BusinessPartner = u_BusinessPartner
    End Sub


    Public Sub New()
        '
        ' Tento hovor je vyzadovany Windows Form Designerom.
        '
        InitializeComponent()
        '
        ' Pridam obsluhu udalosti
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf eh_OBERONSaleEngine_ev_BusinessPartnerFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf eh_OBERONSaleEngine_ev_BusinessPartnerFound
        '
        ' Pridam obsluhu udalosti
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf eh_OBERONSaleEngine_ev_BusinessPartnerNotFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf eh_OBERONSaleEngine_ev_BusinessPartnerNotFound
        '
    End Sub

    ''' <summary>
    ''' Enter starts a search only while the name box has focus. Nothing is passed because the click
    ''' handler never reads sender or e.
    ''' </summary>
    Private Sub frm_BusinessPartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        '
        If e.KeyCode = APP_KEYCODE_ENTER Then
            '
            ' Vyhladam obchodneho partnera
            If txtbox_Name.Focused Then btn_FindBusinessPartner_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error Resume Next
        '
        ' Ulozim zadane hodnoty do kolekcie
        DocumentItems.BusinessPartner.Name = txtbox_Name.Text
        DocumentItems.BusinessPartner.Obec = txtbox_City.Text
        DocumentItems.BusinessPartner.ICO = txtbox_ICO.Text
        DocumentItems.BusinessPartner.Psc = txtbox_PSC.Text
        '
        Dim l_Item As New frm_Items(DocumentItems)
        '
        ' obnovim obsah v textboxoch
        Cursor.Current = Cursors.Default
        ' The boxes are reset to defaults before the modal dialog opens, so the form is ready for
        ' the next customer when it closes. DocumentItems still holds the values saved above.
        txtbox_City.Text = "Bratislava"
        txtbox_ICO.Text = ""
        txtbox_Name.Text = "Zákazník"
        txtbox_PSC.Text = ""
        txtbox_Name.SelectAll()
        '
        ' Zobrazim modalny dialog
        l_Item.ShowDialog()
        '
        ' Uvolnim objekt
        l_Item.Dispose()
        l_Item = Nothing
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Closing the form runs the Closing handler, which unsubscribes the events and saves the
        ' non-empty boxes.
        Me.Close()
    End Sub

    Private Sub btn_FindBusinessPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FindBusinessPartner.Click
        On Error Resume Next
        '
        Dim l_Result As ZalvonoException
        '
        If txtbox_Name.Text.Length >= 3 Then
            '
            ' Kurzor
            Cursor.Current = Cursors.WaitCursor
            ' 
            ' Vyhladam
            btn_FindBusinessPartner.Enabled = False
            l_Result = MAIN.pb_AppEngine.OBERONSaleEngine.Find_BusinessPartners_ByFilter(txtbox_Name.Text)
            ' 
            If l_Result.Result = True Then btn_FindBusinessPartner.Enabled = True
        Else
            ' Nie je zadany ani 3 znaky
            MsgBox("Názov obchodného partnera musí obsahovať aspon 3 znaky.", MsgBoxStyle.Information, "Obchodný partner")
            btn_FindBusinessPartner.Enabled = True
        End If
        '
        ' Kurzor 
        btn_FindBusinessPartner.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
End Class
