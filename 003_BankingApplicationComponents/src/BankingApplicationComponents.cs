namespace BankingApplicationComponents
{
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;

// The COM class needs the registered component; stubs/BankingApplicationComponents stands in for it.
#if BAC_COM
  /// <summary>
  /// The runtime creates instances through COM from this CLSID. The class has no managed bodies, so
  /// every member is an InternalCall the runtime forwards to the registered component, and that
  /// component must be registered on the machine for construction to succeed.
  /// </summary>
  [ComImport, Guid("DD000020-3E33-11D1-A006-0060088FF6B8"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
  public class BACContactsClass : IBACContacts, BACContacts, System.Collections.IEnumerable
  {
    /// <summary>
    /// DispId -4 is the COM DISPID_NEWENUM slot, so callers that enumerate through IDispatch, such
    /// as a foreach over a late-bound object, reach this member. Changing the id or dropping
    /// FRestricted changes how scripting clients see the enumerator.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
    [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
    public virtual extern System.Collections.IEnumerator GetEnumerator();

    /// <summary>
    /// The filter is passed as a BSTR. Whether an empty or null filter selects every contact is
    /// decided by the component, not by this wrapper.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020003)]
    public virtual extern void Populate([In, MarshalAs(UnmanagedType.BStr)] string sFilter);

    /// <summary>
    /// The int result comes straight from the component. This wrapper gives it no meaning and does
    /// no check for a missing contact.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020004)]
    public virtual extern int FindContact([In, MarshalAs(UnmanagedType.BStr)] string sContact);
  }
#endif

  /// <summary>
  /// Each explicit interface block below maps a member of one interface version onto the same COM
  /// object. The block order and the member order inside each block must match the interface
  /// declarations, because calls through these interfaces are dispatched by vtable slot and not by
  /// name.
  /// </summary>
  [ComImport, Guid("DD00000C-3E33-11D1-A006-0060088FF6B8"), ClassInterface(ClassInterfaceType.None)]
  public class BACCustomerClass : IBACCustomer5, BACCustomer, IBACCustomer4, IBACCustomer3, IBACCustomer2, IBACCustomer
  {
    [DispId(0x60020000)]
    public virtual extern int CountryCode { [MethodImpl(MethodImplOptions.InternalCall)] get; }

    [DispId(0x60020001)]
    public virtual extern string BankCode { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    [DispId(0x60020002)]
    public virtual extern string UserID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    [DispId(0x60020003)]
    public virtual extern BACAccountData AccountData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    [DispId(0x60020004)]
    public virtual extern BACBankData BankData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    [IndexerName("Fields"), DispId(0)]
    public virtual extern string this[[In, MarshalAs(UnmanagedType.BStr)] string sName] { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] [param: MarshalAs(UnmanagedType.BStr)] set; }

    /// <summary>
    /// The passphrase crosses to the component as a BSTR, so it sits in unmanaged memory for the
    /// length of the call. The returned dialog is a COM interface the caller holds.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020007)]
    [return: MarshalAs(UnmanagedType.Interface)]
    public virtual extern BACDialog NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    /// <summary>
    /// When nSignerRole is left out, it defaults to bacSignerConfirms. This default is repeated on
    /// every interface version below and has to stay the same in all of them, or callers going
    /// through different interfaces get different roles.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020008)]
    public virtual extern void SignMessage(
      [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage,
      [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase,
      [Optional, In, DefaultParameterValue(BACSignerRole.bacSignerConfirms)] BACSignerRole nSignerRole);

    /// <summary>
    /// Hidden from type-library browsers but still callable. The IBACSecurity it returns is the
    /// token the three system-ID members below require.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60020009), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.Interface)]
    public virtual extern IBACSecurity Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    /// <summary>
    /// This needs an IBACSecurity obtained from Authenticate or AuthenticateUI.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030000), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetCustomerSystemID(
      [In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030001), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.BStr)]
    public virtual extern string GetSignatureID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

    /// <summary>
    /// This writes the customer system ID through an authenticated IBACSecurity. It is the only
    /// member shown that changes identifier state.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    public virtual extern void SetCustomerSystemID(
      [In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity,
      [In, MarshalAs(UnmanagedType.BStr)] string sCustomerSystemID);

    /// <summary>
    /// This is the UI variant of NewDialog. It takes no passphrase argument, unlike NewDialog.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60040000)]
    [return: MarshalAs(UnmanagedType.Interface)]
    public virtual extern BACDialog NewDialogUI();

    /// <summary>
    /// This signs without a passphrase argument, unlike SignMessage. The default role is the same
    /// bacSignerConfirms.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60040001)]
    public virtual extern void SignMessageUI(
      [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage,
      [Optional, In, DefaultParameterValue(BACSignerRole.bacSignerConfirms)] BACSignerRole nSignerRole);

    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60040002), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.Interface)]
    public virtual extern IBACSecurity AuthenticateUI();

    /// <summary>
    /// The segment type is passed through unchanged. The int result is returned as given, with no
    /// conversion to bool, so callers must read it by the component's own convention.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60050000)]
    public virtual extern int TransactionNeedsTAN([In, MarshalAs(UnmanagedType.BStr)] string sSegmentType);

    /// <summary>
    /// This needs a BACDialog, for example one from NewDialog or NewDialogUI. It exists only on the
    /// class surface and not on the IBACCustomer4 to IBACCustomer blocks shown.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60060001)]
    public virtual extern void UpdateAccountInformation([In, MarshalAs(UnmanagedType.Interface)] BACDialog piDialog);

    /// <summary>
    /// From here to the end, each interface version repeats the members it declares. Older versions
    /// expose fewer members: IBACCustomer2 stops at SetCustomerSystemID, and IBACCustomer stops at
    /// Authenticate.
    /// </summary>
    extern int IBACCustomer4.CountryCode { [MethodImpl(MethodImplOptions.InternalCall)] get; }

    extern string IBACCustomer4.BankCode { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    extern string IBACCustomer4.UserID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    extern BACAccountData IBACCustomer4.AccountData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    extern BACBankData IBACCustomer4.BankData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    /// <summary>
    /// This indexer reads and writes named values as BSTRs. The meaning of each name is decided by
    /// the component.
    /// </summary>
    extern string IBACCustomer4.this[[In, MarshalAs(UnmanagedType.BStr)] string sName] { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] [param: MarshalAs(UnmanagedType.BStr)] set; }

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern BACDialog IBACCustomer4.NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IBACCustomer4.SignMessage(
      [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, 
      [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase, 
      [In, Optional, DefaultParameterValue(BACSignerRole.bacSignerConfirms)] BACSignerRole nSignerRole);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern IBACSecurity IBACCustomer4.Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.BStr)]
    extern string IBACCustomer4.GetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.BStr)]
    extern string IBACCustomer4.GetSignatureID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    extern void IBACCustomer4.SetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In, MarshalAs(UnmanagedType.BStr)] string sCustomerSystemID);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern BACDialog IBACCustomer4.NewDialogUI();

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IBACCustomer4.SignMessageUI([In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, [In, Optional, DefaultParameterValue(BACSignerRole.bacSignerConfirms)] BACSignerRole nSignerRole);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern IBACSecurity IBACCustomer4.AuthenticateUI();

    /// <summary>
    /// TransactionNeedsTAN first appears in IBACCustomer4. Code that holds only IBACCustomer3 or an
    /// earlier interface cannot reach it.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    extern int IBACCustomer4.TransactionNeedsTAN([In, MarshalAs(UnmanagedType.BStr)] string sSegmentType);

    extern int IBACCustomer3.CountryCode { [MethodImpl(MethodImplOptions.InternalCall)] get; }

    extern string IBACCustomer3.BankCode { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    extern string IBACCustomer3.UserID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    extern BACAccountData IBACCustomer3.AccountData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    extern BACBankData IBACCustomer3.BankData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    extern string IBACCustomer3.this[[In, MarshalAs(UnmanagedType.BStr)] string sName] { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] [param: MarshalAs(UnmanagedType.BStr)] set; }

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern BACDialog IBACCustomer3.NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IBACCustomer3.SignMessage(
      [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, 
      [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase, 
      [In, Optional, DefaultParameterValue(BACSignerRole.bacSignerConfirms)] BACSignerRole nSignerRole);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern IBACSecurity IBACCustomer3.Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.BStr)]
    extern string IBACCustomer3.GetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.BStr)]
    extern string IBACCustomer3.GetSignatureID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    extern void IBACCustomer3.SetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In, MarshalAs(UnmanagedType.BStr)] string sCustomerSystemID);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern BACDialog IBACCustomer3.NewDialogUI();

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IBACCustomer3.SignMessageUI([In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, [In, Optional, DefaultParameterValue(BACSignerRole.bacSignerConfirms)] BACSignerRole nSignerRole);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern IBACSecurity IBACCustomer3.AuthenticateUI();

    /// <summary>
    /// IBACCustomer2 has no UI methods. Callers that need NewDialogUI, SignMessageUI or
    /// AuthenticateUI must use IBACCustomer3 or later.
    /// </summary>
    extern int IBACCustomer2.CountryCode { [MethodImpl(MethodImplOptions.InternalCall)] get; }

    extern string IBACCustomer2.BankCode { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    extern string IBACCustomer2.UserID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    extern BACAccountData IBACCustomer2.AccountData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    extern BACBankData IBACCustomer2.BankData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    extern string IBACCustomer2.this[[In, MarshalAs(UnmanagedType.BStr)] string sName] { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] [param: MarshalAs(UnmanagedType.BStr)] set; }

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern BACDialog IBACCustomer2.NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IBACCustomer2.SignMessage(
      [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, 
      [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase, 
      [In, Optional, DefaultParameterValue(BACSignerRole.bacSignerConfirms)] BACSignerRole nSignerRole);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern IBACSecurity IBACCustomer2.Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.BStr)]
    extern string IBACCustomer2.GetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.BStr)]
    extern string IBACCustomer2.GetSignatureID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    extern void IBACCustomer2.SetCustomerSystemID([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In, MarshalAs(UnmanagedType.BStr)] string sCustomerSystemID);

    extern int IBACCustomer.CountryCode { [MethodImpl(MethodImplOptions.InternalCall)] get; }

    extern string IBACCustomer.BankCode { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    extern string IBACCustomer.UserID { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

    extern BACAccountData IBACCustomer.AccountData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    extern BACBankData IBACCustomer.BankData { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    extern string IBACCustomer.this[[In, MarshalAs(UnmanagedType.BStr)] string sName] { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] [param: MarshalAs(UnmanagedType.BStr)] set; }

    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern BACDialog IBACCustomer.NewDialog([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);

    [MethodImpl(MethodImplOptions.InternalCall)]
    extern void IBACCustomer.SignMessage(
      [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage, 
      [In, MarshalAs(UnmanagedType.BStr)] string sPassphrase, 
      [In, Optional, DefaultParameterValue(BACSignerRole.bacSignerConfirms)] BACSignerRole nSignerRole);

    [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FHidden)]
    [return: MarshalAs(UnmanagedType.Interface)]
    extern IBACSecurity IBACCustomer.Authenticate([In, MarshalAs(UnmanagedType.BStr)] string sPassphrase);
  }
}
