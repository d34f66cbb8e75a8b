// Stand-in for the outside HBCI/FinTS banking component (COM, not to be had here): its classes
// BACBankingClass, BACContactsClass, BACMonitorClass and BACSyntaxClass, written from the calls of
// HBCINet.BAC and the transfer screens. Contacts and accounts entered are kept in a file in the
// user's home, as the component keeps its contacts; no bank is ever called (see BACDialogStandIn.cs).
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.CompilerServices;

namespace BankingApplicationComponents
{
    public class BACBankingClass : BACBanking
    {
        internal static readonly List<BACContactStandIn> Contacts = Load();
        private readonly Dictionary<string, string> m_Options = new Dictionary<string, string>();

        public IBACCustomer NewCustomer(int lCountryCode, string sBankCode, string sUserID = "")
        {
            BACContactStandIn contact = new BACContactStandIn { CountryCode = lCountryCode, BankCode = sBankCode, UserID = sUserID };
            lock (Contacts) Contacts.Add(contact);
            return contact;
        }

        public IBACSegment NewSegment(string sSegmentType, int lVersion = 0) => new BACSegmentClass(sSegmentType, lVersion);
        public BACDialog NewDialog(IBACCustomer piCustomer, IBACTransport piTransport, IBACSecurity piSecurity = null) => new BACDialogStandIn(piCustomer);
        public BACCustomers Customers { get { lock (Contacts) return new BACListStandIn(Contacts); } }

        [IndexerName("Options")]
        public string this[string sOptionName]
        {
            get { string value; return m_Options.TryGetValue(sOptionName, out value) ? value : ""; }
            set { m_Options[sOptionName] = value; }
        }

        /// <summary>The contacts' control panel: lists the contacts kept with their accounts;
        /// "Neuer Kontakt" creates one through the contact wizard.</summary>
        public void RunContactsCPL()
        {
            using (var form = new System.Windows.Forms.Form { Text = "Homebanking-Kontakte", ClientSize = new System.Drawing.Size(460, 300) })
            {
                var caption = new System.Windows.Forms.Label { Text = "Kontakte (Bankleitzahl / Benutzerkennung) und ihre Konten:", Location = new System.Drawing.Point(10, 8), Size = new System.Drawing.Size(440, 18) };
                var list = new System.Windows.Forms.ListBox { Location = new System.Drawing.Point(10, 28), Size = new System.Drawing.Size(440, 222) };
                var create = new System.Windows.Forms.Button { Text = "Neuer Kontakt", Location = new System.Drawing.Point(10, 262), Size = new System.Drawing.Size(120, 26) };
                var close = new System.Windows.Forms.Button { Text = "Schließen", Location = new System.Drawing.Point(330, 262), Size = new System.Drawing.Size(120, 26), DialogResult = System.Windows.Forms.DialogResult.Cancel };
                Action fill = () =>
                {
                    list.Items.Clear();
                    lock (Contacts)
                        foreach (BACContactStandIn contact in Contacts)
                        {
                            list.Items.Add(contact.BankCode + " / " + contact.UserID);
                            foreach (BACAccountClass account in contact.Accounts)
                                list.Items.Add("    Konto " + account.AccountNumber + " " + account.IBAN);
                        }
                };
                create.Click += (sender, e) => { RunNewContactWizardEx(""); fill(); };
                fill();
                form.Controls.AddRange(new System.Windows.Forms.Control[] { caption, list, create, close });
                form.CancelButton = close;
                form.ShowDialog();
            }
        }
        public IBACCustomer RunNewContactWizard() => RunNewContactWizardEx("");

        /// <summary>Asks for bank code, user ID and one account; an empty answer cancels.</summary>
        public IBACCustomer RunNewContactWizardEx(string sParameters)
        {
            string bankCode = Microsoft.VisualBasic.Interaction.InputBox("Bankleitzahl", "Neuer Kontakt").Trim();
            string userID = bankCode.Length == 0 ? "" : Microsoft.VisualBasic.Interaction.InputBox("Benutzerkennung", "Neuer Kontakt").Trim();
            if (userID.Length == 0) return null;
            BACContactStandIn contact = (BACContactStandIn)NewCustomer(280, bankCode, userID);
            string accountNumber = Microsoft.VisualBasic.Interaction.InputBox("Kontonummer", "Neuer Kontakt").Trim();
            if (accountNumber.Length > 0)
            {
                contact.Accounts.Add(new BACAccountClass
                {
                    AccountNumber = accountNumber, BankCode = bankCode, CountryCode = "280", CustomerID = userID, Currency = "EUR",
                    IBAN = Microsoft.VisualBasic.Interaction.InputBox("IBAN (leer ohne SEPA)", "Neuer Kontakt").Trim(),
                    BIC = Microsoft.VisualBasic.Interaction.InputBox("BIC", "Neuer Kontakt").Trim(),
                });
            }
            contact.Save();
            return contact;
        }

