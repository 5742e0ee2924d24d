' Drives an XW304 board from a Windows form. Digital outputs are written either as a hex value or
' bit by bit through the XWBoard library, and digital inputs are read and can be inverted. Analog
' input and output go through functions imported from XW304.dll. Form1_Load must run first: it
' calls XW304_Init before any analog output and selects the first analog channel. Every digital
' call passes 4 as its first argument, and each output write is followed by a DO readback shown in
' textBox1.
Imports System.Runtime.InteropServices
Imports XWBoardNet.XWBoard
Public Class Form1
    ''' <summary>
    ''' Passed as AI_TYPE on every analog read; nothing in this form changes it from 0.
    ''' </summary>
    Dim aiType As Integer = 0

    <DllImport("XW304.dll", EntryPoint:="XW304_ReadAi")> _
    Public Shared Function XW304_ReadAi(ByVal iChannel As Integer, ByVal AI_TYPE As Integer, ByRef fvalue As Single) As Boolean
    End Function

    <DllImport("XW304.dll", EntryPoint:="XW304_Init")> _
    Public Shared Sub XW304_Init()
    End Sub

    <DllImport("XW304.dll", EntryPoint:="XW304_AnalogOut")> _
    Public Shared Sub XW304_AnalogOut(ByVal fValue As Single)
    End Sub

    <DllImport("XW304.dll", EntryPoint:="XW304_SetDelay")> _
    Public Shared Sub XW304_SetDelay(ByVal Delayms As Integer)
    End Sub

    Public Shared Sub Main()

        Application.Run(My.Forms.Form1)
    End Sub
    ''' <summary>
    ''' Flips the low four DI bits in place when checkBox4 is ticked, so 0x5 becomes 0xA; otherwise
    ''' the value is left unchanged.
    ''' </summary>
    Public Sub reverse(ByRef dwDI As UInt32)
        If (checkBox4.Checked) Then
            dwDI = dwDI Xor 15
        End If
    End Sub
    Private Sub btnWriteDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteDO.Click
        Dim dwDO As UInt32 = 0

        Try
            ' Base-16 parsing accepts an optional 0x prefix. Only 0 to 0xF is written; 0x12 (18)
            ' shows the message and resets the text instead. Parse failures go to the Catch, and
            ' the readback below runs in every case.
            If Convert.ToUInt32(Me.txtBDoValue.Text, 16) < 16 Then
                XWB_WriteDO(4, Convert.ToUInt32(Me.txtBDoValue.Text, 16))
            Else
                MessageBox.Show("The XW304 only have 4 DO.")
                txtBDoValue.Text = "0xF"
            End If
        Catch ex As Exception
            MessageBox.Show("Error Value")
        End Try
        XWB_ReadDO(4, dwDO)
        textBox1.Text = ("DO Readback=" & dwDO.ToString("X"))
    End Sub


    Private Sub checkBox0_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox0.CheckStateChanged
        Dim dwDO As UInt32 = 0

        If (Me.checkBox0.Checked) Then
            ' Sets or clears only bit 0. The other three handlers do the same for bits 1 to 3,
            ' then read back the whole DO word.
            XWB_WriteDOBit(4, 0, 1)
        Else
            XWB_WriteDOBit(4, 0, 0)
        End If
        XWB_ReadDO(4, dwDO)
        textBox1.Text = ("DO Readback=" & dwDO.ToString("X"))
    End Sub

    Private Sub checkBox1_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox1.CheckStateChanged
        Dim dwDO As UInt32 = 0

        If (Me.checkBox1.Checked) Then
            XWB_WriteDOBit(4, 1, 1)
        Else
            XWB_WriteDOBit(4, 1, 0)
        End If
        XWB_ReadDO(4, dwDO)
        textBox1.Text = ("DO Readback=" & dwDO.ToString("X"))
    End Sub

    Private Sub checkBox2_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox2.CheckStateChanged
        Dim dwDO As UInt32 = 0

        If (Me.checkBox2.Checked) Then
            XWB_WriteDOBit(4, 2, 1)
        Else
            XWB_WriteDOBit(4, 2, 0)
        End If
        XWB_ReadDO(4, dwDO)
        textBox1.Text = ("DO Readback=" & dwDO.ToString("X"))
    End Sub

    Private Sub checkBox3_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBox3.CheckStateChanged
        Dim dwDO As UInt32 = 0

        If (Me.checkBox3.Checked) Then
            XWB_WriteDOBit(4, 3, 1)
        Else
            XWB_WriteDOBit(4, 3, 0)
        End If
        XWB_ReadDO(4, dwDO)
        textBox1.Text = ("DO Readback=" & dwDO.ToString("X"))
    End Sub
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        'read digital io
        Dim dwDI As UInt32 = 0
        XWB_ReadDI(4, dwDI)
        reverse(dwDI)
        ' Masking with 15 keeps only the four input bits, so an inverted value never shows upper
        ' bits.
        Me.textBox2.Text = "DI Readback=" & (dwDI And 15).ToString("X")
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        'read analog in
        Dim pValue As Single = 0.0F

        ' The delay is set again before every read, not once at load.
        XW304_SetDelay(125)
        ' SelectedIndex is used as the channel number; Form1_Load sets it to 0, so it is not -1 at
        ' startup.
        Dim iChannel As Integer = Me.comboBoxAiCh.SelectedIndex
        XW304_ReadAi(iChannel, aiType, pValue)
        txbAiValue.Text = pValue.ToString()
    End Sub

    Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
        'analog out
        Dim fValue As Single = 0.0F

        ' Double.Parse uses the current culture's decimal separator. Empty or non-numeric text
        ' shows "Error Value" and writes nothing.
        Try
            fValue = CSng(Double.Parse(tBxAoValue.Text))
        Catch ex As Exception
            MessageBox.Show("Error Value")
            Exit Sub
        End Try
        XW304_AnalogOut(fValue)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        comboBoxAiCh.SelectedIndex = 0
        ' Init runs before the first analog output, which drives the output to 0.
        XW304_Init()
        XW304_AnalogOut(0.0F)
    End Sub
End Class
