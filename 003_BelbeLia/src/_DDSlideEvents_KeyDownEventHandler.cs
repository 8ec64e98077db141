namespace BelbeLia
{
    using System.Runtime.InteropServices;

    /// <param name="KeyCode">_DDSlideEvents（KeyDown 事件）中的参数。</param>
    /// <param name="Shift">_DDSlideEvents（KeyDown 事件）中的参数。</param>
    [ComVisible(false)]
    public delegate void _DDSlideEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
}
