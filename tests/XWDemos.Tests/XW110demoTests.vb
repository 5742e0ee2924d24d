Imports Xunit
Imports XW110_demo

Public Class XW110demoTests

    <Fact>
    Public Sub StartOpensTheWindow()
        Using form = Open(Of Form1)()
            Assert.True(form.Visible)
            Assert.Equal("XW110_demo_VB", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadDiShowsTheLinesAndFlipsTheLow16WhenReversed()
        Environment.SetEnvironmentVariable("XWB_DI", "0x00F0")
        Using form = Open(Of Form1)()
            Click(form, "btnReadDI")
            Assert.Equal("DI Readback=F0", Find(Of TextBox)(form, "textBox1").Text)

            Find(Of CheckBox)(form, "ckbReverse").Checked = True
            Click(form, "btnReadDI")
            ' With reverse on, the low 16 bits flip: 0x00F0 Xor 0xFFFF gives FF0F.
            Assert.Equal("DI Readback=FF0F", Find(Of TextBox)(form, "textBox1").Text)
        End Using
    End Sub
End Class
