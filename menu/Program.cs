/*
 * Entry point that runs Form1 on the Windows Forms message loop until it closes.
 */
using System;

namespace menu {
    internal static class Program {
        /// <summary>
        /// Windows Forms needs a single-threaded apartment for clipboard and common dialogs.
        /// </summary>
        [STAThread]
        private static void Main() {
            System.Windows.Forms.Application.Run(new Form1());
        }
    }
}
