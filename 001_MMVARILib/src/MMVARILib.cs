/*
 * Declares a COM-imported ActiveX control class and six small enums that name numeric codes. The
 * class holds no managed state: every member is an extern call that the runtime routes to the
 * native object's dispatch member with the matching DispId. Each get_ and set_ pair shares one
 * DispId, so the two halves read and write a single native property, most of them indexed by a
 * short. Data comes back only through return values, ref buffers, and the event interface named in
 * ComSourceInterfaces. Each enum runs from 0 in steps of one.
 */
namespace MMVARILib {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport with this Guid makes `new MMVARIClass()` ask COM to create the object registered
    /// under that CLSID. The type-library flags mark it as creatable and as a control.
    /// ClassInterfaceType.None means no extra class interface is generated, so callers work through
    /// the interfaces the class implements. The ComSourceInterfaces string names the event source
    /// interface; its trailing NUL characters end the list.
    /// </summary>
    [GuidAttribute("9C0D49DD-5C05-456D-916B-98C4CF63172F")]
    [ComSourceInterfaces("MMVARILib._DMMVARIEvents\x00\x00")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComImportAttribute()]
    public class MMVARIClass : _DMMVARI, MMVARI, _DMMVARIEvents_Event {
    
        /// <summary>
        /// C# has no named indexed properties, so callers invoke this getter and set_strMode (both
        /// DispId 81) directly as methods, for example get_strMode(0). The BStr result is
        /// marshalled into a managed string.
        /// </summary>
        [DispId(81)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strMode(short nIndex);
        
        /// <summary>
        /// The string argument is marshalled as a BStr for the call. The first argument selects the
        /// same indexed slot that get_strMode reads through DispId 81.
        /// </summary>
        [DispId(81)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_strMode(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
        
        [DispId(82)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double get_dblSpeed(short nIndex);
        
        [DispId(82)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_dblSpeed(short nIndex, double p1);
        
        [DispId(83)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_wRxCarrier(short nIndex);
        
        [DispId(83)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_wRxCarrier(short nIndex, short p1);
        
        /// <summary>
        /// Flag-like accessors such as this one use short, not bool. A C# caller must compare the
        /// value or cast it explicitly, because short and bool do not convert into each other
        /// implicitly.
        /// </summary>
        [DispId(84)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bRxEnabled(short nIndex);
        
        [DispId(84)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_bRxEnabled(short nIndex, short p1);
        
        [DispId(85)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_wSQLevel(short nIndex);
        
        [DispId(85)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_wSQLevel(short nIndex, short p1);
        
        /// <summary>
        /// Plain methods carry DispIds 59 to 79, while the indexed accessors use 81 to 103, so
        /// members are not declared in DispId order. The runtime invokes by id, so changing an id
        /// here calls a different native member.
        /// </summary>
        [DispId(59)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void SendTone();
        
        /// <summary>
        /// No set_ accessor shares DispId 86, so this value can only be read. The same holds for
        /// get_wSN at DispId 87.
        /// </summary>
        [DispId(86)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bSQ(short nIndex);
        
        [DispId(87)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_wSN(short nIndex);
        
        /// <summary>
        /// This member returns bool, unlike the short flags. A caller can test its result directly
        /// in a condition.
        /// </summary>
        [DispId(60)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool PlayBack(short wSec);
        
        [DispId(61)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void SetTX(short wCmd);
        
        [DispId(62)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short SendText([MarshalAs(UnmanagedType.BStr)] string strText);
        
        [DispId(63)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short SendCWID([MarshalAs(UnmanagedType.BStr)] string strText);
        
        /// <summary>
        /// The native BStr result is copied into a managed string by the marshaller, so the caller
        /// never handles the BSTR itself.
        /// </summary>
        [DispId(64)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetSendText();
        
        [DispId(65)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void AdjustClock(short wWidth);
        
        [DispId(66)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void SetClockAdjust(short wTone, double dblSampleFreq);
        
        [DispId(88)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_wCharset(short nIndex);
        
        [DispId(88)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_wCharset(short nIndex, short p1);
        
        [DispId(67)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetVariType(short nIndex);
        
        /// <summary>
        /// Each ref int is passed as a pointer to that one int. Passing `ref arr[0]` hands the
        /// native side the address of the array's first element. wSize is a short, so it can
        /// express at most 32767.
        /// </summary>
        [DispId(68)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void AttachLongArray(ref int pDist, ref int pSrc, short wSize);
        
        [DispId(89)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bAFC(short nIndex);
        
        [DispId(89)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_bAFC(short nIndex, short p1);
        
        [DispId(90)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bSync(short nIndex);
        
        [DispId(91)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double get_dblFreqError(short nIndex);
        
        [DispId(92)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double get_dblBandWidth(short nIndex);
        
        /// <summary>
        /// This read-only accessor needs two indexes per read, nIndex and nPhase. No set_ method
        /// shares DispId 93.
        /// </summary>
        [DispId(93)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_wMetricMFSK(short nIndex, short nPhase);
        
        [DispId(94)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bUOS(short nIndex);
        
        [DispId(94)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_bUOS(short nIndex, short p1);
        
        [DispId(95)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern double get_dblRxShift(short nIndex);
        
        [DispId(95)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_dblRxShift(short nIndex, double p1);
        
        [DispId(96)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_wMode(short nIndex);
        
        [DispId(96)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_wMode(short nIndex, short p1);
        
        [DispId(69)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short SendChar(short wChar);
        
        [DispId(70)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool CreateVaricodeList([MarshalAs(UnmanagedType.BStr)] string strName);
        
        [DispId(97)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bCodeMM(short nIndex);
        
        /// <summary>
        /// Unlike the other accessors, this pair's index parameter is named nLine. get_ and set_
        /// share DispId 98.
        /// </summary>
        [DispId(98)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bPTTLines(short nLine);
        
        [DispId(98)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_bPTTLines(short nLine, short p1);
        
        [DispId(99)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bOverLevel(short nIndex);
        
        [DispId(100)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_wNotches(short nIndex);
        
        [DispId(100)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_wNotches(short nIndex, short p1);
        
        /// <summary>
        /// As with AttachLongArray, the ref double passes the address of a single double. To hand
        /// over a coefficient array, pass a reference to its first element. nTaps is a short.
        /// </summary>
        [DispId(71)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool CreateCustomFilter(short nTaps, ref double pCoeff);
        
        [DispId(72)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void DeleteCustomFilter();
        
        [DispId(73)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short FindNotchFreq(short wFreq);
        
        [DispId(74)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void AddNotchFreq(short wFreq);
        
        [DispId(75)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void DeleteNotch(short nIndex);
        
        /// <summary>
        /// Both ref double parameters are passed as addresses, so the caller supplies the storage
        /// that pAmp and pPhase refer to. The method's bool result reports the outcome as a plain
        /// bool.
        /// </summary>
        [DispId(76)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool CalcCustomCharacteristic(ref double pAmp, ref double pPhase, short wWidth, short wMaxFreq);
        
        [DispId(101)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_wRxCenter(short nIndex);
        
        /// <summary>
        /// This method takes its settings as scalar arguments, while CreateCustomFilter and
        /// CreateCustomFilterByIDFT each take a ref double buffer. All three return bool.
        /// </summary>
        [DispId(77)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool CreateCustomFilterByKW(short nType, short nTaps, double dblFC1, double dblFC2, short wDB);
        
        [DispId(78)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern bool CreateCustomFilterByIDFT(short nTaps, ref double pFreqSamp, short wDB);
        
        /// <summary>
        /// Like AttachLongArray, this passes the address of one int, so a buffer is handed over as
        /// a reference to its first element. wCount is a short, and the short result can be checked
        /// against it.
        /// </summary>
        [DispId(79)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short ReadFFT(ref int pArray, short wCount);
        
        [DispId(102)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bCodeBAUDOT(short nIndex);
        
        [DispId(103)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern short get_bRTTYFFT(short nIndex);
        
        [DispId(103)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void set_bRTTYFFT(short nIndex, short p1);
        
        /// <summary>
        /// -552 is the standard OLE dispatch id for showing an about box. This lets containers
        /// invoke it without knowing the control's own ids.
        /// </summary>
        [DispId(-552)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        
        /// <summary>
        /// The plain properties of _DMMVARI, forwarded to the native control like every member
        /// above.
        /// </summary>
        public virtual extern short wModGain { get; set; }
        public virtual extern string strPTTPort { get; set; }
        public virtual extern short wCWSpeed { get; set; }
        public virtual extern double dblSampleFreq { get; set; }
        public virtual extern short bHPF { get; set; }
        public virtual extern short wSoundRxFIFO { get; set; }
        public virtual extern short wSoundTxFIFO { get; set; }
        public virtual extern short bMetricSqMFSK { get; set; }
        public virtual extern short bTreatCenterMFSK { get; set; }
        public virtual extern short bCOMFSKINV { get; set; }
        public virtual extern short wAFCLevel { get; set; }
        public virtual extern short wAFCWidth { get; set; }
        public virtual extern short bATC { get; set; }
        public virtual extern double dblTxOffset { get; set; }
        public virtual extern string strSoundID { get; set; }
        public virtual extern short bActive { get; set; }
        public virtual extern double dblTxShift { get; set; }
        public virtual extern short wFFTType { get; set; }
        public virtual extern short bNET { get; set; }
        /// <summary>
        /// These three have only get accessors, so assigning to wModeMax, strVersion or dwHandle
        /// does not compile.
        /// </summary>
        public virtual extern short wModeMax { get; }
        public virtual extern string strVersion { get; }
        public virtual extern int dwHandle { get; }
        
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strModeList(short nIndex);
    }
    
    /// <summary>
    /// This enum and the ones below are backed by int. Any method above takes short, so passing a
    /// member needs an explicit cast such as (short)MMVX_VIEWTYPE.viewtypeWAVE, which yields 2.
    /// </summary>
    public enum MMVX_VIEWTYPE {
        
        viewtypeFFT = 0,
        
        viewtypeWATER = 1,
        
        viewtypeWAVE = 2,
        
        viewtypeFREQERR = 3,
        
        viewtypeSMALLWATER = 4,
    }
    
    /// <summary>
    /// MMVX_TXCMD shares its values 0, 1, 2 and 4 and their name endings with MMVX_TXSTATE. At 3
    /// they differ (cmdtxCW against txstateWAIT), so a cast between the two enums by number gives a
    /// differently named member there.
    /// </summary>
    public enum MMVX_TXCMD {
        
        cmdtxRX = 0,
        
        cmdtxTX = 1,
        
        cmdtxREQRX = 2,
        
        cmdtxCW = 3,
        
        cmdtxTONE = 4,
    }
    
    /// <summary>
    /// A default-initialized MMVX_TXSTATE field is 0, which reads as txstateRX.
    /// </summary>
    public enum MMVX_TXSTATE {
        
        txstateRX = 0,
        
        txstateTX = 1,
        
        txstateREQRX = 2,
        
        txstateWAIT = 3,
        
        txstateTONE = 4,
    }
    
    /// <summary>
    /// Zero is collectNONE, so an unassigned MMVX_COLLECTTYPE value means collectNONE.
    /// </summary>
    public enum MMVX_COLLECTTYPE {
        
        collectNONE = 0,
        
        collectSYNC = 1,
        
        collectWAVE = 2,
    }
    
    /// <summary>
    /// Zero is errorNONE, so a default or zero-initialized MMVX_ERRORCODE reads as no error. Codes
    /// 1 through 4 are the named failures.
    /// </summary>
    public enum MMVX_ERRORCODE {
        
        errorNONE = 0,
        
        errorLostRX = 1,
        
        errorLostTX = 2,
        
        errorSoundOpen = 3,
        
        errorComOpen = 4,
    }
    
    /// <summary>
    /// Only three values are defined, 0 to 2. Casting any other integer to MMVX_PTTLINES still
    /// compiles and yields an unnamed value.
    /// </summary>
    public enum MMVX_PTTLINES {
        
        pttlineRTS = 0,
        
        pttlineDTR = 1,
        
        pttlineTXD = 2,
    }
}
