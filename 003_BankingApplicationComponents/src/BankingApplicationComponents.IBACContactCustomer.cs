namespace BankingApplicationComponents
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Dual COM interface to the native contact object. Its members must stay in this exact order
    /// because the runtime binds calls by vtable slot, not by name. Reordering, inserting or
    /// removing a member calls the wrong native function. TypeLibType 0x10c0 marks the interface
    /// dispatchable, dual and non-extensible.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10c0), Guid("dd000147-3e33-11d1-a006-0060088ff6b8")]
    public interface IBACContact3 : IBACContact2
    {
        BACAccounts Accounts { [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Opens a bank dialog with the passphrase handed in directly, with no prompt. The returned
        /// interface is a COM object the caller owns, so it should be released when finished.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020007)]
        BACDialog NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);
        /// <summary>
        /// The signer role is optional for callers and defaults to the confirming role. The
        /// passphrase travels as a BSTR, so the native side receives its own copy of the text.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020008)]
        void SignMessage([In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase, [In] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        /// <summary>
        /// TypeLibFunc 0x40 marks this member hidden in the type library. It stays callable from
        /// .NET, but it must keep its slot in the order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020009), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACSecurity Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);
        /// <summary>
        /// The customer system ID is read and written through a security object returned by
        /// Authenticate or AuthenticateUI.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40), DispId(0x60030000)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);
        [DispId(0x60030001), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetSignatureID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030002), TypeLibFunc((short) 0x40)]
        void SetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In, MarshalAs(UnmanagedType.BStr)] string sCustomerSystemID);
        /// <summary>
        /// The UI variants below take no passphrase and let the component prompt for it. They share
        /// the vtable order rules of the non-UI variants above.
        /// </summary>
        [DispId(0x60040000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        BACDialog NewDialogUI();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60040001)]
        void SignMessageUI([In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, [In] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        [DispId(0x60040002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACSecurity AuthenticateUI();
        /// <summary>
        /// Returns an int rather than a bool, so callers should compare against zero instead of
        /// assuming only 0 and 1 come back.
        /// </summary>
        [DispId(0x60050000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int TransactionNeedsTAN([In, MarshalAs(UnmanagedType.BStr)] string sSegmentType);
        /// <summary>
        /// Create, Load, Save and Delete manage the persisted profile. Load takes the profile's ID
        /// as a BSTR.
        /// </summary>
        [DispId(0x60060000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Create();
        [DispId(0x60060001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Load([In, MarshalAs(UnmanagedType.BStr)] string bstrID);
        [DispId(0x60060002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Save();
        [DispId(0x60060003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Delete();
        /// <summary>
        /// Every method taking hWnd uses it as the owner window for the component's own dialogs.
        /// The outcome comes back as a BACDialogResults value, not as an exception.
        /// </summary>
        [DispId(0x60060004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults NewWizard([In] int hWnd);
        [DispId(0x60060005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults Synchronize([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060006)]
        BACDialogResults ChangePin([In] int hWnd);
        [DispId(0x60060007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults Edit([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060008)]
        BACDialogResults LockKeys([In] int hWnd);
        /// <summary>
        /// Runs the request given as a BSTR under the owner window, reporting the outcome like the
        /// other dialog methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070000)]
        BACDialogResults Execute([In] int hWnd, [In, MarshalAs(UnmanagedType.BStr)] string bsRequest);
        /// <summary>
        /// Each CanX query pairs with the X action next to it. Callers can check it first to decide
        /// whether to offer that action.
        /// </summary>
        [DispId(0x60070001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CanRequestTANList();
        [DispId(0x60070002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults RequestTANList([In] int hWnd);
        [DispId(0x60070003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CanActivateTANList();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070004)]
        BACDialogResults ActivateTANList([In] int hWnd);
        [DispId(0x60070005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CanLockTANList();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070006)]
        BACDialogResults LockTANList([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070007)]
        bool CanShowTANList();
        [DispId(0x60070008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults ShowTANList([In] int hWnd);
        [DispId(0x60070009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CanLockPIN();
        [DispId(0x6007000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults LockPIN([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6007000b)]
        bool CanUnlockPIN();
        [DispId(0x6007000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults UnlockPIN([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6007000d)]
        bool CanChangeTANMethod();
        [DispId(0x6007000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults ChangeTANMethod([In] int hWnd);
        [DispId(0x6007000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CanGenerateIniLetter();
        [DispId(0x60070010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults GenerateIniLetter([In] int hWnd);
        [DispId(0x60070011), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CanChangePin();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070012)]
        bool CanLockKeys();
        /// <summary>
        /// The spelling of IsPersistant is part of the interop name and must stay as written.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070013)]
        bool IsPersistant();
        /// <summary>
        /// Returns the PIN as a managed string. That copy stays in memory until it is collected.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070014)]
        string QueryPin();
        [DispId(0x60070015), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults ChangeConnection([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60070016)]
        BACDialogResults ChangeHbciVersion([In] int hWnd);
        [DispId(0x60070017), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        BACDialogResults ChangeUserId([In] int hWnd);
        [DispId(0x60080000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CanUpgradeKeys();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60080001)]
        BACDialogResults UpgradeKeys([In] int hWnd);
        [DispId(0x60080002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CanChangeKeys();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60080003)]
        BACDialogResults ChangeKeys([In] int hWnd);
        /// <summary>
        /// Takes an open dialog, for example one returned by NewDialog or NewDialogUI.
        /// </summary>
        [DispId(0x60080005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void UpdateAccountInformation([In, MarshalAs(UnmanagedType.Interface)] BACDialog piDialog);
    }

    /// <summary>
    /// Collection of contacts. Its member order follows the same vtable rules as the other
    /// interfaces.
    /// </summary>
    [ComImport, Guid("dd000142-3e33-11d1-a006-0060088ff6b8"), TypeLibType((short) 0x10c0)]
    public interface IBACContacts : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the standard enumerator DISPID. The custom marshaler turns the native
        /// IEnumVARIANT into an IEnumerator, so foreach works over the collection. TypeLibFunc 1
        /// marks the member restricted. The 'new' keyword is needed because IEnumerable already
        /// declares GetEnumerator.
        /// </summary>
        [TypeLibFunc((short) 1), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// Fills the collection using the filter string. Enumerating before calling this may yield
        /// nothing.
        /// </summary>
        [DispId(0x60020003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Populate([In, MarshalAs(UnmanagedType.BStr)] string sFilter);
        /// <summary>
        /// Looks up a contact by string and returns an int result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020004)]
        int FindContact([In, MarshalAs(UnmanagedType.BStr)] string sContact);
    }

    /// <summary>
    /// Read-only customer data plus dialog, signing and authentication entry points. These share
    /// DispIds with the matching members of IBACContact3.
    /// </summary>
    [ComImport, Guid("dd00010c-3e33-11d1-a006-0060088ff6b8"), TypeLibType((short) 0x10c0)]
    public interface IBACCustomer
    {
        /// <summary>
        /// The country code comes back as an int, while the bank code and user ID come back as
        /// strings.
        /// </summary>
        [DispId(0x60020000)]
        int CountryCode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020000)] get; }
        [DispId(0x60020001)]
        string BankCode { [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x60020002)]
        string UserID { [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x60020003)]
        BACAccountData AccountData { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020003)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(0x60020004)]
        BACBankData BankData { [DispId(0x60020004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// Named field access. IndexerName exposes it to COM as "Fields", and DispId 0 makes it the
        /// default member. Both the getter and setter pass the field name as a BSTR.
        /// </summary>
        [IndexerName("Fields"), DispId(0)]
        string this[[MarshalAs(UnmanagedType.BStr), In] string sName] { [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Same contract as IBACContact3.NewDialog: the passphrase is supplied directly and a
        /// dialog interface is returned.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020007)]
        [return: MarshalAs(UnmanagedType.Interface)]
        BACDialog NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020008)]
        void SignMessage([In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase, [In] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020009), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACSecurity Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);
    }

    /// <summary>
    /// Managed interface inheritance does not lay out the base's COM slots. Every IBACCustomer
    /// member is therefore redeclared here with 'new', in the same order, before the new members.
    /// Removing these redeclarations would shift GetCustomerSystemID and the members after it onto
    /// the wrong native slots.
    /// </summary>
    [ComImport, TypeLibType((short) 0x10c0), Guid("dd000121-3e33-11d1-a006-0060088ff6b8")]
    public interface IBACCustomer2 : IBACCustomer
    {
        /// <summary>
        /// Redeclared only to occupy the base's vtable slot. Its DispId must match the base
        /// declaration.
        /// </summary>
        [DispId(0x60020000)]
        new int CountryCode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020000)] get; }
        [DispId(0x60020001)]
        new string BankCode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020001)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x60020002)]
        new string UserID { [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x60020003)]
        new BACAccountData AccountData { [DispId(0x60020003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(0x60020004)]
        new BACBankData BankData { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020004)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [IndexerName("Fields"), DispId(0)]
        new string this[[MarshalAs(UnmanagedType.BStr), In] string sName] { [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x60020007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new BACDialog NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);
        [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        new void SignMessage([In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase, [In] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);
        [DispId(0x60020009), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new IBACSecurity Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);
        /// <summary>
        /// These are the first members added beyond IBACCustomer. Each is hidden (TypeLibFunc 0x40)
        /// and needs an IBACSecurity obtained from Authenticate.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030000), TypeLibFunc((short) 0x40)]
        string GetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetSignatureID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);
        [TypeLibFunc((short) 0x40), DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In, MarshalAs(UnmanagedType.BStr)] string sCustomerSystemID);
    }
}
