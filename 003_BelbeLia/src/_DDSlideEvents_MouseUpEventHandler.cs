namespace BelbeLia
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;

    /// <param name="Button">_DDSlideEvents（MouseUp 事件）中的参数。</param>
    /// <param name="Shift">_DDSlideEvents（MouseUp 事件）中的参数。</param>
    /// <param name="x">_DDSlideEvents（MouseUp 事件）中的参数。</param>
    /// <param name="y">_DDSlideEvents（MouseUp 事件）中的参数。</param>
    [ComVisible(false)]
    public delegate void _DDSlideEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
}
