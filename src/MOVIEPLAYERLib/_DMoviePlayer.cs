/*
 * Declares a managed view of a movie player ActiveX control's dispatch interface, which .NET code
 * uses to read and write the control's settings and to call its playback, overlay, snapshot,
 * layer, chapter, streaming and decoder-list operations. Every member carries a DispId, and each
 * call is sent through IDispatch::Invoke under that id. Strings cross the boundary as BSTRs,
 * colors as OLE_COLOR values, and byte buffers as VARIANTs. The MoviePlayer coclass interface
 * joins this dispatch interface with the event interface, so one reference gives both calls and
 * event subscriptions.
 */
namespace MOVIEPLAYERLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Because the interface is IDispatch-only, the runtime does not use a vtable. Each member is
    /// found by its DispId, so the order of declarations has no effect, but every id must equal the
    /// one the control publishes, or Invoke reaches a different member or fails. FHidden marks the
    /// interface as hidden in its type library so that the coclass appears in its place.
    /// </summary>
    [ComImport]
    [GuidAttribute("4764E363-C107-4D2E-AEFD-50F8F8122375")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
    public interface _DMoviePlayer {
        
        /// <summary>
        /// A property's getter and setter share one DispId. Invoke tells them apart by its
        /// property-get or property-put flag, so one id serves both directions.
        /// </summary>
        [DispId(1)]
        double Duration { get; set; }
        
        [DispId(2)]
        int SoundVolume { get; set; }
        
        [DispId(3)]
        bool AspectRatio { get; set; }
        
        /// <summary>
        /// The string is marshaled as a BSTR in both directions. The runtime allocates the BSTR for
        /// a set and frees the one returned by a get after copying it into a managed string.
        /// </summary>
        [DispId(4)]
        string FileName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        [DispId(5)]
        int VideoHeight { get; set; }
        
        [DispId(6)]
        int VideoWidth { get; set; }
        
        [DispId(7)]
        double FrameRate { get; set; }
        
        [DispId(8)]
        double PlaybackRate { get; set; }
        
        [DispId(9)]
        bool ShowCustomCursor { get; set; }
        
        [DispId(10)]
        string CursorFileName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        [DispId(11)]
        int AudioBalance { get; set; }
        
        [DispId(12)]
        short ScrollTextPage { get; set; }
        
        [DispId(13)]
        bool UsePitchTempo { get; set; }
        
        [DispId(14)]
        bool IsEOFfirstframe { get; set; }
        
        [DispId(15)]
        bool UseVideoColor { get; set; }
        
        [DispId(16)]
        short AudioRenderer { get; set; }
        
        [DispId(17)]
        double StartTime { get; set; }
        
        [DispId(18)]
        double EndTime { get; set; }
        
        [DispId(19)]
        short ClearFullScreenKey { get; set; }
        
        [DispId(20)]
        short ClearFullScreenMouseButton { get; set; }
        
        [DispId(21)]
        short ClearFullScreenType { get; set; }
        
        [DispId(22)]
        bool UseMsWMVParser { get; set; }
        
        /// <summary>
        /// The enum crosses the boundary as its underlying int. MYDECODERFILTERTYPE declares no
        /// members, so any value here must be written as a cast, for example
        /// (MYDECODERFILTERTYPE)1.
        /// </summary>
        [DispId(23)]
        MYDECODERFILTERTYPE DecoderFilterType { get; set; }
        
        [DispId(24)]
        bool UseDecoderFilter { get; set; }
        
        [DispId(25)]
        int AudioBitrate { get; set; }
        
        [DispId(26)]
        int VideoBitrate { get; set; }
        
        [DispId(27)]
        int AudioSampleRate { get; set; }
        
        [DispId(28)]
        short AudioChannels { get; set; }
        
        [DispId(29)]
        short VideoStreamCount { get; set; }
        
        [DispId(30)]
        short AudioStreamCount { get; set; }
        
        [DispId(31)]
        string MediaContainerName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        [DispId(32)]
        string VideoStreamFormat { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        [DispId(33)]
        string AudioStreamFormat { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        [DispId(34)]
        bool UseVMR9 { get; set; }
        
        [DispId(35)]
        short ExternalRenderer { get; set; }
        
        [DispId(36)]
        bool UseExternalPlayoutCard { get; set; }
        
        [DispId(37)]
        bool UseFlashOverlay { get; set; }
        
        [DispId(38)]
        bool UseVolumeBoost { get; set; }
        
        [DispId(39)]
        double VolumeGain { get; set; }
        
        [DispId(40)]
        bool VolumeAutoGain { get; set; }
        
        [DispId(41)]
        bool VolumeNormalize { get; set; }
        
        [DispId(42)]
        bool VolumeVoiceControl { get; set; }
        
        [DispId(43)]
        bool VolumeExpandStereo { get; set; }
        
        [DispId(44)]
        bool VolumeNormalizeMatrix { get; set; }
        
        [DispId(45)]
        short VolumeAudioChannel { get; set; }
        
        /// <summary>
        /// Its id, 0x7b (123), is out of step with its neighbours, which run 45 and then 46. As
        /// dispatch goes by id only, its place among the declarations does not matter.
        /// </summary>
        [DispId(0x7b)]
        bool UseEVR { get; set; }
        
        [DispId(46)]
        string LicenseKey { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
        
        [DispId(47)]
        void Play();
        
        [DispId(48)]
        void Stop();
        
        [DispId(49)]
        void Pause();
        
        [DispId(50)]
        void SetPos(double iPos);
        
        /// <summary>
        /// Each bool result comes back from the control as a VARIANT_BOOL and is converted, with -1
        /// read as true and 0 as false.
        /// </summary>
        [DispId(51)]
        bool SnapShot([MarshalAs(UnmanagedType.BStr)] string strFileName);
        
        [DispId(52)]
        double GetPos();
        
        [DispId(53)]
        void SetPosByMilliSec(double iPos);
        
        [DispId(54)]
        double GetPosByMilliSec();
        
        /// <summary>
        /// Width and height are 16-bit. A size above 32767 has to be cast to short, and in an
        /// unchecked context that cast wraps, so 40000 becomes -25536 before it reaches the
        /// control.
        /// </summary>
        [DispId(55)]
        void ResizeControl(short iwidth, short iheight);
        
        [DispId(56)]
        bool StepFrame(short iFrame);
        
        /// <summary>
        /// OLE_COLOR is carried as a uint, and ComAliasName only records the type-library alias. In
        /// an OLE_COLOR the low byte holds red, the next green and the next blue, so pure red is
        /// 0x000000FF. A high byte of 0x80 marks a system-color index instead of an RGB value.
        /// </summary>
        [DispId(57)]
        void DrawImage(float iXPos, float iYPos, short iStyle, [MarshalAs(UnmanagedType.BStr)] string strImageFile, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTransparentColor, float iAlphaValue, short iSpeed);
        
        [DispId(58)]
        int SnapShot2HBITMAP();
        
        /// <summary>
        /// The picture is returned as an interface pointer, and the runtime wraps it in a managed
        /// object. ReleasePictureBox takes a StdPicture of the same type.
        /// </summary>
        [DispId(59)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture SnapShot2Picture();
        
        /// <summary>
        /// The same OLE_COLOR layout applies to each of the three colors. Of the fifteen arguments,
        /// only strText and strFontName are marshaled as BSTRs; the rest are passed as plain
        /// values.
        /// </summary>
        [DispId(60)]
        void DrawText(float iXPos, float iYPos, short iStyle, [MarshalAs(UnmanagedType.BStr)] string strText, short iFontSize, [MarshalAs(UnmanagedType.BStr)] string strFontName, bool bFontBold, bool bFontItalic, bool bFontUnderline, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTextColor, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrBackgroundColor, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTransparentColor, float iAlphaValue, short iSpeed, short iFormat);
        
        [DispId(61)]
        void ShowBitmapOnDrawText([MarshalAs(UnmanagedType.BStr)] string strImageFile, int iXPos, int iYPos);
        
        [DispId(62)]
        void ReleasePictureBox([MarshalAs(UnmanagedType.Interface)] stdole.StdPicture pic);
        
        [DispId(63)]
        bool SetMPEG1AudioChannel(short iValue);
        
        [DispId(64)]
        bool ChangePitch(short iPitch);
        
        [DispId(65)]
        bool ChangeTempo(short iTempo);
        
        [DispId(66)]
        bool SnapShot2ImageFile([MarshalAs(UnmanagedType.BStr)] string strImageFile, short iImageFormat);
        
        [DispId(67)]
        bool SetLayerValue(short iLayerNo, float iVideoLeft, float iVideoTop, float iVideoRight, float iVideoBottom, float iAlphaValue);
        
        [DispId(68)]
        bool AddLayer([MarshalAs(UnmanagedType.BStr)] string strVideoFile, float iVideoLeft, float iVideoTop, float iVideoRight, float iVideoBottom, float iAlphaValue, bool bHaveAudio);
        
        [DispId(69)]
        void ClearLayers();
        
        [DispId(70)]
        bool ChangeContrast(short iValue);
        
        [DispId(71)]
        bool ChangeBrightness(short iValue);
        
        [DispId(72)]
        bool ChangeInvertColor(bool bValue);
        
        [DispId(73)]
        bool ChangeSaturate(short iValue);
        
        [DispId(74)]
        bool ChangeHue(short iR, short iG, short iB);
        
        [DispId(75)]
        bool ChangeLightness(short iR, short iG, short iB);
        
        /// <summary>
        /// MarshalAs Struct sends pBuffer as a VARIANT. A managed byte[] passed here reaches the
        /// control as a VARIANT that holds a SAFEARRAY of unsigned bytes, not as a raw pointer.
        /// </summary>
        [DispId(76)]
        void DrawImageFromByteArray(float iXPos, float iYPos, short iStyle, [MarshalAs(UnmanagedType.Struct)] object pBuffer, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrTransparentColor, float iAlphaValue, short iSpeed);
        
        [DispId(77)]
        void ShowBitmapByteArrayOnDrawText([MarshalAs(UnmanagedType.Struct)] object pBuffer, int iXPos, int iYPos);
        
        [DispId(78)]
        short GetAudioRendererCount();
        
        [DispId(79)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetAudioRendererName(short iIndex);
        
        [DispId(80)]
        void SetVideoWin2Owner(int nOwnerWnd);
        
        [DispId(81)]
        void SetVideoWin2PopUp(bool bValue);
        
        [DispId(82)]
        void SetVideoWnd2Caption([MarshalAs(UnmanagedType.BStr)] string strCaption);
        
        [DispId(83)]
        void SetVideoWnd2Pos(int iLeft, int iTop, int iwidth, int iheight);
        
        [DispId(84)]
        void SetVideoWin2Style(short iStyle);
        
        [DispId(85)]
        void SetVideoWin2AspectRatio(bool bEnable);
        
        [DispId(86)]
        void SetVideoWin2Show(bool bShow);
        
        /// <summary>
        /// Because pByteBuffer is passed by ref, the control receives a by-reference VARIANT
        /// pointing at this single int. Any value the control writes there is copied back to the
        /// caller's variable after the call returns, and iBufferLen is passed separately as a plain
        /// int.
        /// </summary>
        [DispId(87)]
        bool LoadFromMemory(ref int pByteBuffer, int iBufferLen, [MarshalAs(UnmanagedType.BStr)] string strFileType);
        
        /// <summary>
        /// ByteBuffer is sent as a VARIANT in the same way as in DrawImageFromByteArray, so a
        /// byte[] arrives as a SAFEARRAY. iBufferLen and strFileType travel beside it as separate
        /// arguments.
        /// </summary>
        [DispId(88)]
        bool LoadFromByteArray([MarshalAs(UnmanagedType.Struct)] object ByteBuffer, int iBufferLen, [MarshalAs(UnmanagedType.BStr)] string strFileType);
        
        [DispId(89)]
        void ShowFullScreen(bool bFlag);
        
        [DispId(90)]
        void RegisterMsg();
        
        [DispId(91)]
        void UnRegisterMsg();
        
        [DispId(92)]
        bool IsFullScreen();
        
        /// <summary>
        /// The id -552 is the standard OLE DISPID_ABOUTBOX, the well-known id that hosts use to
        /// request an ActiveX control's about dialog. That is why it does not follow the numbering
        /// of the other members.
        /// </summary>
        [DispId(-552)]
        void AboutBox();
        
        /// <summary>
        /// The ids continue from 124, one past UseEVR's 123. No member of this interface uses the
        /// ids from 93 through 122.
        /// </summary>
        [DispId(124)]
        short AudioTrackGetCount();
        
        [DispId(125)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string AudioTrackGetName(short iIndex);
        
        [DispId(126)]
        bool AudioTrackSelectStream(short iStreamIndex);
        
        [DispId(127)]
        void StepFramePro(bool bBackFrame);
        
        [DispId(128)]
        void DecoderAdd2BlackList([MarshalAs(UnmanagedType.BStr)] string strDecoderName);
        
        [DispId(129)]
        short GetCurGraphFiltersCount();
        
        [DispId(130)]
        short GetThirdPartyDecoderCount();
        
        [DispId(131)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetCurGraphFilterName(short iIndex);
        
        [DispId(132)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetThirdPartyDecoderName(short iIndex);
        
        /// <summary>
        /// The nine arguments are marshaled in declaration order. The start and end times are
        /// doubles, the alpha is a 16-bit short, and the key color follows the OLE_COLOR layout
        /// shown for DrawImage.
        /// </summary>
        [DispId(133)]
        bool FlashOverlayAdd([MarshalAs(UnmanagedType.BStr)] string strSWFFile, int iXPos, int iYPos, int iwidth, int iheight, double iStartTime, double iEndTime, short iAlpha, [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] uint clrKeyColor);
        
        [DispId(134)]
        void FlashOverlayClearAll();
        
        [DispId(135)]
        void UnloadFile();
        
        [DispId(136)]
        short ExternalPlayOutGetRendererCount();
        
        [DispId(137)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ExternalPlayOutGetRendererName(short iIndex);
        
        [DispId(138)]
        bool ChapterOpenFile([MarshalAs(UnmanagedType.BStr)] string strFileName);
        
        [DispId(139)]
        short ChapterReadChapterCount();
        
        /// <summary>
        /// The index is a short, like the other index arguments in this interface, so the largest
        /// index that can be passed is 32767.
        /// </summary>
        [DispId(140)]
        double ChapterReadChapterTime(short index);
        
        [DispId(141)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ChapterReadChapterName(short index);
        
        [DispId(142)]
        void ChapterCloseFile();
        
        /// <summary>
        /// strURL is passed as a BSTR, and the result comes back as a VARIANT_BOOL converted to
        /// bool. StreamingPlay, StreamingStop, StreamingPause and StreamingSetPos take no URL of
        /// their own.
        /// </summary>
        [DispId(143)]
        bool StreamingLoadFromURL([MarshalAs(UnmanagedType.BStr)] string strURL);
        
        [DispId(144)]
        void StreamingPlay();
        
        [DispId(145)]
        void StreamingStop();
        
        [DispId(146)]
        void StreamingPause();
        
        [DispId(147)]
        void StreamingAutoPlayAfterBuffered(int iBufferSize);
        
        /// <summary>
        /// Both sizes are returned as 32-bit ints, so neither can hold a value above 2147483647.
        /// </summary>
        [DispId(148)]
        int StreamingGetDownloadedSize();
        
        [DispId(149)]
        int StreamingGetFileSize();
        
        [DispId(150)]
        void StreamingSetPos(double iPos);
        
        [DispId(151)]
        void DecoderAdd2WhiteList([MarshalAs(UnmanagedType.BStr)] string strDecoderName);
        
        [DispId(152)]
        void DecoderClearBlackList();
        
        /// <summary>
        /// Both this member and DecoderClearBlackList take no arguments and return nothing, so the
        /// caller gets no result that reports success.
        /// </summary>
        [DispId(153)]
        void DecoderClearWhiteList();
    }
    
    /// <summary>
    /// The coclass interface: it carries the IID of the default interface _DMoviePlayer, and new on
    /// it creates MoviePlayerClass.
    /// </summary>
    [ComImport]
    [GuidAttribute("4764E363-C107-4D2E-AEFD-50F8F8122375")]
    [CoClass(typeof(MoviePlayerClass))]
    public interface MoviePlayer : _DMoviePlayer, _DMoviePlayerEvents_Event {
    }
    
    /// <summary>
    /// The type of DecoderFilterType; the values are the control's own and none is named here.
    /// </summary>
    public enum MYDECODERFILTERTYPE {
    }
}
