<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Scan_Settings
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txt_UserName = New System.Windows.Forms.TextBox
        Me.txt_UserPassword = New System.Windows.Forms.TextBox
        Me.lbl_Password = New System.Windows.Forms.Label
        Me.lbl_Name = New System.Windows.Forms.Label
        Me.btn_LogIn = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btn_close = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.btn_TestConnection = New System.Windows.Forms.Button
        Me.txt_WebserviceUrl = New System.Windows.Forms.TextBox
        Me.lbl_ip = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Cmb_StockList = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chk_KeyBoard_Show = New System.Windows.Forms.CheckBox
        Me.lbl_Keyboard_Show = New System.Windows.Forms.Label
        Me.chk_AskAmount = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btn_FillCompanyData = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtbox_ICDPH = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtbox_DIC = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtbox_ICO = New System.Windows.Forms.TextBox
        Me.txtbox_stat = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtbox_psc = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtbox_obec = New System.Windows.Forms.TextBox
        Me.txtbox_Ulica = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtbox_Name = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.chk_ShowCRCode = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.chk_ShowCompletedOrders = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmb_OrdersDate = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmb_XMLCommunication = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tab_Branch = New System.Windows.Forms.TabPage
        Me.cmb_branches = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.cmb_MovementDocumentType = New System.Windows.Forms.ComboBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.lbl_KeyCode_CallUp = New System.Windows.Forms.Label
        Me.lbl_KeyCode_ESC = New System.Windows.Forms.Label
        Me.lbl_KeyCode_Enter = New System.Windows.Forms.Label
        Me.btn_SetCall = New System.Windows.Forms.Button
        Me.btn_SetESC = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.btn_SetEnter = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbl_ESC = New System.Windows.Forms.Label
        Me.lbl_Enter = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.Label18 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tab_Branch.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.tab_Branch)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 275)
        Me.TabControl1.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txt_UserName)
        Me.TabPage1.Controls.Add(Me.txt_UserPassword)
        Me.TabPage1.Controls.Add(Me.lbl_Password)
        Me.TabPage1.Controls.Add(Me.lbl_Name)
        Me.TabPage1.Controls.Add(Me.btn_LogIn)
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.btn_TestConnection)
        Me.TabPage1.Controls.Add(Me.txt_WebserviceUrl)
        Me.TabPage1.Controls.Add(Me.lbl_ip)
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(240, 252)
        Me.TabPage1.Text = "Komunikácia"
        '
        'txt_UserName
        '
        Me.txt_UserName.Location = New System.Drawing.Point(64, 143)
        Me.txt_UserName.Name = "txt_UserName"
        Me.txt_UserName.Size = New System.Drawing.Size(173, 21)
        Me.txt_UserName.TabIndex = 24
        '
        'txt_UserPassword
        '
        Me.txt_UserPassword.Location = New System.Drawing.Point(64, 172)
        Me.txt_UserPassword.Name = "txt_UserPassword"
        Me.txt_UserPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_UserPassword.Size = New System.Drawing.Size(173, 21)
        Me.txt_UserPassword.TabIndex = 22
        '
        'lbl_Password
        '
        Me.lbl_Password.Location = New System.Drawing.Point(3, 175)
        Me.lbl_Password.Name = "lbl_Password"
        Me.lbl_Password.Size = New System.Drawing.Size(55, 20)
        Me.lbl_Password.Text = "Heslo:"
        '
        'lbl_Name
        '
        Me.lbl_Name.Location = New System.Drawing.Point(3, 146)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(55, 20)
        Me.lbl_Name.Text = "Meno:"
        '
        'btn_LogIn
        '
        Me.btn_LogIn.Location = New System.Drawing.Point(64, 199)
        Me.btn_LogIn.Name = "btn_LogIn"
        Me.btn_LogIn.Size = New System.Drawing.Size(173, 27)
        Me.btn_LogIn.TabIndex = 23
        Me.btn_LogIn.Text = "Otestovať prihlásenie"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.btn_close)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(240, 23)
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btn_close.Location = New System.Drawing.Point(217, 0)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(23, 23)
        Me.btn_close.TabIndex = 14
        Me.btn_close.Text = "X"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(212, 18)
        Me.Label14.Text = "Komunikácia"
        '
        'btn_TestConnection
        '
        Me.btn_TestConnection.Location = New System.Drawing.Point(3, 79)
        Me.btn_TestConnection.Name = "btn_TestConnection"
        Me.btn_TestConnection.Size = New System.Drawing.Size(234, 27)
        Me.btn_TestConnection.TabIndex = 17
        Me.btn_TestConnection.Text = "Otestovať pripojenie"
        '
        'txt_WebserviceUrl
        '
        Me.txt_WebserviceUrl.Location = New System.Drawing.Point(3, 50)
        Me.txt_WebserviceUrl.Name = "txt_WebserviceUrl"
        Me.txt_WebserviceUrl.Size = New System.Drawing.Size(234, 21)
        Me.txt_WebserviceUrl.TabIndex = 16
        '
        'lbl_ip
        '
        Me.lbl_ip.Location = New System.Drawing.Point(3, 29)
        Me.lbl_ip.Name = "lbl_ip"
        Me.lbl_ip.Size = New System.Drawing.Size(234, 18)
        Me.lbl_ip.Text = "Url adresa webovej služby:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Cmb_StockList)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.RadioButton4)
        Me.TabPage2.Controls.Add(Me.RadioButton3)
        Me.TabPage2.Controls.Add(Me.RadioButton2)
        Me.TabPage2.Controls.Add(Me.RadioButton1)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(232, 249)
        Me.TabPage2.Text = "Predaj"
        '
        'Cmb_StockList
        '
        Me.Cmb_StockList.Location = New System.Drawing.Point(54, 199)
        Me.Cmb_StockList.Name = "Cmb_StockList"
        Me.Cmb_StockList.Size = New System.Drawing.Size(179, 22)
        Me.Cmb_StockList.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(3, 203)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 18)
        Me.Label16.Text = "Sklad:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chk_KeyBoard_Show)
        Me.Panel1.Controls.Add(Me.lbl_Keyboard_Show)
        Me.Panel1.Controls.Add(Me.chk_AskAmount)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(1, 124)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(236, 76)
        '
        'chk_KeyBoard_Show
        '
        Me.chk_KeyBoard_Show.Location = New System.Drawing.Point(123, 44)
        Me.chk_KeyBoard_Show.Name = "chk_KeyBoard_Show"
        Me.chk_KeyBoard_Show.Size = New System.Drawing.Size(100, 20)
        Me.chk_KeyBoard_Show.TabIndex = 24
        Me.chk_KeyBoard_Show.Text = "Zobrazovať"
        '
        'lbl_Keyboard_Show
        '
        Me.lbl_Keyboard_Show.Location = New System.Drawing.Point(6, 44)
        Me.lbl_Keyboard_Show.Name = "lbl_Keyboard_Show"
        Me.lbl_Keyboard_Show.Size = New System.Drawing.Size(111, 20)
        Me.lbl_Keyboard_Show.Text = "Klávesnica:"
        '
        'chk_AskAmount
        '
        Me.chk_AskAmount.Location = New System.Drawing.Point(123, 11)
        Me.chk_AskAmount.Name = "chk_AskAmount"
        Me.chk_AskAmount.Size = New System.Drawing.Size(100, 20)
        Me.chk_AskAmount.TabIndex = 20
        Me.chk_AskAmount.Text = "Pýtať sa"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 33)
        Me.Label4.Text = "Spôsob zadávania množstva:"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(232, 23)
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(217, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "X"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(3, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(212, 18)
        Me.Label13.Text = "Predaj"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(128, 103)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(90, 15)
        Me.RadioButton4.TabIndex = 9
        Me.RadioButton4.TabStop = False
        Me.RadioButton4.Text = "Cena 4"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(128, 82)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(90, 15)
        Me.RadioButton3.TabIndex = 8
        Me.RadioButton3.TabStop = False
        Me.RadioButton3.Text = "Cena 3"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(128, 61)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 15)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.TabStop = False
        Me.RadioButton2.Text = "Cena 2"
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(129, 40)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 15)
        Me.RadioButton1.TabIndex = 6
        Me.RadioButton1.Text = "Cena 1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 33)
        Me.Label1.Text = "Zobrazovať predajnú cenu :"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.btn_FillCompanyData)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.txtbox_ICDPH)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtbox_DIC)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.txtbox_ICO)
        Me.TabPage3.Controls.Add(Me.txtbox_stat)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.txtbox_psc)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.txtbox_obec)
        Me.TabPage3.Controls.Add(Me.txtbox_Ulica)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.txtbox_Name)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Location = New System.Drawing.Point(0, 0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(232, 249)
        Me.TabPage3.Text = "Firma"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(232, 23)
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.Location = New System.Drawing.Point(217, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 23)
        Me.Button2.TabIndex = 36
        Me.Button2.Text = "X"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(212, 18)
        Me.Label3.Text = "Údaje o firme"
        '
        'btn_FillCompanyData
        '
        Me.btn_FillCompanyData.Location = New System.Drawing.Point(71, 229)
        Me.btn_FillCompanyData.Name = "btn_FillCompanyData"
        Me.btn_FillCompanyData.Size = New System.Drawing.Size(162, 20)
        Me.btn_FillCompanyData.TabIndex = 23
        Me.btn_FillCompanyData.Text = "Stiahnuť údaje firmy"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 195)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 20)
        Me.Label10.Text = "IČ DPH:"
        '
        'txtbox_ICDPH
        '
        Me.txtbox_ICDPH.Location = New System.Drawing.Point(71, 194)
        Me.txtbox_ICDPH.Name = "txtbox_ICDPH"
        Me.txtbox_ICDPH.Size = New System.Drawing.Size(162, 21)
        Me.txtbox_ICDPH.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 20)
        Me.Label9.Text = "DIČ:"
        '
        'txtbox_DIC
        '
        Me.txtbox_DIC.Location = New System.Drawing.Point(71, 167)
        Me.txtbox_DIC.Name = "txtbox_DIC"
        Me.txtbox_DIC.Size = New System.Drawing.Size(162, 21)
        Me.txtbox_DIC.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(7, 141)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 20)
        Me.Label8.Text = "IČO:"
        '
        'txtbox_ICO
        '
        Me.txtbox_ICO.Location = New System.Drawing.Point(71, 140)
        Me.txtbox_ICO.Name = "txtbox_ICO"
        Me.txtbox_ICO.Size = New System.Drawing.Size(162, 21)
        Me.txtbox_ICO.TabIndex = 6
        '
        'txtbox_stat
        '
        Me.txtbox_stat.Location = New System.Drawing.Point(71, 113)
        Me.txtbox_stat.Name = "txtbox_stat"
        Me.txtbox_stat.Size = New System.Drawing.Size(162, 21)
        Me.txtbox_stat.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(7, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 20)
        Me.Label7.Text = "Štát:"
        '
        'txtbox_psc
        '
        Me.txtbox_psc.Location = New System.Drawing.Point(71, 86)
        Me.txtbox_psc.Name = "txtbox_psc"
        Me.txtbox_psc.Size = New System.Drawing.Size(35, 21)
        Me.txtbox_psc.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(7, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 20)
        Me.Label6.Text = "Obec:"
        '
        'txtbox_obec
        '
        Me.txtbox_obec.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtbox_obec.Location = New System.Drawing.Point(112, 86)
        Me.txtbox_obec.Name = "txtbox_obec"
        Me.txtbox_obec.Size = New System.Drawing.Size(121, 21)
        Me.txtbox_obec.TabIndex = 4
        '
        'txtbox_Ulica
        '
        Me.txtbox_Ulica.Location = New System.Drawing.Point(71, 59)
        Me.txtbox_Ulica.Name = "txtbox_Ulica"
        Me.txtbox_Ulica.Size = New System.Drawing.Size(162, 21)
        Me.txtbox_Ulica.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 20)
        Me.Label5.Text = "Ulica:"
        '
        'txtbox_Name
        '
        Me.txtbox_Name.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtbox_Name.Location = New System.Drawing.Point(71, 32)
        Me.txtbox_Name.Name = "txtbox_Name"
        Me.txtbox_Name.Size = New System.Drawing.Size(162, 21)
        Me.txtbox_Name.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 20)
        Me.Label2.Text = "Názov:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chk_ShowCRCode)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.chk_ShowCompletedOrders)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.cmb_OrdersDate)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.Controls.Add(Me.cmb_XMLCommunication)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Location = New System.Drawing.Point(0, 0)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(232, 249)
        Me.TabPage4.Text = "Objednávka"
        '
        'chk_ShowCRCode
        '
        Me.chk_ShowCRCode.Location = New System.Drawing.Point(209, 192)
        Me.chk_ShowCRCode.Name = "chk_ShowCRCode"
        Me.chk_ShowCRCode.Size = New System.Drawing.Size(24, 20)
        Me.chk_ShowCRCode.TabIndex = 16
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(7, 183)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(129, 29)
        Me.Label27.Text = "Zobrazovať kód položky pri položkách:"
        '
        'chk_ShowCompletedOrders
        '
        Me.chk_ShowCompletedOrders.Location = New System.Drawing.Point(209, 150)
        Me.chk_ShowCompletedOrders.Name = "chk_ShowCompletedOrders"
        Me.chk_ShowCompletedOrders.Size = New System.Drawing.Size(24, 20)
        Me.chk_ShowCompletedOrders.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(7, 141)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(129, 29)
        Me.Label22.Text = "Zobraziť aj vybavené objednávky:"
        '
        'cmb_OrdersDate
        '
        Me.cmb_OrdersDate.Items.Add("1 deň")
        Me.cmb_OrdersDate.Items.Add("7 dní")
        Me.cmb_OrdersDate.Items.Add("1 mesiac")
        Me.cmb_OrdersDate.Items.Add("5 mesiacov")
        Me.cmb_OrdersDate.Items.Add("Všetky")
        Me.cmb_OrdersDate.Location = New System.Drawing.Point(7, 101)
        Me.cmb_OrdersDate.Name = "cmb_OrdersDate"
        Me.cmb_OrdersDate.Size = New System.Drawing.Size(226, 22)
        Me.cmb_OrdersDate.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(7, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(226, 20)
        Me.Label17.Text = "Filter:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(232, 23)
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.Location = New System.Drawing.Point(217, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 23)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "X"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(212, 18)
        Me.Label12.Text = "Objednávky"
        '
        'cmb_XMLCommunication
        '
        Me.cmb_XMLCommunication.Location = New System.Drawing.Point(7, 48)
        Me.cmb_XMLCommunication.Name = "cmb_XMLCommunication"
        Me.cmb_XMLCommunication.Size = New System.Drawing.Size(226, 22)
        Me.cmb_XMLCommunication.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(7, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(226, 19)
        Me.Label11.Text = "Názov XML komunikácie:"
        '
        'tab_Branch
        '
        Me.tab_Branch.Controls.Add(Me.cmb_branches)
        Me.tab_Branch.Controls.Add(Me.Label24)
        Me.tab_Branch.Controls.Add(Me.Panel8)
        Me.tab_Branch.Location = New System.Drawing.Point(0, 0)
        Me.tab_Branch.Name = "tab_Branch"
        Me.tab_Branch.Size = New System.Drawing.Size(240, 252)
        Me.tab_Branch.Text = "Prevádzka"
        '
        'cmb_branches
        '
        Me.cmb_branches.Location = New System.Drawing.Point(7, 75)
        Me.cmb_branches.Name = "cmb_branches"
        Me.cmb_branches.Size = New System.Drawing.Size(226, 22)
        Me.cmb_branches.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(7, 26)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(226, 33)
        Me.Label24.Text = "Vyberte názov prevádzky, s ktorou bude webová služba pracovať."
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Button6)
        Me.Panel8.Controls.Add(Me.Label23)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(240, 23)
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button6.Location = New System.Drawing.Point(217, 0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 23)
        Me.Button6.TabIndex = 14
        Me.Button6.Text = "X"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(3, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(212, 18)
        Me.Label23.Text = "Prevádzky"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.cmb_MovementDocumentType)
        Me.TabPage5.Controls.Add(Me.Panel6)
        Me.TabPage5.Location = New System.Drawing.Point(0, 0)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(240, 252)
        Me.TabPage5.Text = "Druh pohybu"
        '
        'cmb_MovementDocumentType
        '
        Me.cmb_MovementDocumentType.Location = New System.Drawing.Point(7, 63)
        Me.cmb_MovementDocumentType.Name = "cmb_MovementDocumentType"
        Me.cmb_MovementDocumentType.Size = New System.Drawing.Size(226, 22)
        Me.cmb_MovementDocumentType.TabIndex = 4
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Button4)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(240, 23)
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.Location = New System.Drawing.Point(217, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 23)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "X"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(212, 18)
        Me.Label15.Text = "Druh pohybu"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.lbl_KeyCode_CallUp)
        Me.TabPage7.Controls.Add(Me.lbl_KeyCode_ESC)
        Me.TabPage7.Controls.Add(Me.lbl_KeyCode_Enter)
        Me.TabPage7.Controls.Add(Me.btn_SetCall)
        Me.TabPage7.Controls.Add(Me.btn_SetESC)
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Controls.Add(Me.Label25)
        Me.TabPage7.Controls.Add(Me.Label21)
        Me.TabPage7.Controls.Add(Me.btn_SetEnter)
        Me.TabPage7.Controls.Add(Me.Label20)
        Me.TabPage7.Controls.Add(Me.lbl_ESC)
        Me.TabPage7.Controls.Add(Me.lbl_Enter)
        Me.TabPage7.Controls.Add(Me.Panel7)
        Me.TabPage7.Location = New System.Drawing.Point(0, 0)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(232, 249)
        Me.TabPage7.Text = "Skratky"
        '
        'lbl_KeyCode_CallUp
        '
        Me.lbl_KeyCode_CallUp.Location = New System.Drawing.Point(129, 186)
        Me.lbl_KeyCode_CallUp.Name = "lbl_KeyCode_CallUp"
        Me.lbl_KeyCode_CallUp.Size = New System.Drawing.Size(86, 20)
        Me.lbl_KeyCode_CallUp.Text = "#"
        '
        'lbl_KeyCode_ESC
        '
        Me.lbl_KeyCode_ESC.Location = New System.Drawing.Point(129, 124)
        Me.lbl_KeyCode_ESC.Name = "lbl_KeyCode_ESC"
        Me.lbl_KeyCode_ESC.Size = New System.Drawing.Size(86, 20)
        Me.lbl_KeyCode_ESC.Text = "#"
        '
        'lbl_KeyCode_Enter
        '
        Me.lbl_KeyCode_Enter.Location = New System.Drawing.Point(129, 64)
        Me.lbl_KeyCode_Enter.Name = "lbl_KeyCode_Enter"
        Me.lbl_KeyCode_Enter.Size = New System.Drawing.Size(86, 20)
        Me.lbl_KeyCode_Enter.Text = "#"
        '
        'btn_SetCall
        '
        Me.btn_SetCall.Location = New System.Drawing.Point(143, 163)
        Me.btn_SetCall.Name = "btn_SetCall"
        Me.btn_SetCall.Size = New System.Drawing.Size(72, 20)
        Me.btn_SetCall.TabIndex = 15
        Me.btn_SetCall.Text = "Nastaviť"
        '
        'btn_SetESC
        '
        Me.btn_SetESC.Location = New System.Drawing.Point(143, 101)
        Me.btn_SetESC.Name = "btn_SetESC"
        Me.btn_SetESC.Size = New System.Drawing.Size(72, 20)
        Me.btn_SetESC.TabIndex = 14
        Me.btn_SetESC.Text = "Nastaviť"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(7, 186)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 20)
        Me.Label26.Text = "Kód klávesy - "
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(7, 124)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 20)
        Me.Label25.Text = "Kód klávesy - "
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(7, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 20)
        Me.Label21.Text = "Kód klávesy - "
        '
        'btn_SetEnter
        '
        Me.btn_SetEnter.Location = New System.Drawing.Point(143, 41)
        Me.btn_SetEnter.Name = "btn_SetEnter"
        Me.btn_SetEnter.Size = New System.Drawing.Size(72, 20)
        Me.btn_SetEnter.TabIndex = 7
        Me.btn_SetEnter.Text = "Nastaviť"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(7, 163)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(102, 20)
        Me.Label20.Text = "Zodvihnúť hovor:"
        '
        'lbl_ESC
        '
        Me.lbl_ESC.Location = New System.Drawing.Point(7, 101)
        Me.lbl_ESC.Name = "lbl_ESC"
        Me.lbl_ESC.Size = New System.Drawing.Size(59, 20)
        Me.lbl_ESC.Text = "ESC:"
        '
        'lbl_Enter
        '
        Me.lbl_Enter.Location = New System.Drawing.Point(7, 41)
        Me.lbl_Enter.Name = "lbl_Enter"
        Me.lbl_Enter.Size = New System.Drawing.Size(59, 20)
        Me.lbl_Enter.Text = "Enter:"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.Button5)
        Me.Panel7.Controls.Add(Me.Label19)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(232, 23)
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button5.Location = New System.Drawing.Point(217, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 23)
        Me.Button5.TabIndex = 17
        Me.Button5.Text = "X"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(3, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(212, 18)
        Me.Label19.Text = "Klávesové skratky"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(7, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(226, 20)
        Me.Label18.Text = "Druh skladového pohybu pre výdajku."
        '
        'frm_Scan_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "frm_Scan_Settings"
        Me.Text = "Nastavenia programu"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.tab_Branch.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_TestConnection As System.Windows.Forms.Button
    Friend WithEvents txt_WebserviceUrl As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ip As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtbox_DIC As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtbox_ICO As System.Windows.Forms.TextBox
    Friend WithEvents txtbox_stat As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtbox_psc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtbox_obec As System.Windows.Forms.TextBox
    Friend WithEvents txtbox_Ulica As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtbox_Name As System.Windows.Forms.TextBox
    Friend WithEvents btn_FillCompanyData As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtbox_ICDPH As System.Windows.Forms.TextBox
    Friend WithEvents cmb_XMLCommunication As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk_AskAmount As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Cmb_StockList As System.Windows.Forms.ComboBox
    Friend WithEvents txt_UserName As System.Windows.Forms.TextBox
    Friend WithEvents txt_UserPassword As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Password As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents btn_LogIn As System.Windows.Forms.Button
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmb_OrdersDate As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ShowCompletedOrders As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tab_Branch As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmb_branches As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbl_Enter As System.Windows.Forms.Label
    Friend WithEvents btn_SetEnter As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbl_ESC As System.Windows.Forms.Label
    Friend WithEvents lbl_KeyCode_CallUp As System.Windows.Forms.Label
    Friend WithEvents lbl_KeyCode_ESC As System.Windows.Forms.Label
    Friend WithEvents lbl_KeyCode_Enter As System.Windows.Forms.Label
    Friend WithEvents btn_SetCall As System.Windows.Forms.Button
    Friend WithEvents btn_SetESC As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_Keyboard_Show As System.Windows.Forms.Label
    Friend WithEvents chk_KeyBoard_Show As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ShowCRCode As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmb_MovementDocumentType As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
