Imports Xunit
Imports GPIO

Public Class GPIOTests

    ''' <summary>
    ''' Clicks the button while ErrorOutput captures standard error, so the returned text holds only
    ''' the reports from this click and not those from Load or earlier clicks.
    ''' </summary>
    Private Shared Function ClickAndRead(ByVal form As Form, ByVal button As String) As String
        Return ErrorOutput(Sub() Click(form, button))
    End Function

    <Fact>
    Public Sub StartPreselectsTheFourCombos()
        Using form = Open(Of Form1)()
            Assert.Equal("GPIO_VB_demo", form.Text)
            Assert.Equal("11", Find(Of ComboBox)(form, "cmbGPIOPin").Text)
            Assert.Equal("0", Find(Of ComboBox)(form, "cmbFunction").Text)
            Assert.Equal("0:Output", Find(Of ComboBox)(form, "cmbIOMode").Text)
            Assert.Equal("16", Find(Of ComboBox)(form, "cmbPWM").Text)
        End Using
    End Sub

    <Fact>
    Public Sub PinDirectionFollowsTheSelectedPin()
        Using form = Open(Of Form1)()
            ' The assertions expect the fifth entry of the pin list to be pin 86, and btnOutput to
            ' make it an output at level 1.
            Find(Of ComboBox)(form, "cmbGPIOPin").SelectedIndex = 4
            Assert.Contains("setGPIOOutput 86: output, level 1", ClickAndRead(form, "btnOutput"))
            Assert.Contains("setGPIOInput 86: input", ClickAndRead(form, "btnInput"))
        End Using
    End Sub

    <Fact>
    Public Sub PinLevelFollowsTheSelectedPin()
        Using form = Open(Of Form1)()
            Find(Of ComboBox)(form, "cmbGPIOPin").SelectedIndex = 7
            Assert.Matches("Set_GPIO_Pin_Status 118: \w+, level 1,", ClickAndRead(form, "btnHigh"))
            Assert.Matches("Set_GPIO_Pin_Status 118: \w+, level 0,", ClickAndRead(form, "btnLow"))
        End Using
    End Sub

    <Fact>
    Public Sub AlternateFunctionPassesTheFunctionAndModeIndexes()
        Using form = Open(Of Form1)()
            Find(Of ComboBox)(form, "cmbGPIOPin").SelectedIndex = 1
            Find(Of ComboBox)(form, "cmbFunction").SelectedIndex = 2
            Find(Of ComboBox)(form, "cmbIOMode").SelectedIndex = 1
            Assert.Matches("setGPIOAltFunc 16: .*, function 2, mode 1", ClickAndRead(form, "btnSetAlternateFun"))
        End Using
    End Sub

    <Fact>
    Public Sub ClockOutTurnsOnAndOff()
        Using form = Open(Of Form1)()
            Assert.Contains("setGPIO11_ClockOut: 48MHz on", ClickAndRead(form, "button6"))
            Assert.Contains("setGPIO11_ClockOut: 48MHz off", ClickAndRead(form, "button7"))
        End Using
    End Sub

    <Fact>
    Public Sub PwmOnAndOffStartAndStopItAndClearEachOther()
        Using form = Open(Of Form1)()
            Find(Of ComboBox)(form, "cmbPWM").SelectedIndex = 1
            Find(Of TextBox)(form, "txbFrequency").Text = "2000"
            Find(Of TextBox)(form, "txbDuty").Text = "30"
            ' checkBox2 (off) is checked before capture starts, so the next step can show that
            ' turning PWM 17 on clears it.
            Check(form, "checkBox2")

            Assert.Contains("setGPIO_PWM 17: 2000 Hz, duty 30, on", ErrorOutput(Sub() Check(form, "checkBox1")))
            Assert.False(Find(Of CheckBox)(form, "checkBox2").Checked)
            Assert.Contains("setGPIO_PWM 17: 2000 Hz, duty 30, off", ErrorOutput(Sub() Check(form, "checkBox2")))
            Assert.False(Find(Of CheckBox)(form, "checkBox1").Checked)

            Find(Of TextBox)(form, "txbFrequency").Text = "40000"
            Assert.Contains("setGPIO_PWM 17: 40000 Hz, duty 30, on", ErrorOutput(Sub() Check(form, "checkBox1")))
            ' With no frequency the form is expected to show "Error Value", refuse the off box and
            ' leave PWM on checked. Answer wraps Check because the trigger is a CheckState change,
            ' not a button click.
            Find(Of TextBox)(form, "txbFrequency").Text = ""
            Assert.Equal("Error Value", Answer(Sub() Check(form, "checkBox2")))
            Assert.False(Find(Of CheckBox)(form, "checkBox2").Checked)
            Assert.True(Find(Of CheckBox)(form, "checkBox1").Checked)
        End Using
    End Sub
End Class
