<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BusinessPartner_ReleaseNote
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.btn_FindBusinessPartner = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtbox_City = New System.Windows.Forms.TextBox()
        Me.txtbox_Name = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtbox_ICO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtbox_PSC = New System.Windows.Forms.TextBox()
        Me.ISP = New Microsoft.WindowsCE.Forms.InputPanel()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Späť"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Ďalej"
        '
        'btn_FindBusinessPartner
        '
        Me.btn_FindBusinessPartner.Location = New System.Drawing.Point(63, 110)
        Me.btn_FindBusinessPartner.Name = "btn_FindBusinessPartner"
        Me.btn_FindBusinessPartner.Size = New System.Drawing.Size(174, 23)
        Me.btn_FindBusinessPartner.TabIndex = 5
        Me.btn_FindBusinessPartner.Text = "Vyhľadať"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(3, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 20)
        Me.Label2.Text = "Obec:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(3, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 20)
        Me.Label1.Text = "Názov:"
        '
        'txtbox_City
        '
        Me.txtbox_City.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtbox_City.Location = New System.Drawing.Point(63, 56)
        Me.txtbox_City.Name = "txtbox_City"
        Me.txtbox_City.Size = New System.Drawing.Size(112, 21)
        Me.txtbox_City.TabIndex = 2
        Me.txtbox_City.Text = "Bratislava"
        '
        'txtbox_Name
        '
        Me.txtbox_Name.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtbox_Name.Location = New System.Drawing.Point(63, 29)
        Me.txtbox_Name.Name = "txtbox_Name"
        Me.txtbox_Name.Size = New System.Drawing.Size(174, 21)
        Me.txtbox_Name.TabIndex = 1
        Me.txtbox_Name.Text = "Zákazník"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 20)
        Me.Label6.Text = "IČO:"
        '
        'txtbox_ICO
        '
        Me.txtbox_ICO.Location = New System.Drawing.Point(63, 83)
        Me.txtbox_ICO.Name = "txtbox_ICO"
        Me.txtbox_ICO.Size = New System.Drawing.Size(174, 21)
        Me.txtbox_ICO.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(237, 20)
        Me.Label3.Text = "Výber obchodného partnera"
        '
        'txtbox_PSC
        '
        Me.txtbox_PSC.Location = New System.Drawing.Point(181, 56)
        Me.txtbox_PSC.Name = "txtbox_PSC"
        Me.txtbox_PSC.Size = New System.Drawing.Size(56, 21)
        Me.txtbox_PSC.TabIndex = 3
        '
        'frm_BusinessPartner_ReleaseNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.txtbox_PSC)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtbox_ICO)
        Me.Controls.Add(Me.btn_FindBusinessPartner)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtbox_City)
        Me.Controls.Add(Me.txtbox_Name)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "frm_BusinessPartner_ReleaseNote"
        Me.Text = "Obchodný partner"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_FindBusinessPartner As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtbox_City As System.Windows.Forms.TextBox
    Friend WithEvents txtbox_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtbox_ICO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtbox_PSC As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ISP As Microsoft.WindowsCE.Forms.InputPanel
End Class
