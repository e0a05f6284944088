/*
 * Bridges the movie player control's COM connection-point events to managed delegates. The
 * provider treats the control object as an IConnectionPointContainer and finds the connection
 * point for _DMoviePlayerEvents when the first handler is added. For each added handler it creates
 * a sink helper, stores the handler in one of the sink's delegate fields and advises the sink. The
 * control then calls the sink's interface methods, which forward their arguments to the stored
 * delegate. Advise returns a cookie that is kept on the sink so that removing a handler can
 * unadvise the same sink, and the provider's lock guards every change to the sink list and
 * connection point.
 */
using System;
using System.Runtime.InteropServices;

namespace MOVIEPLAYERLib {
    /// <summary>
    /// The provider sets one delegate field on each sink, so a sink forwards just one event and its
    /// other interface methods do nothing.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DMoviePlayerEvents_SinkHelper : _DMoviePlayerEvents {
        /// <summary>
        /// The provider's lambdas assign and read these public fields directly, and each stays null
        /// until the provider sets it.
        /// </summary>
        public _DMoviePlayerEvents_OnCompletedEventHandler m_OnCompletedDelegate;
        public _DMoviePlayerEvents_DblClickEventHandler m_DblClickDelegate;
        public _DMoviePlayerEvents_ClickEventHandler m_ClickDelegate;
        public _DMoviePlayerEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DMoviePlayerEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DMoviePlayerEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DMoviePlayerEvents_OnPlayingEventHandler m_OnPlayingDelegate;
        public _DMoviePlayerEvents_MouseEnterEventHandler m_MouseEnterDelegate;
        public _DMoviePlayerEvents_MouseLeaveEventHandler m_MouseLeaveDelegate;
        public _DMoviePlayerEvents_OnStreamingBufferedEventHandler
            m_OnStreamingBufferedDelegate;
        public _DMoviePlayerEvents_OnStreamingErrorMsgEventHandler
            m_OnStreamingErrorMsgDelegate;
        public _DMoviePlayerEvents_OnStreamingStatusEventHandler
            m_OnStreamingStatusDelegate;
        public _DMoviePlayerEvents_FullScreenKeyUpEventHandler
            m_FullScreenKeyUpDelegate;
        public _DMoviePlayerEvents_FullScreenKeyDownEventHandler
            m_FullScreenKeyDownDelegate;
        /// <summary>
        /// Holds the cookie returned by the connection point's Advise, and stays 0 until then.
        /// Removal passes it back to Unadvise to identify this sink.
        /// </summary>
        public Int32 m_dwCookie;
        
        /// <summary>
        /// Every interface method checks its delegate for null first, because the control can call
        /// any method on a sink that holds the handler for a different event.
        /// </summary>
        public void OnCompleted() {
            if (m_OnCompletedDelegate != null) {
                m_OnCompletedDelegate();
            }
        }
        
        public void DblClick() {
            if (m_DblClickDelegate != null) {
                m_DblClickDelegate();
            }
        }
        
        public void Click() {
            if (m_ClickDelegate != null) {
                m_ClickDelegate();
            }
        }

        /// <summary>
        /// Button, shift state and x/y coordinates pass through unchanged. MouseDown and MouseUp
        /// below use the same four arguments.
        /// </summary>
        public void MouseMove(
                    short button,
                    short shift,
                    int x,
                    int y) {
            if (m_MouseMoveDelegate != null) {
                m_MouseMoveDelegate(button, shift, x, y);
            }
        }

        public void MouseDown(
                    short button,
                    short shift,
                    int x,
                    int y) {
            if (m_MouseDownDelegate != null) {
                m_MouseDownDelegate(button, shift, x, y);
            }
        }

        public void MouseUp(
                    short button,
                    short shift,
                    int x,
                    int y) {
            if (m_MouseUpDelegate != null) {
                m_MouseUpDelegate(button, shift, x, y);
            }
        }

        /// <summary>
        /// The playback position and info string go to the handler as the control supplied them.
        /// </summary>
        public void OnPlaying(
                    double position,
                    string info) {
            if (m_OnPlayingDelegate != null) {
                m_OnPlayingDelegate(position, info);
            }
        }
        
        public void MouseEnter() {
            if (m_MouseEnterDelegate != null) {
                m_MouseEnterDelegate();
            }
        }
        
        public void MouseLeave() {
            if (m_MouseLeaveDelegate != null) {
                m_MouseLeaveDelegate();
            }
        }

