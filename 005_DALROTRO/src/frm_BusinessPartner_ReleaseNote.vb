' Edits the business partner attached to a release note: it shows the partner's name, city, ICO
' and PSC, looks partners up by name through the sale engine, and copies typed values back onto
' the note. Lookup results do not come back from the search call. They arrive through the engine's
' found and not-found events, which the constructor subscribes to and Closing unsubscribes from.
' The same ReleaseNote instance is handed to the items dialog, so partner data must be copied from
' the boxes before that dialog opens.
Option Strict On
Option Explicit On 
Imports System.ComponentModel
Imports SolraVo.Basic.Exceptions

Public Class frm_BusinessPartner_ReleaseNote
    ''' <summary>
    ''' Created with the form and shared with frm_ReleaseNote_Items; a found partner replaces its
    ''' BusinessPartner object wholesale.
    ''' </summary>
    Private cls_ReleaseNote As New ReleaseNote

    Private Sub frm_BusinessPartner_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        On Error Resume Next
        ' Unsubscribing on close stops the engine from keeping a reference to this form and
        ' calling its handlers after the form is gone.
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf Me.eh_OBERONSaleEngine_ev_BusinessPartnerFound
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf Me.eh_OBERONSaleEngine_ev_BusinessPartnerNotFound

        Set_BusinessPartner_FromTextBoxes()

    End Sub

    ''' <summary>
    ''' Only non-empty boxes overwrite, so clearing a box keeps the previous value. Under On Error
    ''' Resume Next, a failing assignment is skipped silently.
    ''' </summary>
    Private Sub Set_BusinessPartner_FromTextBoxes()
        On Error Resume Next
        If txtbox_Name.Text <> String.Empty Then
            cls_ReleaseNote.BusinessPartner.Name = txtbox_Name.Text.ToString
        End If
        If txtbox_City.Text <> String.Empty Then
            cls_ReleaseNote.BusinessPartner.Obec = txtbox_City.Text.ToString
        End If
        If txtbox_ICO.Text <> String.Empty Then
            cls_ReleaseNote.BusinessPartner.ICO = txtbox_ICO.Text.ToString
        End If
        If txtbox_PSC.Text <> String.Empty Then
            cls_ReleaseNote.BusinessPartner.Psc = txtbox_PSC.Text.ToString
        End If

    End Sub

    Private Sub frm_BusinessPartner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' A non-empty name is taken as the sign that a partner is present; otherwise all four
        ' boxes keep their designer values.
        If cls_ReleaseNote.BusinessPartner.Name <> String.Empty Then
            txtbox_Name.Text = cls_ReleaseNote.BusinessPartner.Name
            txtbox_City.Text = cls_ReleaseNote.BusinessPartner.Obec
            txtbox_PSC.Text = cls_ReleaseNote.BusinessPartner.Psc
            txtbox_ICO.Text = cls_ReleaseNote.BusinessPartner.ICO
        End If

        ' When the configuration asks for the keyboard, ISP is enabled if it is not already, and
        ' the name box gets focus with its text selected.
        If MAIN.pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then
            If ISP.Enabled = True Then
                txtbox_Name.Focus()
                txtbox_Name.SelectAll()
            Else
                ISP.Enabled = True
                txtbox_Name.Focus()
                txtbox_Name.SelectAll()
            End If
        End If
    End Sub

    Private Sub eh_OBERONSaleEngine_ev_BusinessPartnerNotFound(ByVal u_Value As String)
        On Error Resume Next
        ' The searched filter text is echoed in the message, and focus returns to the name box for
        ' another try.
        MsgBox("Obchodný partner s názvom '" & u_Value & "' sa nenašiel.", MsgBoxStyle.Critical, "OBERON PDA")
        txtbox_Name.Focus()
        txtbox_Name.SelectAll()
    End Sub

    Private Sub eh_OBERONSaleEngine_ev_BusinessPartnerFound(ByVal u_BusinessPartner As OBERONSaleEngine.BusinessPartner)
        On Error Resume Next
        txtbox_Name.Text = u_BusinessPartner.Name
        txtbox_City.Text = u_BusinessPartner.Obec
        txtbox_ICO.Text = u_BusinessPartner.ICO
        txtbox_PSC.Text = u_BusinessPartner.Psc

        ' The form's note now holds the engine's partner object itself, not the box values.
        cls_ReleaseNote.BusinessPartner = u_BusinessPartner
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        'inicializacia eventov
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf Me.eh_OBERONSaleEngine_ev_BusinessPartnerFound
        ' Removing before adding ensures this instance's handler is attached at most once per
        ' event.
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf Me.eh_OBERONSaleEngine_ev_BusinessPartnerFound
        RemoveHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf Me.eh_OBERONSaleEngine_ev_BusinessPartnerNotFound
        AddHandler MAIN.pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf Me.eh_OBERONSaleEngine_ev_BusinessPartnerNotFound
    End Sub

    Private Sub frm_BusinessPartner_ReleaseNote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Enter in the name box runs the same search as the button; the handler ignores its
        ' arguments, so Nothing is passed.
        If e.KeyCode = MAIN.APP_KEYCODE_ENTER Then
            If txtbox_Name.Focused = True Then
                btn_FindBusinessPartner_Click(Nothing, Nothing)
            End If
        End If
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        On Error Resume Next
        Dim frm As New frm_ReleaseNote_Items(cls_ReleaseNote)

        Cursor.Current = Cursors.Default
        ' Typed values are pushed onto the note before the dialog reads it.
        Set_BusinessPartner_FromTextBoxes()

        frm.ShowDialog()
        ' Only the boxes are reset to the default customer after the dialog; the partner on
        ' cls_ReleaseNote keeps whatever it held.
        txtbox_City.Text = "Bratislava"
        txtbox_ICO.Text = ""
        txtbox_Name.Text = "Zákazník"
        txtbox_PSC.Text = ""
        txtbox_Name.SelectAll()
        frm.Dispose()
        frm = Nothing
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Me.Close()
    End Sub

    Private Sub btn_FindBusinessPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FindBusinessPartner.Click
        On Error Resume Next
        Dim l_zalvono As mod_Exceptions.ZalvonoException
        ' For example, "Ab" (length 2) shows the message, while "Abc" starts a search.
        If txtbox_Name.Text.Length >= 3 Then
            Cursor.Current = Cursors.WaitCursor
            btn_FindBusinessPartner.Enabled = False
            l_zalvono = MAIN.pb_AppEngine.OBERONSaleEngine.Find_BusinessPartners_ByFilter(txtbox_Name.Text)
            If l_zalvono.Result = True Then
                btn_FindBusinessPartner.Enabled = True
            End If
        Else
            MsgBox("Názov obchodného partnera musí obsahovať aspon 3 znaky.", MsgBoxStyle.Information, "Obchodný partner")
            btn_FindBusinessPartner.Enabled = True
        End If
        ' Every path ends with the button enabled and the default cursor restored.
        btn_FindBusinessPartner.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
End Class
