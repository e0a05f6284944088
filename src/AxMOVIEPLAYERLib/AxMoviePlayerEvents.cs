/*
 * Turns the player control's outgoing calls into managed events. AxMoviePlayerEventMulticaster
 * implements the COM source interface through fourteen callbacks. Each callback either passes
 * EventArgs.Empty or copies its arguments into a new instance of the matching argument class, then
 * calls one RaiseOn method on the stored parent with that parent as sender. The argument classes
 * are plain holders whose public fields are set once in their constructors. Each delegate pairs
 * one of those classes with an object sender.
 */
using System;
using System.Runtime.InteropServices;

namespace AxMOVIEPLAYERLib
{
    /// <summary>
    /// The sink that AxMoviePlayer.CreateSink connects to the control. Each event of
    /// _DMoviePlayerEvents is handed to the wrapper's matching RaiseOn method, with the wrapper as
    /// sender; events with arguments carry them in their event class.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxMoviePlayerEventMulticaster : MOVIEPLAYERLib._DMoviePlayerEvents
    {
        /// <summary>
        /// Set only by the constructor and read by every callback as both the call target and the
        /// sender. It is stored without a check, so a null here shows up as a
        /// NullReferenceException at the first callback, not at construction.
        /// </summary>
        private AxMoviePlayer parent;

        public AxMoviePlayerEventMulticaster(AxMoviePlayer parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// EventArgs.Empty is a single shared static instance, so the callbacks without arguments
        /// allocate nothing per event.
        /// </summary>
        public virtual void OnCompleted()
        {
            parent.RaiseOnOnCompleted(parent, EventArgs.Empty);
        }

        /// <summary>
        /// DblClick maps to RaiseOnDblClick with no suffix, while Click, the three mouse callbacks
        /// and MouseEnter and MouseLeave map to names ending in Event. Keep that mapping when
        /// editing, because each called name must match a method on the parent exactly.
        /// </summary>
        public virtual void DblClick()
        {
            parent.RaiseOnDblClick(parent, EventArgs.Empty);
        }

        public virtual void Click()
        {
            parent.RaiseOnClickEvent(parent, EventArgs.Empty);
        }

        /// <summary>
        /// A fresh argument object is built for every call, and button, shift, x and y are copied
        /// unchanged. No scaling or change of coordinate origin happens between the control and the
        /// handler.
        /// </summary>
        public virtual void MouseMove(short button, short shift, int x, int y)
        {
            parent.RaiseOnMouseMoveEvent(parent, new _DMoviePlayerEvents_MouseMoveEvent(button, shift, x, y));
        }

        public virtual void MouseDown(short button, short shift, int x, int y)
        {
            parent.RaiseOnMouseDownEvent(parent, new _DMoviePlayerEvents_MouseDownEvent(button, shift, x, y));
        }

        public virtual void MouseUp(short button, short shift, int x, int y)
        {
            parent.RaiseOnMouseUpEvent(parent, new _DMoviePlayerEvents_MouseUpEvent(button, shift, x, y));
        }

        /// <summary>
        /// The double and the string are stored as received. The string is not checked, so a
        /// handler should allow for it being null or empty.
        /// </summary>
        public virtual void OnPlaying(double iCurrent, string strTime)
        {
            parent.RaiseOnOnPlaying(parent, new _DMoviePlayerEvents_OnPlayingEvent(iCurrent, strTime));
        }

        public virtual void MouseEnter()
        {
            parent.RaiseOnMouseEnterEvent(parent, EventArgs.Empty);
        }

        public virtual void MouseLeave()
        {
            parent.RaiseOnMouseLeaveEvent(parent, EventArgs.Empty);
        }

        /// <summary>
        /// The streaming callbacks follow the same pattern: one new argument object per callback,
        /// with the values passed through as doubles or a string.
        /// </summary>
        public virtual void OnStreamingBuffered(double iDownloadPercent)
        {
            parent.RaiseOnOnStreamingBuffered(parent, new _DMoviePlayerEvents_OnStreamingBufferedEvent(iDownloadPercent));
        }

        public virtual void OnStreamingErrorMsg(string strMessage)
        {
            parent.RaiseOnOnStreamingErrorMsg(parent, new _DMoviePlayerEvents_OnStreamingErrorMsgEvent(strMessage));
        }

        public virtual void OnStreamingStatus(double iDownloadRate, double iAvailableData)
        {
            parent.RaiseOnOnStreamingStatus(parent, new _DMoviePlayerEvents_OnStreamingStatusEvent(iDownloadRate, iAvailableData));
        }

        /// <summary>
        /// FullScreenKeyUp and FullScreenKeyDown carry the same two shorts but in distinct argument
        /// classes, so a handler written for one cannot be attached to the other's event.
        /// </summary>
        public virtual void FullScreenKeyUp(short iChar, short iFlags)
        {
            parent.RaiseOnFullScreenKeyUp(parent, new _DMoviePlayerEvents_FullScreenKeyUpEvent(iChar, iFlags));
        }

        public virtual void FullScreenKeyDown(short iChar, short iFlags)
        {
            parent.RaiseOnFullScreenKeyDown(parent, new _DMoviePlayerEvents_FullScreenKeyDownEvent(iChar, iFlags));
        }
    }

    /// <summary>
    /// The fields are public and writable, and nothing copies the instance after construction. Any
    /// code that holds it therefore sees changes made by another handler.
    /// </summary>
    public class _DMoviePlayerEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DMoviePlayerEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// The multicaster passes its AxMoviePlayer as the sender, so a handler reached through it can
    /// cast sender to that type.
    /// </summary>
    public delegate void _DMoviePlayerEvents_MouseMoveEventHandler(object sender, _DMoviePlayerEvents_MouseMoveEvent e);

    /// <summary>
    /// Has the same four fields as the move class but is a separate type, so down, up and move
    /// handlers cannot be swapped without a compile error.
    /// </summary>
    public class _DMoviePlayerEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DMoviePlayerEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DMoviePlayerEvents_MouseDownEventHandler(object sender, _DMoviePlayerEvents_MouseDownEvent e);

    public class _DMoviePlayerEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DMoviePlayerEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DMoviePlayerEvents_MouseUpEventHandler(object sender, _DMoviePlayerEvents_MouseUpEvent e);

    public class _DMoviePlayerEvents_OnPlayingEvent
    {
        public double iCurrent;
        public string strTime;

        public _DMoviePlayerEvents_OnPlayingEvent(double iCurrent, string strTime)
        {
            this.iCurrent = iCurrent;
            this.strTime = strTime;
        }
    }

    public delegate void _DMoviePlayerEvents_OnPlayingEventHandler(object sender, _DMoviePlayerEvents_OnPlayingEvent e);

    /// <summary>
    /// Holds the single double from OnStreamingBuffered exactly as the control sent it. No range
    /// check is applied here.
    /// </summary>
    public class _DMoviePlayerEvents_OnStreamingBufferedEvent
    {
        public double iDownloadPercent;

        public _DMoviePlayerEvents_OnStreamingBufferedEvent(double iDownloadPercent)
        {
            this.iDownloadPercent = iDownloadPercent;
        }
    }

    public delegate void _DMoviePlayerEvents_OnStreamingBufferedEventHandler(object sender, _DMoviePlayerEvents_OnStreamingBufferedEvent e);

    public class _DMoviePlayerEvents_OnStreamingErrorMsgEvent
    {
        public string strMessage;

        public _DMoviePlayerEvents_OnStreamingErrorMsgEvent(string strMessage)
        {
            this.strMessage = strMessage;
        }
    }

    public delegate void _DMoviePlayerEvents_OnStreamingErrorMsgEventHandler(object sender, _DMoviePlayerEvents_OnStreamingErrorMsgEvent e);

    /// <summary>
    /// The two doubles are kept in the order the control passes them: iDownloadRate first, then
    /// iAvailableData.
    /// </summary>
    public class _DMoviePlayerEvents_OnStreamingStatusEvent
    {
        public double iDownloadRate;
        public double iAvailableData;

        public _DMoviePlayerEvents_OnStreamingStatusEvent(double iDownloadRate, double iAvailableData)
        {
            this.iDownloadRate = iDownloadRate;
            this.iAvailableData = iAvailableData;
        }
    }

    public delegate void _DMoviePlayerEvents_OnStreamingStatusEventHandler(object sender, _DMoviePlayerEvents_OnStreamingStatusEvent e);

    public class _DMoviePlayerEvents_FullScreenKeyUpEvent
    {
        public short iChar;
        public short iFlags;

        public _DMoviePlayerEvents_FullScreenKeyUpEvent(short iChar, short iFlags)
        {
            this.iChar = iChar;
            this.iFlags = iFlags;
        }
    }

    public delegate void _DMoviePlayerEvents_FullScreenKeyUpEventHandler(object sender, _DMoviePlayerEvents_FullScreenKeyUpEvent e);

    public class _DMoviePlayerEvents_FullScreenKeyDownEvent
    {
        public short iChar;
        public short iFlags;

        public _DMoviePlayerEvents_FullScreenKeyDownEvent(short iChar, short iFlags)
        {
            this.iChar = iChar;
            this.iFlags = iFlags;
        }
    }

    public delegate void _DMoviePlayerEvents_FullScreenKeyDownEventHandler(object sender, _DMoviePlayerEvents_FullScreenKeyDownEvent e);
}
