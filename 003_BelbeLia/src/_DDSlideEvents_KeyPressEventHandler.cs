namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <param name="KeyAscii">_DDSlideEvents（KeyPress 事件）中的参数。</param>
    [ComVisible(false)]
    public delegate void _DDSlideEvents_KeyPressEventHandler(ref short KeyAscii);
}
