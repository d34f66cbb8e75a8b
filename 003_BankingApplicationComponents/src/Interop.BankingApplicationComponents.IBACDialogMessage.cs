namespace BankingApplicationComponents
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Members are called through the vtable in declaration order, so inserting, removing or
    /// reordering members here breaks calls into the component; the DispIds only cover late-bound
    /// callers.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [Guid("DD00010D-3E33-11D1-A006-0060088FF6B8")]
    [TypeLibTypeAttribute(((short)(4288)))]
    public interface IBACDialog
    {
        
        /// <summary>
        /// Defaults are applied by the C# compiler at the call site, so a caller that omits
        /// arguments opens a standard session with an empty customer id and no begin message.
        /// </summary>
        [DispId(1610743808)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACMessage BeginDialog([In] BACDialogTypes nDialogType = BankingApplicationComponents.BACDialogTypes.bacDialogStandard, [In, MarshalAs(UnmanagedType.BStr)] string sCustomerID = "", [In, MarshalAs(UnmanagedType.Interface)] IBACMessage paBeginDialogMessage = null);
        
        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACMessage EndDialog([In, MarshalAs(UnmanagedType.Interface)] IBACMessage paEndDialogMessage = null);
        
        [DispId(1610743810)]
        void ExecuteMessage([In, MarshalAs(UnmanagedType.Interface)] IBACMessage paMessage);
        
        [DispId(1610743811)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACMessage ExecuteSpecial([In] BACSpecialTransactionTypes nTransactionType, [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage = null);
        
        [DispId(1610743812)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACMessage ExecuteSegment([In, MarshalAs(UnmanagedType.Interface)] IBACSegment piSegment);
        
        [DispId(1610743813)]
        void Abort();
    }
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [Guid("DD000102-3E33-11D1-A006-0060088FF6B8")]
    [TypeLibTypeAttribute(((short)(4288)))]
    public interface IBACMessage : IBACPersistentObject
    {
        
        [DispId(1610743808)]
        void Load([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        
        [DispId(1610743809)]
        void Save();
        
        [DispId(1610743810)]
        void SaveAs([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        
        [DispId(1610743811)]
        void SaveCopyAs([In, MarshalAs(UnmanagedType.BStr)] string sFilename);

        [DispId(1610743812)]
        bool IsDirty { get; }
        
        [DispId(1610743813)]
        string CurrentFilename { [return: MarshalAs(UnmanagedType.BStr)] get; }

        /// <summary>
        /// DispIds here start a separate range from the inherited persistence members above, and
        /// that numbering has to stay as the type library defines it.
        /// </summary>
        [DispId(1610809344)]
        BACTransactions Transactions { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(1610809345)]
        IBACSegment Acknowledgement { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(1610809346)]
        BACSignatures Signatures { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(1610809347)]
        BACSegments OrphanResponseSegments { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(1610809348)]
        BACMessageStates State { get; }

        /// <summary>
        /// DispId 1610809350 is skipped because a read-write property uses two consecutive ids, one
        /// per accessor.
        /// </summary>
        [DispId(1610809349)]
        int NumSignaturesRequired { get; set; }

        [DispId(1610809351)]
        string DialogID { [return: MarshalAs(UnmanagedType.BStr)] get; }
        
        [DispId(1610809352)]
        int SequenceNumber { get; }
        
        [DispId(1610809353)]
        void AddTransaction([In, MarshalAs(UnmanagedType.Interface)] IBACSegment piOrderSegment);
        
        /// <summary>
        /// TypeLibFunc flag 64 marks these members as hidden in the type library; the flag has no
        /// effect on how they are called.
        /// </summary>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610809354)]
        void AddSignature([In, MarshalAs(UnmanagedType.Interface)] IBACCustomer piCustomer, [In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In] BACSignerRole nSignerRole);
        
        /// <summary>
        /// Builds the wire form of the message for the given customer and security medium, with an
        /// explicit protocol version, session id and message sequence number, encrypting only when
        /// fEncrypt is true.
        /// </summary>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610809355)]
        [return: MarshalAs(UnmanagedType.Interface)]
        BACMessageBuffer GenerateMessageBuffer([In, MarshalAs(UnmanagedType.Interface)] IBACCustomer piCustomer, [In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In] int lHBCIVersion, [In, MarshalAs(UnmanagedType.BStr)] string sDialogID, [In] int lMsgSeqNo, [In] bool fEncrypt);
        
        /// <summary>
        /// Reverse of GenerateMessageBuffer: reads a received buffer using the customer's keys and
        /// security medium and reports what it found as flags.
        /// </summary>
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610809356)]
        BACMessageFlags ParseMessageBuffer([In, MarshalAs(UnmanagedType.Interface)] BACMessageBuffer piBuf, [In, MarshalAs(UnmanagedType.Interface)] IBACCustomer piCustomer, [In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);
    }
    
    /// <summary>
    /// Redeclaring the base members with "new" puts them first in this interface's vtable, matching
    /// the COM layout of a derived interface; dropping any of them shifts every later slot.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [Guid("DD000127-3E33-11D1-A006-0060088FF6B8")]
    [TypeLibTypeAttribute(((short)(4288)))]
    public interface IBACMessage2 : BankingApplicationComponents.IBACMessage
    {
        
        [DispId(1610743808)]
        new void Load([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        
        [DispId(1610743809)]
        new void Save();
        
        [DispId(1610743810)]
        new void SaveAs([In, MarshalAs(UnmanagedType.BStr)] string sFilename);
        
        [DispId(1610743811)]
        new void SaveCopyAs([In, MarshalAs(UnmanagedType.BStr)] string sFilename);

        [DispId(1610743812)]
        new bool IsDirty { get; }
        
        [DispId(1610743813)]
        new string CurrentFilename { [return: MarshalAs(UnmanagedType.BStr)] get; }

        [DispId(1610809344)]
        new BACTransactions Transactions { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(1610809345)]
        new IBACSegment Acknowledgement { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(1610809346)]
        new BACSignatures Signatures { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(1610809347)]
        new BACSegments OrphanResponseSegments { [return: MarshalAs(UnmanagedType.Interface)] get; }
        
        [DispId(1610809348)]
        new BACMessageStates State { get; }

        [DispId(1610809349)]
        new int NumSignaturesRequired { get; set; }

        [DispId(1610809351)]
        new string DialogID { [return: MarshalAs(UnmanagedType.BStr)] get; }
        
        [DispId(1610809352)]
        new int SequenceNumber { get; }

        [DispId(1610809353)]
        new void AddTransaction([In, MarshalAs(UnmanagedType.Interface)] IBACSegment piOrderSegment);
        
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610809354)]
        new void AddSignature([In, MarshalAs(UnmanagedType.Interface)] IBACCustomer piCustomer, [In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In] BACSignerRole nSignerRole);
        
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610809355)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new BACMessageBuffer GenerateMessageBuffer([In, MarshalAs(UnmanagedType.Interface)] IBACCustomer piCustomer, [In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In] int lHBCIVersion, [In, MarshalAs(UnmanagedType.BStr)] string sDialogID, [In] int lMsgSeqNo, [In] bool fEncrypt);
        
        [TypeLibFuncAttribute(((short)(64)))]
        [DispId(1610809356)]
        new BACMessageFlags ParseMessageBuffer([In, MarshalAs(UnmanagedType.Interface)] BACMessageBuffer piBuf, [In, MarshalAs(UnmanagedType.Interface)] IBACCustomer piCustomer, [In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity);
    }
    
    /// <summary>
    /// Extends IBACDialog with session state and settings, keeping the same member order so that a
    /// pointer to this interface also serves callers of the base interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [Guid("DD000146-3E33-11D1-A006-0060088FF6B8")]
    [TypeLibTypeAttribute(((short)(4288)))]
    public interface IBACDialog1 : BankingApplicationComponents.IBACDialog
    {
        
        [DispId(1610743808)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new IBACMessage BeginDialog([In] BACDialogTypes nDialogType = BankingApplicationComponents.BACDialogTypes.bacDialogStandard, [In, MarshalAs(UnmanagedType.BStr)] string sCustomerID = "", [In, MarshalAs(UnmanagedType.Interface)] IBACMessage paBeginDialogMessage = null);
        
        [DispId(1610743809)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new IBACMessage EndDialog([In, MarshalAs(UnmanagedType.Interface)] IBACMessage paEndDialogMessage = null);
        
        [DispId(1610743810)]
        new void ExecuteMessage([In, MarshalAs(UnmanagedType.Interface)] IBACMessage paMessage);
        
        [DispId(1610743811)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new IBACMessage ExecuteSpecial([In] BACSpecialTransactionTypes nTransactionType, [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage = null);
        
        [DispId(1610743812)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new IBACMessage ExecuteSegment([In, MarshalAs(UnmanagedType.Interface)] IBACSegment piSegment);
        
        [DispId(1610743813)]
        new void Abort();

        /// <summary>
        /// Each read-write property from here on takes two ids, so the numbers advance by two;
        /// read-only ones advance by one.
        /// </summary>
        [DispId(1610743814)]
        BACDialogStates State { get; set; }

        [DispId(1610743816)]
        BACDialogTypes DialogType { get; set; }

        [DispId(1610743818)]
        string CustomerID { [return: MarshalAs(UnmanagedType.BStr)] get;
            [param: MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(1610743820)]
        string DialogID { [return: MarshalAs(UnmanagedType.BStr)] get;
            [param: MarshalAs(UnmanagedType.BStr)] set; }

        /// <summary>
        /// Sequence number the next message in this session will carry; setting it by hand out of
        /// step with the server can get messages rejected.
        /// </summary>
        [DispId(1610743822)]
        int NextMessageSeqNo { get; set; }

        [DispId(1610743824)]
        int HBCIResultCode { get; }

        [DispId(1610743825)]
        string HBCIResult { [return: MarshalAs(UnmanagedType.BStr)] get; }

        [DispId(1610743826)]
        BACSegments BankNotices { [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Marshalled as a VARIANT, so the caller gets whatever type the component puts there and
        /// has to check it before use.
        /// </summary>
        [DispId(1610743827)]
        object SynchronizationResult { [return: MarshalAs(UnmanagedType.Struct)] get; }

        [DispId(1610743828)]
        int HBCIVersion { get; set; }

        [DispId(1610743830)]
        BACDialogLanguages Language { get; set; }

        [DispId(1610743832)]
        bool AutoSignature { get; set; }

        [DispId(1610743834)]
        int Timeout { get; set; }

        [DispId(1610743836)]
        bool Asynchronous { get; set; }

        [DispId(1610743838)]
        IBACCustomer Customer { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(1610743839)]
        IBACSecurity Security { [return: MarshalAs(UnmanagedType.Interface)] get; }

        [DispId(1610743840)]
        IBACTransport Transport { [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// Swaps the security medium used for the session; the transaction type selects which
        /// special transaction performs the change.
        /// </summary>
        [DispId(1610809344)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IBACMessage ChangeSecurityMedia([In, MarshalAs(UnmanagedType.Interface)] IBACSecurity piSecurity, [In] BACSpecialTransactionTypes nTransactionType, [In, MarshalAs(UnmanagedType.Interface)] IBACMessage piMessage = null);
    }
}
