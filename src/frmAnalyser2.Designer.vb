<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalyser2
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.lblC01 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lstNumbers = New System.Windows.Forms.ListBox()
        Me.dataViewGrid = New System.Windows.Forms.DataGridView()
        Me.btnTelNum = New System.Windows.Forms.Button()
        Me.txtTelNum = New System.Windows.Forms.TextBox()
        Me.btnEdate = New System.Windows.Forms.Button()
        Me.BDate = New System.Windows.Forms.DateTimePicker()
        Me.lblTotalMony = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        CType(Me.dataViewGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SFD
        '
        Me.SFD.DefaultExt = "*.jpg"
        '
        'lblC01
        '
        Me.lblC01.BackColor = System.Drawing.Color.White
        Me.lblC01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblC01.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC01.ForeColor = System.Drawing.Color.Black
        Me.lblC01.Location = New System.Drawing.Point(543, 13)
        Me.lblC01.Name = "lblC01"
        Me.lblC01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC01.Size = New System.Drawing.Size(88, 27)
        Me.lblC01.TabIndex = 346
        Me.lblC01.Text = "0"
        Me.lblC01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(637, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 345
        Me.Label2.Text = "العدد"
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.White
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.Location = New System.Drawing.Point(689, 15)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(68, 27)
        Me.lblCount.TabIndex = 344
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(763, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(67, 17)
        Me.Label13.TabIndex = 343
        Me.Label13.Text = "عدد الغير"
        '
        'lstNumbers
        '
        Me.lstNumbers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstNumbers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNumbers.FormattingEnabled = True
        Me.lstNumbers.ItemHeight = 14
        Me.lstNumbers.Location = New System.Drawing.Point(705, 90)
        Me.lstNumbers.Name = "lstNumbers"
        Me.lstNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNumbers.Size = New System.Drawing.Size(133, 368)
        Me.lstNumbers.Sorted = True
        Me.lstNumbers.TabIndex = 342
        '
        'dataViewGrid
        '
        Me.dataViewGrid.AllowUserToAddRows = False
        Me.dataViewGrid.AllowUserToDeleteRows = False
        Me.dataViewGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataViewGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataViewGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dataViewGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataViewGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.dataViewGrid.Location = New System.Drawing.Point(6, 87)
        Me.dataViewGrid.Name = "dataViewGrid"
        Me.dataViewGrid.ReadOnly = True
        Me.dataViewGrid.Size = New System.Drawing.Size(693, 378)
        Me.dataViewGrid.TabIndex = 341
        '
        'btnTelNum
        '
        Me.btnTelNum.Location = New System.Drawing.Point(187, 9)
        Me.btnTelNum.Name = "btnTelNum"
        Me.btnTelNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTelNum.Size = New System.Drawing.Size(105, 30)
        Me.btnTelNum.TabIndex = 340
        Me.btnTelNum.Text = "بحث بالرقم"
        Me.btnTelNum.UseVisualStyleBackColor = True
        '
        'txtTelNum
        '
        Me.txtTelNum.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelNum.Location = New System.Drawing.Point(6, 9)
        Me.txtTelNum.Name = "txtTelNum"
        Me.txtTelNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTelNum.Size = New System.Drawing.Size(172, 33)
        Me.txtTelNum.TabIndex = 339
        Me.txtTelNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnEdate
        '
        Me.btnEdate.Location = New System.Drawing.Point(432, 11)
        Me.btnEdate.Name = "btnEdate"
        Me.btnEdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEdate.Size = New System.Drawing.Size(105, 30)
        Me.btnEdate.TabIndex = 338
        Me.btnEdate.Text = "بحث بالتاريخ"
        Me.btnEdate.UseVisualStyleBackColor = True
        '
        'BDate
        '
        Me.BDate.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.BDate.Location = New System.Drawing.Point(298, 11)
        Me.BDate.Name = "BDate"
        Me.BDate.Size = New System.Drawing.Size(128, 27)
        Me.BDate.TabIndex = 337
        '
        'lblTotalMony
        '
        Me.lblTotalMony.BackColor = System.Drawing.Color.White
        Me.lblTotalMony.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalMony.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalMony.ForeColor = System.Drawing.Color.Black
        Me.lblTotalMony.Location = New System.Drawing.Point(543, 48)
        Me.lblTotalMony.Name = "lblTotalMony"
        Me.lblTotalMony.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalMony.Size = New System.Drawing.Size(88, 27)
        Me.lblTotalMony.TabIndex = 348
        Me.lblTotalMony.Text = "0"
        Me.lblTotalMony.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(633, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(45, 17)
        Me.Label3.TabIndex = 347
        Me.Label3.Text = "المبلغ"
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB1.ForeColor = System.Drawing.Color.White
        Me.RB1.Location = New System.Drawing.Point(6, 55)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(116, 20)
        Me.RB1.TabIndex = 349
        Me.RB1.Text = "محاولة الشحن"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Checked = True
        Me.RB2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB2.ForeColor = System.Drawing.Color.White
        Me.RB2.Location = New System.Drawing.Point(150, 55)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(142, 20)
        Me.RB2.TabIndex = 350
        Me.RB2.TabStop = True
        Me.RB2.Text = "رسائل تم استقبالها"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'frmAnalyser2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(850, 477)
        Me.Controls.Add(Me.RB2)
        Me.Controls.Add(Me.RB1)
        Me.Controls.Add(Me.lblTotalMony)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblC01)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lstNumbers)
        Me.Controls.Add(Me.dataViewGrid)
        Me.Controls.Add(Me.btnTelNum)
        Me.Controls.Add(Me.txtTelNum)
        Me.Controls.Add(Me.btnEdate)
        Me.Controls.Add(Me.BDate)
        Me.Name = "frmAnalyser2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "شاشة عرض وتحليل الرسائل"
        CType(Me.dataViewGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblC01 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lstNumbers As System.Windows.Forms.ListBox
    Friend WithEvents dataViewGrid As System.Windows.Forms.DataGridView
    Friend WithEvents btnTelNum As System.Windows.Forms.Button
    Friend WithEvents txtTelNum As System.Windows.Forms.TextBox
    Friend WithEvents btnEdate As System.Windows.Forms.Button
    Friend WithEvents BDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTotalMony As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
End Class
