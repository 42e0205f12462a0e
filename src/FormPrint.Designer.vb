<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPrint
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.RadioPrintSeleted = New System.Windows.Forms.RadioButton()
        Me.RadioPrintAll = New System.Windows.Forms.RadioButton()
        Me.ButtonPrinterproperties = New System.Windows.Forms.Button()
        Me.ComboBoxPrint = New System.Windows.Forms.ComboBox()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ButtonConcel = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(235, 33)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox13.TabIndex = 79
        Me.CheckBox13.Text = "缩放到适合页面"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(124, 33)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox7.TabIndex = 80
        Me.CheckBox7.Text = "逆序打印"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(22, 382)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(185, 12)
        Me.Label18.TabIndex = 78
        Me.Label18.Text = "注意：此功能需要安装Acrobat DC"
        '
        'RadioPrintSeleted
        '
        Me.RadioPrintSeleted.AutoSize = True
        Me.RadioPrintSeleted.Location = New System.Drawing.Point(124, 33)
        Me.RadioPrintSeleted.Name = "RadioPrintSeleted"
        Me.RadioPrintSeleted.Size = New System.Drawing.Size(95, 16)
        Me.RadioPrintSeleted.TabIndex = 76
        Me.RadioPrintSeleted.Text = "打印所选文件"
        Me.RadioPrintSeleted.UseVisualStyleBackColor = True
        '
        'RadioPrintAll
        '
        Me.RadioPrintAll.AutoSize = True
        Me.RadioPrintAll.Checked = True
        Me.RadioPrintAll.Location = New System.Drawing.Point(19, 33)
        Me.RadioPrintAll.Name = "RadioPrintAll"
        Me.RadioPrintAll.Size = New System.Drawing.Size(95, 16)
        Me.RadioPrintAll.TabIndex = 77
        Me.RadioPrintAll.TabStop = True
        Me.RadioPrintAll.Text = "打印所有文件"
        Me.RadioPrintAll.UseVisualStyleBackColor = True
        '
        'ButtonPrinterproperties
        '
        Me.ButtonPrinterproperties.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ButtonPrinterproperties.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonPrinterproperties.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.ButtonPrinterproperties.Location = New System.Drawing.Point(405, 13)
        Me.ButtonPrinterproperties.Name = "ButtonPrinterproperties"
        Me.ButtonPrinterproperties.Size = New System.Drawing.Size(93, 21)
        Me.ButtonPrinterproperties.TabIndex = 75
        Me.ButtonPrinterproperties.Text = "打印机属性"
        Me.ButtonPrinterproperties.UseVisualStyleBackColor = False
        '
        'ComboBoxPrint
        '
        Me.ComboBoxPrint.FormattingEnabled = True
        Me.ComboBoxPrint.Location = New System.Drawing.Point(52, 13)
        Me.ComboBoxPrint.MaxDropDownItems = 15
        Me.ComboBoxPrint.Name = "ComboBoxPrint"
        Me.ComboBoxPrint.Size = New System.Drawing.Size(347, 20)
        Me.ComboBoxPrint.TabIndex = 74
        '
        'ButtonPrint
        '
        Me.ButtonPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ButtonPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonPrint.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.ButtonPrint.Location = New System.Drawing.Point(356, 364)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(93, 30)
        Me.ButtonPrint.TabIndex = 73
        Me.ButtonPrint.Text = "开始打印"
        Me.ButtonPrint.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox1.Controls.Add(Me.ComboBoxPrint)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ButtonPrinterproperties)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(550, 87)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(52, 49)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(70, 21)
        Me.NumericUpDown1.TabIndex = 79
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "份  数："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "打印机："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox13)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(550, 77)
        Me.GroupBox2.TabIndex = 82
        Me.GroupBox2.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(19, 33)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 80
        Me.CheckBox1.Text = "双面打印"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioPrintSeleted)
        Me.GroupBox3.Controls.Add(Me.RadioPrintAll)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 177)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(550, 76)
        Me.GroupBox3.TabIndex = 82
        Me.GroupBox3.TabStop = False
        '
        'ButtonConcel
        '
        Me.ButtonConcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ButtonConcel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonConcel.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.ButtonConcel.Location = New System.Drawing.Point(469, 364)
        Me.ButtonConcel.Name = "ButtonConcel"
        Me.ButtonConcel.Size = New System.Drawing.Size(62, 30)
        Me.ButtonConcel.TabIndex = 73
        Me.ButtonConcel.Text = "取消"
        Me.ButtonConcel.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(601, 282)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(199, 76)
        Me.GroupBox4.TabIndex = 82
        Me.GroupBox4.TabStop = False
        '
        'FormPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ButtonConcel)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Name = "FormPrint"
        Me.Text = "FormPrint"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents RadioPrintSeleted As System.Windows.Forms.RadioButton
    Friend WithEvents RadioPrintAll As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonPrinterproperties As System.Windows.Forms.Button
    Friend WithEvents ComboBoxPrint As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonConcel As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
End Class
