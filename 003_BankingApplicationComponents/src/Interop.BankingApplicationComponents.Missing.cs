namespace BankingApplicationComponents
{
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    // Interfaces, enums and delegates of the outside banking component that the other interop
    // files and their callers (HBCINet.BAC, the transfer screens) use and that no file declared.
    // Only the members used are declared; GUIDs are given where the other files name them.

    public enum BACSignerRole { bacSignerConfirms }
    public enum BACSpecialTransactionTypes { }
    public enum BACTransportStates { }
    public enum BACTransportErrors { }
    public enum BACSmartcardState { }
    public enum BACMessageFlags { }
    public enum BACMessageStates { }

    public delegate void DBACDialogEvents_OnStateChangeEventHandler(int nNewState);
    public delegate void DBACDialogEvents_OnSendProgressEventHandler(int lBytesSent, int lBytesTotal);
    public delegate void DBACDialogEvents_OnReceiveProgressEventHandler(int lBytesReceived);
    public delegate void DBACDialogEvents_OnActivityCompleteEventHandler(int lActivity);
    public delegate void DBACMonitorEvents_OnTraceEventHandler(string sText);
    public delegate void DBACMonitorEvents_OnTracePerformanceEventHandler(int lEntry, int lBeforeSend, int lAfterReceive, int lExit);
    public delegate void DBACMonitorEvents_BeforeSignMessageBufferEventHandler(BACMessageBuffer piMsgBuf);
    public delegate void DBACMonitorEvents_AfterSignMessageBufferEventHandler(BACMessageBuffer piMsgBuf);
    public delegate void DBACMonitorEvents_BeforeEncryptMessageBufferEventHandler(BACMessageBuffer piMsgBuf);
    public delegate void DBACMonitorEvents_AfterEncryptMessageBufferEventHandler(BACMessageBuffer piMsgBuf);
    public delegate void DBACMonitorEvents_BeforeTransmitMessageBufferEventHandler(BACMessageBuffer piMsgBuf);
    public delegate void DBACBankingEvents_OnCallbackEventHandler(int lReason, string sData, out string psResult);

    [ComImport, Guid("DD00010E-3E33-11D1-A006-0060088FF6B8"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DBACDialogEvents
    {
        void OnStateChange(int a);
        void OnSendProgress(int a, int b);
        void OnReceiveProgress(int a);
        void OnActivityComplete(int a);
    }

    [ComImport, Guid("DD00010A-3E33-11D1-A006-0060088FF6B8"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DBACMonitorEvents
    {
        void OnTrace(string a);
        void OnTracePerformance(int a, int b, int c, int d);
        void BeforeSignMessageBuffer(BACMessageBuffer a);
        void AfterSignMessageBuffer(BACMessageBuffer a);
        void BeforeEncryptMessageBuffer(BACMessageBuffer a);
        void AfterEncryptMessageBuffer(BACMessageBuffer a);
        void BeforeTransmitMessageBuffer(BACMessageBuffer a);
    }

    [ComImport, Guid("DD000139-3E33-11D1-A006-0060088FF6B8"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface DBACBankingEvents
    {
        void OnCallback(int a, string b, ref string c);
    }

    [ComVisible(false)]
    public interface DBACDialogEvents_Event
    {
        event DBACDialogEvents_OnStateChangeEventHandler OnStateChange;
    }

    [ComVisible(false)]
    public interface DBACMonitorEvents_Event
    {
        event DBACMonitorEvents_OnTraceEventHandler OnTrace;
    }

    [ComVisible(false)]
    public interface DBACBankingEvents_Event { }

    sealed partial class DBACDialogEvents_EventProvider
    {
        event DBACDialogEvents_OnStateChangeEventHandler DBACDialogEvents_Event.OnStateChange
        {
            add { add_OnStateChange(value); }
            remove { remove_OnStateChange(value); }
        }
    }

    sealed partial class DBACMonitorEvents_EventProvider
    {
        event DBACMonitorEvents_OnTraceEventHandler DBACMonitorEvents_Event.OnTrace
        {
            add { add_OnTrace(value); }
            remove { remove_OnTrace(value); }
        }
    }

    public interface IBACSecurity
    {
        [IndexerName("Parameter")]
        string this[string sName] { get; set; }
    }
    public interface IBACCardTerminal { }
    public interface IBACCardTerminal3 : IBACCardTerminal { }

    public interface IBACBanking
    {
        IBACCustomer NewCustomer(int lCountryCode, string sBankCode, string sUserID = "");
        IBACSegment NewSegment(string sSegmentType, int lVersion = 0);
        BACDialog NewDialog(IBACCustomer piCustomer, IBACTransport piTransport, IBACSecurity piSecurity = null);
        BACCustomers Customers { get; }
        [IndexerName("Options")]
        string this[string sOptionName] { get; set; }
        void RunContactsCPL();
        IBACCustomer RunNewContactWizard();
        void DeleteCustomer(int lCountryCode, string sBankCode, string sUserID);
        IBACCardTerminal NewCardTerminal();
    }

    public interface IBACBanking2 : IBACBanking
    {
        new IBACCustomer NewCustomer(int lCountryCode, string sBankCode, string sUserID = "");
        new IBACSegment NewSegment(string sSegmentType, int lVersion = 0);
        new BACDialog NewDialog(IBACCustomer piCustomer, IBACTransport piTransport, IBACSecurity piSecurity = null);
        new BACCustomers Customers { get; }
        [IndexerName("Options")]
        new string this[string sOptionName] { get; set; }
        new void RunContactsCPL();
        new IBACCustomer RunNewContactWizard();
        new void DeleteCustomer(int lCountryCode, string sBankCode, string sUserID);
        new IBACCardTerminal NewCardTerminal();
        bool SynchronizeCustomer(IBACCustomer piCustomer);
    }

    public interface IBACBanking3 : IBACBanking2
    {
        new IBACCustomer NewCustomer(int lCountryCode, string sBankCode, string sUserID = "");
        new IBACSegment NewSegment(string sSegmentType, int lVersion = 0);
        new BACDialog NewDialog(IBACCustomer piCustomer, IBACTransport piTransport, IBACSecurity piSecurity = null);
        new BACCustomers Customers { get; }
        [IndexerName("Options")]
        new string this[string sOptionName] { get; set; }
        new void RunContactsCPL();
        new IBACCustomer RunNewContactWizard();
        new void DeleteCustomer(int lCountryCode, string sBankCode, string sUserID);
        new IBACCardTerminal NewCardTerminal();
        new bool SynchronizeCustomer(IBACCustomer piCustomer);
        string GetSmartcardSecurityProgID(IBACCardTerminal piCT);
    }

    public interface IBACBanking4 : IBACBanking3
    {
        new IBACCustomer NewCustomer(int lCountryCode, string sBankCode, string sUserID = "");
        new IBACSegment NewSegment(string sSegmentType, int lVersion = 0);
        new BACDialog NewDialog(IBACCustomer piCustomer, IBACTransport piTransport, IBACSecurity piSecurity = null);
        new void RunContactsCPL();
        new IBACCustomer RunNewContactWizard();
        new void DeleteCustomer(int lCountryCode, string sBankCode, string sUserID);
        new IBACCardTerminal NewCardTerminal();
        new bool SynchronizeCustomer(IBACCustomer piCustomer);
        new string GetSmartcardSecurityProgID(IBACCardTerminal piCT);
        IBACCustomer RunNewContactWizardEx(string sParameters);
    }

    public interface IBACAccount
    {
        IBACCustomer Contact { get; set; }
        IBACSegment Segment { get; set; }
        [IndexerName("Fields")]
        string this[string sName] { get; set; }
        string AccountNumber { get; set; }
        string SubAccountNumber { get; set; }
        string CountryCode { get; set; }
        string BankCode { get; set; }
        string CustomerID { get; set; }
        string Currency { get; set; }
        string NameEins { get; set; }
        string NameZwei { get; set; }
        string AcctName { get; set; }
        object SpendingLimits { get; }
        object AvailableTransactions { get; }
        bool IsSepa();
        string IBAN { get; set; }
        string BIC { get; set; }
    }

    public interface IBACAccount1 : IBACAccount
    {
        new bool IsSepa();
        IBACSegment FindOptimalBPDSegment(string sSegmentType, int nMaxSegmentVersion);
    }

    public interface IBACAccounts : IEnumerable
    {
        new IEnumerator GetEnumerator();
        void Add(IBACAccount piAccount, int lBeforeIndex = -1);
        IBACAccount this[int lIndex] { get; }
    }

    public interface IBACAccountData
    {
        void Load(string sFilename);
        void Save();
        void SaveAs(string sFilename);
        void SaveCopyAs(string sFilename);
        void SetSegment(IBACSegment paSegment);
        void Clear();
    }

    public interface IBACBankData
    {
        void Load(string sFilename);
        void Save();
        void SaveAs(string sFilename);
        void SaveCopyAs(string sFilename);
        void SetSegment(IBACSegment paSegment);
        void Clear();
        BACSegments Segments { get; }
    }

    public interface IBACSegment
    {
        string Type { get; }
        int Version { get; }
        [IndexerName("Value")]
        object this[object vGroup, object vElement] { get; set; }
    }

    public interface IBACSegment2 : IBACSegment
    {
        new string Type { get; }
        new int Version { get; }
        int RefSeqNo { get; }
        string GetXML();
    }

    public interface IBACSegments : IEnumerable
    {
        new IEnumerator GetEnumerator();
        int Count { get; }
        BACSegment this[int lIndex] { get; }
    }

    public interface IBACTransaction
    {
        IBACSegment OrderSegment { get; }
        BACSegments ResponseSegments { get; }
        IBACSegment Acknowledgement { get; }
    }

    public interface IBACSignatures : IEnumerable
    {
        new IEnumerator GetEnumerator();
    }

    public interface IBACSignature
    {
        IBACSegment SignatureHeaderAcknowledgement { get; }
        IBACSegment SignatureValueAcknowledgement { get; }
    }

    public interface IBACSyntaxSegment
    {
        BACSyntaxElements SyntaxElements { get; }
    }

    public interface IBACSyntaxElement
    {
        string ObjectClass { get; set; }
    }

    public interface IBACSepaMessage
    {
        BACSegment Segment { get; set; }
        BACAccount FromAccount { get; set; }
        BACSepaOrders Orders { get; }
    }

    public interface IBACSepaOrders : IEnumerable
    {
        new IEnumerator GetEnumerator();
        BACSepaOrder Add();
    }

    public interface IBACSepaOrder
    {
        decimal Amount { get; set; }
        string CurrencyCode { get; set; }
        string Purpose { get; set; }
        BACAccount ToAccount { get; set; }
    }

    // Coclass interfaces: each names the default interface of its class.
    public interface BACBanking : IBACBanking4 { }
    public interface BACDialog : IBACDialog1, DBACDialogEvents_Event { }
    public interface BACMessage : IBACMessage2 { }
    public interface BACMessageBuffer : IBACMessageBuffer4 { }
    public interface BACMonitor : IBACMonitor3, DBACMonitorEvents_Event { }
    public interface BACSyntax : IBACSyntax2 { }
    public interface BACSyntaxSegment : IBACSyntaxSegment { }
    public interface BACSyntaxElement : IBACSyntaxElement { }
    public interface BACSyntaxElements : IBACSyntaxElements { }
    public interface BACContact : IBACContact3 { }
    public interface BACContacts : IBACContacts { }
    public interface BACCustomer : IBACCustomer5 { }
    public interface BACCustomers : IBACCustomers { }
    public interface BACAccount : IBACAccount1 { }
    public interface BACAccounts : IBACAccounts { }
    public interface BACAccountData : IBACAccountData { }
    public interface BACBankData : IBACBankData { }
    public interface BACSegment : IBACSegment2 { }
    public interface BACSegments : IBACSegments { }
    public interface BACTransaction : IBACTransaction { }
    public interface BACTransactions : IBACTransactions { }
    public interface BACSignature : IBACSignature { }
    public interface BACSignatures : IBACSignatures { }
    public interface BACSepaMessage : IBACSepaMessage { }
    public interface BACSepaOrder : IBACSepaOrder { }
    public interface BACSepaOrders : IBACSepaOrders { }

    [ComImport, Guid("DD000122-3E33-11D1-A006-0060088FF6B8"), CoClass(typeof(BACDataObjectClass))]
    public interface BACDataObject : IBACDataObject2 { }
}
