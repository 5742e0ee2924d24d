' Stand-in for the I/O board's driver library XWBoardNet: there is no board here. It keeps the
' board's state in memory like a board would: the DO register, each GPIO pin, the GPIO11 clock
' out and the two PWMs. The DI lines come from outside: the environment value XWB_DI (hex, with
' or without 0x; unset means 0), read at each call. Every call writes one line to standard
' error that names it and the state it leaves.
Public Class XWBoard

    Private Class Pin
        Public Direction As String = "input"
        Public Level As Integer
        Public AltFunction As Integer
        Public Mode As Integer

        Public Overrides Function ToString() As String
            Return String.Format("{0}, level {1}, function {2}, mode {3}", Direction, Level, AltFunction, Mode)
        End Function
    End Class

    Private Shared doRegister As UInteger
    Private Shared ReadOnly pins As New Dictionary(Of Integer, Pin)
    Private Shared clockOut As Integer
    Private Shared ReadOnly pwms As New Dictionary(Of Short, String)

    Private Shared Sub Report(ByVal format As String, ByVal ParamArray args() As Object)
        Console.Error.WriteLine(format, args)
    End Sub

    Private Shared Function Mask(ByVal count As Integer) As UInteger
        Return CUInt((1UL << count) - 1UL)
    End Function

    Private Shared Function GetPin(ByVal pin As Integer) As Pin
        If Not pins.ContainsKey(pin) Then pins(pin) = New Pin()
        Return pins(pin)
    End Function

#Region "Digital IO"
    Public Shared Sub XWB_Init(ByVal n As Integer)
        doRegister = 0
        Report("XWB_Init {0}: DO=0x0", n)
    End Sub

    Public Shared Sub XWB_WriteDO(ByVal count As Integer, ByVal value As UInteger)
        doRegister = (doRegister And Not Mask(count)) Or (value And Mask(count))
        Report("XWB_WriteDO {0}: DO=0x{1:X}", count, doRegister)
    End Sub

    Public Shared Sub XWB_WriteDOBit(ByVal count As Integer, ByVal bit As Integer, ByVal value As Integer)
        If value = 1 Then
            doRegister = doRegister Or (1UI << bit)
        Else
            doRegister = doRegister And Not (1UI << bit)
        End If
        Report("XWB_WriteDOBit {0} bit {1} = {2}: DO=0x{3:X}", count, bit, value, doRegister)
    End Sub

    Public Shared Sub XWB_ReadDO(ByVal count As Integer, ByRef value As UInteger)
        value = doRegister And Mask(count)
        Report("XWB_ReadDO {0}: 0x{1:X}", count, value)
    End Sub

    Public Shared Sub XWB_ReadDI(ByVal count As Integer, ByRef value As UInteger)
        Dim lines As String = Environment.GetEnvironmentVariable("XWB_DI")
        value = If(String.IsNullOrEmpty(lines), 0UI, Convert.ToUInt32(lines, 16)) And Mask(count)
        Report("XWB_ReadDI {0}: 0x{1:X}", count, value)
    End Sub
#End Region

#Region "GPIO"
    Public Shared Sub setGPIOOutput(ByVal pin As Integer, ByVal level As Integer)
        GetPin(pin).Direction = "output"
        GetPin(pin).Level = level
        Report("setGPIOOutput {0}: {1}", pin, GetPin(pin))
    End Sub

    Public Shared Sub setGPIOInput(ByVal pin As Integer)
        GetPin(pin).Direction = "input"
        Report("setGPIOInput {0}: {1}", pin, GetPin(pin))
    End Sub

    Public Shared Sub Set_GPIO_Pin_Status(ByVal pin As Integer, ByVal level As Integer)
        GetPin(pin).Level = level
        Report("Set_GPIO_Pin_Status {0}: {1}", pin, GetPin(pin))
    End Sub

    Public Shared Sub setGPIOAltFunc(ByVal pin As Integer, ByVal altFunction As Integer, ByVal mode As Integer)
        GetPin(pin).AltFunction = altFunction
        GetPin(pin).Mode = mode
        Report("setGPIOAltFunc {0}: {1}", pin, GetPin(pin))
    End Sub

    Public Shared Sub setGPIO11_ClockOut(ByVal onOff As Integer)
        clockOut = onOff
        Report("setGPIO11_ClockOut: 48MHz {0}", If(clockOut = 1, "on", "off"))
    End Sub

    Public Shared Sub setGPIO_PWM(ByVal pwm As Short, ByVal frequency As Integer, ByVal duty As Short, ByVal onOff As Integer)
        pwms(pwm) = String.Format("{0} Hz, duty {1}, {2}", frequency, duty, If(onOff = 1, "on", "off"))
        Report("setGPIO_PWM {0}: {1}", pwm, pwms(pwm))
    End Sub
#End Region

End Class
