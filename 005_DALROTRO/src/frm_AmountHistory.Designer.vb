<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AmountHistory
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
        Me.lbl_StockCardName = New System.Windows.Forms.Label
        Me.lstbox_AmountHistory = New System.Windows.Forms.ListBox
        Me.btn_OK = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_StockCardName
        '
        Me.lbl_StockCardName.Location = New System.Drawing.Point(3, 10)
        Me.lbl_StockCardName.Name = "lbl_StockCardName"
        Me.lbl_StockCardName.Size = New System.Drawing.Size(234, 30)
        '
        'lstbox_AmountHistory
        '
        Me.lstbox_AmountHistory.Location = New System.Drawing.Point(3, 45)
        Me.lstbox_AmountHistory.Name = "lstbox_AmountHistory"
        Me.lstbox_AmountHistory.Size = New System.Drawing.Size(234, 170)
        Me.lstbox_AmountHistory.TabIndex = 1
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(168, 225)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(69, 33)
        Me.btn_OK.TabIndex = 2
        Me.btn_OK.Text = "OK"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(3, 225)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(79, 33)
        Me.btn_Cancel.TabIndex = 3
        Me.btn_Cancel.Text = "Späť"
        '
        'frm_AmountHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.lstbox_AmountHistory)
        Me.Controls.Add(Me.lbl_StockCardName)
        Me.Name = "frm_AmountHistory"
        Me.Text = "História množstiev"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_StockCardName As System.Windows.Forms.Label
    Friend WithEvents lstbox_AmountHistory As System.Windows.Forms.ListBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
