/*
 * Declares the managed view of a COM control that is reached through IDispatch. _DMicroREI lists
 * the calls a caller makes on the control, _DMicroREIEvents lists the callbacks the control
 * raises, and four delegates give those callbacks a .NET shape. No member has a managed body: the
 * runtime's COM interop builds each call, finds the member by its DispId, and converts the
 * arguments and results, turning BSTR values into .NET strings. Results of the Async calls arrive
 * only through the events, so a handler has to be attached before such a call is made, or its
 * outcome is not seen.
 */
namespace GarbeZo {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must equal the interface ID of the control's dispatch interface.
    /// InterfaceIsIDispatch means every call goes through IDispatch::Invoke by DispId, not through
    /// a vtable slot. So the order of the declarations below does not matter, but each DispId must
    /// match the control exactly; a wrong DispId calls another member or fails at run time. Most
    /// members return an int whose meaning the control defines, and PreserveSig hands that value
    /// straight back as the result.
    /// </summary>
    [ComImport()]
    [Guid("0956F3FC-161B-4508-98E4-790B0964C22C")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DMicroREI
    {

        // Methods:

        [DispId(70)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AcquireLoop();

        /// <summary>
        /// AcquireLoop, AcquireMultiThread and AcquireSingle take no arguments. How many documents
        /// are taken, and how, is decided inside the control, and the only thing returned here is
        /// an int.
        /// </summary>
        [DispId(71)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AcquireMultiThread();

        [DispId(72)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AcquireSingle();

        [DispId(73)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Close();

        [DispId(74)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Eject();

        /// <summary>
        /// Each string-returning member is marshaled as a BSTR. The runtime copies the control's
        /// BSTR into a new .NET string and frees the BSTR, so the caller gets an ordinary string
        /// and has nothing to release.
        /// </summary>
        [DispId(75)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetBitstreamVersion();

        [DispId(79)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDeviceName();

        [DispId(80)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetDocumentCounter();

        [DispId(81)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetDriverVersion();

        /// <summary>
        /// GetDriverVersion returns an int, while the other version getters return strings, so its
        /// format is whatever the control encodes in that number.
        /// </summary>
        [DispId(82)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFirmwareVersion();

        [DispId(83)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetLastError();

        [DispId(84)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetModuleVersion();

        [DispId(85)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetProductId();

        [DispId(86)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiCmc7DecoderVersion();

        [DispId(87)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiE13bDecoderVersion();

        [DispId(88)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiEngineVersion();

        [DispId(89)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiImageVersion();

        [DispId(90)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiTextOcrVersion();

        [DispId(91)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetSerialNumber();

        /// <summary>
        /// The Is* queries return an int, not a bool, so the caller has to test the value itself
        /// against the control's own encoding of enabled, loaded or ready.
        /// </summary>
        [DispId(92)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsBackInkjetEnabled();

        [DispId(93)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsDeviceConnected();

        [DispId(94)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsFeederEnabled();

        [DispId(95)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsFrontInkjetEnabled();

        [DispId(96)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsMicrEnabled();

        /// <summary>
        /// Each Rei module has separate Loaded and Enabled queries with their own DispIds. The Cmc7
        /// pair is declared Loaded first, while the others are declared Enabled first; since
        /// binding is by DispId, that order affects only reading.
        /// </summary>
        [DispId(97)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiCmc7DecoderLoaded();

        [DispId(98)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiCmc7DecoderEnabled();

        [DispId(99)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiE13bDecoderEnabled();

        [DispId(100)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiE13bDecoderLoaded();

        [DispId(101)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiImageEnabled();

        [DispId(102)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiImageLoaded();

        [DispId(103)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiTextOcrEnabled();

        [DispId(104)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiTextOcrLoaded();

        [DispId(105)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsPaperReady();

        /// <summary>
        /// Open hands back its int status when the call returns. AsyncOpen's outcome arrives
        /// instead as the errId argument of AsyncOpenDone.
        /// </summary>
        [DispId(106)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int Open();

        /// <summary>
        /// The Async variants return as soon as the work has started. The result comes back later
        /// through the matching event in _DMicroREIEvents, carrying an errId.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AsyncOpen();

        [DispId(108)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AsyncClose();

        [DispId(109)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AsyncEject();

        [DispId(110)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AsyncAcquireSingle();

        [DispId(111)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AsyncAcquireLoop();

        [DispId(112)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AsyncAcquireMultiThread();

        /// <summary>
        /// AsyncStopAcquisition, AsyncResumeAcquisition and AsyncSuspendAcquisition return void,
        /// and _DMicroREIEvents has no Done event for them. A caller therefore gets no status from
        /// these three through the declarations in this interface.
        /// </summary>
        [DispId(113)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AsyncStopAcquisition();

        /// <summary>
        /// ReadXmlFile and WriteXmlFile take no file name, so which file they read or write is
        /// chosen by the control; each returns only an int.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int ReadXmlFile();

        [DispId(115)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int WriteXmlFile();

        [DispId(116)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsTij25InkjetEnabled();

        /// <summary>
        /// docNum picks the acquired document whose decoded text is returned. Its valid range is
        /// set by the control, and nothing in this declaration checks it.
        /// </summary>
        [DispId(128)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDecodedCmc7String(int docNum);

        [DispId(129)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDecodedE13bString(int docNum);

        /// <summary>
        /// fieldName is passed as a BSTR that the runtime allocates for the duration of the call
        /// and frees afterwards, so the caller supplies an ordinary string.
        /// </summary>
        [DispId(130)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDecodedLineOcr(int docNum, [MarshalAs(UnmanagedType.BStr)] string fieldName);

        [DispId(131)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetModuleLanguage();

        [DispId(132)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiTij25Version();

        [DispId(133)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiBarcodeOcrLoaded();

        [DispId(134)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsRei1DBarcodeOcrEnabled();

        [DispId(135)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiBarcodeOcrVersion();

        /// <summary>
        /// GetDecodedBarcodeSubFields and GetDecodedBarcodeSubFieldContent take the same docNum and
        /// fieldName, and the second adds subFieldIndex. The first returns an int and the second a
        /// string, and any bounds on subFieldIndex belong to the control.
        /// </summary>
        [DispId(136)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetDecodedBarcodeSubFields(int docNum, [MarshalAs(UnmanagedType.BStr)] string fieldName);

        [DispId(137)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDecodedBarcodeSubFieldContent(int docNum, [MarshalAs(UnmanagedType.BStr)] string fieldName, int subFieldIndex);

        [DispId(138)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetProductDescriptor();

        /// <summary>
        /// DispIds 145, 141 and 142 are declared out of numeric order. Binding is by DispId, so
        /// this changes nothing, but a member added here must take its DispId from the control, not
        /// from its position in this list.
        /// </summary>
        [DispId(145)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiCameraVersion();

        [DispId(141)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AsyncResumeAcquisition();

        [DispId(142)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AsyncSuspendAcquisition();

        [DispId(147)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiLoggerVersion();

        /// <summary>
        /// The window handle crosses the call as a 32-bit int, and the method returns nothing, so
        /// the caller gets no status for it.
        /// </summary>
        [DispId(148)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetMainWindowHandle(int mainWindowHandle);

        [DispId(149)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetReiPdfOcrVersion();

        [DispId(150)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiPdfOcrEnabled();

        [DispId(151)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsReiPdfOcrLoaded();

        [DispId(158)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int IsRei2DBarcodeOcrEnabled();
    }

    /// <summary>
    /// _DMicroREIEvents is the control's outgoing interface: the control calls these members on a
    /// sink object. It selects the callback by DispId 1 to 4, so those numbers and the Guid must
    /// match the control, or the callbacks are not delivered to the matching members.
    /// </summary>
    [ComImport()]
    [Guid("E8B6B284-6DD8-4480-9F72-7A824FEF4E45")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DMicroREIEvents
    {

        // Methods:

        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AsyncOpenDone(int errId);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AsyncCloseDone(int errId);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AsyncEjectDone(int errId);

        /// <summary>
        /// DocumentAcquired passes both images as int values, and the front, back, micr and ocr
        /// file names as BSTR strings, which the runtime turns into .NET strings for the handler.
        /// It also passes pageCount and errId; freeBitmapOnReturn is the only by-reference
        /// argument.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DocumentAcquired(
                        int imgFrontHGlobal, 
                        int imgBackHGlobal, 
                        [MarshalAs(UnmanagedType.BStr)] string imgFrontFile, 
                        [MarshalAs(UnmanagedType.BStr)] string imgBackFile, 
                        [MarshalAs(UnmanagedType.BStr)] string micrFile, 
                        [MarshalAs(UnmanagedType.BStr)] string ocrFile, 
                        ref int freeBitmapOnReturn, 
                        int pageCount, 
                        int errId);
    }

    /// <summary>
    /// The three Done delegates share one shape, a single int errId, matching DispIds 1 to 3 of
    /// _DMicroREIEvents. ComVisible(false) keeps them out of what the assembly exposes to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMicroREIEvents_AsyncOpenDoneEventHandler(int errId);

    /// <summary>
    /// Matches AsyncCloseDone, DispId 2; a handler reads errId as the outcome reported for
    /// AsyncClose.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMicroREIEvents_AsyncCloseDoneEventHandler(int errId);

    /// <summary>
    /// Matches AsyncEjectDone, DispId 3; a handler reads errId as the outcome reported for
    /// AsyncEject.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMicroREIEvents_AsyncEjectDoneEventHandler(int errId);

    /// <summary>
    /// Must match the DocumentAcquired signature in _DMicroREIEvents parameter for parameter.
    /// freeBitmapOnReturn is passed by reference, so a handler can write a value back to the
    /// control before returning.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMicroREIEvents_DocumentAcquiredEventHandler(
                        int imgFrontHGlobal, 
                        int imgBackHGlobal, 
                        [MarshalAs(UnmanagedType.BStr)] string imgFrontFile, 
                        [MarshalAs(UnmanagedType.BStr)] string imgBackFile, 
                        [MarshalAs(UnmanagedType.BStr)] string micrFile, 
                        [MarshalAs(UnmanagedType.BStr)] string ocrFile, 
                        ref int freeBitmapOnReturn, 
                        int pageCount, 
                        int errId);
}
