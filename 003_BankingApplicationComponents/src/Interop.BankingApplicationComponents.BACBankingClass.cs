namespace BankingApplicationComponents {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Card terminal states. Each value is a separate bit (1, 2, 4), so no two states share a bit.
    /// </summary>
    public enum BACCardTerminalStates {
        
        bacCTClosed = 1,
        
        bacCTOpen = 2,
        
        bacCTICCReady = 4,
    }

// The COM class needs the registered component; stubs/BankingApplicationComponents stands in for it.
#if BAC_COM
    /// <summary>
    /// Runtime-callable wrapper for the COM class with this CLSID. ComImport means the runtime
    /// creates and calls the native object. No method here has a managed body, and each signature
    /// must match the COM type library exactly, or calls go to the wrong slot.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(2)))]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((short)(0)))]
    [System.Runtime.InteropServices.GuidAttribute("DD000001-3E33-11D1-A006-0060088FF6B8")]
    public class BACBankingClass : IBACBanking4, BACBanking, IBACBanking3, IBACBanking2, IBACBanking {

        /// <summary>
        /// DISPID 0x60020000, the first member slot. The DISPIDs rise with member order, so a
        /// signature must not move between slots. NewCustomer takes a country code, a bank code and
        /// an optional user ID. The strings go across as BSTR and the result comes back as a COM
        /// interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743808)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IBACCustomer NewCustomer([System.Runtime.InteropServices.InAttribute()] int lCountryCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sBankCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sUserID = "") ;

        /// <summary>
        /// DISPID 0x60020001. If lVersion is omitted, 0 is passed.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743809)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IBACSegment NewSegment([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sSegmentType, [System.Runtime.InteropServices.InAttribute()] int lVersion = 0) ;

        /// <summary>
        /// DISPID 0x60020002. The dialog ties a customer to a transport. piSecurity defaults to
        /// null, so callers may leave out the security object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743810)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern BACDialog NewDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCustomer piCustomer, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACTransport piTransport, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACSecurity piSecurity = null) ;

        /// <summary>
        /// DISPID 0x60020006. It takes no arguments and returns nothing. Its effect happens
        /// entirely inside the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743814)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RunContactsCPL() ;

        /// <summary>
        /// DISPID 0x60020007. It returns the customer produced by the wizard as a COM interface
        /// pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743815)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IBACCustomer RunNewContactWizard() ;

        /// <summary>
        /// DISPID 0x60020008. It takes the same three keys as NewCustomer, but here sUserID is
        /// required and has no default.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743816)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteCustomer([System.Runtime.InteropServices.InAttribute()] int lCountryCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sBankCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sUserID) ;

        /// <summary>
        /// DISPID 0x60020009. It returns a new card terminal object. Its states are described by
        /// BACCardTerminalStates.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610743817)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IBACCardTerminal NewCardTerminal() ;

        /// <summary>
        /// DISPID 0x60030000. The higher 0x6003 prefix puts this member in a later interface than
        /// the ones above, and IBACBanking does not declare it. The bool result is marshalled by
        /// the runtime's default for bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool SynchronizeCustomer([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCustomer piCustomer) ;

        /// <summary>
        /// DISPID 0x60040000, a further interface level. It takes a card terminal and returns a
        /// ProgID string, which the marshaller converts from a BSTR and frees.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610874880)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string GetSmartcardSecurityProgID([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCardTerminal piCT) ;

        /// <summary>
        /// DISPID 0x60050000, the newest level, so it is only reachable as a public member. The
        /// parameter string is passed through unchanged as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610940416)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IBACCustomer RunNewContactWizardEx([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sParameters) ;

        /// <summary>
        /// Explicit implementations for IBACBanking3 follow. Each interface needs its own extern
        /// entry so the runtime can bind that interface's vtable. Keep these signatures identical
        /// to the public ones, including defaults and marshalling.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACCustomer IBACBanking3.NewCustomer([System.Runtime.InteropServices.InAttribute()] int lCountryCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sBankCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sUserID = "");

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSegment IBACBanking3.NewSegment([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sSegmentType, [System.Runtime.InteropServices.InAttribute()] int lVersion = 0);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog IBACBanking3.NewDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCustomer piCustomer, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACTransport piTransport, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACSecurity piSecurity = null);

        /// <summary>
        /// Read-only collection of customers. It is exposed only through the interfaces, not as a
        /// public member.
        /// </summary>
        extern BACCustomers IBACBanking3.Customers {
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// String option store keyed by option name. Both the name and the value cross as BSTR. Get
        /// and set must keep the same marshalling or the native side reads invalid strings.
        /// </summary>
        extern string IBACBanking3.this[[System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sOptionName] {
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // Setter marshalling: the assigned value is an in-only BSTR.
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACBanking3.RunContactsCPL();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACCustomer IBACBanking3.RunNewContactWizard();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACBanking3.DeleteCustomer([System.Runtime.InteropServices.InAttribute()] int lCountryCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sBankCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sUserID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACCardTerminal IBACBanking3.NewCardTerminal();

        /// <summary>
        /// Synchronisation exists from IBACBanking2 onward. The base IBACBanking interface has no
        /// entry for it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern bool IBACBanking3.SynchronizeCustomer([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCustomer piCustomer);

        /// <summary>
        /// IBACBanking3 adds the smartcard ProgID lookup. IBACBanking2 does not declare it.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IBACBanking3.GetSmartcardSecurityProgID([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCardTerminal piCT);

        /// <summary>
        /// Explicit implementations for IBACBanking2. They mirror the IBACBanking3 set except for
        /// GetSmartcardSecurityProgID.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IBACCustomer IBACBanking2.NewCustomer([System.Runtime.InteropServices.InAttribute()] int lCountryCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sBankCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sUserID = "");

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSegment IBACBanking2.NewSegment([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sSegmentType, [System.Runtime.InteropServices.InAttribute()] int lVersion = 0);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog IBACBanking2.NewDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCustomer piCustomer, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACTransport piTransport, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACSecurity piSecurity = null);

        /// <summary>
        /// Same customers collection as seen through IBACBanking2.
        /// </summary>
        extern BACCustomers IBACBanking2.Customers {
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Option indexer as seen through IBACBanking2. Its marshalling matches the other
        /// interfaces.
        /// </summary>
        extern string IBACBanking2.this[[System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sOptionName] {
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACBanking2.RunContactsCPL();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACCustomer IBACBanking2.RunNewContactWizard();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACBanking2.DeleteCustomer([System.Runtime.InteropServices.InAttribute()] int lCountryCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sBankCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sUserID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACCardTerminal IBACBanking2.NewCardTerminal();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern bool IBACBanking2.SynchronizeCustomer([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCustomer piCustomer);

        /// <summary>
        /// Explicit implementations for the base IBACBanking interface. It lacks
        /// SynchronizeCustomer, GetSmartcardSecurityProgID and RunNewContactWizardEx.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IBACCustomer IBACBanking.NewCustomer([System.Runtime.InteropServices.InAttribute()] int lCountryCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sBankCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sUserID = "");

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACSegment IBACBanking.NewSegment([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sSegmentType, [System.Runtime.InteropServices.InAttribute()] int lVersion = 0);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern BACDialog IBACBanking.NewDialog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACCustomer piCustomer, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACTransport piTransport, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.InAttribute()] IBACSecurity piSecurity = null);

        /// <summary>
        /// Customers collection as seen through the base interface.
        /// </summary>
        extern BACCustomers IBACBanking.Customers {
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        /// <summary>
        /// Option indexer as seen through the base interface.
        /// </summary>
        extern string IBACBanking.this[[System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sOptionName] {
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACBanking.RunContactsCPL();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern IBACCustomer IBACBanking.RunNewContactWizard();

        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IBACBanking.DeleteCustomer([System.Runtime.InteropServices.InAttribute()] int lCountryCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sBankCode, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.InAttribute()] string sUserID);

        /// <summary>
        /// Card terminal creation is already part of the base interface.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IBACCardTerminal IBACBanking.NewCardTerminal();
    }
#endif
}
