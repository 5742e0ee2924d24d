Imports Xunit
Imports XW310_Demo_VB

Public Class XW310DemoVBTests

    <Fact>
    Public Sub StartSelectsChannel0AndSetsBothAoTo0V()
        ' The earlier form writes 1.5 V on AO0 and 2.5 V on AO1. The new form reads 0 on both AI0
        ' and AI1 only if its start sets both AO channels to 0 V, and it opens with both combos at
        ' channel 0.
        Using earlier = Open(Of Form1)()
            Find(Of ComboBox)(earlier, "comboBoxAoCh").SelectedIndex = 0
            WriteAo(earlier, "1.5")
            Find(Of ComboBox)(earlier, "comboBoxAoCh").SelectedIndex = 1
            WriteAo(earlier, "2.5")
        End Using
        Using form = Open(Of Form1)()
            Assert.Equal(0, Find(Of ComboBox)(form, "comboBoxAiCh").SelectedIndex)
            Assert.Equal(0, Find(Of ComboBox)(form, "comboBoxAoCh").SelectedIndex)
            Assert.Equal("0", ReadAi(form, 0))
            Assert.Equal("0", ReadAi(form, 1))
        End Using
    End Sub

    <Fact>
    Public Sub DoSingleChannelSetsAndClearsItsBit()
        Using form = Open(Of Form1)()
            Find(Of TextBox)(form, "txtBDoValue").Text = "0"
            Click(form, "btnWriteDO")
            ' Bit 1 gives 2, adding bit 2 (4) gives 6, and clearing bit 1 leaves 4.
            Check(form, "checkBox1")
            Assert.Equal("DO Readback=2", Find(Of TextBox)(form, "textBox1").Text)
            Check(form, "checkBox2")
            Assert.Equal("DO Readback=6", Find(Of TextBox)(form, "textBox1").Text)
            Check(form, "checkBox1", False)
            Assert.Equal("DO Readback=4", Find(Of TextBox)(form, "textBox1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub WriteDoWritesBelow8RefusesTheRestAndReadsBackAlways()
        Using form = Open(Of Form1)()
            Dim value = Find(Of TextBox)(form, "txtBDoValue")
            Dim readback = Find(Of TextBox)(form, "textBox1")
            ' The form allows 3 DO bits. 8 is one past 0x7, so it is refused with the message
            ' shown, the box gets 0x7 and DO keeps 3. "xyz" is not hex and gets "Error Value".
            ' Clearing the readback before each refusal proves the form still read DO back.
            value.Text = "0x5"
            Assert.Null(ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("DO Readback=5", readback.Text)

            value.Text = "3"
            Click(form, "btnWriteDO")
            Assert.Equal("DO Readback=3", readback.Text)

            value.Text = "8"
            readback.Text = ""
            Assert.Equal("The XW310C only have 3 DO.", ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("0x7", value.Text)
            Assert.Equal("DO Readback=3", readback.Text)

            value.Text = "xyz"
            readback.Text = ""
            Assert.Equal("Error Value", ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("DO Readback=3", readback.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadDiShowsThreeBitsFlippedWhenReversed()
        ' 5 is 101 in three bits; reversed it is 010, shown as 2.
        Environment.SetEnvironmentVariable("XWB_DI", "5")
        Using form = Open(Of Form1)()
            Assert.Equal("DI Readback=5", ReadDi(form))
            Check(form, "checkBox4")
            Assert.Equal("DI Readback=2", ReadDi(form))
        End Using
    End Sub

    <Fact>
    Public Sub ReadAiPullsAChannelAbove3BackTo3()
        ' Channel 2 reads its own 1.25. Channel 6 is expected to move the combo to 3 and return
        ' channel 3's 3.5, and no XW_AI_DIFF is set here.
        Environment.SetEnvironmentVariable("XW_AI", "0,0,1.25,3.5,4,4.5,5.25,6")
        Using form = Open(Of Form1)()
            Assert.Equal("1.25", ReadAi(form, 2))
            Assert.Equal("3.5", ReadAi(form, 6))
            Assert.Equal(3, Find(Of ComboBox)(form, "comboBoxAiCh").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub WriteAoComesBackOnTheWiredAiChannel()
        Using form = Open(Of Form1)()
            ' AO1 comes back on AI1 while AI0 stays 0. An empty value is refused with "Error
            ' Value", and AI1 keeps 2.5.
            Find(Of ComboBox)(form, "comboBoxAoCh").SelectedIndex = 1
            WriteAo(form, "2.5")
            Assert.Equal("2.5", ReadAi(form, 1))
            Assert.Equal("0", ReadAi(form, 0))
            Assert.Equal("Error Value", WriteAo(form, ""))
            Assert.Equal("2.5", ReadAi(form, 1))
        End Using
    End Sub
End Class
