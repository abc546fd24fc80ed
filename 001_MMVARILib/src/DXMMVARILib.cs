/*
 * Declares how managed code reaches two COM controls: a view class that draws its displays into a
 * target named by a handle, and an interface to a modem control that covers channel settings, text
 * sending, notches, custom filters and FFT reads. Every extern member is carried out by the
 * runtime on the underlying COM object, with strings marshalled as BSTRs and colors as OLE_COLOR
 * unsigned ints. The two meet at dwHandle: the modem exposes it and the view's Draw methods take
 * it. Indexed settings appear as get_/set_ pairs that share a DispId, and their first argument
 * picks the element.
 */
namespace MMVARILib
{
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	using stdole;
	using System;

	/// <summary>
	/// Creatable COM class for the view control; ComSourceInterfaces names _DXMMVViewEvents in that
	/// attribute's null-separated string format, and implementing _DXMMVViewEvents_Event lets
	/// managed code attach handlers to the control's events.
	/// </summary>
	[ComImport, TypeLibType((short) 34), Guid("702CBF07-C159-44F2-B8A6-DF8EA1001E08"), ComSourceInterfaces("MMVARILib._DXMMVViewEvents\0\0"), ClassInterface((short) 0)]
	public class XMMVViewClass : _DXMMVView, XMMVView, _DXMMVViewEvents_Event
	{
		/// <summary>
		/// Draws into the target named by dwHandle, normally the modem's dwHandle value.
		/// InternalCall with extern means the runtime forwards the call to the COM object, so no
		/// managed code here checks the handle.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(24)]
		public virtual extern void Draw(int dwHandle);
		/// <summary>
		/// Each set_ accessor from DispId 30 to 37 has a get_ with the same id further down, and
		/// the pair acts as one indexed property. For example, set_strMsg(1, text) writes the entry
		/// that get_strMsg(1) returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(34)]
		public virtual extern void set_strMsg(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(25)]
		public virtual extern void DrawWave(int dwHandle);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(30)]
		public virtual extern void set_ColorWater(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(35)]
		public virtual extern void set_ColorFreqErr(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(36)]
		public virtual extern void set_strErrorMsg(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(37)]
		public virtual extern void set_strSubChannels(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(31)]
		public virtual extern void set_ColorWave(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(32)]
		public virtual extern void set_wWaterLevel(short nIndex, short p1);
		/// <summary>
		/// Unlike Draw and DrawWave, this method and DrawFreqErr take an index as well as the
		/// handle, and that index selects which element is drawn.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(28)]
		public virtual extern void DrawSmallWater(int dwHandle, short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(27)]
		public virtual extern void DrawFreqErr(int dwHandle, short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(33)]
		public virtual extern void set_WaterPalette(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(26)]
		public virtual extern void ClearWater();

