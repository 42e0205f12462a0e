<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMainB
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ButtonAddFiles = New System.Windows.Forms.Button()
        Me.ButtonCount = New System.Windows.Forms.Button()
        Me.ButtonPrint = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(430, 388)
        Me.ListBox1.TabIndex = 2
        '
        'ButtonAddFiles
        '
        Me.ButtonAddFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ButtonAddFiles.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonAddFiles.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.ButtonAddFiles.Location = New System.Drawing.Point(455, 12)
        Me.ButtonAddFiles.Name = "ButtonAddFiles"
        Me.ButtonAddFiles.Size = New System.Drawing.Size(93, 30)
        Me.ButtonAddFiles.TabIndex = 3
        Me.ButtonAddFiles.Text = "添加文件"
        Me.ButtonAddFiles.UseVisualStyleBackColor = False
        '
        'ButtonCount
        '
        Me.ButtonCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ButtonCount.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonCount.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.ButtonCount.Location = New System.Drawing.Point(455, 52)
        Me.ButtonCount.Name = "ButtonCount"
        Me.ButtonCount.Size = New System.Drawing.Size(93, 30)
        Me.ButtonCount.TabIndex = 4
        Me.ButtonCount.Text = "统计页数"
        Me.ButtonCount.UseVisualStyleBackColor = False
        '
        'ButtonPrint
        '
        Me.ButtonPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.ButtonPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonPrint.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.ButtonPrint.Location = New System.Drawing.Point(455, 92)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(93, 30)
        Me.ButtonPrint.TabIndex = 5
        Me.ButtonPrint.Text = "打印文件"
        Me.ButtonPrint.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "PDF文件|*.pdf"
        Me.OpenFileDialog1.Multiselect = True
        Me.OpenFileDialog1.Title = "添加PDF文件"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 419)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "机器码："
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(71, 415)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(160, 21)
        Me.TextBox6.TabIndex = 1
        '
        'FormMainB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 450)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ButtonAddFiles)
        Me.Controls.Add(Me.ButtonCount)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox6)
        Me.MaximizeBox = False
        Me.Name = "FormMainB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDF页数统计"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ButtonAddFiles As System.Windows.Forms.Button
    Friend WithEvents ButtonCount As System.Windows.Forms.Button
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
End Class
