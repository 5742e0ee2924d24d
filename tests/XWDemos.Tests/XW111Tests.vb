Imports Xunit
Imports XW111

Public Class XW111Tests

    <Fact>
    Public Sub StartInitialisesTheBoardAndShowsTheReadback()
        Using earlier = Open(Of Form1)()
            Check(earlier, "checkBox5")
        End Using
        Using form = Open(Of Form1)()
            Assert.Equal("DO Readback=0x0", Find(Of TextBox)(form, "textBox1").Text)
            Check(form, "checkBox0")
            Assert.Equal("DO Readback=1", Find(Of TextBox)(form, "textBox1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub WriteDoWritesBelow65536RefusesTheRestAndReadsBackAlways()
        Using form = Open(Of Form1)()
            Dim value = Find(Of TextBox)(form, "txtBDoValue")
            Dim readback = Find(Of TextBox)(form, "textBox1")
            ' The readback box is cleared before each refused write below, so matching text proves
            ' the form read DO back even though it rejected the value.
            value.Text = "0x55"
            Assert.Null(ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("DO Readback=55", readback.Text)

            value.Text = "FFFF"
            Click(form, "btnWriteDO")
            Assert.Equal("DO Readback=FFFF", readback.Text)

            ' 0x10000 is 65536, one past 16 bits. The form is expected to put 0xFFFF, the largest
            ' allowed value, in the box and leave DO at FFFF.
            value.Text = "10000"
            readback.Text = ""
            Assert.Equal("The XW111 only have 16 DO.", ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("0xFFFF", value.Text)
            Assert.Equal("DO Readback=FFFF", readback.Text)

            ' "ch1" is not hex, so the form shows "Error Value" and DO stays at FFFF.
            value.Text = "ch1"
            readback.Text = ""
            Assert.Equal("Error Value", ClickAndAnswer(form, "btnWriteDO"))
            Assert.Equal("DO Readback=FFFF", readback.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DoSingleChannelDrivesTheBitOfItsCaption()
        Using form = Open(Of Form1)()
            Check(form, "checkBox3")
            Assert.Equal("DO Readback=8", Find(Of TextBox)(form, "textBox1").Text)
            ' Bit 9 is 0x200. With bit 3 (0x8) already set, DO reads 0x208, and clearing bit 3
            ' leaves 0x200.
            Assert.Equal("ch9", Find(Of CheckBox)(form, "checkBox9").Text)
            Check(form, "checkBox9")
            Assert.Equal("DO Readback=208", Find(Of TextBox)(form, "textBox1").Text)
            Check(form, "checkBox3", False)
            Assert.Equal("DO Readback=200", Find(Of TextBox)(form, "textBox1").Text)
        End Using
    End Sub
End Class
