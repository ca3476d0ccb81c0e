<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ReceiveNote_Items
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ReceiveNote_Items))
        Dim Column37 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column38 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column39 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column40 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column41 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column42 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.grid_ReceiveNote_Items = New Renvaren.Controls.SmartGrid.SmartGrid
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
        Me.lbl_Total_Price = New System.Windows.Forms.Label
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
        'grid_ReceiveNote_Items
        '
        Me.grid_ReceiveNote_Items.ActiveColumnIndex = -1
        Me.grid_ReceiveNote_Items.ActiveRowIndex = -1
        Me.grid_ReceiveNote_Items.AllowResize = False
        Me.grid_ReceiveNote_Items.AlternatingBackColor = System.Drawing.SystemColors.Window
        Me.grid_ReceiveNote_Items.AlternatingForeColor = System.Drawing.SystemColors.WindowText
        Me.grid_ReceiveNote_Items.BackColor = System.Drawing.SystemColors.Window
        Me.grid_ReceiveNote_Items.BackgroundColor = System.Drawing.SystemColors.AppWorkspace
        Me.grid_ReceiveNote_Items.Border = True
        Me.grid_ReceiveNote_Items.ColumnHeaderHeight = 25
        Me.grid_ReceiveNote_Items.ColumnHeadersVisible = True
        Me.grid_ReceiveNote_Items.DataSource = Nothing
        Me.grid_ReceiveNote_Items.DelayLoad = False
        Me.grid_ReceiveNote_Items.DockedColumns = 0
        Me.grid_ReceiveNote_Items.DockedRows = 0
        Me.grid_ReceiveNote_Items.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grid_ReceiveNote_Items.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grid_ReceiveNote_Items.FreeSpaceWidth = 0
        Me.grid_ReceiveNote_Items.FullRowSelect = True
        Me.grid_ReceiveNote_Items.GridLineColor = System.Drawing.Color.Gray
        Me.grid_ReceiveNote_Items.GridLines = True
        Me.grid_ReceiveNote_Items.HeaderBackColor = System.Drawing.SystemColors.Control
        Me.grid_ReceiveNote_Items.HeaderFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.grid_ReceiveNote_Items.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grid_ReceiveNote_Items.Location = New System.Drawing.Point(3, 30)
        Me.grid_ReceiveNote_Items.Name = "grid_ReceiveNote_Items"
        Me.grid_ReceiveNote_Items.RowHeadersVisible = False
        Me.grid_ReceiveNote_Items.RowHeaderWidth = 20
        Me.grid_ReceiveNote_Items.ScrollHeight = 12
        Me.grid_ReceiveNote_Items.ScrollHPos = 0
        Me.grid_ReceiveNote_Items.ScrollVPos = 0
        Me.grid_ReceiveNote_Items.ScrollWidth = 12
        Me.grid_ReceiveNote_Items.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.grid_ReceiveNote_Items.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grid_ReceiveNote_Items.Size = New System.Drawing.Size(234, 188)
        Me.grid_ReceiveNote_Items.TabIndex = 25
        Column37.AlternatingStyle = "Text"
        Column37.DataMember = "Name"
        Column37.HeaderStyle = "Columnus"
        Column37.HeaderText = "Názov"
        Column37.SelectionStyle = "Text"
        Column37.Style = "Text"
        Column37.Width = 130
        Column38.Alignment = Renvaren.Controls.SmartGrid.Alignment.MiddleRight
        Column38.AlternatingStyle = "Text"
        Column38.DataMember = "AmountToSell"
        Column38.HeaderStyle = "Columnus"
        Column38.HeaderText = "Množstvo"
        Column38.SelectionStyle = "Text"
        Column38.Style = "Text"
        Column38.Width = 70
        Column39.Alignment = Renvaren.Controls.SmartGrid.Alignment.MiddleRight
        Column39.AlternatingStyle = "Text"
        Column39.DataMember = "PriceWithVAT"
        Column39.HeaderStyle = "Columnus"
        Column39.HeaderText = "Cena"
        Column39.SelectionStyle = "Text"
        Column39.Style = "Text"
        Column39.Width = 50
        Column40.Alignment = Renvaren.Controls.SmartGrid.Alignment.MiddleRight
        Column40.AlternatingStyle = "Text"
        Column40.DataMember = "PriceWithVATUnit"
        Column40.HeaderStyle = "Columnus"
        Column40.HeaderText = "Cena/MJ"
        Column40.SelectionStyle = "Text"
        Column40.Style = "Text"
        Column40.Width = 70
        Column41.AlternatingStyle = "Text"
        Column41.CustomizeCells = True
        Column41.DataMember = "GridUnit"
        Column41.HeaderStyle = "Columnus"
        Column41.HeaderText = "MJ"
        Column41.SelectionStyle = "Text"
        Column41.Style = "Text"
        Column41.Width = 40
        Column42.AlternatingStyle = "Text"
        Column42.CustomizeCells = True
        Column42.DataMember = "Number"
        Column42.HeaderStyle = "Columnus"
        Column42.HeaderText = "Číslo"
        Column42.SelectionStyle = "Text"
        Column42.Style = "Text"
        Column42.Width = 70
        Me.grid_ReceiveNote_Items.Columns.Add(Column37)
        Me.grid_ReceiveNote_Items.Columns.Add(Column38)
        Me.grid_ReceiveNote_Items.Columns.Add(Column39)
        Me.grid_ReceiveNote_Items.Columns.Add(Column40)
        Me.grid_ReceiveNote_Items.Columns.Add(Column41)
        Me.grid_ReceiveNote_Items.Columns.Add(Column42)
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
        'lbl_Total_Price
        '
        Me.lbl_Total_Price.Font = New System.Drawing.Font("Tahoma", 17.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Total_Price.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Total_Price.Location = New System.Drawing.Point(110, 233)
        Me.lbl_Total_Price.Name = "lbl_Total_Price"
        Me.lbl_Total_Price.Size = New System.Drawing.Size(88, 30)
        Me.lbl_Total_Price.Text = "0 €"
        Me.lbl_Total_Price.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frm_ReceiveNote_Items
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.lbl_Total_Price)
        Me.Controls.Add(Me.connection_Status)
        Me.Controls.Add(Me.imgbtn_Find)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Total_Amount)
        Me.Controls.Add(Me.btn_Plus)
        Me.Controls.Add(Me.ibnDelete)
        Me.Controls.Add(Me.btn_Keyboard)
        Me.Controls.Add(Me.txt_StockCard_Number)
        Me.Controls.Add(Me.grid_ReceiveNote_Items)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "frm_ReceiveNote_Items"
        Me.Text = "Príjemka"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grid_ReceiveNote_Items As Renvaren.Controls.SmartGrid.SmartGrid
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
    Friend WithEvents lbl_Total_Price As System.Windows.Forms.Label
End Class
