<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormResult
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormResult))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.截屏ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.GroupSizeCal = New System.Windows.Forms.GroupBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.TextBoxSizeCal = New System.Windows.Forms.TextBox()
        Me.ButtonSizeCal = New System.Windows.Forms.Button()
        Me.RadioA4 = New System.Windows.Forms.RadioButton()
        Me.RadioA3 = New System.Windows.Forms.RadioButton()
        Me.RadioA2 = New System.Windows.Forms.RadioButton()
        Me.RadioA1 = New System.Windows.Forms.RadioButton()
        Me.RadioA0 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.colsname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colsize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colpages = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coluprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Colprice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupSizeCal.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.截屏ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(205, 26)
        '
        '截屏ToolStripMenuItem
        '
        Me.截屏ToolStripMenuItem.Name = "截屏ToolStripMenuItem"
        Me.截屏ToolStripMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.截屏ToolStripMenuItem.Text = "截屏(双击任意空白区域)"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Button3.Location = New System.Drawing.Point(728, 266)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(34, 78)
        Me.Button3.TabIndex = 11
        Me.Button3.Text = "生成报价单"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'DGV1
        '
        Me.DGV1.AllowDrop = True
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToResizeColumns = False
        Me.DGV1.AllowUserToResizeRows = False
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGV1.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV1.ColumnHeadersHeight = 30
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colsname, Me.Colsize, Me.Colpages, Me.Coluprice, Me.Colprice})
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DGV1.Location = New System.Drawing.Point(12, 99)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.NullValue = "序号"
        Me.DGV1.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV1.RowTemplate.Height = 23
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(613, 325)
        Me.DGV1.TabIndex = 66
        '
        'GroupSizeCal
        '
        Me.GroupSizeCal.Controls.Add(Me.PictureBox14)
        Me.GroupSizeCal.Controls.Add(Me.PictureBox13)
        Me.GroupSizeCal.Controls.Add(Me.TextBoxSizeCal)
        Me.GroupSizeCal.Controls.Add(Me.ButtonSizeCal)
        Me.GroupSizeCal.Controls.Add(Me.RadioA4)
        Me.GroupSizeCal.Controls.Add(Me.RadioA3)
        Me.GroupSizeCal.Controls.Add(Me.RadioA2)
        Me.GroupSizeCal.Controls.Add(Me.RadioA1)
        Me.GroupSizeCal.Controls.Add(Me.RadioA0)
        Me.GroupSizeCal.Controls.Add(Me.Label9)
        Me.GroupSizeCal.Controls.Add(Me.Label8)
        Me.GroupSizeCal.Controls.Add(Me.Label7)
        Me.GroupSizeCal.Location = New System.Drawing.Point(12, 498)
        Me.GroupSizeCal.Name = "GroupSizeCal"
        Me.GroupSizeCal.Size = New System.Drawing.Size(367, 116)
        Me.GroupSizeCal.TabIndex = 75
        Me.GroupSizeCal.TabStop = False
        Me.GroupSizeCal.Text = "尺寸折算"
        Me.GroupSizeCal.Visible = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(310, 4)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox14.TabIndex = 42
        Me.PictureBox14.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(341, 4)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox13.TabIndex = 43
        Me.PictureBox13.TabStop = False
        '
        'TextBoxSizeCal
        '
        Me.TextBoxSizeCal.Location = New System.Drawing.Point(77, 84)
        Me.TextBoxSizeCal.Name = "TextBoxSizeCal"
        Me.TextBoxSizeCal.ReadOnly = True
        Me.TextBoxSizeCal.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxSizeCal.TabIndex = 4
        '
        'ButtonSizeCal
        '
        Me.ButtonSizeCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ButtonSizeCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonSizeCal.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.ButtonSizeCal.Location = New System.Drawing.Point(273, 55)
        Me.ButtonSizeCal.Name = "ButtonSizeCal"
        Me.ButtonSizeCal.Size = New System.Drawing.Size(88, 50)
        Me.ButtonSizeCal.TabIndex = 3
        Me.ButtonSizeCal.Text = "开始计算"
        Me.ButtonSizeCal.UseVisualStyleBackColor = False
        '
        'RadioA4
        '
        Me.RadioA4.AutoSize = True
        Me.RadioA4.Location = New System.Drawing.Point(238, 55)
        Me.RadioA4.Name = "RadioA4"
        Me.RadioA4.Size = New System.Drawing.Size(35, 16)
        Me.RadioA4.TabIndex = 1
        Me.RadioA4.Text = "A4"
        Me.RadioA4.UseVisualStyleBackColor = True
        '
        'RadioA3
        '
        Me.RadioA3.AutoSize = True
        Me.RadioA3.Location = New System.Drawing.Point(197, 55)
        Me.RadioA3.Name = "RadioA3"
        Me.RadioA3.Size = New System.Drawing.Size(35, 16)
        Me.RadioA3.TabIndex = 1
        Me.RadioA3.Text = "A3"
        Me.RadioA3.UseVisualStyleBackColor = True
        '
        'RadioA2
        '
        Me.RadioA2.AutoSize = True
        Me.RadioA2.Checked = True
        Me.RadioA2.Location = New System.Drawing.Point(156, 55)
        Me.RadioA2.Name = "RadioA2"
        Me.RadioA2.Size = New System.Drawing.Size(35, 16)
        Me.RadioA2.TabIndex = 1
        Me.RadioA2.TabStop = True
        Me.RadioA2.Text = "A2"
        Me.RadioA2.UseVisualStyleBackColor = True
        '
        'RadioA1
        '
        Me.RadioA1.AutoSize = True
        Me.RadioA1.Location = New System.Drawing.Point(115, 55)
        Me.RadioA1.Name = "RadioA1"
        Me.RadioA1.Size = New System.Drawing.Size(35, 16)
        Me.RadioA1.TabIndex = 1
        Me.RadioA1.Text = "A1"
        Me.RadioA1.UseVisualStyleBackColor = True
        '
        'RadioA0
        '
        Me.RadioA0.AutoSize = True
        Me.RadioA0.Location = New System.Drawing.Point(74, 55)
        Me.RadioA0.Name = "RadioA0"
        Me.RadioA0.Size = New System.Drawing.Size(35, 16)
        Me.RadioA0.TabIndex = 1
        Me.RadioA0.Text = "A0"
        Me.RadioA0.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "折算结果："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "折算为："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(323, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "仅计算标准尺寸和加长文档（A0-A4），非标尺寸不纳入计算"
        '
        'colsname
        '
        Me.colsname.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colsname.FillWeight = 55.55556!
        Me.colsname.HeaderText = "规格"
        Me.colsname.Name = "colsname"
        '
        'Colsize
        '
        Me.Colsize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Colsize.FillWeight = 55.55556!
        Me.Colsize.HeaderText = "尺寸"
        Me.Colsize.Name = "Colsize"
        Me.Colsize.Width = 200
        '
        'Colpages
        '
        Me.Colpages.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Colpages.DefaultCellStyle = DataGridViewCellStyle7
        Me.Colpages.HeaderText = "页数"
        Me.Colpages.Name = "Colpages"
        Me.Colpages.Width = 70
        '
        'Coluprice
        '
        Me.Coluprice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Coluprice.HeaderText = "单价"
        Me.Coluprice.Name = "Coluprice"
        '
        'Colprice
        '
        Me.Colprice.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Colprice.FillWeight = 188.8889!
        Me.Colprice.HeaderText = "价格"
        Me.Colprice.Name = "Colprice"
        '
        'FormResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(815, 684)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.GroupSizeCal)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Button3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormResult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupSizeCal.ResumeLayout(False)
        Me.GroupSizeCal.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 截屏ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupSizeCal As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxSizeCal As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSizeCal As System.Windows.Forms.Button
    Friend WithEvents RadioA4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioA3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioA2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioA1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioA0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents colsname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colsize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colpages As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Coluprice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colprice As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
