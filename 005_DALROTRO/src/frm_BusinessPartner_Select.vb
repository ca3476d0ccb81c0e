''' <summary>
''' Shows the business partner list held by pb_AppEngine.OBERONSaleEngine in a list box and lets the
''' caller read back the chosen row. Load copies every entry in order and preselects the first one,
''' so cmb_SelectedItemIndex returns 0 unless the user picks another row. OK only closes the form,
''' leaving the selection readable afterwards.
''' </summary>
Public Class frm_BusinessPartner_Select
    Inherits System.Windows.Forms.Form
    Public ReadOnly Property cmb_SelectedItemIndex() As Integer
        Get
            Return ListBox1.SelectedIndex
        End Get
    End Property
    Private Sub frm_BusinessPartner_Select_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.BackColor = Color.White

        'Poplnenie cmb_BusinessPartner
        Dim index As Integer
        For index = 0 To pb_AppEngine.OBERONSaleEngine.BusinessPartner_List.Count - 1
            ListBox1.Items.Add(pb_AppEngine.OBERONSaleEngine.BusinessPartner_List(index))
        Next
        ListBox1.SelectedItem = ListBox1.Items(0)
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Me.Close()
    End Sub
End Class
