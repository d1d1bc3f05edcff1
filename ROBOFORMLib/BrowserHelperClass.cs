/*
 * Declares a creatable COM class whose members the runtime supplies by forwarding each call to the
 * native object registered under the class GUID. Through the IObjectWithSite pair SetSite and
 * GetSite, a host can hand the object its site and read it back. GetBrowser and GetDocument return
 * the browser and its HTML document as typed COM interfaces, and CreateIdentity, CreatePasscard
 * and CreateToolbox return RfIdentity, RfPasscard and RfToolbox interfaces.
 * OnUpdateToolbarPosition, OnJSMessage and RequestAccess carry their arguments as VARIANTs, so an
 * object argument can hold any value a COM VARIANT can hold.
 */
namespace ROBOFORMLib
{
    /// <summary>
    /// Because the class is ComImport with this GUID and FCanCreate, constructing it with new asks
    /// COM to create the registered native object, and that construction throws when no class is
    /// registered under the GUID.
    /// </summary>
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("724D43A9-0D85-11D4-9908-00400523E39A")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(global::System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class BrowserHelperClass : global::ROBOFORMLib.IObjectWithSite, global::ROBOFORMLib.BrowserHelper, global::ROBOFORMLib.IRoboFormJSAddOn, global::ROBOFORMLib.IRfTestAutomation
    {
        /// <summary>
        /// The return value is marshaled as an interface pointer and arrives wrapped in a runtime
        /// callable wrapper, so the COM reference stays held until the wrapper is collected or
        /// freed with Marshal.ReleaseComObject.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern global::SHDocVw.IWebBrowserApp GetBrowser();
        
        /// <summary>
        /// Returns the document as mshtml.IHTMLDocument2, wrapped in the same way as the GetBrowser
        /// result.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern global::mshtml.IHTMLDocument2 GetDocument();
        
        /// <summary>
        /// CreateIdentity, CreatePasscard and CreateToolbox each return an interface from the
        /// native object, wrapped like the other interface returns.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern global::ROBOFORMLib.RfIdentity CreateIdentity();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern global::ROBOFORMLib.RfPasscard CreatePasscard();
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [return: global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern global::ROBOFORMLib.RfToolbox CreateToolbox();
        
        /// <summary>
        /// The site is marshaled as a plain IUnknown, so any COM object or COM-visible managed
        /// object can be passed. Under IObjectWithSite, passing null is how a host detaches the
        /// object.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void SetSite([global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.IUnknown)] object pUnkSite);
        
        /// <summary>
        /// Writes a raw interface pointer for the interface named by riid. The caller owns that
        /// reference and must free it with Marshal.Release, or wrap it with
        /// Marshal.GetObjectForIUnknown. Because the signature is not preserved, a failing HRESULT
        /// surfaces as an exception.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void GetSite([global::System.Runtime.InteropServices.InAttribute()] ref System.Guid riid, out System.IntPtr ppvSite);
        
        /// <summary>
        /// Each argument is a VARIANT passed by reference. Because each is also marked In, any
        /// change the native side makes is not copied back into the caller's variables.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void OnUpdateToolbarPosition([global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object phBrowserWnd, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pbActiveTab, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object psBrowserName, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pReserved2, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pReserved3);
        
        /// <summary>
        /// The frame and the five arguments follow the same in-only VARIANT rule, and a null
        /// argument marshals as an empty VARIANT.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void OnJSMessage([global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pFrame, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pArg1, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pArg2, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pArg3, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pArg4, [global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pArg5);
        
        /// <summary>
        /// The password travels as an in-only VARIANT, so a managed string arrives on the native
        /// side as a BSTR.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=global::System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void RequestAccess([global::System.Runtime.InteropServices.InAttribute(), global::System.Runtime.InteropServices.MarshalAs(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Password);
    }
}
