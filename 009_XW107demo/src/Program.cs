using System;
using System.Windows.Forms;

namespace XW107_demo
{
    /// <summary>
    /// Starts the application; Form1 runs the message loop until it closes.
    /// </summary>
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [MTAThread]
        static void Main()
        {
            Application.Run(new Form1());
        }
    }
}
