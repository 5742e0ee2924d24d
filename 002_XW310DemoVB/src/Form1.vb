''' <summary>
''' A Windows form for testing an XW310 board. On load, it initialises the native XW310 library
''' before any other XW310 call and sets analog outputs 0 and 1 to zero. Digital I/O goes through
''' XWBoardNet.XWBoard, always with 3 as the first argument. After every digital-output change, the
''' output word is read back and shown in hex in textBox1. Analog input and output use the native
''' XW310 functions, with the channel taken from the two combo box indexes.
''' </summary>
Public Class Form1

#Region "Import"
    Declare Sub XW310_Init Lib "XW310.dll" ()
    Declare Sub XW310_AnalogOut Lib "XW310.dll" (ByVal iChannel As Integer, ByVal fValue As Single)
    Declare Function XW310_ReadAi Lib "XW310.dll" (ByVal iChannel As Integer, ByRef fvalue As Single) As Boolean
    Declare Sub XW310_SetDelay Lib "XW310.dll" (ByVal Delayms As Integer)

#End Region

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both channel selectors start at index 0, so the button handlers always get a channel
        ' index.
        comboBoxAiCh.SelectedIndex = 0
        comboBoxAoCh.SelectedIndex = 0
        XW310_Init()
        XW310_AnalogOut(0, 0)
        XW310_AnalogOut(1, 0)
    End Sub

#Region " Digital IO Control"

    ''' <summary>
    ''' Each of the three checkboxes drives one output bit matching its number. The read-back shows
    ''' the combined word, for example 5 when boxes 0 and 2 are checked.
    ''' </summary>
    Private Sub checkBox0_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox0.CheckStateChanged
        Dim DO_Readback As UInt32 = 0
        If (checkBox0.Checked) Then
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 0, 1)
        Else
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 0, 0)
        End If
        XWBoardNet.XWBoard.XWB_ReadDO(3, DO_Readback)
        textBox1.Text = "DO Readback=" + DO_Readback.ToString("X")
    End Sub

    Private Sub checkBox1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox1.CheckStateChanged
        Dim dwValue As UInt32 = 0
        If (checkBox1.Checked) Then
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 1, 1)
        Else
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 1, 0)
        End If
        XWBoardNet.XWBoard.XWB_ReadDO(3, dwValue)
        textBox1.Text = "DO Readback=" + dwValue.ToString("X")
    End Sub

    Private Sub checkBox2_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox2.CheckStateChanged
        Dim dwValue As UInt32 = 0
        If (checkBox2.Checked) Then
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 2, 1)
        Else
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 2, 0)
        End If

        XWBoardNet.XWBoard.XWB_ReadDO(3, dwValue)
        textBox1.Text = "DO Readback=" + dwValue.ToString("X")
    End Sub

    ''' <summary>
    ''' When checkBox4 is checked, the low three bits are inverted in place. For example, 5 (101)
    ''' becomes 2 (010). The ByRef parameter lets button1 see the change.
    ''' </summary>
    Sub reverse(ByRef dwDI As UInt32)

        '  reverse
        If (checkBox4.Checked) Then
            dwDI = dwDI Xor 7
        End If
    End Sub

    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Dim dwDI As UInt32 = 0
        XWBoardNet.XWBoard.XWB_ReadDI(3, dwDI)
        reverse(dwDI)
        ' The mask keeps only the three input bits, whatever the read or the XOR left above them.
        textBox2.Text = "DI Readback=" + (dwDI And 7).ToString("X")
    End Sub

#End Region

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        Dim fValue As Single = 0.0
        '该参数在调用AI转换函数前设置，调整延迟。一般情况下不为零
        XW310_SetDelay(125)

        Dim iChannel As Integer
        '取得索引
        iChannel = comboBoxAiCh.SelectedIndex
        '容错设计
        If (iChannel > 3) Then
            comboBoxAiCh.SelectedIndex = 3
            iChannel = 3
        End If
        XW310_ReadAi(iChannel, fValue)
        txbAiValue.Text = fValue.ToString
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        Dim fValue As Single = 0.0
        ' Empty or non-numeric text shows "Error Value" and writes nothing; the result is
        ' narrowed to Single.
        Try
            fValue = Double.Parse(tBxAoValue.Text)
        Catch ex As Exception
            MessageBox.Show("Error Value")
            Exit Sub
        End Try
        '取得索引
        Dim iChannel As Integer
        iChannel = comboBoxAoCh.SelectedIndex
        ' The selected index is passed straight through as the output channel number.
        XW310_AnalogOut(iChannel, fValue)
    End Sub

    Private Sub btnWriteDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteDO.Click
        Dim dwValue As UInt32 = 0
        Try
            ' The text is parsed as hex, and Convert.ToUInt32 accepts a "0x" prefix, so the reset
            ' text "0x7" parses again. Values 0 to 7 replace the whole output word; for example,
            ' "6" sets bits 1 and 2. Invalid text or a value outside the UInt32 range throws and
            ' shows "Error Value". The read-back below runs in every case.
            If Convert.ToUInt32(txtBDoValue.Text, 16) < 8 Then
                XWBoardNet.XWBoard.XWB_WriteDO(3, Convert.ToUInt32(txtBDoValue.Text, 16))
            Else
                MessageBox.Show("The XW310C only have 3 DO.")
                txtBDoValue.Text = "0x7"
            End If
        Catch ex As Exception
            MessageBox.Show("Error Value")
        End Try
        XWBoardNet.XWBoard.XWB_ReadDO(3, dwValue)
        textBox1.Text = "DO Readback=" + dwValue.ToString("X")
    End Sub
End Class