		/// <summary>
		/// DispId -550 is the standard OLE refresh id, so late-bound callers and containers reach
		/// this method by that reserved number.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-550)]
		public virtual extern void Refresh();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(30)]
		public virtual extern uint get_ColorWater(short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(31)]
		public virtual extern uint get_ColorWave(short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(32)]
		public virtual extern short get_wWaterLevel(short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(33)]
		public virtual extern uint get_WaterPalette(short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(34)][return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_strMsg(short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(35)]
		public virtual extern uint get_ColorFreqErr(short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(36)][return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_strErrorMsg(short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(37)][return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_strSubChannels(short nIndex);
		/// <summary>
		/// These flag-style properties are shorts, not bool, so callers pass and test numbers.
		/// </summary>
		public virtual extern short bWaterAGC { get; set; }
		public virtual extern short bShowSync { get; set; }
		public virtual extern short bShowErrorMsg { get; set; }
		public virtual extern short wWidthFreq { get; set; }
		public virtual extern int dwFreqHz { get; set; }
		public virtual extern double RadioFreq { get; set; }
		public virtual extern short wCursorFreq { get; set; }
		/// <summary>
		/// Indexed FFT color, paired like the other color accessors and passed as an OLE_COLOR
		/// uint.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern uint get_ColorFFT(short nIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		public virtual extern void set_ColorFFT(short nIndex, [ComAliasName("stdole.OLE_COLOR")] uint p1);
	}

	/// <summary>
	/// Interface to the modem control, declared as IDispatch-only through InterfaceType, so members
	/// that carry a DispId are reached late-bound by that id. Those ids must match the control's
	/// own ids for each call to land on the right member.
	/// </summary>
	[ComImport, TypeLibType((short) 4112), Guid("652F4647-F36A-443C-8BA1-86D05E822507"), InterfaceType((short) 2)]
	public interface _DMMVARI
	{
		/// <summary>
		/// Setters take the index first and the new value second. Each setter from 81 to 103 has a
		/// getter with the same id below. Ids 86, 87, 90 to 93, 97, 99, 101 and 102 have only
		/// getters, so those values are read-only.
		/// </summary>
		[DispId(81)]
		void set_strMode(short nIndex, [MarshalAs(UnmanagedType.BStr)] string p1);
		[DispId(82)]
		void set_dblSpeed(short nIndex, double p1);
		[DispId(83)]
		void set_wRxCarrier(short nIndex, short p1);
		[DispId(84)]
		void set_bRxEnabled(short nIndex, short p1);
		[DispId(85)]
		void set_wSQLevel(short nIndex, short p1);
		[DispId(88)]
		void set_wCharset(short nIndex, short p1);
		[DispId(89)]
		void set_bAFC(short nIndex, short p1);
		[DispId(94)]
		void set_bUOS(short nIndex, short p1);
		[DispId(95)]
		void set_dblRxShift(short nIndex, double p1);
		[DispId(96)]
		void set_wMode(short nIndex, short p1);
		/// <summary>
		/// Indexed by line number nLine rather than by nIndex, and get_bPTTLines reads the same
		/// value back.
		/// </summary>
		[DispId(98)]
		void set_bPTTLines(short nLine, short p1);
		[DispId(100)]
		void set_wNotches(short nIndex, short p1);
		[DispId(103)]
		void set_bRTTYFFT(short nIndex, short p1);

		/// <summary>
		/// Returns bool, unlike the short flags used elsewhere in this interface.
		/// </summary>
		[DispId(60)]
		bool PlayBack(short wSec);
		/// <summary>
		/// DispId -552 is the standard OLE about-box id.
		/// </summary>
		[DispId(-552)]
		void AboutBox();
		/// <summary>
		/// Both ref parameters pass the caller's int variables by reference, so the control can
		/// read and write them in place.
		/// </summary>
		[DispId(68)]
		void AttachLongArray(ref int pDist, ref int pSrc, short wSize);
		/// <summary>
		/// Gives its outcome as bool. The IDFT and KW variants below build a filter from other
		/// inputs, and DeleteCustomFilter removes it.
		/// </summary>
		[DispId(71)]
		bool CreateCustomFilter(short nTaps, ref double pCoeff);
		[DispId(78)]
		bool CreateCustomFilterByIDFT(short nTaps, ref double pFreqSamp, short wDB);
		[DispId(77)]
		bool CreateCustomFilterByKW(short nType, short nTaps, double dblFC1, double dblFC2, short wDB);
		[DispId(70)]
		bool CreateVaricodeList([MarshalAs(UnmanagedType.BStr)] string strName);
		[DispId(72)]
		void DeleteCustomFilter();
		/// <summary>
		/// Notches are added by frequency with AddNotchFreq and looked up by frequency with
		/// FindNotchFreq, which returns a short. DeleteNotch removes one by index, in the same
		/// index space that get_wNotches and set_wNotches use.
		/// </summary>
		[DispId(75)]
		void DeleteNotch(short nIndex);
		[DispId(59)]
		void SendTone();
		[DispId(66)]
		void SetClockAdjust(short wTone, double dblSampleFreq);
		[DispId(61)]
		void SetTX(short wCmd);
		[DispId(65)]
		void AdjustClock(short wWidth);
		[DispId(73)]
		short FindNotchFreq(short wFreq);
		/// <summary>
		/// Returns the control's pending send text as a BSTR, which the marshaller turns into a
		/// managed string.
		/// </summary>
		[DispId(64)][return: MarshalAs(UnmanagedType.BStr)]
		string GetSendText();
		[DispId(67)][return: MarshalAs(UnmanagedType.BStr)]
		string GetVariType(short nIndex);
		[DispId(74)]
		void AddNotchFreq(short wFreq);
		/// <summary>
		/// SendChar, SendCWID and SendText each return a short to the caller.
		/// </summary>
		[DispId(69)]
		short SendChar(short wChar);
		[DispId(63)]
		short SendCWID([MarshalAs(UnmanagedType.BStr)] string strText);
		[DispId(62)]
		short SendText([MarshalAs(UnmanagedType.BStr)] string strText);
		/// <summary>
		/// pArray is passed by reference along with wCount, so the control can fill the caller's
		/// storage, and the short result comes back to the caller.
		/// </summary>
		[DispId(79)]
		short ReadFFT(ref int pArray, short wCount);

		/// <summary>
		/// Getters carry both their DispId and InternalCall, so the runtime supplies their bodies
		/// and dispatches them by the shared id.
		/// </summary>
		[DispId(81), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.BStr)]
		string get_strMode(short nIndex);
		[DispId(82), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		double get_dblSpeed(short nIndex);
		[DispId(83), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_wRxCarrier(short nIndex);
		[DispId(84), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bRxEnabled(short nIndex);
		[DispId(85), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_wSQLevel(short nIndex);
		[DispId(86), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bSQ(short nIndex);
		[DispId(87), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_wSN(short nIndex);
		[DispId(88), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_wCharset(short nIndex);
		[DispId(89), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bAFC(short nIndex);
		[DispId(90), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bSync(short nIndex);
		[DispId(91), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		double get_dblFreqError(short nIndex);
		[DispId(92), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		double get_dblBandWidth(short nIndex);
		/// <summary>
		/// Takes a second argument, nPhase, besides the index, so one channel can report more than
		/// one value.
		/// </summary>
		[DispId(93), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_wMetricMFSK(short nIndex, short nPhase);
		[DispId(94), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bUOS(short nIndex);
		[DispId(95), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		double get_dblRxShift(short nIndex);
		[DispId(96), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_wMode(short nIndex);
		[DispId(97), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bCodeMM(short nIndex);
		/// <summary>
		/// Indexed by line number, which matches set_bPTTLines.
		/// </summary>
		[DispId(98), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bPTTLines(short nLine);
		[DispId(99), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bOverLevel(short nIndex);
		[DispId(100), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_wNotches(short nIndex);
		[DispId(101), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_wRxCenter(short nIndex);
		[DispId(102), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bCodeBAUDOT(short nIndex);
		[DispId(103), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		short get_bRTTYFFT(short nIndex);

		/// <summary>
		/// pAmp and pPhase are passed by reference so the control can write the computed amplitude
		/// and phase back into the caller's variables.
		/// </summary>
		[DispId(76), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		bool CalcCustomCharacteristic(ref double pAmp, ref double pPhase, short wWidth, short wMaxFreq);

		/// <summary>
		/// The control's plain properties that the program sets and reads, and the mode list. Their
		/// DispIds lie below 59 and are not known here; nothing in this build dispatches by id.
		/// Flags named b... are shorts here too.
		/// </summary>
		short wModGain { get; set; }
		/// <summary>
		/// The string is marshalled as a BSTR in both directions, and strSoundID is handled the
		/// same way.
		/// </summary>
		string strPTTPort { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
		short wCWSpeed { get; set; }
		double dblSampleFreq { get; set; }
		short bHPF { get; set; }
		short wSoundRxFIFO { get; set; }
		short wSoundTxFIFO { get; set; }
		short bMetricSqMFSK { get; set; }
		short bTreatCenterMFSK { get; set; }
		short bCOMFSKINV { get; set; }
		short wAFCLevel { get; set; }
		short wAFCWidth { get; set; }
		short bATC { get; set; }
		double dblTxOffset { get; set; }
		string strSoundID { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }
		short bActive { get; set; }
		double dblTxShift { get; set; }
		short wFFTType { get; set; }
		short bNET { get; set; }
		short wModeMax { get; }
		/// <summary>
		/// Read-only; only a getter is declared, and it returns a BSTR.
		/// </summary>
		string strVersion { [return: MarshalAs(UnmanagedType.BStr)] get; }
		/// <summary>
		/// Identifies this modem to the view and level controls, whose Draw methods take it.
		/// </summary>
		int dwHandle { get; }
		/// <summary>
		/// Name of mode nIndex, 0 to wModeMax - 1, as strMode takes it.
		/// </summary>
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_strModeList(short nIndex);
	}
}