        /// <summary>
        /// The buffering progress value is forwarded without scaling or range checks.
        /// </summary>
        public void OnStreamingBuffered(double progress) {
            if (m_OnStreamingBufferedDelegate != null) {
                m_OnStreamingBufferedDelegate(progress);
            }
        }
        
        public void OnStreamingErrorMsg(string message) {
            if (m_OnStreamingErrorMsgDelegate != null) {
                m_OnStreamingErrorMsgDelegate(message);
            }
        }

        /// <summary>
        /// The status and progress arrive as doubles and reach the handler in the same order.
        /// </summary>
        public void OnStreamingStatus(
                    double status,
                    double progress) {
            if (m_OnStreamingStatusDelegate != null) {
                m_OnStreamingStatusDelegate(status, progress);
            }
        }

        /// <summary>
        /// The key code and shift state go to the handler unchanged, and FullScreenKeyDown does the
        /// same below.
        /// </summary>
        public void FullScreenKeyUp(
                    short keyCode,
                    short shift) {
            if (m_FullScreenKeyUpDelegate != null) {
                m_FullScreenKeyUpDelegate(keyCode, shift);
            }
        }

        public void FullScreenKeyDown(
                    short keyCode,
                    short shift) {
            if (m_FullScreenKeyDownDelegate != null) {
                m_FullScreenKeyDownDelegate(keyCode, shift);
            }
        }
        
