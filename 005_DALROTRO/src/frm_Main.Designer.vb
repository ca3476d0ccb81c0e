<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.lbl_AssemblyVersion = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.ListView_Menu = New System.Windows.Forms.ListView
        Me.ImgList_Menu = New System.Windows.Forms.ImageList
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.btn_close = New System.Windows.Forms.Button
        Me.fro_ConnectionStatus_MainForm = New SolraVo.Controls.ConnectionStatus
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_AssemblyVersion
        '
        Me.lbl_AssemblyVersion.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular)
        Me.lbl_AssemblyVersion.Location = New System.Drawing.Point(0, 277)
        Me.lbl_AssemblyVersion.Name = "lbl_AssemblyVersion"
        Me.lbl_AssemblyVersion.Size = New System.Drawing.Size(199, 12)
        Me.lbl_AssemblyVersion.Text = "ver."
        '
        'ListView_Menu
        '
        Me.ListView_Menu.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        ListViewItem1.ImageIndex = 2
        ListViewItem1.Text = "Inventúra"
        ListViewItem5.ImageIndex = 5
        ListViewItem5.Text = "Príjemka"
        ListViewItem2.ImageIndex = 4
        ListViewItem2.Text = "Objednávka prijatá"
        ListViewItem3.ImageIndex = 1
        ListViewItem3.Text = "Kontrola cien"
        ListViewItem7.ImageIndex = 7
        ListViewItem7.Text = "Výdajka"
        ListViewItem6.ImageIndex = 6
        ListViewItem6.Text = "Vyskladnenie objednávky"
        ListViewItem4.ImageIndex = 3
        ListViewItem4.Text = "Pokladničný účet"
        ListViewItem8.ImageIndex = 0
        ListViewItem8.Text = "Nastavenia"
        Me.ListView_Menu.Items.Add(ListViewItem1)
        Me.ListView_Menu.Items.Add(ListViewItem5)
        Me.ListView_Menu.Items.Add(ListViewItem2)
        Me.ListView_Menu.Items.Add(ListViewItem3)
        Me.ListView_Menu.Items.Add(ListViewItem7)
        Me.ListView_Menu.Items.Add(ListViewItem6)
        Me.ListView_Menu.Items.Add(ListViewItem4)
        Me.ListView_Menu.Items.Add(ListViewItem8)
        Me.ListView_Menu.LargeImageList = Me.ImgList_Menu
        Me.ListView_Menu.Location = New System.Drawing.Point(0, 29)
        Me.ListView_Menu.Name = "ListView_Menu"
        Me.ListView_Menu.Size = New System.Drawing.Size(240, 227)
        Me.ListView_Menu.TabIndex = 1
        '
        'ImgList_Menu
        '
        Me.ImgList_Menu.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgList_Menu.Images.Clear()
        Me.ImgList_Menu.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.ImgList_Menu.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.ImgList_Menu.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.ImgList_Menu.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        Me.ImgList_Menu.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.ImgList_Menu.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.ImgList_Menu.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.ImgList_Menu.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.btn_close)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(240, 23)
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(186, 18)
        Me.Label14.Text = "Hlavné menu"
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btn_close.Location = New System.Drawing.Point(217, 0)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(23, 23)
        Me.btn_close.TabIndex = 13
        Me.btn_close.Text = "X"
        '
        'fro_ConnectionStatus_MainForm
        '
        Me.fro_ConnectionStatus_MainForm.Location = New System.Drawing.Point(205, 257)
        Me.fro_ConnectionStatus_MainForm.Name = "fro_ConnectionStatus_MainForm"
        Me.fro_ConnectionStatus_MainForm.Size = New System.Drawing.Size(32, 32)
        Me.fro_ConnectionStatus_MainForm.TabIndex = 3
        '
        'frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.ControlBox = False
        Me.Controls.Add(Me.fro_ConnectionStatus_MainForm)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.ListView_Menu)
        Me.Controls.Add(Me.lbl_AssemblyVersion)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "frm_Main"
        Me.Text = "OBERON pre PDA (Online)"
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ISP As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents lbl_AssemblyVersion As System.Windows.Forms.Label
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents ListView_Menu As System.Windows.Forms.ListView
    Friend WithEvents ImgList_Menu As System.Windows.Forms.ImageList

    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents fro_ConnectionStatus_MainForm As SolraVo.Controls.ConnectionStatus
End Class
