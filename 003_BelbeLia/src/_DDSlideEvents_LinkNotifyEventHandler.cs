namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <param name="ptrIndex">_DDSlideEvents（LinkNotify 事件）中的参数。</param>
    [ComVisible(false)]
    public delegate void _DDSlideEvents_LinkNotifyEventHandler(short ptrIndex);
}
