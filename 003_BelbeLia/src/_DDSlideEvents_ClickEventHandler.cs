/*
 * Delegate matching the parameterless Click event, hidden from COM.
 */
namespace BelbeLia
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DDSlideEvents_ClickEventHandler();
}
