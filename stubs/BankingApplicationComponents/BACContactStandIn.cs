// Stand-in for the outside HBCI/FinTS banking component (COM, not to be had here): its contact,
// account, account list and bank data objects, written from the calls of HBCINet.BAC and the
// transfer screens. There is no user interface of the component here: its dialogs answer
// "cancelled", and the bank data stay empty because no bank is ever reached; an account's user
// parameters (its Segment) are its own values.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace BankingApplicationComponents
{
    /// <summary>One list for the component's collections (segments, transactions, accounts, ...).</summary>
    public class BACListStandIn : List<object>, BACSegments, BACTransactions, BACSignatures, BACAccounts, BACCustomers, BACSepaOrders
    {
        public BACListStandIn(IEnumerable<object> items) : base(items) { }

        IEnumerator IBACSegments.GetEnumerator() => GetEnumerator();
        IEnumerator IBACTransactions.GetEnumerator() => GetEnumerator();
        IEnumerator IBACSignatures.GetEnumerator() => GetEnumerator();
        IEnumerator IBACAccounts.GetEnumerator() => GetEnumerator();
        IEnumerator IBACCustomers.GetEnumerator() => GetEnumerator();
        IEnumerator IBACSepaOrders.GetEnumerator() => GetEnumerator();
        public new IEnumerator GetEnumerator() => base.GetEnumerator();
        BACSegment IBACSegments.this[int lIndex] => (BACSegment)this[lIndex];
        BACTransaction IBACTransactions.this[int lIndex] => (BACTransaction)this[lIndex];
        IBACAccount IBACAccounts.this[int lIndex] => (IBACAccount)this[lIndex];

        public void Add(IBACAccount piAccount, int lBeforeIndex = -1)
        {
            if (lBeforeIndex < 0) base.Add(piAccount); else Insert(lBeforeIndex, piAccount);
        }

        public BACSepaOrder Add()
        {
            BACSepaOrder order = new BACSepaOrderStandIn();
            base.Add(order);
            return order;
        }

        public int FindTransaction(BACTransaction piTransaction) => IndexOf(piTransaction);
        public int FindTransactionType(string sType, int lVersion = 0) =>
            FindIndex(t => ((IBACTransaction)t).OrderSegment.Type == sType && (lVersion == 0 || ((IBACTransaction)t).OrderSegment.Version == lVersion));
        public int FindTransactionSeqNo(int lSeqNo) => -1;
        public int FindCustomer(int lCountryCode, string sBankCode, string sUserID) =>
            FindIndex(c => ((IBACCustomer)c).CountryCode == lCountryCode && ((IBACCustomer)c).BankCode == sBankCode && ((IBACCustomer)c).UserID == sUserID);
        public int FindContact(string sContact) => FindIndex(c => ((IBACCustomer)c)["Contact"] == sContact);
    }

    public class BACContactStandIn : BACContact, BACCustomer
    {
        private readonly Dictionary<string, string> m_Fields = new Dictionary<string, string>();
        private readonly BACListStandIn m_Accounts = new BACListStandIn(new object[0]);
        private readonly BACBankDataStandIn m_BankData = new BACBankDataStandIn();

        public int CountryCode { get; set; }
        public string BankCode { get; set; }
        public string UserID { get; set; }
        public BACAccounts Accounts => m_Accounts;
        public BACAccountData AccountData => null;
        public BACBankData BankData => m_BankData;

        [IndexerName("Fields")]
        public string this[string sName]
        {
            get { string value; return m_Fields.TryGetValue(sName, out value) ? value : ""; }
            set { m_Fields[sName] = value; }
        }

        public BACDialog NewDialog(string sPassphrase) => new BACDialogStandIn(this);
        public BACDialog NewDialogUI() => new BACDialogStandIn(this);
        public void SignMessage(IBACMessage piMessage, string sPassphrase, BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms) { }
        public void SignMessageUI(IBACMessage piMessage, BACSignerRole nSignerRole = BACSignerRole.bacSignerConfirms) { }
        public IBACSecurity Authenticate(string sPassphrase) => null;
        public IBACSecurity AuthenticateUI() => null;
        public string GetCustomerSystemID(IBACSecurity piSecurity) => this["CustomerSystemID"];
        public string GetSignatureID(IBACSecurity piSecurity) => this["SignatureID"];
        public void SetCustomerSystemID(IBACSecurity piSecurity, string sCustomerSystemID) { this["CustomerSystemID"] = sCustomerSystemID; }
        public int TransactionNeedsTAN(string sSegmentType) => 0;
        public void UpdateAccountInformation(BACDialog piDialog) { }

        // The list in BACBankingClass is the store, kept in its file (Save writes it).
        public void Create() { }
        public void Load(string bstrID) { }
        public void Save() { BACBankingClass.Save(); }
        public void Delete() { lock (BACBankingClass.Contacts) BACBankingClass.Contacts.Remove(this); BACBankingClass.Save(); }
        public bool IsPersistant() => true;
        public string QueryPin() => "";

        // The component's own dialogs are not to be had: each one ends as cancelled.
        public BACDialogResults NewWizard(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults Synchronize(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults ChangePin(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults Edit(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults LockKeys(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults Execute(int hWnd, string bsRequest) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults RequestTANList(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults ActivateTANList(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults LockTANList(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults ShowTANList(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults LockPIN(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults UnlockPIN(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults ChangeTANMethod(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults GenerateIniLetter(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults ChangeConnection(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults ChangeHbciVersion(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults ChangeUserId(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults UpgradeKeys(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public BACDialogResults ChangeKeys(int hWnd) => BACDialogResults.bacDialogResultCancelled;
        public bool CanRequestTANList() => false;
        public bool CanActivateTANList() => false;
        public bool CanLockTANList() => false;
        public bool CanShowTANList() => false;
        public bool CanLockPIN() => false;
        public bool CanUnlockPIN() => false;
        public bool CanChangeTANMethod() => false;
        public bool CanGenerateIniLetter() => false;
        public bool CanChangePin() => false;
        public bool CanLockKeys() => false;
        public bool CanUpgradeKeys() => false;
        public bool CanChangeKeys() => false;
    }

    public class BACAccountClass : BACAccount
    {
        private readonly Dictionary<string, string> m_Fields = new Dictionary<string, string>();

        private IBACSegment m_Segment;

        public IBACCustomer Contact { get; set; }
        /// <summary>The account's user parameter segment (HIUPD): as set, or else made from the account's own values.</summary>
        public IBACSegment Segment
        {
            get { return m_Segment ?? Upd(); }
            set { m_Segment = value; }
        }
        public string AccountNumber { get; set; } = "";
        public string SubAccountNumber { get; set; } = "";
        public string CountryCode { get; set; } = "";
        public string BankCode { get; set; } = "";
        public string CustomerID { get; set; } = "";
        public string Currency { get; set; } = "";
        public string NameEins { get; set; } = "";
        public string NameZwei { get; set; } = "";
        public string AcctName { get; set; } = "";
        public string IBAN { get; set; } = "";
        public string BIC { get; set; } = "";
        public object SpendingLimits => null;
        public object AvailableTransactions => null;
        public bool IsSepa() => IBAN.Length > 0;

        [IndexerName("Fields")]
        public string this[string sName]
        {
            get { string value; return m_Fields.TryGetValue(sName, out value) ? value : ""; }
            set { m_Fields[sName] = value; }
        }

        private BACSegmentClass Upd()
        {
            BACSegmentClass upd = new BACSegmentClass("HIUPD", 1);
            upd["Kontoverbindung1", "Kontonummer1"] = AccountNumber;
            upd["Kontoverbindung1", "Unterkontomerkmal1"] = SubAccountNumber;
            upd["Kontoverbindung1", "Laenderkennzeichen1"] = CountryCode;
            upd["Kontoverbindung1", "Kreditinstitutcode1"] = BankCode;
            upd["Kontowaehrung1", 1] = Currency;
            upd["NameEins1", 1] = NameEins;
            if (!string.IsNullOrEmpty(NameZwei)) upd["NameZwei1", 1] = NameZwei;
            upd["Kontoproduktbezeichnung1", 1] = AcctName;
            return upd;
        }

        /// <summary>The stand-in bank offers every business transaction in version 1.</summary>
        public IBACSegment FindOptimalBPDSegment(string sSegmentType, int nMaxSegmentVersion) => new BACSegmentClass(sSegmentType, 1);
    }

    public class BACBankDataStandIn : BACBankData
    {
        private readonly BACListStandIn m_Segments = new BACListStandIn(new object[0]);

        public BACSegments Segments => m_Segments;
        public void SetSegment(IBACSegment paSegment) { m_Segments.Add(paSegment); }
        public void Clear() { m_Segments.Clear(); }
        public void Load(string sFilename) { }
        public void Save() { }
        public void SaveAs(string sFilename) { }
        public void SaveCopyAs(string sFilename) { }
    }
}