        public void DeleteCustomer(int lCountryCode, string sBankCode, string sUserID)
        {
            lock (Contacts) Contacts.RemoveAll(c => c.CountryCode == lCountryCode && c.BankCode == sBankCode && c.UserID == sUserID);
            Save();
        }

        /// <summary>The contacts' file in the user's home: a line "Kontakt" with country code, bank code and
        /// user ID for each contact, below it a line "Konto" with the values of each of its accounts, tab-separated.</summary>
        private static string ContactsFile =>
            Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "BankingApplicationComponents", "Kontakte.txt");

        private static List<BACContactStandIn> Load()
        {
            List<BACContactStandIn> contacts = new List<BACContactStandIn>();
            if (!File.Exists(ContactsFile)) return contacts;
            foreach (string line in File.ReadAllLines(ContactsFile))
            {
                string[] v = line.Split('\t');
                if (v[0] == "Kontakt")
                    contacts.Add(new BACContactStandIn { CountryCode = int.Parse(v[1]), BankCode = v[2], UserID = v[3] });
                else
                    contacts[contacts.Count - 1].Accounts.Add(new BACAccountClass
                    {
                        AccountNumber = v[1], SubAccountNumber = v[2], CountryCode = v[3], BankCode = v[4], CustomerID = v[5], Currency = v[6],
                        NameEins = v[7], NameZwei = v[8], AcctName = v[9], IBAN = v[10], BIC = v[11],
                    });
            }
            return contacts;
        }

        internal static void Save()
        {
            List<string> lines = new List<string>();
            lock (Contacts)
                foreach (BACContactStandIn c in Contacts)
                {
                    lines.Add(string.Join("\t", "Kontakt", c.CountryCode, c.BankCode, c.UserID));
                    foreach (BACAccountClass a in c.Accounts)
                        lines.Add(string.Join("\t", "Konto", a.AccountNumber, a.SubAccountNumber, a.CountryCode, a.BankCode, a.CustomerID, a.Currency,
                            a.NameEins, a.NameZwei, a.AcctName, a.IBAN, a.BIC));
                }
            Directory.CreateDirectory(Path.GetDirectoryName(ContactsFile));
            File.WriteAllLines(ContactsFile, lines);
        }

        // No card terminal and no bank: nothing to open or to synchronise.
        public IBACCardTerminal NewCardTerminal() => null;
        public bool SynchronizeCustomer(IBACCustomer piCustomer) => false;
        public string GetSmartcardSecurityProgID(IBACCardTerminal piCT) => "";
    }

    public class BACContactsClass : BACListStandIn, BACContacts
    {
        public BACContactsClass() : base(new object[0]) { }

        public void Populate(string sFilter)
        {
            Clear();
            lock (BACBankingClass.Contacts) AddRange(BACBankingClass.Contacts);
        }
    }

    /// <summary>The component's trace: Trace hands its text to OnTrace. Each dialog of the run
    /// traces what it takes and its answer on every monitor made (see BACDialogStandIn).</summary>
    public class BACMonitorClass : BACMonitor
    {
        private static readonly List<BACMonitorClass> Monitors = new List<BACMonitorClass>();

        public BACMonitorClass() { lock (Monitors) Monitors.Add(this); }

        public event DBACMonitorEvents_OnTraceEventHandler OnTrace;

        internal static void TraceAll(string sText)
        {
            BACMonitorClass[] monitors;
            lock (Monitors) monitors = Monitors.ToArray();
            foreach (BACMonitorClass monitor in monitors) monitor.Trace(0, sText);
        }

        public void Trace(int lSeverity, string sText) { OnTrace?.Invoke(sText); }
        public void TraceMessage(BACMessageBuffer piMsgBuf) { }
        public void TracePerformance(int lEntry, int lBeforeSend, int lAfterReceive, int lExit) { }
        public void MessageBufferHook(int lWhen, BACMessageBuffer piMsgBuf) { }
    }

    /// <summary>Holds no segment descriptions: FindSegment finds none.</summary>
    public class BACSyntaxClass : BACSyntax
    {
        public BACSyntaxSegment FindSegment(string sName, int lVersion) => null;
        public int FindSegmentVersion(string sName, int lHBCIVersion) => 0;
        public void Add(BACSyntaxSegment piSyntaxSegment) { }
        public void Remove(string strName, int lVersion) { }
        public void Clear() { }
        public string ConvertFormat(BACFormatType nFormatType) => "";
        public void AddSchema(string sName, int lVersion, string sSchema, string sSegmentDescription = "") { }
    }
}
