/*
 * Declares the managed side of a native COM component, so .NET code can create it with new and
 * call it through the interop runtime instead of through method bodies written here. Every member
 * is an extern the runtime implements. Each carries a dispatch identifier and PreserveSig, so
 * results come back as raw ints or BSTR-converted strings rather than as exceptions. The four
 * events attach to the outgoing interface named in ComSourceInterfaces, which is how the native
 * object calls back into managed handlers.
 */
namespace GarbeZo
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with a Guid makes new activate that COM class rather than build a managed object.
    /// ClassInterfaceType.None means no class interface is generated, so the object is reached
    /// through _DMicroREI, MicroREI and the event interface. The ComSourceInterfaces string is a
    /// null-separated list closed by two null characters, so any further source interface name must
    /// go before that terminator.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("9CC7441D-F37C-45DD-ACE9-3084C1B3B1C0"), ComSourceInterfaces("GarbeZo._DMicroREIEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl), ComImport]
    public class MicroREIClass : _DMicroREI, MicroREI, _DMicroREIEvents_Event
    {
        /// <summary>
        /// PreserveSig hands the native int back unchanged instead of turning a failing HRESULT
        /// into a COMException, so a failure shows only in this value and callers must test it.
        /// DispIds mix decimal and hex: 70 here equals 0x46, one below the 0x47 of the next method.
        /// </summary>
        [DispId(70), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int AcquireLoop();
        [PreserveSig, DispId(0x47), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AcquireMultiThread();
        [DispId(0x48), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int AcquireSingle();
        [DispId(0x49), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int Close();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4a)]
        public virtual extern int Eject();
        /// <summary>
        /// The BStr return attribute makes the marshaler copy the native BSTR into a managed string
        /// and free the native one. With PreserveSig the string is the whole result, so no status
        /// code arrives with it.
        /// </summary>
        [DispId(0x4b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetBitstreamVersion();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x4f)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDeviceName();
        /// <summary>
        /// Returned as a plain int, so its meaning and range are whatever the native object
        /// reports; nothing on this side checks or converts it.
        /// </summary>
        [DispId(80), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int GetDocumentCounter();
        [DispId(0x51), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetDriverVersion();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x52)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFirmwareVersion();
        [DispId(0x53), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetLastError();
        [DispId(0x54), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetModuleVersion();
        [DispId(0x55), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int GetProductId();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x56)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiCmc7DecoderVersion();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x57)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiE13bDecoderVersion();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x58), PreserveSig]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiEngineVersion();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x59)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiImageVersion();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(90)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiTextOcrVersion();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x5b), PreserveSig]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetSerialNumber();
        /// <summary>
        /// The Is* members return int rather than bool, so no truth conversion happens during
        /// marshaling. Whatever convention the native object uses reaches the caller as is, and
        /// comparisons are the caller's job.
        /// </summary>
        [PreserveSig, DispId(0x5c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int IsBackInkjetEnabled();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x5d)]
        public virtual extern int IsDeviceConnected();
        [PreserveSig, DispId(0x5e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int IsFeederEnabled();
        [DispId(0x5f), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int IsFrontInkjetEnabled();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60)]
        public virtual extern int IsMicrEnabled();
        [PreserveSig, DispId(0x61), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int IsReiCmc7DecoderLoaded();
        [DispId(0x62), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int IsReiCmc7DecoderEnabled();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x63), PreserveSig]
        public virtual extern int IsReiE13bDecoderEnabled();
        [PreserveSig, DispId(100), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int IsReiE13bDecoderLoaded();
        [PreserveSig, DispId(0x65), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int IsReiImageEnabled();
        [PreserveSig, DispId(0x66), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int IsReiImageLoaded();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x67)]
        public virtual extern int IsReiTextOcrEnabled();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x68)]
        public virtual extern int IsReiTextOcrLoaded();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x69), PreserveSig]
        public virtual extern int IsPaperReady();
        /// <summary>
        /// Open, Close and their Async counterparts all share the bare int signature, so success or
        /// failure of each is judged only from the returned value.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6a)]
        public virtual extern int Open();
        /// <summary>
        /// AsyncOpen, AsyncClose and AsyncEject share their names with the AsyncOpenDone,
        /// AsyncCloseDone and AsyncEjectDone events at the end of the class. A handler attached
        /// only after the call cannot receive an event raised before it was attached.
        /// </summary>
        [PreserveSig, DispId(0x6b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AsyncOpen();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6c), PreserveSig]
        public virtual extern int AsyncClose();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x6d)]
        public virtual extern int AsyncEject();
        [DispId(110), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int AsyncAcquireSingle();
        [DispId(0x6f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int AsyncAcquireLoop();
        [DispId(0x70), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int AsyncAcquireMultiThread();
        /// <summary>
        /// Declared void with PreserveSig, so this call reports nothing about success or failure.
        /// The same holds for AsyncResumeAcquisition, AsyncSuspendAcquisition and
        /// SetMainWindowHandle.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x71)]
        public virtual extern void AsyncStopAcquisition();
        /// <summary>
        /// ReadXmlFile and WriteXmlFile take no arguments, so the caller supplies no path or
        /// content. Which file is used, and how, is left entirely to the native object, and the int
        /// is the only feedback.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x72)]
        public virtual extern int ReadXmlFile();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x73)]
        public virtual extern int WriteXmlFile();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x74)]
        public virtual extern int IsTij25InkjetEnabled();
        /// <summary>
        /// docNum goes by value as a 32-bit int. Which numbers are valid is decided natively, and
        /// with PreserveSig an unusable number does not surface as an HRESULT exception, only
        /// through whatever string comes back.
        /// </summary>
        [DispId(0x80), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDecodedCmc7String(int docNum);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x81), PreserveSig]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDecodedE13bString(int docNum);
        /// <summary>
        /// fieldName is marshaled as a BSTR built for the duration of the call, and a null managed
        /// string becomes a null BSTR, so the native side decides what an absent field name means.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(130)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDecodedLineOcr(int docNum, [MarshalAs(UnmanagedType.BStr)] string fieldName);
        [DispId(0x83), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int GetModuleLanguage();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x84)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiTij25Version();
        [PreserveSig, DispId(0x85), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int IsReiBarcodeOcrLoaded();
        [DispId(0x86), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        public virtual extern int IsRei1DBarcodeOcrEnabled();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x87), PreserveSig]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiBarcodeOcrVersion();
        /// <summary>
        /// Takes the same docNum and fieldName pair as GetDecodedBarcodeSubFieldContent below,
        /// which adds a subFieldIndex. Only the int result comes back here, with no string data.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x88)]
        public virtual extern int GetDecodedBarcodeSubFields(int docNum, [MarshalAs(UnmanagedType.BStr)] string fieldName);
        /// <summary>
        /// Takes three inputs, two of them passed by value as ints. The returned BSTR becomes a
        /// managed string the same way as the other string getters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x89)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDecodedBarcodeSubFieldContent(int docNum, [MarshalAs(UnmanagedType.BStr)] string fieldName, int subFieldIndex);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x8a)]
        public virtual extern int GetProductDescriptor();
        /// <summary>
        /// DispIds are not in declaration order: 0x91 here comes before 0x8d and 0x8e below. A
        /// dispatch call finds a member by its number, not by where it sits in this list.
        /// </summary>
        [DispId(0x91), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiCameraVersion();
        [PreserveSig, DispId(0x8d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AsyncResumeAcquisition();
        [PreserveSig, DispId(0x8e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AsyncSuspendAcquisition();
        [PreserveSig, DispId(0x93), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiLoggerVersion();
        /// <summary>
        /// The window handle travels as a 32-bit int by value. Because the method is void with
        /// PreserveSig, the caller gets no sign of whether it was accepted.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x94)]
        public virtual extern void SetMainWindowHandle(int mainWindowHandle);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(0x95)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetReiPdfOcrVersion();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(150)]
        public virtual extern int IsReiPdfOcrEnabled();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x97), PreserveSig]
        public virtual extern int IsReiPdfOcrLoaded();
        /// <summary>
        /// Sits at 0x9e, apart from IsRei1DBarcodeOcrEnabled at 0x86; as elsewhere, only this
        /// number ties the declaration to its dispatch entry.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x9e)]
        public virtual extern int IsRei2DBarcodeOcrEnabled();
        /// <summary>
        /// Extern events get their add and remove accessors from the runtime's COM event support.
        /// Adding the first handler connects a sink to the native object's connection point for
        /// _DMicroREIEvents, and removing handlers detaches them again. Handlers run when the
        /// native object fires the matching member of that interface.
        /// </summary>
        public virtual extern event _DMicroREIEvents_AsyncOpenDoneEventHandler AsyncOpenDone;
        public virtual extern event _DMicroREIEvents_AsyncCloseDoneEventHandler AsyncCloseDone;
        public virtual extern event _DMicroREIEvents_AsyncEjectDoneEventHandler AsyncEjectDone;
        public virtual extern event _DMicroREIEvents_DocumentAcquiredEventHandler DocumentAcquired;
    }
}
