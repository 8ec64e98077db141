namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <param name="ptrIndex">_DDSlideEvents（LinkError 事件）中的参数。</param>
    /// <param name="linkerr">_DDSlideEvents（LinkError 事件）中的参数。</param>
    [ComVisible(false)]
    public delegate void _DDSlideEvents_LinkErrorEventHandler(short ptrIndex, short linkerr);
}
