// Stand-in for the outside HBCI/FinTS banking component (COM, not to be had here): its dialog,
// message, transaction, segment, SEPA and data objects, written from the calls of HBCINet.BAC and
// the transfer screens. No bank is called. A dialog that was begun for a contact with bank code
// and user ID takes each segment with an acceptance (0010) and the response segments of the
// stand-in bank (BACBankStandIn: transfers booked, balance, statements); a segment sent outside
// such a dialog gets what an unreachable bank gives: no answer at all. What a dialog takes (a SEPA
// segment with its message's orders) and its answer go to the monitors' trace (BACMonitorClass).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security;
using System.Text;

namespace BankingApplicationComponents
{
    public class BACDialogStandIn : BACDialog
    {
        private BACDialogStates m_State = BACDialogStates.bacDialogIdle;

        public BACDialogStandIn(IBACCustomer piCustomer) { Customer = piCustomer; }

        public event DBACDialogEvents_OnStateChangeEventHandler OnStateChange;

        public BACDialogStates State
        {
            get { return m_State; }
            set { m_State = value; OnStateChange?.Invoke((int)value); }
        }

        public IBACCustomer Customer { get; }
        public BACDialogTypes DialogType { get; set; }
        public string CustomerID { get; set; } = "";
        public string DialogID { get; set; } = "0";
        public int NextMessageSeqNo { get; set; } = 1;
        public int HBCIResultCode { get; private set; }
        public string HBCIResult { get; private set; } = "";
        public BACSegments BankNotices { get; } = new BACListStandIn(new object[0]);
        public object SynchronizationResult => null;
        public int HBCIVersion { get; set; }
        public BACDialogLanguages Language { get; set; }
        public bool AutoSignature { get; set; }
        public int Timeout { get; set; }
        public bool Asynchronous { get; set; }
        public IBACSecurity Security => null;
        public IBACTransport Transport => null;

        public IBACMessage BeginDialog(BACDialogTypes nDialogType = BACDialogTypes.bacDialogStandard, string sCustomerID = "", IBACMessage paBeginDialogMessage = null)
        {
            DialogType = nDialogType;
            CustomerID = sCustomerID;
            State = BACDialogStates.bacDialogBeginning;
            if (string.IsNullOrEmpty(Customer?.BankCode) || string.IsNullOrEmpty(Customer.UserID))
            {
                State = BACDialogStates.bacDialogAborted;
                return Unanswered("Dialoginitialisierung", null);
            }
            State = BACDialogStates.bacDialogReady;
            return Answered("Dialoginitialisierung " + Customer.BankCode + " / " + Customer.UserID, null, 10, "Nachricht entgegengenommen.");
        }

        public IBACMessage EndDialog(IBACMessage paEndDialogMessage = null)
        {
            bool ready = m_State == BACDialogStates.bacDialogReady;
            State = BACDialogStates.bacDialogIdle;
            return ready ? Answered("Dialogende", null, 100, "Dialog beendet.") : Unanswered("Dialogende", null);
        }

        public IBACMessage ExecuteSegment(IBACSegment piSegment)
        {
            if (m_State != BACDialogStates.bacDialogReady) return Unanswered(Received(piSegment), piSegment);
            BACBankStandIn.Book((IBACSegment2)piSegment);
            return Answered(Received(piSegment), piSegment, 10, "Auftrag entgegengenommen.", BACBankStandIn.Answer((IBACSegment2)piSegment, Customer));
        }

        public void ExecuteMessage(IBACMessage paMessage) { }
        public IBACMessage ExecuteSpecial(BACSpecialTransactionTypes nTransactionType, IBACMessage piMessage = null) => Unanswered("Sonderauftrag", null);
        public IBACMessage ChangeSecurityMedia(IBACSecurity piSecurity, BACSpecialTransactionTypes nTransactionType, IBACMessage piMessage = null) => Unanswered("Sonderauftrag", null);
        public void Abort() { State = BACDialogStates.bacDialogAborted; }

        private static string Received(IBACSegment order) => (order as IBACSegment2)?.GetXML() ?? order?.Type;

        private static void Trace(string received, string answer) =>
            BACMonitorClass.TraceAll("Gesendet: " + received + "\r\nAntwort: " + answer + "\r\n");

