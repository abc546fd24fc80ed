namespace MMVARILib {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// COM import of the level meter control; like the modem class, all members forward to native
    /// code.
    /// </summary>
    [GuidAttribute("438EF93A-939D-4B6B-93A7-DF09049B8514")]
    [ComSourceInterfaces("MMVARILib._DXMMVLvlEvents\x00\x00")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ComImportAttribute()]
    public class XMMVLvlClass : _DXMMVLvl, XMMVLvl, _DXMMVLvlEvents_Event {
    
        [DispId(10)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Clear();
        
        /// <summary>
        /// dwHandle is a 32-bit int, so a window handle passed here is truncated on a 64-bit
        /// process; callers must run the host as 32-bit.
        /// </summary>
        [DispId(11)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Draw(int dwHandle, short nIndex);
        
        [DispId(12)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void DrawCustom(short wSig, short wSq, short fOver);
    }
}
