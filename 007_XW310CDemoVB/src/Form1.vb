''' <summary>
''' A Windows Forms demo that drives the board's three digital outputs, reads its digital inputs and
''' handles analog input and output. Digital I/O goes through XWBoardNet.XWBoard calls on port 3,
''' and every output change is followed by a read-back of the whole port into textBox1. Analog I/O
''' goes through functions imported from XW310C.dll. Form1_Load initializes the DLL, sets analog
''' outputs 0 and 1 to 0 and shows the input type. The input type is queried again on each analog
''' read to limit the channel. The handlers share no fields, only the form's controls.
''' </summary>
Public Class Form1
    <System.Runtime.InteropServices.DllImport("XW310C.dll", EntryPoint:="XW310C_Init")> _
    Public Shared Sub XW310C_Init()
    End Sub

    <System.Runtime.InteropServices.DllImport("XW310C.dll", EntryPoint:="XW310C_GetAnanlogInType")> _
    Public Shared Function XW310C_GetAnanlogInType() As Boolean
    End Function

    Private Sub btnWriteDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteDO.Click
        Dim dwDOReadBack As UInteger = 0
        Try
            ' The text is parsed as hex, and a "0x" prefix is accepted, so the "0x7" written below
            ' parses again. Values 0–7 fit the three DO bits; for example "5" sets DO0 and DO2.
            ' Non-hex text throws and ends up in the Catch.
            If Convert.ToUInt32(Me.txtBDoValue.Text, 16) < 8 Then
                XWBoardNet.XWBoard.XWB_WriteDO(3, Convert.ToUInt32(Me.txtBDoValue.Text, 16))
            Else
                MessageBox.Show("The XW310C only have 3 DO.")
                Me.txtBDoValue.Text = "0x7"
            End If
        Catch ex As Exception
            MessageBox.Show("Error Value")
        End Try

        ' This runs even when the write was skipped or parsing failed, so textBox1 always reflects
        ' what the port holds.
        XWBoardNet.XWBoard.XWB_ReadDO(3, dwDOReadBack)
        Me.textBox1.Text = "DO Readback=" + dwDOReadBack.ToString("X")
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.comboBoxAiCh.SelectedIndex = 0
        Me.comboBoxAoCh.SelectedIndex = 0

        ' Initialize Instant Analog IO.
        XW310C_Init()
        XW310C_AnalogOut(0, 0)
        XW310C_AnalogOut(1, 0)

        ' True means differential input.
        If XW310C_GetAnanlogInType() Then
            Me.label8.Text = "Ai type is DIFFERENTIAL."
        Else
            Me.label8.Text = "Ai type is SINGLE_ENDED."
        End If
    End Sub

#Region "Digital output"
    ''' <summary>
    ''' Each checkbox writes only its own bit (box 0 to bit 0, and so on), then reads back the whole
    ''' port. For example, with boxes 0 and 2 checked, textBox1 shows "5".
    ''' </summary>
    Private Sub checkBox0_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBox0.CheckStateChanged
        Dim dwDOReadBack As UInteger = 0
        If Me.checkBox0.Checked Then
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 0, 1)
        Else
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 0, 0)
        End If

        XWBoardNet.XWBoard.XWB_ReadDO(3, dwDOReadBack)
        Me.textBox1.Text = "DO Readback=" + dwDOReadBack.ToString("X")
    End Sub

    Private Sub checkBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBox1.CheckStateChanged
        Dim dwDOReadBack As UInteger = 0
        If Me.checkBox1.Checked Then
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 1, 1)
        Else
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 1, 0)
        End If

        XWBoardNet.XWBoard.XWB_ReadDO(3, dwDOReadBack)
        Me.textBox1.Text = "DO Readback=" + dwDOReadBack.ToString("X")
    End Sub

    Private Sub checkBox2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles checkBox2.CheckStateChanged
        Dim dwDOReadBack As UInteger = 0
        If Me.checkBox2.Checked Then
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 2, 1)
        Else
            XWBoardNet.XWBoard.XWB_WriteDOBit(3, 2, 0)
        End If

        XWBoardNet.XWBoard.XWB_ReadDO(3, dwDOReadBack)
        Me.textBox1.Text = "DO Readback=" + dwDOReadBack.ToString("X")
    End Sub
#End Region

#Region "Digital input"
    ''' <summary>
    ''' XOR with 7 flips the low three bits, so 5 (101) becomes 2 (010). Higher bits pass through
    ''' unchanged.
    ''' </summary>
    Public Sub reverse(ByRef dwDI As UInteger)
        If checkBox4.Checked Then
            dwDI = (dwDI Xor 7)
        End If
    End Sub

    Private Sub button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button1.Click
        Dim dwDIReadBack As UInteger = 0
        XWBoardNet.XWBoard.XWB_ReadDI(3, dwDIReadBack)
        reverse(dwDIReadBack)
        ' Masking with 7 keeps only the three DI bits after the optional inversion.
        Me.textBox2.Text = "DI Readback=" + (dwDIReadBack And 7).ToString("X")
    End Sub
#End Region

#Region "Analog input"
    <System.Runtime.InteropServices.DllImport("XW310C.dll", EntryPoint:="XW310C_SetDelay")> _
    Public Shared Sub XW310C_SetDelay(ByVal Delayms As Integer)
    End Sub

    <System.Runtime.InteropServices.DllImport("XW310C.dll", EntryPoint:="XW310C_ReadAi")> _
    Public Shared Function XW310C_ReadAi(ByVal iChannel As Integer, ByRef fvalue As Single) As Boolean
    End Function
    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        Dim fAiValue As Single = 0

        ' The delay is set again before every read.
        XW310C_SetDelay(125)

        Dim iCh = Me.comboBoxAiCh.SelectedIndex
        ' In differential mode a selection above 3 is snapped to 3, both in the combo box and for
        ' this read. In single-ended mode the index is passed through unchanged.
        If (iCh > 3 AndAlso XW310C_GetAnanlogInType) Then
            Me.comboBoxAiCh.SelectedIndex = 3
            iCh = 3
        End If

        XW310C_ReadAi(iCh, fAiValue)
        Me.txbAiValue.Text = fAiValue.ToString()
    End Sub
#End Region

#Region "Analog output"
    <System.Runtime.InteropServices.DllImport("XW310C.dll", EntryPoint:="XW310C_AnalogOut")> _
    Public Shared Sub XW310C_AnalogOut(ByVal iChannel As Integer, ByVal fValue As Single)
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        Dim fAoValue As Single = 0
        Try
            ' The text is parsed as a Double in the current culture, then narrowed to Single. Bad
            ' text shows a message and returns before anything is written.
            fAoValue = CSng(Double.Parse(Me.tBxAoValue.Text))
        Catch ex As Exception
            MessageBox.Show("Error Value")
            Exit Sub
        End Try
        Dim iCh As Integer = Me.comboBoxAoCh.SelectedIndex

        ' The channel is the combo box index, and the value is sent without a range check.
        XW310C_AnalogOut(iCh, fAoValue)
    End Sub
#End Region
End Class
