<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendSmsE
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
        Me.components = New System.ComponentModel.Container
        Me.btnEnd = New System.Windows.Forms.Button
        Me.lstNumbers = New System.Windows.Forms.ListBox
        Me.lstStatus = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblFinTime = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblTestSpeed = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblRemTime = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.lblElapsTime = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.chkShutDown = New System.Windows.Forms.CheckBox
        Me.btnReConnect = New System.Windows.Forms.Button
        Me.lblProgress = New System.Windows.Forms.Label
        Me.lblIMEI = New System.Windows.Forms.Label
        Me.btnRun = New System.Windows.Forms.Button
        Me.lblPort = New System.Windows.Forms.Label
        Me.lblConnect = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblC02 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblC01 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCount = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SP1 = New System.IO.Ports.SerialPort(Me.components)
        Me.lblSmsLength = New System.Windows.Forms.Label
        Me.txtSMS = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkLang = New System.Windows.Forms.CheckBox
        Me.lblAvgWait = New System.Windows.Forms.TextBox
        Me.TXTp1 = New System.Windows.Forms.TextBox
        Me.TXTp2 = New System.Windows.Forms.TextBox
        Me.txtNumbers = New System.Windows.Forms.TextBox
        Me.btnDelToNum = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(613, 12)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(65, 24)
        Me.btnEnd.TabIndex = 328
        Me.btnEnd.Text = "خروج"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'lstNumbers
        '
        Me.lstNumbers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNumbers.FormattingEnabled = True
        Me.lstNumbers.ItemHeight = 14
        Me.lstNumbers.Location = New System.Drawing.Point(613, 39)
        Me.lstNumbers.Name = "lstNumbers"
        Me.lstNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNumbers.Size = New System.Drawing.Size(129, 284)
        Me.lstNumbers.Sorted = True
        Me.lstNumbers.TabIndex = 327
        '
        'lstStatus
        '
        Me.lstStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.FormattingEnabled = True
        Me.lstStatus.ItemHeight = 14
        Me.lstStatus.Location = New System.Drawing.Point(742, 39)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus.Size = New System.Drawing.Size(115, 284)
        Me.lstStatus.Sorted = False
        Me.lstStatus.TabIndex = 326
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(702, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 16)
        Me.Label3.TabIndex = 325
        Me.Label3.Text = "الارقام المراد الارسال لها"
        '
        'txtInfo
        '
        Me.txtInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfo.Location = New System.Drawing.Point(10, 304)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(274, 130)
        Me.txtInfo.TabIndex = 344
        '
        'btnCancel
        '
        Me.btnCancel.Enabled = False
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(10, 93)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(73, 44)
        Me.btnCancel.TabIndex = 343
        Me.btnCancel.Text = "ايقاف"
        Me.btnCancel.UseVisualStyleBackColor = True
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
        Me.GroupBox2.Location = New System.Drawing.Point(12, 143)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 150)
        Me.GroupBox2.TabIndex = 342
        Me.GroupBox2.TabStop = False
        '
        'lblFinTime
        '
        Me.lblFinTime.BackColor = System.Drawing.Color.White
        Me.lblFinTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFinTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinTime.ForeColor = System.Drawing.Color.Black
        Me.lblFinTime.Location = New System.Drawing.Point(15, 114)
        Me.lblFinTime.Name = "lblFinTime"
        Me.lblFinTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFinTime.Size = New System.Drawing.Size(185, 27)
        Me.lblFinTime.TabIndex = 270
        Me.lblFinTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(198, 117)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(68, 14)
        Me.Label27.TabIndex = 269
        Me.Label27.Text = "الانتهاء فى"
        '
        'lblTestSpeed
        '
        Me.lblTestSpeed.BackColor = System.Drawing.Color.White
        Me.lblTestSpeed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTestSpeed.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTestSpeed.ForeColor = System.Drawing.Color.Black
        Me.lblTestSpeed.Location = New System.Drawing.Point(15, 12)
        Me.lblTestSpeed.Name = "lblTestSpeed"
        Me.lblTestSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTestSpeed.Size = New System.Drawing.Size(134, 27)
        Me.lblTestSpeed.TabIndex = 268
        Me.lblTestSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(167, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(90, 14)
        Me.Label30.TabIndex = 267
        Me.Label30.Text = "سرعة الارسال"
        '
        'lblRemTime
        '
        Me.lblRemTime.BackColor = System.Drawing.Color.White
        Me.lblRemTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRemTime.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(162, 82)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(91, 14)
        Me.Label32.TabIndex = 265
        Me.Label32.Text = "الوقت المتبقى"
        '
        'lblElapsTime
        '
        Me.lblElapsTime.BackColor = System.Drawing.Color.White
        Me.lblElapsTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblElapsTime.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElapsTime.ForeColor = System.Drawing.Color.Black
        Me.lblElapsTime.Location = New System.Drawing.Point(14, 45)
        Me.lblElapsTime.Name = "lblElapsTime"
        Me.lblElapsTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblElapsTime.Size = New System.Drawing.Size(135, 27)
        Me.lblElapsTime.TabIndex = 264
        Me.lblElapsTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(156, 49)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(98, 14)
        Me.Label34.TabIndex = 263
        Me.Label34.Text = "الوقت المنقضى"
        '
        'chkShutDown
        '
        Me.chkShutDown.AutoSize = True
        Me.chkShutDown.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkShutDown.ForeColor = System.Drawing.Color.White
        Me.chkShutDown.Location = New System.Drawing.Point(380, 418)
        Me.chkShutDown.Name = "chkShutDown"
        Me.chkShutDown.Size = New System.Drawing.Size(220, 21)
        Me.chkShutDown.TabIndex = 341
        Me.chkShutDown.Text = "غلق جهاز الكمبيوتر بعد التنفيذ"
        Me.chkShutDown.UseVisualStyleBackColor = True
        '
        'btnReConnect
        '
        Me.btnReConnect.Location = New System.Drawing.Point(383, 385)
        Me.btnReConnect.Name = "btnReConnect"
        Me.btnReConnect.Size = New System.Drawing.Size(42, 29)
        Me.btnReConnect.TabIndex = 340
        Me.btnReConnect.Text = "اتصال"
        Me.btnReConnect.UseVisualStyleBackColor = True
        '
        'lblProgress
        '
        Me.lblProgress.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblProgress.ForeColor = System.Drawing.Color.White
        Me.lblProgress.Location = New System.Drawing.Point(7, 1)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProgress.Size = New System.Drawing.Size(370, 31)
        Me.lblProgress.TabIndex = 339
        Me.lblProgress.Text = "#"
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIMEI
        '
        Me.lblIMEI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIMEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIMEI.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIMEI.ForeColor = System.Drawing.Color.Black
        Me.lblIMEI.Location = New System.Drawing.Point(426, 385)
        Me.lblIMEI.Name = "lblIMEI"
        Me.lblIMEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIMEI.Size = New System.Drawing.Size(174, 27)
        Me.lblIMEI.TabIndex = 338
        Me.lblIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRun
        '
        Me.btnRun.Enabled = False
        Me.btnRun.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRun.Location = New System.Drawing.Point(89, 93)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(189, 44)
        Me.btnRun.TabIndex = 336
        Me.btnRun.Text = "بدا الارسال"
        Me.btnRun.UseVisualStyleBackColor = True
        '
        'lblPort
        '
        Me.lblPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPort.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.ForeColor = System.Drawing.Color.Black
        Me.lblPort.Location = New System.Drawing.Point(531, 358)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPort.Size = New System.Drawing.Size(69, 27)
        Me.lblPort.TabIndex = 333
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblConnect
        '
        Me.lblConnect.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblConnect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConnect.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnect.ForeColor = System.Drawing.Color.Black
        Me.lblConnect.Location = New System.Drawing.Point(383, 358)
        Me.lblConnect.Name = "lblConnect"
        Me.lblConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConnect.Size = New System.Drawing.Size(142, 27)
        Me.lblConnect.TabIndex = 331
        Me.lblConnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblC02)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lblC01)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblCount)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(685, 328)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(174, 108)
        Me.GroupBox1.TabIndex = 329
        Me.GroupBox1.TabStop = False
        '
        'lblC02
        '
        Me.lblC02.BackColor = System.Drawing.Color.White
        Me.lblC02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblC02.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC02.ForeColor = System.Drawing.Color.Black
        Me.lblC02.Location = New System.Drawing.Point(6, 72)
        Me.lblC02.Name = "lblC02"
        Me.lblC02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC02.Size = New System.Drawing.Size(70, 27)
        Me.lblC02.TabIndex = 270
        Me.lblC02.Text = "0"
        Me.lblC02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(84, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 17)
        Me.Label7.TabIndex = 269
        Me.Label7.Text = "الباقى"
        '
        'lblC01
        '
        Me.lblC01.BackColor = System.Drawing.Color.White
        Me.lblC01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblC01.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC01.ForeColor = System.Drawing.Color.Black
        Me.lblC01.Location = New System.Drawing.Point(6, 41)
        Me.lblC01.Name = "lblC01"
        Me.lblC01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC01.Size = New System.Drawing.Size(70, 27)
        Me.lblC01.TabIndex = 266
        Me.lblC01.Text = "0"
        Me.lblC01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(82, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 265
        Me.Label2.Text = "تم ارسال"
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.White
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.Location = New System.Drawing.Point(6, 10)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(70, 27)
        Me.lblCount.TabIndex = 264
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(82, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 17)
        Me.Label13.TabIndex = 263
        Me.Label13.Text = "عدد الخطوط"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'lblSmsLength
        '
        Me.lblSmsLength.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblSmsLength.ForeColor = System.Drawing.Color.White
        Me.lblSmsLength.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSmsLength.Location = New System.Drawing.Point(12, 66)
        Me.lblSmsLength.Name = "lblSmsLength"
        Me.lblSmsLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSmsLength.Size = New System.Drawing.Size(266, 24)
        Me.lblSmsLength.TabIndex = 347
        Me.lblSmsLength.Text = "0/70"
        Me.lblSmsLength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSMS
        '
        Me.txtSMS.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtSMS.Location = New System.Drawing.Point(290, 39)
        Me.txtSMS.MaxLength = 0
        Me.txtSMS.Multiline = True
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSMS.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSMS.Size = New System.Drawing.Size(312, 313)
        Me.txtSMS.TabIndex = 346
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(426, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 18)
        Me.Label5.TabIndex = 345
        Me.Label5.Text = "الرسالة"
        '
        'chkLang
        '
        Me.chkLang.AutoSize = True
        Me.chkLang.Checked = True
        Me.chkLang.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLang.ForeColor = System.Drawing.Color.White
        Me.chkLang.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkLang.Location = New System.Drawing.Point(213, 46)
        Me.chkLang.Name = "chkLang"
        Me.chkLang.Size = New System.Drawing.Size(69, 17)
        Me.chkLang.TabIndex = 348
        Me.chkLang.Text = "لغة عربية"
        Me.chkLang.UseVisualStyleBackColor = True
        '
        'lblAvgWait
        '
        Me.lblAvgWait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAvgWait.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvgWait.Location = New System.Drawing.Point(613, 329)
        Me.lblAvgWait.Name = "lblAvgWait"
        Me.lblAvgWait.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAvgWait.Size = New System.Drawing.Size(44, 23)
        Me.lblAvgWait.TabIndex = 362
        Me.lblAvgWait.Text = "3000"
        Me.lblAvgWait.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTp1
        '
        Me.TXTp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TXTp1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTp1.Location = New System.Drawing.Point(613, 387)
        Me.TXTp1.Name = "TXTp1"
        Me.TXTp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXTp1.Size = New System.Drawing.Size(44, 23)
        Me.TXTp1.TabIndex = 363
        Me.TXTp1.Text = "2000"
        Me.TXTp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXTp2
        '
        Me.TXTp2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TXTp2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTp2.Location = New System.Drawing.Point(613, 358)
        Me.TXTp2.Name = "TXTp2"
        Me.TXTp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXTp2.Size = New System.Drawing.Size(44, 23)
        Me.TXTp2.TabIndex = 364
        Me.TXTp2.Text = "2000"
        Me.TXTp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumbers
        '
        Me.txtNumbers.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumbers.Location = New System.Drawing.Point(298, 387)
        Me.txtNumbers.Name = "txtNumbers"
        Me.txtNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumbers.Size = New System.Drawing.Size(79, 27)
        Me.txtNumbers.TabIndex = 368
        Me.txtNumbers.Text = "1000"
        Me.txtNumbers.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnDelToNum
        '
        Me.btnDelToNum.Location = New System.Drawing.Point(295, 361)
        Me.btnDelToNum.Name = "btnDelToNum"
        Me.btnDelToNum.Size = New System.Drawing.Size(82, 24)
        Me.btnDelToNum.TabIndex = 367
        Me.btnDelToNum.Text = "حذف الى عدد"
        Me.btnDelToNum.UseVisualStyleBackColor = True
        '
        'frmSendSmsE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(871, 445)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtNumbers)
        Me.Controls.Add(Me.btnDelToNum)
        Me.Controls.Add(Me.TXTp2)
        Me.Controls.Add(Me.TXTp1)
        Me.Controls.Add(Me.lblAvgWait)
        Me.Controls.Add(Me.chkLang)
        Me.Controls.Add(Me.lblSmsLength)
        Me.Controls.Add(Me.txtSMS)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkShutDown)
        Me.Controls.Add(Me.btnReConnect)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.lblIMEI)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.lblConnect)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.lstNumbers)
        Me.Controls.Add(Me.lstStatus)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmSendSmsE"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ارسال رسائل"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents lstNumbers As System.Windows.Forms.ListBox
    Friend WithEvents lstStatus As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFinTime As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblTestSpeed As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblRemTime As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblElapsTime As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents chkShutDown As System.Windows.Forms.CheckBox
    Friend WithEvents btnReConnect As System.Windows.Forms.Button
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblIMEI As System.Windows.Forms.Label
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents lblConnect As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblC02 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblC01 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SP1 As System.IO.Ports.SerialPort
    Friend WithEvents lblSmsLength As System.Windows.Forms.Label
    Friend WithEvents txtSMS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkLang As System.Windows.Forms.CheckBox
    Friend WithEvents lblAvgWait As System.Windows.Forms.TextBox
    Friend WithEvents TXTp1 As System.Windows.Forms.TextBox
    Friend WithEvents TXTp2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumbers As System.Windows.Forms.TextBox
    Friend WithEvents btnDelToNum As System.Windows.Forms.Button
End Class
