/*
 * Declares the COM interop surface of an ActiveX scrolling-text control. ScrollClass has only
 * extern members, and the runtime routes each one to the COM object through the dispatch interface
 * _DScroll by DispId. The Scroll coclass interface lets managed code create the object with new.
 * Event wiring runs through _DScrollEvents_Event, which names _DScrollEvents_EventProvider: the
 * provider keeps the COM object as a connection point container and, in Init, looks up a
 * connection point and prepares a list for sink helpers. The event interface declares no members,
 * so there are no events to subscribe to.
 */
namespace SCROLLLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Sink object for the event interface. Because _DScrollEvents is empty, it implements no
    /// methods, and ClassInterfaceType.None keeps the runtime from generating a class interface for
    /// it.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DScrollEvents_SinkHelper : _DScrollEvents
    {
        /// <summary>
        /// Has the type of the cookie that IConnectionPoint.Advise returns and Unadvise takes. The
        /// constructor sets it to 0.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only this assembly can create sink helpers.
        /// </summary>
        internal _DScrollEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
        }
    }

    internal sealed class _DScrollEvents_EventProvider : _DScrollEvents_Event, IDisposable
    {
        /// <summary>
        /// Stays null until Init runs, and Init then sets it to an empty list.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Stays null until Init stores the result of FindConnectionPoint.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Set once by the constructor and read by Init, so the constructor has to run before Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Asks the container for the connection point that matches the GUID below, then creates
        /// the empty sink list. If FindConnectionPoint returns a failure HRESULT, the interop layer
        /// throws, and neither field after the call gets assigned.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint ppCP = null;
            // The Guid(byte[]) constructor needs exactly 16 bytes and throws ArgumentException for
            // any other length.
            Guid g = new Guid(new byte[] { 
                150, 0xf6, 0x5c, 0xc1, 0x6b, 0x5e, 0xd6, 0x11, 0xac, 0xcb, 0, 0x30, 5, 5, 140, 
                0xde
             });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out ppCP);
            // Reached only after a successful lookup, so a stored connection point always comes
            // from this container.
            this.m_ConnectionPoint = ppCP;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// The cast throws InvalidCastException when the object does not implement
        /// IConnectionPointContainer. The constructor stores only the container and does not call
        /// Init.
        /// </summary>
        public _DScrollEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container;
        }

        /// <summary>
        /// Only suppresses finalization. The connection point and the sink list stay as they are.
        /// </summary>
        public void Dispose()
        {
            GC.SuppressFinalize(this);
        }
    }


    /// <summary>
    /// ComImport turns this into the managed face of the COM class. new creates the object by
    /// CLSID, and every extern member is forwarded to it. ComSourceInterfaces marks _DScrollEvents
    /// as the interface the object raises events on.
    /// </summary>
    [ComImport, Guid("C15CF6F7-5E6B-11D6-ACCB-003005058CDE"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces(typeof(_DScrollEvents)), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    public class ScrollClass : _DScroll, Scroll, _DScrollEvents_Event
    {
        /// <summary>
        /// Properties use DispIds 1 through 8, and the string properties are marshalled as BSTR in
        /// both directions.
        /// </summary>
        [DispId(1)]
        public virtual extern string ScrollText { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] set; }
        [DispId(2)]
        public virtual extern int TextColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] set; }
        [DispId(3)]
        public virtual extern string FontName { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] set; }
        [DispId(4)]
        public virtual extern int Speed { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] set; }
        [DispId(5)]
        public virtual extern int FontSize { [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] set; }
        [DispId(6)]
        public virtual extern int UpdateFrequency { [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] set; }
        [DispId(7)]
        public virtual extern bool CenterText { [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] set; }
        [DispId(8)]
        public virtual extern int BackgroundColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] set; }
        /// <summary>
        /// Methods use DispIds 9 through 12 after the properties, plus -552 for AboutBox. Calls are
        /// dispatched by these numbers, not by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xb)]
        public virtual extern void AddText([MarshalAs(UnmanagedType.BStr)] string text);
        /// <summary>
        /// -552 is the standard DISPID_ABOUTBOX, the dispatch ID that ActiveX controls use for
        /// showing their About dialog.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// The int is passed to the control without any check or conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc)]
        public virtual extern void SetCyclic(int cyclic);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        public virtual extern void Start();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void Stop();
    }

    /// <summary>
    /// InterfaceIsIDispatch makes this a dispatch-only interface, so calls go through IDispatch by
    /// DispId.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden), Guid("C15CF695-5E6B-11D6-ACCB-003005058CDE"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DScroll
    {
        /// <summary>
        /// Each member here must carry the same DispId as the matching ScrollClass member, because
        /// dispatch calls go by DispId and not by declaration order.
        /// </summary>
        [DispId(1)]
        string ScrollText { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] set; }
        [DispId(2)]
        int TextColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] set; }
        [DispId(3)]
        string FontName { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(3)] set; }
        [DispId(4)]
        int Speed { [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(4)] set; }
        [DispId(5)]
        int FontSize { [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(5)] set; }
        [DispId(6)]
        int UpdateFrequency { [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(6)] set; }
        [DispId(7)]
        bool CenterText { [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(7)] set; }
        [DispId(8)]
        int BackgroundColor { [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(8)] set; }
        /// <summary>
        /// AddText uses 11 and SetCyclic uses 12, while Start and Stop use 9 and 10, so the numbers
        /// do not follow declaration order.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xb)]
        void AddText([MarshalAs(UnmanagedType.BStr)] string text);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(-552)]
        void AboutBox();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0xc)]
        void SetCyclic(int cyclic);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(9)]
        void Start();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(10)]
        void Stop();
    }

    /// <summary>
    /// The control's event interface. It declares no events, so a sink implements it with no
    /// methods.
    /// </summary>
    [ComImport, Guid("C15CF696-5E6B-11D6-ACCB-003005058CDE"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _DScrollEvents
    {
    }

    /// <summary>
    /// The managed event interface of _DScrollEvents; the runtime hands it to
    /// _DScrollEvents_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(_DScrollEvents), typeof(_DScrollEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _DScrollEvents_Event
    {
    }

    /// <summary>
    /// The coclass interface: it shares the IID of the default interface _DScroll, and new on it
    /// creates ScrollClass.
    /// </summary>
    [ComImport, Guid("C15CF695-5E6B-11D6-ACCB-003005058CDE"), CoClass(typeof(ScrollClass))]
    public interface Scroll : _DScroll, _DScrollEvents_Event
    {
    }
}
