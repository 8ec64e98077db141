/*
 * Declares the IDispatch event interface through which a COM slide control reports events to .NET,
 * with each method bound to a DISPID. Calls arrive by DISPID through IDispatch, so the DispId
 * values decide which method runs, not the method names or their order. Methods with standard
 * negative DISPIDs carry the stock input and ready-state events. DISPIDs 1 to 5 carry the
 * control's own value and link events. The per-event delegate types in the namespace repeat these
 * signatures.
 */
namespace BelbeLia
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security;

    /// <summary>
    ///DispInterface _DDSlideEvents
    /// </summary>
    [ComImport]
    [TypeLibType(4096)]
    [Guid("112E500D-79CE-11D5-BB68-0060976FED15")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DDSlideEvents
    {
        
        /// <summary>
        /// -600 is the standard OLE DISPID for Click, and changing it would stop the event from
        /// reaching this method.
        /// </summary>
        [DispId(-600)]
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void Click();
        
        /// <summary>
        /// KeyCode is passed by reference, so a value a handler writes goes back to the sender.
        /// </summary>
        [DispId(-602)]
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void KeyDown(ref short KeyCode, short Shift);
        
        [DispId(-603)]
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void KeyPress(ref short KeyAscii);
        
        [DispId(-604)]
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void KeyUp(ref short KeyCode, short Shift);
        
        /// <summary>
        /// x and y are plain ints, but the type library aliases them to pixel coordinate types.
        /// </summary>
        [DispId(-605)]
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(-606)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        [PreserveSig]
        [DispId(-607)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);

        /// <summary>
        /// -609 is the standard DISPID for ReadyStateChange.
        /// </summary>
        [DispId(-609)]
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void ReadyStateChange();

        
        /// <summary>
        /// Value is marshaled as a VARIANT, so it can carry any automation type.
        /// </summary>
        [PreserveSig]
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Change(short PointerNo, [MarshalAs(UnmanagedType.Struct)] object Value);
        
        [DispId(2)]
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LinkClose(short ptrIndex);
        
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        [DispId(3)]
        void LinkError(short ptrIndex, short linkerr);
        
        [PreserveSig]
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LinkNotify(short ptrIndex);
        
        [PreserveSig]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void LinkOpen(short ptrIndex, short Cancel);
    }
}
