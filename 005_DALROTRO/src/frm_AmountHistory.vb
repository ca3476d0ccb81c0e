''' <summary>
''' Dialog that lists the amount history of one stock card. The constructor walks the shared amount
''' memory and keeps the entries whose Item_ID equals the given item ID turned to text. For each
''' kept entry it adds one line per recorded total, then selects the last line added. OK and Cancel
''' only set the dialog result and close.
''' </summary>
Public Class frm_AmountHistory

    Public Sub New(ByVal u_AmountMemory As cls_AmountMemory, ByVal u_ItemID As Integer, ByVal u_StockCardName As String)
        On Error Resume Next
        InitializeComponent()

        lbl_StockCardName.Text = u_StockCardName
        For Each lc_Item As cls_AmountMemory.cls_Item_AmountHistory In u_AmountMemory.Items_AmountHistory
            If lc_Item.Item_ID = CStr(u_ItemID) Then
                For lc_Index As Integer = 0 To lc_Item.TotalAmount.Count - 1
                    ' TotalAmount and IncomingAmount are read at the same index, so each line
                    ' pairs a total with the amount added to reach it; for example, 15 and 5 give
                    ' "15   (+5)".
                    lstbox_AmountHistory.Items.Add(lc_Item.TotalAmount(lc_Index).ToString & "   (+" & lc_Item.IncomingAmount(lc_Index).ToString & ")")
                Next
            End If
        Next
        ' Selects the last line added; when no entry matched, nothing is selected.
        If lstbox_AmountHistory.Items.Count > 0 Then lstbox_AmountHistory.SelectedIndex = lstbox_AmountHistory.Items.Count - 1
    End Sub

    Private Sub frm_AmountHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.BackColor = Color.White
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
