using System;
using System.Windows.Forms;

namespace SYBELIA
{
    /// <summary>Wraps the host window handle (ArcMap's hWnd) so a form can be shown owned by it.</summary>
    public class WindowWrapper : IWin32Window
    {
        private readonly IntPtr _hwnd;

        public WindowWrapper(IntPtr handle)
        {
            _hwnd = handle;
        }

        public IntPtr Handle => _hwnd;
    }
}
