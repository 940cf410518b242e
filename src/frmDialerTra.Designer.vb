<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDialerTra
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
        Me.btnDelOK = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblTestSpeed = New System.Windows.Forms.Label()
        Me.btnDelOne = New System.Windows.Forms.Button()
        Me.chkDontCharge = New System.Windows.Forms.CheckBox()
        Me.lstNumbers2 = New System.Windows.Forms.ListBox()
        Me.lstStatus2 = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtWaiting2 = New System.Windows.Forms.TextBox()
        Me.lblInfoRet = New System.Windows.Forms.Label()
        Me.EstimatedBalanceLabel = New System.Windows.Forms.Label()
        Me.txtWaiting = New System.Windows.Forms.TextBox()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.btnCkBalance = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEmony = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtEnumSH = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.lblFinTime = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.RemainingCountLabel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TotalTransferredLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChargedCountLabel = New System.Windows.Forms.Label()
        Me.chkShutDown = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblRemTime = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblElapsTime = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.btnReConnect = New System.Windows.Forms.Button()
        Me.RequiredAmountLabel = New System.Windows.Forms.Label()
        Me.lstNumbers = New System.Windows.Forms.ListBox()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.lblIMEI = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.lblSignal = New System.Windows.Forms.Label()
        Me.lblFirstBalance = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lstStatus = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ModemPort = New System.IO.Ports.SerialPort(Me.components)
        Me.lblPort = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblConnect = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDelOK
        '
        Me.btnDelOK.Location = New System.Drawing.Point(816, 371)
        Me.btnDelOK.Name = "btnDelOK"
        Me.btnDelOK.Size = New System.Drawing.Size(47, 50)
        Me.btnDelOK.TabIndex = 396
        Me.btnDelOK.Text = "Del OK nums"
        Me.ToolTip1.SetToolTip(Me.btnDelOK, "حذف الخطوط التى تم الارسال لها بنجاح")
        Me.btnDelOK.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.lblTestSpeed.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblTestSpeed.ForeColor = System.Drawing.Color.Black
        Me.lblTestSpeed.Location = New System.Drawing.Point(15, 12)
        Me.lblTestSpeed.Name = "lblTestSpeed"
        Me.lblTestSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTestSpeed.Size = New System.Drawing.Size(135, 27)
        Me.lblTestSpeed.TabIndex = 268
        Me.lblTestSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDelOne
        '
        Me.btnDelOne.Location = New System.Drawing.Point(816, 342)
        Me.btnDelOne.Name = "btnDelOne"
        Me.btnDelOne.Size = New System.Drawing.Size(47, 24)
        Me.btnDelOne.TabIndex = 395
        Me.btnDelOne.Text = "Del"
        Me.btnDelOne.UseVisualStyleBackColor = True
        '
        'chkDontCharge
        '
        Me.chkDontCharge.Checked = True
        Me.chkDontCharge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDontCharge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDontCharge.Location = New System.Drawing.Point(649, 458)
        Me.chkDontCharge.Name = "chkDontCharge"
        Me.chkDontCharge.Size = New System.Drawing.Size(211, 28)
        Me.chkDontCharge.TabIndex = 390
        Me.chkDontCharge.Text = "ممنوع شحن المشحون سابقا"
        Me.chkDontCharge.UseVisualStyleBackColor = True
        '
        'lstNumbers2
        '
        Me.lstNumbers2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNumbers2.FormattingEnabled = True
        Me.lstNumbers2.ItemHeight = 14
        Me.lstNumbers2.Location = New System.Drawing.Point(619, 342)
        Me.lstNumbers2.Name = "lstNumbers2"
        Me.lstNumbers2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNumbers2.Size = New System.Drawing.Size(126, 102)
        Me.lstNumbers2.Sorted = True
        Me.lstNumbers2.TabIndex = 389
        Me.ToolTip1.SetToolTip(Me.lstNumbers2, "خطوط تم شحنها من قبل")
        '
        'lstStatus2
        '
        Me.lstStatus2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus2.FormattingEnabled = True
        Me.lstStatus2.ItemHeight = 14
        Me.lstStatus2.Location = New System.Drawing.Point(748, 342)
        Me.lstStatus2.Name = "lstStatus2"
        Me.lstStatus2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus2.Size = New System.Drawing.Size(62, 102)
        Me.lstStatus2.Sorted = False
        Me.lstStatus2.TabIndex = 388
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(18, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(107, 17)
        Me.Label10.TabIndex = 387
        Me.Label10.Text = "رقم امر الشحن"
        '
        'txtWaiting2
        '
        Me.txtWaiting2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtWaiting2.Location = New System.Drawing.Point(328, 247)
        Me.txtWaiting2.Name = "txtWaiting2"
        Me.txtWaiting2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWaiting2.Size = New System.Drawing.Size(58, 24)
        Me.txtWaiting2.TabIndex = 385
        Me.txtWaiting2.Text = "500"
        Me.txtWaiting2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWaiting2, "وقت انتظار خلال الشحن")
        '
        'lblInfoRet
        '
        Me.lblInfoRet.AutoEllipsis = True
        Me.lblInfoRet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoRet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInfoRet.Location = New System.Drawing.Point(378, 204)
        Me.lblInfoRet.Name = "lblInfoRet"
        Me.lblInfoRet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblInfoRet.Size = New System.Drawing.Size(234, 31)
        Me.lblInfoRet.TabIndex = 381
        Me.lblInfoRet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblInfoRet, "اخر رد للشبكة")
        '
        'EstimatedBalanceLabel
        '
        Me.EstimatedBalanceLabel.BackColor = System.Drawing.Color.White
        Me.EstimatedBalanceLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EstimatedBalanceLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EstimatedBalanceLabel.ForeColor = System.Drawing.Color.Black
        Me.EstimatedBalanceLabel.Location = New System.Drawing.Point(513, 82)
        Me.EstimatedBalanceLabel.Name = "EstimatedBalanceLabel"
        Me.EstimatedBalanceLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EstimatedBalanceLabel.Size = New System.Drawing.Size(96, 27)
        Me.EstimatedBalanceLabel.TabIndex = 380
        Me.EstimatedBalanceLabel.Text = "0"
        Me.EstimatedBalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.EstimatedBalanceLabel, "الرصيد الافتراضى بعد نجاح كل عمليات الشحن")
        '
        'txtWaiting
        '
        Me.txtWaiting.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtWaiting.Location = New System.Drawing.Point(328, 273)
        Me.txtWaiting.Name = "txtWaiting"
        Me.txtWaiting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWaiting.Size = New System.Drawing.Size(59, 24)
        Me.txtWaiting.TabIndex = 379
        Me.txtWaiting.Text = "800"
        Me.txtWaiting.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtWaiting, "وقت انتظار بعد الشحن")
        '
        'lblBalance
        '
        Me.lblBalance.BackColor = System.Drawing.Color.White
        Me.lblBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBalance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBalance.ForeColor = System.Drawing.Color.Black
        Me.lblBalance.Location = New System.Drawing.Point(513, 54)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBalance.Size = New System.Drawing.Size(96, 27)
        Me.lblBalance.TabIndex = 378
        Me.lblBalance.Text = "0"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lblBalance, "الرصيد الفعلى من الرسائل")
        '
        'btnCkBalance
        '
        Me.btnCkBalance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCkBalance.Location = New System.Drawing.Point(513, 20)
        Me.btnCkBalance.Name = "btnCkBalance"
        Me.btnCkBalance.Size = New System.Drawing.Size(96, 33)
        Me.btnCkBalance.TabIndex = 377
        Me.btnCkBalance.Text = "قراءة الرصيد"
        Me.btnCkBalance.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(241, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(108, 19)
        Me.Label4.TabIndex = 375
        Me.Label4.Text = "جنية لكل خط"
        '
        'txtEmony
        '
        Me.txtEmony.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEmony.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmony.Location = New System.Drawing.Point(260, 40)
        Me.txtEmony.Name = "txtEmony"
        Me.txtEmony.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmony.Size = New System.Drawing.Size(72, 33)
        Me.txtEmony.TabIndex = 374
        Me.txtEmony.Text = "1"
        Me.txtEmony.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(159, 14)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(116, 19)
        Me.Label30.TabIndex = 267
        Me.Label30.Text = "سرعة التحويل"
        '
        'txtEnumSH
        '
        Me.txtEnumSH.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnumSH.Location = New System.Drawing.Point(27, 45)
        Me.txtEnumSH.Name = "txtEnumSH"
        Me.txtEnumSH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnumSH.Size = New System.Drawing.Size(81, 27)
        Me.txtEnumSH.TabIndex = 376
        Me.txtEnumSH.Text = "0"
        Me.txtEnumSH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtEnumSH, "رقم عملية الشحن")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(222, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(150, 19)
        Me.Label1.TabIndex = 373
        Me.Label1.Text = "مطلوب تحويل مبلغ"
        '
        'txtInfo
        '
        Me.txtInfo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfo.Location = New System.Drawing.Point(24, 394)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(298, 114)
        Me.txtInfo.TabIndex = 372
        '
        'lblFinTime
        '
        Me.lblFinTime.BackColor = System.Drawing.Color.White
        Me.lblFinTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFinTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinTime.ForeColor = System.Drawing.Color.Black
        Me.lblFinTime.Location = New System.Drawing.Point(14, 111)
        Me.lblFinTime.Name = "lblFinTime"
        Me.lblFinTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFinTime.Size = New System.Drawing.Size(185, 27)
        Me.lblFinTime.TabIndex = 270
        Me.lblFinTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Enabled = False
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(392, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(73, 44)
        Me.btnCancel.TabIndex = 371
        Me.btnCancel.Text = "ايقاف"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 180000
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(732, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 16)
        Me.Label3.TabIndex = 354
        Me.Label3.Text = "الارقام المراد شحنها"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(280, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(91, 17)
        Me.Label9.TabIndex = 271
        Me.Label9.Text = "المبلغ الباقى"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RemainingCountLabel
        '
        Me.RemainingCountLabel.BackColor = System.Drawing.Color.White
        Me.RemainingCountLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RemainingCountLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemainingCountLabel.ForeColor = System.Drawing.Color.Black
        Me.RemainingCountLabel.Location = New System.Drawing.Point(14, 20)
        Me.RemainingCountLabel.Name = "RemainingCountLabel"
        Me.RemainingCountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RemainingCountLabel.Size = New System.Drawing.Size(87, 27)
        Me.RemainingCountLabel.TabIndex = 270
        Me.RemainingCountLabel.Text = "0"
        Me.RemainingCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(107, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(50, 17)
        Me.Label7.TabIndex = 269
        Me.Label7.Text = "الباقى"
        '
        'TotalTransferredLabel
        '
        Me.TotalTransferredLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotalTransferredLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TotalTransferredLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalTransferredLabel.ForeColor = System.Drawing.Color.Black
        Me.TotalTransferredLabel.Location = New System.Drawing.Point(410, 54)
        Me.TotalTransferredLabel.Name = "TotalTransferredLabel"
        Me.TotalTransferredLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotalTransferredLabel.Size = New System.Drawing.Size(75, 25)
        Me.TotalTransferredLabel.TabIndex = 268
        Me.TotalTransferredLabel.Text = "0"
        Me.TotalTransferredLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(486, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(97, 17)
        Me.Label5.TabIndex = 267
        Me.Label5.Text = "المبلغ المحول"
        '
        'ChargedCountLabel
        '
        Me.ChargedCountLabel.BackColor = System.Drawing.Color.White
        Me.ChargedCountLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ChargedCountLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChargedCountLabel.ForeColor = System.Drawing.Color.Black
        Me.ChargedCountLabel.Location = New System.Drawing.Point(203, 16)
        Me.ChargedCountLabel.Name = "ChargedCountLabel"
        Me.ChargedCountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChargedCountLabel.Size = New System.Drawing.Size(72, 27)
        Me.ChargedCountLabel.TabIndex = 266
        Me.ChargedCountLabel.Text = "0"
        Me.ChargedCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkShutDown
        '
        Me.chkShutDown.AutoSize = True
        Me.chkShutDown.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.chkShutDown.ForeColor = System.Drawing.Color.Black
        Me.chkShutDown.Location = New System.Drawing.Point(640, 492)
        Me.chkShutDown.Name = "chkShutDown"
        Me.chkShutDown.Size = New System.Drawing.Size(220, 21)
        Me.chkShutDown.TabIndex = 369
        Me.chkShutDown.Text = "غلق جهاز الكمبيوتر بعد التنفيذ"
        Me.chkShutDown.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(276, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(97, 17)
        Me.Label2.TabIndex = 265
        Me.Label2.Text = "محاولة تحوبل"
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
        Me.GroupBox2.Location = New System.Drawing.Point(24, 238)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(298, 150)
        Me.GroupBox2.TabIndex = 370
        Me.GroupBox2.TabStop = False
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
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.lblElapsTime.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(156, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(126, 19)
        Me.Label34.TabIndex = 263
        Me.Label34.Text = "الوقت المنقضى"
        '
        'btnReConnect
        '
        Me.btnReConnect.Location = New System.Drawing.Point(392, 273)
        Me.btnReConnect.Name = "btnReConnect"
        Me.btnReConnect.Size = New System.Drawing.Size(45, 52)
        Me.btnReConnect.TabIndex = 368
        Me.btnReConnect.Text = "اتصال"
        Me.btnReConnect.UseVisualStyleBackColor = True
        '
        'RequiredAmountLabel
        '
        Me.RequiredAmountLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RequiredAmountLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RequiredAmountLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RequiredAmountLabel.ForeColor = System.Drawing.Color.Black
        Me.RequiredAmountLabel.Location = New System.Drawing.Point(203, 54)
        Me.RequiredAmountLabel.Name = "RequiredAmountLabel"
        Me.RequiredAmountLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RequiredAmountLabel.Size = New System.Drawing.Size(72, 25)
        Me.RequiredAmountLabel.TabIndex = 272
        Me.RequiredAmountLabel.Text = "0"
        Me.RequiredAmountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstNumbers
        '
        Me.lstNumbers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNumbers.FormattingEnabled = True
        Me.lstNumbers.ItemHeight = 14
        Me.lstNumbers.Location = New System.Drawing.Point(619, 52)
        Me.lstNumbers.Name = "lstNumbers"
        Me.lstNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNumbers.Size = New System.Drawing.Size(126, 284)
        Me.lstNumbers.Sorted = True
        Me.lstNumbers.TabIndex = 367
        '
        'lblProgress
        '
        Me.lblProgress.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProgress.Location = New System.Drawing.Point(24, 204)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblProgress.Size = New System.Drawing.Size(345, 31)
        Me.lblProgress.TabIndex = 366
        Me.lblProgress.Text = "#"
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIMEI
        '
        Me.lblIMEI.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIMEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIMEI.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIMEI.ForeColor = System.Drawing.Color.Black
        Me.lblIMEI.Location = New System.Drawing.Point(392, 327)
        Me.lblIMEI.Name = "lblIMEI"
        Me.lblIMEI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIMEI.Size = New System.Drawing.Size(170, 27)
        Me.lblIMEI.TabIndex = 365
        Me.lblIMEI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(562, 331)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(47, 19)
        Me.Label28.TabIndex = 364
        Me.Label28.Text = "IMEI"
        '
        'btnRun
        '
        Me.btnRun.Enabled = False
        Me.btnRun.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRun.Location = New System.Drawing.Point(472, 360)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(141, 44)
        Me.btnRun.TabIndex = 363
        Me.btnRun.Text = "بدأ التحويل"
        Me.btnRun.UseVisualStyleBackColor = True
        '
        'lblSignal
        '
        Me.lblSignal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSignal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSignal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignal.ForeColor = System.Drawing.Color.Black
        Me.lblSignal.Location = New System.Drawing.Point(443, 298)
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSignal.Size = New System.Drawing.Size(69, 27)
        Me.lblSignal.TabIndex = 362
        Me.lblSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFirstBalance
        '
        Me.lblFirstBalance.BackColor = System.Drawing.Color.White
        Me.lblFirstBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFirstBalance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(107, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(66, 17)
        Me.Label8.TabIndex = 273
        Me.Label8.Text = "رصيد اول"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(518, 302)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(95, 19)
        Me.Label24.TabIndex = 361
        Me.Label24.Text = "قوة الشبكة"
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.White
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.Location = New System.Drawing.Point(410, 16)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(75, 27)
        Me.lblCount.TabIndex = 264
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblFirstBalance)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.RequiredAmountLabel)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.RemainingCountLabel)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TotalTransferredLabel)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ChargedCountLabel)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.lblCount)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(24, 105)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(590, 96)
        Me.GroupBox1.TabIndex = 356
        Me.GroupBox1.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(491, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 17)
        Me.Label13.TabIndex = 263
        Me.Label13.Text = "عدد الخطوط"
        '
        'lstStatus
        '
        Me.lstStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.FormattingEnabled = True
        Me.lstStatus.ItemHeight = 14
        Me.lstStatus.Location = New System.Drawing.Point(748, 52)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus.Size = New System.Drawing.Size(112, 284)
        Me.lstStatus.Sorted = False
        Me.lstStatus.TabIndex = 355
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'lblPort
        '
        Me.lblPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPort.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.ForeColor = System.Drawing.Color.Black
        Me.lblPort.Location = New System.Drawing.Point(443, 271)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPort.Size = New System.Drawing.Size(69, 27)
        Me.lblPort.TabIndex = 360
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(518, 275)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(101, 19)
        Me.Label22.TabIndex = 359
        Me.Label22.Text = "منفذ الاتصال"
        '
        'lblConnect
        '
        Me.lblConnect.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblConnect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblConnect.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnect.ForeColor = System.Drawing.Color.Black
        Me.lblConnect.Location = New System.Drawing.Point(392, 244)
        Me.lblConnect.Name = "lblConnect"
        Me.lblConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConnect.Size = New System.Drawing.Size(120, 27)
        Me.lblConnect.TabIndex = 358
        Me.lblConnect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(518, 248)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(100, 19)
        Me.Label20.TabIndex = 357
        Me.Label20.Text = "حالة الاتصال"
        '
        'frmDialerTra
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 532)
        Me.Controls.Add(Me.btnDelOK)
        Me.Controls.Add(Me.btnDelOne)
        Me.Controls.Add(Me.chkDontCharge)
        Me.Controls.Add(Me.lstNumbers2)
        Me.Controls.Add(Me.lstStatus2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtWaiting2)
        Me.Controls.Add(Me.lblInfoRet)
        Me.Controls.Add(Me.EstimatedBalanceLabel)
        Me.Controls.Add(Me.txtWaiting)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.btnCkBalance)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtEmony)
        Me.Controls.Add(Me.txtEnumSH)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkShutDown)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnReConnect)
        Me.Controls.Add(Me.lstNumbers)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.lblIMEI)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.lblSignal)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lstStatus)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.lblConnect)
        Me.Controls.Add(Me.Label20)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmDialerTra"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "شاشة تحويل الرصيد - يوجد عمولة لصالح اتصالات بحد ادنى 30 قرش فى التحويلة الواحدة"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDelOK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblTestSpeed As System.Windows.Forms.Label
    Friend WithEvents btnDelOne As System.Windows.Forms.Button
    Friend WithEvents chkDontCharge As System.Windows.Forms.CheckBox
    Friend WithEvents lstNumbers2 As System.Windows.Forms.ListBox
    Friend WithEvents lstStatus2 As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtWaiting2 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfoRet As System.Windows.Forms.Label
    Friend WithEvents EstimatedBalanceLabel As System.Windows.Forms.Label
    Friend WithEvents txtWaiting As System.Windows.Forms.TextBox
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents btnCkBalance As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmony As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtEnumSH As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents lblFinTime As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents RemainingCountLabel As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TotalTransferredLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChargedCountLabel As System.Windows.Forms.Label
    Friend WithEvents chkShutDown As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblRemTime As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblElapsTime As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents btnReConnect As System.Windows.Forms.Button
    Friend WithEvents RequiredAmountLabel As System.Windows.Forms.Label
    Friend WithEvents lstNumbers As System.Windows.Forms.ListBox
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblIMEI As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents lblSignal As System.Windows.Forms.Label
    Friend WithEvents lblFirstBalance As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lstStatus As System.Windows.Forms.ListBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ModemPort As System.IO.Ports.SerialPort
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblConnect As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
