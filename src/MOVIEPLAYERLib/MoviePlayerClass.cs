/*
 * Declares MoviePlayerClass, the managed face of the player's ActiveX control, whose properties,
 * methods and events are all extern. The dispatch map is as follows: properties use ids 1 to 46,
 * except UseEVR at 123; methods use 47 to 92 and 124 to 153; AboutBox uses -552. No member here
 * uses 93 to 122. Values are converted at the boundary according to their attributes: strings as
 * BSTR, the object parameters as VARIANT, pictures as interface pointers and colours as uint
 * OLE_COLOR. The class has no fields, so every value read back is whatever the COM object holds at
 * that moment. Several groups pair a short count getter with an indexed name getter, and callers
 * should read the count first.
 */
namespace MOVIEPLAYERLib
{
    /// <summary>
    /// A runtime-callable wrapper around the player's COM control. Creating it with new activates
    /// the coclass registered under the Guid below, and every extern member forwards to that COM
    /// object. The field layout and the member order must not change, because the runtime binds
    /// this class against the type library it mirrors.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("MOVIEPLAYERLib._DMoviePlayerEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.GuidAttribute("F4A32EAF-F30D-466D-BEC8-F4ED86CAF84E")]
    public class MoviePlayerClass : _DMoviePlayer, MoviePlayer, _DMoviePlayerEvents_Event {
        
