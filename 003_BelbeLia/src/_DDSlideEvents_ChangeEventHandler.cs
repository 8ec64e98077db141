namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <param name="PointerNo">_DDSlideEvents（Change 事件）中的参数。</param>
    /// <param name="Value">_DDSlideEvents（Change 事件）中的参数。</param>
    [ComVisible(false)]
    public delegate void _DDSlideEvents_ChangeEventHandler(short PointerNo, [MarshalAs(UnmanagedType.Struct)] object Value);
}
