/*
 * Binds managed code to a COM coclass, so that a contact object living in unmanaged code can be
 * created and called like an ordinary .NET class. Every member is an extern with no managed body.
 * The runtime forwards each call to the COM object, passes strings as BSTRs and objects as
 * interface pointers, and raises a failing HRESULT as an exception. Most operations are declared
 * once as public virtual members and again as explicit implementations for IBACContact,
 * IBACContact2 and four IBACCustomer interfaces, so the static type of a reference decides which
 * entry point a call uses. Results flow between calls as COM objects: Authenticate and
 * AuthenticateUI yield an IBACSecurity that the three identifier methods take, and NewDialog and
 * NewDialogUI yield a BACDialog that UpdateAccountInformation accepts.
 */
namespace BankingApplicationComponents
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// TypeLibType 2 is the FCanCreate flag, and ClassInterface 0 is ClassInterfaceType.None, so no
    /// class interface is generated. Together with ComImport and the Guid, this lets `new
    /// BACContactClass()` ask COM to create the registered coclass. If that class is not registered
    /// on the machine, the constructor throws a COMException instead of returning an object.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.GuidAttribute("DD000021-3E33-11D1-A006-0060088FF6B8")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    public class BACContactClass : IBACContact3, BACContact, IBACContact, IBACContact2, IBACCustomer4, IBACCustomer3, IBACCustomer2, IBACCustomer
    {
        /// <summary>
        /// Accounts is the only property that is public on the class itself. CountryCode, BankCode,
        /// UserID, AccountData, BankData and the string indexer appear only as explicit
        /// implementations. Code holding a BACContactClass reference must therefore cast to one of
        /// those interfaces to read them. The getter returns the component's BACAccounts interface
        /// pointer wrapped as a managed object.
        /// </summary>
        public virtual extern BACAccounts Accounts { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; }
        
        /// <summary>
        /// Sends the passphrase to the component as a BSTR and returns the BACDialog it produces.
        /// That dialog is the type UpdateAccountInformation accepts, so the two methods are
        /// connected only through an object the caller keeps. A null passphrase crosses as a null
        /// BSTR, and the component decides what that means.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743815)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern BACDialog NewDialog([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// Takes an IBACMessage built elsewhere plus a passphrase, returns nothing, and reports
        /// failure only by throwing. The role argument is optional. A call that omits it and is
        /// typed as this class compiles with BACSignerRole.bacSignerConfirms, because C# copies the
        /// default from this declaration into the call site.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743816)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SignMessage([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// TypeLibFunc 64 is the FHidden flag, which only hides the method from type browsers and
        /// does not change how it is called. The IBACSecurity it returns has the type that
        /// GetCustomerSystemID, GetSignatureID and SetCustomerSystemID take as their first
        /// argument. This is one way to obtain the value those three need.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743817)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IBACSecurity Authenticate([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// Passes the security object as an interface pointer and gets an identifier back as a
        /// BSTR. The marshaler copies that BSTR into a managed string and frees the unmanaged one.
        /// A null BSTR comes back as null, not as an empty string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        /// <summary>
        /// Same calling shape as GetCustomerSystemID: one security object in, one string out. Only
        /// the dispatch ID and the component's answer tell them apart, so swapping the two at a
        /// call site compiles without complaint and returns the wrong identifier.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetSignatureID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        /// <summary>
        /// Writer counterpart of GetCustomerSystemID, taking the same IBACSecurity type. The new
        /// identifier goes in as an in-only BSTR. Nothing here checks the string, so an empty or
        /// malformed value reaches the component unchanged and is judged there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sCustomerSystemID);
        
        /// <summary>
        /// Returns the same BACDialog type as NewDialog but takes no passphrase argument. It also
        /// takes no window handle, so the caller has no parameter here to choose an owner window.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610874880)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern BACDialog NewDialogUI();
        
        /// <summary>
        /// SignMessage without the passphrase argument: message and optional role only. When the
        /// role is omitted on a call typed as this class, bacSignerConfirms is filled in at compile
        /// time.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610874881)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SignMessageUI([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Returns an IBACSecurity without any argument. The result serves GetCustomerSystemID,
        /// GetSignatureID and SetCustomerSystemID exactly like the one from Authenticate. It is
        /// hidden by the same FHidden flag.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610874882)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IBACSecurity AuthenticateUI();
        
        /// <summary>
        /// Takes a segment type string and returns an int rather than a bool. Nothing in this class
        /// maps the int to meanings, so a caller cannot assume from this code that only 0 and 1
        /// occur.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610940416)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int TransactionNeedsTAN([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sSegmentType);
        
        /// <summary>
        /// Create, Load, Save and Delete return nothing. In managed code, their only visible
        /// outcome is whether they throw, since a failing HRESULT from the component is raised as
        /// an exception rather than returned.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005952)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Create();
        
        /// <summary>
        /// Takes an identifier as an in-only BSTR. What an unknown or empty identifier does is
        /// decided by the component. Here the call either returns normally or throws.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005953)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Load([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrID);
        
        /// <summary>
        /// Takes no arguments, so what it writes is whatever state the COM object holds at the
        /// moment of the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005954)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Save();
        
        /// <summary>
        /// Like Save, it has no arguments and no result. The managed wrapper still exists
        /// afterwards, so later calls on the same reference still reach the COM object, which
        /// decides how they behave.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005955)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Delete();
        
        /// <summary>
        /// First of many methods that take hWnd and return BACDialogResults. The handle is passed
        /// as a plain 32-bit int with no conversion, so a caller holding an IntPtr must convert it
        /// before calling. The enum result is passed through from the component unchanged.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005956)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults NewWizard([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Same hWnd-in, BACDialogResults-out shape as NewWizard. The set of outcomes a caller can
        /// see is whatever BACDialogResults defines, and a failing HRESULT still throws instead of
        /// producing an enum value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005957)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults Synchronize([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Its check, CanChangePin, is declared much further down. The class never calls one from
        /// the other, so the check and the action are two separate calls into the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005958)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults ChangePin([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Takes only the window handle. Nothing from managed code is passed in to edit, so the
        /// data involved is the COM object's own state.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005959)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults Edit([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Paired by name with CanLockKeys, declared later. As with the other pairs, the two are
        /// independent COM calls with nothing in this class linking them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611005960)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults LockKeys([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// This is the only hWnd method that also takes a request string, sent as an in-only BSTR.
        /// Its explicit counterpart appears in the IBACContact2 group, not in the IBACContact
        /// group.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071488)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults Execute([System.Runtime.InteropServices.In()] int hWnd, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bsRequest);
        
        /// <summary>
        /// The Can… methods take no arguments and return bool, and each sits next to the action it
        /// is named for. The class itself never consults them, so calling an action without its
        /// check sends the call straight to the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071489)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanRequestTANList();
        
        /// <summary>
        /// Action paired with CanRequestTANList: window handle in, BACDialogResults out, with
        /// exceptions for failing HRESULTs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071490)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults RequestTANList([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Check for ActivateTANList. It is independent of CanRequestTANList, so one can report
        /// true while the other reports false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071491)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanActivateTANList();
        
        /// <summary>
        /// Window handle in, BACDialogResults out. Whether activation needs a list requested first
        /// is up to the component, since nothing here orders the calls.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071492)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults ActivateTANList([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.InteropServices.DispIdAttribute(1611071493)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanLockTANList();
        
        /// <summary>
        /// Same shape as the other TAN-list actions. LockTANList and ActivateTANList are distinct
        /// dispatch IDs, so each reaches a different component method.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071494)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults LockTANList([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.InteropServices.DispIdAttribute(1611071495)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanShowTANList();
        
        /// <summary>
        /// Takes only the window handle, like the other TAN-list actions. The method has no list
        /// argument or list result, so whatever it displays stays within the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071496)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults ShowTANList([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// LockPIN and UnlockPIN each have their own check, so the two checks can disagree and
        /// callers test the one that matches the action they intend.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071497)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanLockPIN();
        
        [System.Runtime.InteropServices.DispIdAttribute(1611071498)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults LockPIN([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.InteropServices.DispIdAttribute(1611071499)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanUnlockPIN();
        
        /// <summary>
        /// Counterpart of LockPIN, with the same hWnd-in, BACDialogResults-out shape. Nothing in
        /// this class stops a caller from calling it while CanUnlockPIN reports false.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071500)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults UnlockPIN([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.InteropServices.DispIdAttribute(1611071501)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanChangeTANMethod();
        
        /// <summary>
        /// Action for CanChangeTANMethod. The chosen method is not returned here; only the
        /// BACDialogResults value comes back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071502)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults ChangeTANMethod([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.InteropServices.DispIdAttribute(1611071503)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanGenerateIniLetter();
        
        /// <summary>
        /// Returns only a BACDialogResults value. Any document this produces is not handed back
        /// through this signature.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071504)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults GenerateIniLetter([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Check for ChangePin, declared well away from it. Declaration order here follows
        /// ascending dispatch IDs rather than the pairing of checks with actions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071505)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanChangePin();
        
        /// <summary>
        /// Check for LockKeys. Like CanChangePin, it sits among the later dispatch IDs, far from
        /// the action it matches.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071506)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanLockKeys();
        
        /// <summary>
        /// A bool query with no arguments. Unlike the Can… methods, it has no action declared
        /// beside it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071507)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IsPersistant();
        
        /// <summary>
        /// Returns a string copied from the BSTR the component hands back. The marshaler frees that
        /// BSTR after copying, and a null BSTR arrives as null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071508)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string QueryPin();
        
        /// <summary>
        /// One of the three Change… methods at the end of this run: only a window handle goes in,
        /// and the new setting is not returned.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071509)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults ChangeConnection([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Same shape as ChangeConnection. The version chosen is not reported back here, only the
        /// BACDialogResults value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071510)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults ChangeHbciVersion([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Last public member whose explicit counterpart appears in the IBACContact2 group. The
        /// methods after it have no explicit implementations at all.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611071511)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults ChangeUserId([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// From here through UpdateAccountInformation, no explicit implementation exists. These
        /// members are reached through the class type, or through IBACContact3 or BACContact where
        /// those interfaces declare them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611137024)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanUpgradeKeys();
        
        /// <summary>
        /// Action for CanUpgradeKeys, with the same hWnd-in, BACDialogResults-out shape as the
        /// other dialog actions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611137025)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults UpgradeKeys([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Check for ChangeKeys. It is separate from CanLockKeys and CanUpgradeKeys, so each key
        /// operation is tested on its own.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611137026)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CanChangeKeys();
        
        /// <summary>
        /// Window handle in, BACDialogResults out. It pairs with CanChangeKeys by name only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611137027)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern BACDialogResults ChangeKeys([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Takes a BACDialog, the type NewDialog and NewDialogUI return, so a dialog obtained from
        /// this contact can be passed back here. It returns nothing and reports failure by
        /// throwing. Passing null sends a null interface pointer to the component.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1611137029)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void UpdateAccountInformation([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] BACDialog piDialog);
        
        /// <summary>
        /// Explicit implementations start here. Each is reached only through a reference typed as
        /// the named interface, and the call goes through that interface on the COM object rather
        /// than through the public member. These members carry no DispId of their own. CountryCode
        /// returns a plain int with no marshaling attribute.
        /// </summary>
        extern int BankingApplicationComponents.IBACContact.CountryCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Only a getter is declared, so assigning BankCode through an IBACContact reference does
        /// not compile. The value arrives as a BSTR converted into a managed string.
        /// </summary>
        extern string BankingApplicationComponents.IBACContact.BankCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-only string like BankCode, with no public equivalent on the class. A cast to
        /// IBACContact, or to another interface that lists UserID, is needed to read it.
        /// </summary>
        extern string BankingApplicationComponents.IBACContact.UserID
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Wraps the component's BACAccountData interface pointer for managed use. It is distinct
        /// from the public Accounts property, which returns BACAccounts.
        /// </summary>
        extern BACAccountData BankingApplicationComponents.IBACContact.AccountData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Returns BACBankData as an interface pointer. Like the other properties in this group, it
        /// is read-only here.
        /// </summary>
        extern BACBankData BankingApplicationComponents.IBACContact.BankData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// A read-write indexer keyed by string, where the key and the value both cross as BSTRs.
        /// Only explicit forms exist, so a call such as `((IBACContact)contact)["name"]` is needed.
        /// What an unknown key returns, or whether it throws, is decided by the component.
        /// </summary>
        extern string BankingApplicationComponents.IBACContact.this[[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sName]
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // Assignment sends the key and the new value together in one call as two in-only
            // BSTRs. A later change to the caller's variables does not reach the component.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// A call through an IBACContact reference lands here rather than on the public NewDialog.
        /// Both are externs on the same COM object, but each is reached through a different
        /// interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACContact.NewDialog([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// A default value on an explicit implementation does not apply to callers. A call through
        /// IBACContact takes its default role from that interface's declaration, not from this
        /// line.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact.SignMessage([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Hidden by FHidden like the public Authenticate. It returns the IBACSecurity used by the
        /// three identifier methods in this same group.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACContact.Authenticate([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// Reached through IBACContact. It takes the security object from Authenticate or
        /// AuthenticateUI and returns a managed string copied from a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACContact.GetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        /// <summary>
        /// Same signature as the GetCustomerSystemID above it, so the two are easy to confuse when
        /// calling through the interface.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACContact.GetSignatureID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        /// <summary>
        /// Writer paired with GetCustomerSystemID in this group. The identifier string crosses
        /// unchecked as an in-only BSTR.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact.SetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sCustomerSystemID);
        
        /// <summary>
        /// Passphrase-free form of NewDialog for IBACContact callers, returning the same BACDialog
        /// type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACContact.NewDialogUI();
        
        /// <summary>
        /// As with SignMessage above, the default role written here is not what callers get. An
        /// omitted role comes from IBACContact's own declaration.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact.SignMessageUI([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Hidden like Authenticate, but takes no argument. Its IBACSecurity result can be used
        /// with the identifier methods exactly like Authenticate's.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACContact.AuthenticateUI();
        
        /// <summary>
        /// Returns an int with no mapping given here, through IBACContact rather than through the
        /// class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern int BankingApplicationComponents.IBACContact.TransactionNeedsTAN([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sSegmentType);
        
        /// <summary>
        /// The persistence methods of IBACContact start here. Each takes at most an identifier
        /// string and reports failure only by exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact.Create();
        
        /// <summary>
        /// The identifier goes in as an in-only BSTR, the same as in the public Load.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact.Load([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact.Save();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact.Delete();
        
        /// <summary>
        /// First of the hWnd methods in this group. The window handle goes in as a plain int, and
        /// BACDialogResults comes back unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact.NewWizard([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact.Synchronize([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// IBACContact exposes ChangePin but not CanChangePin. A caller holding only this interface
        /// cannot make the check through it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact.ChangePin([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact.Edit([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Last explicit member for IBACContact. The IBACContact2 group that follows repeats all of
        /// these and adds Execute through ChangeUserId.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact.LockKeys([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// The IBACContact2 group starts here. Each signature must match IBACContact2's own
        /// declaration exactly, or the class no longer compiles. The duplication with the
        /// IBACContact group is needed because each interface gets its own explicit entry point.
        /// </summary>
        extern int BankingApplicationComponents.IBACContact2.CountryCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only string property, reached only through an IBACContact2 reference.
        /// </summary>
        extern string BankingApplicationComponents.IBACContact2.BankCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACContact2.UserID
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Returns BACAccountData as an interface pointer, through IBACContact2.
        /// </summary>
        extern BACAccountData BankingApplicationComponents.IBACContact2.AccountData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        extern BACBankData BankingApplicationComponents.IBACContact2.BankData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// The indexer again, for IBACContact2. Key and value cross as BSTRs in both directions.
        /// </summary>
        extern string BankingApplicationComponents.IBACContact2.this[[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sName]
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // The setter sends the key and the value together as two in-only BSTRs.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACContact2.NewDialog([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// Message, passphrase and optional role. The role default for callers comes from
        /// IBACContact2's declaration.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact2.SignMessage([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Returns the IBACSecurity that this group's identifier methods take. It is hidden by the
        /// FHidden flag.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACContact2.Authenticate([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACContact2.GetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACContact2.GetSignatureID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        /// <summary>
        /// Sets the identifier under a security object. The string is passed as an in-only BSTR
        /// without checks here.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact2.SetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sCustomerSystemID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACContact2.NewDialogUI();
        
        /// <summary>
        /// Optional role again. The default written on an explicit implementation is ignored at
        /// call sites.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact2.SignMessageUI([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACContact2.AuthenticateUI();
        
        /// <summary>
        /// Int result with no mapping in this class, reached through IBACContact2.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern int BankingApplicationComponents.IBACContact2.TransactionNeedsTAN([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sSegmentType);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact2.Create();
        
        /// <summary>
        /// Loads by identifier string, passed as an in-only BSTR. Failure throws.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact2.Load([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact2.Save();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACContact2.Delete();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.NewWizard([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.Synchronize([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.ChangePin([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.Edit([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.LockKeys([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Execute appears here but not in the IBACContact group. The request string is passed as
        /// an in-only BSTR alongside the window handle.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.Execute([System.Runtime.InteropServices.In()] int hWnd, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bsRequest);
        
        /// <summary>
        /// The checks and TAN-list actions start here. IBACContact2 callers get each check next to
        /// its action, just as on the class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanRequestTANList();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.RequestTANList([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanActivateTANList();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.ActivateTANList([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Check for LockTANList. Nothing in this class calls it before the action.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanLockTANList();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.LockTANList([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanShowTANList();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.ShowTANList([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// LockPIN and UnlockPIN each have a separate check in this group too.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanLockPIN();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.LockPIN([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanUnlockPIN();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.UnlockPIN([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanChangeTANMethod();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.ChangeTANMethod([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Check and action for GenerateIniLetter follow one another, in the same dispatch order as
        /// the public members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanGenerateIniLetter();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.GenerateIniLetter([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// CanChangePin and CanLockKeys are reachable through IBACContact2 even though the
        /// IBACContact group lists no checks.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanChangePin();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.CanLockKeys();
        
        /// <summary>
        /// Bool query with no arguments and no paired action.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern bool BankingApplicationComponents.IBACContact2.IsPersistant();
        
        /// <summary>
        /// Returns a managed string copied from the component's BSTR, which the marshaler frees. A
        /// null BSTR becomes null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACContact2.QueryPin();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.ChangeConnection([System.Runtime.InteropServices.In()] int hWnd);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.ChangeHbciVersion([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// Last member of the IBACContact2 group. The key upgrade, key change and
        /// UpdateAccountInformation methods have no counterpart here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern BACDialogResults BankingApplicationComponents.IBACContact2.ChangeUserId([System.Runtime.InteropServices.In()] int hWnd);
        
        /// <summary>
        /// The IBACCustomer4 group starts here, with the same six properties and indexer as above.
        /// Its methods run from NewDialog through TransactionNeedsTAN. None of the persistence,
        /// wizard or other hWnd-based methods appear in it.
        /// </summary>
        extern int BankingApplicationComponents.IBACCustomer4.CountryCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACCustomer4.BankCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACCustomer4.UserID
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// BACAccountData as an interface pointer, through IBACCustomer4.
        /// </summary>
        extern BACAccountData BankingApplicationComponents.IBACCustomer4.AccountData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        extern BACBankData BankingApplicationComponents.IBACCustomer4.BankData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// String indexer for IBACCustomer4. Key and value cross as BSTRs.
        /// </summary>
        extern string BankingApplicationComponents.IBACCustomer4.this[[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sName]
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Passphrase in, BACDialog out, through IBACCustomer4.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACCustomer4.NewDialog([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// The signer role default for callers comes from IBACCustomer4's declaration, not from
        /// this one.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer4.SignMessage([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Hidden authentication returning IBACSecurity for the identifier methods below it.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACCustomer4.Authenticate([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACCustomer4.GetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACCustomer4.GetSignatureID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        /// <summary>
        /// The identifier is written under a security object and passed as an in-only BSTR.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer4.SetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sCustomerSystemID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACCustomer4.NewDialogUI();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer4.SignMessageUI([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Argument-free authentication for IBACCustomer4. Its result has the same type as
        /// Authenticate's.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACCustomer4.AuthenticateUI();
        
        /// <summary>
        /// Last member of the IBACCustomer4 group. It returns an int with no mapping given here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern int BankingApplicationComponents.IBACCustomer4.TransactionNeedsTAN([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sSegmentType);
        
        /// <summary>
        /// The IBACCustomer3 group starts here. It matches IBACCustomer4's list except that it
        /// stops at AuthenticateUI and has no TransactionNeedsTAN.
        /// </summary>
        extern int BankingApplicationComponents.IBACCustomer3.CountryCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACCustomer3.BankCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACCustomer3.UserID
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// BACAccountData as an interface pointer, through IBACCustomer3.
        /// </summary>
        extern BACAccountData BankingApplicationComponents.IBACCustomer3.AccountData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        extern BACBankData BankingApplicationComponents.IBACCustomer3.BankData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// String indexer for IBACCustomer3, with BSTR key and value.
        /// </summary>
        extern string BankingApplicationComponents.IBACCustomer3.this[[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sName]
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACCustomer3.NewDialog([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// Role default for callers comes from IBACCustomer3's own declaration.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer3.SignMessage([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACCustomer3.Authenticate([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// Security object in, identifier string out, through IBACCustomer3.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACCustomer3.GetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACCustomer3.GetSignatureID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer3.SetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sCustomerSystemID);
        
        /// <summary>
        /// Passphrase-free dialog creation through IBACCustomer3.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACCustomer3.NewDialogUI();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer3.SignMessageUI([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Last member of the IBACCustomer3 group. It returns IBACSecurity without arguments.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACCustomer3.AuthenticateUI();
        
        /// <summary>
        /// The IBACCustomer2 group starts here: the properties, indexer, NewDialog, SignMessage,
        /// Authenticate and the three identifier methods. It has no passphrase-free UI variants.
        /// </summary>
        extern int BankingApplicationComponents.IBACCustomer2.CountryCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACCustomer2.BankCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACCustomer2.UserID
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        extern BACAccountData BankingApplicationComponents.IBACCustomer2.AccountData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        extern BACBankData BankingApplicationComponents.IBACCustomer2.BankData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// String indexer for IBACCustomer2, with key and value as BSTRs.
        /// </summary>
        extern string BankingApplicationComponents.IBACCustomer2.this[[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sName]
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACCustomer2.NewDialog([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// Role default for callers comes from IBACCustomer2's declaration.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer2.SignMessage([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Returns the IBACSecurity that this group's identifier methods take.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACCustomer2.Authenticate([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACCustomer2.GetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string BankingApplicationComponents.IBACCustomer2.GetSignatureID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity);
        
        /// <summary>
        /// Last member of the IBACCustomer2 group. It writes the identifier under the given
        /// security object.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer2.SetCustomerSystemID([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACSecurity piSecurity, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sCustomerSystemID);
        
        /// <summary>
        /// The IBACCustomer group starts here, the smallest one. It has the properties and indexer,
        /// NewDialog, SignMessage and Authenticate, and none of the identifier methods.
        /// </summary>
        extern int BankingApplicationComponents.IBACCustomer.CountryCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACCustomer.BankCode
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        extern string BankingApplicationComponents.IBACCustomer.UserID
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        extern BACAccountData BankingApplicationComponents.IBACCustomer.AccountData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        extern BACBankData BankingApplicationComponents.IBACCustomer.BankData
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// String indexer for IBACCustomer, with BSTR key and value in both directions.
        /// </summary>
        extern string BankingApplicationComponents.IBACCustomer.this[[System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sName]
        {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Passphrase in, BACDialog out, through IBACCustomer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog BankingApplicationComponents.IBACCustomer.NewDialog([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
        
        /// <summary>
        /// Role default for callers comes from IBACCustomer's own declaration.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void BankingApplicationComponents.IBACCustomer.SignMessage([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] IBACMessage piMessage, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase, [System.Runtime.InteropServices.In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        
        /// <summary>
        /// Last explicit member. It is hidden by FHidden and returns IBACSecurity. Because
        /// IBACCustomer lists no identifier methods, its callers need another interface or the
        /// class to use the result.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFuncAttribute(((short)(64)))]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSecurity BankingApplicationComponents.IBACCustomer.Authenticate([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string sPassphrase);
    }
}
