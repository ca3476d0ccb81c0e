<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PriceChecker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PriceChecker))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_StockCard_Number = New System.Windows.Forms.TextBox
        Me.txt_StockCard_Description = New System.Windows.Forms.TextBox
        Me.txt_SaveStatus = New System.Windows.Forms.TextBox
        Me.TimerBarCode = New System.Windows.Forms.Timer
        Me.btn_MarkStockCard = New System.Windows.Forms.Button
        Me.btn_UnmarkStockCard = New System.Windows.Forms.Button
        Me.btn_UnmarkAll = New System.Windows.Forms.Button
        Me.btn_Close = New System.Windows.Forms.Button
        Me.ISP = New Microsoft.WindowsCE.Forms.InputPanel
        Me.txt_SalesPrice = New System.Windows.Forms.Label
        Me.btn_Keyboard = New System.Windows.Forms.Button
        Me.lbl_Time = New System.Windows.Forms.Label
        Me.Timer_TimeNow = New System.Windows.Forms.Timer
        Me.fro_ConnectionStatus = New SolraVo.Controls.ConnectionStatus
        Me.imgbtn_Find = New ImageButton_CE.ImageButton
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.Text = "Predajná cena:"
        '
        'txt_StockCard_Number
        '
        Me.txt_StockCard_Number.Location = New System.Drawing.Point(3, 16)
        Me.txt_StockCard_Number.Name = "txt_StockCard_Number"
        Me.txt_StockCard_Number.Size = New System.Drawing.Size(177, 21)
        Me.txt_StockCard_Number.TabIndex = 1
        '
        'txt_StockCard_Description
        '
        Me.txt_StockCard_Description.Location = New System.Drawing.Point(4, 43)
        Me.txt_StockCard_Description.Multiline = True
        Me.txt_StockCard_Description.Name = "txt_StockCard_Description"
        Me.txt_StockCard_Description.ReadOnly = True
        Me.txt_StockCard_Description.Size = New System.Drawing.Size(233, 80)
        Me.txt_StockCard_Description.TabIndex = 0
        Me.txt_StockCard_Description.TabStop = False
        '
        'txt_SaveStatus
        '
        Me.txt_SaveStatus.Location = New System.Drawing.Point(91, 245)
        Me.txt_SaveStatus.Multiline = True
        Me.txt_SaveStatus.Name = "txt_SaveStatus"
        Me.txt_SaveStatus.Size = New System.Drawing.Size(80, 21)
        Me.txt_SaveStatus.TabIndex = 11
        Me.txt_SaveStatus.TabStop = False
        '
        'TimerBarCode
        '
        '
        'btn_MarkStockCard
        '
        Me.btn_MarkStockCard.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btn_MarkStockCard.Location = New System.Drawing.Point(111, 174)
        Me.btn_MarkStockCard.Name = "btn_MarkStockCard"
        Me.btn_MarkStockCard.Size = New System.Drawing.Size(126, 52)
        Me.btn_MarkStockCard.TabIndex = 3
        Me.btn_MarkStockCard.Text = "Označiť"
        '
        'btn_UnmarkStockCard
        '
        Me.btn_UnmarkStockCard.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btn_UnmarkStockCard.Location = New System.Drawing.Point(4, 174)
        Me.btn_UnmarkStockCard.Name = "btn_UnmarkStockCard"
        Me.btn_UnmarkStockCard.Size = New System.Drawing.Size(103, 23)
        Me.btn_UnmarkStockCard.TabIndex = 4
        Me.btn_UnmarkStockCard.Text = "Odznačiť"
        '
        'btn_UnmarkAll
        '
        Me.btn_UnmarkAll.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btn_UnmarkAll.Location = New System.Drawing.Point(4, 203)
        Me.btn_UnmarkAll.Name = "btn_UnmarkAll"
        Me.btn_UnmarkAll.Size = New System.Drawing.Size(103, 23)
        Me.btn_UnmarkAll.TabIndex = 5
        Me.btn_UnmarkAll.Text = "Odznačiť všetko"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(177, 245)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(60, 21)
        Me.btn_Close.TabIndex = 0
        Me.btn_Close.TabStop = False
        Me.btn_Close.Text = "Zatvoriť"
        '
        'txt_SalesPrice
        '
        Me.txt_SalesPrice.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txt_SalesPrice.Location = New System.Drawing.Point(111, 130)
        Me.txt_SalesPrice.Name = "txt_SalesPrice"
        Me.txt_SalesPrice.Size = New System.Drawing.Size(126, 41)
        '
        'btn_Keyboard
        '
        Me.btn_Keyboard.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.btn_Keyboard.Location = New System.Drawing.Point(214, 16)
        Me.btn_Keyboard.Name = "btn_Keyboard"
        Me.btn_Keyboard.Size = New System.Drawing.Size(23, 21)
        Me.btn_Keyboard.TabIndex = 15
        Me.btn_Keyboard.Text = "Aa."
        '
        'lbl_Time
        '
        Me.lbl_Time.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lbl_Time.Location = New System.Drawing.Point(199, 3)
        Me.lbl_Time.Name = "lbl_Time"
        Me.lbl_Time.Size = New System.Drawing.Size(38, 10)
        '
        'Timer_TimeNow
        '
        '
        'fro_ConnectionStatus
        '
        Me.fro_ConnectionStatus.Location = New System.Drawing.Point(4, 240)
        Me.fro_ConnectionStatus.Name = "fro_ConnectionStatus"
        Me.fro_ConnectionStatus.Size = New System.Drawing.Size(32, 32)
        Me.fro_ConnectionStatus.TabIndex = 18
        '
        'imgbtn_Find
        '
        Me.imgbtn_Find.DisableIamge = CType(resources.GetObject("imgbtn_Find.DisableIamge"), System.Drawing.Image)
        Me.imgbtn_Find.DownImage = CType(resources.GetObject("imgbtn_Find.DownImage"), System.Drawing.Image)
        Me.imgbtn_Find.Location = New System.Drawing.Point(186, 15)
        Me.imgbtn_Find.Name = "imgbtn_Find"
        Me.imgbtn_Find.NormalImage = CType(resources.GetObject("imgbtn_Find.NormalImage"), System.Drawing.Image)
        Me.imgbtn_Find.Size = New System.Drawing.Size(22, 22)
        Me.imgbtn_Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgbtn_Find.TabIndex = 35
        Me.imgbtn_Find.Transarency_Point = New System.Drawing.Point(0, 0)
        Me.imgbtn_Find.Transarency_Transform = False
        Me.imgbtn_Find.Transarency_Transform_OnHover = False
        '
        'frm_PriceChecker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.imgbtn_Find)
        Me.Controls.Add(Me.fro_ConnectionStatus)
        Me.Controls.Add(Me.lbl_Time)
        Me.Controls.Add(Me.btn_Keyboard)
        Me.Controls.Add(Me.txt_SalesPrice)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_UnmarkAll)
        Me.Controls.Add(Me.btn_UnmarkStockCard)
        Me.Controls.Add(Me.btn_MarkStockCard)
        Me.Controls.Add(Me.txt_SaveStatus)
        Me.Controls.Add(Me.txt_StockCard_Description)
        Me.Controls.Add(Me.txt_StockCard_Number)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "frm_PriceChecker"
        Me.Text = "Kontrola cien"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_StockCard_Number As System.Windows.Forms.TextBox
    Friend WithEvents txt_StockCard_Description As System.Windows.Forms.TextBox
    Friend WithEvents Timer_Connection As System.Windows.Forms.Timer
    Friend WithEvents TimerBarCode As System.Windows.Forms.Timer
    Friend WithEvents btn_MarkStockCard As System.Windows.Forms.Button
    Friend WithEvents btn_UnmarkStockCard As System.Windows.Forms.Button
    Friend WithEvents btn_UnmarkAll As System.Windows.Forms.Button
    Friend WithEvents txt_SaveStatus As System.Windows.Forms.TextBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents ISP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents txt_SalesPrice As System.Windows.Forms.Label
    Friend WithEvents btn_Keyboard As System.Windows.Forms.Button
    Friend WithEvents lbl_Time As System.Windows.Forms.Label
    Friend WithEvents Timer_TimeNow As System.Windows.Forms.Timer
    Friend WithEvents fro_ConnectionStatus As SolraVo.Controls.ConnectionStatus
    Friend WithEvents imgbtn_Find As ImageButton_CE.ImageButton
End Class
