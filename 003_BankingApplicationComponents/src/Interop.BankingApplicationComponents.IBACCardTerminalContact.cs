namespace BankingApplicationComponents {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Declared as IUnknown-only, so calls bind through the vtable; members must stay in their
    /// declared order, including the inherited IBACCardTerminal3 slots, or calls land on the wrong
    /// native method.
    /// </summary>
    [ComImport()]
    [Guid("DD000130-3E33-11D1-A006-0060088FF6B8")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    [TypeLibType(((short)(256)))]
    public interface IBACCardTerminal4 : IBACCardTerminal3 {
        
        [DispId(1610678272)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string CardTerminalID {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610678272)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610678272)]
            [param: MarshalAs(UnmanagedType.BStr)]
            [param: In()]
            set;
        }

        /// <summary>
        /// Getter and setter share one DispId, as COM property pairs do; giving them different ids
        /// would break dispatch callers.
        /// </summary>
        [DispId(1610678274)]
        int CardTerminalParameter {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610678274)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610678274)]
            [param: In()]
            set;
        }

        [DispId(1610678276)]
        BACCardTerminalStates State {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610678276)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        void OpenCT();

        [MethodImpl(MethodImplOptions.InternalCall)]
        void CloseCT();

        [MethodImpl(MethodImplOptions.InternalCall)]
        void RequestICC();

        [MethodImpl(MethodImplOptions.InternalCall)]
        void EjectICC();

        /// <summary>
        /// The command goes in as a hex string and the reply comes back through the same ref BStr,
        /// so pass an initialized string; the int result is returned separately from the response
        /// text.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        int ExecuteCommand([MarshalAs(UnmanagedType.BStr)] [In()] string sHexCommand, [MarshalAs(UnmanagedType.BStr), Out()] [In()] ref string psHexResponse);

        [DispId(1610743808)]
        BACSmartcardState SmartcardState {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743808)]
            get;
        }

        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DriverVersion {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(1610743809)]
            get;
        }

        /// <summary>
        /// The template is a hex command into which the reader inserts the PIN at
        /// nInsertionPosition, with nLengthOfPIN and nPINCoding describing its form; the PIN itself
        /// never passes through managed code here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        int PerformVerification([MarshalAs(UnmanagedType.BStr)] [In()] string sHexCommandTemplate, [In()] int nInsertionPosition, [In()] int nLengthOfPIN, [In()] int nPINCoding);

        /// <summary>
        /// Read this before calling PerformVerification, since that call relies on the reader
        /// offering verification.
        /// </summary>
        [DispId(1610809345)]
        bool SupportsVerification {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610809345)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        BACSmartcardState RequestForSmartcard([MarshalAs(UnmanagedType.BStr)] [In()] string sDescription);
    }

    /// <summary>
    /// TypeLibType 4288 marks this as a dual, dispatchable interface, so the DispId values matter
    /// to late-bound callers and must match the type library.
    /// </summary>
    [ComImport()]
    [Guid("DD000120-3E33-11D1-A006-0060088FF6B8")]
    [TypeLibType(((short)(4288)))]
    public interface IBACCardTerminalManager {
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(1610743808)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        IBACCardTerminal NewCardTerminal();

        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RunCPL([MarshalAs(UnmanagedType.BStr)] [In()] string sReservedForFuturUse);
    }

    [ComImport()]
    [Guid("DD000143-3E33-11D1-A006-0060088FF6B8")]
    [TypeLibType(((short)(4288)))]
    public interface IBACContact : IBACCustomer4 {
        
        [DispId(1610743808)]
        int CountryCode {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743808)]
            get;
        }

        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string BankCode {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(1610743809)]
            get;
        }

        [DispId(1610743810)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string UserID {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(1610743810)]
            get;
        }

        [DispId(1610743811)]
        [return: MarshalAs(UnmanagedType.Interface)]
        BACAccountData AccountData {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(1610743811)]
            get;
        }

        [DispId(1610743812)]
        [return: MarshalAs(UnmanagedType.Interface)]
        BACBankData BankData {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(1610743812)]
            get;
        }

        /// <summary>
        /// Exposed to COM as the default member (DispId 0) under the name Fields, so the field name
        /// is the key and both get and set pass BSTR values.
        /// </summary>
        [IndexerName("Fields")]
        [DispId(0)]
        string this[[MarshalAs(UnmanagedType.BStr)] [In()] string sName] {
            [DispId(0)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(0)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: MarshalAs(UnmanagedType.BStr)]
            [param: In()]
            set;
        }

        [DispId(1610743815)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        BACDialog NewDialog([MarshalAs(UnmanagedType.BStr)] [In()] string sPassphrase);

        /// <summary>
        /// When no role is given the signer is recorded as confirming; pass another BACSignerRole
        /// explicitly for any other role.
        /// </summary>
        [DispId(1610743816)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SignMessage([MarshalAs(UnmanagedType.Interface)] [In()] IBACMessage piMessage, [MarshalAs(UnmanagedType.BStr)] [In()] string sPassphrase, [In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);

        /// <summary>
        /// TypeLibFunc 64 hides this member in the type library; it stays callable, and the
        /// returned IBACSecurity is the handle the following ID getters and setter expect.
        /// </summary>
        [DispId(1610743817)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACSecurity Authenticate([MarshalAs(UnmanagedType.BStr)] [In()] string sPassphrase);

        [TypeLibFunc(((short)(64)))]
        [DispId(1610809344)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetCustomerSystemID([MarshalAs(UnmanagedType.Interface)] [In()] IBACSecurity piSecurity);

        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(1610809345)]
        string GetSignatureID([MarshalAs(UnmanagedType.Interface)] [In()] IBACSecurity piSecurity);

        /// <summary>
        /// Needs an IBACSecurity from Authenticate or AuthenticateUI, so authenticate first.
        /// </summary>
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        void SetCustomerSystemID([MarshalAs(UnmanagedType.Interface)] [In()] IBACSecurity piSecurity, [MarshalAs(UnmanagedType.BStr)] [In()] string sCustomerSystemID);

        /// <summary>
        /// The UI variants collect the passphrase from the user instead of taking it as a
        /// parameter.
        /// </summary>
        [DispId(1610874880)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        BACDialog NewDialogUI();

        [DispId(1610874881)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SignMessageUI([MarshalAs(UnmanagedType.Interface)] [In()] IBACMessage piMessage, [In()] BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms);

        [DispId(1610874882)]
        [TypeLibFunc(((short)(64)))]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACSecurity AuthenticateUI();

        /// <summary>
        /// The segment type is passed as a string and the answer comes back as an int rather than a
        /// bool.
        /// </summary>
        [DispId(1610940416)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int TransactionNeedsTAN([MarshalAs(UnmanagedType.BStr)] [In()] string sSegmentType);

        /// <summary>
        /// Create, Load, Save and Delete manage the stored contact; Load takes the contact's ID as
        /// a BSTR.
        /// </summary>
        [DispId(1611005952)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Create();

        [DispId(1611005953)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Load([MarshalAs(UnmanagedType.BStr)] [In()] string bstrID);

        [DispId(1611005954)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Save();

        [DispId(1611005955)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete();

        /// <summary>
        /// hWnd is a 32-bit int, so a window handle must be narrowed to fit; on 64-bit processes
        /// handles wider than 32 bits would not fit this signature.
        /// </summary>
        [DispId(1611005956)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        BACDialogResults NewWizard([In()] int hWnd);

        /// <summary>
        /// Shows a dialog owned by hWnd and reports how the user closed it through
        /// BACDialogResults.
        /// </summary>
        [DispId(1611005957)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        BACDialogResults Synchronize([In()] int hWnd);

        [DispId(1611005958)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        BACDialogResults ChangePin([In()] int hWnd);

        [DispId(1611005959)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        BACDialogResults Edit([In()] int hWnd);

        [DispId(1611005960)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        BACDialogResults LockKeys([In()] int hWnd);
    }
}
