<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SetKeyBindings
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
        Me.lbl_KeyName = New System.Windows.Forms.Label
        Me.lbl_KeyCode = New System.Windows.Forms.Label
        Me.btn_OK = New System.Windows.Forms.Button
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_KeyName
        '
        Me.lbl_KeyName.Location = New System.Drawing.Point(3, 10)
        Me.lbl_KeyName.Name = "lbl_KeyName"
        Me.lbl_KeyName.Size = New System.Drawing.Size(234, 40)
        '
        'lbl_KeyCode
        '
        Me.lbl_KeyCode.Location = New System.Drawing.Point(3, 55)
        Me.lbl_KeyCode.Name = "lbl_KeyCode"
        Me.lbl_KeyCode.Size = New System.Drawing.Size(234, 30)
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(168, 100)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(69, 33)
        Me.btn_OK.TabIndex = 2
        Me.btn_OK.Text = "OK"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(3, 100)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(79, 33)
        Me.btn_Cancel.TabIndex = 3
        Me.btn_Cancel.Text = "Späť"
        '
        'frm_SetKeyBindings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.lbl_KeyCode)
        Me.Controls.Add(Me.lbl_KeyName)
        Me.Name = "frm_SetKeyBindings"
        Me.Text = "Nastavenie klávesu"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_KeyName As System.Windows.Forms.Label
    Friend WithEvents lbl_KeyCode As System.Windows.Forms.Label
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
