using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;
using XW107_demo;

namespace XW107demo.Tests
{
    /// <summary>
    /// Drives 009's Form1 as a user would: shown so Load runs, controls found by name, boxes
    /// checked through CheckState (on Mono only that raises CheckStateChanged), message boxes
    /// answered.
    /// </summary>
    public class Form1Tests
    {
        static Form1 Open()
        {
            var form = new Form1();
            form.Show();
            return form;
        }

        static T Find<T>(Form form, string name) where T : Control
        {
            // Find searches nested containers too; it throws if no control has this name, and the
            // cast throws if the control is of another type.
            return (T)form.Controls.Find(name, true)[0];
        }

        /// <summary>Clicks Write DO; returns the text of the message box it showed, or null.</summary>
        static string WriteDo(Form form, string value)
        {
            string message = null;
            Find<TextBox>(form, "txtBDoValue").Text = value;
            // PerformClick does not return while the message box is open, so this timer closes the
            // box from its tick, which runs on the UI thread during the box's modal loop; if no
            // box appears, message stays null.
            using (var closer = new Timer { Interval = 50 })
            {
                closer.Tick += (s, e) =>
                {
                    // The first modal open form is taken to be the message box.
                    var box = Application.OpenForms.OfType<Form>().FirstOrDefault(f => f.Modal);
                    if (box == null) return;
                    // The text is read from the box's non-public msgbox_text field, so this
                    // depends on the runtime's message box form having that field.
                    message = (string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
                    box.Close();
                };
                closer.Start();
                Find<Button>(form, "btnWriteDO").PerformClick();
            }
            return message;
        }

        [Fact]
        public void StartInitialisesTheBoardAndShowsTheReadback()
        {
            // Writing 0x3C and then disposing that form shows that opening a new form starts the
            // board again with DO cleared.
            using (var earlier = Open())
                WriteDo(earlier, "0x3C");
            using (var form = Open())
            {
                Assert.Equal("DO Readback=0x0,DI=0x0", Find<TextBox>(form, "textBox1").Text);
                Find<CheckBox>(form, "checkBox0").CheckState = CheckState.Checked;
                // Checking channel 0 sets bit 0, and the readback prints it as 1, in hex without a
                // prefix.
                Assert.StartsWith("DO Readback=1,", Find<TextBox>(form, "textBox1").Text);
            }
        }

        [Fact]
        public void WriteDoWritesBelow256RefusesTheRestAndReadsBackDoAndDi()
        {
            // The XWB_DI variable supplies the DI value for the readback, so it is set before
            // Open.
            Environment.SetEnvironmentVariable("XWB_DI", "0x0F");
            using (var form = Open())
            {
                var readback = Find<TextBox>(form, "textBox1");
                Assert.Null(WriteDo(form, "0x55"));
                Assert.Equal("DO Readback=55,DI=F", readback.Text);

                // With Reverse on, A0 is accepted as hex without 0x and DO still reads back as A0,
                // but DI 0x0F is shown inverted over 8 bits as F0.
                Find<CheckBox>(form, "ckbReverse").Checked = true;
                Assert.Null(WriteDo(form, "A0"));
                Assert.Equal("DO Readback=A0,DI=F0", readback.Text);

                // Clearing the readback shows that a refused write still refreshes it, with DO
                // left at A0.
                readback.Text = "";
                // 0x100 is 256, one past eight bits, so the value box is set to 0xFF and nothing
                // is written.
                Assert.Equal("The XW107 only have 8 DO.", WriteDo(form, "100"));
                Assert.Equal("0xFF", Find<TextBox>(form, "txtBDoValue").Text);
                Assert.Equal("DO Readback=A0,DI=F0", readback.Text);

                readback.Text = "";
                // "0x" has no digits and fails to parse.
                Assert.Equal("Error Value", WriteDo(form, "0x"));
                Assert.Equal("DO Readback=A0,DI=F0", readback.Text);
            }
        }

        [Fact]
        public void DoSingleChannelSetsAndClearsItsBit()
        {
            Environment.SetEnvironmentVariable("XWB_DI", "5");
            using (var form = Open())
            {
                var ch7 = Find<CheckBox>(form, "checkBox7");
                // Channel 7 is bit 7, which is 0x80.
                ch7.CheckState = CheckState.Checked;
                Assert.Equal("DO Readback=80,DI=5", Find<TextBox>(form, "textBox1").Text);
                ch7.CheckState = CheckState.Unchecked;
                Assert.Equal("DO Readback=0,DI=5", Find<TextBox>(form, "textBox1").Text);
            }
        }
    }
}
