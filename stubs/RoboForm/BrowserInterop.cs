// Stand-ins for the browser interop types (Internet Explorer's SHDocVw and mshtml) that the
// RoboForm interop declarations name in their signatures. Nothing calls them.
using System.Runtime.InteropServices;

namespace SHDocVw
{
    [ComImport, Guid("D30C1661-CDAF-11D0-8A3E-00C04FC9E26E")]
    public interface IWebBrowser2 { }

    [ComImport, Guid("0002DF05-0000-0000-C000-000000000046")]
    public interface IWebBrowserApp { }
}

namespace mshtml
{
    [ComImport, Guid("332C4425-26CB-11D0-B483-00C04FD90119")]
    public interface IHTMLDocument2 { }

    [ComImport, Guid("3050F220-98B5-11CF-BB82-00AA00BDCE0B")]
    public interface IHTMLTxtRange { }
}