        private BACMessageClass Answered(string received, IBACSegment order, int code, string text, object[] responses = null)
        {
            HBCIResultCode = code;
            HBCIResult = text;
            Trace(received, text + " (" + code.ToString("0000") + ")" + string.Concat((responses ?? new object[0]).Select(r => "\r\n" + ((IBACSegment2)r).GetXML())));
            BACMessageClass message = new BACMessageClass { Acknowledgement = BACSegmentClass.Return("HIRMG", 0, code, text) };
            if (order != null) message.Transactions.Add(new BACTransactionStandIn(order, BACSegmentClass.Return("HIRMS", NextMessageSeqNo, code, text), responses));
            NextMessageSeqNo++;
            return message;
        }

        private BACMessageClass Unanswered(string received, IBACSegment order)
        {
            HBCIResultCode = (int)BACGlobals.bacErrorTransportFailure;
            HBCIResult = "Das Kreditinstitut ist nicht erreichbar.";
            Trace(received, HBCIResult);
            BACMessageClass message = new BACMessageClass();
            if (order != null) message.Transactions.Add(new BACTransactionStandIn(order, null));
            return message;
        }
    }

    public class BACMessageClass : BACMessage
    {
        public BACListStandIn Transactions { get; } = new BACListStandIn(new object[0]);
        public IBACSegment Acknowledgement { get; set; }
        public BACListStandIn OrphanResponseSegments { get; } = new BACListStandIn(new object[0]);
        BACTransactions IBACMessage.Transactions => Transactions;
        BACSignatures IBACMessage.Signatures => new BACListStandIn(new object[0]);
        BACSegments IBACMessage.OrphanResponseSegments => OrphanResponseSegments;
        BACTransactions IBACMessage2.Transactions => Transactions;
        BACSignatures IBACMessage2.Signatures => new BACListStandIn(new object[0]);
        BACSegments IBACMessage2.OrphanResponseSegments => OrphanResponseSegments;
        public BACMessageStates State => default(BACMessageStates);
        public int NumSignaturesRequired { get; set; }
        public string DialogID => "0";
        public int SequenceNumber => 0;
        public bool IsDirty => false;
        public string CurrentFilename => "";
        public void Load(string sFilename) { }
        public void Save() { }
        public void SaveAs(string sFilename) { }
        public void SaveCopyAs(string sFilename) { }
        public void AddTransaction(IBACSegment piOrderSegment) { Transactions.Add(new BACTransactionStandIn(piOrderSegment, null)); }
        public void AddSignature(IBACCustomer piCustomer, IBACSecurity piSecurity, BACSignerRole nSignerRole) { }
        public BACMessageBuffer GenerateMessageBuffer(IBACCustomer piCustomer, IBACSecurity piSecurity, int lHBCIVersion, string sDialogID, int lMsgSeqNo, bool fEncrypt) => null;
        public BACMessageFlags ParseMessageBuffer(BACMessageBuffer piBuf, IBACCustomer piCustomer, IBACSecurity piSecurity) => default(BACMessageFlags);
    }

    public class BACTransactionStandIn : BACTransaction
    {
        public BACTransactionStandIn(IBACSegment order, IBACSegment acknowledgement, object[] responses = null)
        {
            OrderSegment = order;
            Acknowledgement = acknowledgement;
            ResponseSegments = new BACListStandIn(responses ?? new object[0]);
        }
        public IBACSegment OrderSegment { get; }
        public IBACSegment Acknowledgement { get; }
        public BACSegments ResponseSegments { get; }
    }

    public class BACSegmentClass : BACSegment
    {
        private readonly Dictionary<string, object> m_Values = new Dictionary<string, object>();
        private readonly List<string> m_Keys = new List<string>();

        public BACSegmentClass() : this("", 0) { }
        public BACSegmentClass(string sType, int lVersion) { Type = sType; Version = lVersion; }

        public string Type { get; }
        public int Version { get; }
        public int RefSeqNo { get; private set; }
        /// <summary>The SEPA message whose segment this is: its orders are sent with the segment.</summary>
        internal BACSepaMessageClass SepaMessage { get; set; }

        [IndexerName("Value")]
        public object this[object vGroup, object vElement]
        {
            get { object value; return m_Values.TryGetValue(Key(vGroup, vElement), out value) ? value : null; }
            set { string key = Key(vGroup, vElement); if (!m_Values.ContainsKey(key)) m_Keys.Add(key); m_Values[key] = value; }
        }

