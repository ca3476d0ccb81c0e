<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Set_StockCard_Amount
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_AddAmount = New System.Windows.Forms.Label
        Me.lbl_StockCardName = New System.Windows.Forms.Label
        Me.lbl_StockCardAmountActual = New System.Windows.Forms.Label
        Me.lbl_AmountActual = New System.Windows.Forms.Label
        Me.txt_AddAmount = New System.Windows.Forms.TextBox
        Me.btn_OK = New System.Windows.Forms.Button
        Me.btn_Retry = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_AddAmount
        '
        Me.lbl_AddAmount.Location = New System.Drawing.Point(3, 10)
        Me.lbl_AddAmount.Name = "lbl_AddAmount"
        Me.lbl_AddAmount.Size = New System.Drawing.Size(234, 20)
        Me.lbl_AddAmount.Text = "Zadajte množstvo:"
        '
        'lbl_StockCardName
        '
        Me.lbl_StockCardName.Location = New System.Drawing.Point(3, 33)
        Me.lbl_StockCardName.Name = "lbl_StockCardName"
        Me.lbl_StockCardName.Size = New System.Drawing.Size(234, 30)
        '
        'lbl_StockCardAmountActual
        '
        Me.lbl_StockCardAmountActual.Location = New System.Drawing.Point(3, 66)
        Me.lbl_StockCardAmountActual.Name = "lbl_StockCardAmountActual"
        Me.lbl_StockCardAmountActual.Size = New System.Drawing.Size(100, 20)
        Me.lbl_StockCardAmountActual.Text = "Na sklade:"
        '
        'lbl_AmountActual
        '
        Me.lbl_AmountActual.Location = New System.Drawing.Point(106, 66)
        Me.lbl_AmountActual.Name = "lbl_AmountActual"
        Me.lbl_AmountActual.Size = New System.Drawing.Size(131, 20)
        '
        'txt_AddAmount
        '
        Me.txt_AddAmount.Location = New System.Drawing.Point(3, 92)
        Me.txt_AddAmount.Name = "txt_AddAmount"
        Me.txt_AddAmount.Size = New System.Drawing.Size(100, 21)
        Me.txt_AddAmount.TabIndex = 0
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(168, 125)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(69, 33)
        Me.btn_OK.TabIndex = 1
        Me.btn_OK.Text = "OK"
        '
        'btn_Retry
        '
        Me.btn_Retry.Location = New System.Drawing.Point(3, 125)
        Me.btn_Retry.Name = "btn_Retry"
        Me.btn_Retry.Size = New System.Drawing.Size(79, 33)
        Me.btn_Retry.TabIndex = 2
        Me.btn_Retry.Text = "Späť"
        '
        'frm_Set_StockCard_Amount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Retry)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.txt_AddAmount)
        Me.Controls.Add(Me.lbl_AmountActual)
        Me.Controls.Add(Me.lbl_StockCardAmountActual)
        Me.Controls.Add(Me.lbl_StockCardName)
        Me.Controls.Add(Me.lbl_AddAmount)
        Me.KeyPreview = True
        Me.Name = "frm_Set_StockCard_Amount"
        Me.Text = "Množstvo"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_AddAmount As System.Windows.Forms.Label
    Friend WithEvents lbl_StockCardName As System.Windows.Forms.Label
    Friend WithEvents lbl_StockCardAmountActual As System.Windows.Forms.Label
    Friend WithEvents lbl_AmountActual As System.Windows.Forms.Label
    Friend WithEvents txt_AddAmount As System.Windows.Forms.TextBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Retry As System.Windows.Forms.Button
End Class
