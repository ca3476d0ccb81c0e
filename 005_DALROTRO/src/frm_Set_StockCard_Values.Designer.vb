<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Set_StockCard_Values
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
        Me.lbl_AddAmount = New System.Windows.Forms.Label()
        Me.txt_AddAmount = New System.Windows.Forms.TextBox()
        Me.lbl_StockCardName = New System.Windows.Forms.Label()
        Me.lbl_StockCardAmountActual = New System.Windows.Forms.Label()
        Me.lbl_AmountActual = New System.Windows.Forms.Label()
        Me.lbl_Price = New System.Windows.Forms.Label()
        Me.txt_Price = New System.Windows.Forms.TextBox()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.lbl_UnitTEXT = New System.Windows.Forms.Label()
        Me.cmb_Units = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lbl_AddAmount
        '
        Me.lbl_AddAmount.Location = New System.Drawing.Point(3, 10)
        Me.lbl_AddAmount.Name = "lbl_AddAmount"
        Me.lbl_AddAmount.Size = New System.Drawing.Size(234, 20)
        Me.lbl_AddAmount.Text = "Zadajte množstvo a cenu:"
        '
        'txt_AddAmount
        '
        Me.txt_AddAmount.Location = New System.Drawing.Point(3, 133)
        Me.txt_AddAmount.Name = "txt_AddAmount"
        Me.txt_AddAmount.Size = New System.Drawing.Size(69, 21)
        Me.txt_AddAmount.TabIndex = 1
        Me.txt_AddAmount.Text = "1"
        '
        'lbl_StockCardName
        '
        Me.lbl_StockCardName.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_StockCardName.Location = New System.Drawing.Point(3, 53)
        Me.lbl_StockCardName.Name = "lbl_StockCardName"
        Me.lbl_StockCardName.Size = New System.Drawing.Size(234, 30)
        '
        'lbl_StockCardAmountActual
        '
        Me.lbl_StockCardAmountActual.Location = New System.Drawing.Point(3, 83)
        Me.lbl_StockCardAmountActual.Name = "lbl_StockCardAmountActual"
        Me.lbl_StockCardAmountActual.Size = New System.Drawing.Size(69, 20)
        Me.lbl_StockCardAmountActual.Text = "Množstvo:"
        '
        'lbl_AmountActual
        '
        Me.lbl_AmountActual.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_AmountActual.Location = New System.Drawing.Point(3, 106)
        Me.lbl_AmountActual.Name = "lbl_AmountActual"
        Me.lbl_AmountActual.Size = New System.Drawing.Size(66, 27)
        Me.lbl_AmountActual.Text = "Mnozstvo"
        '
        'lbl_Price
        '
        Me.lbl_Price.Location = New System.Drawing.Point(143, 83)
        Me.lbl_Price.Name = "lbl_Price"
        Me.lbl_Price.Size = New System.Drawing.Size(94, 20)
        Me.lbl_Price.Text = "Cena/MJ s DPH:"
        '
        'txt_Price
        '
        Me.txt_Price.Location = New System.Drawing.Point(143, 133)
        Me.txt_Price.Name = "txt_Price"
        Me.txt_Price.Size = New System.Drawing.Size(77, 21)
        Me.txt_Price.TabIndex = 3
        Me.txt_Price.Text = "1"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.MainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Späť"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "OK"
        '
        'lbl_UnitTEXT
        '
        Me.lbl_UnitTEXT.Location = New System.Drawing.Point(83, 83)
        Me.lbl_UnitTEXT.Name = "lbl_UnitTEXT"
        Me.lbl_UnitTEXT.Size = New System.Drawing.Size(46, 20)
        Me.lbl_UnitTEXT.Text = "MJ:"
        '
        'cmb_Units
        '
        Me.cmb_Units.Location = New System.Drawing.Point(83, 133)
        Me.cmb_Units.Name = "cmb_Units"
        Me.cmb_Units.Size = New System.Drawing.Size(54, 22)
        Me.cmb_Units.TabIndex = 2
        '
        'frm_Set_StockCard_Values
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmb_Units)
        Me.Controls.Add(Me.lbl_UnitTEXT)
        Me.Controls.Add(Me.txt_Price)
        Me.Controls.Add(Me.lbl_Price)
        Me.Controls.Add(Me.lbl_AmountActual)
        Me.Controls.Add(Me.lbl_StockCardAmountActual)
        Me.Controls.Add(Me.lbl_StockCardName)
        Me.Controls.Add(Me.txt_AddAmount)
        Me.Controls.Add(Me.lbl_AddAmount)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frm_Set_StockCard_Values"
        Me.Text = "Príjem tovaru"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_AddAmount As System.Windows.Forms.Label
    Public WithEvents txt_AddAmount As System.Windows.Forms.TextBox
    Friend WithEvents lbl_StockCardName As System.Windows.Forms.Label
    Friend WithEvents lbl_StockCardAmountActual As System.Windows.Forms.Label
    Friend WithEvents lbl_AmountActual As System.Windows.Forms.Label
    Friend WithEvents lbl_Price As System.Windows.Forms.Label
    Public WithEvents txt_Price As System.Windows.Forms.TextBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lbl_UnitTEXT As System.Windows.Forms.Label
    Friend WithEvents cmb_Units As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
End Class
