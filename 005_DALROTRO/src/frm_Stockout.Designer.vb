<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Stockout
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
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Dim Column2 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column3 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column4 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Column5 As Renvaren.Controls.SmartGrid.Column = New Renvaren.Controls.SmartGrid.Column
        Dim Header As Renvaren.Controls.SmartGrid.Style = New Renvaren.Controls.SmartGrid.Style
        Dim Style4 As Renvaren.Controls.SmartGrid.Style = New Renvaren.Controls.SmartGrid.Style
        Dim AlternatingStyle As Renvaren.Controls.SmartGrid.Style = New Renvaren.Controls.SmartGrid.Style
        Dim Style5 As Renvaren.Controls.SmartGrid.Style = New Renvaren.Controls.SmartGrid.Style
        Me.grid_Orders = New Renvaren.Controls.SmartGrid.SmartGrid
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem1.Text = "Možnosti"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "Refresh"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "Späť"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "Vybrať"
        '
        'Header
        '
        Header.Name = "Header"
        '
        'Style4
        '
        Style4.Name = "Style"
        '
        'AlternatingStyle
        '
        AlternatingStyle.Name = "AlternatingStyle"
        '
        'Style5
        '
        Style5.Name = "SelectionStyle"
        Style5.TextAlignment = CType(0, Renvaren.Controls.SmartGrid.Alignment)
        '
        'Header
        '
        Header.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(255, Byte), Integer))
        Header.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular)
        '
        'AlternatingStyle
        '
        AlternatingStyle.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular)
        '
        'Style4
        '
        Style4.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular)
        '
        'Style5
        '
        Style5.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Bold)
        '
        'Header
        '
        Header.Font = New System.Drawing.Font("Tahoma", 13.0!, System.Drawing.FontStyle.Regular)
        '
        'AlternatingStyle
        '
        AlternatingStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Style4
        '
        Style4.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'Style5
        '
        Style5.BackColor = System.Drawing.Color.Black
        Style5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(216, Byte), Integer))
        '
        'grid_Orders
        '
        Me.grid_Orders.ActiveColumnIndex = -1
        Me.grid_Orders.ActiveRowIndex = -1
        Me.grid_Orders.AllowResize = False
        Me.grid_Orders.AlternatingBackColor = System.Drawing.SystemColors.Window
        Me.grid_Orders.AlternatingForeColor = System.Drawing.SystemColors.WindowText
        Me.grid_Orders.BackColor = System.Drawing.SystemColors.Window
        Me.grid_Orders.BackgroundColor = System.Drawing.SystemColors.AppWorkspace
        Me.grid_Orders.Border = True
        Me.grid_Orders.ColumnHeaderHeight = 30
        Me.grid_Orders.ColumnHeadersVisible = True
        Me.grid_Orders.DataSource = Nothing
        Me.grid_Orders.DelayLoad = False
        Me.grid_Orders.DockedColumns = 0
        Me.grid_Orders.DockedRows = 0
        Me.grid_Orders.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grid_Orders.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grid_Orders.FreeSpaceWidth = 0
        Me.grid_Orders.FullRowSelect = False
        Me.grid_Orders.GridLineColor = System.Drawing.Color.Gray
        Me.grid_Orders.GridLines = True
        Me.grid_Orders.HeaderBackColor = System.Drawing.SystemColors.Control
        Me.grid_Orders.HeaderFont = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.grid_Orders.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grid_Orders.Location = New System.Drawing.Point(3, 3)
        Me.grid_Orders.Name = "grid_Orders"
        Me.grid_Orders.RowHeadersVisible = False
        Me.grid_Orders.RowHeaderWidth = 20
        Me.grid_Orders.ScrollHeight = 12
        Me.grid_Orders.ScrollHPos = 0
        Me.grid_Orders.ScrollVPos = 0
        Me.grid_Orders.ScrollWidth = 12
        Me.grid_Orders.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.grid_Orders.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grid_Orders.Size = New System.Drawing.Size(234, 262)
        Me.grid_Orders.TabIndex = 1
        '
        'Column2
        '
        Column2.Style = "Style"
        Column2.SelectionStyle = "SelectionStyle"
        Column2.AlternatingStyle = "AlternatingStyle"
        Column2.HeaderStyle = "Header"
        Column2.DataMember = "BusinessPartner_Branch"
        Column2.HeaderText = "Prevádzka"
        Column2.Width = 110
        '
        'Column4
        '
        Column4.Style = "Style"
        Column4.SelectionStyle = "SelectionStyle"
        Column4.AlternatingStyle = "AlternatingStyle"
        Column4.HeaderStyle = "Header"
        Column4.DataMember = "Document_Number"
        Column4.HeaderText = "Číslo"
        Column4.Width = 100
        '
        'Column3
        '
        Column3.Style = "Style"
        Column3.HeaderStyle = "Header"
        Column3.SelectionStyle = "SelectionStyle"
        Column3.AlternatingStyle = "AlternatingStyle"
        Column3.DataMember = "BusinessPartner_Name"
        Column3.HeaderText = "Dodávateľ"
        Column3.Width = 130
        '
        'Column5
        '
        Column5.Style = "Style"
        Column5.SelectionStyle = "SelectionStyle"
        Column5.AlternatingStyle = "AlternatingStyle"
        Column5.HeaderStyle = "Header"
        Column5.DataMember = "Date_Delivery"
        Column5.HeaderText = "Dodanie do"
        Column5.Width = 90
        '
        'grid_Orders
        '
        Me.grid_Orders.Columns.Add(Column3)
        Me.grid_Orders.Columns.Add(Column2)
        Me.grid_Orders.Columns.Add(Column5)
        Me.grid_Orders.Columns.Add(Column4)
        Me.grid_Orders.Styles.Add(Header)
        Me.grid_Orders.Styles.Add(Style5)
        Me.grid_Orders.Styles.Add(AlternatingStyle)
        Me.grid_Orders.Styles.Add(Style4)
        '
        'frm_Stockout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.grid_Orders)
        Me.Menu = Me.mainMenu1
        Me.Name = "frm_Stockout"
        Me.Text = "Vyskladnenie"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grid_Orders As Renvaren.Controls.SmartGrid.SmartGrid
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
End Class
