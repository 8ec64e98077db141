/*
 * Delegate matching the parameterless ReadyStateChange event, hidden from COM callers.
 */
namespace BelbeLia
{
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void _DDSlideEvents_ReadyStateChangeEventHandler();
}
