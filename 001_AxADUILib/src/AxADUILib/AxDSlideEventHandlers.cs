/*
 * Declares seven event-handler delegate types, each taking the raising object and an argument
 * object whose type is named after the same event.
 */
namespace AxADUILib {
    using System.Windows.Forms;
    
    
    /// <summary>
    /// The four link handlers share one signature and differ only in the argument type.
    /// </summary>
    public delegate void _DDSlideEvents_LinkCloseEventHandler(object sender, _DDSlideEvents_LinkCloseEvent e);
    public delegate void _DDSlideEvents_LinkErrorEventHandler(object sender, _DDSlideEvents_LinkErrorEvent e);
    public delegate void _DDSlideEvents_LinkNotifyEventHandler(object sender, _DDSlideEvents_LinkNotifyEvent e);
    public delegate void _DDSlideEvents_LinkOpenEventHandler(object sender, _DDSlideEvents_LinkOpenEvent e);
    /// <summary>
    /// The three mouse handlers use the same signature.
    /// </summary>
    public delegate void _DDSlideEvents_MouseDownEventHandler(object sender, _DDSlideEvents_MouseDownEvent e);
    public delegate void _DDSlideEvents_MouseMoveEventHandler(object sender, _DDSlideEvents_MouseMoveEvent e);
    public delegate void _DDSlideEvents_MouseUpEventHandler(object sender, _DDSlideEvents_MouseUpEvent e);

}
