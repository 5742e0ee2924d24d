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
        Me.ckbReverse = New System.Windows.Forms.CheckBox
        Me.textBox1 = New System.Windows.Forms.TextBox
        Me.btnReadDI = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ckbReverse
        '
        Me.ckbReverse.Location = New System.Drawing.Point(105, 6)
        Me.ckbReverse.Name = "ckbReverse"
        Me.ckbReverse.Size = New System.Drawing.Size(85, 25)
        Me.ckbReverse.TabIndex = 65
        Me.ckbReverse.Text = "DI Reverse"
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(2, 34)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(174, 23)
        Me.textBox1.TabIndex = 64
        '
        'btnReadDI
        '
        Me.btnReadDI.Location = New System.Drawing.Point(2, 6)
        Me.btnReadDI.Name = "btnReadDI"
        Me.btnReadDI.Size = New System.Drawing.Size(97, 25)
        Me.btnReadDI.TabIndex = 63
        Me.btnReadDI.Text = "Read Di"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(193, 63)
        Me.Controls.Add(Me.ckbReverse)
        Me.Controls.Add(Me.textBox1)
        Me.Controls.Add(Me.btnReadDI)
        Me.Name = "Form1"
        Me.Text = "XW110_demo_VB"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ckbReverse As System.Windows.Forms.CheckBox
    Private WithEvents textBox1 As System.Windows.Forms.TextBox
    Private WithEvents btnReadDI As System.Windows.Forms.Button

End Class
