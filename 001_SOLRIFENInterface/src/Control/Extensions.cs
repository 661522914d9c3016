/*
 * Adds an Open extension that posts two window messages to a DateTimePicker's handle, aimed 10
 * pixels in from its right edge and halfway down.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace SOLRIFEN.Interface.Control
{
    public static class Extensions
    {
        [DllImport("user32.dll", CharSet = CharSet.Auto)]
        private static extern int PostMessage(IntPtr hwnd, int wMsg, int wParam,
           int lParam);

        public static void Open(this DateTimePicker obj)
        {
            int x = obj.Width - 10;
            int y = obj.Height / 2;
            // Puts x in the low 16 bits and y in the high ones: a width of 120 and a height of 20
            // give 110 + 10 * 65536 = 655470.
            int coordinates = x + (y * 65536);
            PostMessage(obj.Handle, 0x201, 1, coordinates);
            PostMessage(obj.Handle, 0x202, 1, coordinates);
        }
    }
}
