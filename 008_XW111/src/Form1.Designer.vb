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
        Me.checkBox15 = New System.Windows.Forms.CheckBox()
        Me.checkBox14 = New System.Windows.Forms.CheckBox()
        Me.checkBox13 = New System.Windows.Forms.CheckBox()
        Me.checkBox12 = New System.Windows.Forms.CheckBox()
        Me.checkBox11 = New System.Windows.Forms.CheckBox()
        Me.checkBox10 = New System.Windows.Forms.CheckBox()
        Me.checkBox9 = New System.Windows.Forms.CheckBox()
        Me.checkBox8 = New System.Windows.Forms.CheckBox()
        Me.checkBox7 = New System.Windows.Forms.CheckBox()
        Me.checkBox6 = New System.Windows.Forms.CheckBox()
        Me.checkBox5 = New System.Windows.Forms.CheckBox()
        Me.checkBox4 = New System.Windows.Forms.CheckBox()
        Me.checkBox3 = New System.Windows.Forms.CheckBox()
        Me.checkBox2 = New System.Windows.Forms.CheckBox()
        Me.checkBox1 = New System.Windows.Forms.CheckBox()
        Me.txtBDoValue = New System.Windows.Forms.TextBox()
        Me.textBox1 = New System.Windows.Forms.TextBox()
        Me.checkBox0 = New System.Windows.Forms.CheckBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btnWriteDO = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'checkBox15
        '
        Me.checkBox15.Location = New System.Drawing.Point(207, 157)
        Me.checkBox15.Name = "checkBox15"
        Me.checkBox15.Size = New System.Drawing.Size(73, 21)
        Me.checkBox15.TabIndex = 109
        Me.checkBox15.Text = "ch15"
        '
        'checkBox14
        '
        Me.checkBox14.Location = New System.Drawing.Point(140, 155)
        Me.checkBox14.Name = "checkBox14"
        Me.checkBox14.Size = New System.Drawing.Size(67, 21)
        Me.checkBox14.TabIndex = 108
        Me.checkBox14.Text = "ch14"
        '
        'checkBox13
        '
        Me.checkBox13.Location = New System.Drawing.Point(73, 155)
        Me.checkBox13.Name = "checkBox13"
        Me.checkBox13.Size = New System.Drawing.Size(69, 21)
        Me.checkBox13.TabIndex = 107
        Me.checkBox13.Text = "ch13"
        '
        'checkBox12
        '
        Me.checkBox12.Location = New System.Drawing.Point(3, 155)
        Me.checkBox12.Name = "checkBox12"
        Me.checkBox12.Size = New System.Drawing.Size(64, 21)
        Me.checkBox12.TabIndex = 106
        Me.checkBox12.Text = "ch12"
        '
        'checkBox11
        '
        Me.checkBox11.Location = New System.Drawing.Point(207, 130)
        Me.checkBox11.Name = "checkBox11"
        Me.checkBox11.Size = New System.Drawing.Size(73, 21)
        Me.checkBox11.TabIndex = 105
        Me.checkBox11.Text = "ch11"
        '
        'checkBox10
        '
        Me.checkBox10.Location = New System.Drawing.Point(140, 128)
        Me.checkBox10.Name = "checkBox10"
        Me.checkBox10.Size = New System.Drawing.Size(67, 21)
        Me.checkBox10.TabIndex = 104
        Me.checkBox10.Text = "ch10"
        '
        'checkBox9
        '
        Me.checkBox9.Location = New System.Drawing.Point(73, 128)
        Me.checkBox9.Name = "checkBox9"
        Me.checkBox9.Size = New System.Drawing.Size(69, 21)
        Me.checkBox9.TabIndex = 103
        Me.checkBox9.Text = "ch9"
        '
        'checkBox8
        '
        Me.checkBox8.Location = New System.Drawing.Point(3, 128)
        Me.checkBox8.Name = "checkBox8"
        Me.checkBox8.Size = New System.Drawing.Size(64, 21)
        Me.checkBox8.TabIndex = 102
        Me.checkBox8.Text = "ch8"
        '
        'checkBox7
        '
        Me.checkBox7.Location = New System.Drawing.Point(207, 105)
        Me.checkBox7.Name = "checkBox7"
        Me.checkBox7.Size = New System.Drawing.Size(73, 21)
        Me.checkBox7.TabIndex = 101
        Me.checkBox7.Text = "ch7"
        '
        'checkBox6
        '
        Me.checkBox6.Location = New System.Drawing.Point(140, 103)
        Me.checkBox6.Name = "checkBox6"
        Me.checkBox6.Size = New System.Drawing.Size(67, 21)
        Me.checkBox6.TabIndex = 100
        Me.checkBox6.Text = "ch6"
        '
        'checkBox5
        '
        Me.checkBox5.Location = New System.Drawing.Point(73, 103)
        Me.checkBox5.Name = "checkBox5"
        Me.checkBox5.Size = New System.Drawing.Size(69, 21)
        Me.checkBox5.TabIndex = 99
        Me.checkBox5.Text = "ch5"
        '
        'checkBox4
        '
        Me.checkBox4.Location = New System.Drawing.Point(3, 103)
        Me.checkBox4.Name = "checkBox4"
        Me.checkBox4.Size = New System.Drawing.Size(64, 21)
        Me.checkBox4.TabIndex = 98
        Me.checkBox4.Text = "ch4"
        '
        'checkBox3
        '
        Me.checkBox3.Location = New System.Drawing.Point(207, 78)
        Me.checkBox3.Name = "checkBox3"
        Me.checkBox3.Size = New System.Drawing.Size(73, 21)
        Me.checkBox3.TabIndex = 97
        Me.checkBox3.Text = "ch3"
        '
        'checkBox2
        '
        Me.checkBox2.Location = New System.Drawing.Point(140, 76)
        Me.checkBox2.Name = "checkBox2"
        Me.checkBox2.Size = New System.Drawing.Size(67, 21)
        Me.checkBox2.TabIndex = 96
        Me.checkBox2.Text = "ch2"
        '
        'checkBox1
        '
        Me.checkBox1.Location = New System.Drawing.Point(73, 76)
        Me.checkBox1.Name = "checkBox1"
        Me.checkBox1.Size = New System.Drawing.Size(69, 21)
        Me.checkBox1.TabIndex = 95
        Me.checkBox1.Text = "ch1"
        '
        'txtBDoValue
        '
        Me.txtBDoValue.Location = New System.Drawing.Point(106, 25)
        Me.txtBDoValue.Name = "txtBDoValue"
        Me.txtBDoValue.Size = New System.Drawing.Size(134, 23)
        Me.txtBDoValue.TabIndex = 94
        Me.txtBDoValue.Text = "0xFFFF"
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(3, 182)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(277, 23)
        Me.textBox1.TabIndex = 93
        '
        'checkBox0
        '
        Me.checkBox0.Location = New System.Drawing.Point(3, 76)
        Me.checkBox0.Name = "checkBox0"
        Me.checkBox0.Size = New System.Drawing.Size(64, 21)
        Me.checkBox0.TabIndex = 92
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
        Me.btnWriteDO.Location = New System.Drawing.Point(3, 3)
        Me.btnWriteDO.Name = "btnWriteDO"
        Me.btnWriteDO.Size = New System.Drawing.Size(97, 45)
        Me.btnWriteDO.TabIndex = 91
        Me.btnWriteDO.Text = "Write DO"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(291, 210)
        Me.Controls.Add(Me.checkBox15)
        Me.Controls.Add(Me.checkBox14)
        Me.Controls.Add(Me.checkBox13)
        Me.Controls.Add(Me.checkBox12)
        Me.Controls.Add(Me.checkBox11)
        Me.Controls.Add(Me.checkBox10)
        Me.Controls.Add(Me.checkBox9)
        Me.Controls.Add(Me.checkBox8)
        Me.Controls.Add(Me.checkBox7)
        Me.Controls.Add(Me.checkBox6)
        Me.Controls.Add(Me.checkBox5)
        Me.Controls.Add(Me.checkBox4)
        Me.Controls.Add(Me.checkBox3)
        Me.Controls.Add(Me.checkBox2)
        Me.Controls.Add(Me.checkBox1)
        Me.Controls.Add(Me.txtBDoValue)
        Me.Controls.Add(Me.textBox1)
        Me.Controls.Add(Me.checkBox0)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btnWriteDO)
        Me.Name = "Form1"
        Me.Text = "XW111_DO_VB_demo"
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents checkBox15 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox14 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox13 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox12 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox11 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox10 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox9 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox8 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox7 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox6 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox5 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox4 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox3 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox2 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox1 As System.Windows.Forms.CheckBox
    Private WithEvents txtBDoValue As System.Windows.Forms.TextBox
    Private WithEvents textBox1 As System.Windows.Forms.TextBox
    Private WithEvents checkBox0 As System.Windows.Forms.CheckBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents btnWriteDO As System.Windows.Forms.Button

End Class
