/*
 * Declares a second COM-imported control class with no managed state. Its three methods (DispIds
 * 10 to 12) and its properties are all extern calls routed to the native object.
 */
namespace MMVARILib {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// As with MMVARIClass, ComImport and this Guid make `new XMMVLvlClass()` create the registered
    /// COM object. The ComSourceInterfaces string names its event interface.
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
        /// The parameters have the same types as MMVARIClass.dwHandle (int) and its short nIndex
        /// arguments.
        /// </summary>
        [DispId(11)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void Draw(int dwHandle, short nIndex);
        
        /// <summary>
        /// All three arguments are shorts, including fOver.
        /// </summary>
        [DispId(12)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void DrawCustom(short wSig, short wSq, short fOver);
        
        public virtual extern bool Visible { get; set; }
        public virtual extern short MaxLevel { get; set; }
        /// <summary>
        /// The color properties are uint, so a signed int color value needs an explicit cast.
        /// </summary>
        public virtual extern uint OverColor { get; set; }
        public virtual extern uint UnlockColor { get; set; }
        public virtual extern uint OnColor { get; set; }
        public virtual extern uint OffColor { get; set; }
        public virtual extern uint LineColor { get; set; }
        public virtual extern uint BackColor { get; set; }
        public virtual extern uint TxColor { get; set; }
        public virtual extern short BorderStyle { get; set; }
        public virtual extern int hWnd { get; set; }
    }
}
