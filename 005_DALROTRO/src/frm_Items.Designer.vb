Partial Class frm_Items
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim Column1 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column3 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column4 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column2 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column5 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Items))
        Me.btn_Keyboard = New System.Windows.Forms.Button
        Me.txt_StockCard_Number = New System.Windows.Forms.TextBox
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ISP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.TimerBarCode = New System.Windows.Forms.Timer
        Me.ibnDelete = New ImageButton_CE.ImageButton
        Me.SmartGrid1 = New Renvaren.Controls.SmartGrid.SmartGrid
        Me.btn_Plus = New ImageButton_CE.ImageButton
        Me.btn_Minus = New ImageButton_CE.ImageButton
        Me.lbl_Total_Amount = New System.Windows.Forms.Label
        Me.lbl_Total_Price = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgbtn_AddValue = New ImageButton_CE.ImageButton
        Me.imgbtn_Find = New ImageButton_CE.ImageButton
        Me.imgbtn_AmountHistory = New ImageButton_CE.ImageButton
        Me.SuspendLayout()
        '
        'btn_Keyboard
        '
        Me.btn_Keyboard.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.btn_Keyboard.Location = New System.Drawing.Point(214, 3)
        Me.btn_Keyboard.Name = "btn_Keyboard"
        Me.btn_Keyboard.Size = New System.Drawing.Size(23, 21)
        Me.btn_Keyboard.TabIndex = 17
        Me.btn_Keyboard.Text = "Aa."
        '
        'txt_StockCard_Number
        '
        Me.txt_StockCard_Number.Location = New System.Drawing.Point(3, 3)
        Me.txt_StockCard_Number.Name = "txt_StockCard_Number"
        Me.txt_StockCard_Number.Size = New System.Drawing.Size(177, 21)
        Me.txt_StockCard_Number.TabIndex = 16
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Späť"
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Odoslať"
        '
        'TimerBarCode
        '
        Me.TimerBarCode.Enabled = True
        '
        'ibnDelete
        '
        Me.ibnDelete.DisableIamge = CType(resources.GetObject("ibnDelete.DisableIamge"), System.Drawing.Image)
        Me.ibnDelete.DownImage = CType(resources.GetObject("ibnDelete.DownImage"), System.Drawing.Image)
        Me.ibnDelete.Location = New System.Drawing.Point(78, 224)
        Me.ibnDelete.Name = "ibnDelete"
        Me.ibnDelete.NormalImage = CType(resources.GetObject("ibnDelete.NormalImage"), System.Drawing.Image)
        Me.ibnDelete.Size = New System.Drawing.Size(19, 19)
        Me.ibnDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ibnDelete.TabIndex = 24
        Me.ibnDelete.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.ibnDelete.Transarency_Transform = False
        Me.ibnDelete.Transarency_Transform_OnHover = False
        '
        'SmartGrid1
        '
        Me.SmartGrid1.ActiveColumnIndex = -1
        Me.SmartGrid1.ActiveRowIndex = -1
        Me.SmartGrid1.AllowResize = False
        Me.SmartGrid1.AlternatingBackColor = System.Drawing.SystemColors.Window
        Me.SmartGrid1.AlternatingForeColor = System.Drawing.SystemColors.WindowText
        Me.SmartGrid1.BackColor = System.Drawing.SystemColors.Window
        Me.SmartGrid1.BackgroundColor = System.Drawing.SystemColors.AppWorkspace
        Me.SmartGrid1.Border = True
        Me.SmartGrid1.ColumnHeaderHeight = 25
        Me.SmartGrid1.ColumnHeadersVisible = True
        Me.SmartGrid1.DataSource = Nothing
        Me.SmartGrid1.DelayLoad = False
        Me.SmartGrid1.DockedColumns = 0
        Me.SmartGrid1.DockedRows = 0
        Me.SmartGrid1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.SmartGrid1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SmartGrid1.FreeSpaceWidth = 0
        Me.SmartGrid1.FullRowSelect = True
        Me.SmartGrid1.GridLineColor = System.Drawing.Color.Gray
        Me.SmartGrid1.GridLines = True
        Me.SmartGrid1.HeaderBackColor = System.Drawing.SystemColors.Control
        Me.SmartGrid1.HeaderFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.SmartGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.SmartGrid1.Location = New System.Drawing.Point(3, 30)
        Me.SmartGrid1.Name = "SmartGrid1"
        Me.SmartGrid1.RowHeadersVisible = False
        Me.SmartGrid1.RowHeaderWidth = 20
        Me.SmartGrid1.ScrollHeight = 12
        Me.SmartGrid1.ScrollHPos = 0
        Me.SmartGrid1.ScrollVPos = 0
        Me.SmartGrid1.ScrollWidth = 12
        Me.SmartGrid1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.SmartGrid1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.SmartGrid1.Size = New System.Drawing.Size(234, 188)
        Me.SmartGrid1.TabIndex = 25
        Column1.Alignment = Renvaren.Controls.SmartGrid.Alignment.MiddleRight
        Column1.AlternatingStyle = "Text"
        Column1.DataMember = "AmountToSell"
        Column1.HeaderStyle = "Columnus"
        Column1.HeaderText = "MN"
        Column1.SelectionStyle = "Text"
        Column1.Style = "Text"
        Column1.Width = 40
        Column3.AlternatingStyle = "Text"
        Column3.CustomizeCells = True
        Column3.DataMember = "Number"
        Column3.HeaderStyle = "Columnus"
        Column3.HeaderText = "Číslo"
        Column3.SelectionStyle = "Text"
        Column3.Style = "Text"
        Column3.Width = 70
        Column4.AlternatingStyle = "Text"
        Column4.CustomizeCells = True
        Column4.DataMember = "GridUnit"
        Column4.HeaderStyle = "Columnus"
        Column4.HeaderText = "MJ"
        Column4.SelectionStyle = "Text"
        Column4.Style = "Text"
        Column4.Width = 30
        Column2.AlternatingStyle = "Text"
        Column2.DataMember = "Name"
        Column2.HeaderStyle = "Columnus"
        Column2.HeaderText = "Názov"
        Column2.SelectionStyle = "Text"
        Column2.Style = "Text"
        Column2.Width = 160
        Column5.Alignment = Renvaren.Controls.SmartGrid.Alignment.MiddleRight
        Column5.AlternatingStyle = "Text"
        Column5.DataMember = "Price_WithVAT"
        Column5.HeaderStyle = "Columnus"
        Column5.HeaderText = "Cena"
        Column5.SelectionStyle = "Text"
        Column5.Style = "Text"
        Column5.Width = 50
        Me.SmartGrid1.Columns.Add(Column2)
        Me.SmartGrid1.Columns.Add(Column1)
        Me.SmartGrid1.Columns.Add(Column5)
        Me.SmartGrid1.Columns.Add(Column4)
        Me.SmartGrid1.Columns.Add(Column3)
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
        Me.btn_Plus.TabIndex = 26
        Me.btn_Plus.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.btn_Plus.Transarency_Transform = False
        Me.btn_Plus.Transarency_Transform_OnHover = False
        '
        'btn_Minus
        '
        Me.btn_Minus.DisableIamge = CType(resources.GetObject("btn_Minus.DisableIamge"), System.Drawing.Image)
        Me.btn_Minus.DownImage = CType(resources.GetObject("btn_Minus.DownImage"), System.Drawing.Image)
        Me.btn_Minus.Location = New System.Drawing.Point(28, 224)
        Me.btn_Minus.Name = "btn_Minus"
        Me.btn_Minus.NormalImage = CType(resources.GetObject("btn_Minus.NormalImage"), System.Drawing.Image)
        Me.btn_Minus.Size = New System.Drawing.Size(19, 19)
        Me.btn_Minus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btn_Minus.TabIndex = 27
        Me.btn_Minus.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.btn_Minus.Transarency_Transform = False
        Me.btn_Minus.Transarency_Transform_OnHover = False
        '
        'lbl_Total_Amount
        '
        Me.lbl_Total_Amount.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Total_Amount.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Total_Amount.Location = New System.Drawing.Point(91, 246)
        Me.lbl_Total_Amount.Name = "lbl_Total_Amount"
        Me.lbl_Total_Amount.Size = New System.Drawing.Size(44, 20)
        Me.lbl_Total_Amount.Text = "0"
        '
        'lbl_Total_Price
        '
        Me.lbl_Total_Price.Font = New System.Drawing.Font("Tahoma", 17.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_Total_Price.ForeColor = System.Drawing.SystemColors.Desktop
        Me.lbl_Total_Price.Location = New System.Drawing.Point(131, 224)
        Me.lbl_Total_Price.Name = "lbl_Total_Price"
        Me.lbl_Total_Price.Size = New System.Drawing.Size(106, 30)
        Me.lbl_Total_Price.Text = "0 €"
        Me.lbl_Total_Price.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 246)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.Text = "Počet položiek:"
        '
        'imgbtn_AddValue
        '
        Me.imgbtn_AddValue.DisableIamge = CType(resources.GetObject("imgbtn_AddValue.DisableIamge"), System.Drawing.Image)
        Me.imgbtn_AddValue.DownImage = CType(resources.GetObject("imgbtn_AddValue.DownImage"), System.Drawing.Image)
        Me.imgbtn_AddValue.Location = New System.Drawing.Point(53, 224)
        Me.imgbtn_AddValue.Name = "imgbtn_AddValue"
        Me.imgbtn_AddValue.NormalImage = CType(resources.GetObject("imgbtn_AddValue.NormalImage"), System.Drawing.Image)
        Me.imgbtn_AddValue.Size = New System.Drawing.Size(19, 19)
        Me.imgbtn_AddValue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgbtn_AddValue.TabIndex = 32
        Me.imgbtn_AddValue.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.imgbtn_AddValue.Transarency_Transform = False
        Me.imgbtn_AddValue.Transarency_Transform_OnHover = False
        '
        'imgbtn_Find
        '
        Me.imgbtn_Find.DisableIamge = CType(resources.GetObject("imgbtn_Find.DisableIamge"), System.Drawing.Image)
        Me.imgbtn_Find.DownImage = CType(resources.GetObject("imgbtn_Find.DownImage"), System.Drawing.Image)
        Me.imgbtn_Find.Location = New System.Drawing.Point(186, 3)
        Me.imgbtn_Find.Name = "imgbtn_Find"
        Me.imgbtn_Find.NormalImage = CType(resources.GetObject("imgbtn_Find.NormalImage"), System.Drawing.Image)
        Me.imgbtn_Find.Size = New System.Drawing.Size(22, 22)
        Me.imgbtn_Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgbtn_Find.TabIndex = 36
        Me.imgbtn_Find.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.imgbtn_Find.Transarency_Transform = False
        Me.imgbtn_Find.Transarency_Transform_OnHover = False
        '
        'imgbtn_AmountHistory
        '
        Me.imgbtn_AmountHistory.DisableIamge = CType(resources.GetObject("imgbtn_AmountHistory.DisableIamge"), System.Drawing.Image)
        Me.imgbtn_AmountHistory.DownImage = CType(resources.GetObject("imgbtn_AmountHistory.DownImage"), System.Drawing.Image)
        Me.imgbtn_AmountHistory.Location = New System.Drawing.Point(103, 224)
        Me.imgbtn_AmountHistory.Name = "imgbtn_AmountHistory"
        Me.imgbtn_AmountHistory.NormalImage = CType(resources.GetObject("imgbtn_AmountHistory.NormalImage"), System.Drawing.Image)
        Me.imgbtn_AmountHistory.Size = New System.Drawing.Size(19, 19)
        Me.imgbtn_AmountHistory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgbtn_AmountHistory.TabIndex = 40
        Me.imgbtn_AmountHistory.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.imgbtn_AmountHistory.Transarency_Transform = False
        Me.imgbtn_AmountHistory.Transarency_Transform_OnHover = False
        '
        'frm_Items
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.SmartGrid1)
        Me.Controls.Add(Me.imgbtn_AmountHistory)
        Me.Controls.Add(Me.imgbtn_Find)
        Me.Controls.Add(Me.imgbtn_AddValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Total_Price)
        Me.Controls.Add(Me.lbl_Total_Amount)
        Me.Controls.Add(Me.btn_Minus)
        Me.Controls.Add(Me.btn_Plus)
        Me.Controls.Add(Me.ibnDelete)
        Me.Controls.Add(Me.btn_Keyboard)
        Me.Controls.Add(Me.txt_StockCard_Number)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.MinimizeBox = False
        Me.Name = "frm_Items"
        Me.Text = "Predajka"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Keyboard As System.Windows.Forms.Button
    Friend WithEvents txt_StockCard_Number As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ISP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents TimerBarCode As System.Windows.Forms.Timer
    Friend WithEvents ibnDelete As ImageButton_CE.ImageButton
    Friend WithEvents SmartGrid1 As Renvaren.Controls.SmartGrid.SmartGrid
    Friend WithEvents btn_Plus As ImageButton_CE.ImageButton
    Friend WithEvents btn_Minus As ImageButton_CE.ImageButton
    Friend WithEvents lbl_Total_Amount As System.Windows.Forms.Label
    Friend WithEvents lbl_Total_Price As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents imgbtn_AddValue As ImageButton_CE.ImageButton
    Friend WithEvents imgbtn_Find As ImageButton_CE.ImageButton
    Friend WithEvents imgbtn_AmountHistory As ImageButton_CE.ImageButton
    Protected WithEvents MenuItem2 As System.Windows.Forms.MenuItem


End Class
