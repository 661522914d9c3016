/*
 * Wraps a raw window handle as IWin32Window so it can be passed where WinForms expects an owner
 * window; Win32Window builds one from a Form's Handle.
 */
using System;
using System.Windows.Forms;

namespace SOLRIFEN.Interface
{
    public class WindowWrapper : IWin32Window
    {

        public WindowWrapper(IntPtr windowHandle)
        {
            Handle = windowHandle;
        }

        public IntPtr Handle { get; private set; }
    }

    public static class WindowWrapperExtends
    {
        public static WindowWrapper Win32Window(this Form f)
        {
            return new WindowWrapper(f.Handle);
        }
    }
}
