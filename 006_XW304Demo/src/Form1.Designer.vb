<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.textBox1 = New System.Windows.Forms.TextBox
        Me.label8 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.panel4 = New System.Windows.Forms.Panel
        Me.checkBox4 = New System.Windows.Forms.CheckBox
        Me.textBox2 = New System.Windows.Forms.TextBox
        Me.button1 = New System.Windows.Forms.Button
        Me.label3 = New System.Windows.Forms.Label
        Me.panel3 = New System.Windows.Forms.Panel
        Me.label2 = New System.Windows.Forms.Label
        Me.checkBox3 = New System.Windows.Forms.CheckBox
        Me.checkBox2 = New System.Windows.Forms.CheckBox
        Me.checkBox1 = New System.Windows.Forms.CheckBox
        Me.txtBDoValue = New System.Windows.Forms.TextBox
        Me.checkBox0 = New System.Windows.Forms.CheckBox
        Me.label1 = New System.Windows.Forms.Label
        Me.btnWriteDO = New System.Windows.Forms.Button
        Me.txbAiValue = New System.Windows.Forms.TextBox
        Me.panel2 = New System.Windows.Forms.Panel
        Me.label5 = New System.Windows.Forms.Label
        Me.button2 = New System.Windows.Forms.Button
        Me.comboBoxAiCh = New System.Windows.Forms.ComboBox
        Me.label7 = New System.Windows.Forms.Label
        Me.label6 = New System.Windows.Forms.Label
        Me.panel1 = New System.Windows.Forms.Panel
        Me.button3 = New System.Windows.Forms.Button
        Me.tBxAoValue = New System.Windows.Forms.TextBox
        Me.panel4.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.panel2.SuspendLayout()
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(3, 103)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(170, 23)
        Me.textBox1.TabIndex = 73
        '
        'label8
        '
        Me.label8.Location = New System.Drawing.Point(6, 9)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(24, 22)
        Me.label8.Text = "AI"
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(6, 31)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(96, 22)
        Me.label4.Text = "Channe"
        '
        'panel4
        '
        Me.panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panel4.Controls.Add(Me.checkBox4)
        Me.panel4.Controls.Add(Me.textBox2)
        Me.panel4.Controls.Add(Me.button1)
        Me.panel4.Controls.Add(Me.label3)
        Me.panel4.Location = New System.Drawing.Point(8, 145)
        Me.panel4.Name = "panel4"
        Me.panel4.Size = New System.Drawing.Size(262, 82)
        '
        'checkBox4
        '
        Me.checkBox4.Location = New System.Drawing.Point(179, 29)
        Me.checkBox4.Name = "checkBox4"
        Me.checkBox4.Size = New System.Drawing.Size(81, 25)
        Me.checkBox4.TabIndex = 85
        Me.checkBox4.Text = "DI Reverse"
        '
        'textBox2
        '
        Me.textBox2.Location = New System.Drawing.Point(3, 29)
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New System.Drawing.Size(170, 23)
        Me.textBox2.TabIndex = 84
        '
        'button1
        '
        Me.button1.Location = New System.Drawing.Point(2, 56)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(97, 23)
        Me.button1.TabIndex = 83
        Me.button1.Text = "Read Di"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(5, 3)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(24, 22)
        Me.label3.Text = "DI"
        '
        'panel3
        '
        Me.panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panel3.Controls.Add(Me.textBox1)
        Me.panel3.Controls.Add(Me.label2)
        Me.panel3.Controls.Add(Me.checkBox3)
        Me.panel3.Controls.Add(Me.checkBox2)
        Me.panel3.Controls.Add(Me.checkBox1)
        Me.panel3.Controls.Add(Me.txtBDoValue)
        Me.panel3.Controls.Add(Me.checkBox0)
        Me.panel3.Controls.Add(Me.label1)
        Me.panel3.Controls.Add(Me.btnWriteDO)
        Me.panel3.Location = New System.Drawing.Point(7, 6)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(263, 133)
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(3, 1)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(84, 22)
        Me.label2.Text = "DO Control"
        '
        'checkBox3
        '
        Me.checkBox3.Location = New System.Drawing.Point(171, 76)
        Me.checkBox3.Name = "checkBox3"
        Me.checkBox3.Size = New System.Drawing.Size(50, 21)
        Me.checkBox3.TabIndex = 72
        Me.checkBox3.Text = "ch3"
        '
        'checkBox2
        '
        Me.checkBox2.Location = New System.Drawing.Point(115, 76)
        Me.checkBox2.Name = "checkBox2"
        Me.checkBox2.Size = New System.Drawing.Size(50, 21)
        Me.checkBox2.TabIndex = 71
        Me.checkBox2.Text = "ch2"
        '
        'checkBox1
        '
        Me.checkBox1.Location = New System.Drawing.Point(59, 76)
        Me.checkBox1.Name = "checkBox1"
        Me.checkBox1.Size = New System.Drawing.Size(50, 21)
        Me.checkBox1.TabIndex = 70
        Me.checkBox1.Text = "ch1"
        '
        'txtBDoValue
        '
        Me.txtBDoValue.Location = New System.Drawing.Point(106, 25)
        Me.txtBDoValue.Name = "txtBDoValue"
        Me.txtBDoValue.Size = New System.Drawing.Size(115, 23)
        Me.txtBDoValue.TabIndex = 69
        Me.txtBDoValue.Text = "0xF"
        '
        'checkBox0
        '
        Me.checkBox0.Location = New System.Drawing.Point(3, 76)
        Me.checkBox0.Name = "checkBox0"
        Me.checkBox0.Size = New System.Drawing.Size(50, 21)
        Me.checkBox0.TabIndex = 68
        Me.checkBox0.Text = "ch0"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(3, 51)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(97, 22)
        Me.label1.Text = "Single channel"
        '
        'btnWriteDO
        '
        Me.btnWriteDO.Location = New System.Drawing.Point(3, 25)
        Me.btnWriteDO.Name = "btnWriteDO"
        Me.btnWriteDO.Size = New System.Drawing.Size(97, 23)
        Me.btnWriteDO.TabIndex = 67
        Me.btnWriteDO.Text = "Write DO"
        '
        'txbAiValue
        '
        Me.txbAiValue.ForeColor = System.Drawing.Color.Blue
        Me.txbAiValue.Location = New System.Drawing.Point(121, 65)
        Me.txbAiValue.Name = "txbAiValue"
        Me.txbAiValue.Size = New System.Drawing.Size(99, 23)
        Me.txbAiValue.TabIndex = 74
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panel2.Controls.Add(Me.txbAiValue)
        Me.panel2.Controls.Add(Me.label8)
        Me.panel2.Controls.Add(Me.label5)
        Me.panel2.Controls.Add(Me.button2)
        Me.panel2.Controls.Add(Me.comboBoxAiCh)
        Me.panel2.Controls.Add(Me.label4)
        Me.panel2.Location = New System.Drawing.Point(7, 233)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(263, 119)
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(6, 62)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(94, 22)
        Me.label5.Text = "AI Value(volt)"
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(6, 87)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(97, 23)
        Me.button2.TabIndex = 71
        Me.button2.Text = "Read Ai"
        '
        'comboBoxAiCh
        '
        Me.comboBoxAiCh.Items.Add("0")
        Me.comboBoxAiCh.Items.Add("1")
        Me.comboBoxAiCh.Items.Add("2")
        Me.comboBoxAiCh.Items.Add("3")
        Me.comboBoxAiCh.Items.Add("4")
        Me.comboBoxAiCh.Items.Add("5")
        Me.comboBoxAiCh.Location = New System.Drawing.Point(121, 36)
        Me.comboBoxAiCh.Name = "comboBoxAiCh"
        Me.comboBoxAiCh.Size = New System.Drawing.Size(100, 23)
        Me.comboBoxAiCh.TabIndex = 70
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(1, 1)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(80, 22)
        Me.label7.Text = "AO"
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(2, 23)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(98, 22)
        Me.label6.Text = "AO Value(volt)"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.panel1.Controls.Add(Me.label7)
        Me.panel1.Controls.Add(Me.button3)
        Me.panel1.Controls.Add(Me.tBxAoValue)
        Me.panel1.Controls.Add(Me.label6)
        Me.panel1.Location = New System.Drawing.Point(7, 358)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(263, 78)
        '
        'button3
        '
        Me.button3.Location = New System.Drawing.Point(6, 48)
        Me.button3.Name = "button3"
        Me.button3.Size = New System.Drawing.Size(97, 23)
        Me.button3.TabIndex = 78
        Me.button3.Text = "Write Ao"
        '
        'tBxAoValue
        '
        Me.tBxAoValue.Location = New System.Drawing.Point(121, 22)
        Me.tBxAoValue.Name = "tBxAoValue"
        Me.tBxAoValue.Size = New System.Drawing.Size(100, 23)
        Me.tBxAoValue.TabIndex = 77
        Me.tBxAoValue.Text = "0.000"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(277, 442)
        Me.Controls.Add(Me.panel4)
        Me.Controls.Add(Me.panel3)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.panel1)
        Me.Name = "Form1"
        Me.Text = "XW304_Demo_VB"
        Me.panel4.ResumeLayout(False)
        Me.panel3.ResumeLayout(False)
        Me.panel2.ResumeLayout(False)
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents textBox1 As System.Windows.Forms.TextBox
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents panel4 As System.Windows.Forms.Panel
    Private WithEvents checkBox4 As System.Windows.Forms.CheckBox
    Private WithEvents textBox2 As System.Windows.Forms.TextBox
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents panel3 As System.Windows.Forms.Panel
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents checkBox3 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox2 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox1 As System.Windows.Forms.CheckBox
    Private WithEvents txtBDoValue As System.Windows.Forms.TextBox
    Private WithEvents checkBox0 As System.Windows.Forms.CheckBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents btnWriteDO As System.Windows.Forms.Button
    Private WithEvents txbAiValue As System.Windows.Forms.TextBox
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents comboBoxAiCh As System.Windows.Forms.ComboBox
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents button3 As System.Windows.Forms.Button
    Private WithEvents tBxAoValue As System.Windows.Forms.TextBox
End Class
