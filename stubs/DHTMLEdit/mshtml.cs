// Stands in for mshtml.IHTMLDocument2, the HTML document interface of the browser engine's type
// library (not on this machine). Only its name is used, as the type of the control's DOM property.
namespace mshtml
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("332C4425-26CB-11D0-B483-00C04FD90119"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IHTMLDocument2
    {
    }
}
