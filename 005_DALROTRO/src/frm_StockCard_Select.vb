''' <summary>
''' Picker for one card of pb_AppEngine.OBERONSaleEngine.StockCards_List. Load shows each card as
''' name, amount and unit in list order and preselects the first. OK stores the chosen index, which
''' is the card's position in that list, and Cancel stores -1; the result is read through
''' cmb_SelectedItemIndex.
''' </summary>
Public Class frm_StockCard_Select
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays -1 unless OK is pressed, so closing the form any other way reads as no choice.
    ''' </summary>
    Private prp_SelectedItemIndex As Integer = -1
    Public ReadOnly Property cmb_SelectedItemIndex() As Integer
        Get
            Return prp_SelectedItemIndex
        End Get
    End Property
    Private Sub frm_StockCard_Select_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.BackColor = Color.White

        For Each lc_Item As OBERONSaleEngine.StockCardSelect_Item In pb_AppEngine.OBERONSaleEngine.StockCards_List
            ListBox1.Items.Add(lc_Item.StockCard_Name & " (" & lc_Item.StockCard_Amount & " " & lc_Item.StockCard_Unit & ")")
        Next
        ' With no cards, setting index 0 raises an error that On Error Resume Next skips, so
        ' nothing is selected and OK then stores -1.
        ListBox1.SelectedIndex = 0
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        prp_SelectedItemIndex = ListBox1.SelectedIndex
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        prp_SelectedItemIndex = -1
        Me.Close()
    End Sub
End Class
