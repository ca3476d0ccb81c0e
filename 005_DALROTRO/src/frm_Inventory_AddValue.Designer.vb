<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Inventory_AddValue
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_AddAmount = New System.Windows.Forms.Label
        Me.txt_AddAmount = New System.Windows.Forms.TextBox
        Me.btn_OK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_AddAmount
        '
        Me.lbl_AddAmount.Location = New System.Drawing.Point(3, 37)
        Me.lbl_AddAmount.Name = "lbl_AddAmount"
        Me.lbl_AddAmount.Size = New System.Drawing.Size(234, 42)
        Me.lbl_AddAmount.Text = "Zadajte množstvo, ktoré sa pripočíta k aktuálnemu fyzickému množstvu." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txt_AddAmount
        '
        Me.txt_AddAmount.Location = New System.Drawing.Point(3, 82)
        Me.txt_AddAmount.Name = "txt_AddAmount"
        Me.txt_AddAmount.Size = New System.Drawing.Size(234, 21)
        Me.txt_AddAmount.TabIndex = 1
        Me.txt_AddAmount.Text = "1"
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(3, 111)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(234, 20)
        Me.btn_OK.TabIndex = 2
        Me.btn_OK.Text = "OK"
        '
        'frm_AddValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.txt_AddAmount)
        Me.Controls.Add(Me.lbl_AddAmount)
        Me.KeyPreview = True
        Me.Name = "frm_AddValue"
        Me.Text = "Pridanie množstva"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_AddAmount As System.Windows.Forms.Label
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Public WithEvents txt_AddAmount As System.Windows.Forms.TextBox
End Class
