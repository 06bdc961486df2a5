''' <summary>
''' An IWin32Window over a window handle, so a form can be shown owned by the ArcMap window
''' (Form.Show(owner)).
''' </summary>
Public Class Win32HWNDWrapper
    Implements System.Windows.Forms.IWin32Window

    Private _hwnd As IntPtr

    Public Sub New(ByVal handle As IntPtr)
        _hwnd = handle
    End Sub

    Public ReadOnly Property Handle() As IntPtr Implements System.Windows.Forms.IWin32Window.Handle
        Get
            Return _hwnd
        End Get
    End Property
End Class
