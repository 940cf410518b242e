<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalyser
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
        Me.btnEnums = New System.Windows.Forms.Button()
        Me.cmbBills = New System.Windows.Forms.ComboBox()
        Me.BDate = New System.Windows.Forms.DateTimePicker()
        Me.btnEdate = New System.Windows.Forms.Button()
        Me.txtTelNum = New System.Windows.Forms.TextBox()
        Me.btnTelNum = New System.Windows.Forms.Button()
        Me.dataViewGrid = New System.Windows.Forms.DataGridView()
        Me.lstNumbers = New System.Windows.Forms.ListBox()
        Me.lblC01 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.btnExp1 = New System.Windows.Forms.Button()
        Me.btnChargeMissed = New System.Windows.Forms.Button()
        Me.lstStatus = New System.Windows.Forms.ListBox()
        Me.btnEqry = New System.Windows.Forms.Button()
        CType(Me.dataViewGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnEnums
        '
        Me.btnEnums.Location = New System.Drawing.Point(418, 12)
        Me.btnEnums.Name = "btnEnums"
        Me.btnEnums.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEnums.Size = New System.Drawing.Size(105, 30)
        Me.btnEnums.TabIndex = 11
        Me.btnEnums.Text = "رقم امر الشحن"
        Me.btnEnums.UseVisualStyleBackColor = True
        '
        'cmbBills
        '
        Me.cmbBills.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.cmbBills.FormattingEnabled = True
        Me.cmbBills.Location = New System.Drawing.Point(343, 13)
        Me.cmbBills.Name = "cmbBills"
        Me.cmbBills.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbBills.Size = New System.Drawing.Size(69, 27)
        Me.cmbBills.Sorted = True
        Me.cmbBills.TabIndex = 10
        '
        'BDate
        '
        Me.BDate.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.BDate.Location = New System.Drawing.Point(209, 57)
        Me.BDate.Name = "BDate"
        Me.BDate.Size = New System.Drawing.Size(128, 27)
        Me.BDate.TabIndex = 244
        '
        'btnEdate
        '
        Me.btnEdate.Location = New System.Drawing.Point(343, 54)
        Me.btnEdate.Name = "btnEdate"
        Me.btnEdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEdate.Size = New System.Drawing.Size(105, 30)
        Me.btnEdate.TabIndex = 245
        Me.btnEdate.Text = "بحث بالتاريخ"
        Me.btnEdate.UseVisualStyleBackColor = True
        '
        'txtTelNum
        '
        Me.txtTelNum.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelNum.Location = New System.Drawing.Point(28, 12)
        Me.txtTelNum.Name = "txtTelNum"
        Me.txtTelNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTelNum.Size = New System.Drawing.Size(172, 33)
        Me.txtTelNum.TabIndex = 323
        Me.txtTelNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnTelNum
        '
        Me.btnTelNum.Location = New System.Drawing.Point(209, 12)
        Me.btnTelNum.Name = "btnTelNum"
        Me.btnTelNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTelNum.Size = New System.Drawing.Size(105, 30)
        Me.btnTelNum.TabIndex = 324
        Me.btnTelNum.Text = "بحث بالرقم"
        Me.btnTelNum.UseVisualStyleBackColor = True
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
        Me.dataViewGrid.Location = New System.Drawing.Point(28, 100)
        Me.dataViewGrid.Name = "dataViewGrid"
        Me.dataViewGrid.ReadOnly = True
        Me.dataViewGrid.Size = New System.Drawing.Size(685, 397)
        Me.dataViewGrid.TabIndex = 325
        '
        'lstNumbers
        '
        Me.lstNumbers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstNumbers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNumbers.FormattingEnabled = True
        Me.lstNumbers.ItemHeight = 14
        Me.lstNumbers.Location = New System.Drawing.Point(719, 100)
        Me.lstNumbers.Name = "lstNumbers"
        Me.lstNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNumbers.Size = New System.Drawing.Size(133, 368)
        Me.lstNumbers.Sorted = True
        Me.lstNumbers.TabIndex = 326
        '
        'lblC01
        '
        Me.lblC01.BackColor = System.Drawing.Color.White
        Me.lblC01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblC01.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblC01.ForeColor = System.Drawing.Color.Black
        Me.lblC01.Location = New System.Drawing.Point(28, 57)
        Me.lblC01.Name = "lblC01"
        Me.lblC01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblC01.Size = New System.Drawing.Size(88, 27)
        Me.lblC01.TabIndex = 330
        Me.lblC01.Text = "0"
        Me.lblC01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(122, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 329
        Me.Label2.Text = "العدد"
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.White
        Me.lblCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.Black
        Me.lblCount.Location = New System.Drawing.Point(719, 51)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(68, 27)
        Me.lblCount.TabIndex = 328
        Me.lblCount.Text = "0"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(720, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(67, 17)
        Me.Label13.TabIndex = 327
        Me.Label13.Text = "عدد الغير"
        '
        'SFD
        '
        Me.SFD.DefaultExt = "*.jpg"
        '
        'btnExp1
        '
        Me.btnExp1.Location = New System.Drawing.Point(579, 16)
        Me.btnExp1.Name = "btnExp1"
        Me.btnExp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExp1.Size = New System.Drawing.Size(134, 30)
        Me.btnExp1.TabIndex = 331
        Me.btnExp1.Text = "تصدير الغير موجود"
        Me.btnExp1.UseVisualStyleBackColor = True
        '
        'btnChargeMissed
        '
        Me.btnChargeMissed.Location = New System.Drawing.Point(579, 51)
        Me.btnChargeMissed.Name = "btnChargeMissed"
        Me.btnChargeMissed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnChargeMissed.Size = New System.Drawing.Size(134, 30)
        Me.btnChargeMissed.TabIndex = 332
        Me.btnChargeMissed.Text = "شحن الارقام الغير"
        Me.btnChargeMissed.UseVisualStyleBackColor = True
        '
        'lstStatus
        '
        Me.lstStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstStatus.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.FormattingEnabled = True
        Me.lstStatus.ItemHeight = 14
        Me.lstStatus.Location = New System.Drawing.Point(858, 100)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus.Size = New System.Drawing.Size(65, 368)
        Me.lstStatus.Sorted = False
        Me.lstStatus.TabIndex = 333
        '
        'btnEqry
        '
        Me.btnEqry.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEqry.Location = New System.Drawing.Point(853, 38)
        Me.btnEqry.Name = "btnEqry"
        Me.btnEqry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEqry.Size = New System.Drawing.Size(67, 40)
        Me.btnEqry.TabIndex = 334
        Me.btnEqry.Text = "استعلام الفواصل"
        Me.btnEqry.UseVisualStyleBackColor = True
        '
        'frmAnalyser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(932, 509)
        Me.Controls.Add(Me.btnEqry)
        Me.Controls.Add(Me.lstStatus)
        Me.Controls.Add(Me.btnChargeMissed)
        Me.Controls.Add(Me.btnExp1)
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
        Me.Controls.Add(Me.btnEnums)
        Me.Controls.Add(Me.cmbBills)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmAnalyser"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "شاشة عرض وتحليل الرسائل"
        CType(Me.dataViewGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnEnums As System.Windows.Forms.Button
    Friend WithEvents cmbBills As System.Windows.Forms.ComboBox
    Friend WithEvents BDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnEdate As System.Windows.Forms.Button
    Friend WithEvents txtTelNum As System.Windows.Forms.TextBox
    Friend WithEvents btnTelNum As System.Windows.Forms.Button
    Friend WithEvents dataViewGrid As System.Windows.Forms.DataGridView
    Friend WithEvents lstNumbers As System.Windows.Forms.ListBox
    Friend WithEvents lblC01 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnExp1 As System.Windows.Forms.Button
    Friend WithEvents btnChargeMissed As System.Windows.Forms.Button
    Friend WithEvents lstStatus As System.Windows.Forms.ListBox
    Friend WithEvents btnEqry As System.Windows.Forms.Button
End Class
