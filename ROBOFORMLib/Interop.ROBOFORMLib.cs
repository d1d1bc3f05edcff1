/*
 * Declares COM interfaces that .NET code uses to call an external component, passing browser
 * documents, windows, file paths and passwords. Each interface is ComImport with a fixed GUID, so
 * the runtime gets it through QueryInterface and calls through its vtable, and no member has a
 * managed body. Declaration order sets the vtable slots, and DispId values serve late-bound
 * IDispatch calls, so a maintainer must change neither. No member uses PreserveSig, so a failed
 * HRESULT from the component arrives as a managed exception, not a return value.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ROBOFORMLib
{
    /// <summary>
    /// TypeLibType 0x1040 combines FDual and FDispatchable, so the interface can be called both
    /// through its vtable and through IDispatch using the DispIds below.
    /// </summary>
    [ComImport]
    [Guid("E66C0C8E-84EE-11D3-ABEE-DD01D0A6184C")]
    [TypeLibType(0x1040)]
    public interface IFormFiller2 : IFormFiller
    {
        /// <summary>
        /// Each pDoc or pWindow argument in this interface is marshalled as an IDispatch pointer,
        /// so the object passed must support IDispatch; null becomes a null pointer.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillIdent([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EditIdent();
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CheckForms([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SavePass([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillPass([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FindPass([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowToolbar([In][MarshalAs(UnmanagedType.IDispatch)] object pWindow);
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EditPass();
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillForms([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CustomizeIEMenu([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GoFill([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GoFillSubmit([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Options([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EditNote();
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PasswordGenerator();
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TaskBarIcon();
        [DispId(17)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetFields([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetFields([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(19)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ClearFields([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Logoff();
        [DispId(21)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillSubmit([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(22)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillWithoutAsking([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(23)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Sync();
    }

    /// <summary>
    /// Repeats all 23 members of IFormFiller2 with the same order and DispIds, because .NET puts
    /// only an interface's own declared members into its COM vtable; dropping or reordering them
    /// would move ShowHideToolBar into the wrong slot.
    /// </summary>
    [ComImport]
    [TypeLibType(0x1040)]
    [Guid("E66C0C8E-84EE-11D3-ABEE-DD01D0A6184D")]
    public interface IFormFiller3 : IFormFiller2
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillIdent([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EditIdent();
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CheckForms([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SavePass([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillPass([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FindPass([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        void ShowToolbar([In][MarshalAs(UnmanagedType.IDispatch)] object pWindow);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        void EditPass();
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillForms([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CustomizeIEMenu([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GoFill([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GoFillSubmit([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Options([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EditNote();
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PasswordGenerator();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        void TaskBarIcon();
        [DispId(17)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetFields([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetFields([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(19)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ClearFields([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Logoff();
        [DispId(21)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillSubmit([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [DispId(22)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillWithoutAsking([In][MarshalAs(UnmanagedType.IDispatch)] object pDoc);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(23)]
        void Sync();
        /// <summary>
        /// The only new member, and it sits in the slot right after Sync; bShow is declared as int,
        /// so it is passed as a plain 32-bit integer, not as a marshalled bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        void ShowHideToolBar([In][MarshalAs(UnmanagedType.IDispatch)] object pWindow, [In] int bShow);
    }

    /// <summary>
    /// InterfaceType(1) is InterfaceIsIUnknown, so calls go only through the vtable and these
    /// methods need no DispIds.
    /// </summary>
    [ComImport]
    [InterfaceType(1)]
    [Guid("FC4801A3-2BA9-11CF-A229-00AA003D7352")]
    public interface IObjectWithSite
    {
        /// <summary>
        /// The site is marshalled as an IUnknown pointer; a null argument passes a null pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetSite([In][MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        /// <summary>
        /// Returns a raw interface pointer for the interface asked for in riid; the caller owns one
        /// reference and must release it with Marshal.Release, or wrap it with
        /// Marshal.GetObjectForIUnknown.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetSite([In] ref Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Also IUnknown-only, so only member order matters here, not DispIds.
    /// </summary>
    [ComImport]
    [Guid("B722BCCB-4E68-101B-A2BC-00AA00404770")]
    [InterfaceType(1)]
    public interface IOleCommandTarget
    {
        /// <summary>
        /// Both structures are passed by reference in and out, so the callee can write command
        /// flags and text back into the caller's variables.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void QueryStatus([In] ref Guid pguidCmdGroup, [In] uint cCmds, [In][Out] ref _tagOLECMD prgCmds, [In][Out] ref _tagOLECMDTEXT pCmdText);
        /// <summary>
        /// pvaIn and pvaOut are marshalled as VARIANTs; a null object is sent as VT_EMPTY, and
        /// whatever the callee stores in pvaOut is converted back to a managed object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Exec([In] ref Guid pguidCmdGroup, [In] uint nCmdID, [In] uint nCmdexecopt, [In][MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In][Out][MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
    }

    /// <summary>
    /// TypeLibType 4304 is 0x10D0: FDispatchable, FNonExtensible, FDual and FHidden together.
    /// </summary>
    [ComImport]
    [TypeLibType(4304)]
    [Guid("724D43B1-0D85-11D4-1999-00400523E39A")]
    public interface IRfIdentity
    {
        /// <summary>
        /// The country string is marshalled as a BSTR.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Create([In][MarshalAs(UnmanagedType.BStr)] string sCountry);
        /// <summary>
        /// Both path and password go as BSTRs, and a null string becomes a null BSTR.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadFromFile([In][MarshalAs(UnmanagedType.BStr)] string sFilePath, [In][MarshalAs(UnmanagedType.BStr)] string sPassword);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        void SaveToFile([In][MarshalAs(UnmanagedType.BStr)] string sFilePath);
        /// <summary>
        /// By default COM interop marshals these bool parameters as VARIANT_BOOL, so true is sent
        /// as -1 and false as 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        void FillFormsInBrowser([In][MarshalAs(UnmanagedType.Interface)] SHDocVw.IWebBrowser2 browser, [In] bool bFillNonemptyFields, [In] bool bSubmit);
        /// <summary>
        /// The document goes as its interface pointer; unlike the browser variant, this one takes
        /// only the fill-nonempty flag and no submit flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        void FillFormsInFrame([In][MarshalAs(UnmanagedType.Interface)] mshtml.IHTMLDocument2 document, [In] bool bFillNonemptyFields);
        /// <summary>
        /// Same as the frame method, with an added text range as a third argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        void FillFormsInRange([In][MarshalAs(UnmanagedType.Interface)] mshtml.IHTMLDocument2 document, [In] bool bFillNonemptyFields, [In][MarshalAs(UnmanagedType.Interface)] mshtml.IHTMLTxtRange pRange);
    }

    /// <summary>
    /// Uses the same DispIds as IRfIdentity for loading, saving and filling, but the fill methods
    /// here lack the fill-nonempty flag, so their signatures cannot be copied between the two
    /// interfaces.
    /// </summary>
    [ComImport]
    [TypeLibType(4304)]
    [Guid("724D43B5-0D85-11D4-1999-00400523E39A")]
    public interface IRfPasscard
    {
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadFromFile([In][MarshalAs(UnmanagedType.BStr)] string sFilePath, [In][MarshalAs(UnmanagedType.BStr)] string sPassword);
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveToFile([In][MarshalAs(UnmanagedType.BStr)] string sFilePath);
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillFormsInBrowser([In][MarshalAs(UnmanagedType.Interface)] SHDocVw.IWebBrowser2 pBrowser, [In] bool bSubmit);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        void FillFormsInFrame([In][MarshalAs(UnmanagedType.Interface)] mshtml.IHTMLDocument2 pDocument);
        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillFormsInRange([In][MarshalAs(UnmanagedType.Interface)] mshtml.IHTMLDocument2 pDocument, [In][MarshalAs(UnmanagedType.Interface)] mshtml.IHTMLTxtRange pRange);
        /// <summary>
        /// nFormIndex is passed as a 32-bit integer next to the document.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        void SaveFormsFrom([In][MarshalAs(UnmanagedType.Interface)] mshtml.IHTMLDocument2 pDocument, [In] int nFormIndex);
    }

    /// <summary>
    /// Members are declared out of DispId order, from 4 through 7, and the declaration order fixes
    /// the vtable slots.
    /// </summary>
    [ComImport]
    [Guid("4FBE03DC-1027-46E9-AFA4-4129F99F494F")]
    [TypeLibType(4304)]
    public interface IRfTestAutomation
    {
        /// <summary>
        /// Comes first in the vtable even though its DispId is 4; sorting these members by DispId
        /// would break vtable calls while late-bound calls still worked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SHDocVw.IWebBrowserApp GetBrowser();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        [return: MarshalAs(UnmanagedType.Interface)]
        mshtml.IHTMLDocument2 GetDocument();
        /// <summary>
        /// The returned interface pointer is wrapped by the runtime in a managed object of type
        /// RfIdentity; CreatePasscard and CreateToolbox work the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RfIdentity CreateIdentity();
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RfPasscard CreatePasscard();
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        RfToolbox CreateToolbox();
        /// <summary>
        /// Password is passed by reference as a VARIANT, so a managed string goes as VT_BSTR, and
        /// whatever the callee writes back replaces the caller's object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        void RequestAccess([In][MarshalAs(UnmanagedType.Struct)] ref object Password);
    }

    /// <summary>
    /// Same type-library flags as the other automation interfaces, so both vtable and IDispatch
    /// callers can use it.
    /// </summary>
    [ComImport]
    [Guid("9FCCA86B-0A8B-463F-ABCF-FBE439AED12A")]
    [TypeLibType(4304)]
    public interface IRfTestAutomationForChrome
    {
        /// <summary>
        /// The result comes back as a VARIANT_BOOL and is converted to a managed bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        bool IsChrome();
        /// <summary>
        /// The file name is marshalled as a BSTR; the method returns nothing, so success shows only
        /// as the absence of an exception.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void StorePasscardToFile([In][MarshalAs(UnmanagedType.BStr)] string sFilename);
        /// <summary>
        /// Takes the document as an interface pointer and returns a VARIANT_BOOL converted to bool.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool IsCollectingFinished([In][MarshalAs(UnmanagedType.Interface)] mshtml.IHTMLDocument2 document);
        /// <summary>
        /// Has no parameters and no result, so any effect happens only inside the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void DeclareTester();
    }
}
