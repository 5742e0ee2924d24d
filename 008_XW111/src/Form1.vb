' Drives a board's digital outputs from a Windows Forms window through the XWB_ calls imported
' here, passing 16 as the first argument to every write and read. Form1_Load calls XWB_Init(0)
' before any handler can run, so every later call follows it. The button writes a whole hex word
' at once, while each of the sixteen checkboxes sets or clears one bit whose index matches its
' number. Every write handler then reads the outputs back with XWB_ReadDO and shows that result in
' textBox1, so the display reflects what the read returns rather than what the controls hold.
Imports XWBoardNet.XWBoard


Public Class Form1

    Private Sub btnWriteDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteDO.Click
        Dim u32Value As UInt32 = 0
        Try
            ' Convert.ToUInt32 with base 16 accepts an optional 0x prefix, so "0xFFFF" and "FFFF"
            ' both give 65535. Only values below 65536, which fit in 16 bits, reach XWB_WriteDO.
            ' For example, "1FFFF" gives 131071, which is refused with a message, and the box is
            ' reset to "0xFFFF" without anything being written.
            If Convert.ToUInt32(txtBDoValue.Text, 16) < 65536 Then
                XWB_WriteDO(16, Convert.ToUInt32(txtBDoValue.Text, 16))
            Else
                MessageBox.Show("The XW111 only have 16 DO.")
                txtBDoValue.Text = "0xFFFF"
            End If

        Catch ex As Exception
            ' Text that is empty, not hex, or too large for UInt32 makes Convert throw. Control
            ' lands here, nothing is written, and only this message is shown.
            MessageBox.Show("Error Value")
        End Try

        ' Runs after the Try in every case, including the refused and failed ones, so the readback
        ' is refreshed even when nothing was written. ToString("X") prints uppercase hex with no
        ' prefix or padding, so 165 shows as A5.
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    ''' <summary>
    ''' Fires on every change of the check state, whether by click or by code. It writes bit 0 as 1
    ''' when checked and 0 when not. checkBox1 to checkBox15 repeat this pattern with the bit index
    ''' equal to their own number, so changing which bit a box drives means editing both literals in
    ''' its handler.
    ''' </summary>
    Private Sub checkBox0_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox0.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox0.Checked = True Then
            XWB_WriteDOBit(16, 0, 1)
        Else
            XWB_WriteDOBit(16, 0, 0)
        End If
        ' Reading the whole word after a single-bit write also shows the other bits. If the read
        ' returns bits 0 and 3 set, the box shows "DO Readback=9".
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox1.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox1.Checked = True Then
            XWB_WriteDOBit(16, 1, 1)
        Else
            XWB_WriteDOBit(16, 1, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox2_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox2.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox2.Checked = True Then
            XWB_WriteDOBit(16, 2, 1)
        Else
            XWB_WriteDOBit(16, 2, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox3_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox3.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox3.Checked = True Then
            XWB_WriteDOBit(16, 3, 1)
        Else
            XWB_WriteDOBit(16, 3, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox4_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox4.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox4.Checked = True Then
            XWB_WriteDOBit(16, 4, 1)
        Else
            XWB_WriteDOBit(16, 4, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox5_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox5.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox5.Checked = True Then
            XWB_WriteDOBit(16, 5, 1)
        Else
            XWB_WriteDOBit(16, 5, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox6_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox6.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox6.Checked = True Then
            XWB_WriteDOBit(16, 6, 1)
        Else
            XWB_WriteDOBit(16, 6, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox7_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox7.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox7.Checked = True Then
            XWB_WriteDOBit(16, 7, 1)
        Else
            XWB_WriteDOBit(16, 7, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox8_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox8.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox8.Checked = True Then
            XWB_WriteDOBit(16, 8, 1)
        Else
            XWB_WriteDOBit(16, 8, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox9_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox9.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox9.Checked = True Then
            XWB_WriteDOBit(16, 9, 1)
        Else
            XWB_WriteDOBit(16, 9, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox10_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox10.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox10.Checked = True Then
            XWB_WriteDOBit(16, 10, 1)
        Else
            XWB_WriteDOBit(16, 10, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox11_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox11.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox11.Checked = True Then
            XWB_WriteDOBit(16, 11, 1)
        Else
            XWB_WriteDOBit(16, 11, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox12_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox12.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox12.Checked = True Then
            XWB_WriteDOBit(16, 12, 1)
        Else
            XWB_WriteDOBit(16, 12, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox13_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox13.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox13.Checked = True Then
            XWB_WriteDOBit(16, 13, 1)
        Else
            XWB_WriteDOBit(16, 13, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    Private Sub checkBox14_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox14.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox14.Checked = True Then
            XWB_WriteDOBit(16, 14, 1)
        Else
            XWB_WriteDOBit(16, 14, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    ''' <summary>
    ''' Bit 15 is the highest bit below the button's 65536 bound. If the read returns only this bit
    ''' set, the box shows 8000.
    ''' </summary>
    Private Sub checkBox15_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox15.CheckStateChanged
        Dim u32Value As UInt32 = 0
        If checkBox15.Checked = True Then
            XWB_WriteDOBit(16, 15, 1)
        Else
            XWB_WriteDOBit(16, 15, 0)
        End If
        XWB_ReadDO(16, u32Value)
        textBox1.Text = "DO Readback=" + u32Value.ToString("X")
    End Sub

    ''' <summary>
    ''' Initialises through XWB_Init(0) when the form loads, before any control can raise a handler.
    ''' The starting text is set directly rather than read from the board, and it carries a 0x
    ''' prefix that the handlers' readback text does not.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        XWB_Init(0)
        textBox1.Text = "DO Readback=0x0"
    End Sub
End Class
