// Stands in for the OLE Automation interop assembly stdole (not to be had here): only the font
// type that the modem controls' interop names.
namespace stdole
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The OLE standard font object, as an ActiveX control's Font property carries it.
    /// </summary>
    [ComImport, Guid("BEF6E003-A874-101A-8BBA-00AA00300CAB")]
    public interface StdFont
    {
    }
}
