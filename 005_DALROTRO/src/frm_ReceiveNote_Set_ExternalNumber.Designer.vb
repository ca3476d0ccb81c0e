<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ReceiveNote_Set_ExternalNumber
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
        Me.lbl_ExternalDocumentNumber = New System.Windows.Forms.Label
        Me.txt_ExternalDocumentNumber = New System.Windows.Forms.TextBox
        Me.btn_OK = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_ExternalDocumentNumber
        '
        Me.lbl_ExternalDocumentNumber.Location = New System.Drawing.Point(3, 10)
        Me.lbl_ExternalDocumentNumber.Name = "lbl_ExternalDocumentNumber"
        Me.lbl_ExternalDocumentNumber.Size = New System.Drawing.Size(234, 40)
        Me.lbl_ExternalDocumentNumber.Text = "Zadajte číslo externého dokladu (dodací list, faktúra):"
        '
        'txt_ExternalDocumentNumber
        '
        Me.txt_ExternalDocumentNumber.Location = New System.Drawing.Point(3, 55)
        Me.txt_ExternalDocumentNumber.Name = "txt_ExternalDocumentNumber"
        Me.txt_ExternalDocumentNumber.Size = New System.Drawing.Size(234, 21)
        Me.txt_ExternalDocumentNumber.TabIndex = 1
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(168, 90)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(69, 33)
        Me.btn_OK.TabIndex = 2
        Me.btn_OK.Text = "OK"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(3, 90)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(79, 33)
        Me.btn_Cancel.TabIndex = 3
        Me.btn_Cancel.Text = "Späť"
        '
        'frm_ReceiveNote_Set_ExternalNumber
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.txt_ExternalDocumentNumber)
        Me.Controls.Add(Me.lbl_ExternalDocumentNumber)
        Me.KeyPreview = True
        Me.Name = "frm_ReceiveNote_Set_ExternalNumber"
        Me.Text = "Externý doklad"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_ExternalDocumentNumber As System.Windows.Forms.Label
    Friend WithEvents txt_ExternalDocumentNumber As System.Windows.Forms.TextBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
