namespace MMVARILib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Coclass interface of the modem control: what code names when it means the control itself.
    /// It adds nothing to the dispatch interface and its events.
    /// </summary>
    [ComImport, Guid("652F4647-F36A-443C-8BA1-86D05E822507"), CoClass(typeof(MMVARIClass))]
    public interface MMVARI : _DMMVARI, _DMMVARIEvents_Event
    {
    }

    [ComImport, Guid("D821B75D-3E58-4A6E-A602-392FE4B90F50"), CoClass(typeof(XMMVViewClass))]
    public interface XMMVView : _DXMMVView, _DXMMVViewEvents_Event
    {
    }

    [ComImport, Guid("6B314F73-EBB7-47A2-963E-732DEDF87C83"), CoClass(typeof(XMMVLvlClass))]
    public interface XMMVLvl : _DXMMVLvl, _DXMMVLvlEvents_Event
    {
    }

    /// <summary>
    /// The .NET side of each event source: the event providers implement these and carry the
    /// add and remove members themselves. Nothing in this library subscribes through the
    /// interfaces, so they declare no members of their own.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(_DMMVARIEvents), typeof(_DMMVARIEvents_EventProvider))]
    public interface _DMMVARIEvents_Event
    {
    }

    [ComVisible(false), ComEventInterface(typeof(_DXMMVViewEvents), typeof(_DXMMVViewEvents_EventProvider))]
    public interface _DXMMVViewEvents_Event
    {
    }

    [ComVisible(false), ComEventInterface(typeof(_DXMMVLvlEvents), typeof(_DXMMVLvlEvents_EventProvider))]
    public interface _DXMMVLvlEvents_Event
    {
    }

    [ComVisible(false), ComEventInterface(typeof(_DXMMVBtnEvents), typeof(_DXMMVBtnEvents_EventProvider))]
    public interface _DXMMVBtnEvents_Event
    {
    }

    /// <summary>
    /// Dispatch interface of the button control, with the properties its wrapper forwards, under
    /// the DispIds the wrapper gives them. Its interface id is not known here, so it is declared
    /// as a plain interface.
    /// </summary>
    public interface _DXMMVBtn
    {
        [DispId(1)]
        bool Visible { get; set; }

        [DispId(2)]
        string Caption { [return: MarshalAs(UnmanagedType.BStr)] get; [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(3)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint TextColor { get; set; }

        [DispId(4)]
        bool Enabled { get; set; }

        [DispId(5)]
        bool State { get; set; }

        [DispId(6)]
        bool Toggled { get; set; }

        [DispId(7)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint FaceColor { get; set; }

        [DispId(-512)]
        stdole.StdFont Font { get; set; }

        [DispId(-515)]
        int hWnd { get; set; }
    }
}
