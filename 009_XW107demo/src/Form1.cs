/*
 * Drives a board's eight digital outputs from a small form and shows a readback after each change.
 * Form1_Load initialises the board with XWB_Init(0) before any handler can use it. The Write DO
 * button writes the whole output byte from a hex text box, and each of the eight check boxes sets
 * or clears one output bit. Every write path ends the same way: read the outputs back, pause, read
 * the inputs, optionally invert them with reverse, then print both values in hex to textBox1.
 * ckbReverse is read on each update rather than cached.
 */
using System;
using System.Windows.Forms;
using XWBoardNet;

namespace XW107_demo
{
    public partial class Form1 : Form
    {
        public Form1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Inverts the low eight bits of dwDI in place when "DI Reverse" is checked and leaves any
        /// higher bits alone, so 0x0F becomes 0xF0 and 0xFF becomes 0x00; unchecked, the value
        /// passes through unchanged.
        /// </summary>
        public void reverse(ref uint dwDI)
        {
            if (ckbReverse.Checked)
            {
                dwDI = dwDI ^ 0xFF;
            }
        }

        private void btnWriteDO_Click(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            try
            {
                // Base-16 parsing accepts a "0x" prefix, as in the default "0xFF"; only 0 to 255
                // is written, because the board has eight outputs.
                if (Convert.ToUInt32(txtBDoValue.Text, 16) < 256)
                    XWBoard.XWB_WriteDO(8, Convert.ToUInt32(txtBDoValue.Text, 16));
                else
                {
                    // Out-of-range input writes nothing.
                    MessageBox.Show("The XW107 only have 8 DO.");
                    // Resets the box to the largest accepted value.
                    txtBDoValue.Text = "0xFF";
                }
            }
            catch (Exception)
            {
                // Text that is not hex, or that overflows a uint, throws and lands here, and
                // nothing is written.
                MessageBox.Show("Error Value");
            }
            // Readback runs even after a rejected or failed write, so the display shows the
            // outputs as they currently stand.
            XWBoard.XWB_ReadDO(8, ref dwDo);
            // Pauses about one millisecond between the output readback and the input read.
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);//Read back Digital Input .

            // Only the inputs are inverted for display; the outputs are shown as read.
            reverse(ref dwDi);

            // ToString("X") gives uppercase hex with no prefix or padding, so 0x0A is shown as
            // "A".
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        /// <summary>
        /// Sets output bit 0 to 1 or 0 to match checkBox0 through the single-bit write, so the
        /// other outputs keep their values, then shows the same readback as the Write DO button.
        /// </summary>
        private void checkBox0_CheckStateChanged(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            if (checkBox0.Checked == true)
            {
                XWBoard.XWB_WriteDOBit(8, 0, 1);
            }
            else
            {
                XWBoard.XWB_WriteDOBit(8, 0, 0);
            }
            XWBoard.XWB_ReadDO(8, ref dwDo);
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);
            reverse(ref dwDi);
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        /// <summary>
        /// Same as the checkBox0 handler, for bit 1.
        /// </summary>
        private void checkBox1_CheckStateChanged(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            if (checkBox1.Checked == true)
            {
                XWBoard.XWB_WriteDOBit(8, 1, 1);
            }
            else
            {
                XWBoard.XWB_WriteDOBit(8, 1, 0);
            }
            XWBoard.XWB_ReadDO(8, ref dwDo);
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);
            reverse(ref dwDi);
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        /// <summary>
        /// Same pattern for bit 2.
        /// </summary>
        private void checkBox2_CheckStateChanged(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            if (checkBox2.Checked == true)
            {
                XWBoard.XWB_WriteDOBit(8, 2, 1);
            }
            else
            {
                XWBoard.XWB_WriteDOBit(8, 2, 0);
            }
            XWBoard.XWB_ReadDO(8, ref dwDo);
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);
            reverse(ref dwDi);
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        /// <summary>
        /// Same pattern for bit 3.
        /// </summary>
        private void checkBox3_CheckStateChanged(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            if (checkBox3.Checked == true)
            {
                XWBoard.XWB_WriteDOBit(8, 3, 1);
            }
            else
            {
                XWBoard.XWB_WriteDOBit(8, 3, 0);
            }
            XWBoard.XWB_ReadDO(8, ref dwDo);
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);
            reverse(ref dwDi);
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        /// <summary>
        /// Same pattern for bit 4.
        /// </summary>
        private void checkBox4_CheckStateChanged(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            if (checkBox4.Checked == true)
            {
                XWBoard.XWB_WriteDOBit(8, 4, 1);
            }
            else
            {
                XWBoard.XWB_WriteDOBit(8, 4, 0);
            }
            XWBoard.XWB_ReadDO(8, ref dwDo);
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);
            reverse(ref dwDi);
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        /// <summary>
        /// Same pattern for bit 5.
        /// </summary>
        private void checkBox5_CheckStateChanged(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            if (checkBox5.Checked == true)
            {
                XWBoard.XWB_WriteDOBit(8, 5, 1);
            }
            else
            {
                XWBoard.XWB_WriteDOBit(8, 5, 0);
            }
            XWBoard.XWB_ReadDO(8, ref dwDo);
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);
            reverse(ref dwDi);
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        /// <summary>
        /// Same pattern for bit 6.
        /// </summary>
        private void checkBox6_CheckStateChanged(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            if (checkBox6.Checked == true)
            {
                XWBoard.XWB_WriteDOBit(8, 6, 1);
            }
            else
            {
                XWBoard.XWB_WriteDOBit(8, 6, 0);
            }
            XWBoard.XWB_ReadDO(8, ref dwDo);
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);
            reverse(ref dwDi);
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        /// <summary>
        /// Same pattern for bit 7, the highest output bit.
        /// </summary>
        private void checkBox7_CheckStateChanged(object sender, EventArgs e)
        {
            uint dwDo = 0;
            uint dwDi = 0;
            if (checkBox7.Checked == true)
            {
                XWBoard.XWB_WriteDOBit(8, 7, 1);
            }
            else
            {
                XWBoard.XWB_WriteDOBit(8, 7, 0);
            }
            XWBoard.XWB_ReadDO(8, ref dwDo);
            System.Threading.Thread.Sleep(1);
            XWBoard.XWB_ReadDI(8, ref dwDi);
            reverse(ref dwDi);
            textBox1.Text = "DO Readback=" + dwDo.ToString("X") + ",DI=" + dwDi.ToString("X");
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            // Board setup must come before any write or read call from the handlers.
            XWBoardNet.XWBoard.XWB_Init(0);
            // Placeholder text until the first write performs a real readback.
            textBox1.Text = "DO Readback=0x0,DI=0x0";
        }
    }
}
