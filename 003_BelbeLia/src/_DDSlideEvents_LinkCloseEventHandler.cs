namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <param name="ptrIndex">_DDSlideEvents（LinkClose 事件）中的参数。</param>
    [ComVisible(false)]
    public delegate void _DDSlideEvents_LinkCloseEventHandler(short ptrIndex);
}