        public string GetXML()
        {
            StringBuilder xml = new StringBuilder("<" + Type + ">");
            foreach (string key in m_Keys)
            {
                string[] names = key.Split('|');
                xml.Append("<" + names[0] + "><" + names[1] + ">" + SecurityElement.Escape(Convert.ToString(m_Values[key])) + "</" + names[1] + "></" + names[0] + ">");
            }
            if (SepaMessage != null) xml.Append(SepaMessage.GetXML());
            return xml.Append("</" + Type + ">").ToString();
        }

        private static string Key(object vGroup, object vElement) => Convert.ToString(vGroup) + "|" + Convert.ToString(vElement);

        /// <summary>A return segment (HIRMG/HIRMS) with one code and its text in data element 2.</summary>
        internal static BACSegmentClass Return(string type, int refSeqNo, int code, string text)
        {
            BACSegmentClass segment = new BACSegmentClass(type, 2) { RefSeqNo = refSeqNo };
            segment[2, 1] = code.ToString("0000");
            segment[2, 3] = text;
            return segment;
        }
    }

    /// <summary>A SEPA message: the segment it is given carries its orderer's account and orders when sent.</summary>
    public class BACSepaMessageClass : BACSepaMessage
    {
        private BACSegment m_Segment;

        public BACSegment Segment
        {
            get { return m_Segment; }
            set { m_Segment = value; BACSegmentClass segment = value as BACSegmentClass; if (segment != null) segment.SepaMessage = this; }
        }
        public BACAccount FromAccount { get; set; }
        public BACSepaOrders Orders { get; } = new BACListStandIn(new object[0]);

        /// <summary>The orderer's IBAN and BIC, then per order the recipient, IBAN, BIC, amount, currency and purpose.</summary>
        internal string GetXML()
        {
            StringBuilder xml = new StringBuilder();
            if (FromAccount != null) xml.Append(Group("AuftraggeberKontoverbindung1", "IBAN1", FromAccount.IBAN, "BIC1", FromAccount.BIC));
            foreach (BACSepaOrderStandIn order in Orders)
                xml.Append(Group("SEPAAuftrag1", "EmpfaengerName1", order.ToAccount?.NameEins, "IBAN1", order.ToAccount?.IBAN, "BIC1", order.ToAccount?.BIC,
                    "Betrag1", order.Amount.ToString("0.00"), "Waehrung1", order.CurrencyCode, "Verwendungszweck1", order.Purpose));
            return xml.ToString();
        }

        private static string Group(string name, params string[] elements)
        {
            StringBuilder xml = new StringBuilder("<" + name + ">");
            for (int i = 0; i < elements.Length; i += 2)
                xml.Append("<" + elements[i] + ">" + SecurityElement.Escape(elements[i + 1] ?? "") + "</" + elements[i] + ">");
            return xml.Append("</" + name + ">").ToString();
        }
    }

    public class BACSepaOrderStandIn : BACSepaOrder
    {
        public decimal Amount { get; set; }
        public string CurrencyCode { get; set; } = "";
        public string Purpose { get; set; } = "";
        public BACAccount ToAccount { get; set; }
    }

    public class BACDataObjectClass : BACDataObject
    {
        private string m_Data = "";

        public void PutString(string sData) { m_Data = sData ?? ""; }
        public string GetString() => m_Data;
        public void PutData(ref Array ppsaData) { m_Data = Encoding.Default.GetString((byte[])ppsaData); }
        public void GetData(ref Array ppsaData) { ppsaData = Encoding.Default.GetBytes(m_Data); }
        public void WriteToObject(object piObject) { (piObject as DDBACSWIFT.IBACSwiftData)?.ReadFromString(m_Data); }
        public void ReadFromObject(object piObject) { }
        public bool IsDirty => false;
        public string CurrentFilename => "";
        public void Load(string sFilename) { m_Data = System.IO.File.ReadAllText(sFilename); }
        public void Save() { }
        public void SaveAs(string sFilename) { System.IO.File.WriteAllText(sFilename, m_Data); }
        public void SaveCopyAs(string sFilename) { System.IO.File.WriteAllText(sFilename, m_Data); }
        public override string ToString() => m_Data;
    }
}
