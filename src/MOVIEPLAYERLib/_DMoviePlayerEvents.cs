/*
 * Declares the managed side of a COM dispatch event interface for a movie player control, so .NET
 * code can receive its events. Each of the fourteen events has a delegate type, a method on the
 * _DMoviePlayerEvents dispinterface and a matching event on _DMoviePlayerEvents_Event. The control
 * raises an event by calling IDispatch::Invoke with a DispId. That call reaches the
 * _DMoviePlayerEvents method with the same DispId, and its arguments then go to the handlers of
 * the same-named event. Each delegate's parameter list must therefore stay in step with its
 * interface method.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MOVIEPLAYERLib {


    /// <summary>
    /// The delegates are hidden from COM with ComVisible(false), so they exist only for managed
    /// subscribers and appear in no exported type library.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_OnCompletedEventHandler();
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_ClickEventHandler();
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_DblClickEventHandler();
    /// <summary>
    /// Button and Shift follow the OLE stock mouse-event convention as bit masks: for example
    /// Button 1 is the left button, and Shift 3 means Shift plus Ctrl. The ComAliasName attributes
    /// mark x and y as pixel positions, although managed code sees them as plain ints.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_MouseMoveEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_MouseDownEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_MouseUpEventHandler(short Button, short Shift, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [System.Runtime.InteropServices.ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    /// <summary>
    /// strTime is declared as a BSTR, so it is converted to a managed string before handlers see
    /// it, and it arrives in the same call as the numeric position.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_OnPlayingEventHandler(double iCurrent, [MarshalAs(UnmanagedType.BStr)] string strTime);
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_MouseEnterEventHandler();
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_MouseLeaveEventHandler();
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_OnStreamingBufferedEventHandler(double iDownloadPercent);
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_OnStreamingErrorMsgEventHandler([MarshalAs(UnmanagedType.BStr)] string strMessage);
    /// <summary>
    /// The two values are positional, and swapping their order in either the delegate or the
    /// interface method would silently pass each value to the wrong parameter.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_OnStreamingStatusEventHandler(double iDownloadRate, double iAvailableData);
    /// <summary>
    /// The key-up and key-down delegates share one signature of two 16-bit values, passed through
    /// unchanged from the control.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_FullScreenKeyUpEventHandler(short iChar, short iFlags);
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void _DMoviePlayerEvents_FullScreenKeyDownEventHandler(short iChar, short iFlags);

    /// <summary>
    /// Being InterfaceIsIDispatch, calls are matched by DispId rather than by vtable slot.
    /// Reordering the methods is harmless, but changing a DispId breaks delivery of that event.
    /// </summary>
    [ComImport()]
    [Guid("18AA3404-79CB-4333-82CE-A9815E8115DB")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DMoviePlayerEvents {
        /// <summary>
        /// PreserveSig means no HRESULT is turned into a managed exception around these calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void OnCompleted();
        /// <summary>
        /// Negative DispIds -600, -601 and -605 to -607 are the standard OLE stock event ids for
        /// Click, DblClick, MouseDown, MouseMove and MouseUp. They must keep these exact values for
        /// the stock events to reach these methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-601)]
        void DblClick();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-600)]
        void Click();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-606)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-607)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        /// <summary>
        /// Ids 1 to 9 belong to this control's own events and must match its type library.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        void OnPlaying(double iCurrent, [MarshalAs(UnmanagedType.BStr)] string strTime);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        void MouseEnter();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void MouseLeave();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        void OnStreamingBuffered(double iDownloadPercent);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        void OnStreamingErrorMsg([MarshalAs(UnmanagedType.BStr)] string strMessage);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        void OnStreamingStatus(double iDownloadRate, double iAvailableData);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        void FullScreenKeyUp(short iChar, short iFlags);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        void FullScreenKeyDown(short iChar, short iFlags);
    }

    /// <summary>
    /// The managed events of _DMoviePlayerEvents. The runtime hands adding and removing a handler
    /// to _DMoviePlayerEvents_EventProvider, which connects a sink to the control.
    /// </summary>
    [ComEventInterface(typeof(_DMoviePlayerEvents), typeof(_DMoviePlayerEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ComVisible(false)]
    public interface _DMoviePlayerEvents_Event {
        /// <summary>
        /// Each event here uses the delegate with its name, and its name matches a method on
        /// _DMoviePlayerEvents.
        /// </summary>
        event _DMoviePlayerEvents_OnCompletedEventHandler OnCompleted;
        event _DMoviePlayerEvents_ClickEventHandler Click;
        event _DMoviePlayerEvents_DblClickEventHandler DblClick;
        event _DMoviePlayerEvents_MouseMoveEventHandler MouseMove;
        event _DMoviePlayerEvents_MouseDownEventHandler MouseDown;
        event _DMoviePlayerEvents_MouseUpEventHandler MouseUp;
        event _DMoviePlayerEvents_OnPlayingEventHandler OnPlaying;
        event _DMoviePlayerEvents_MouseEnterEventHandler MouseEnter;
        event _DMoviePlayerEvents_MouseLeaveEventHandler MouseLeave;
        event _DMoviePlayerEvents_OnStreamingBufferedEventHandler OnStreamingBuffered;
        event _DMoviePlayerEvents_OnStreamingErrorMsgEventHandler OnStreamingErrorMsg;
        event _DMoviePlayerEvents_OnStreamingStatusEventHandler OnStreamingStatus;
        event _DMoviePlayerEvents_FullScreenKeyUpEventHandler FullScreenKeyUp;
        /// <summary>
        /// Adding an event means adding a delegate, a dispinterface method with the control's
        /// DispId, and an event here, all with the same parameters.
        /// </summary>
        event _DMoviePlayerEvents_FullScreenKeyDownEventHandler FullScreenKeyDown;
    }
}