        /// <summary>
        /// Being internal, only code in this assembly can create sinks. The assignments restate the
        /// default values, so a new sink forwards nothing and has cookie 0.
        /// </summary>
        internal _DMoviePlayerEvents_SinkHelper() {
            m_dwCookie = 0;
            m_OnCompletedDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_MouseUpDelegate = null;
            m_OnPlayingDelegate = null;
            m_MouseEnterDelegate = null;
            m_MouseLeaveDelegate = null;
            m_OnStreamingBufferedDelegate = null;
            m_OnStreamingErrorMsgDelegate = null;
            m_OnStreamingStatusDelegate = null;
            m_FullScreenKeyUpDelegate = null;
            m_FullScreenKeyDownDelegate = null;
        }
    }

    /// <summary>
    /// Joins the managed events to the control's connection point. Each added handler gets a sink
    /// helper of its own, advised on the connection point for _DMoviePlayerEvents; removing the
    /// handler unadvises that sink with the cookie it was given.
    /// </summary>
    internal sealed class _DMoviePlayerEvents_EventProvider : _DMoviePlayerEvents_Event, IDisposable {
        /// <summary>
        /// Holds the advised sinks in the order they were added. It is null before the first add
        /// and again after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// When this is null, the next Advise calls Init to look the connection point up again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Set once by the constructor and kept, so Init can find the connection point again after
        /// it has been released.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Runs lazily from Advise, not from the constructor, and starts a fresh sink list each
        /// time the connection point is found.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint ppCP = null;
            // The event interface's GUID selects which connection point the container returns.
            Guid g = typeof(_DMoviePlayerEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out ppCP);
            this.m_ConnectionPoint = ppCP;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// The cast queries the COM object for IConnectionPointContainer, so a container without it
        /// throws InvalidCastException here, not on the first add.
        /// </summary>
        public _DMoviePlayerEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container;
        }

        /// <summary>
        /// The handler is stored in the new sink before the sink is advised, so the control never
        /// sees a sink without its delegate. Adding two handlers to Click gives two sinks with two
        /// cookies, and the control calls both.
        /// </summary>
        private void Advise(Action<_DMoviePlayerEvents_SinkHelper> setDelegate) {
            // Locking the provider keeps the lazy Init, Advise and the list update together, so
            // concurrent adds and removes cannot interleave.
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                _DMoviePlayerEvents_SinkHelper sink = new _DMoviePlayerEvents_SinkHelper();
                setDelegate(sink);
                int cookie;
                m_ConnectionPoint.Advise(sink, out cookie);
                sink.m_dwCookie = cookie;
                // The sink is listed only after Advise has returned a cookie, so a failed Advise
                // leaves the list unchanged.
                m_aEventSinkHelpers.Add(sink);
            }
        }

        /// <summary>
        /// Unadvises the first sink whose delegate for this event equals the handler; once no sink
        /// is left, the connection point is let go and found again on the next add.
        /// </summary>
        private void Unadvise(Func<_DMoviePlayerEvents_SinkHelper, Delegate> getDelegate, Delegate handler) {
            lock (this) {
                // A null list means nothing is advised, so removing a handler then does nothing.
                if (m_aEventSinkHelpers == null) {
                    return;
                }
                for (int i = 0; i < m_aEventSinkHelpers.Count; i++) {
                    _DMoviePlayerEvents_SinkHelper sink = (_DMoviePlayerEvents_SinkHelper) m_aEventSinkHelpers[i];
                    Delegate current = getDelegate(sink);
                    // Delegate.Equals compares target and method, so a separately created delegate
                    // for the same method and object still matches. When one handler was added
                    // twice, a single remove unadvises only the earlier sink.
                    if (current != null && current.Equals(handler)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        // With one sink left, removing it clears both fields, so the next add
                        // calls Init and finds the connection point again.
                        if (m_aEventSinkHelpers.Count == 0) {
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        // The loop stops after the first match, so a handler added twice needs two
                        // removes.
                        break;
                    }
                }
            }
        }
        
        /// <summary>
        /// Each event passes lambdas naming its own sink field. A handler added to Click is
        /// therefore matched only when removed from Click, because Unadvise compares the same field
        /// it was stored in.
        /// </summary>
        public event _DMoviePlayerEvents_OnCompletedEventHandler OnCompleted {
            add { Advise(sink => sink.m_OnCompletedDelegate = value); }
            remove { Unadvise(sink => sink.m_OnCompletedDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_ClickEventHandler Click {
            add { Advise(sink => sink.m_ClickDelegate = value); }
            remove { Unadvise(sink => sink.m_ClickDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_DblClickEventHandler DblClick {
            add { Advise(sink => sink.m_DblClickDelegate = value); }
            remove { Unadvise(sink => sink.m_DblClickDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_MouseMoveEventHandler MouseMove {
            add { Advise(sink => sink.m_MouseMoveDelegate = value); }
            remove { Unadvise(sink => sink.m_MouseMoveDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_MouseDownEventHandler MouseDown {
            add { Advise(sink => sink.m_MouseDownDelegate = value); }
            remove { Unadvise(sink => sink.m_MouseDownDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_MouseUpEventHandler MouseUp {
            add { Advise(sink => sink.m_MouseUpDelegate = value); }
            remove { Unadvise(sink => sink.m_MouseUpDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_OnPlayingEventHandler OnPlaying {
            add { Advise(sink => sink.m_OnPlayingDelegate = value); }
            remove { Unadvise(sink => sink.m_OnPlayingDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_MouseEnterEventHandler MouseEnter {
            add { Advise(sink => sink.m_MouseEnterDelegate = value); }
            remove { Unadvise(sink => sink.m_MouseEnterDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_MouseLeaveEventHandler MouseLeave {
            add { Advise(sink => sink.m_MouseLeaveDelegate = value); }
            remove { Unadvise(sink => sink.m_MouseLeaveDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_OnStreamingBufferedEventHandler OnStreamingBuffered {
            add { Advise(sink => sink.m_OnStreamingBufferedDelegate = value); }
            remove { Unadvise(sink => sink.m_OnStreamingBufferedDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_OnStreamingErrorMsgEventHandler OnStreamingErrorMsg {
            add { Advise(sink => sink.m_OnStreamingErrorMsgDelegate = value); }
            remove { Unadvise(sink => sink.m_OnStreamingErrorMsgDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_OnStreamingStatusEventHandler OnStreamingStatus {
            add { Advise(sink => sink.m_OnStreamingStatusDelegate = value); }
            remove { Unadvise(sink => sink.m_OnStreamingStatusDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_FullScreenKeyUpEventHandler FullScreenKeyUp {
            add { Advise(sink => sink.m_FullScreenKeyUpDelegate = value); }
            remove { Unadvise(sink => sink.m_FullScreenKeyUpDelegate, value); }
        }
        
        public event _DMoviePlayerEvents_FullScreenKeyDownEventHandler FullScreenKeyDown {
            add { Advise(sink => sink.m_FullScreenKeyDownDelegate = value); }
            remove { Unadvise(sink => sink.m_FullScreenKeyDownDelegate, value); }
        }

        /// <summary>
        /// Dispose only suppresses finalization. Advised sinks are released only through the
        /// events' remove accessors.
        /// </summary>
        public void Dispose() {
            GC.SuppressFinalize(this);
        }
    }
}