        /// <summary>
        /// Dispatch id 1. Both accessors pass a double straight to the control, so any rounding or
        /// range limit belongs to the control and not to this class.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern double Duration { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 2. The int crosses unchanged and nothing here clamps it, so any range
        /// checking happens inside the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern int SoundVolume { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// A bool on a dispatch member is marshalled as VARIANT_BOOL, where true is -1 and false is
        /// 0, and the runtime converts it in both directions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern bool AspectRatio { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// The setter copies the managed string into a new BSTR for the call, and the getter turns
        /// the returned BSTR into a new managed string. Reading the property twice therefore gives
        /// two separate string instances.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern string FileName { [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// VideoHeight (5) and VideoWidth (6) are separate dispatch ids. Reading both takes two
        /// calls to the control, and the pair is not read as one atomic step.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern int VideoHeight { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 6. It is an int like VideoHeight, and it has a setter like every other
        /// property in this class.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern int VideoWidth { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 7. The double passes through unchanged, with no managed rounding.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern double FrameRate { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 8. The double is sent as given, so a zero or negative value reaches the
        /// control unchecked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern double PlaybackRate { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 9. It is independent of CursorFileName (10), and each needs its own call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern bool ShowCustomCursor { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 10. The path is marshalled as BSTR in both directions, like FileName.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern string CursorFileName { [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 11. The value is a signed int, so negative values pass through as they are.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern int AudioBalance { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// A short holds only -32768 to 32767. A cast such as (short)40000 wraps to 40000 - 65536 =
        /// -25536 before the control ever sees it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual extern short ScrollTextPage { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 13. It is a separate dispatch member from ChangePitch (64) and ChangeTempo
        /// (65), and setting it makes no call to them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual extern bool UsePitchTempo { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 14. The bool is marshalled as VARIANT_BOOL, the same as the other flag
        /// properties.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern bool IsEOFfirstframe { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 15. Setting the flag is a single property write and does not call
        /// ChangeContrast, ChangeBrightness or the other colour methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern bool UseVideoColor { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 16. It has the same short type as the index taken by GetAudioRendererName,
        /// and nothing here checks it against GetAudioRendererCount.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern short AudioRenderer { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// StartTime (17) and EndTime (18) are separate doubles written by separate calls. Nothing
        /// here keeps StartTime below EndTime.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern double StartTime { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 18. A value written here is not compared with StartTime or Duration on the
        /// managed side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        public virtual extern double EndTime { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// The three ClearFullScreen properties, ids 19 to 21, are independent shorts, and each
        /// needs its own call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern short ClearFullScreenKey { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 20. It is a short, so the same -32768 to 32767 limit applies.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern short ClearFullScreenMouseButton { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 21. It is written independently of ids 19 and 20.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        public virtual extern short ClearFullScreenType { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 22. The bool is marshalled as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern bool UseMsWMVParser { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Typed as the MYDECODERFILTERTYPE enum. The runtime passes the enum's underlying integer,
        /// so any integer cast to the enum reaches the control unchecked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        public virtual extern MOVIEPLAYERLib.MYDECODERFILTERTYPE DecoderFilterType { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 24. It is set separately from DecoderFilterType (23), so changing one leaves
        /// the other as it was.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        public virtual extern bool UseDecoderFilter { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// AudioBitrate (25) and VideoBitrate (26) are ints read with separate calls. Their sum for
        /// a total is computed in managed code, where two values near 2147483647 would overflow.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern int AudioBitrate { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 26. It is an int taken straight from the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        public virtual extern int VideoBitrate { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 27. It is an int with no managed conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        public virtual extern int AudioSampleRate { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 28. It is a short, unlike the int rates above.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        public virtual extern short AudioChannels { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// VideoStreamCount (29) and AudioStreamCount (30) are shorts, so a loop over them fits in
        /// a short or an int index.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        public virtual extern short VideoStreamCount { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 30. It is a separate value from AudioTrackGetCount (124), which also returns
        /// a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        public virtual extern short AudioStreamCount { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch ids 31 to 33 are strings marshalled as BSTR, and each read returns a new
        /// managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        public virtual extern string MediaContainerName { [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 32. It is a BSTR string, like id 31.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        public virtual extern string VideoStreamFormat { [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 33. It is a BSTR string, like ids 31 and 32.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        public virtual extern string AudioStreamFormat { [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 34. It is a VARIANT_BOOL flag that sits next to ExternalRenderer (35) and
        /// UseEVR (123).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        public virtual extern bool UseVMR9 { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 35. It is a short, separate from the bool UseExternalPlayoutCard (36).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        public virtual extern short ExternalRenderer { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 36. It is independent of ExternalPlayOutGetRendererCount (136) and
        /// ExternalPlayOutGetRendererName (137), which are plain methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        public virtual extern bool UseExternalPlayoutCard { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 37. It is a property distinct from the overlay methods FlashOverlayAdd (133)
        /// and FlashOverlayClearAll (134).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        public virtual extern bool UseFlashOverlay { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// The volume group spans ids 38 to 45. It has one double, VolumeGain, one short,
        /// VolumeAudioChannel, and six bools, each written with its own call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        public virtual extern bool UseVolumeBoost { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 39. The double is sent unchanged, and no range check is made here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        public virtual extern double VolumeGain { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 40. It is a VARIANT_BOOL flag in the volume group.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        public virtual extern bool VolumeAutoGain { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 41. It is separate from VolumeNormalizeMatrix (44).
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        public virtual extern bool VolumeNormalize { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 42. It is a VARIANT_BOOL flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        public virtual extern bool VolumeVoiceControl { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 43. It is a VARIANT_BOOL flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        public virtual extern bool VolumeExpandStereo { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 44. It is distinct from VolumeNormalize (41), so setting one does not write
        /// the other.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        public virtual extern bool VolumeNormalizeMatrix { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 45. It is a short in the usual -32768 to 32767 range.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        public virtual extern short VolumeAudioChannel { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// 0x7b is 7 × 16 + 11 = 123. UseEVR is declared between ids 45 and 46, but it dispatches
        /// just below AudioTrackGetCount at 124.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(0x7b)]
        public virtual extern bool UseEVR { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Dispatch id 46 directly follows 45 in the numbering, even though UseEVR is declared
        /// between them. The value is copied into a BSTR for the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        public virtual extern string LicenseKey { [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        
        /// <summary>
        /// Extern events have add and remove accessors supplied by the runtime. Those accessors
        /// attach handlers through the source interface named in ComSourceInterfaces, whose string
        /// is a null-separated list ending in a double null. There is no managed delegate field to
        /// inspect or clear.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_OnCompletedEventHandler OnCompleted;
        /// <summary>
        /// Click and DblClick are separate events. A double click delivers whatever sequence of the
        /// two the control sends.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_ClickEventHandler Click;
        /// <summary>
        /// Its handler type is _DMoviePlayerEvents_DblClickEventHandler, which is distinct from the
        /// Click handler type.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_DblClickEventHandler DblClick;
        /// <summary>
        /// MouseMove, MouseDown and MouseUp carry the button, shift, x and y fields of their own
        /// argument classes.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_MouseMoveEventHandler MouseMove;
        /// <summary>
        /// Its handler takes _DMoviePlayerEvents_MouseDownEvent.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_MouseDownEventHandler MouseDown;
        /// <summary>
        /// Its handler takes _DMoviePlayerEvents_MouseUpEvent.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_MouseUpEventHandler MouseUp;
        /// <summary>
        /// Handlers receive iCurrent as a double and strTime as a string in one argument object.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_OnPlayingEventHandler OnPlaying;
        /// <summary>
        /// MouseEnter and MouseLeave use their own handler types, so a single method is attached to
        /// each separately.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_MouseEnterEventHandler MouseEnter;
        /// <summary>
        /// Its handler type is _DMoviePlayerEvents_MouseLeaveEventHandler.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_MouseLeaveEventHandler MouseLeave;
        /// <summary>
        /// The three streaming events carry doubles or a string in their argument classes. They
        /// correspond one to one with the callbacks of the same names in the multicaster.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_OnStreamingBufferedEventHandler OnStreamingBuffered;
        /// <summary>
        /// Its handler receives strMessage in a _DMoviePlayerEvents_OnStreamingErrorMsgEvent.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_OnStreamingErrorMsgEventHandler OnStreamingErrorMsg;
        /// <summary>
        /// Its handler receives iDownloadRate and iAvailableData as doubles.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_OnStreamingStatusEventHandler OnStreamingStatus;
        /// <summary>
        /// FullScreenKeyUp and FullScreenKeyDown each deliver iChar and iFlags as shorts.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_FullScreenKeyUpEventHandler FullScreenKeyUp;
        /// <summary>
        /// Its handler takes _DMoviePlayerEvents_FullScreenKeyDownEvent.
        /// </summary>
        public virtual extern event _DMoviePlayerEvents_FullScreenKeyDownEventHandler FullScreenKeyDown;
        
        /// <summary>
        /// Each member pairs InternalCall with a DispId. The runtime routes the call to the COM
        /// object by that dispatch id, not by the method name. Renaming a method is harmless for
        /// the call, but changing a DispId sends the call to a different member of the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        public virtual extern void Play();
        
        /// <summary>
        /// Dispatch id 48, with no arguments. The streaming source uses StreamingStop (145)
        /// instead.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        public virtual extern void Stop();
        
        /// <summary>
        /// Dispatch id 49, with no arguments or result, so the managed side gets no value that
        /// confirms the pause.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        public virtual extern void Pause();
        
        /// <summary>
        /// The value passed to SetPos uses a different scale from SetPosByMilliSec. Keep each
        /// setter with its own getter, GetPos or GetPosByMilliSec, so a saved position is restored
        /// on the same scale.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        public virtual extern void SetPos(double iPos);
        
        /// <summary>
        /// The bool result comes back from the control. Check it, because a failed write is
        /// reported only through this value in the managed signature.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        public virtual extern bool SnapShot([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFileName);
        
        /// <summary>
        /// Dispatch id 52. Each read is a fresh call to the control and returns a double with no
        /// managed conversion.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        public virtual extern double GetPos();
        
        /// <summary>
        /// Dispatch id 53. It takes a double like SetPos but dispatches to a different member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        public virtual extern void SetPosByMilliSec(double iPos);
        
        /// <summary>
        /// Dispatch id 54. Each read is a fresh call that returns a double.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        public virtual extern double GetPosByMilliSec();
        
        /// <summary>
        /// Both sizes are shorts. A form width cast down from int wraps above 32767, for example
        /// (short)33000 becomes 33000 - 65536 = -32536.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        public virtual extern void ResizeControl(short iwidth, short iheight);
        
        /// <summary>
        /// Dispatch id 56. It takes a short and returns a bool from the control, so check the
        /// result before assuming the step happened.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        public virtual extern bool StepFrame(short iFrame);
        
        /// <summary>
        /// OLE_COLOR parameters are passed as uint in the COM layout 0x00BBGGRR, with red in the
        /// low byte. For example, pure red is 0x000000FF, not the 0xFFFF0000 that
        /// System.Drawing.Color.ToArgb gives. Use ColorTranslator.ToOle to convert.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        public virtual extern void DrawImage(float iXPos, float iYPos, short iStyle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strImageFile, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTransparentColor, float iAlphaValue, short iSpeed);
        
        /// <summary>
        /// The bitmap handle comes back as a 32-bit int. Wrap it in an IntPtr before handing it to
        /// GDI or to Image.FromHbitmap.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        public virtual extern int SnapShot2HBITMAP();
        
        /// <summary>
        /// The picture object is returned as a COM interface. Pass it to ReleasePictureBox when
        /// finished, so the control can let go of the image it created for this call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern stdole.StdPicture SnapShot2Picture();
        
        /// <summary>
        /// The three colour arguments use the same 0x00BBGGRR OLE_COLOR layout as DrawImage. A text
        /// colour built with Color.ToArgb will have its red and blue channels swapped.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        public virtual extern void DrawText(float iXPos, float iYPos, short iStyle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strText, short iFontSize, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFontName, bool bFontBold, bool bFontItalic, bool bFontUnderline, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTextColor, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrBackgroundColor, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTransparentColor, float iAlphaValue, short iSpeed, short iFormat);
        
        /// <summary>
        /// Dispatch id 61. The image path goes as BSTR and the position as two ints.
        /// ShowBitmapByteArrayOnDrawText (77) takes the image as bytes instead.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        public virtual extern void ShowBitmapOnDrawText([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strImageFile, int iXPos, int iYPos);
        
        /// <summary>
        /// Takes back a picture produced by SnapShot2Picture. The argument is marshalled as the
        /// interface pointer itself.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        public virtual extern void ReleasePictureBox([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] stdole.StdPicture pic);
        
        /// <summary>
        /// Dispatch id 63. The short passes unchanged, and the bool result is the only managed sign
        /// of the outcome.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        public virtual extern bool SetMPEG1AudioChannel(short iValue);
        
        /// <summary>
        /// ChangePitch (64) and ChangeTempo (65) each take one short and return a bool, and each is
        /// a separate call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        public virtual extern bool ChangePitch(short iPitch);
        
        /// <summary>
        /// Dispatch id 65. It returns the control's bool unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        public virtual extern bool ChangeTempo(short iTempo);
        
        /// <summary>
        /// Dispatch id 66. The file path is a BSTR and the format is a short. It returns a bool, as
        /// SnapShot (51) does.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        public virtual extern bool SnapShot2ImageFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strImageFile, short iImageFormat);
        
        /// <summary>
        /// The layer number is a short and the four edges and alpha are floats passed as given.
        /// Nothing here checks that left is below right or top below bottom.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        public virtual extern bool SetLayerValue(short iLayerNo, float iVideoLeft, float iVideoTop, float iVideoRight, float iVideoBottom, float iAlphaValue);
        
        /// <summary>
        /// Dispatch id 68. The path is marshalled as BSTR, followed by the same four float edges
        /// and alpha as SetLayerValue and a bool. The bool result should be checked before the
        /// layer is used.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        public virtual extern bool AddLayer([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strVideoFile, float iVideoLeft, float iVideoTop, float iVideoRight, float iVideoBottom, float iAlphaValue, bool bHaveAudio);
        
        /// <summary>
        /// Dispatch id 69. It takes no arguments, so it cannot target a single layer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        public virtual extern void ClearLayers();
        
        /// <summary>
        /// The colour adjusters, ids 70 to 75, each return a bool from the control.
        /// ChangeInvertColor takes a bool, and the others take shorts.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        public virtual extern bool ChangeContrast(short iValue);
        
        /// <summary>
        /// Dispatch id 71. It takes one short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        public virtual extern bool ChangeBrightness(short iValue);
        
        /// <summary>
        /// Dispatch id 72. It is the only adjuster in the group that takes a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        public virtual extern bool ChangeInvertColor(bool bValue);
        
        /// <summary>
        /// Dispatch id 73. It takes one short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        public virtual extern bool ChangeSaturate(short iValue);
        
        /// <summary>
        /// ChangeHue (74) and ChangeLightness (75) take three shorts in R, G, B order. This is not
        /// the packed 0x00BBGGRR order of the uint colour arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        public virtual extern bool ChangeHue(short iR, short iG, short iB);
        
        /// <summary>
        /// Dispatch id 75. It takes three shorts, like ChangeHue.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        public virtual extern bool ChangeLightness(short iR, short iG, short iB);
        
        /// <summary>
        /// pBuffer is marshalled as a VARIANT. A managed byte[] therefore reaches the control as a
        /// SAFEARRAY of bytes inside that VARIANT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        public virtual extern void DrawImageFromByteArray(float iXPos, float iYPos, short iStyle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object pBuffer, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTransparentColor, float iAlphaValue, short iSpeed);
        
        /// <summary>
        /// This method uses the same VARIANT byte-array marshalling as DrawImageFromByteArray.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        public virtual extern void ShowBitmapByteArrayOnDrawText([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object pBuffer, int iXPos, int iYPos);
        
        /// <summary>
        /// The count comes back as a short. A loop from 0 to count - 1 covers the valid indexes,
        /// and a count of 0 means the loop body never runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        public virtual extern short GetAudioRendererCount();
        
        /// <summary>
        /// The index is a short, so it is limited to the range 0 to 32767. Read it against
        /// GetAudioRendererCount rather than a fixed bound.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetAudioRendererName(short iIndex);
        
        /// <summary>
        /// The owner window handle is passed as a 32-bit int. Convert a Control.Handle with ToInt32
        /// before passing it here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        public virtual extern void SetVideoWin2Owner(int nOwnerWnd);
        
        /// <summary>
        /// Dispatch id 81. It takes a bool, which is marshalled as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(81)]
        public virtual extern void SetVideoWin2PopUp(bool bValue);
        
        /// <summary>
        /// Dispatch id 82. The caption is copied into a BSTR for the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(82)]
        public virtual extern void SetVideoWnd2Caption([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strCaption);
        
        /// <summary>
        /// The position and size are whole pixels. They are ints here, unlike ResizeControl, which
        /// takes shorts and so cannot go above 32767.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(83)]
        public virtual extern void SetVideoWnd2Pos(int iLeft, int iTop, int iwidth, int iheight);
        
        /// <summary>
        /// Dispatch id 84. The style is a short passed unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(84)]
        public virtual extern void SetVideoWin2Style(short iStyle);
        
        /// <summary>
        /// Dispatch id 85. This method is separate from the AspectRatio property (3), so setting
        /// one does not set the other.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(85)]
        public virtual extern void SetVideoWin2AspectRatio(bool bEnable);
        
        /// <summary>
        /// Dispatch id 86. It takes one bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(86)]
        public virtual extern void SetVideoWin2Show(bool bShow);
        
        /// <summary>
        /// pByteBuffer is passed by reference, so the control receives the address of this single
        /// int. Pin the first element of the buffer and pass it by ref, with iBufferLen giving the
        /// size of the whole buffer. The GC must not move the buffer while the call runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(87)]
        public virtual extern bool LoadFromMemory(
                        ref int pByteBuffer, int iBufferLen, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFileType);
        
        /// <summary>
        /// This is the VARIANT counterpart of LoadFromMemory. The byte[] is copied into a SAFEARRAY
        /// for the call, so no pinning is needed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(88)]
        public virtual extern bool LoadFromByteArray([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ByteBuffer, int iBufferLen, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFileType);
        
        /// <summary>
        /// Dispatch id 89. It returns nothing, and IsFullScreen (92) is the call that reads the
        /// state back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(89)]
        public virtual extern void ShowFullScreen(bool bFlag);
        
        /// <summary>
        /// RegisterMsg and UnRegisterMsg form a pair. Call UnRegisterMsg for every RegisterMsg
        /// call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(90)]
        public virtual extern void RegisterMsg();
        
        /// <summary>
        /// Dispatch id 91. It takes no arguments and pairs with RegisterMsg (90).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(91)]
        public virtual extern void UnRegisterMsg();
        
        /// <summary>
        /// Dispatch id 92. It returns the control's bool for the current full-screen state.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(92)]
        public virtual extern bool IsFullScreen();
        
        /// <summary>
        /// DispId -552 is the standard OLE dispatch id for an ActiveX About box. It is negative by
        /// that convention and must stay negative.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// This count bounds the iIndex values taken by AudioTrackGetName and the stream index
        /// taken by AudioTrackSelectStream.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(124)]
        public virtual extern short AudioTrackGetCount();
        
        /// <summary>
        /// Dispatch id 125. The name comes back as a BSTR and is turned into a new managed string
        /// on each call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(125)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string AudioTrackGetName(short iIndex);
        
        /// <summary>
        /// Dispatch id 126. The index is a short, and the bool result is the only managed
        /// indication of success.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(126)]
        public virtual extern bool AudioTrackSelectStream(short iStreamIndex);
        
        /// <summary>
        /// Dispatch id 127. It takes a single bool and returns nothing, unlike StepFrame (56),
        /// which takes a short and returns a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(127)]
        public virtual extern void StepFramePro(bool bBackFrame);
        
        /// <summary>
        /// The black list and the white list are filled by name, one call per decoder. Each list
        /// has its own clear call, DecoderClearBlackList and DecoderClearWhiteList, so clearing one
        /// list leaves the other as it is.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(128)]
        public virtual extern void DecoderAdd2BlackList([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strDecoderName);
        
        /// <summary>
        /// This count bounds the index passed to GetCurGraphFilterName.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(129)]
        public virtual extern short GetCurGraphFiltersCount();
        
        /// <summary>
        /// This count bounds the index passed to GetThirdPartyDecoderName.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(130)]
        public virtual extern short GetThirdPartyDecoderCount();
        
        /// <summary>
        /// Dispatch id 131. The name is returned as BSTR, and the index is a short checked only by
        /// the control.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(131)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetCurGraphFilterName(short iIndex);
        
        /// <summary>
        /// Dispatch id 132. The name is returned as BSTR, and the index is a short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(132)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetThirdPartyDecoderName(short iIndex);
        
        /// <summary>
        /// iStartTime and iEndTime are doubles, and iAlpha is a short. clrKeyColor uses the same
        /// OLE_COLOR 0x00BBGGRR layout as the other colour arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(133)]
        public virtual extern bool FlashOverlayAdd([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strSWFFile, int iXPos, int iYPos, int iwidth, int iheight, double iStartTime, double iEndTime, short iAlpha, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrKeyColor);
        
        /// <summary>
        /// Dispatch id 134. It takes no arguments, and no method here removes a single overlay
        /// added by FlashOverlayAdd.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(134)]
        public virtual extern void FlashOverlayClearAll();
        
        /// <summary>
        /// Dispatch id 135. It takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(135)]
        public virtual extern void UnloadFile();
        
        /// <summary>
        /// This count bounds the index passed to ExternalPlayOutGetRendererName.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(136)]
        public virtual extern short ExternalPlayOutGetRendererCount();
        
        /// <summary>
        /// Dispatch id 137. The name is returned as BSTR, and the index is a short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(137)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ExternalPlayOutGetRendererName(short iIndex);
        
        /// <summary>
        /// The Chapter calls use a file that is opened here and closed with ChapterCloseFile. Call
        /// the ChapterRead methods between those two calls, with the index below
        /// ChapterReadChapterCount.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(138)]
        public virtual extern bool ChapterOpenFile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strFileName);
        
        /// <summary>
        /// Dispatch id 139. The count is a short, so the indexes go from 0 to count - 1, and a
        /// count of 0 means there is nothing to read.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(139)]
        public virtual extern short ChapterReadChapterCount();
        
        /// <summary>
        /// Dispatch id 140. It returns a double for the given short index.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(140)]
        public virtual extern double ChapterReadChapterTime(short index);
        
        /// <summary>
        /// Dispatch id 141. The name is returned as BSTR, and each call yields a new managed
        /// string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(141)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ChapterReadChapterName(short index);
        
        /// <summary>
        /// Dispatch id 142. It takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(142)]
        public virtual extern void ChapterCloseFile();
        
        /// <summary>
        /// The Streaming members act on the source opened by StreamingLoadFromURL. They are
        /// separate from Play, Stop, Pause and SetPos, which act on the normal playback.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(143)]
        public virtual extern bool StreamingLoadFromURL([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strURL);
        
        /// <summary>
        /// Dispatch id 144. It takes no arguments and returns nothing, so a failure to start is not
        /// returned here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(144)]
        public virtual extern void StreamingPlay();
        
        /// <summary>
        /// Dispatch id 145. It takes no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(145)]
        public virtual extern void StreamingStop();
        
        /// <summary>
        /// Dispatch id 146. It takes no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(146)]
        public virtual extern void StreamingPause();
        
        /// <summary>
        /// Dispatch id 147. The size is an int passed unchanged, so a negative value reaches the
        /// control unchecked.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(147)]
        public virtual extern void StreamingAutoPlayAfterBuffered(int iBufferSize);
        
        /// <summary>
        /// The downloaded size and the file size are 32-bit ints. Any sizes compared against them
        /// must fit in an int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(148)]
        public virtual extern int StreamingGetDownloadedSize();
        
        /// <summary>
        /// Dispatch id 149. To get a fraction, convert to double first: in int arithmetic 512 /
        /// 2048 is 0, while 512.0 / 2048 is 0.25.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(149)]
        public virtual extern int StreamingGetFileSize();
        
        /// <summary>
        /// Dispatch id 150. It takes a double and is separate from SetPos (50) and SetPosByMilliSec
        /// (53).
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(150)]
        public virtual extern void StreamingSetPos(double iPos);
        
        /// <summary>
        /// Dispatch id 151. The decoder name is copied into a BSTR, and the list is filled one name
        /// per call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(151)]
        public virtual extern void DecoderAdd2WhiteList([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string strDecoderName);
        
        /// <summary>
        /// Dispatch id 152. It takes no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(152)]
        public virtual extern void DecoderClearBlackList();
        
        /// <summary>
        /// Dispatch id 153, the highest positive id in the class. It takes no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(153)]
        public virtual extern void DecoderClearWhiteList();
    }
}
