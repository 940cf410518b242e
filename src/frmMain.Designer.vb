Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lstNumbers = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSIM = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDail = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.cmbEbag = New System.Windows.Forms.ComboBox()
        Me.btnEbag = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbEnumsW = New System.Windows.Forms.ComboBox()
        Me.btnEnumsW = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnBag = New System.Windows.Forms.Button()
        Me.cmbBag = New System.Windows.Forms.ComboBox()
        Me.btnRets = New System.Windows.Forms.Button()
        Me.cmbRets = New System.Windows.Forms.ComboBox()
        Me.btnSale = New System.Windows.Forms.Button()
        Me.cmbSale = New System.Windows.Forms.ComboBox()
        Me.btnBuy = New System.Windows.Forms.Button()
        Me.cmbBills = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnAdd1 = New System.Windows.Forms.Button()
        Me.EDate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BDate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbCName1 = New System.Windows.Forms.ComboBox()
        Me.cmbCCode1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnAdd2 = New System.Windows.Forms.Button()
        Me.EDate2 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BDate2 = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbCName2 = New System.Windows.Forms.ComboBox()
        Me.cmbCCode2 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.btnAdd3 = New System.Windows.Forms.Button()
        Me.EDate3 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BDate3 = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbCName3 = New System.Windows.Forms.ComboBox()
        Me.cmbCCode3 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.btnAllNot = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btnEnums = New System.Windows.Forms.Button()
        Me.cmbEnums = New System.Windows.Forms.ComboBox()
        Me.btnAdd4 = New System.Windows.Forms.Button()
        Me.EDate4 = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BDate4 = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tab8 = New System.Windows.Forms.TabPage()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.cmbColom = New System.Windows.Forms.ComboBox()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.lstB1 = New System.Windows.Forms.ListBox()
        Me.lstB2 = New System.Windows.Forms.ListBox()
        Me.lblC = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtUsbCode = New System.Windows.Forms.ComboBox()
        Me.btnDelCode = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnSaveUsb = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbEnums2 = New System.Windows.Forms.ComboBox()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.btndell = New System.Windows.Forms.Button()
        Me.eDatedel = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BDatedel = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.btnOkGo = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnDelOne = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblImEi = New System.Windows.Forms.Label()
        Me.rdNotTested0 = New System.Windows.Forms.RadioButton()
        Me.rdActive0 = New System.Windows.Forms.RadioButton()
        Me.rdActive01 = New System.Windows.Forms.RadioButton()
        Me.rdActive02 = New System.Windows.Forms.RadioButton()
        Me.rdNotActive0 = New System.Windows.Forms.RadioButton()
        Me.rdDormant0 = New System.Windows.Forms.RadioButton()
        Me.ODfile = New System.Windows.Forms.OpenFileDialog()
        Me.RBAll = New System.Windows.Forms.RadioButton()
        Me.btnAnalyser = New System.Windows.Forms.Button()
        Me.btnAddTelNums = New System.Windows.Forms.Button()
        Me.btnAnalyser2 = New System.Windows.Forms.Button()
        Me.cmbIEMI = New System.Windows.Forms.ComboBox()
        Me.btnTornetra = New System.Windows.Forms.Button()
        Me.btnExportNums = New System.Windows.Forms.Button()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.btnBalanceTra = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.tab8.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstNumbers
        '
        Me.lstNumbers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNumbers.FormattingEnabled = True
        Me.lstNumbers.ItemHeight = 14
        Me.lstNumbers.Location = New System.Drawing.Point(620, 97)
        Me.lstNumbers.Name = "lstNumbers"
        Me.lstNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNumbers.Size = New System.Drawing.Size(145, 396)
        Me.lstNumbers.Sorted = True
        Me.lstNumbers.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(622, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "الارقام المراد شحنها"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(591, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "SIM"
        '
        'txtSIM
        '
        Me.txtSIM.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtSIM.Location = New System.Drawing.Point(622, 12)
        Me.txtSIM.Name = "txtSIM"
        Me.txtSIM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSIM.Size = New System.Drawing.Size(143, 20)
        Me.txtSIM.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(591, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Dial"
        '
        'txtDail
        '
        Me.txtDail.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDail.Location = New System.Drawing.Point(622, 40)
        Me.txtDail.Name = "txtDail"
        Me.txtDail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDail.Size = New System.Drawing.Size(143, 27)
        Me.txtDail.TabIndex = 19
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.tab8)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TabControl1.Location = New System.Drawing.Point(202, 78)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(398, 291)
        Me.TabControl1.TabIndex = 21
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.cmbEbag)
        Me.TabPage8.Controls.Add(Me.btnEbag)
        Me.TabPage8.Controls.Add(Me.Label23)
        Me.TabPage8.Controls.Add(Me.cmbEnumsW)
        Me.TabPage8.Controls.Add(Me.btnEnumsW)
        Me.TabPage8.Location = New System.Drawing.Point(4, 52)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(390, 235)
        Me.TabPage8.TabIndex = 9
        Me.TabPage8.Text = "داخلى"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'cmbEbag
        '
        Me.cmbEbag.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbEbag.FormattingEnabled = True
        Me.cmbEbag.Location = New System.Drawing.Point(36, 140)
        Me.cmbEbag.Name = "cmbEbag"
        Me.cmbEbag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEbag.Size = New System.Drawing.Size(69, 27)
        Me.cmbEbag.Sorted = True
        Me.cmbEbag.TabIndex = 262
        '
        'btnEbag
        '
        Me.btnEbag.Location = New System.Drawing.Point(111, 140)
        Me.btnEbag.Name = "btnEbag"
        Me.btnEbag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEbag.Size = New System.Drawing.Size(209, 30)
        Me.btnEbag.TabIndex = 261
        Me.btnEbag.Text = "اضافة رقم الكرتونة>>"
        Me.btnEbag.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(62, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(239, 19)
        Me.Label23.TabIndex = 260
        Me.Label23.Text = "الخطوط من قاعدة البيانات الداخلى"
        '
        'cmbEnumsW
        '
        Me.cmbEnumsW.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbEnumsW.FormattingEnabled = True
        Me.cmbEnumsW.Location = New System.Drawing.Point(36, 90)
        Me.cmbEnumsW.Name = "cmbEnumsW"
        Me.cmbEnumsW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEnumsW.Size = New System.Drawing.Size(69, 27)
        Me.cmbEnumsW.Sorted = True
        Me.cmbEnumsW.TabIndex = 259
        '
        'btnEnumsW
        '
        Me.btnEnumsW.Location = New System.Drawing.Point(111, 90)
        Me.btnEnumsW.Name = "btnEnumsW"
        Me.btnEnumsW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEnumsW.Size = New System.Drawing.Size(209, 30)
        Me.btnEnumsW.TabIndex = 258
        Me.btnEnumsW.Text = "اضافة رقم حركة>>"
        Me.btnEnumsW.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnBag)
        Me.TabPage1.Controls.Add(Me.cmbBag)
        Me.TabPage1.Controls.Add(Me.btnRets)
        Me.TabPage1.Controls.Add(Me.cmbRets)
        Me.TabPage1.Controls.Add(Me.btnSale)
        Me.TabPage1.Controls.Add(Me.cmbSale)
        Me.TabPage1.Controls.Add(Me.btnBuy)
        Me.TabPage1.Controls.Add(Me.cmbBills)
        Me.TabPage1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 52)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(390, 235)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "العمليات"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnBag
        '
        Me.btnBag.Location = New System.Drawing.Point(194, 175)
        Me.btnBag.Name = "btnBag"
        Me.btnBag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBag.Size = New System.Drawing.Size(190, 30)
        Me.btnBag.TabIndex = 15
        Me.btnBag.Text = "رقم كرتونة >>"
        Me.btnBag.UseVisualStyleBackColor = True
        '
        'cmbBag
        '
        Me.cmbBag.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbBag.FormattingEnabled = True
        Me.cmbBag.Location = New System.Drawing.Point(15, 176)
        Me.cmbBag.Name = "cmbBag"
        Me.cmbBag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBag.Size = New System.Drawing.Size(173, 27)
        Me.cmbBag.TabIndex = 14
        '
        'btnRets
        '
        Me.btnRets.Location = New System.Drawing.Point(194, 126)
        Me.btnRets.Name = "btnRets"
        Me.btnRets.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnRets.Size = New System.Drawing.Size(190, 30)
        Me.btnRets.TabIndex = 13
        Me.btnRets.Text = "حركة استلام عقود >>"
        Me.btnRets.UseVisualStyleBackColor = True
        '
        'cmbRets
        '
        Me.cmbRets.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbRets.FormattingEnabled = True
        Me.cmbRets.Location = New System.Drawing.Point(15, 127)
        Me.cmbRets.Name = "cmbRets"
        Me.cmbRets.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRets.Size = New System.Drawing.Size(173, 27)
        Me.cmbRets.Sorted = True
        Me.cmbRets.TabIndex = 12
        '
        'btnSale
        '
        Me.btnSale.Location = New System.Drawing.Point(194, 79)
        Me.btnSale.Name = "btnSale"
        Me.btnSale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSale.Size = New System.Drawing.Size(190, 30)
        Me.btnSale.TabIndex = 11
        Me.btnSale.Text = "فاتورة مبيعات >>"
        Me.btnSale.UseVisualStyleBackColor = True
        '
        'cmbSale
        '
        Me.cmbSale.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbSale.FormattingEnabled = True
        Me.cmbSale.Location = New System.Drawing.Point(15, 80)
        Me.cmbSale.Name = "cmbSale"
        Me.cmbSale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSale.Size = New System.Drawing.Size(173, 27)
        Me.cmbSale.Sorted = True
        Me.cmbSale.TabIndex = 10
        '
        'btnBuy
        '
        Me.btnBuy.Location = New System.Drawing.Point(194, 30)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBuy.Size = New System.Drawing.Size(190, 30)
        Me.btnBuy.TabIndex = 9
        Me.btnBuy.Text = "فاتورة مشتريات >>"
        Me.btnBuy.UseVisualStyleBackColor = True
        '
        'cmbBills
        '
        Me.cmbBills.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbBills.FormattingEnabled = True
        Me.cmbBills.Location = New System.Drawing.Point(15, 31)
        Me.cmbBills.Name = "cmbBills"
        Me.cmbBills.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBills.Size = New System.Drawing.Size(173, 27)
        Me.cmbBills.Sorted = True
        Me.cmbBills.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnAdd1)
        Me.TabPage2.Controls.Add(Me.EDate1)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.BDate1)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.cmbCName1)
        Me.TabPage2.Controls.Add(Me.cmbCCode1)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 52)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(390, 235)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "الوكيل"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnAdd1
        '
        Me.btnAdd1.Location = New System.Drawing.Point(121, 175)
        Me.btnAdd1.Name = "btnAdd1"
        Me.btnAdd1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd1.Size = New System.Drawing.Size(147, 30)
        Me.btnAdd1.TabIndex = 234
        Me.btnAdd1.Text = "اضافة >>"
        Me.btnAdd1.UseVisualStyleBackColor = True
        '
        'EDate1
        '
        Me.EDate1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EDate1.Location = New System.Drawing.Point(46, 126)
        Me.EDate1.Name = "EDate1"
        Me.EDate1.Size = New System.Drawing.Size(144, 27)
        Me.EDate1.TabIndex = 233
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(196, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(117, 19)
        Me.Label7.TabIndex = 232
        Me.Label7.Text = " إلى تاريخ شراء "
        '
        'BDate1
        '
        Me.BDate1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.BDate1.Location = New System.Drawing.Point(46, 93)
        Me.BDate1.Name = "BDate1"
        Me.BDate1.Size = New System.Drawing.Size(144, 27)
        Me.BDate1.TabIndex = 231
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(196, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(112, 19)
        Me.Label6.TabIndex = 230
        Me.Label6.Text = " من تاريخ شراء "
        '
        'cmbCName1
        '
        Me.cmbCName1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCName1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbCName1.FormattingEnabled = True
        Me.cmbCName1.Location = New System.Drawing.Point(6, 60)
        Me.cmbCName1.Name = "cmbCName1"
        Me.cmbCName1.Size = New System.Drawing.Size(276, 27)
        Me.cmbCName1.Sorted = True
        Me.cmbCName1.TabIndex = 19
        '
        'cmbCCode1
        '
        Me.cmbCCode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCCode1.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbCCode1.FormattingEnabled = True
        Me.cmbCCode1.Location = New System.Drawing.Point(288, 60)
        Me.cmbCCode1.Name = "cmbCCode1"
        Me.cmbCCode1.Size = New System.Drawing.Size(72, 27)
        Me.cmbCCode1.Sorted = True
        Me.cmbCCode1.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(305, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 19)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "الوكيل"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnAdd2)
        Me.TabPage3.Controls.Add(Me.EDate2)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.BDate2)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.cmbCName2)
        Me.TabPage3.Controls.Add(Me.cmbCCode2)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 52)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(390, 235)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "العميل"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'btnAdd2
        '
        Me.btnAdd2.Location = New System.Drawing.Point(101, 171)
        Me.btnAdd2.Name = "btnAdd2"
        Me.btnAdd2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd2.Size = New System.Drawing.Size(190, 30)
        Me.btnAdd2.TabIndex = 246
        Me.btnAdd2.Text = "اضافة >>"
        Me.btnAdd2.UseVisualStyleBackColor = True
        '
        'EDate2
        '
        Me.EDate2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EDate2.Location = New System.Drawing.Point(19, 115)
        Me.EDate2.Name = "EDate2"
        Me.EDate2.Size = New System.Drawing.Size(144, 27)
        Me.EDate2.TabIndex = 245
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(169, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(103, 19)
        Me.Label5.TabIndex = 244
        Me.Label5.Text = " إلى تاريخ بيع "
        '
        'BDate2
        '
        Me.BDate2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.BDate2.Location = New System.Drawing.Point(19, 82)
        Me.BDate2.Name = "BDate2"
        Me.BDate2.Size = New System.Drawing.Size(144, 27)
        Me.BDate2.TabIndex = 243
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(169, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(98, 19)
        Me.Label8.TabIndex = 242
        Me.Label8.Text = " من تاريخ بيع "
        '
        'cmbCName2
        '
        Me.cmbCName2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCName2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbCName2.FormattingEnabled = True
        Me.cmbCName2.Location = New System.Drawing.Point(19, 43)
        Me.cmbCName2.Name = "cmbCName2"
        Me.cmbCName2.Size = New System.Drawing.Size(276, 27)
        Me.cmbCName2.Sorted = True
        Me.cmbCName2.TabIndex = 241
        '
        'cmbCCode2
        '
        Me.cmbCCode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCCode2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbCCode2.FormattingEnabled = True
        Me.cmbCCode2.Location = New System.Drawing.Point(301, 43)
        Me.cmbCCode2.Name = "cmbCCode2"
        Me.cmbCCode2.Size = New System.Drawing.Size(72, 27)
        Me.cmbCCode2.Sorted = True
        Me.cmbCCode2.TabIndex = 240
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(317, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 19)
        Me.Label9.TabIndex = 239
        Me.Label9.Text = "العميل"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnAdd3)
        Me.TabPage4.Controls.Add(Me.EDate3)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.BDate3)
        Me.TabPage4.Controls.Add(Me.Label11)
        Me.TabPage4.Controls.Add(Me.cmbCName3)
        Me.TabPage4.Controls.Add(Me.cmbCCode3)
        Me.TabPage4.Controls.Add(Me.Label12)
        Me.TabPage4.Location = New System.Drawing.Point(4, 52)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(390, 235)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "المندوب"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnAdd3
        '
        Me.btnAdd3.Location = New System.Drawing.Point(90, 199)
        Me.btnAdd3.Name = "btnAdd3"
        Me.btnAdd3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd3.Size = New System.Drawing.Size(190, 30)
        Me.btnAdd3.TabIndex = 246
        Me.btnAdd3.Text = "اضافة >>"
        Me.btnAdd3.UseVisualStyleBackColor = True
        '
        'EDate3
        '
        Me.EDate3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EDate3.Location = New System.Drawing.Point(32, 145)
        Me.EDate3.Name = "EDate3"
        Me.EDate3.Size = New System.Drawing.Size(144, 27)
        Me.EDate3.TabIndex = 245
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(182, 151)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(103, 19)
        Me.Label10.TabIndex = 244
        Me.Label10.Text = " إلى تاريخ بيع "
        '
        'BDate3
        '
        Me.BDate3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.BDate3.Location = New System.Drawing.Point(32, 112)
        Me.BDate3.Name = "BDate3"
        Me.BDate3.Size = New System.Drawing.Size(144, 27)
        Me.BDate3.TabIndex = 243
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(182, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(98, 19)
        Me.Label11.TabIndex = 242
        Me.Label11.Text = " من تاريخ بيع "
        '
        'cmbCName3
        '
        Me.cmbCName3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCName3.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbCName3.FormattingEnabled = True
        Me.cmbCName3.Location = New System.Drawing.Point(24, 62)
        Me.cmbCName3.Name = "cmbCName3"
        Me.cmbCName3.Size = New System.Drawing.Size(276, 27)
        Me.cmbCName3.Sorted = True
        Me.cmbCName3.TabIndex = 241
        '
        'cmbCCode3
        '
        Me.cmbCCode3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCCode3.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbCCode3.FormattingEnabled = True
        Me.cmbCCode3.Location = New System.Drawing.Point(306, 62)
        Me.cmbCCode3.Name = "cmbCCode3"
        Me.cmbCCode3.Size = New System.Drawing.Size(72, 27)
        Me.cmbCCode3.Sorted = True
        Me.cmbCCode3.TabIndex = 240
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(319, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 19)
        Me.Label12.TabIndex = 239
        Me.Label12.Text = "المندوب"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnAllNot)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.btnEnums)
        Me.TabPage5.Controls.Add(Me.cmbEnums)
        Me.TabPage5.Controls.Add(Me.btnAdd4)
        Me.TabPage5.Controls.Add(Me.EDate4)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.BDate4)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Location = New System.Drawing.Point(4, 52)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(390, 235)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "الة الشحن"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnAllNot
        '
        Me.btnAllNot.Location = New System.Drawing.Point(6, 180)
        Me.btnAllNot.Name = "btnAllNot"
        Me.btnAllNot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAllNot.Size = New System.Drawing.Size(212, 49)
        Me.btnAllNot.TabIndex = 258
        Me.btnAllNot.Text = "اضافة كل الخطوط الغير مشحونة فى امر الشحن"
        Me.btnAllNot.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(263, 138)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(82, 19)
        Me.Label22.TabIndex = 257
        Me.Label22.Text = "امر الشحن"
        '
        'btnEnums
        '
        Me.btnEnums.Location = New System.Drawing.Point(6, 121)
        Me.btnEnums.Name = "btnEnums"
        Me.btnEnums.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEnums.Size = New System.Drawing.Size(212, 53)
        Me.btnEnums.TabIndex = 256
        Me.btnEnums.Text = "اضافة كل الخطوط فى امر الشحن"
        Me.btnEnums.UseVisualStyleBackColor = True
        '
        'cmbEnums
        '
        Me.cmbEnums.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbEnums.FormattingEnabled = True
        Me.cmbEnums.Location = New System.Drawing.Point(267, 160)
        Me.cmbEnums.Name = "cmbEnums"
        Me.cmbEnums.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEnums.Size = New System.Drawing.Size(69, 27)
        Me.cmbEnums.Sorted = True
        Me.cmbEnums.TabIndex = 255
        '
        'btnAdd4
        '
        Me.btnAdd4.Location = New System.Drawing.Point(195, 85)
        Me.btnAdd4.Name = "btnAdd4"
        Me.btnAdd4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAdd4.Size = New System.Drawing.Size(190, 30)
        Me.btnAdd4.TabIndex = 254
        Me.btnAdd4.Text = "اضافة >>"
        Me.btnAdd4.UseVisualStyleBackColor = True
        '
        'EDate4
        '
        Me.EDate4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EDate4.Location = New System.Drawing.Point(25, 46)
        Me.EDate4.Name = "EDate4"
        Me.EDate4.Size = New System.Drawing.Size(144, 27)
        Me.EDate4.TabIndex = 249
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(174, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(113, 19)
        Me.Label14.TabIndex = 248
        Me.Label14.Text = "تاريخ شحن إلى"
        '
        'BDate4
        '
        Me.BDate4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.BDate4.Location = New System.Drawing.Point(25, 13)
        Me.BDate4.Name = "BDate4"
        Me.BDate4.Size = New System.Drawing.Size(144, 27)
        Me.BDate4.TabIndex = 247
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(174, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(108, 19)
        Me.Label15.TabIndex = 246
        Me.Label15.Text = "تاريخ شحن من"
        '
        'tab8
        '
        Me.tab8.Controls.Add(Me.PB1)
        Me.tab8.Controls.Add(Me.cmbColom)
        Me.tab8.Controls.Add(Me.btnDel)
        Me.tab8.Controls.Add(Me.lstB1)
        Me.tab8.Controls.Add(Me.lstB2)
        Me.tab8.Controls.Add(Me.lblC)
        Me.tab8.Controls.Add(Me.Label18)
        Me.tab8.Controls.Add(Me.btnExport)
        Me.tab8.Controls.Add(Me.btnOpen)
        Me.tab8.Location = New System.Drawing.Point(4, 52)
        Me.tab8.Name = "tab8"
        Me.tab8.Padding = New System.Windows.Forms.Padding(3)
        Me.tab8.Size = New System.Drawing.Size(390, 235)
        Me.tab8.TabIndex = 7
        Me.tab8.Text = "استيراد"
        Me.tab8.UseVisualStyleBackColor = True
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(6, 235)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(544, 18)
        Me.PB1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB1.TabIndex = 50
        '
        'cmbColom
        '
        Me.cmbColom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColom.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbColom.FormattingEnabled = True
        Me.cmbColom.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M"})
        Me.cmbColom.Location = New System.Drawing.Point(167, 17)
        Me.cmbColom.Name = "cmbColom"
        Me.cmbColom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbColom.Size = New System.Drawing.Size(90, 27)
        Me.cmbColom.Sorted = True
        Me.cmbColom.TabIndex = 49
        '
        'btnDel
        '
        Me.btnDel.ForeColor = System.Drawing.Color.Black
        Me.btnDel.Location = New System.Drawing.Point(6, 122)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(20, 27)
        Me.btnDel.TabIndex = 48
        Me.btnDel.Text = "D"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'lstB1
        '
        Me.lstB1.FormattingEnabled = True
        Me.lstB1.ItemHeight = 19
        Me.lstB1.Location = New System.Drawing.Point(6, 17)
        Me.lstB1.Name = "lstB1"
        Me.lstB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstB1.Size = New System.Drawing.Size(89, 99)
        Me.lstB1.TabIndex = 47
        '
        'lstB2
        '
        Me.lstB2.FormattingEnabled = True
        Me.lstB2.ItemHeight = 19
        Me.lstB2.Location = New System.Drawing.Point(100, 17)
        Me.lstB2.Name = "lstB2"
        Me.lstB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstB2.Size = New System.Drawing.Size(61, 99)
        Me.lstB2.TabIndex = 46
        '
        'lblC
        '
        Me.lblC.AutoSize = True
        Me.lblC.Location = New System.Drawing.Point(191, 122)
        Me.lblC.Name = "lblC"
        Me.lblC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC.Size = New System.Drawing.Size(18, 19)
        Me.lblC.TabIndex = 21
        Me.lblC.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(245, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(138, 19)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "عدد الخطوط بالملف"
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(121, 175)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(105, 40)
        Me.btnExport.TabIndex = 19
        Me.btnExport.Text = "استيراد"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(263, 42)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(116, 34)
        Me.btnOpen.TabIndex = 18
        Me.btnOpen.Text = "فتح الملف"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.txtUsbCode)
        Me.TabPage7.Controls.Add(Me.btnDelCode)
        Me.TabPage7.Controls.Add(Me.Label17)
        Me.TabPage7.Controls.Add(Me.txtPass)
        Me.TabPage7.Controls.Add(Me.Label16)
        Me.TabPage7.Controls.Add(Me.btnSaveUsb)
        Me.TabPage7.Location = New System.Drawing.Point(4, 52)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(390, 235)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "اعدادات"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'txtUsbCode
        '
        Me.txtUsbCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtUsbCode.FormattingEnabled = True
        Me.txtUsbCode.Location = New System.Drawing.Point(6, 113)
        Me.txtUsbCode.Name = "txtUsbCode"
        Me.txtUsbCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUsbCode.Size = New System.Drawing.Size(361, 21)
        Me.txtUsbCode.Sorted = True
        Me.txtUsbCode.TabIndex = 254
        '
        'btnDelCode
        '
        Me.btnDelCode.Location = New System.Drawing.Point(21, 63)
        Me.btnDelCode.Name = "btnDelCode"
        Me.btnDelCode.Size = New System.Drawing.Size(56, 33)
        Me.btnDelCode.TabIndex = 253
        Me.btnDelCode.Text = "حذف"
        Me.btnDelCode.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(226, 143)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(144, 19)
        Me.Label17.TabIndex = 250
        Me.Label17.Text = "كلمة السر للشريحة"
        '
        'txtPass
        '
        Me.txtPass.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPass.Location = New System.Drawing.Point(113, 140)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPass.Size = New System.Drawing.Size(107, 27)
        Me.txtPass.TabIndex = 248
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(156, 65)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(200, 45)
        Me.Label16.TabIndex = 247
        Me.Label16.Text = "ادخل كود المودم المستلم من الشركة لالة الشحن"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSaveUsb
        '
        Me.btnSaveUsb.Location = New System.Drawing.Point(83, 63)
        Me.btnSaveUsb.Name = "btnSaveUsb"
        Me.btnSaveUsb.Size = New System.Drawing.Size(56, 33)
        Me.btnSaveUsb.TabIndex = 246
        Me.btnSaveUsb.Text = "حفظ"
        Me.btnSaveUsb.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label21)
        Me.TabPage6.Controls.Add(Me.cmbEnums2)
        Me.TabPage6.Controls.Add(Me.RB2)
        Me.TabPage6.Controls.Add(Me.RB1)
        Me.TabPage6.Controls.Add(Me.btndell)
        Me.TabPage6.Controls.Add(Me.eDatedel)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.BDatedel)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Location = New System.Drawing.Point(4, 52)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(390, 235)
        Me.TabPage6.TabIndex = 8
        Me.TabPage6.Text = "حذف"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(140, 99)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(82, 19)
        Me.Label21.TabIndex = 268
        Me.Label21.Text = "امر الشحن"
        '
        'cmbEnums2
        '
        Me.cmbEnums2.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbEnums2.FormattingEnabled = True
        Me.cmbEnums2.Location = New System.Drawing.Point(65, 96)
        Me.cmbEnums2.Name = "cmbEnums2"
        Me.cmbEnums2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEnums2.Size = New System.Drawing.Size(69, 27)
        Me.cmbEnums2.Sorted = True
        Me.cmbEnums2.TabIndex = 267
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Location = New System.Drawing.Point(194, 153)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(127, 23)
        Me.RB2.TabIndex = 266
        Me.RB2.Text = "استقبل رسائل"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Checked = True
        Me.RB1.Location = New System.Drawing.Point(225, 116)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(96, 23)
        Me.RB1.TabIndex = 265
        Me.RB1.TabStop = True
        Me.RB1.Text = "تم الشحن"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'btndell
        '
        Me.btndell.Location = New System.Drawing.Point(131, 182)
        Me.btndell.Name = "btndell"
        Me.btndell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btndell.Size = New System.Drawing.Size(190, 30)
        Me.btndell.TabIndex = 264
        Me.btndell.Text = "حذف من الارقام"
        Me.btndell.UseVisualStyleBackColor = True
        '
        'eDatedel
        '
        Me.eDatedel.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.eDatedel.Location = New System.Drawing.Point(64, 55)
        Me.eDatedel.Name = "eDatedel"
        Me.eDatedel.Size = New System.Drawing.Size(144, 27)
        Me.eDatedel.TabIndex = 263
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(213, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(113, 19)
        Me.Label19.TabIndex = 262
        Me.Label19.Text = "تاريخ شحن إلى"
        '
        'BDatedel
        '
        Me.BDatedel.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.BDatedel.Location = New System.Drawing.Point(64, 22)
        Me.BDatedel.Name = "BDatedel"
        Me.BDatedel.Size = New System.Drawing.Size(144, 27)
        Me.BDatedel.TabIndex = 261
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(213, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(108, 19)
        Me.Label20.TabIndex = 260
        Me.Label20.Text = "تاريخ شحن من"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(458, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(100, 19)
        Me.Label13.TabIndex = 243
        Me.Label13.Text = "عدد الخطوط"
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.Location = New System.Drawing.Point(434, 40)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(139, 27)
        Me.lblCount.TabIndex = 244
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOkGo
        '
        Me.btnOkGo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOkGo.Location = New System.Drawing.Point(12, 162)
        Me.btnOkGo.Name = "btnOkGo"
        Me.btnOkGo.Size = New System.Drawing.Size(170, 43)
        Me.btnOkGo.TabIndex = 245
        Me.btnOkGo.Text = "شاشة الشحن الجماعى"
        Me.btnOkGo.UseVisualStyleBackColor = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(12, 500)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(438, 23)
        Me.lblInfo.TabIndex = 246
        Me.lblInfo.Text = "#"
        '
        'btnDelOne
        '
        Me.btnDelOne.Location = New System.Drawing.Point(622, 500)
        Me.btnDelOne.Name = "btnDelOne"
        Me.btnDelOne.Size = New System.Drawing.Size(72, 24)
        Me.btnDelOne.TabIndex = 247
        Me.btnDelOne.Text = "حذف محدد"
        Me.btnDelOne.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(693, 500)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(72, 24)
        Me.btnClear.TabIndex = 248
        Me.btnClear.Text = "مسح الكل"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblImEi
        '
        Me.lblImEi.AutoSize = True
        Me.lblImEi.Location = New System.Drawing.Point(12, 9)
        Me.lblImEi.Name = "lblImEi"
        Me.lblImEi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblImEi.Size = New System.Drawing.Size(15, 13)
        Me.lblImEi.TabIndex = 249
        Me.lblImEi.Text = "#"
        '
        'rdNotTested0
        '
        Me.rdNotTested0.AutoSize = True
        Me.rdNotTested0.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdNotTested0.Location = New System.Drawing.Point(473, 379)
        Me.rdNotTested0.Name = "rdNotTested0"
        Me.rdNotTested0.Size = New System.Drawing.Size(127, 23)
        Me.rdNotTested0.TabIndex = 250
        Me.rdNotTested0.Text = "أرقام لم تختبر"
        Me.rdNotTested0.UseVisualStyleBackColor = True
        '
        'rdActive0
        '
        Me.rdActive0.AutoSize = True
        Me.rdActive0.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdActive0.Location = New System.Drawing.Point(438, 405)
        Me.rdActive0.Name = "rdActive0"
        Me.rdActive0.Size = New System.Drawing.Size(162, 23)
        Me.rdActive0.TabIndex = 251
        Me.rdActive0.Text = "أرقام مفعلة شغال"
        Me.rdActive0.UseVisualStyleBackColor = True
        '
        'rdActive01
        '
        Me.rdActive01.AutoSize = True
        Me.rdActive01.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdActive01.Location = New System.Drawing.Point(440, 431)
        Me.rdActive01.Name = "rdActive01"
        Me.rdActive01.Size = New System.Drawing.Size(160, 23)
        Me.rdActive01.TabIndex = 252
        Me.rdActive01.Text = "أرقام مفعلة مغلق"
        Me.rdActive01.UseVisualStyleBackColor = True
        '
        'rdActive02
        '
        Me.rdActive02.AutoSize = True
        Me.rdActive02.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdActive02.Location = New System.Drawing.Point(401, 457)
        Me.rdActive02.Name = "rdActive02"
        Me.rdActive02.Size = New System.Drawing.Size(199, 23)
        Me.rdActive02.TabIndex = 253
        Me.rdActive02.Text = "أرقام مفعلة مغلق دائما"
        Me.rdActive02.UseVisualStyleBackColor = True
        '
        'rdNotActive0
        '
        Me.rdNotActive0.AutoSize = True
        Me.rdNotActive0.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdNotActive0.Location = New System.Drawing.Point(222, 383)
        Me.rdNotActive0.Name = "rdNotActive0"
        Me.rdNotActive0.Size = New System.Drawing.Size(143, 23)
        Me.rdNotActive0.TabIndex = 254
        Me.rdNotActive0.Text = "أرقام غير مفعلة"
        Me.rdNotActive0.UseVisualStyleBackColor = True
        '
        'rdDormant0
        '
        Me.rdDormant0.AutoSize = True
        Me.rdDormant0.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdDormant0.Location = New System.Drawing.Point(248, 412)
        Me.rdDormant0.Name = "rdDormant0"
        Me.rdDormant0.Size = New System.Drawing.Size(117, 23)
        Me.rdDormant0.TabIndex = 255
        Me.rdDormant0.Text = "أرقام تشيرن"
        Me.rdDormant0.UseVisualStyleBackColor = True
        '
        'ODfile
        '
        Me.ODfile.FileName = "OFD"
        '
        'RBAll
        '
        Me.RBAll.AutoSize = True
        Me.RBAll.Checked = True
        Me.RBAll.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBAll.ForeColor = System.Drawing.Color.Maroon
        Me.RBAll.Location = New System.Drawing.Point(264, 441)
        Me.RBAll.Name = "RBAll"
        Me.RBAll.Size = New System.Drawing.Size(101, 23)
        Me.RBAll.TabIndex = 256
        Me.RBAll.TabStop = True
        Me.RBAll.Text = "كل الارقام"
        Me.RBAll.UseVisualStyleBackColor = True
        '
        'btnAnalyser
        '
        Me.btnAnalyser.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAnalyser.Location = New System.Drawing.Point(12, 205)
        Me.btnAnalyser.Name = "btnAnalyser"
        Me.btnAnalyser.Size = New System.Drawing.Size(170, 43)
        Me.btnAnalyser.TabIndex = 258
        Me.btnAnalyser.Text = "تحليل رسائل الشحن الجماعى"
        Me.btnAnalyser.UseVisualStyleBackColor = False
        '
        'btnAddTelNums
        '
        Me.btnAddTelNums.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAddTelNums.Location = New System.Drawing.Point(12, 248)
        Me.btnAddTelNums.Name = "btnAddTelNums"
        Me.btnAddTelNums.Size = New System.Drawing.Size(170, 43)
        Me.btnAddTelNums.TabIndex = 259
        Me.btnAddTelNums.Text = "تسجيل خطوط وكراتين للشحن الجماعى"
        Me.btnAddTelNums.UseVisualStyleBackColor = False
        '
        'btnAnalyser2
        '
        Me.btnAnalyser2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAnalyser2.Location = New System.Drawing.Point(12, 291)
        Me.btnAnalyser2.Name = "btnAnalyser2"
        Me.btnAnalyser2.Size = New System.Drawing.Size(170, 43)
        Me.btnAnalyser2.TabIndex = 269
        Me.btnAnalyser2.Text = "شاشة عرض وتحليل الرسائل"
        Me.btnAnalyser2.UseVisualStyleBackColor = False
        '
        'cmbIEMI
        '
        Me.cmbIEMI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIEMI.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbIEMI.FormattingEnabled = True
        Me.cmbIEMI.Location = New System.Drawing.Point(202, 41)
        Me.cmbIEMI.Name = "cmbIEMI"
        Me.cmbIEMI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbIEMI.Size = New System.Drawing.Size(186, 27)
        Me.cmbIEMI.Sorted = True
        Me.cmbIEMI.TabIndex = 261
        '
        'btnTornetra
        '
        Me.btnTornetra.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTornetra.Location = New System.Drawing.Point(15, 490)
        Me.btnTornetra.Name = "btnTornetra"
        Me.btnTornetra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTornetra.Size = New System.Drawing.Size(72, 24)
        Me.btnTornetra.TabIndex = 265
        Me.btnTornetra.Text = "CYVELIA"
        Me.btnTornetra.UseVisualStyleBackColor = True
        '
        'btnExportNums
        '
        Me.btnExportNums.Location = New System.Drawing.Point(487, 490)
        Me.btnExportNums.Name = "btnExportNums"
        Me.btnExportNums.Size = New System.Drawing.Size(113, 34)
        Me.btnExportNums.TabIndex = 267
        Me.btnExportNums.Text = "تصدير الارقام"
        Me.btnExportNums.UseVisualStyleBackColor = True
        '
        'SFD
        '
        Me.SFD.DefaultExt = "*.jpg"
        '
        'btnBalanceTra
        '
        Me.btnBalanceTra.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBalanceTra.Location = New System.Drawing.Point(12, 348)
        Me.btnBalanceTra.Name = "btnBalanceTra"
        Me.btnBalanceTra.Size = New System.Drawing.Size(170, 43)
        Me.btnBalanceTra.TabIndex = 268
        Me.btnBalanceTra.Text = "شاشة تحويل الرصيد"
        Me.btnBalanceTra.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(777, 528)
        Me.Controls.Add(Me.btnBalanceTra)
        Me.Controls.Add(Me.btnExportNums)
        Me.Controls.Add(Me.btnTornetra)
        Me.Controls.Add(Me.cmbIEMI)
        Me.Controls.Add(Me.btnAddTelNums)
        Me.Controls.Add(Me.btnAnalyser2)
        Me.Controls.Add(Me.btnAnalyser)
        Me.Controls.Add(Me.RBAll)
        Me.Controls.Add(Me.rdDormant0)
        Me.Controls.Add(Me.rdNotActive0)
        Me.Controls.Add(Me.rdActive02)
        Me.Controls.Add(Me.rdActive01)
        Me.Controls.Add(Me.rdActive0)
        Me.Controls.Add(Me.rdNotTested0)
        Me.Controls.Add(Me.lblImEi)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnDelOne)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnOkGo)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSIM)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lstNumbers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.tab8.ResumeLayout(False)
        Me.tab8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
