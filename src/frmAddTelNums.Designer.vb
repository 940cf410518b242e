<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddTelNums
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEnumSH = New System.Windows.Forms.TextBox()
        Me.txtEbagC = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEbag = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDail = New System.Windows.Forms.TextBox()
        Me.btnNewnums = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnDelNums = New System.Windows.Forms.Button()
        Me.dataViewGrid = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.btndelEbag = New System.Windows.Forms.Button()
        Me.lblTelNum = New System.Windows.Forms.Label()
        Me.btnDelOne = New System.Windows.Forms.Button()
        Me.btnADDAuto = New System.Windows.Forms.Button()
        Me.btnAddTolst = New System.Windows.Forms.Button()
        CType(Me.dataViewGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(285, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(71, 17)
        Me.Label10.TabIndex = 337
        Me.Label10.Text = "رقم حركة"
        '
        'txtEnumSH
        '
        Me.txtEnumSH.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEnumSH.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnumSH.Location = New System.Drawing.Point(165, 61)
        Me.txtEnumSH.Name = "txtEnumSH"
        Me.txtEnumSH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnumSH.Size = New System.Drawing.Size(112, 33)
        Me.txtEnumSH.TabIndex = 336
        Me.txtEnumSH.Text = "0"
        Me.txtEnumSH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEbagC
        '
        Me.txtEbagC.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEbagC.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEbagC.Location = New System.Drawing.Point(41, 12)
        Me.txtEbagC.Name = "txtEbagC"
        Me.txtEbagC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEbagC.Size = New System.Drawing.Size(85, 33)
        Me.txtEbagC.TabIndex = 339
        Me.txtEbagC.Text = "100"
        Me.txtEbagC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(132, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(194, 19)
        Me.Label1.TabIndex = 338
        Me.Label1.Text = "عدد الخطوط فى الكرتونة"
        '
        'txtEbag
        '
        Me.txtEbag.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEbag.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEbag.Location = New System.Drawing.Point(165, 100)
        Me.txtEbag.Name = "txtEbag"
        Me.txtEbag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEbag.Size = New System.Drawing.Size(112, 33)
        Me.txtEbag.TabIndex = 341
        Me.txtEbag.Text = "0"
        Me.txtEbag.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(283, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(99, 19)
        Me.Label2.TabIndex = 340
        Me.Label2.Text = "رقم الكرتونة"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(19, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 16)
        Me.Label3.TabIndex = 343
        Me.Label3.Text = "Dial"
        '
        'txtDail
        '
        Me.txtDail.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.txtDail.Location = New System.Drawing.Point(56, 139)
        Me.txtDail.Name = "txtDail"
        Me.txtDail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDail.Size = New System.Drawing.Size(221, 30)
        Me.txtDail.TabIndex = 342
        '
        'btnNewnums
        '
        Me.btnNewnums.Location = New System.Drawing.Point(76, 62)
        Me.btnNewnums.Name = "btnNewnums"
        Me.btnNewnums.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNewnums.Size = New System.Drawing.Size(85, 30)
        Me.btnNewnums.TabIndex = 344
        Me.btnNewnums.Text = "رقم حركة جديد"
        Me.btnNewnums.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(76, 102)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(85, 30)
        Me.Button1.TabIndex = 345
        Me.Button1.Text = "رقم ك جديد"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnDelNums
        '
        Me.btnDelNums.Location = New System.Drawing.Point(19, 62)
        Me.btnDelNums.Name = "btnDelNums"
        Me.btnDelNums.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDelNums.Size = New System.Drawing.Size(51, 30)
        Me.btnDelNums.TabIndex = 346
        Me.btnDelNums.Text = "حذف"
        Me.btnDelNums.UseVisualStyleBackColor = True
        '
        'dataViewGrid
        '
        Me.dataViewGrid.AllowUserToAddRows = False
        Me.dataViewGrid.AllowUserToDeleteRows = False
        Me.dataViewGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataViewGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        Me.dataViewGrid.Location = New System.Drawing.Point(403, 12)
        Me.dataViewGrid.Name = "dataViewGrid"
        Me.dataViewGrid.ReadOnly = True
        Me.dataViewGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dataViewGrid.Size = New System.Drawing.Size(294, 326)
        Me.dataViewGrid.TabIndex = 347
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(114, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(45, 19)
        Me.Label4.TabIndex = 348
        Me.Label4.Text = "العدد"
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.White
        Me.lblCount.Location = New System.Drawing.Point(15, 201)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCount.Size = New System.Drawing.Size(93, 19)
        Me.lblCount.TabIndex = 349
        Me.lblCount.Text = "#"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btndelEbag
        '
        Me.btndelEbag.Location = New System.Drawing.Point(19, 102)
        Me.btndelEbag.Name = "btndelEbag"
        Me.btndelEbag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btndelEbag.Size = New System.Drawing.Size(51, 30)
        Me.btndelEbag.TabIndex = 350
        Me.btndelEbag.Text = "حذف"
        Me.btndelEbag.UseVisualStyleBackColor = True
        '
        'lblTelNum
        '
        Me.lblTelNum.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblTelNum.ForeColor = System.Drawing.Color.White
        Me.lblTelNum.Location = New System.Drawing.Point(320, 242)
        Me.lblTelNum.Name = "lblTelNum"
        Me.lblTelNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTelNum.Size = New System.Drawing.Size(77, 19)
        Me.lblTelNum.TabIndex = 351
        Me.lblTelNum.Text = "#"
        Me.lblTelNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDelOne
        '
        Me.btnDelOne.Location = New System.Drawing.Point(320, 264)
        Me.btnDelOne.Name = "btnDelOne"
        Me.btnDelOne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDelOne.Size = New System.Drawing.Size(77, 30)
        Me.btnDelOne.TabIndex = 352
        Me.btnDelOne.Text = "حذف رقم"
        Me.btnDelOne.UseVisualStyleBackColor = True
        '
        'btnADDAuto
        '
        Me.btnADDAuto.Location = New System.Drawing.Point(196, 300)
        Me.btnADDAuto.Name = "btnADDAuto"
        Me.btnADDAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnADDAuto.Size = New System.Drawing.Size(201, 38)
        Me.btnADDAuto.TabIndex = 353
        Me.btnADDAuto.Text = "التسجيل أليا من الارقام المحددة"
        Me.btnADDAuto.UseVisualStyleBackColor = True
        '
        'btnAddTolst
        '
        Me.btnAddTolst.Location = New System.Drawing.Point(2, 300)
        Me.btnAddTolst.Name = "btnAddTolst"
        Me.btnAddTolst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAddTolst.Size = New System.Drawing.Size(188, 38)
        Me.btnAddTolst.TabIndex = 354
        Me.btnAddTolst.Text = "أضافة  إلى الارقام المحددة"
        Me.btnAddTolst.UseVisualStyleBackColor = True
        '
        'frmAddTelNums
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(705, 348)
        Me.Controls.Add(Me.btnAddTolst)
        Me.Controls.Add(Me.btnADDAuto)
        Me.Controls.Add(Me.btnDelOne)
        Me.Controls.Add(Me.lblTelNum)
        Me.Controls.Add(Me.btndelEbag)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dataViewGrid)
        Me.Controls.Add(Me.btnDelNums)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnNewnums)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDail)
        Me.Controls.Add(Me.txtEbag)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEbagC)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtEnumSH)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmAddTelNums"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "حفظ الارقام بالنظام"
        CType(Me.dataViewGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEnumSH As System.Windows.Forms.TextBox
    Friend WithEvents txtEbagC As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEbag As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDail As System.Windows.Forms.TextBox
    Friend WithEvents btnNewnums As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnDelNums As System.Windows.Forms.Button
    Friend WithEvents dataViewGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents btndelEbag As System.Windows.Forms.Button
    Friend WithEvents lblTelNum As System.Windows.Forms.Label
    Friend WithEvents btnDelOne As System.Windows.Forms.Button
    Friend WithEvents btnADDAuto As System.Windows.Forms.Button
    Friend WithEvents btnAddTolst As System.Windows.Forms.Button
End Class
