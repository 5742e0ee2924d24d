Imports Xunit
Imports XW304_Demo

Public Class XW304DemoTests

    <Fact>
    Public Sub StartSelectsChannel0AndSetsAoTo0V()
        ' This form writes 1.5 V to AO. AO comes back on AI channel 0, so the new form reads "0"
        ' there only if its start writes AO back to 0 V.
        Using earlier = Open(Of Form1)()
            WriteAo(earlier, "1.5")
        End Using
        Using form = Open(Of Form1)()
            Assert.Equal(0, Find(Of ComboBox)(form, "comboBoxAiCh").SelectedIndex)
            Assert.Equal("0", ReadAi(form, 0))
        End Using
    End Sub

    <Fact>
    Public Sub WriteDoWritesBelow16RefusesTheRestAndReadsBackAlways()
        Using form = Open(Of Form1)()
            Dim value = Find(Of TextBox)(form, "txtBDoValue")
            Dim readback = Find(Of TextBox)(form, "textBox1")
            ' The XW304 allows 4 DO bits. 0x10 is 16, one past 0xF, so it is refused, the box gets
            ' 0xF and DO keeps A. "0xG" is not hex and gets "Error Value".
            value.Text = "0xA"
            Assert.Null(ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("DO Readback=A", readback.Text)

            value.Text = "10"
            readback.Text = ""
            Assert.Equal("The XW304 only have 4 DO.", ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("0xF", value.Text)
            Assert.Equal("DO Readback=A", readback.Text)

            value.Text = "0xG"
            readback.Text = ""
            Assert.Equal("Error Value", ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("DO Readback=A", readback.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoSingleChannelSetsAndClearsItsBit()
        Using form = Open(Of Form1)()
            Find(Of TextBox)(form, "txtBDoValue").Text = "0"
            Click(form, "btnWriteDO")
            Check(form, "checkBox3")
            Assert.Equal("DO Readback=8", Find(Of TextBox)(form, "textBox1").Text)
            Check(form, "checkBox0")
            Assert.Equal("DO Readback=9", Find(Of TextBox)(form, "textBox1").Text)
            Check(form, "checkBox3", False)
            Assert.Equal("DO Readback=1", Find(Of TextBox)(form, "textBox1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadDiShowsFourBitsFlippedWhenReversed()
        ' 3 is 0011 in four bits; reversed it is 1100, shown as C.
        Environment.SetEnvironmentVariable("XWB_DI", "3")
        Using form = Open(Of Form1)()
            Assert.Equal("DI Readback=3", ReadDi(form))
            Check(form, "checkBox4")
            Assert.Equal("DI Readback=C", ReadDi(form))
        End Using
    End Sub

    <Fact>
    Public Sub ReadAiReadsTheChannelChosen()
        ' The test expects channel n to read the n-th entry, counted from 0, of the comma list:
        ' channel 5 gives 2.75 and channel 1 gives 0.5.
        Environment.SetEnvironmentVariable("XW_AI", "0,0.5,1,1.5,2,2.75")
        Using form = Open(Of Form1)()
            Assert.Equal("2.75", ReadAi(form, 5))
            Assert.Equal("0.5", ReadAi(form, 1))
        End Using
    End Sub

    <Fact>
    Public Sub WriteAoComesBackOnAi0()
        Using form = Open(Of Form1)()
            WriteAo(form, "3.25")
            Assert.Equal("3.25", ReadAi(form, 0))
            ' An empty value is refused with "Error Value", and AI0 still reads 3.25, so a refused
            ' write leaves AO as it was.
            Assert.Equal("Error Value", WriteAo(form, ""))
            Assert.Equal("3.25", ReadAi(form, 0))
        End Using
    End Sub
End Class
