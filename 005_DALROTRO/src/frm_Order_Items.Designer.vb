<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Order_Items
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Order_Items))
        Dim Column1 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column2 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column3 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Style1 As Renvaren.Controls.SmartGrid.Style = New Renvaren.Controls.SmartGrid.Style
        Dim Style2 As Renvaren.Controls.SmartGrid.Style = New Renvaren.Controls.SmartGrid.Style
        Dim Style4 As Renvaren.Controls.SmartGrid.Style = New Renvaren.Controls.SmartGrid.Style
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.grid_Order_Items = New Renvaren.Controls.SmartGrid.SmartGrid
        Me.txt_StockCard_Number = New System.Windows.Forms.TextBox
        Me.btn_Keyboard = New System.Windows.Forms.Button
        Me.ISP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.TimerBarcode = New System.Windows.Forms.Timer
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_Total_Amount = New System.Windows.Forms.Label
        Me.btn_Plus = New ImageButton_CE.ImageButton
        Me.ibnDelete = New ImageButton_CE.ImageButton
        Me.imgbtn_Find = New ImageButton_CE.ImageButton
        Me.connection_Status = New SolraVo.Controls.ConnectionStatus
        Me.imgbtn_AmountHistory = New ImageButton_CE.ImageButton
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
        Me.MenuItem2.Text = "Odoslať"
        '
        'grid_Order_Items
        '
        Me.grid_Order_Items.ActiveColumnIndex = -1
        Me.grid_Order_Items.ActiveRowIndex = -1
        Me.grid_Order_Items.AllowResize = False
        Me.grid_Order_Items.AlternatingBackColor = System.Drawing.SystemColors.Window
        Me.grid_Order_Items.AlternatingForeColor = System.Drawing.SystemColors.WindowText
        Me.grid_Order_Items.BackColor = System.Drawing.SystemColors.Window
        Me.grid_Order_Items.BackgroundColor = System.Drawing.SystemColors.AppWorkspace
        Me.grid_Order_Items.Border = True
        Me.grid_Order_Items.ColumnHeaderHeight = 30
        Me.grid_Order_Items.ColumnHeadersVisible = True
        Me.grid_Order_Items.DataSource = Nothing
        Me.grid_Order_Items.DelayLoad = False
        Me.grid_Order_Items.DockedColumns = 0
        Me.grid_Order_Items.DockedRows = 0
        Me.grid_Order_Items.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grid_Order_Items.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grid_Order_Items.FreeSpaceWidth = 0
        Me.grid_Order_Items.FullRowSelect = False
        Me.grid_Order_Items.GridLineColor = System.Drawing.Color.Gray
        Me.grid_Order_Items.GridLines = True
        Me.grid_Order_Items.HeaderBackColor = System.Drawing.SystemColors.Control
        Me.grid_Order_Items.HeaderFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.grid_Order_Items.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grid_Order_Items.Location = New System.Drawing.Point(3, 30)
        Me.grid_Order_Items.Name = "grid_Order_Items"
        Me.grid_Order_Items.RowHeadersVisible = False
        Me.grid_Order_Items.RowHeaderWidth = 20
        Me.grid_Order_Items.ScrollHeight = 0
        Me.grid_Order_Items.ScrollHPos = 0
        Me.grid_Order_Items.ScrollVPos = 0
        Me.grid_Order_Items.ScrollWidth = 10
        Me.grid_Order_Items.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.grid_Order_Items.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grid_Order_Items.Size = New System.Drawing.Size(234, 188)
        Me.grid_Order_Items.TabIndex = 1
        '
        'Column1
        '
        Column1.Alignment = CType(10, Renvaren.Controls.SmartGrid.Alignment)
        Column1.Style = "Style"
        Column1.SelectionStyle = "SelectionStyle"
        Column1.AlternatingStyle = "AlternatingStyle"
        Column1.HeaderStyle = "Header"
        Column1.DataMember = "Amount_Delivered"
        Column1.HeaderText = "Dodané"
        Column1.Width = 65
        '
        'Column2
        '
        Column2.Style = "Style"
        Column2.SelectionStyle = "SelectionStyle"
        Column2.AlternatingStyle = "AlternatingStyle"
        Column2.HeaderStyle = "Header"
        Column2.DataMember = "NameWithCashRegisterCode"
        Column2.HeaderText = "Názov"
        Column2.Width = 100
        '
        'Column3
        '
        Column3.Style = "Style"
        Column3.HeaderStyle = "Header"
        Column3.SelectionStyle = "SelectionStyle"
        Column3.AlternatingStyle = "AlternatingStyle"
        Column3.DataMember = "AmountAndUnit"
        Column3.HeaderText = "Množstvo"
        Column3.Width = 65
        '
        'Style1
        '
        Style1.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Style1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Style1.Name = "Header"
        '
        'Style2
        '
        Style2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Style2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Style2.Name = "AlternatingStyle"
        '
        'Style4
        '
        Style4.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        Style4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Style4.Name = "Style"
        '
        'Style5
        '
        Dim Style5 As Renvaren.Controls.SmartGrid.Style = New Renvaren.Controls.SmartGrid.Style
        Style5.BackColor = System.Drawing.Color.Black
        Style5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Style5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(216, Byte), Integer))
        Style5.Name = "SelectionStyle"
        '
        'grid_Order_Items
        '
        Me.grid_Order_Items.Columns.Add(Column2)
        Me.grid_Order_Items.Columns.Add(Column3)
        Me.grid_Order_Items.Columns.Add(Column1)
        Me.grid_Order_Items.Styles.Add(Style1)
        Me.grid_Order_Items.Styles.Add(Style5)
        Me.grid_Order_Items.Styles.Add(Style2)
        Me.grid_Order_Items.Styles.Add(Style4)
        '
        'txt_StockCard_Number
        '
        Me.txt_StockCard_Number.Location = New System.Drawing.Point(3, 3)
        Me.txt_StockCard_Number.Name = "txt_StockCard_Number"
        Me.txt_StockCard_Number.Size = New System.Drawing.Size(177, 21)
        Me.txt_StockCard_Number.TabIndex = 17
        '
        'btn_Keyboard
        '
        Me.btn_Keyboard.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.btn_Keyboard.Location = New System.Drawing.Point(214, 2)
        Me.btn_Keyboard.Name = "btn_Keyboard"
        Me.btn_Keyboard.Size = New System.Drawing.Size(22, 22)
        Me.btn_Keyboard.TabIndex = 19
        Me.btn_Keyboard.Text = "Aa."
        '
        'TimerBarcode
        '
        Me.TimerBarcode.Enabled = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 248)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.Text = "Počet položiek:"
        '
        'lbl_Total_Amount
        '
        Me.lbl_Total_Amount.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Total_Amount.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Total_Amount.Location = New System.Drawing.Point(91, 248)
        Me.lbl_Total_Amount.Name = "lbl_Total_Amount"
        Me.lbl_Total_Amount.Size = New System.Drawing.Size(44, 20)
        Me.lbl_Total_Amount.Text = "0"
        '
        'btn_Plus
        '
        Me.btn_Plus.DisableIamge = CType(resources.GetObject("btn_Plus.DisableIamge"), System.Drawing.Image)
        Me.btn_Plus.DownImage = CType(resources.GetObject("btn_Plus.DownImage"), System.Drawing.Image)
        Me.btn_Plus.Location = New System.Drawing.Point(3, 224)
        Me.btn_Plus.Name = "btn_Plus"
        Me.btn_Plus.NormalImage = CType(resources.GetObject("btn_Plus.NormalImage"), System.Drawing.Image)
        Me.btn_Plus.Size = New System.Drawing.Size(19, 19)
        Me.btn_Plus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btn_Plus.TabIndex = 31
        Me.btn_Plus.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.btn_Plus.Transarency_Transform = False
        Me.btn_Plus.Transarency_Transform_OnHover = False
        '
        'ibnDelete
        '
        Me.ibnDelete.DisableIamge = CType(resources.GetObject("ibnDelete.DisableIamge"), System.Drawing.Image)
        Me.ibnDelete.DownImage = CType(resources.GetObject("ibnDelete.DownImage"), System.Drawing.Image)
        Me.ibnDelete.Location = New System.Drawing.Point(28, 224)
        Me.ibnDelete.Name = "ibnDelete"
        Me.ibnDelete.NormalImage = CType(resources.GetObject("ibnDelete.NormalImage"), System.Drawing.Image)
        Me.ibnDelete.Size = New System.Drawing.Size(19, 19)
        Me.ibnDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ibnDelete.TabIndex = 30
        Me.ibnDelete.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.ibnDelete.Transarency_Transform = False
        Me.ibnDelete.Transarency_Transform_OnHover = False
        '
        'imgbtn_Find
        '
        Me.imgbtn_Find.DisableIamge = CType(resources.GetObject("imgbtn_Find.DisableIamge"), System.Drawing.Image)
        Me.imgbtn_Find.DownImage = CType(resources.GetObject("imgbtn_Find.DownImage"), System.Drawing.Image)
        Me.imgbtn_Find.Location = New System.Drawing.Point(186, 2)
        Me.imgbtn_Find.Name = "imgbtn_Find"
        Me.imgbtn_Find.NormalImage = CType(resources.GetObject("imgbtn_Find.NormalImage"), System.Drawing.Image)
        Me.imgbtn_Find.Size = New System.Drawing.Size(22, 22)
        Me.imgbtn_Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgbtn_Find.TabIndex = 33
        Me.imgbtn_Find.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.imgbtn_Find.Transarency_Transform = False
        Me.imgbtn_Find.Transarency_Transform_OnHover = False
        '
        'connection_Status
        '
        Me.connection_Status.Location = New System.Drawing.Point(204, 233)
        Me.connection_Status.Name = "connection_Status"
        Me.connection_Status.Size = New System.Drawing.Size(32, 32)
        Me.connection_Status.TabIndex = 36
        '
        'imgbtn_AmountHistory
        '
        Me.imgbtn_AmountHistory.DisableIamge = CType(resources.GetObject("imgbtn_AmountHistory.DisableIamge"), System.Drawing.Image)
        Me.imgbtn_AmountHistory.DownImage = CType(resources.GetObject("imgbtn_AmountHistory.DownImage"), System.Drawing.Image)
        Me.imgbtn_AmountHistory.Location = New System.Drawing.Point(53, 224)
        Me.imgbtn_AmountHistory.Name = "imgbtn_AmountHistory"
        Me.imgbtn_AmountHistory.NormalImage = CType(resources.GetObject("imgbtn_AmountHistory.NormalImage"), System.Drawing.Image)
        Me.imgbtn_AmountHistory.Size = New System.Drawing.Size(19, 19)
        Me.imgbtn_AmountHistory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgbtn_AmountHistory.TabIndex = 39
        Me.imgbtn_AmountHistory.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.imgbtn_AmountHistory.Transarency_Transform = False
        Me.imgbtn_AmountHistory.Transarency_Transform_OnHover = False
        '
        'frm_Order_Items
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.imgbtn_AmountHistory)
        Me.Controls.Add(Me.connection_Status)
        Me.Controls.Add(Me.imgbtn_Find)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Total_Amount)
        Me.Controls.Add(Me.btn_Plus)
        Me.Controls.Add(Me.ibnDelete)
        Me.Controls.Add(Me.btn_Keyboard)
        Me.Controls.Add(Me.txt_StockCard_Number)
        Me.Controls.Add(Me.grid_Order_Items)
        Me.Menu = Me.mainMenu1
        Me.Name = "frm_Order_Items"
        Me.Text = "Položky dokladu"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grid_Order_Items As Renvaren.Controls.SmartGrid.SmartGrid
    Friend WithEvents txt_StockCard_Number As System.Windows.Forms.TextBox
    Friend WithEvents btn_Keyboard As System.Windows.Forms.Button
    Friend WithEvents ISP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents TimerBarcode As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_Amount As System.Windows.Forms.Label
    Friend WithEvents btn_Plus As ImageButton_CE.ImageButton
    Friend WithEvents ibnDelete As ImageButton_CE.ImageButton
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents imgbtn_Find As ImageButton_CE.ImageButton
    Friend WithEvents connection_Status As SolraVo.Controls.ConnectionStatus
    Friend WithEvents imgbtn_AmountHistory As ImageButton_CE.ImageButton
End Class
