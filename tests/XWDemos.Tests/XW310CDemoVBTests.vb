Imports Xunit
Imports XW310C_Demo_VB

Public Class XW310CDemoVBTests

    <Fact>
    Public Sub StartSetsBothAoTo0VAndShowsTheAiType()
        ' The earlier form writes 4.5 V on AO channel 1. The new form reads 0 on AI0 and AI1 only
        ' if its start sets both AO channels to 0 V.
        Using earlier = Open(Of Form1)()
            Find(Of ComboBox)(earlier, "comboBoxAoCh").SelectedIndex = 1
            WriteAo(earlier, "4.5")
        End Using
        ' XW_AI_DIFF is set before the form opens, so its start reports the differential type.
        ' Once cleared, the next form reports single-ended.
        Environment.SetEnvironmentVariable("XW_AI_DIFF", "1")
        Using form = Open(Of Form1)()
            Assert.Equal("Ai type is DIFFERENTIAL.", Find(Of Label)(form, "label8").Text)
            Assert.Equal(0, Find(Of ComboBox)(form, "comboBoxAoCh").SelectedIndex)
            Assert.Equal("0", ReadAi(form, 0))
            Assert.Equal("0", ReadAi(form, 1))
        End Using
        Environment.SetEnvironmentVariable("XW_AI_DIFF", Nothing)
        Using form = Open(Of Form1)()
            Assert.Equal("Ai type is SINGLE_ENDED.", Find(Of Label)(form, "label8").Text)
        End Using
    End Sub

    <Fact>
    Public Sub WriteDoWritesAndReadsBack()
        Using form = Open(Of Form1)()
            Find(Of TextBox)(form, "txtBDoValue").Text = "0x6"
            Click(form, "btnWriteDO")
            Assert.Equal("DO Readback=6", Find(Of TextBox)(form, "textBox1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoSingleChannelSetsAndClearsItsBit()
        Using form = Open(Of Form1)()
            Find(Of TextBox)(form, "txtBDoValue").Text = "0"
            Click(form, "btnWriteDO")
            ' Bit 0 gives 1, adding bit 2 (4) gives 5, and clearing bit 0 leaves 4.
            Check(form, "checkBox0")
            Assert.Equal("DO Readback=1", Find(Of TextBox)(form, "textBox1").Text)
            Check(form, "checkBox2")
            Assert.Equal("DO Readback=5", Find(Of TextBox)(form, "textBox1").Text)
            Check(form, "checkBox0", False)
            Assert.Equal("DO Readback=4", Find(Of TextBox)(form, "textBox1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadDiShowsThreeBitsFlippedWhenReversed()
        ' 6 is 110 in three bits; reversed it is 001, shown as 1.
        Environment.SetEnvironmentVariable("XWB_DI", "6")
        Using form = Open(Of Form1)()
            Assert.Equal("DI Readback=6", ReadDi(form))
            Check(form, "checkBox4")
            Assert.Equal("DI Readback=1", ReadDi(form))
        End Using
    End Sub

    <Fact>
    Public Sub ReadAiPullsAChannelAbove3BackTo3OnlyWhenDifferential()
        ' Single-ended, channel 6 reads its own 5.5. Once XW_AI_DIFF is set with the form already
        ' open, the same read is expected to move the combo to channel 3 and return 1.75. The
        ' setting therefore counts at read time, not only at start.
        Environment.SetEnvironmentVariable("XW_AI", "0,0,0,1.75,0,0,5.5")
        Try
            Using form = Open(Of Form1)()
                Assert.Equal("5.5", ReadAi(form, 6))
                Assert.Equal(6, Find(Of ComboBox)(form, "comboBoxAiCh").SelectedIndex)

                Environment.SetEnvironmentVariable("XW_AI_DIFF", "1")
                Assert.Equal("1.75", ReadAi(form, 6))
                Assert.Equal(3, Find(Of ComboBox)(form, "comboBoxAiCh").SelectedIndex)
            End Using
        Finally
            Environment.SetEnvironmentVariable("XW_AI_DIFF", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub WriteAoComesBackOnTheWiredAiChannel()
        Using form = Open(Of Form1)()
            ' AO channel 0 comes back on AI channel 0. "abc" is refused with "Error Value" and
            ' leaves 1.25 in place.
            Find(Of ComboBox)(form, "comboBoxAoCh").SelectedIndex = 0
            WriteAo(form, "1.25")
            Assert.Equal("1.25", ReadAi(form, 0))
            Assert.Equal("Error Value", WriteAo(form, "abc"))
            Assert.Equal("1.25", ReadAi(form, 0))
        End Using
    End Sub
End Class
