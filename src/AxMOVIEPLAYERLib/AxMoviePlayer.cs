/*
 * Wraps the movie player ActiveX control as a Windows Forms control by deriving from AxHost.
 * AxHost creates the COM object from the CLSID given to the base constructor and then calls
 * AttachInterfaces, which stores the control's dispatch interface in ocx. CreateSink uses that ocx
 * to connect an event multicaster to the control's event source, so it depends on AttachInterfaces
 * having run first. Every property and method checks ocx, throws InvalidActiveXStateException when
 * it is null, and otherwise forwards the call unchanged. COM events reach the public events
 * through the multicaster and the internal RaiseOn methods, and DetachSink breaks that connection
 * when AxHost tears the control down.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Drawing;

namespace AxMOVIEPLAYERLib
{
    /// <summary>
    /// This CLSID must match the GUID string passed to the base constructor. AxHost creates the
    /// control from the constructor's value, while designers read this attribute.
    /// </summary>
    [AxHost.Clsid("{f4a32eaf-f30d-466d-bec8-f4ed86caf84e}")]
    [DefaultEvent("OnCompleted")]
    [DesignTimeVisible(true)]
    public class AxMoviePlayer : AxHost
    {
        /// <summary>
        /// ocx is null until AttachInterfaces succeeds. Every public member treats null as "not
        /// loaded" and throws InvalidActiveXStateException instead of calling into COM.
        /// </summary>
        private MOVIEPLAYERLib._DMoviePlayer ocx = null;
        /// <summary>
        /// This holds the event sink so it stays referenced for as long as the connection point is
        /// live.
        /// </summary>
        private AxMoviePlayerEventMulticaster eventMulticaster = null;
        /// <summary>
        /// The connection point cookie is null until CreateSink succeeds. DetachSink relies on it
        /// to disconnect.
        /// </summary>
        private ConnectionPointCookie cookie = null;

        /// <summary>
        /// The GUID string here must stay identical to the Clsid attribute on the class. Creating
        /// the object does not load the ActiveX control; until AttachInterfaces runs, ocx is null
        /// and every member throws.
        /// </summary>
        public AxMoviePlayer()
            : base("f4a32eaf-f30d-466d-bec8-f4ed86caf84e")
        {
            // Registering AboutBox lets the designer's About command reach the control. That call
            // also throws if the control is not yet loaded.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// Each DispId must match the member's dispatch id in the control's type library. Hidden
        /// serialization keeps the designer from writing the value into InitializeComponent, where
        /// it would run before the control is loaded and throw.
        /// </summary>
        [DispId(1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double Duration
        {
            // Reading while the control is not loaded throws InvalidActiveXStateException tagged
            // PropertyGet instead of returning a default value.
            get
            {
                // ocx is assigned only in its initializer and in AttachInterfaces, so this null
                // test is the wrapper's whole notion of being loaded. Whether a media file is open
                // is not checked anywhere in this class.
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Duration", ActiveXInvokeKind.PropertyGet);
                }
                // Nothing is cached in the wrapper, so each read returns whatever the control
                // reports at that moment.
                return ocx.Duration;
            }
            // Writing while the control is not loaded throws the same way, tagged PropertySet. The
            // value is not stored for later.
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Duration", ActiveXInvokeKind.PropertySet);
                }
                // The double is passed on as given. No range, sign or NaN check happens here, so a
                // negative value or NaN reaches the control unchanged.
                ocx.Duration = value;
            }
        }

        /// <summary>
        /// Every property from here on has the same shape as Duration: one guard per accessor,
        /// tagged PropertyGet or PropertySet, then a direct pass-through to the member of ocx with
        /// the same name.
        /// </summary>
        [DispId(2)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SoundVolume
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SoundVolume", ActiveXInvokeKind.PropertyGet);
                }
                // The volume is a plain int with no clamping in the wrapper. Any range the control
                // enforces is applied on its side.
                return ocx.SoundVolume;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SoundVolume", ActiveXInvokeKind.PropertySet);
                }
                ocx.SoundVolume = value;
            }
        }

        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AspectRatio
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AspectRatio", ActiveXInvokeKind.PropertyGet);
                }
                // A bool is returned straight from the control, with no conversion or default in
                // the wrapper.
                return ocx.AspectRatio;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AspectRatio", ActiveXInvokeKind.PropertySet);
                }
                // The wrapper keeps no copy of this flag. Code that wants to restore it later has
                // to read it back from the control first.
                ocx.AspectRatio = value;
            }
        }

        /// <summary>
        /// Setting this forwards the path straight to the control. Any null or empty handling and
        /// any file-open failure belong to the control.
        /// </summary>
        [DispId(4)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FileName
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", ActiveXInvokeKind.PropertyGet);
                }
                // The string comes straight from the control. The wrapper adds no conversion
                // between null and an empty string.
                return ocx.FileName;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", ActiveXInvokeKind.PropertySet);
                }

                // Program assigns this inside the form's Load handler, after both EndInit calls,
                // so the control exists when this setter runs. An assignment made right after new
                // AxMoviePlayer() would throw at the guard above instead.
                ocx.FileName = value;
            }
        }

        [DispId(5)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoHeight
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoHeight", ActiveXInvokeKind.PropertyGet);
                }
                // The height is an int that the control reports. The wrapper does not relate it to
                // the hosting control's own Height or to its Dock layout.
                return ocx.VideoHeight;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoHeight", ActiveXInvokeKind.PropertySet);
                }
                // Writes are forwarded like any other setter. ResizeControl is a separate method
                // path, and it takes shorts rather than ints.
                ocx.VideoHeight = value;
            }
        }

        [DispId(6)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoWidth
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoWidth", ActiveXInvokeKind.PropertyGet);
                }
                // This getter and the VideoHeight getter are separate COM calls, so the two values
                // are not read atomically as one pair.
                return ocx.VideoWidth;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoWidth", ActiveXInvokeKind.PropertySet);
                }
                ocx.VideoWidth = value;
            }
        }

        /// <summary>
        /// FrameRate and PlaybackRate are doubles, so fractional values pass through in both
        /// directions without rounding.
        /// </summary>
        [DispId(7)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double FrameRate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameRate", ActiveXInvokeKind.PropertyGet);
                }
                // The rate comes back from the control on each read. It is not computed from
                // Duration or from any other property here.
                return ocx.FrameRate;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameRate", ActiveXInvokeKind.PropertySet);
                }
                ocx.FrameRate = value;
            }
        }

        [DispId(8)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double PlaybackRate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PlaybackRate", ActiveXInvokeKind.PropertyGet);
                }
                // Reading this returns the control's current value, not necessarily the last value
                // assigned through this wrapper.
                return ocx.PlaybackRate;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PlaybackRate", ActiveXInvokeKind.PropertySet);
                }
                // Like every setter here, no validation happens before the call, so zero or a
                // negative rate reaches the control as given.
                ocx.PlaybackRate = value;
            }
        }

        /// <summary>
        /// ShowCustomCursor and CursorFileName are independent properties here. Setting one does
        /// not set or clear the other in the wrapper.
        /// </summary>
        [DispId(9)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowCustomCursor
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowCustomCursor", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ShowCustomCursor;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowCustomCursor", ActiveXInvokeKind.PropertySet);
                }
                ocx.ShowCustomCursor = value;
            }
        }

        [DispId(10)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CursorFileName
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CursorFileName", ActiveXInvokeKind.PropertyGet);
                }
                // The cursor path string is returned as the control stores it. The wrapper does
                // not check that the file exists.
                return ocx.CursorFileName;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CursorFileName", ActiveXInvokeKind.PropertySet);
                }
                ocx.CursorFileName = value;
            }
        }

        /// <summary>
        /// AudioBalance is an int forwarded in both directions with no range check.
        /// </summary>
        [DispId(11)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AudioBalance
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioBalance", ActiveXInvokeKind.PropertyGet);
                }
                // The balance value comes from the control each time it is read, because no field
                // in this class holds it.
                return ocx.AudioBalance;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioBalance", ActiveXInvokeKind.PropertySet);
                }
                ocx.AudioBalance = value;
            }
        }

        /// <summary>
        /// The short type limits values to -32768 through 32767. A caller casting a larger int gets
        /// a wrapped value unless the cast is checked; for example, (short)40000 gives -25536.
        /// </summary>
        [DispId(12)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short ScrollTextPage
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollTextPage", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ScrollTextPage;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScrollTextPage", ActiveXInvokeKind.PropertySet);
                }
                // The short passes unchanged to the control, so the wrapping described above
                // happens in the caller's cast and not here.
                ocx.ScrollTextPage = value;
            }
        }

        /// <summary>
        /// This flag sits beside ChangePitch and ChangeTempo, but the wrapper does not couple them.
        /// Each is a separate call to the control.
        /// </summary>
        [DispId(13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UsePitchTempo
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UsePitchTempo", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UsePitchTempo;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UsePitchTempo", ActiveXInvokeKind.PropertySet);
                }
                // Setting the flag does not call ChangePitch or ChangeTempo, and those methods do
                // not read this flag in the wrapper.
                ocx.UsePitchTempo = value;
            }
        }

        /// <summary>
        /// The name is used exactly as the control's type library spells it, since the DispId and
        /// the member name together bind to the control.
        /// </summary>
        [DispId(14)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IsEOFfirstframe
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("IsEOFfirstframe", ActiveXInvokeKind.PropertyGet);
                }
                // The getter and setter both go to the control. Neither keeps a shadow value in
                // this class.
                return ocx.IsEOFfirstframe;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("IsEOFfirstframe", ActiveXInvokeKind.PropertySet);
                }
                ocx.IsEOFfirstframe = value;
            }
        }

        /// <summary>
        /// UseVideoColor is a bool passed through as is. It is a different member from the Change
        /// methods further down, which take their own arguments.
        /// </summary>
        [DispId(15)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseVideoColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseVideoColor", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseVideoColor;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseVideoColor", ActiveXInvokeKind.PropertySet);
                }
                ocx.UseVideoColor = value;
            }
        }

        /// <summary>
        /// AudioRenderer is a short. The same range and cast rules as ScrollTextPage apply to it.
        /// </summary>
        [DispId(16)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short AudioRenderer
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioRenderer", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AudioRenderer;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioRenderer", ActiveXInvokeKind.PropertySet);
                }
                // Nothing here compares the assigned value with GetAudioRendererCount. Any check
                // of that kind is the control's.
                ocx.AudioRenderer = value;
            }
        }

        /// <summary>
        /// StartTime and EndTime are set independently. Nothing here checks that StartTime is below
        /// EndTime, so an inverted pair reaches the control as given.
        /// </summary>
        [DispId(17)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double StartTime
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StartTime", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.StartTime;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StartTime", ActiveXInvokeKind.PropertySet);
                }
                // Assigning StartTime does not touch the playback position through SetPos. Only
                // this one member of the control is called.
                ocx.StartTime = value;
            }
        }

        [DispId(18)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double EndTime
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("EndTime", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.EndTime;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("EndTime", ActiveXInvokeKind.PropertySet);
                }
                // EndTime is forwarded alone. Changing it does not reset or reread StartTime in
                // the wrapper.
                ocx.EndTime = value;
            }
        }

        /// <summary>
        /// The three ClearFullScreen shorts are separate dispatch members, numbered 19 to 21.
        /// Setting one does not change the others in the wrapper.
        /// </summary>
        [DispId(19)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short ClearFullScreenKey
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ClearFullScreenKey", ActiveXInvokeKind.PropertyGet);
                }
                // The key value is whatever short the control stores. The wrapper does not map it
                // to the Windows Forms Keys enum.
                return ocx.ClearFullScreenKey;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ClearFullScreenKey", ActiveXInvokeKind.PropertySet);
                }
                // As with every ClearFullScreen setter, this can be assigned at any time after
                // loading, including while not in full screen.
                ocx.ClearFullScreenKey = value;
            }
        }

        [DispId(20)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short ClearFullScreenMouseButton
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ClearFullScreenMouseButton", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ClearFullScreenMouseButton;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ClearFullScreenMouseButton", ActiveXInvokeKind.PropertySet);
                }
                ocx.ClearFullScreenMouseButton = value;
            }
        }

        [DispId(21)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short ClearFullScreenType
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ClearFullScreenType", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ClearFullScreenType;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ClearFullScreenType", ActiveXInvokeKind.PropertySet);
                }
                ocx.ClearFullScreenType = value;
            }
        }

        /// <summary>
        /// UseMsWMVParser is a plain bool switch forwarded in both directions.
        /// </summary>
        [DispId(22)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseMsWMVParser
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseMsWMVParser", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseMsWMVParser;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseMsWMVParser", ActiveXInvokeKind.PropertySet);
                }
                // The flag is written straight to the control. No file is reopened or reloaded by
                // the wrapper after the change.
                ocx.UseMsWMVParser = value;
            }
        }

        /// <summary>
        /// The type is the library's own enum, so only the values it defines round-trip cleanly
        /// through COM.
        /// </summary>
        [DispId(23)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual MOVIEPLAYERLib.MYDECODERFILTERTYPE DecoderFilterType
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DecoderFilterType", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DecoderFilterType;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DecoderFilterType", ActiveXInvokeKind.PropertySet);
                }
                // C# lets any integer be cast to an enum type, even a value the enum does not
                // define. Such a value passes this setter unchecked and goes to the control.
                ocx.DecoderFilterType = value;
            }
        }

        /// <summary>
        /// UseDecoderFilter and DecoderFilterType are separate members. Setting one does not set
        /// the other in the wrapper.
        /// </summary>
        [DispId(24)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseDecoderFilter
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseDecoderFilter", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseDecoderFilter;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseDecoderFilter", ActiveXInvokeKind.PropertySet);
                }
                ocx.UseDecoderFilter = value;
            }
        }

        /// <summary>
        /// AudioBitrate, VideoBitrate and AudioSampleRate are ints forwarded in both directions, so
        /// values above 2,147,483,647 cannot be represented.
        /// </summary>
        [DispId(25)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AudioBitrate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioBitrate", ActiveXInvokeKind.PropertyGet);
                }
                // Each read asks the control, so the value reflects whatever media the control has
                // open at that moment.
                return ocx.AudioBitrate;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioBitrate", ActiveXInvokeKind.PropertySet);
                }
                ocx.AudioBitrate = value;
            }
        }

        [DispId(26)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoBitrate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoBitrate", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VideoBitrate;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoBitrate", ActiveXInvokeKind.PropertySet);
                }
                ocx.VideoBitrate = value;
            }
        }

        [DispId(27)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AudioSampleRate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioSampleRate", ActiveXInvokeKind.PropertyGet);
                }
                // The sample rate is returned as the control reports it, with no unit conversion
                // in the wrapper.
                return ocx.AudioSampleRate;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioSampleRate", ActiveXInvokeKind.PropertySet);
                }
                ocx.AudioSampleRate = value;
            }
        }

        /// <summary>
        /// AudioChannels is a short, so the short range rules described for ScrollTextPage apply
        /// here too.
        /// </summary>
        [DispId(28)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short AudioChannels
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioChannels", ActiveXInvokeKind.PropertyGet);
                }
                // The channel count is returned unchanged from the control.
                return ocx.AudioChannels;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioChannels", ActiveXInvokeKind.PropertySet);
                }
                ocx.AudioChannels = value;
            }
        }

        [DispId(29)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short VideoStreamCount
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoStreamCount", ActiveXInvokeKind.PropertyGet);
                }
                // The stream counts are shorts read live from the control. The wrapper keeps no
                // list of streams.
                return ocx.VideoStreamCount;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoStreamCount", ActiveXInvokeKind.PropertySet);
                }
                // The count is written through like every other property. Nothing here adds or
                // removes streams itself.
                ocx.VideoStreamCount = value;
            }
        }

        [DispId(30)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short AudioStreamCount
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioStreamCount", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AudioStreamCount;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioStreamCount", ActiveXInvokeKind.PropertySet);
                }
                ocx.AudioStreamCount = value;
            }
        }

        /// <summary>
        /// MediaContainerName and the two stream format strings are plain string pass-throughs in
        /// both directions.
        /// </summary>
        [DispId(31)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string MediaContainerName
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MediaContainerName", ActiveXInvokeKind.PropertyGet);
                }
                // The container name string is returned as the control gives it, and the wrapper
                // adds no null-to-empty conversion.
                return ocx.MediaContainerName;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MediaContainerName", ActiveXInvokeKind.PropertySet);
                }
                ocx.MediaContainerName = value;
            }
        }

        [DispId(32)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string VideoStreamFormat
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoStreamFormat", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VideoStreamFormat;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoStreamFormat", ActiveXInvokeKind.PropertySet);
                }
                // The format string is forwarded as written, without parsing or checks.
                ocx.VideoStreamFormat = value;
            }
        }

        [DispId(33)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AudioStreamFormat
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioStreamFormat", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AudioStreamFormat;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AudioStreamFormat", ActiveXInvokeKind.PropertySet);
                }
                ocx.AudioStreamFormat = value;
            }
        }

        /// <summary>
        /// UseVMR9 and UseEVR are separate bool properties here. The wrapper does not make them
        /// exclusive of each other.
        /// </summary>
        [DispId(34)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseVMR9
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseVMR9", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseVMR9;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseVMR9", ActiveXInvokeKind.PropertySet);
                }
                ocx.UseVMR9 = value;
            }
        }

        /// <summary>
        /// ExternalRenderer is a short. ExternalPlayOutGetRendererCount and
        /// ExternalPlayOutGetRendererName are the related lookup calls on this class.
        /// </summary>
        [DispId(35)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short ExternalRenderer
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ExternalRenderer", ActiveXInvokeKind.PropertyGet);
                }
                // The value is read live. Nothing here compares it with
                // ExternalPlayOutGetRendererCount.
                return ocx.ExternalRenderer;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ExternalRenderer", ActiveXInvokeKind.PropertySet);
                }
                ocx.ExternalRenderer = value;
            }
        }

        /// <summary>
        /// UseExternalPlayoutCard is a bool forwarded in both directions without side effects in
        /// the wrapper.
        /// </summary>
        [DispId(36)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseExternalPlayoutCard
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseExternalPlayoutCard", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseExternalPlayoutCard;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseExternalPlayoutCard", ActiveXInvokeKind.PropertySet);
                }
                ocx.UseExternalPlayoutCard = value;
            }
        }

        /// <summary>
        /// Nothing in the wrapper ties this flag to FlashOverlayAdd or FlashOverlayClearAll. Each
        /// is a separate call to the control.
        /// </summary>
        [DispId(37)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseFlashOverlay
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseFlashOverlay", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseFlashOverlay;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseFlashOverlay", ActiveXInvokeKind.PropertySet);
                }
                // Switching the flag does not clear overlays added earlier. Only
                // FlashOverlayClearAll does that in this class.
                ocx.UseFlashOverlay = value;
            }
        }

        [DispId(38)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseVolumeBoost
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseVolumeBoost", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseVolumeBoost;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseVolumeBoost", ActiveXInvokeKind.PropertySet);
                }
                ocx.UseVolumeBoost = value;
            }
        }

        /// <summary>
        /// VolumeGain is a double, so fractional gains pass through without rounding.
        /// </summary>
        [DispId(39)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double VolumeGain
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeGain", ActiveXInvokeKind.PropertyGet);
                }
                // The gain is read from the control. It is not derived from SoundVolume or from
                // UseVolumeBoost here.
                return ocx.VolumeGain;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeGain", ActiveXInvokeKind.PropertySet);
                }
                // No bounds are applied, so zero, negative and very large gains all reach the
                // control as given.
                ocx.VolumeGain = value;
            }
        }

        /// <summary>
        /// VolumeAutoGain and the other Volume flags below are independent bools. The wrapper
        /// enforces no combination rules between them.
        /// </summary>
        [DispId(40)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool VolumeAutoGain
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeAutoGain", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VolumeAutoGain;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeAutoGain", ActiveXInvokeKind.PropertySet);
                }
                ocx.VolumeAutoGain = value;
            }
        }

        [DispId(41)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool VolumeNormalize
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeNormalize", ActiveXInvokeKind.PropertyGet);
                }
                // Each Volume flag getter returns the control's own value. None of them is held in
                // a field here.
                return ocx.VolumeNormalize;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeNormalize", ActiveXInvokeKind.PropertySet);
                }
                ocx.VolumeNormalize = value;
            }
        }

        [DispId(42)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool VolumeVoiceControl
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeVoiceControl", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VolumeVoiceControl;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeVoiceControl", ActiveXInvokeKind.PropertySet);
                }
                // The flag is forwarded alone, without touching the other Volume settings.
                ocx.VolumeVoiceControl = value;
            }
        }

        [DispId(43)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool VolumeExpandStereo
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeExpandStereo", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VolumeExpandStereo;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeExpandStereo", ActiveXInvokeKind.PropertySet);
                }
                ocx.VolumeExpandStereo = value;
            }
        }

        [DispId(44)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool VolumeNormalizeMatrix
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeNormalizeMatrix", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VolumeNormalizeMatrix;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeNormalizeMatrix", ActiveXInvokeKind.PropertySet);
                }
                ocx.VolumeNormalizeMatrix = value;
            }
        }

        /// <summary>
        /// VolumeAudioChannel is a short and follows the same range and cast rules as the other
        /// short properties.
        /// </summary>
        [DispId(45)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short VolumeAudioChannel
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeAudioChannel", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VolumeAudioChannel;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeAudioChannel", ActiveXInvokeKind.PropertySet);
                }
                // The channel value is forwarded unchecked against AudioChannels.
                ocx.VolumeAudioChannel = value;
            }
        }


        /// <summary>
        /// 0x7b is 123, which is out of sequence with the neighbouring DispIds 1 to 46. DispIds
        /// must match the control's type library, so this value must not be renumbered to fit the
        /// run.
        /// </summary>
        [DispId(0x7b)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseEVR
        {
            // UseEVR is a bool with the same guard and pass-through pattern as the properties
            // before it.
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseEVR", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseEVR;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseEVR", ActiveXInvokeKind.PropertySet);
                }
                ocx.UseEVR = value;
            }
        }

        /// <summary>
        /// This is passed through to the control unchanged. It is hidden from designer
        /// serialization like every other property, so it has to be set in code after the control
        /// has loaded.
        /// </summary>
        [DispId(46)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string LicenseKey
        {
            // The key is read from the control, so the getter returns what the control holds, not
            // a value cached by the wrapper.
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LicenseKey", ActiveXInvokeKind.PropertyGet);
                }
                // The cast matches the declared type of ocx, so the call goes to the same
                // interface as every other member.
                return ((MOVIEPLAYERLib._DMoviePlayer)ocx).LicenseKey;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LicenseKey", ActiveXInvokeKind.PropertySet);
                }
                ((MOVIEPLAYERLib._DMoviePlayer)ocx).LicenseKey = value;
            }
        }


        /// <summary>
        /// Events are raised only through the RaiseOn methods, which the multicaster calls. If
        /// CreateSink failed, none of them ever fire.
        /// </summary>
        public event System.EventHandler OnCompleted;
        /// <summary>
        /// These are separate from the Control events of the same kind. They come from the ActiveX
        /// control, not from Windows Forms input handling.
        /// </summary>
        public event System.EventHandler DblClick;
        /// <summary>
        /// Control already defines Click, MouseMove, MouseDown, MouseUp, MouseEnter and MouseLeave
        /// events. The Event suffix keeps these player events from hiding or clashing with those
        /// inherited ones.
        /// </summary>
        public event System.EventHandler ClickEvent;
        /// <summary>
        /// The argument type comes from the interop event classes, so handlers receive the
        /// control's own parameter bundle rather than the Windows Forms MouseEventArgs.
        /// </summary>
        public event _DMoviePlayerEvents_MouseMoveEventHandler MouseMoveEvent;
        /// <summary>
        /// MouseDownEvent and MouseUpEvent carry their own interop argument classes, as
        /// MouseMoveEvent does.
        /// </summary>
        public event _DMoviePlayerEvents_MouseDownEventHandler MouseDownEvent;
        public event _DMoviePlayerEvents_MouseUpEventHandler MouseUpEvent;
        /// <summary>
        /// Program subscribes to this event and prints e.iCurrent and e.strTime to the console for
        /// each notification it receives.
        /// </summary>
        public event _DMoviePlayerEvents_OnPlayingEventHandler OnPlaying;
        /// <summary>
        /// MouseEnterEvent and MouseLeaveEvent use plain EventArgs, so handlers receive no position
        /// data.
        /// </summary>
        public event System.EventHandler MouseEnterEvent;
        public event System.EventHandler MouseLeaveEvent;
        /// <summary>
        /// The three streaming events are the asynchronous side of StreamingLoadFromURL and the
        /// other Streaming methods.
        /// </summary>
        public event _DMoviePlayerEvents_OnStreamingBufferedEventHandler OnStreamingBuffered;
        public event _DMoviePlayerEvents_OnStreamingErrorMsgEventHandler OnStreamingErrorMsg;
        public event _DMoviePlayerEvents_OnStreamingStatusEventHandler OnStreamingStatus;
        /// <summary>
        /// FullScreenKeyUp and FullScreenKeyDown are raised through the same multicaster path as
        /// every other event in this class.
        /// </summary>
        public event _DMoviePlayerEvents_FullScreenKeyUpEventHandler FullScreenKeyUp;
        public event _DMoviePlayerEvents_FullScreenKeyDownEventHandler FullScreenKeyDown;

        /// <summary>
        /// Empties the decoder white list filled by DecoderAdd2WhiteList.
        /// </summary>
        public virtual void DecoderClearWhiteList()
        {
            // Like every method below, the guard runs before any argument is used, so a not-loaded
            // control throws InvalidActiveXStateException tagged MethodInvoke.
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DecoderClearWhiteList", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DecoderClearWhiteList();
        }

        /// <summary>
        /// Play, Stop and Pause only forward to the control. The wrapper keeps no playing state, so
        /// the control alone decides what a repeated call does.
        /// </summary>
        public virtual void Play()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Play", ActiveXInvokeKind.MethodInvoke);
            }
            // Program calls this right after assigning FileName in the Load handler, so the file
            // is handed to the control before playback is requested.
            ocx.Play();
        }

        /// <summary>
        /// Stop sends no event of its own from the wrapper. Any notification comes from the control
        /// through the multicaster.
        /// </summary>
        public virtual void Stop()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Stop", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Stop();
        }

        /// <summary>
        /// Pause is forwarded the same way. Resuming goes through another call to the control, for
        /// example Play.
        /// </summary>
        public virtual void Pause()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Pause", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Pause();
        }

        /// <summary>
        /// The position is passed to the control as a double. GetPos reads back in the same unit,
        /// while SetPosByMilliSec and GetPosByMilliSec work in milliseconds.
        /// </summary>
        public virtual void SetPos(double iPos)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetPos", ActiveXInvokeKind.MethodInvoke);
            }
            // The double goes straight to the control with no clamping to Duration, StartTime or
            // EndTime.
            ocx.SetPos(iPos);
        }

        /// <summary>
        /// Returns the control's success flag as given. A false result means the control wrote
        /// nothing it reports as successful; no exception is raised for that.
        /// </summary>
        public virtual bool SnapShot(string strFileName)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SnapShot", ActiveXInvokeKind.MethodInvoke);
            }
            // The file name string is forwarded without a check that its directory exists or can
            // be written.
            return ocx.SnapShot(strFileName);
        }

        /// <summary>
        /// Each call asks the control for the position. Nothing here caches it, so it can also be
        /// read between OnPlaying notifications.
        /// </summary>
        public virtual double GetPos()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetPos", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetPos();
        }

        /// <summary>
        /// Milliseconds variant of SetPos. For example, 1500 addresses the point one and a half
        /// seconds in, whatever unit SetPos uses.
        /// </summary>
        public virtual void SetPosByMilliSec(double iPos)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetPosByMilliSec", ActiveXInvokeKind.MethodInvoke);
            }
            // No unit conversion happens in the wrapper. The conversion belongs to the control's
            // SetPosByMilliSec.
            ocx.SetPosByMilliSec(iPos);
        }

        public virtual double GetPosByMilliSec()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetPosByMilliSec", ActiveXInvokeKind.MethodInvoke);
            }
            // The millisecond position is returned as a double, so fractions of a millisecond can
            // come through if the control reports them.
            return ocx.GetPosByMilliSec();
        }

        /// <summary>
        /// The sizes are shorts, so values above 32767 cannot be passed.
        /// </summary>
        public virtual void ResizeControl(short iwidth, short iheight)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ResizeControl", ActiveXInvokeKind.MethodInvoke);
            }
            // The two shorts are forwarded as given. A caller casting an int first gets wrapping;
            // for example, (short)70000 gives 4464.
            ocx.ResizeControl(iwidth, iheight);
        }

        /// <summary>
        /// Returns the control's success flag for the step request.
        /// </summary>
        public virtual bool StepFrame(short iFrame)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StepFrame", ActiveXInvokeKind.MethodInvoke);
            }
            // A false result does not throw, so callers who need to know whether the step happened
            // must test the returned bool.
            return ocx.StepFrame(iFrame);
        }

        /// <summary>
        /// All arguments are forwarded in the declared order. Positions and alpha are floats, and
        /// colours are unsigned 32-bit values passed through unchanged.
        /// </summary>
        public virtual void DrawImage(float iXPos, float iYPos, short iStyle, string strImageFile, uint clrTransparentColor, float iAlphaValue, short iSpeed)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawImage", ActiveXInvokeKind.MethodInvoke);
            }
            // The image path is forwarded as a string, and the wrapper does not check that the
            // file exists.
            ocx.DrawImage(iXPos, iYPos, iStyle, strImageFile, clrTransparentColor, iAlphaValue, iSpeed);
        }

        /// <summary>
        /// Returns the bitmap handle as an int, as the interop signature declares it. The caller
        /// receives the raw handle and must handle ownership.
        /// </summary>
        public virtual int SnapShot2HBITMAP()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SnapShot2HBITMAP", ActiveXInvokeKind.MethodInvoke);
            }
            // The int is returned without any conversion to an Image; SnapShot2Picture is the
            // member that returns a managed Image.
            return ocx.SnapShot2HBITMAP();
        }

        /// <summary>
        /// The control returns an OLE picture. AxHost.GetPictureFromIPicture converts it to a
        /// System.Drawing.Image so callers never deal with stdole types.
        /// </summary>
        public virtual Image SnapShot2Picture()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SnapShot2Picture", ActiveXInvokeKind.MethodInvoke);
            }
            // The picture is converted immediately rather than returned, so the stdole type stays
            // inside this wrapper.
            return AxHost.GetPictureFromIPicture(ocx.SnapShot2Picture());
        }

        /// <summary>
        /// Fifteen arguments are forwarded positionally. Reordering any of them here would silently
        /// send values to the wrong COM parameter, since many of them share a type.
        /// </summary>
        public virtual void DrawText(float iXPos, float iYPos, short iStyle, string strText, short iFontSize, string strFontName, bool bFontBold, bool bFontItalic, bool bFontUnderline, uint clrTextColor, uint clrBackgroundColor, uint clrTransparentColor, float iAlphaValue, short iSpeed, short iFormat)
        {
            // The guard runs before any argument is touched, so a not-loaded control throws the
            // state exception even when strText or strFontName is null.
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawText", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DrawText(iXPos, iYPos, iStyle, strText, iFontSize, strFontName, bFontBold, bFontItalic, bFontUnderline, clrTextColor, clrBackgroundColor, clrTransparentColor, iAlphaValue, iSpeed, iFormat);
        }

        /// <summary>
        /// Positions here are ints, while DrawImage and DrawText take float positions, so these
        /// values cannot carry fractions.
        /// </summary>
        public virtual void ShowBitmapOnDrawText(string strImageFile, int iXPos, int iYPos)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ShowBitmapOnDrawText", ActiveXInvokeKind.MethodInvoke);
            }
            // The bitmap path and the two coordinates are passed in the declared order with no
            // checks.
            ocx.ShowBitmapOnDrawText(strImageFile, iXPos, iYPos);
        }

        /// <summary>
        /// This is the reverse conversion of SnapShot2Picture. The Image is turned back into an OLE
        /// picture before the control is given it.
        /// </summary>
        public virtual void ReleasePictureBox(Image pic)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ReleasePictureBox", ActiveXInvokeKind.MethodInvoke);
            }
            // The conversion runs only after the loaded check, so passing an image while the
            // control is not loaded throws the state exception first.
            ocx.ReleasePictureBox((stdole.StdPicture)AxHost.GetIPictureFromPicture(pic));
        }

        /// <summary>
        /// The bool result is the control's, returned as is. A false result raises nothing.
        /// </summary>
        public virtual bool SetMPEG1AudioChannel(short iValue)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetMPEG1AudioChannel", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetMPEG1AudioChannel(iValue);
        }

        /// <summary>
        /// ChangePitch and ChangeTempo each take a short and return the control's success flag
        /// unchanged.
        /// </summary>
        public virtual bool ChangePitch(short iPitch)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangePitch", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangePitch(iPitch);
        }

        /// <summary>
        /// No link to UsePitchTempo is made here, because the wrapper only forwards iTempo.
        /// </summary>
        public virtual bool ChangeTempo(short iTempo)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeTempo", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangeTempo(iTempo);
        }

        public virtual bool SnapShot2ImageFile(string strImageFile, short iImageFormat)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SnapShot2ImageFile", ActiveXInvokeKind.MethodInvoke);
            }
            // The format code is a short passed unchanged. The wrapper does not map it from a
            // System.Drawing ImageFormat.
            return ocx.SnapShot2ImageFile(strImageFile, iImageFormat);
        }

        /// <summary>
        /// iLayerNo selects a layer added through AddLayer. The return value is the control's
        /// success flag.
        /// </summary>
        public virtual bool SetLayerValue(short iLayerNo, float iVideoLeft, float iVideoTop, float iVideoRight, float iVideoBottom, float iAlphaValue)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetLayerValue", ActiveXInvokeKind.MethodInvoke);
            }
            // The rectangle floats and alpha are forwarded in the order left, top, right, bottom,
            // alpha, as declared.
            return ocx.SetLayerValue(iLayerNo, iVideoLeft, iVideoTop, iVideoRight, iVideoBottom, iAlphaValue);
        }

        /// <summary>
        /// The rectangle and alpha are floats, forwarded as given. The layer is removed again only
        /// by ClearLayers.
        /// </summary>
        public virtual bool AddLayer(string strVideoFile, float iVideoLeft, float iVideoTop, float iVideoRight, float iVideoBottom, float iAlphaValue, bool bHaveAudio)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddLayer", ActiveXInvokeKind.MethodInvoke);
            }
            // bHaveAudio is the last argument and is forwarded with the rest. The returned bool
            // reports the control's result.
            return ocx.AddLayer(strVideoFile, iVideoLeft, iVideoTop, iVideoRight, iVideoBottom, iAlphaValue, bHaveAudio);
        }

        /// <summary>
        /// This removes every layer added through AddLayer.
        /// </summary>
        public virtual void ClearLayers()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ClearLayers", ActiveXInvokeKind.MethodInvoke);
            }
            // ClearLayers takes no arguments and returns nothing, so it gives no sign of how many
            // layers were removed.
            ocx.ClearLayers();
        }

        /// <summary>
        /// The Change methods for contrast, brightness, saturation and colour inversion each
        /// forward one value and return the control's success flag.
        /// </summary>
        public virtual bool ChangeContrast(short iValue)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeContrast", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangeContrast(iValue);
        }

        public virtual bool ChangeBrightness(short iValue)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeBrightness", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangeBrightness(iValue);
        }

        /// <summary>
        /// The bool is forwarded directly. Calling again with false is the only way shown here to
        /// pass the opposite value.
        /// </summary>
        public virtual bool ChangeInvertColor(bool bValue)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeInvertColor", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangeInvertColor(bValue);
        }

        public virtual bool ChangeSaturate(short iValue)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeSaturate", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangeSaturate(iValue);
        }

        /// <summary>
        /// Three shorts in R, G, B order are forwarded separately, with no packing into a single
        /// colour value such as the uint used by DrawImage.
        /// </summary>
        public virtual bool ChangeHue(short iR, short iG, short iB)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeHue", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangeHue(iR, iG, iB);
        }

        /// <summary>
        /// ChangeLightness has the same three-short signature as ChangeHue, so swapping the two
        /// calls would still compile.
        /// </summary>
        public virtual bool ChangeLightness(short iR, short iG, short iB)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeLightness", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangeLightness(iR, iG, iB);
        }

        /// <summary>
        /// pBuffer is passed as a VARIANT. The control decides which array types it accepts.
        /// </summary>
        public virtual void DrawImageFromByteArray(float iXPos, float iYPos, short iStyle, object pBuffer, uint clrTransparentColor, float iAlphaValue, short iSpeed)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DrawImageFromByteArray", ActiveXInvokeKind.MethodInvoke);
            }
            // A byte[] passed as object is marshalled by COM interop as an array inside the
            // VARIANT. No copy or conversion is made in the wrapper itself.
            ocx.DrawImageFromByteArray(iXPos, iYPos, iStyle, pBuffer, clrTransparentColor, iAlphaValue, iSpeed);
        }

        /// <summary>
        /// The same VARIANT buffer rule applies as in DrawImageFromByteArray.
        /// </summary>
        public virtual void ShowBitmapByteArrayOnDrawText(object pBuffer, int iXPos, int iYPos)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ShowBitmapByteArrayOnDrawText", ActiveXInvokeKind.MethodInvoke);
            }
            // The integer positions and the buffer go to the control in the declared order.
            ocx.ShowBitmapByteArrayOnDrawText(pBuffer, iXPos, iYPos);
        }

        /// <summary>
        /// The count is a short read live from the control each call, so it reflects the renderers
        /// available at that moment.
        /// </summary>
        public virtual short GetAudioRendererCount()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetAudioRendererCount", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetAudioRendererCount();
        }

        /// <summary>
        /// The index is passed unchecked. Valid values should come from GetAudioRendererCount.
        /// </summary>
        public virtual string GetAudioRendererName(short iIndex)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetAudioRendererName", ActiveXInvokeKind.MethodInvoke);
            }
            // The name string comes back from the control unchanged.
            return ocx.GetAudioRendererName(iIndex);
        }

        /// <summary>
        /// The owner window is passed as an int handle, as the interop declares it.
        /// </summary>
        public virtual void SetVideoWin2Owner(int nOwnerWnd)
        {
            // A caller holding a Control can pass Handle.ToInt32(). In a 64-bit process
            // IntPtr.ToInt32 throws OverflowException if the handle value does not fit in 32 bits.
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoWin2Owner", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetVideoWin2Owner(nOwnerWnd);
        }

        public virtual void SetVideoWin2PopUp(bool bValue)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoWin2PopUp", ActiveXInvokeKind.MethodInvoke);
            }
            // The SetVideoWin2 and SetVideoWnd2 methods each forward one setting and return
            // nothing, so failures show only through the control's own behaviour.
            ocx.SetVideoWin2PopUp(bValue);
        }

        public virtual void SetVideoWnd2Caption(string strCaption)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoWnd2Caption", ActiveXInvokeKind.MethodInvoke);
            }
            // The caption string is forwarded unchecked, and null goes to the control as given.
            ocx.SetVideoWnd2Caption(strCaption);
        }

        public virtual void SetVideoWnd2Pos(int iLeft, int iTop, int iwidth, int iheight)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoWnd2Pos", ActiveXInvokeKind.MethodInvoke);
            }
            // The four ints are forwarded in the declared order: left, top, width and height.
            ocx.SetVideoWnd2Pos(iLeft, iTop, iwidth, iheight);
        }

        public virtual void SetVideoWin2Style(short iStyle)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoWin2Style", ActiveXInvokeKind.MethodInvoke);
            }
            // The style is a short passed through. The wrapper defines no constants for it.
            ocx.SetVideoWin2Style(iStyle);
        }

        public virtual void SetVideoWin2AspectRatio(bool bEnable)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoWin2AspectRatio", ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetVideoWin2AspectRatio(bEnable);
        }

        public virtual void SetVideoWin2Show(bool bShow)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoWin2Show", ActiveXInvokeKind.MethodInvoke);
            }
            // bShow is forwarded as is. Nothing here tracks whether the window is currently shown.
            ocx.SetVideoWin2Show(bShow);
        }

        /// <summary>
        /// pByteBuffer is passed by ref as an int, as the interop declares it. Whatever the control
        /// writes back through it reaches the caller's variable.
        /// </summary>
        public virtual bool LoadFromMemory(ref int pByteBuffer, int iBufferLen, string strFileType)
        {
            // The guard comes before the ref argument is used, so a not-loaded control leaves the
            // caller's variable unchanged.
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LoadFromMemory", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.LoadFromMemory(ref pByteBuffer, iBufferLen, strFileType);
        }

        /// <summary>
        /// The buffer travels as an object (a COM VARIANT). iBufferLen tells the control how many
        /// bytes to read, so it should not exceed the buffer's length.
        /// </summary>
        public virtual bool LoadFromByteArray(object byteBuffer, int iBufferLen, string strFileType)
        {
            // The guard throws before byteBuffer is marshalled, so a not-loaded control never
            // receives the buffer.
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LoadFromByteArray", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.LoadFromByteArray(byteBuffer, iBufferLen, strFileType);
        }

        /// <summary>
        /// The exit key, button and type are configured through the ClearFullScreen properties. Key
        /// events in full screen arrive through FullScreenKeyDown and FullScreenKeyUp.
        /// </summary>
        public virtual void ShowFullScreen(bool bFlag)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ShowFullScreen", ActiveXInvokeKind.MethodInvoke);
            }
            // bFlag is forwarded as given. IsFullScreen reads the resulting state back from the
            // control.
            ocx.ShowFullScreen(bFlag);
        }

        /// <summary>
        /// RegisterMsg and UnRegisterMsg are forwarded without any pairing checks here. Balancing
        /// them is left to the caller.
        /// </summary>
        public virtual void RegisterMsg()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RegisterMsg", ActiveXInvokeKind.MethodInvoke);
            }
            // The call takes no arguments and returns nothing, so success or failure is not
            // visible through the wrapper.
            ocx.RegisterMsg();
        }

        public virtual void UnRegisterMsg()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("UnRegisterMsg", ActiveXInvokeKind.MethodInvoke);
            }
            // Like RegisterMsg, this is a single forwarded call with no state kept in the wrapper.
            ocx.UnRegisterMsg();
        }

        public virtual bool IsFullScreen()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("IsFullScreen", ActiveXInvokeKind.MethodInvoke);
            }
            // The result is read live, so it reflects changes made through ShowFullScreen or by
            // the exit keys and buttons set up through the ClearFullScreen properties.
            return ocx.IsFullScreen();
        }

        /// <summary>
        /// This also serves as the designer's About box delegate registered in the constructor.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);
            }
            // The dialog is shown by the control. The wrapper only forwards the request.
            ocx.AboutBox();
        }

        public virtual short AudioTrackGetCount()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AudioTrackGetCount", ActiveXInvokeKind.MethodInvoke);
            }
            // The track count is a short returned unchanged from the control.
            return ocx.AudioTrackGetCount();
        }

        /// <summary>
        /// The index should lie below AudioTrackGetCount. Out-of-range handling belongs to the
        /// control.
        /// </summary>
        public virtual string AudioTrackGetName(short iIndex)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AudioTrackGetName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.AudioTrackGetName(iIndex);
        }

        public virtual bool AudioTrackSelectStream(short iStreamIndex)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AudioTrackSelectStream", ActiveXInvokeKind.MethodInvoke);
            }
            // iStreamIndex is forwarded unchecked against AudioTrackGetCount. The returned bool is
            // the control's success flag.
            return ocx.AudioTrackSelectStream(iStreamIndex);
        }

        /// <summary>
        /// bBackFrame selects the step direction. Unlike StepFrame, no success flag is returned.
        /// </summary>
        public virtual void StepFramePro(bool bBackFrame)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StepFramePro", ActiveXInvokeKind.MethodInvoke);
            }
            // The bool selects direction only. No frame count is passed, unlike the short argument
            // that StepFrame takes.
            ocx.StepFramePro(bBackFrame);
        }

        /// <summary>
        /// Black and white list entries are passed by name. The Clear methods are the only way to
        /// empty the lists.
        /// </summary>
        public virtual void DecoderAdd2BlackList(string strDecoderName)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DecoderAdd2BlackList", ActiveXInvokeKind.MethodInvoke);
            }
            // A name added twice is forwarded twice. Whether the control keeps duplicates is up to
            // the control.
            ocx.DecoderAdd2BlackList(strDecoderName);
        }

        public virtual short GetCurGraphFiltersCount()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCurGraphFiltersCount", ActiveXInvokeKind.MethodInvoke);
            }
            // The filter count is read live, so it can change after a new file is opened.
            return ocx.GetCurGraphFiltersCount();
        }

        public virtual short GetThirdPartyDecoderCount()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetThirdPartyDecoderCount", ActiveXInvokeKind.MethodInvoke);
            }
            // The third-party decoder count is a short returned as the control reports it.
            return ocx.GetThirdPartyDecoderCount();
        }

        /// <summary>
        /// The index should come from GetCurGraphFiltersCount.
        /// </summary>
        public virtual string GetCurGraphFilterName(short iIndex)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCurGraphFilterName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCurGraphFilterName(iIndex);
        }

        /// <summary>
        /// The index should come from GetThirdPartyDecoderCount.
        /// </summary>
        public virtual string GetThirdPartyDecoderName(short iIndex)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetThirdPartyDecoderName", ActiveXInvokeKind.MethodInvoke);
            }
            // The decoder name comes from the control unchanged.
            return ocx.GetThirdPartyDecoderName(iIndex);
        }

        /// <summary>
        /// Both time bounds are doubles and the colour key is an unsigned 32-bit value, all
        /// forwarded unchanged. The result is the control's success flag.
        /// </summary>
        public virtual bool FlashOverlayAdd(string strSWFFile, int iXPos, int iYPos, int iwidth, int iheight, double iStartTime, double iEndTime, short iAlpha, uint clrKeyColor)
        {
            // The guard throws before the SWF path or any of the eight other arguments is used.
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("FlashOverlayAdd", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.FlashOverlayAdd(strSWFFile, iXPos, iYPos, iwidth, iheight, iStartTime, iEndTime, iAlpha, clrKeyColor);
        }

        /// <summary>
        /// This removes every overlay added through FlashOverlayAdd.
        /// </summary>
        public virtual void FlashOverlayClearAll()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("FlashOverlayClearAll", ActiveXInvokeKind.MethodInvoke);
            }
            // No count of removed overlays is returned, because the call is void.
            ocx.FlashOverlayClearAll();
        }

        /// <summary>
        /// The control stays loaded after this call, so the members remain callable.
        /// </summary>
        public virtual void UnloadFile()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("UnloadFile", ActiveXInvokeKind.MethodInvoke);
            }
            // The call is forwarded without clearing any wrapper field, because the wrapper holds
            // no file state of its own.
            ocx.UnloadFile();
        }

        public virtual short ExternalPlayOutGetRendererCount()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ExternalPlayOutGetRendererCount", ActiveXInvokeKind.MethodInvoke);
            }
            // The external playout renderer count is a short read live from the control.
            return ocx.ExternalPlayOutGetRendererCount();
        }

        /// <summary>
        /// The index should come from ExternalPlayOutGetRendererCount.
        /// </summary>
        public virtual string ExternalPlayOutGetRendererName(short iIndex)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ExternalPlayOutGetRendererName", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExternalPlayOutGetRendererName(iIndex);
        }

        /// <summary>
        /// A chapter file opened here stays open until ChapterCloseFile.
        /// </summary>
        public virtual bool ChapterOpenFile(string strFileName)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChapterOpenFile", ActiveXInvokeKind.MethodInvoke);
            }
            // The bool result reports whether the control opened the file. A false result throws
            // nothing.
            return ocx.ChapterOpenFile(strFileName);
        }

        public virtual short ChapterReadChapterCount()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChapterReadChapterCount", ActiveXInvokeKind.MethodInvoke);
            }
            // The count comes from the control for whichever chapter file it has open.
            return ocx.ChapterReadChapterCount();
        }

        /// <summary>
        /// The index should lie below ChapterReadChapterCount, and a chapter file must be open
        /// through ChapterOpenFile.
        /// </summary>
        public virtual double ChapterReadChapterTime(short index)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChapterReadChapterTime", ActiveXInvokeKind.MethodInvoke);
            }
            // The index is forwarded unchecked, and the double time comes back unchanged.
            return ocx.ChapterReadChapterTime(index);
        }

        public virtual string ChapterReadChapterName(short index)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChapterReadChapterName", ActiveXInvokeKind.MethodInvoke);
            }
            // The chapter name string is returned as the control gives it.
            return ocx.ChapterReadChapterName(index);
        }

        public virtual void ChapterCloseFile()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChapterCloseFile", ActiveXInvokeKind.MethodInvoke);
            }
            // ChapterCloseFile returns nothing, so closing when no file is open gives no sign
            // through the wrapper.
            ocx.ChapterCloseFile();
        }

        /// <summary>
        /// Returns whether the control accepted the URL. Progress and failures later arrive through
        /// OnStreamingStatus, OnStreamingBuffered and OnStreamingErrorMsg.
        /// </summary>
        public virtual bool StreamingLoadFromURL(string strURL)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StreamingLoadFromURL", ActiveXInvokeKind.MethodInvoke);
            }
            // The URL string is forwarded unchanged. A true result means only that the request was
            // accepted, not that data has arrived.
            return ocx.StreamingLoadFromURL(strURL);
        }

        public virtual void StreamingPlay()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StreamingPlay", ActiveXInvokeKind.MethodInvoke);
            }
            // StreamingPlay, StreamingStop and StreamingPause mirror Play, Stop and Pause but call
            // separate members on the control.
            ocx.StreamingPlay();
        }

        public virtual void StreamingStop()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StreamingStop", ActiveXInvokeKind.MethodInvoke);
            }
            // No streaming state is kept in the wrapper, so this only forwards the request.
            ocx.StreamingStop();
        }

        public virtual void StreamingPause()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StreamingPause", ActiveXInvokeKind.MethodInvoke);
            }
            // The pause is forwarded. The wrapper does not suppress streaming events while paused.
            ocx.StreamingPause();
        }

        /// <summary>
        /// The buffer size is forwarded as given. Playback then starts from the control's side, not
        /// from this wrapper.
        /// </summary>
        public virtual void StreamingAutoPlayAfterBuffered(int iBufferSize)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StreamingAutoPlayAfterBuffered", ActiveXInvokeKind.MethodInvoke);
            }
            // The int is passed unchanged, so zero or a negative size reaches the control as
            // given.
            ocx.StreamingAutoPlayAfterBuffered(iBufferSize);
        }

        /// <summary>
        /// Sizes are 32-bit ints as the interop declares them.
        /// </summary>
        public virtual int StreamingGetDownloadedSize()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StreamingGetDownloadedSize", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.StreamingGetDownloadedSize();
        }

        /// <summary>
        /// Progress can be derived as downloaded size divided by file size; for example, 2,500,000
        /// of 10,000,000 gives 0.25. Both are ints, so in C# one must be cast to double first, or
        /// the division yields 0.
        /// </summary>
        public virtual int StreamingGetFileSize()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StreamingGetFileSize", ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.StreamingGetFileSize();
        }

        public virtual void StreamingSetPos(double iPos)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StreamingSetPos", ActiveXInvokeKind.MethodInvoke);
            }
            // Streaming seeks go through this member rather than SetPos, and the double is
            // forwarded unchanged.
            ocx.StreamingSetPos(iPos);
        }

        public virtual void DecoderAdd2WhiteList(string strDecoderName)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DecoderAdd2WhiteList", ActiveXInvokeKind.MethodInvoke);
            }
            // A name added twice is forwarded twice, as with the black list.
            ocx.DecoderAdd2WhiteList(strDecoderName);
        }

        /// <summary>
        /// Empties the decoder black list filled by DecoderAdd2BlackList.
        /// </summary>
        public virtual void DecoderClearBlackList()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DecoderClearBlackList", ActiveXInvokeKind.MethodInvoke);
            }
            // After this call the white list is empty as far as the control reports. The wrapper
            // keeps no copy to compare.
            ocx.DecoderClearBlackList();
        }


        /// <summary>
        /// AxHost calls this to hook the control's outgoing events. The multicaster must exist
        /// before the connection point is made, because the control starts calling into it as soon
        /// as the cookie connects.
        /// </summary>
        protected override void CreateSink()
        {
            // Both steps sit in one try, so if the multicaster constructor throws,
            // eventMulticaster stays as it was and no connection is attempted.
            try
            {
                // The multicaster is handed this control so it can forward each COM event to the
                // matching internal RaiseOn method below.
                eventMulticaster = new AxMoviePlayerEventMulticaster(this);
                // This connects to the _DMoviePlayerEvents source interface on ocx. If ocx is null
                // or the control does not expose that interface, the exception is discarded and
                // cookie stays null, so no player events are ever raised.
                cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(MOVIEPLAYERLib._DMoviePlayerEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this to unhook events before the control is released. It must undo exactly
        /// the connection made in CreateSink.
        /// </summary>
        protected override void DetachSink()
        {
            // Only the connection is broken here. The multicaster stays in its field, and cookie
            // is not set back to null.
            try
            {
                // If CreateSink failed, cookie is null here and the resulting exception is
                // discarded along with any error from Disconnect itself, so tearing down the
                // control never throws from this method.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }


        /// <summary>
        /// Called by AxHost once the ActiveX control exists. It caches the control's dispatch
        /// interface in ocx, which every guarded member checks. If the cast fails, the exception is
        /// discarded and ocx stays null, so every property and method then throws
        /// InvalidActiveXStateException rather than a cast error.
        /// </summary>
        protected override void AttachInterfaces()
        {
            // GetOcx returns the object AxHost created. An explicit cast to an interface it does
            // not implement throws InvalidCastException, and the catch below absorbs it.
            try
            {
                // The cast to _DMoviePlayer must succeed for anything below to work. Every member
                // calls the control through this interface, so it has to stay the interface the
                // control really implements.
                ocx = (MOVIEPLAYERLib._DMoviePlayer)GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// The null check skips raising when no handler is attached. Handlers run on whatever
        /// thread the control uses to fire its events, with sender as passed by the multicaster.
        /// </summary>
        internal void RaiseOnOnCompleted(object sender, EventArgs e)
        {
            // Each RaiseOn method raises only the one event it is named for.
            if (OnCompleted != null)
            {
                // The delegate is multicast, so handlers run in subscription order. An exception
                // from one handler stops the rest and propagates back to the caller of this
                // method.
                OnCompleted(sender, e);
            }
        }

        /// <summary>
        /// These methods are internal, so only code in this assembly, such as the multicaster, can
        /// fire the public events.
        /// </summary>
        internal void RaiseOnDblClick(object sender, EventArgs e)
        {
            if (DblClick != null)
            {
                DblClick(sender, e);
            }
        }

        /// <summary>
        /// ClickEvent is raised here. The inherited Control.Click is not raised by this path.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (ClickEvent != null)
            {
                ClickEvent(sender, e);
            }
        }

        /// <summary>
        /// e is the interop event class, passed through as the multicaster built it. No conversion
        /// to Windows Forms MouseEventArgs happens here.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, _DMoviePlayerEvents_MouseMoveEvent e)
        {
            if (MouseMoveEvent != null)
            {
                MouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// MouseDownEvent receives its own interop argument class, unchanged.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _DMoviePlayerEvents_MouseDownEvent e)
        {
            if (MouseDownEvent != null)
            {
                MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, _DMoviePlayerEvents_MouseUpEvent e)
        {
            if (MouseUpEvent != null)
            {
                MouseUpEvent(sender, e);
            }
        }

        /// <summary>
        /// Program's console output depends on this path. With no handler attached, the
        /// notification is dropped here.
        /// </summary>
        internal void RaiseOnOnPlaying(object sender, _DMoviePlayerEvents_OnPlayingEvent e)
        {
            if (OnPlaying != null)
            {
                OnPlaying(sender, e);
            }
        }

        /// <summary>
        /// MouseEnterEvent gets plain EventArgs from the multicaster, so no position data is
        /// available to handlers.
        /// </summary>
        internal void RaiseOnMouseEnterEvent(object sender, EventArgs e)
        {
            if (MouseEnterEvent != null)
            {
                MouseEnterEvent(sender, e);
            }
        }

        internal void RaiseOnMouseLeaveEvent(object sender, EventArgs e)
        {
            if (MouseLeaveEvent != null)
            {
                MouseLeaveEvent(sender, e);
            }
        }

        /// <summary>
        /// This fires only when the multicaster receives the matching COM event, which requires the
        /// connection made in CreateSink.
        /// </summary>
        internal void RaiseOnOnStreamingBuffered(object sender, _DMoviePlayerEvents_OnStreamingBufferedEvent e)
        {
            if (OnStreamingBuffered != null)
            {
                OnStreamingBuffered(sender, e);
            }
        }

        /// <summary>
        /// The error argument is forwarded unchanged. The wrapper does not turn it into an
        /// exception.
        /// </summary>
        internal void RaiseOnOnStreamingErrorMsg(object sender, _DMoviePlayerEvents_OnStreamingErrorMsgEvent e)
        {
            if (OnStreamingErrorMsg != null)
            {
                OnStreamingErrorMsg(sender, e);
            }
        }

        /// <summary>
        /// Status notifications follow the same path. With no subscriber attached, nothing happens.
        /// </summary>
        internal void RaiseOnOnStreamingStatus(object sender, _DMoviePlayerEvents_OnStreamingStatusEvent e)
        {
            if (OnStreamingStatus != null)
            {
                OnStreamingStatus(sender, e);
            }
        }

        /// <summary>
        /// Key events in full screen arrive here instead of through the form's own keyboard events.
        /// </summary>
        internal void RaiseOnFullScreenKeyUp(object sender, _DMoviePlayerEvents_FullScreenKeyUpEvent e)
        {
            if (FullScreenKeyUp != null)
            {
                FullScreenKeyUp(sender, e);
            }
        }

        /// <summary>
        /// FullScreenKeyDown uses its own interop argument class, passed on without changes.
        /// </summary>
        internal void RaiseOnFullScreenKeyDown(object sender, _DMoviePlayerEvents_FullScreenKeyDownEvent e)
        {
            if (FullScreenKeyDown != null)
            {
                FullScreenKeyDown(sender, e);
            }
        }
    }
}
