<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panel1 = New System.Windows.Forms.Panel
        Me.checkBox2 = New System.Windows.Forms.CheckBox
        Me.checkBox1 = New System.Windows.Forms.CheckBox
        Me.button7 = New System.Windows.Forms.Button
        Me.button6 = New System.Windows.Forms.Button
        Me.btnSetAlternateFun = New System.Windows.Forms.Button
        Me.btnLow = New System.Windows.Forms.Button
        Me.btnHigh = New System.Windows.Forms.Button
        Me.btnInput = New System.Windows.Forms.Button
        Me.btnOutput = New System.Windows.Forms.Button
        Me.txbDuty = New System.Windows.Forms.TextBox
        Me.txbFrequency = New System.Windows.Forms.TextBox
        Me.cmbPWM = New System.Windows.Forms.ComboBox
        Me.cmbIOMode = New System.Windows.Forms.ComboBox
        Me.cmbFunction = New System.Windows.Forms.ComboBox
        Me.cmbGPIOPin = New System.Windows.Forms.ComboBox
        Me.label6 = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.label3 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.checkBox2)
        Me.panel1.Controls.Add(Me.checkBox1)
        Me.panel1.Location = New System.Drawing.Point(280, 159)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(64, 57)
        '
        'checkBox2
        '
        Me.checkBox2.Location = New System.Drawing.Point(3, 31)
        Me.checkBox2.Name = "checkBox2"
        Me.checkBox2.Size = New System.Drawing.Size(58, 23)
        Me.checkBox2.TabIndex = 1
        Me.checkBox2.Text = "OFF"
        '
        'checkBox1
        '
        Me.checkBox1.Location = New System.Drawing.Point(3, 3)
        Me.checkBox1.Name = "checkBox1"
        Me.checkBox1.Size = New System.Drawing.Size(58, 23)
        Me.checkBox1.TabIndex = 0
        Me.checkBox1.Text = "ON"
        '
        'button7
        '
        Me.button7.Location = New System.Drawing.Point(174, 127)
        Me.button7.Name = "button7"
        Me.button7.Size = New System.Drawing.Size(132, 22)
        Me.button7.TabIndex = 43
        Me.button7.Text = "GPIO11 48MHz OFF"
        '
        'button6
        '
        Me.button6.Location = New System.Drawing.Point(19, 127)
        Me.button6.Name = "button6"
        Me.button6.Size = New System.Drawing.Size(128, 22)
        Me.button6.TabIndex = 42
        Me.button6.Text = "GPIO11 48MHz ON"
        '
        'btnSetAlternateFun
        '
        Me.btnSetAlternateFun.Location = New System.Drawing.Point(224, 99)
        Me.btnSetAlternateFun.Name = "btnSetAlternateFun"
        Me.btnSetAlternateFun.Size = New System.Drawing.Size(117, 22)
        Me.btnSetAlternateFun.TabIndex = 41
        Me.btnSetAlternateFun.Text = "Set Alternate Fun"
        '
        'btnLow
        '
        Me.btnLow.Location = New System.Drawing.Point(248, 48)
        Me.btnLow.Name = "btnLow"
        Me.btnLow.Size = New System.Drawing.Size(93, 22)
        Me.btnLow.TabIndex = 40
        Me.btnLow.Text = "Pin Low"
        '
        'btnHigh
        '
        Me.btnHigh.Location = New System.Drawing.Point(149, 48)
        Me.btnHigh.Name = "btnHigh"
        Me.btnHigh.Size = New System.Drawing.Size(93, 22)
        Me.btnHigh.TabIndex = 39
        Me.btnHigh.Text = "Pin High"
        '
        'btnInput
        '
        Me.btnInput.Location = New System.Drawing.Point(248, 20)
        Me.btnInput.Name = "btnInput"
        Me.btnInput.Size = New System.Drawing.Size(93, 22)
        Me.btnInput.TabIndex = 38
        Me.btnInput.Text = "GPIO Input"
        '
        'btnOutput
        '
        Me.btnOutput.Location = New System.Drawing.Point(149, 20)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(93, 22)
        Me.btnOutput.TabIndex = 37
        Me.btnOutput.Text = "GPIO Output"
        '
        'txbDuty
        '
        Me.txbDuty.Location = New System.Drawing.Point(198, 174)
        Me.txbDuty.Name = "txbDuty"
        Me.txbDuty.Size = New System.Drawing.Size(76, 23)
        Me.txbDuty.TabIndex = 36
        Me.txbDuty.Text = "60"
        '
        'txbFrequency
        '
        Me.txbFrequency.Location = New System.Drawing.Point(114, 174)
        Me.txbFrequency.Name = "txbFrequency"
        Me.txbFrequency.Size = New System.Drawing.Size(76, 23)
        Me.txbFrequency.TabIndex = 35
        Me.txbFrequency.Text = "1000"
        '
        'cmbPWM
        '
        Me.cmbPWM.Items.Add("16")
        Me.cmbPWM.Items.Add("17")
        Me.cmbPWM.Location = New System.Drawing.Point(4, 174)
        Me.cmbPWM.Name = "cmbPWM"
        Me.cmbPWM.Size = New System.Drawing.Size(92, 23)
        Me.cmbPWM.TabIndex = 34
        '
        'cmbIOMode
        '
        Me.cmbIOMode.Items.Add("0:Output")
        Me.cmbIOMode.Items.Add("1:Input")
        Me.cmbIOMode.Location = New System.Drawing.Point(115, 98)
        Me.cmbIOMode.Name = "cmbIOMode"
        Me.cmbIOMode.Size = New System.Drawing.Size(92, 23)
        Me.cmbIOMode.TabIndex = 33
        '
        'cmbFunction
        '
        Me.cmbFunction.Items.Add("0")
        Me.cmbFunction.Items.Add("1")
        Me.cmbFunction.Items.Add("2")
        Me.cmbFunction.Items.Add("3")
        Me.cmbFunction.Location = New System.Drawing.Point(3, 98)
        Me.cmbFunction.Name = "cmbFunction"
        Me.cmbFunction.Size = New System.Drawing.Size(92, 23)
        Me.cmbFunction.TabIndex = 32
        '
        'cmbGPIOPin
        '
        Me.cmbGPIOPin.Items.Add("11")
        Me.cmbGPIOPin.Items.Add("16")
        Me.cmbGPIOPin.Items.Add("17")
        Me.cmbGPIOPin.Items.Add("81")
        Me.cmbGPIOPin.Items.Add("86")
        Me.cmbGPIOPin.Items.Add("87")
        Me.cmbGPIOPin.Items.Add("117")
        Me.cmbGPIOPin.Items.Add("118")
        Me.cmbGPIOPin.Location = New System.Drawing.Point(3, 47)
        Me.cmbGPIOPin.Name = "cmbGPIOPin"
        Me.cmbGPIOPin.Size = New System.Drawing.Size(92, 23)
        Me.cmbGPIOPin.TabIndex = 31
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(198, 152)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(33, 19)
        Me.label6.Text = "Duty"
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(115, 152)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(69, 19)
        Me.label5.Text = "Frequency"
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(4, 152)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(39, 19)
        Me.label4.Text = "PWM"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(115, 76)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(66, 19)
        Me.label3.Text = "Out/Input"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(3, 76)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(113, 19)
        Me.label2.Text = "Alternate function"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(3, 25)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(61, 19)
        Me.label1.Text = "GPIO Pin"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(347, 254)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.button7)
        Me.Controls.Add(Me.button6)
        Me.Controls.Add(Me.btnSetAlternateFun)
        Me.Controls.Add(Me.btnLow)
        Me.Controls.Add(Me.btnHigh)
        Me.Controls.Add(Me.btnInput)
        Me.Controls.Add(Me.btnOutput)
        Me.Controls.Add(Me.txbDuty)
        Me.Controls.Add(Me.txbFrequency)
        Me.Controls.Add(Me.cmbPWM)
        Me.Controls.Add(Me.cmbIOMode)
        Me.Controls.Add(Me.cmbFunction)
        Me.Controls.Add(Me.cmbGPIOPin)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Name = "Form1"
        Me.Text = "GPIO_VB_demo"
        Me.panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents checkBox2 As System.Windows.Forms.CheckBox
    Private WithEvents checkBox1 As System.Windows.Forms.CheckBox
    Private WithEvents button7 As System.Windows.Forms.Button
    Private WithEvents button6 As System.Windows.Forms.Button
    Private WithEvents btnSetAlternateFun As System.Windows.Forms.Button
    Private WithEvents btnLow As System.Windows.Forms.Button
    Private WithEvents btnHigh As System.Windows.Forms.Button
    Private WithEvents btnInput As System.Windows.Forms.Button
    Private WithEvents btnOutput As System.Windows.Forms.Button
    Private WithEvents txbDuty As System.Windows.Forms.TextBox
    Private WithEvents txbFrequency As System.Windows.Forms.TextBox
    Private WithEvents cmbPWM As System.Windows.Forms.ComboBox
    Private WithEvents cmbIOMode As System.Windows.Forms.ComboBox
    Private WithEvents cmbFunction As System.Windows.Forms.ComboBox
    Private WithEvents cmbGPIOPin As System.Windows.Forms.ComboBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label

End Class
