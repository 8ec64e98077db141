/*
 * Declares the handler signatures for keyboard, mouse and link events across five chart and graph
 * event groups; no behavior lives here. Every delegate takes the sender as object plus an argument
 * object whose type belongs to both the event and the group. Because of that, a handler written
 * for one group's event cannot be attached to another group's event, even when the event names
 * match. The first group has nine delegates and each of the other four has six key and mouse ones,
 * 33 in all.
 */
namespace AxDBGRAPHLib
{
    /// <summary>
    /// Each group has up, press and down key handlers. The argument class carries the event's data,
    /// and since sender is typed object, a handler must cast it to reach the object that raised the
    /// event.
    /// </summary>
    public delegate void _DDChartEvents_KeyUpEventHandler(object sender, _DDChartEvents_KeyUpEvent e);
    public delegate void _DDChartEvents_KeyPressEventHandler(object sender, _DDChartEvents_KeyPressEvent e);
    public delegate void _DDChartEvents_KeyDownEventHandler(object sender, _DDChartEvents_KeyDownEvent e);
    /// <summary>
    /// Link open, error and close handlers exist only for this first group; the other four groups
    /// declare no link delegates.
    /// </summary>
    public delegate void _DDChartEvents_LinkCloseEventHandler(object sender, _DDChartEvents_LinkCloseEvent e);
    public delegate void _DDChartEvents_LinkErrorEventHandler(object sender, _DDChartEvents_LinkErrorEvent e);
    public delegate void _DDChartEvents_LinkOpenEventHandler(object sender, _DDChartEvents_LinkOpenEvent e);
    /// <summary>
    /// Mouse handlers follow the same up, down, move pattern in every group.
    /// </summary>
    public delegate void _DDChartEvents_MouseUpEventHandler(object sender, _DDChartEvents_MouseUpEvent e);
    public delegate void _DDChartEvents_MouseDownEventHandler(object sender, _DDChartEvents_MouseDownEvent e);
    public delegate void _DDChartEvents_MouseMoveEventHandler(object sender, _DDChartEvents_MouseMoveEvent e);
    /// <summary>
    /// This group repeats the first group's key and mouse shape with its own argument classes.
    /// </summary>
    public delegate void _DDIntenChartEvents_KeyUpEventHandler(object sender, _DDIntenChartEvents_KeyUpEvent e);
    public delegate void _DDIntenChartEvents_KeyPressEventHandler(object sender, _DDIntenChartEvents_KeyPressEvent e);
    public delegate void _DDIntenChartEvents_KeyDownEventHandler(object sender, _DDIntenChartEvents_KeyDownEvent e);
    public delegate void _DDIntenChartEvents_MouseUpEventHandler(object sender, _DDIntenChartEvents_MouseUpEvent e);
    public delegate void _DDIntenChartEvents_MouseDownEventHandler(object sender, _DDIntenChartEvents_MouseDownEvent e);


    public delegate void _DDIntenChartEvents_MouseMoveEventHandler(object sender, _DDIntenChartEvents_MouseMoveEvent e);
    /// <summary>
    /// These are the same six signatures again, yet a method matching
    /// _DDChartEvents_MouseMoveEventHandler can't be bound here because its parameter type differs.
    /// </summary>
    public delegate void _DDXYGraphEvents_KeyUpEventHandler(object sender, _DDXYGraphEvents_KeyUpEvent e);
    public delegate void _DDXYGraphEvents_KeyPressEventHandler(object sender, _DDXYGraphEvents_KeyPressEvent e);
    public delegate void _DDXYGraphEvents_KeyDownEventHandler(object sender, _DDXYGraphEvents_KeyDownEvent e);
    public delegate void _DDXYGraphEvents_MouseUpEventHandler(object sender, _DDXYGraphEvents_MouseUpEvent e);
    public delegate void _DDXYGraphEvents_MouseDownEventHandler(object sender, _DDXYGraphEvents_MouseDownEvent e);
    public delegate void _DDXYGraphEvents_MouseMoveEventHandler(object sender, _DDXYGraphEvents_MouseMoveEvent e);
    public delegate void _DDGraphEvents_KeyUpEventHandler(object sender, _DDGraphEvents_KeyUpEvent e);
    public delegate void _DDGraphEvents_KeyPressEventHandler(object sender, _DDGraphEvents_KeyPressEvent e);
    public delegate void _DDGraphEvents_KeyDownEventHandler(object sender, _DDGraphEvents_KeyDownEvent e);
    public delegate void _DDGraphEvents_MouseUpEventHandler(object sender, _DDGraphEvents_MouseUpEvent e);
    public delegate void _DDGraphEvents_MouseDownEventHandler(object sender, _DDGraphEvents_MouseDownEvent e);
    public delegate void _DDGraphEvents_MouseMoveEventHandler(object sender, _DDGraphEvents_MouseMoveEvent e);
    /// <summary>
    /// The last group closes the set with the same six key and mouse signatures.
    /// </summary>
    public delegate void _DDIntenGraphEvents_KeyUpEventHandler(object sender, _DDIntenGraphEvents_KeyUpEvent e);
    public delegate void _DDIntenGraphEvents_KeyPressEventHandler(object sender, _DDIntenGraphEvents_KeyPressEvent e);
    public delegate void _DDIntenGraphEvents_KeyDownEventHandler(object sender, _DDIntenGraphEvents_KeyDownEvent e);
    public delegate void _DDIntenGraphEvents_MouseUpEventHandler(object sender, _DDIntenGraphEvents_MouseUpEvent e);
    public delegate void _DDIntenGraphEvents_MouseDownEventHandler(object sender, _DDIntenGraphEvents_MouseDownEvent e);
    public delegate void _DDIntenGraphEvents_MouseMoveEventHandler(object sender, _DDIntenGraphEvents_MouseMoveEvent e);
}
