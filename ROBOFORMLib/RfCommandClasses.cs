/*
 * Exposes a set of COM classes to managed code: each RfCommand_*Class binds a class ID to the OLE
 * command-target and object-with-site interfaces, RfIdentityClass binds one to identity load, save
 * and form-filling calls, and RfErrorCode lists HRESULT values. None of the methods has a managed
 * body. Creating one of these classes with new makes the runtime create the COM object registered
 * under its Guid, and each call is forwarded to that object through the interface it implements. A
 * failing HRESULT surfaces as an exception, because no method uses PreserveSig. By the
 * IObjectWithSite convention, a host gives each command object its site through SetSite before
 * querying or executing commands, and passes null to detach it.
 */
namespace ROBOFORMLib {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;
    using SHDocVw;
    using mshtml;
    
    
    /// <summary>
    /// Команда Customize
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F4E")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_CustomizeIEMenuClass : IOleCommandTarget, RfCommand_CustomizeIEMenu, IObjectWithSite {
        
        /// <summary>
        /// Reports the state of commands in the pguidCmdGroup group. cCmds tells the object how
        /// many command entries to examine, and prgCmds is passed by reference so the object can
        /// write its flags back into the caller's struct. pCmdText can receive a name or status
        /// string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        /// <summary>
        /// Runs command nCmdID from the given group. pvaIn and pvaOut are marshaled as VARIANTs, so
        /// any boxed .NET value or null can be passed in, and pvaOut may come back holding a result
        /// written by the object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        /// <summary>
        /// Hands the object its container. pUnkSite is marshaled as a plain IUnknown, so any
        /// COM-visible object is accepted, and the object may keep a reference to it until it is
        /// given null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        /// <summary>
        /// Returns the current site, queried for riid, as a raw interface pointer. By COM rules the
        /// pointer arrives already AddRef'd, so the caller must wrap it with
        /// Marshal.GetObjectForIUnknown or call Marshal.Release on it, or the reference leaks.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// The Guid is the class ID of the EditIdent command object. TypeLibType 2 is FCanCreate, which
    /// lets the class be created with new. ClassInterfaceType None means the class is reached only
    /// through the interfaces listed, with no automatic class interface.
    /// </summary>
    [ComImport()]
    [Guid("45DB34C3-955C-11D3-ABEF-444553540001")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_EditIdentClass : IOleCommandTarget, RfCommand_EditIdent, IObjectWithSite {
        
        /// <summary>
        /// If the class ID above is not registered, creating the object with new already throws a
        /// COMException, so a call here never runs on an unregistered class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        /// <summary>
        /// An unsupported command ID or group comes back as a failing HRESULT, which the runtime
        /// raises as a COMException instead of returning it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        /// <summary>
        /// Passing null here detaches the object from its current site.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        /// <summary>
        /// riid must name an interface that the site supports. Otherwise the call fails, and
        /// ppvSite cannot be used.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда Fill Forms
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F46")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_FillFormsClass : IOleCommandTarget, RfCommand_FillForms, IObjectWithSite {
        
        /// <summary>
        /// In this class and each one after it, the four methods have the same signatures as in the
        /// classes above. Only the class ID differs, so the same interface calls reach a different
        /// native command.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда Logoff
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F55")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_LogoffClass : IOleCommandTarget, RfCommand_Logoff, IObjectWithSite {
        
        /// <summary>
        /// Example: with cCmds set to 1 and prgCmds.cmdID set to the command, a returned cmdf of 3
        /// combines OLECMDF_SUPPORTED (1) and OLECMDF_ENABLED (2), which means the command is
        /// supported and can run now.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        /// <summary>
        /// nCmdexecopt takes OLECMDEXECOPT values: 0 lets the object decide, 1 asks it to prompt
        /// the user, 2 asks it not to prompt, and 3 asks it to show help.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// The Guid is the class ID of the Options command object. The class declares no fields, so two
    /// instances differ only in the native objects behind them.
    /// </summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F4C")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_OptionsClass : IOleCommandTarget, RfCommand_Options, IObjectWithSite {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда Generate Password
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F50")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_PasswordGeneratorClass : IOleCommandTarget, RfCommand_PasswordGenerator, IObjectWithSite {
        
        /// <summary>
        /// When text is requested through pCmdText, its cmdtextf field selects name or status text,
        /// and cwBuf limits how many characters the object may write into rgwz.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда Resets all fields on the form to their initial values.
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F53")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_ResetFieldsClass : IOleCommandTarget, RfCommand_ResetFields, IObjectWithSite {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        /// <summary>
        /// pvaOut is passed by reference, so the caller's variable can be replaced by whatever the
        /// object writes. Pass null when no result is expected.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда SavePass
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F49")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_SavePassClass : IOleCommandTarget, RfCommand_SavePass, IObjectWithSite {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        /// <summary>
        /// The site given here is the one GetSite later queries. Calling GetSite before any site
        /// has been set fails instead of returning a pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда Set As Initial Form Values sets visible form
    /// fields to their current values. When form is reset
    /// this values will be reloaded.
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F52")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_SetFieldsClass : IOleCommandTarget, RfCommand_SetFields, IObjectWithSite {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда Toggles Fill Form Toolbar visibility.
    ///</summary>
    [ComImport()]
    [Guid("724D43AA-0D85-11D4-9908-00400523E39A")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_ShowToolbarClass : IOleCommandTarget, RfCommand_ShowToolbar, IObjectWithSite {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        /// <summary>
        /// As in the other command classes, the site is passed as IUnknown, so the host needs no
        /// special wrapper type to attach this object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда Synchronize
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F4D")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_SyncClass : IOleCommandTarget, RfCommand_Sync, IObjectWithSite {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        /// <summary>
        /// Calling SetSite again replaces the earlier site, so the object keeps at most one
        /// container at a time.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Команда TaskBarIcon
    ///</summary>
    [ComImport()]
    [Guid("320AF880-6646-11D3-ABEE-C5DBF3571F51")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfCommand_TaskBarIconClass : IOleCommandTarget, RfCommand_TaskBarIcon, IObjectWithSite {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void QueryStatus([In()] ref System.Guid pguidCmdGroup, [In()] uint cCmds, [In(), Out()] ref _tagOLECMD prgCmds, [In(), Out()] ref _tagOLECMDTEXT pCmdText);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Exec([In()] ref System.Guid pguidCmdGroup, [In()] uint nCmdID, [In()] uint nCmdexecopt, [In()] [MarshalAs(UnmanagedType.Struct)] ref object pvaIn, [In(), Out(), MarshalAs(UnmanagedType.Struct)] ref object pvaOut);
        
        /// <summary>
        /// After the host detaches the object by passing null, the object no longer refers to that
        /// container through this interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetSite([In()] [MarshalAs(UnmanagedType.IUnknown)] object pUnkSite);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetSite([In()] ref System.Guid riid, out IntPtr ppvSite);
    }

    /// <summary>
    /// Коды ошибок
    ///</summary>
    public enum RfErrorCode {
        
        /// <summary>
        /// Ошибка инициализации
        ///</summary>
        rfInitError = -2147221503,
        
        /// <summary>
        /// The codes are consecutive HRESULTs with the error bit set and facility 4
        /// (interface-specific). rfInitError is 0x80040001, this one is 0x80040002, and
        /// rfNoSuchField is 0x80040006.
        /// </summary>
        rfIdentityInit = -2147221502,
        
        /// <summary>
        /// Неверный параметр
        ///</summary>
        rfBadParameter = -2147221501,
        
        /// <summary>
        /// This is 0x80040004. To pick out this case, compare a caught COMException's HResult with
        /// (int)RfErrorCode.rfFileError.
        /// </summary>
        rfFileError = -2147221500,
        
        /// <summary>
        /// This is 0x80040005, the value directly after rfFileError. An HResult outside 0x80040001
        /// to 0x80040006 is not one of these codes.
        /// </summary>
        rfWriteError = -2147221499,
        
        /// <summary>
        /// Поле не найдено
        ///</summary>
        rfNoSuchField = -2147221498,
    }

    /// <summary>
    /// The Guid is the class ID of the identity object, reached through IRfIdentity and RfIdentity.
    /// Each method below has an explicit DispId, so a late-bound IDispatch call by name resolves to
    /// the same member number as an early-bound call.
    /// </summary>
    [ComImport()]
    [Guid("724D43BC-0D85-11D4-1999-00400523E39A")]
    [TypeLibType(((short)(2)))]
    [ClassInterface(((short)(0)))]
    public class RfIdentityClass : IRfIdentity, RfIdentity {
        
        /// <summary>
        /// sCountry is converted to a BSTR for the call, and a null string passes as a null BSTR.
        /// Any rejection arrives as an exception, not as a return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern void Create([In()] [MarshalAs(UnmanagedType.BStr)] string sCountry);
        
        /// <summary>
        /// Both the path and the password cross as BSTRs. On failure, the exception's HResult can
        /// be matched against the RfErrorCode values above.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void LoadFromFile([In()] [MarshalAs(UnmanagedType.BStr)] string sFilePath, [In()] [MarshalAs(UnmanagedType.BStr)] string sPassword);
        
        /// <summary>
        /// There is no return value, so the only sign of success is that no exception is thrown.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern void SaveToFile([In()] [MarshalAs(UnmanagedType.BStr)] string sFilePath);
        
        /// <summary>
        /// The browser is passed as an IWebBrowser2 interface pointer. The two bool flags cross as
        /// VARIANT_BOOL, the default for COM interop, and the native object decides what they do.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        public virtual extern void FillFormsInBrowser([In()] [MarshalAs(UnmanagedType.Interface)] IWebBrowser2 browser, [In()] bool bFillNonemptyFields, [In()] bool bSubmit);
        
        /// <summary>
        /// Takes an IHTMLDocument2 instead of a browser, so a caller can target a single frame's
        /// document. Unlike FillFormsInBrowser, it has no submit flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        public virtual extern void FillFormsInFrame([In()] [MarshalAs(UnmanagedType.Interface)] IHTMLDocument2 document, [In()] bool bFillNonemptyFields);
        
        /// <summary>
        /// Takes the same arguments as FillFormsInFrame plus an IHTMLTxtRange, passed as an
        /// interface pointer next to its document.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        public virtual extern void FillFormsInRange([In()] [MarshalAs(UnmanagedType.Interface)] IHTMLDocument2 document, [In()] bool bFillNonemptyFields, [In()] [MarshalAs(UnmanagedType.Interface)] IHTMLTxtRange pRange);
    }
}
