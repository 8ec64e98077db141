namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <param name="ptrIndex">_DDSlideEvents（LinkOpen 事件）中的参数。</param>
    /// <param name="Cancel">_DDSlideEvents（LinkOpen 事件）中的参数。</param>
    [ComVisible(false)]
    public delegate void _DDSlideEvents_LinkOpenEventHandler(short ptrIndex, short Cancel);
}
