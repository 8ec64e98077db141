/*
 * Holds the argument objects for the key, mouse and link events of the chart and graph controls.
 * Each class only copies its constructor arguments into public fields with no checks, so any
 * value, including negative codes or coordinates, reaches handlers unchanged, and handlers may
 * overwrite any field. Five families (Chart, IntenChart, XYGraph, Graph and IntenGraph) repeat the
 * same key and mouse shapes as separate types. Only the Chart family has link classes. These types
 * live in AxDBGRAPHLib and are distinct from the like-shaped classes in AxADUILib.
 */
namespace AxDBGRAPHLib
{
    // Event-argument classes the delegates in AxADGRAPHLib.cs name, one per event of each graph family.
    // Key and mouse events carry the stock arguments; the chart's link events carry the plot index,
    // as the link events of the other wrappers carry their pointer index.

    public class _DDChartEvents_KeyUpEvent
    {
        /// <summary>
        /// keyCode and shift are both short and are stored in constructor order; a call with them
        /// swapped compiles and misleads handlers.
        /// </summary>
        public short keyCode;
        public short shift;

        public _DDChartEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// keyAscii holds a key press as a short; a handler may replace it, for example 97 with 65, in
    /// this object.
    /// </summary>
    public class _DDChartEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DDChartEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    /// <summary>
    /// Has the same fields as the key-up class, but it is a different type, so a key-up handler
    /// cannot receive it.
    /// </summary>
    public class _DDChartEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DDChartEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// LinkClose carries only ptrIndex, LinkError adds linkerr, and LinkOpen adds cancel, each
    /// placed after ptrIndex.
    /// </summary>
    public class _DDChartEvents_LinkCloseEvent
    {
        public short ptrIndex;

        public _DDChartEvents_LinkCloseEvent(short ptrIndex)
        {
            this.ptrIndex = ptrIndex;
        }
    }

    /// <summary>
    /// ptrIndex and linkerr share the short type, so their order in the constructor call is the
    /// only thing that tells them apart.
    /// </summary>
    public class _DDChartEvents_LinkErrorEvent
    {
        public short ptrIndex;
        public short linkerr;

        public _DDChartEvents_LinkErrorEvent(short ptrIndex, short linkerr)
        {
            this.ptrIndex = ptrIndex;
            this.linkerr = linkerr;
        }
    }

    /// <summary>
    /// cancel is a plain writable field; a handler setting it changes only this object until the
    /// raising code reads it back.
    /// </summary>
    public class _DDChartEvents_LinkOpenEvent
    {
        public short ptrIndex;
        public short cancel;

        public _DDChartEvents_LinkOpenEvent(short ptrIndex, short cancel)
        {
            this.ptrIndex = ptrIndex;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// button and shift are short while x and y are int; all four are stored as received.
    /// </summary>
    public class _DDChartEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDChartEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Has the same fields as the mouse-up class, as a separate type for the mouse-down handler.
    /// </summary>
    public class _DDChartEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDChartEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDChartEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDChartEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// IntenChart's key classes match Chart's field for field, but a handler typed for one family
    /// cannot take the other's objects.
    /// </summary>
    public class _DDIntenChartEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DDIntenChartEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _DDIntenChartEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DDIntenChartEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _DDIntenChartEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DDIntenChartEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// The IntenChart mouse classes store button, shift, x and y in the same order as the Chart
    /// ones.
    /// </summary>
    public class _DDIntenChartEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDIntenChartEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDIntenChartEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDIntenChartEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDIntenChartEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDIntenChartEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// The XYGraph key classes repeat the Chart key shapes; the family has no link or change
    /// classes here.
    /// </summary>
    public class _DDXYGraphEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DDXYGraphEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _DDXYGraphEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DDXYGraphEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _DDXYGraphEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DDXYGraphEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// x and y are int, wider than the short button and shift fields; negative values are kept as
    /// they are.
    /// </summary>
    public class _DDXYGraphEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDXYGraphEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDXYGraphEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDXYGraphEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDXYGraphEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDXYGraphEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// The Graph family has the same three key classes as the others, keyCode before shift.
    /// </summary>
    public class _DDGraphEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DDGraphEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _DDGraphEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DDGraphEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _DDGraphEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DDGraphEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    /// <summary>
    /// The Graph mouse classes store the values passed to their constructors without any
    /// conversion.
    /// </summary>
    public class _DDGraphEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDGraphEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDGraphEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDGraphEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDGraphEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDGraphEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// The IntenGraph key classes complete the set; like the others, they add no behaviour beyond
    /// storing fields.
    /// </summary>
    public class _DDIntenGraphEvents_KeyUpEvent
    {
        public short keyCode;
        public short shift;

        public _DDIntenGraphEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _DDIntenGraphEvents_KeyPressEvent
    {
        public short keyAscii;

        public _DDIntenGraphEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _DDIntenGraphEvents_KeyDownEvent
    {
        public short keyCode;
        public short shift;

        public _DDIntenGraphEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _DDIntenGraphEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDIntenGraphEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _DDIntenGraphEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDIntenGraphEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// The last IntenGraph mouse class, matching the shape of every other mouse class in this
    /// namespace.
    /// </summary>
    public class _DDIntenGraphEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DDIntenGraphEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
}
