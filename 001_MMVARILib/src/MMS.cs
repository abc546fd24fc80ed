/*
 * Declares the managed view of a COM component and three of its controls, so C# code can call them
 * and receive their events. Every interface is marked InterfaceType 2
 * (ComInterfaceType.InterfaceIsIDispatch), so each call goes through IDispatch::Invoke with the
 * member's DispId, and the order of members does not matter. Four interfaces describe events that
 * the component raises, and each of their members has a delegate type of matching signature
 * further down. The other two interfaces are the methods and properties that managed code calls on
 * the view and on the level meter. None of these types holds state.
 */
namespace MMVARILib {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///M-MVARI 用のイベントインターフェイス
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4096)))]
    [Guid("77710981-37E2-42A5-B89E-37638EE10779")]
    [InterfaceType(((short)(2)))]
    public interface _DMMVARIEvents {
        
        /// <summary>
        /// Events are matched by DispId, so renumbering a member breaks its delivery. As declared,
        /// pArray1 and pArray2 each reach the handler as one int passed by reference, not as a
        /// managed array; wCount travels alongside them.
        /// </summary>
        [DispId(1)]
        void OnDrawWave([In] short wCount, ref int pArray1, ref int pArray2);
        
        [DispId(2)]
        void OnDrawFFT([In] short wCount, ref int pArray);
        
        /// <summary>
        /// Because wChar is passed by ref, a value the handler writes into it goes back to the
        /// component when the call returns; the component reads nothing else from this event.
        /// </summary>
        [DispId(3)]
        void OnGetTxChar(ref short wChar);
        
        [DispId(4)]
        void OnPTT([In] short wTX);
        
        [DispId(5)]
        void OnTxState([In] short wState);
        
        [DispId(6)]
        void OnPlayBack([In] short wStat);
        
        [DispId(7)]
        void OnSpeed([In] short nIndex, [In] double dblSpeed);
        
        [DispId(8)]
        void OnClockAdjust(ref int pArray);
        
        [DispId(9)]
        void OnTiming([In] short nIndex, [In] int dwTiming, [In] short wUnit);
        
        [DispId(10)]
        void OnTxCarrier([In] short wFreq);
        
        [DispId(11)]
        void OnRxCarrier([In] short nIndex, [In] short wFreq);
        
        [DispId(12)]
        void OnNET([In] short bNET);
        
        /// <summary>
        /// nIndex and mIndex arrive with the mode text in strMode, which is marshalled from a BSTR
        /// into a managed string before the handler runs.
        /// </summary>
        [DispId(13)]
        void OnMode([In] short nIndex, [In] short mIndex, [In] [MarshalAs(UnmanagedType.BStr)] string strMode);
        
        [DispId(14)]
        void OnRxChar([In] short nIndex, [In] [MarshalAs(UnmanagedType.BStr)] string strChar, [In] short wChar);
        
        [DispId(15)]
        void OnError([In] short nErrorCode);
    }
    
    /// <summary>
    /// ComVisible(false) keeps the delegates out of what COM sees. Each one repeats the parameters
    /// of the same-named member of _DMMVARIEvents, ref and In markings included, so a handler of
    /// this type can take that member's arguments unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnDrawWaveEventHandler([In] short wCount, ref int pArray1, ref int pArray2);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnDrawFFTEventHandler([In] short wCount, ref int pArray);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnGetTxCharEventHandler(ref short wChar);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnPTTEventHandler([In] short wTX);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnTxStateEventHandler([In] short wState);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnPlayBackEventHandler([In] short wStat);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnSpeedEventHandler([In] short nIndex, [In] double dblSpeed);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnClockAdjustEventHandler(ref int pArray);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnTimingEventHandler([In] short nIndex, [In] int dwTiming, [In] short wUnit);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnTxCarrierEventHandler([In] short wFreq);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnRxCarrierEventHandler([In] short nIndex, [In] short wFreq);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnNETEventHandler([In] short bNET);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnModeEventHandler([In] short nIndex, [In] short mIndex, [In] [MarshalAs(UnmanagedType.BStr)] string strMode);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnRxCharEventHandler([In] short nIndex, [In] [MarshalAs(UnmanagedType.BStr)] string strChar, [In] short wChar);

    [ComVisible(false)]
    public delegate void _DMMVARIEvents_OnErrorEventHandler([In] short nErrorCode);

    /// <summary>
    /// Events of the view control. The first six give the position as a frequency in wFreq, while
    /// the OnWindows members give window coordinates wX and wY.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4096)))]
    [Guid("C5F81D0F-BF24-4300-92FA-DFB6DE38C101")]
    [InterfaceType(((short)(2)))]
    public interface _DXMMVViewEvents {
        
        [DispId(1)]
        void OnLMouseDown([In] short wFreq);
        
        [DispId(2)]
        void OnLMouseUp([In] short wFreq);
        
        [DispId(3)]
        void OnLMouseMove([In] short wFreq);
        
        [DispId(4)]
        void OnRMouseDown([In] short wFreq);
        
        [DispId(5)]
        void OnRMouseMove([In] short wFreq);
        
        [DispId(6)]
        void OnRMouseUp([In] short wFreq);
        
        [DispId(7)]
        void OnWindowsLMouseDown([In] short wX, [In] short wY);
        
        [DispId(8)]
        void OnWindowsLMouseUp([In] short wX, [In] short wY);
        
        [DispId(9)]
        void OnWindowsRMouseUp([In] short wX, [In] short wY);
        
        [DispId(10)]
        void OnWindowsRMouseDown([In] short wX, [In] short wY);
        
        /// <summary>
        /// dwFlag comes as an int, next to the coordinates; this interface gives no meaning for it.
        /// </summary>
        [DispId(11)]
        void OnWindowsMouseMove([In] int dwFlag, [In] short wX, [In] short wY);
        
        [DispId(12)]
        void OnWindowsLMouseDblClk([In] short wX, [In] short wY);
    }
    
    /// <summary>
    /// These delegates mirror _DXMMVViewEvents one for one, in the same way as the _DMMVARIEvents
    /// delegates above.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnLMouseDownEventHandler([In] short wFreq);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnLMouseUpEventHandler([In] short wFreq);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnLMouseMoveEventHandler([In] short wFreq);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnRMouseDownEventHandler([In] short wFreq);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnRMouseMoveEventHandler([In] short wFreq);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnRMouseUpEventHandler([In] short wFreq);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsLMouseDownEventHandler([In] short wX, [In] short wY);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsLMouseUpEventHandler([In] short wX, [In] short wY);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsRMouseUpEventHandler([In] short wX, [In] short wY);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsRMouseDownEventHandler([In] short wX, [In] short wY);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsMouseMoveEventHandler([In] int dwFlag, [In] short wX, [In] short wY);

    [ComVisible(false)]
    public delegate void _DXMMVViewEvents_OnWindowsLMouseDblClkEventHandler([In] short wX, [In] short wY);

    /// <summary>
    /// Button events carry no arguments, so the two delegates below take none either.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4096)))]
    [Guid("636224D0-2F16-4FE6-B2C9-EF06D770CA2C")]
    [InterfaceType(((short)(2)))]
    public interface _DXMMVBtnEvents {
        
        [DispId(1)]
        void OnLButtonClick();
        
        [DispId(2)]
        void OnRButtonClick();
    }
    
    [ComVisible(false)]
    public delegate void _DXMMVBtnEvents_OnLButtonClickEventHandler();

    [ComVisible(false)]
    public delegate void _DXMMVBtnEvents_OnRButtonClickEventHandler();

    /// <summary>
    /// Level meter events report a level in place of a frequency or coordinates; their DispIds run
    /// from 1 to 6.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4096)))]
    [Guid("5056F966-CBCD-4D96-B1EF-7BD85FFAE45B")]
    [InterfaceType(((short)(2)))]
    public interface _DXMMVLvlEvents {
        
        [DispId(1)]
        void OnLMouseDown([In] short level);
        
        [DispId(2)]
        void OnLMouseUp([In] short level);
        
        [DispId(3)]
        void OnLMouseMove([In] short level);
        
        [DispId(4)]
        void OnRMouseDown([In] short level);
        
        [DispId(5)]
        void OnRMouseUp([In] short level);
        
        [DispId(6)]
        void OnRMouseMove([In] short level);
    }
    
    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnLMouseDownEventHandler([In] short level);

    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnLMouseUpEventHandler([In] short level);

    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnLMouseMoveEventHandler([In] short level);

    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnRMouseDownEventHandler([In] short level);

    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnRMouseUpEventHandler([In] short level);

    [ComVisible(false)]
    public delegate void _DXMMVLvlEvents_OnRMouseMoveEventHandler([In] short level);

    /// <summary>
    /// TypeLibType 4112 is 4096 (FDispatchable) plus 16 (FHidden), as opposed to 4096 alone on the
    /// event interfaces.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4112)))]
    [Guid("D821B75D-3E58-4A6E-A602-392FE4B90F50")]
    [InterfaceType(((short)(2)))]
    public interface _DXMMVView {
        
        [DispId(24)]
        void Draw([In] int dwHandle);
        
        [DispId(25)]
        void DrawWave([In] int dwHandle);
        
        [DispId(26)]
        void ClearWater();
        
        [DispId(27)]
        void DrawFreqErr([In] int dwHandle, [In] short nIndex);
        
        [DispId(28)]
        void DrawSmallWater([In] int dwHandle, [In] short nIndex);
        
        /// <summary>
        /// DispId -550 is the standard DISPID_REFRESH, so Refresh is called under the stock id and
        /// not a number of the control's own.
        /// </summary>
        [DispId(-550)]
        void Refresh();

        /// <summary>
        /// Each get_/set_ pair with one DispId forms a single property indexed by nIndex. C# cannot
        /// declare a named indexed property on an interface, so the two halves appear as separate
        /// methods and must keep the same DispId.
        /// </summary>
        [DispId(30)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColorWater([In] short nIndex);

        [DispId(30)]
        void set_ColorWater([In] short nIndex, [In] [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [DispId(31)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColorWave([In] short nIndex);

        [DispId(31)]
        void set_ColorWave([In] short nIndex, [In] [ComAliasName("stdole.OLE_COLOR")] uint p1);

        /// <summary>
        /// Unlike its neighbours, this indexed property holds a short rather than a colour or a
        /// string.
        /// </summary>
        [DispId(32)]
        short get_wWaterLevel([In] short nIndex);

        [DispId(32)]
        void set_wWaterLevel([In] short nIndex, [In] short p1);
        
        [DispId(33)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_WaterPalette([In] short nIndex);

        [DispId(33)]
        void set_WaterPalette([In] short nIndex, [In] [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [DispId(34)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strMsg([In] short nIndex);

        [DispId(34)]
        void set_strMsg([In] short nIndex, [In] [MarshalAs(UnmanagedType.BStr)] string p1);

        [DispId(35)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColorFreqErr([In] short nIndex);

        [DispId(35)]
        void set_ColorFreqErr([In] short nIndex, [In] [ComAliasName("stdole.OLE_COLOR")] uint p1);

        [DispId(36)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strErrorMsg([In] short nIndex);

        [DispId(36)]
        void set_strErrorMsg([In] short nIndex, [In] [MarshalAs(UnmanagedType.BStr)] string p1);

        [DispId(37)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_strSubChannels([In] short nIndex);

        [DispId(37)]
        void set_strSubChannels([In] short nIndex, [In] [MarshalAs(UnmanagedType.BStr)] string p1);

        /// <summary>
        /// The plain properties that the program sets, and the spectrum colours, read and written
        /// per nIndex like ColorWater. Their DispIds are not known here.
        /// </summary>
        short bWaterAGC { get; set; }

        short bShowSync { get; set; }

        short bShowErrorMsg { get; set; }

        /// <summary>
        /// Width of the shown band in Hz, from the left edge.
        /// </summary>
        short wWidthFreq { get; set; }

        int dwFreqHz { get; set; }

        double RadioFreq { get; set; }

        short wCursorFreq { get; set; }

        /// <summary>
        /// ColorFFT follows the same get_/set_ pattern as the other colour properties, but no
        /// DispId is given for it.
        /// </summary>
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_ColorFFT([In] short nIndex);

        void set_ColorFFT([In] short nIndex, [In] [ComAliasName("stdole.OLE_COLOR")] uint p1);
    }
    
    /// <summary>
    /// Methods and properties of the level meter; like _DXMMVView it carries TypeLibType 4112.
    /// </summary>
    [ComImport]
    [TypeLibType(((short)(4112)))]
    [Guid("6B314F73-EBB7-47A2-963E-732DEDF87C83")]
    [InterfaceType(((short)(2)))]
    public interface _DXMMVLvl {
        
        [DispId(10)]
        void Clear();
        
        [DispId(11)]
        void Draw([In] int dwHandle, [In] short nIndex);
        
        /// <summary>
        /// All three arguments are shorts; fOver is one too, not a bool.
        /// </summary>
        [DispId(12)]
        void DrawCustom([In] short wSig, [In] short wSq, [In] short fOver);

        /// <summary>
        /// The meter's properties, under the DispIds its wrapper gives them. Colours are OLE_COLOR
        /// values, as for the view.
        /// </summary>
        [DispId(1)]
        bool Visible { get; set; }

        [DispId(2)]
        short MaxLevel { get; set; }

        /// <summary>
        /// These colour properties are OLE_COLOR values: the ComAliasName only records the type
        /// library alias, and the value moves as a plain uint.
        /// </summary>
        [DispId(3)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint OverColor { get; set; }

        [DispId(4)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint UnlockColor { get; set; }

        [DispId(5)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint OnColor { get; set; }

        [DispId(6)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint OffColor { get; set; }

        [DispId(7)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint LineColor { get; set; }

        [DispId(8)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint BackColor { get; set; }

        [DispId(9)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint TxColor { get; set; }

        /// <summary>
        /// DispId -504 is the standard DISPID_BORDERSTYLE, the stock border style property.
        /// </summary>
        [DispId(-504)]
        short BorderStyle { get; set; }

        /// <summary>
        /// DispId -515 is the standard DISPID_HWND, and the window handle is declared here as an
        /// int.
        /// </summary>
        [DispId(-515)]
        int hWnd { get; set; }
    }
}
