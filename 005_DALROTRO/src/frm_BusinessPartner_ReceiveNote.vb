' Collects the business partner for a receive note, either typed in or found by a name search in
' the shared sale engine, and then opens the items dialog on that note. The constructor subscribes
' to the engine's found and not-found events, and closing unsubscribes them. The search is started
' by the button or by Enter in the name box, and its outcome arrives through those events. The
' form, its handlers and the items dialog all share the one note object held in cls_ReceiveNote.
Imports SolraVo.Basic.Exceptions

Public Class frm_BusinessPartner_ReceiveNote

  ''' <summary>
  ''' Created with the form and handed to the items dialog by reference, so partner changes made
  ''' here are what that dialog sees.
  ''' </summary>
  Dim cls_ReceiveNote As New ReceiveNote

  Private Sub frm_BusinessPartner_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    On Error Resume Next
    ' Detaching matters because the engine outlives this form and would otherwise keep calling
    ' into a closed form.
    RemoveHandler pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf eh_ELMELIASaleEngine_ev_BusinessPartnerFound
    RemoveHandler pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf eh_ELMELIASaleEngine_ev_BusinessPartnerNotFound
    Set_BusinessPartner_FromTextBoxes()
  End Sub

  ''' <summary>
  ''' Copies only non-empty boxes, so clearing a box keeps the partner's earlier value; for example,
  ''' an empty ICO box leaves the stored ICO unchanged.
  ''' </summary>
  Private Sub Set_BusinessPartner_FromTextBoxes()
    On Error Resume Next
    If txtbox_Name.Text <> String.Empty Then cls_ReceiveNote.BusinessPartner.Name = txtbox_Name.Text.ToString()
    If txtbox_City.Text <> String.Empty Then cls_ReceiveNote.BusinessPartner.Obec = txtbox_City.Text.ToString()
    If txtbox_ICO.Text <> String.Empty Then cls_ReceiveNote.BusinessPartner.ICO = txtbox_ICO.Text.ToString()
    If txtbox_PSC.Text <> String.Empty Then cls_ReceiveNote.BusinessPartner.Psc = txtbox_PSC.Text.ToString()
  End Sub

  Private Sub frm_BusinessPartner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    On Error Resume Next
    ' A non-empty partner name is the sign that a partner is already set, and only then are the
    ' other three fields shown.
    If cls_ReceiveNote.BusinessPartner.Name <> String.Empty Then
      txtbox_Name.Text = cls_ReceiveNote.BusinessPartner.Name
      txtbox_City.Text = cls_ReceiveNote.BusinessPartner.Obec
      txtbox_PSC.Text = cls_ReceiveNote.BusinessPartner.Psc
      txtbox_ICO.Text = cls_ReceiveNote.BusinessPartner.ICO
    End If
    ' With the keyboard option on, ISP is enabled first if needed, and then the name box gets
    ' focus with its text selected.
    If pb_AppEngine.AppConfiguration.Communication.Keyboard_show = True Then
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


#Region "ELMELIA Sale Engine"

  ''' <summary>
  ''' Raised by the engine when the search text u_Value matched nothing; focus returns to the name
  ''' box for another try.
  ''' </summary>
  Private Sub eh_ELMELIASaleEngine_ev_BusinessPartnerNotFound(ByVal u_Value As String)
    On Error Resume Next
    MsgBox("Obchodný partner s názvom '" & u_Value & "' sa nenašiel.", MsgBoxStyle.Critical, "ELMELIA PDA")
    txtbox_Name.Focus()
    txtbox_Name.SelectAll()
  End Sub

  Private Sub eh_ELMELIASaleEngine_ev_BusinessPartnerFound(ByVal u_BusinessPartner As OBERONSaleEngine.BusinessPartner)
    On Error Resume Next
    txtbox_Name.Text = u_BusinessPartner.Name
    txtbox_City.Text = u_BusinessPartner.Obec
    txtbox_ICO.Text = u_BusinessPartner.ICO
    txtbox_PSC.Text = u_BusinessPartner.Psc
    ' Replaces the whole partner object, so later copying from the boxes edits the found partner.
    cls_ReceiveNote.BusinessPartner = u_BusinessPartner
  End Sub

#End Region

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()
    ' Removing before adding keeps at most one subscription of this form's handler per event.
    RemoveHandler pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf eh_ELMELIASaleEngine_ev_BusinessPartnerFound
    AddHandler pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerFound, AddressOf eh_ELMELIASaleEngine_ev_BusinessPartnerFound
    RemoveHandler pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf eh_ELMELIASaleEngine_ev_BusinessPartnerNotFound
    AddHandler pb_AppEngine.OBERONSaleEngine.ev_BusinessPartnerNotFound, AddressOf eh_ELMELIASaleEngine_ev_BusinessPartnerNotFound
    'Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub frm_BusinessPartner_ReceiveNote_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    On Error Resume Next
    ' Enter in the name box runs the same search as the button; Enter anywhere else does nothing.
    If e.KeyCode = APP_KEYCODE_ENTER Then
      If Me.txtbox_Name.Focused = True Then btn_FindBusinessPartner_Click(Nothing, Nothing)
    End If
  End Sub


  Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
    On Error Resume Next
    ' Boxes are committed to the note before the dialog is built, then reset to fixed default
    ' texts ready for the next customer.
    Set_BusinessPartner_FromTextBoxes()
    Dim first As New frm_ReceiveNote_Items(cls_ReceiveNote)
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    Me.txtbox_City.Text = "Bratislava"
    Me.txtbox_ICO.Text = ""
    Me.txtbox_Name.Text = "Zákazník"
    Me.txtbox_PSC.Text = ""
    Me.txtbox_Name.SelectAll()
    first.ShowDialog()
    first.Dispose()
    first = Nothing
  End Sub

  Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
    Me.Close()
  End Sub

  Private Sub btn_FindBusinessPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FindBusinessPartner.Click
    On Error Resume Next
    ' At least three characters are needed; for example, "Ab" shows a message and no search runs.
    If txtbox_Name.Text.Length >= 3 Then
      System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
      btn_FindBusinessPartner.Enabled = False

      Dim Result As ZalvonoException
      ' The result object only reports the call itself; partner data comes back through the found
      ' or not-found handlers.
      Result = pb_AppEngine.OBERONSaleEngine.Find_BusinessPartners_ByFilter(txtbox_Name.Text)
      If Result.Result = True Then btn_FindBusinessPartner.Enabled = True
    Else
      MsgBox("Názov obchodného partnera musí obsahovať aspon 3 znaky.", MsgBoxStyle.Information, "Obchodný partner")
      btn_FindBusinessPartner.Enabled = True
    End If
    ' Reached on every path, so the button and cursor are always restored, even when the search or
    ' message failed under Resume Next.
    btn_FindBusinessPartner.Enabled = True
    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
  End Sub

End Class
