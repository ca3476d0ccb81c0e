<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AmountDelivered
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
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.lbl_StockCardName = New System.Windows.Forms.Label
        Me.btn_OK = New System.Windows.Forms.Button
        Me.txt_AddAmount = New System.Windows.Forms.TextBox
        Me.lbl_AddAmount = New System.Windows.Forms.Label
        Me.lbl_Unit = New System.Windows.Forms.Label
        Me.lbl_Amount = New System.Windows.Forms.Label
        Me.lbl_AddingMethod = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Zrušiť"
        '
        'lbl_StockCardName
        '
        Me.lbl_StockCardName.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lbl_StockCardName.Location = New System.Drawing.Point(3, 24)
        Me.lbl_StockCardName.Name = "lbl_StockCardName"
        Me.lbl_StockCardName.Size = New System.Drawing.Size(234, 49)
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(3, 154)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(234, 29)
        Me.btn_OK.TabIndex = 6
        Me.btn_OK.Text = "OK"
        '
        'txt_AddAmount
        '
        Me.txt_AddAmount.Location = New System.Drawing.Point(3, 125)
        Me.txt_AddAmount.Name = "txt_AddAmount"
        Me.txt_AddAmount.Size = New System.Drawing.Size(234, 21)
        Me.txt_AddAmount.TabIndex = 5
        Me.txt_AddAmount.Text = "1"
        '
        'lbl_AddAmount
        '
        Me.lbl_AddAmount.Location = New System.Drawing.Point(3, 73)
        Me.lbl_AddAmount.Name = "lbl_AddAmount"
        Me.lbl_AddAmount.Size = New System.Drawing.Size(157, 20)
        Me.lbl_AddAmount.Text = "Množstvo na objednávke:"
        '
        'lbl_Unit
        '
        Me.lbl_Unit.Location = New System.Drawing.Point(203, 73)
        Me.lbl_Unit.Name = "lbl_Unit"
        Me.lbl_Unit.Size = New System.Drawing.Size(34, 20)
        Me.lbl_Unit.Text = "ks"
        '
        'lbl_Amount
        '
        Me.lbl_Amount.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Amount.ForeColor = System.Drawing.Color.Magenta
        Me.lbl_Amount.Location = New System.Drawing.Point(154, 65)
        Me.lbl_Amount.Name = "lbl_Amount"
        Me.lbl_Amount.Size = New System.Drawing.Size(43, 28)
        Me.lbl_Amount.Text = "počet"
        '
        'lbl_AddingMethod
        '
        Me.lbl_AddingMethod.Location = New System.Drawing.Point(3, 186)
        Me.lbl_AddingMethod.Name = "lbl_AddingMethod"
        Me.lbl_AddingMethod.Size = New System.Drawing.Size(234, 48)
        Me.lbl_AddingMethod.Text = "#AddingMethod"
        '
        'frm_AmountDelivered
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lbl_AddingMethod)
        Me.Controls.Add(Me.lbl_Amount)
        Me.Controls.Add(Me.lbl_Unit)
        Me.Controls.Add(Me.lbl_StockCardName)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.txt_AddAmount)
        Me.Controls.Add(Me.lbl_AddAmount)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "frm_AmountDelivered"
        Me.Text = "Dodané množstvo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_StockCardName As System.Windows.Forms.Label
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Public WithEvents txt_AddAmount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_AddAmount As System.Windows.Forms.Label
    Friend WithEvents lbl_Unit As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lbl_Amount As System.Windows.Forms.Label
    Friend WithEvents lbl_AddingMethod As System.Windows.Forms.Label
End Class
