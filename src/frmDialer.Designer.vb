<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDialer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDialer))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstStatus = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblFirstBalance = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblC04 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblC02 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblC03 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblC01 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblConnect = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblSignal = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.lblIMEI = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lstNumbers = New System.Windows.Forms.ListBox()
        Me.btnReConnect = New System.Windows.Forms.Button()
        Me.ModemPort = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.chkShutDown = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblFinTime = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblTestSpeed = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblRemTime = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblElapsTime = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEmony = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEnumSH = New System.Windows.Forms.TextBox()
        Me.btnCkBalance = New System.Windows.Forms.Button()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.txtWaiting = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblGusBal = New System.Windows.Forms.Label()
        Me.lblInfoRet = New System.Windows.Forms.Label()
        Me.lblSmsC = New System.Windows.Forms.Label()
        Me.txtWaiting2 = New System.Windows.Forms.TextBox()
        Me.txtReadSms = New System.Windows.Forms.TextBox()
        Me.btnDoAll = New System.Windows.Forms.Button()
        Me.txtMissedSms = New System.Windows.Forms.TextBox()
        Me.lblReadedSms = New System.Windows.Forms.Label()
        Me.lstNumbers2 = New System.Windows.Forms.ListBox()
        Me.btnDelOK = New System.Windows.Forms.Button()
        Me.lblSmsCE = New System.Windows.Forms.Label()
        Me.txtRetest = New System.Windows.Forms.TextBox()
        Me.btnReadSMs = New System.Windows.Forms.Button()
        Me.btnSmsAnalyser = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lstStatus2 = New System.Windows.Forms.ListBox()
        Me.chkDontCharge = New System.Windows.Forms.CheckBox()
        Me.btnDelOne = New System.Windows.Forms.Button()
        Me.chkReadME = New System.Windows.Forms.CheckBox()
        Me.btnDelAll = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnExportNums = New System.Windows.Forms.Button()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.BalanceRadio = New System.Windows.Forms.RadioButton()
        Me.MixesRadio = New System.Windows.Forms.RadioButton()
        Me.MinutesRadio = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.SuspendLayout
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(718, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "الارقام المراد شحنها"
        '
        'lstStatus
        '
        Me.lstStatus.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstStatus.FormattingEnabled = true
        Me.lstStatus.ItemHeight = 14
        Me.lstStatus.Location = New System.Drawing.Point(734, 32)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus.Size = New System.Drawing.Size(112, 284)
        Me.lstStatus.Sorted = false
        Me.lstStatus.TabIndex = 19
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblFirstBalance)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblC04)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblC02)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblC03)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblC01)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblCount)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(10, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(590, 96)
        Me.GroupBox1.TabIndex = 263
        Me.GroupBox1.TabStop = false
        '
        'lblFirstBalance
        '
        Me.lblFirstBalance.BackColor = System.Drawing.Color.White
        Me.lblFirstBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFirstBalance.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFirstBalance.ForeColor = System.Drawing.Color.Black
        Me.lblFirstBalance.Location = New System.Drawing.Point(14, 54)
        Me.lblFirstBalance.Name = "lblFirstBalance"
        Me.lblFirstBalance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFirstBalance.Size = New System.Drawing.Size(87, 25)
        Me.lblFirstBalance.TabIndex = 274
        Me.lblFirstBalance.Text = "ND"
        Me.lblFirstBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(107, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(66, 17)
        Me.Label8.TabIndex = 273
        Me.Label8.Text = "رصيد اول"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblC04
        '
        Me.lblC04.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblC04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblC04.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblC04.ForeColor = System.Drawing.Color.Black
        Me.lblC04.Location = New System.Drawing.Point(203, 54)
        Me.lblC04.Name = "lblC04"
        Me.lblC04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC04.Size = New System.Drawing.Size(72, 25)
        Me.lblC04.TabIndex = 272
        Me.lblC04.Text = "0"
        Me.lblC04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(280, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(91, 17)
        Me.Label9.TabIndex = 271
        Me.Label9.Text = "المبلغ الباقى"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblC02
        '
        Me.lblC02.BackColor = System.Drawing.Color.White
        Me.lblC02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblC02.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblC02.ForeColor = System.Drawing.Color.Black
        Me.lblC02.Location = New System.Drawing.Point(14, 20)
        Me.lblC02.Name = "lblC02"
        Me.lblC02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC02.Size = New System.Drawing.Size(87, 27)
        Me.lblC02.TabIndex = 270
        Me.lblC02.Text = "0"
        Me.lblC02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(107, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 17)
        Me.Label7.TabIndex = 269
        Me.Label7.Text = "الباقى"
        '
        'lblC03
        '
        Me.lblC03.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblC03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblC03.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblC03.ForeColor = System.Drawing.Color.Black
        Me.lblC03.Location = New System.Drawing.Point(385, 54)
        Me.lblC03.Name = "lblC03"
        Me.lblC03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC03.Size = New System.Drawing.Size(75, 25)
        Me.lblC03.TabIndex = 268
        Me.lblC03.Text = "0"
        Me.lblC03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(461, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(113, 17)
        Me.Label5.TabIndex = 267
        Me.Label5.Text = "المبلغ المشحون"
        '
        'lblC01
        '
        Me.lblC01.BackColor = System.Drawing.Color.White
        Me.lblC01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblC01.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblC01.ForeColor = System.Drawing.Color.Black
        Me.lblC01.Location = New System.Drawing.Point(203, 16)
        Me.lblC01.Name = "lblC01"
        Me.lblC01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC01.Size = New System.Drawing.Size(72, 27)
        Me.lblC01.TabIndex = 266
        Me.lblC01.Text = "0"
        Me.lblC01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(276, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(95, 17)
        Me.Label2.TabIndex = 265
        Me.Label2.Text = "محاولة شحن"
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.White
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.Location = New System.Drawing.Point(385, 16)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(75, 27)
        Me.lblCount.TabIndex = 264
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = true
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(466, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 17)
        Me.Label13.TabIndex = 263
        Me.Label13.Text = "عدد الخطوط"
        '
        'lblConnect
        '
        Me.lblConnect.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblConnect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConnect.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblConnect.ForeColor = System.Drawing.Color.Black
        Me.lblConnect.Location = New System.Drawing.Point(382, 269)
        Me.lblConnect.Name = "lblConnect"
        Me.lblConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConnect.Size = New System.Drawing.Size(120, 27)
        Me.lblConnect.TabIndex = 266
        Me.lblConnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = true
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(508, 273)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(100, 19)
        Me.Label20.TabIndex = 265
        Me.Label20.Text = "حالة الاتصال"
        '
        'lblPort
        '
        Me.lblPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPort.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblPort.ForeColor = System.Drawing.Color.Black
        Me.lblPort.Location = New System.Drawing.Point(433, 296)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPort.Size = New System.Drawing.Size(69, 27)
        Me.lblPort.TabIndex = 268
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = true
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(508, 300)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(101, 19)
        Me.Label22.TabIndex = 267
        Me.Label22.Text = "منفذ الاتصال"
        '
        'lblSignal
        '
        Me.lblSignal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSignal.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSignal.ForeColor = System.Drawing.Color.Black
        Me.lblSignal.Location = New System.Drawing.Point(433, 323)
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSignal.Size = New System.Drawing.Size(69, 27)
        Me.lblSignal.TabIndex = 270
        Me.lblSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = true
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(508, 327)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(95, 19)
        Me.Label24.TabIndex = 269
        Me.Label24.Text = "قوة الشبكة"
        '
        'btnRun
        '
        Me.btnRun.Enabled = false
        Me.btnRun.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnRun.Location = New System.Drawing.Point(459, 380)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(141, 44)
        Me.btnRun.TabIndex = 271
        Me.btnRun.Text = "بدأ الشحن"
        Me.btnRun.UseVisualStyleBackColor = true
        '
        'lblIMEI
        '
        Me.lblIMEI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblIMEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIMEI.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblIMEI.ForeColor = System.Drawing.Color.Black
        Me.lblIMEI.Location = New System.Drawing.Point(382, 352)
        Me.lblIMEI.Name = "lblIMEI"
        Me.lblIMEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIMEI.Size = New System.Drawing.Size(170, 27)
        Me.lblIMEI.TabIndex = 306
        Me.lblIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = true
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(552, 356)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(47, 19)
        Me.Label28.TabIndex = 305
        Me.Label28.Text = "IMEI"
        '
        'lblProgress
        '
        Me.lblProgress.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblProgress.Location = New System.Drawing.Point(10, 184)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblProgress.Size = New System.Drawing.Size(345, 31)
        Me.lblProgress.TabIndex = 307
        Me.lblProgress.Text = "#"
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstNumbers
        '
        Me.lstNumbers.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstNumbers.FormattingEnabled = true
        Me.lstNumbers.ItemHeight = 14
        Me.lstNumbers.Location = New System.Drawing.Point(605, 32)
        Me.lstNumbers.Name = "lstNumbers"
        Me.lstNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNumbers.Size = New System.Drawing.Size(126, 284)
        Me.lstNumbers.Sorted = true
        Me.lstNumbers.TabIndex = 308
        '
        'btnReConnect
        '
        Me.btnReConnect.Location = New System.Drawing.Point(382, 298)
        Me.btnReConnect.Name = "btnReConnect"
        Me.btnReConnect.Size = New System.Drawing.Size(45, 52)
        Me.btnReConnect.TabIndex = 309
        Me.btnReConnect.Text = "اتصال"
        Me.btnReConnect.UseVisualStyleBackColor = true
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'chkShutDown
        '
        Me.chkShutDown.AutoSize = true
        Me.chkShutDown.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.chkShutDown.ForeColor = System.Drawing.Color.Black
        Me.chkShutDown.Location = New System.Drawing.Point(626, 472)
        Me.chkShutDown.Name = "chkShutDown"
        Me.chkShutDown.Size = New System.Drawing.Size(220, 21)
        Me.chkShutDown.TabIndex = 310
        Me.chkShutDown.Text = "غلق جهاز الكمبيوتر بعد التنفيذ"
        Me.chkShutDown.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.lblFinTime)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.lblTestSpeed)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.lblRemTime)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.lblElapsTime)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(10, 218)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(298, 150)
        Me.GroupBox2.TabIndex = 314
        Me.GroupBox2.TabStop = false
        '
        'lblFinTime
        '
        Me.lblFinTime.BackColor = System.Drawing.Color.White
        Me.lblFinTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFinTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFinTime.ForeColor = System.Drawing.Color.Black
        Me.lblFinTime.Location = New System.Drawing.Point(14, 111)
        Me.lblFinTime.Name = "lblFinTime"
        Me.lblFinTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFinTime.Size = New System.Drawing.Size(185, 27)
        Me.lblFinTime.TabIndex = 270
        Me.lblFinTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = true
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(199, 113)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(88, 19)
        Me.Label27.TabIndex = 269
        Me.Label27.Text = "الانتهاء فى"
        '
        'lblTestSpeed
        '
        Me.lblTestSpeed.BackColor = System.Drawing.Color.White
        Me.lblTestSpeed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTestSpeed.Font = New System.Drawing.Font("Tahoma", 11!, System.Drawing.FontStyle.Bold)
        Me.lblTestSpeed.ForeColor = System.Drawing.Color.Black
        Me.lblTestSpeed.Location = New System.Drawing.Point(15, 12)
        Me.lblTestSpeed.Name = "lblTestSpeed"
        Me.lblTestSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTestSpeed.Size = New System.Drawing.Size(135, 27)
        Me.lblTestSpeed.TabIndex = 268
        Me.lblTestSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = true
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(168, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(115, 19)
        Me.Label30.TabIndex = 267
        Me.Label30.Text = "سرعة الشحن"
        '
        'lblRemTime
        '
        Me.lblRemTime.BackColor = System.Drawing.Color.White
        Me.lblRemTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemTime.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblRemTime.ForeColor = System.Drawing.Color.Black
        Me.lblRemTime.Location = New System.Drawing.Point(15, 78)
        Me.lblRemTime.Name = "lblRemTime"
        Me.lblRemTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemTime.Size = New System.Drawing.Size(135, 27)
        Me.lblRemTime.TabIndex = 266
        Me.lblRemTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.AutoSize = true
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(162, 82)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(116, 19)
        Me.Label32.TabIndex = 265
        Me.Label32.Text = "الوقت المتبقى"
        '
        'lblElapsTime
        '
        Me.lblElapsTime.BackColor = System.Drawing.Color.White
        Me.lblElapsTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblElapsTime.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblElapsTime.ForeColor = System.Drawing.Color.Black
        Me.lblElapsTime.Location = New System.Drawing.Point(14, 46)
        Me.lblElapsTime.Name = "lblElapsTime"
        Me.lblElapsTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblElapsTime.Size = New System.Drawing.Size(135, 27)
        Me.lblElapsTime.TabIndex = 264
        Me.lblElapsTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = true
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(156, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(126, 19)
        Me.Label34.TabIndex = 263
        Me.Label34.Text = "الوقت المنقضى"
        '
        'btnCancel
        '
        Me.btnCancel.Enabled = false
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(379, 380)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(73, 44)
        Me.btnCancel.TabIndex = 317
        Me.btnCancel.Text = "ايقاف"
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'txtInfo
        '
        Me.txtInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtInfo.Location = New System.Drawing.Point(10, 374)
        Me.txtInfo.Multiline = true
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(298, 114)
        Me.txtInfo.TabIndex = 319
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(343, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(150, 19)
        Me.Label1.TabIndex = 320
        Me.Label1.Text = "مطلوب شحن مبلغ"
        '
        'txtEmony
        '
        Me.txtEmony.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.txtEmony.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtEmony.Location = New System.Drawing.Point(381, 30)
        Me.txtEmony.Name = "txtEmony"
        Me.txtEmony.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmony.Size = New System.Drawing.Size(72, 33)
        Me.txtEmony.TabIndex = 321
        Me.txtEmony.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(362, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(108, 19)
        Me.Label4.TabIndex = 322
        Me.Label4.Text = "جنية لكل خط"
        '
        'txtEnumSH
        '
        Me.txtEnumSH.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtEnumSH.Location = New System.Drawing.Point(12, 36)
        Me.txtEnumSH.Name = "txtEnumSH"
        Me.txtEnumSH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnumSH.Size = New System.Drawing.Size(81, 27)
        Me.txtEnumSH.TabIndex = 323
        Me.txtEnumSH.Text = "0"
        Me.txtEnumSH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEnumSH, "رقم عملية الشحن")
        '
        'btnCkBalance
        '
        Me.btnCkBalance.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold)
        Me.btnCkBalance.Location = New System.Drawing.Point(499, 0)
        Me.btnCkBalance.Name = "btnCkBalance"
        Me.btnCkBalance.Size = New System.Drawing.Size(96, 33)
        Me.btnCkBalance.TabIndex = 325
        Me.btnCkBalance.Text = "قراءة الرصيد"
        Me.btnCkBalance.UseVisualStyleBackColor = true
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.White
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.Black
        Me.lblBalance.Location = New System.Drawing.Point(499, 34)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBalance.Size = New System.Drawing.Size(96, 27)
        Me.lblBalance.TabIndex = 326
        Me.lblBalance.Text = "0"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblBalance, "الرصيد الفعلى من الرسائل")
        '
        'txtWaiting
        '
        Me.txtWaiting.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.txtWaiting.Location = New System.Drawing.Point(314, 253)
        Me.txtWaiting.Name = "txtWaiting"
        Me.txtWaiting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWaiting.Size = New System.Drawing.Size(59, 24)
        Me.txtWaiting.TabIndex = 327
        Me.txtWaiting.Text = "500"
        Me.txtWaiting.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWaiting, "وقت انتظار بعد الشحن")
        '
        'lblGusBal
        '
        Me.lblGusBal.BackColor = System.Drawing.Color.White
        Me.lblGusBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGusBal.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblGusBal.ForeColor = System.Drawing.Color.Black
        Me.lblGusBal.Location = New System.Drawing.Point(499, 62)
        Me.lblGusBal.Name = "lblGusBal"
        Me.lblGusBal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGusBal.Size = New System.Drawing.Size(96, 27)
        Me.lblGusBal.TabIndex = 328
        Me.lblGusBal.Text = "0"
        Me.lblGusBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblGusBal, "الرصيد الافتراضى بعد نجاح كل عمليات الشحن")
        '
        'lblInfoRet
        '
        Me.lblInfoRet.AutoEllipsis = true
        Me.lblInfoRet.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblInfoRet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblInfoRet.Location = New System.Drawing.Point(364, 184)
        Me.lblInfoRet.Name = "lblInfoRet"
        Me.lblInfoRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblInfoRet.Size = New System.Drawing.Size(234, 31)
        Me.lblInfoRet.TabIndex = 329
        Me.lblInfoRet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblInfoRet, "اخر رد للشبكة")
        '
        'lblSmsC
        '
        Me.lblSmsC.BackColor = System.Drawing.Color.White
        Me.lblSmsC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSmsC.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSmsC.ForeColor = System.Drawing.Color.Black
        Me.lblSmsC.Location = New System.Drawing.Point(499, 242)
        Me.lblSmsC.Name = "lblSmsC"
        Me.lblSmsC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmsC.Size = New System.Drawing.Size(84, 27)
        Me.lblSmsC.TabIndex = 331
        Me.lblSmsC.Text = "0"
        Me.lblSmsC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSmsC, "عدد الرسائل التى تم استلامها")
        '
        'txtWaiting2
        '
        Me.txtWaiting2.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.txtWaiting2.Location = New System.Drawing.Point(314, 227)
        Me.txtWaiting2.Name = "txtWaiting2"
        Me.txtWaiting2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWaiting2.Size = New System.Drawing.Size(58, 24)
        Me.txtWaiting2.TabIndex = 333
        Me.txtWaiting2.Text = "500"
        Me.txtWaiting2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWaiting2, "وقت انتظار خلال الشحن")
        '
        'txtReadSms
        '
        Me.txtReadSms.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.txtReadSms.Location = New System.Drawing.Point(313, 279)
        Me.txtReadSms.Name = "txtReadSms"
        Me.txtReadSms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReadSms.Size = New System.Drawing.Size(59, 24)
        Me.txtReadSms.TabIndex = 339
        Me.txtReadSms.Text = "200"
        Me.txtReadSms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtReadSms, "قراءة الرسائل كل عدد")
        '
        'btnDoAll
        '
        Me.btnDoAll.Location = New System.Drawing.Point(605, 5)
        Me.btnDoAll.Name = "btnDoAll"
        Me.btnDoAll.Size = New System.Drawing.Size(78, 22)
        Me.btnDoAll.TabIndex = 340
        Me.btnDoAll.Text = "شحن كلى"
        Me.ToolTip1.SetToolTip(Me.btnDoAll, "اعتبر كل الخطوط التى بالعملية شحنت")
        Me.btnDoAll.UseVisualStyleBackColor = true
        '
        'txtMissedSms
        '
        Me.txtMissedSms.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.txtMissedSms.Location = New System.Drawing.Point(314, 332)
        Me.txtMissedSms.Name = "txtMissedSms"
        Me.txtMissedSms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMissedSms.Size = New System.Drawing.Size(59, 24)
        Me.txtMissedSms.TabIndex = 342
        Me.txtMissedSms.Text = "1000"
        Me.txtMissedSms.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMissedSms, "عدد الرسائل المفقودة لوقف الشحن")
        '
        'lblReadedSms
        '
        Me.lblReadedSms.BackColor = System.Drawing.Color.White
        Me.lblReadedSms.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReadedSms.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblReadedSms.ForeColor = System.Drawing.Color.Black
        Me.lblReadedSms.Location = New System.Drawing.Point(313, 374)
        Me.lblReadedSms.Name = "lblReadedSms"
        Me.lblReadedSms.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReadedSms.Size = New System.Drawing.Size(59, 27)
        Me.lblReadedSms.TabIndex = 343
        Me.lblReadedSms.Text = "0"
        Me.lblReadedSms.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblReadedSms, "رسائل مقروءة")
        '
        'lstNumbers2
        '
        Me.lstNumbers2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstNumbers2.FormattingEnabled = true
        Me.lstNumbers2.ItemHeight = 14
        Me.lstNumbers2.Location = New System.Drawing.Point(605, 322)
        Me.lstNumbers2.Name = "lstNumbers2"
        Me.lstNumbers2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNumbers2.Size = New System.Drawing.Size(126, 102)
        Me.lstNumbers2.Sorted = true
        Me.lstNumbers2.TabIndex = 337
        Me.ToolTip1.SetToolTip(Me.lstNumbers2, "خطوط تم شحنها من قبل")
        '
        'btnDelOK
        '
        Me.btnDelOK.Location = New System.Drawing.Point(802, 351)
        Me.btnDelOK.Name = "btnDelOK"
        Me.btnDelOK.Size = New System.Drawing.Size(47, 50)
        Me.btnDelOK.TabIndex = 349
        Me.btnDelOK.Text = "Del OK nums"
        Me.ToolTip1.SetToolTip(Me.btnDelOK, "حذف الخطوط التى تم الارسال لها بنجاح")
        Me.btnDelOK.UseVisualStyleBackColor = true
        '
        'lblSmsCE
        '
        Me.lblSmsCE.BackColor = System.Drawing.Color.White
        Me.lblSmsCE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSmsCE.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSmsCE.ForeColor = System.Drawing.Color.Black
        Me.lblSmsCE.Location = New System.Drawing.Point(386, 242)
        Me.lblSmsCE.Name = "lblSmsCE"
        Me.lblSmsCE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmsCE.Size = New System.Drawing.Size(84, 27)
        Me.lblSmsCE.TabIndex = 352
        Me.lblSmsCE.Text = "0"
        Me.lblSmsCE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblSmsCE, "عدد الرسائل التى تم استلامها")
        '
        'txtRetest
        '
        Me.txtRetest.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.txtRetest.Location = New System.Drawing.Point(314, 306)
        Me.txtRetest.Name = "txtRetest"
        Me.txtRetest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRetest.Size = New System.Drawing.Size(59, 24)
        Me.txtRetest.TabIndex = 354
        Me.txtRetest.Text = "0"
        Me.txtRetest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRetest, "قراءة الرسائل كل عدد")
        '
        'btnReadSMs
        '
        Me.btnReadSMs.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnReadSMs.Location = New System.Drawing.Point(485, 426)
        Me.btnReadSMs.Name = "btnReadSMs"
        Me.btnReadSMs.Size = New System.Drawing.Size(116, 33)
        Me.btnReadSMs.TabIndex = 330
        Me.btnReadSMs.Text = "قراءة الرسائل"
        Me.btnReadSMs.UseVisualStyleBackColor = true
        '
        'btnSmsAnalyser
        '
        Me.btnSmsAnalyser.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnSmsAnalyser.Location = New System.Drawing.Point(379, 426)
        Me.btnSmsAnalyser.Name = "btnSmsAnalyser"
        Me.btnSmsAnalyser.Size = New System.Drawing.Size(100, 33)
        Me.btnSmsAnalyser.TabIndex = 332
        Me.btnSmsAnalyser.Text = "تحليل الرسائل"
        Me.btnSmsAnalyser.UseVisualStyleBackColor = true
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(496, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(97, 17)
        Me.Label6.TabIndex = 334
        Me.Label6.Text = "رسائل سليمة"
        '
        'Label10
        '
        Me.Label10.AutoSize = true
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(4, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(107, 17)
        Me.Label10.TabIndex = 335
        Me.Label10.Text = "رقم امر الشحن"
        '
        'Timer2
        '
        Me.Timer2.Interval = 180000
        '
        'lstStatus2
        '
        Me.lstStatus2.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lstStatus2.FormattingEnabled = true
        Me.lstStatus2.ItemHeight = 14
        Me.lstStatus2.Location = New System.Drawing.Point(734, 322)
        Me.lstStatus2.Name = "lstStatus2"
        Me.lstStatus2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus2.Size = New System.Drawing.Size(62, 102)
        Me.lstStatus2.Sorted = false
        Me.lstStatus2.TabIndex = 336
        '
        'chkDontCharge
        '
        Me.chkDontCharge.Checked = true
        Me.chkDontCharge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDontCharge.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkDontCharge.Location = New System.Drawing.Point(635, 424)
        Me.chkDontCharge.Name = "chkDontCharge"
        Me.chkDontCharge.Size = New System.Drawing.Size(211, 28)
        Me.chkDontCharge.TabIndex = 338
        Me.chkDontCharge.Text = "ممنوع شحن المشحون سابقا"
        Me.chkDontCharge.UseVisualStyleBackColor = true
        '
        'btnDelOne
        '
        Me.btnDelOne.Location = New System.Drawing.Point(802, 322)
        Me.btnDelOne.Name = "btnDelOne"
        Me.btnDelOne.Size = New System.Drawing.Size(47, 24)
        Me.btnDelOne.TabIndex = 344
        Me.btnDelOne.Text = "Del"
        Me.btnDelOne.UseVisualStyleBackColor = true
        '
        'chkReadME
        '
        Me.chkReadME.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.chkReadME.Location = New System.Drawing.Point(635, 445)
        Me.chkReadME.Name = "chkReadME"
        Me.chkReadME.Size = New System.Drawing.Size(211, 28)
        Me.chkReadME.TabIndex = 350
        Me.chkReadME.Text = "قراءة رسائل الجهاز"
        Me.chkReadME.UseVisualStyleBackColor = true
        '
        'btnDelAll
        '
        Me.btnDelAll.Font = New System.Drawing.Font("Tahoma", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnDelAll.Location = New System.Drawing.Point(484, 461)
        Me.btnDelAll.Name = "btnDelAll"
        Me.btnDelAll.Size = New System.Drawing.Size(116, 33)
        Me.btnDelAll.TabIndex = 351
        Me.btnDelAll.Text = "حذف الرسائل"
        Me.btnDelAll.UseVisualStyleBackColor = true
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 10!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(378, 225)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(96, 17)
        Me.Label11.TabIndex = 353
        Me.Label11.Text = "رسائل فاشلة"
        '
        'btnExportNums
        '
        Me.btnExportNums.Location = New System.Drawing.Point(379, 461)
        Me.btnExportNums.Name = "btnExportNums"
        Me.btnExportNums.Size = New System.Drawing.Size(99, 33)
        Me.btnExportNums.TabIndex = 390
        Me.btnExportNums.Text = "تصدير الارقام"
        Me.btnExportNums.UseVisualStyleBackColor = true
        '
        'SaveDialog
        '
        Me.SaveDialog.DefaultExt = "*.jpg"
        '
        'BalanceRadio
        '
        Me.BalanceRadio.AutoSize = true
        Me.BalanceRadio.Checked = true
        Me.BalanceRadio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BalanceRadio.Location = New System.Drawing.Point(199, 4)
        Me.BalanceRadio.Name = "BalanceRadio"
        Me.BalanceRadio.Size = New System.Drawing.Size(56, 20)
        Me.BalanceRadio.TabIndex = 391
        Me.BalanceRadio.TabStop = true
        Me.BalanceRadio.Text = "رصيد"
        Me.BalanceRadio.UseVisualStyleBackColor = true
        '
        'MixesRadio
        '
        Me.MixesRadio.AutoSize = true
        Me.MixesRadio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MixesRadio.Location = New System.Drawing.Point(177, 30)
        Me.MixesRadio.Name = "MixesRadio"
        Me.MixesRadio.Size = New System.Drawing.Size(78, 20)
        Me.MixesRadio.TabIndex = 392
        Me.MixesRadio.Text = "ميكسات"
        Me.MixesRadio.UseVisualStyleBackColor = true
        '
        'MinutesRadio
        '
        Me.MinutesRadio.AutoSize = true
        Me.MinutesRadio.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MinutesRadio.Location = New System.Drawing.Point(193, 59)
        Me.MinutesRadio.Name = "MinutesRadio"
        Me.MinutesRadio.Size = New System.Drawing.Size(62, 20)
        Me.MinutesRadio.TabIndex = 393
        Me.MinutesRadio.Text = "دقائق"
        Me.MinutesRadio.UseVisualStyleBackColor = true
        '
        'frmDialer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(861, 500)
        Me.Controls.Add(Me.MinutesRadio)
        Me.Controls.Add(Me.MixesRadio)
        Me.Controls.Add(Me.BalanceRadio)
        Me.Controls.Add(Me.btnExportNums)
        Me.Controls.Add(Me.txtRetest)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblSmsCE)
        Me.Controls.Add(Me.btnDelAll)
        Me.Controls.Add(Me.chkReadME)
        Me.Controls.Add(Me.btnDelOK)
        Me.Controls.Add(Me.btnDelOne)
        Me.Controls.Add(Me.lblReadedSms)
        Me.Controls.Add(Me.txtMissedSms)
        Me.Controls.Add(Me.btnDoAll)
        Me.Controls.Add(Me.txtReadSms)
        Me.Controls.Add(Me.chkDontCharge)
        Me.Controls.Add(Me.lstNumbers2)
        Me.Controls.Add(Me.lstStatus2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtWaiting2)
        Me.Controls.Add(Me.btnSmsAnalyser)
        Me.Controls.Add(Me.lblSmsC)
        Me.Controls.Add(Me.btnReadSMs)
        Me.Controls.Add(Me.lblInfoRet)
        Me.Controls.Add(Me.lblGusBal)
        Me.Controls.Add(Me.txtWaiting)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.btnCkBalance)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtEnumSH)
        Me.Controls.Add(Me.txtEmony)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkShutDown)
        Me.Controls.Add(Me.btnReConnect)
        Me.Controls.Add(Me.lstNumbers)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.lblIMEI)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.lblSignal)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.lblConnect)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lstStatus)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "frmDialer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "0"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstStatus As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblC04 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblC02 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblC03 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblC01 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblConnect As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblSignal As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents lblIMEI As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lstNumbers As System.Windows.Forms.ListBox
    Friend WithEvents btnReConnect As System.Windows.Forms.Button
    Friend WithEvents ModemPort As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkShutDown As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFinTime As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblTestSpeed As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblRemTime As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblElapsTime As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEmony As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEnumSH As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstBalance As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnCkBalance As System.Windows.Forms.Button
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents txtWaiting As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblGusBal As System.Windows.Forms.Label
    Friend WithEvents lblInfoRet As System.Windows.Forms.Label
    Friend WithEvents btnReadSMs As System.Windows.Forms.Button
    Friend WithEvents lblSmsC As System.Windows.Forms.Label
    Friend WithEvents btnSmsAnalyser As System.Windows.Forms.Button
    Friend WithEvents txtWaiting2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents lstNumbers2 As System.Windows.Forms.ListBox
    Friend WithEvents lstStatus2 As System.Windows.Forms.ListBox
    Friend WithEvents chkDontCharge As System.Windows.Forms.CheckBox
    Friend WithEvents txtReadSms As System.Windows.Forms.TextBox
    Friend WithEvents btnDoAll As System.Windows.Forms.Button
    Friend WithEvents txtMissedSms As System.Windows.Forms.TextBox
    Friend WithEvents lblReadedSms As System.Windows.Forms.Label
    Friend WithEvents btnDelOne As System.Windows.Forms.Button
    Friend WithEvents btnDelOK As System.Windows.Forms.Button
    Friend WithEvents chkReadME As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelAll As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblSmsCE As System.Windows.Forms.Label
    Friend WithEvents txtRetest As System.Windows.Forms.TextBox
    Friend WithEvents btnExportNums As System.Windows.Forms.Button
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents BalanceRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MixesRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MinutesRadio As System.Windows.Forms.RadioButton

End Class
