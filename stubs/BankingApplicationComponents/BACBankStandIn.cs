// Stand-in for the bank that the outside HBCI/FinTS banking component talks to (a server, not to be
// had here), behind BACDialogStandIn: it keeps the turnovers of this program run. Each transfer a
// dialog accepts is a debit turnover of the orderer's account on the day it was taken (HKCCS and
// HKCCM: each order of the segment's SEPA message; HKUEB: the segment's recipient, amount and
// purpose). It answers balance (HKSAL -> HISAL), statement (HKKAZ -> HIKAZ, new turnovers HKKAN ->
// HIKAN and HKCAN -> HICAN, MT940 text in UmsaetzeGebucht1) and depot statement (HKWPD -> HIWPD, MT535 text in
// Depotaufstellung1) from them: the balance is the sum of the account's turnovers, from 0; the
// stand-in bank keeps no securities, so a depot statement lists none.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;

namespace BankingApplicationComponents
{
    internal static class BACBankStandIn
    {
        private class Turnover
        {
            public string Account, Name, IBAN, BIC, Purpose, Code, Text;
            public DateTime Date;
            public decimal Amount;
            public bool Fetched;
        }

        private static readonly List<Turnover> Turnovers = new List<Turnover>();
        private static readonly Dictionary<string, int> Statements = new Dictionary<string, int>();
        private static readonly NumberFormatInfo Comma = new NumberFormatInfo { NumberDecimalSeparator = "," };

        private static string Key(object bankCode, object accountNumber) => Convert.ToString(bankCode) + "/" + Convert.ToString(accountNumber);

        /// <summary>Books an accepted transfer on its orderer's account.</summary>
        internal static void Book(IBACSegment2 order)
        {
            lock (Turnovers)
            {
                BACSepaMessageClass sepa = (order as BACSegmentClass)?.SepaMessage;
                if (sepa != null && sepa.FromAccount != null)
                    foreach (BACSepaOrderStandIn o in sepa.Orders)
                        Turnovers.Add(new Turnover { Account = Key(sepa.FromAccount.BankCode, sepa.FromAccount.AccountNumber), Date = DateTime.Today, Amount = -o.Amount,
                            Name = o.ToAccount?.NameEins, IBAN = o.ToAccount?.IBAN, BIC = o.ToAccount?.BIC, Purpose = o.Purpose, Code = "116", Text = "SEPA-UEBERWEISUNG" });
                else if (order.Type == "HKUEB")
                    Turnovers.Add(new Turnover { Account = Key(order["AuftraggeberKontoverbindung1", "Kreditinstitutcode1"], order["AuftraggeberKontoverbindung1", "Kontonummer1"]),
                        Date = DateTime.Today, Amount = -Convert.ToDecimal(order["Zahlungsbetrag1", "Wert1"], CultureInfo.CurrentCulture), Name = Convert.ToString(order["EmpfaengerNameEins1", 1]),
                        IBAN = Convert.ToString(order["EmpfaengerKontoverbindung1", "Kontonummer1"]), BIC = Convert.ToString(order["EmpfaengerKontoverbindung1", "Kreditinstitutcode1"]),
                        Purpose = string.Concat(Enumerable.Range(1, 14).Select(i => Convert.ToString(order["Verwendungszweck1", "Zeile" + i]))), Code = "020", Text = "UEBERWEISUNG" });
            }
        }

        /// <summary>The response segments to a request of the customer; none to any other segment.</summary>
        internal static object[] Answer(IBACSegment2 order, IBACCustomer customer)
        {
            lock (Turnovers)
            {
                switch (order.Type)
                {
                    case "HKSAL":
                        bool all = Convert.ToBoolean(order["AlleKonten1", 1]);
                        string requested = Key(order["AuftraggeberKontoverbindung1", "Kreditinstitutcode1"], order["AuftraggeberKontoverbindung1", "Kontonummer1"]);
                        return ((customer as BACContactStandIn)?.Accounts as BACListStandIn ?? new BACListStandIn(new object[0])).Cast<IBACAccount>()
                            .Where(a => all || Key(a.BankCode, a.AccountNumber) == requested).Select(Balance).ToArray();
                    case "HKKAZ":
                    case "HKKAN":
                    case "HKCAN":
                        BACSegmentClass statement = new BACSegmentClass("HI" + order.Type.Substring(2), order.Version);
                        statement["UmsaetzeGebucht1", 1] = Data(Mt940(order));
                        return new object[] { statement };
                    case "HKWPD":
                        BACSegmentClass holdings = new BACSegmentClass("HIWPD", order.Version);
                        holdings["Depotaufstellung1", 1] = Data(Mt535(Key(order["Depot1", "Kreditinstitutcode1"], order["Depot1", "Depotnummer1"])));
                        return new object[] { holdings };
                }
                return new object[0];
            }
        }

        private static BACDataObjectClass Data(string text)
        {
            BACDataObjectClass data = new BACDataObjectClass();
            data.PutString(text);
            return data;
        }

        private static string Amount(decimal value) => Math.Abs(value).ToString("0.00", Comma);
        private static string Mark(decimal value) => value < 0 ? "D" : "C";

        /// <summary>HISAL of one account: its connection, currency, product name and booked balance today.</summary>
        private static BACSegmentClass Balance(IBACAccount account)
        {
            decimal balance = Turnovers.Where(t => t.Account == Key(account.BankCode, account.AccountNumber)).Sum(t => t.Amount);
            BACSegmentClass hisal = new BACSegmentClass("HISAL", 1);
            hisal["AuftraggeberKontoverbindung1", "Kontonummer1"] = account.AccountNumber;
            hisal["AuftraggeberKontoverbindung1", "Unterkontomerkmal1"] = account.SubAccountNumber;
            hisal["AuftraggeberKontoverbindung1", "Laenderkennzeichen1"] = account.CountryCode;
            hisal["AuftraggeberKontoverbindung1", "Kreditinstitutcode1"] = account.BankCode;
            hisal["Kontoproduktbezeichnung1", 1] = account.AcctName ?? "";
            hisal["Kontowaehrung1", 1] = account.Currency;
            hisal["SaldoGebucht1", "SollHabenKennzeichen1"] = Mark(balance);
            hisal["SaldoGebucht1", "Wert1"] = Math.Abs(balance);
            hisal["SaldoGebucht1", "Waehrung1"] = account.Currency;
            hisal["SaldoGebucht1", "Datum1"] = DateTime.Today;
            return hisal;
        }

        /// <summary>MT940 statement of the ordering account: the turnovers of the period asked for (HKKAN, HKCAN:
        /// those not yet fetched as new), the balance before them and the balance at the period's end.</summary>
        private static string Mt940(IBACSegment2 order)
        {
            string account = Key(order["AuftraggeberKontoverbindung1", "Kreditinstitutcode1"], order["AuftraggeberKontoverbindung1", "Kontonummer1"]);
            string currency = Convert.ToString(order["Kontowaehrung1", 1]);
            DateTime from = order["DatumVon1", 1] is DateTime ? ((DateTime)order["DatumVon1", 1]).Date : DateTime.MinValue;
            DateTime to = order["DatumBis1", 1] is DateTime ? ((DateTime)order["DatumBis1", 1]).Date : DateTime.Today;
            List<Turnover> booked = Turnovers.Where(t => t.Account == account && t.Date <= to).ToList();
            bool onlyNew = order.Type != "HKKAZ";
            List<Turnover> lines = booked.Where(t => t.Date >= from && !(onlyNew && t.Fetched)).ToList();
            if (onlyNew) lines.ForEach(t => t.Fetched = true);
            decimal closing = booked.Sum(t => t.Amount), opening = closing - lines.Sum(t => t.Amount);
            int number;
            Statements.TryGetValue(account, out number);
            Statements[account] = ++number;
            DateTime opened = from != DateTime.MinValue ? from : lines.Count > 0 ? lines[0].Date : to;

            StringBuilder mt940 = new StringBuilder();
            mt940.Append(":20:STARTUMS\r\n:25:" + account + "\r\n:28C:" + number + "\r\n");
            mt940.Append(":60F:" + Mark(opening) + opened.ToString("yyMMdd") + currency + Amount(opening) + "\r\n");
            foreach (Turnover t in lines)
            {
                mt940.Append(":61:" + t.Date.ToString("yyMMddMMdd") + Mark(t.Amount) + Amount(t.Amount) + "NTRFNONREF\r\n");
                mt940.Append(":86:" + t.Code + "?00" + t.Text);
                for (int i = 0; i < 10 && i * 27 < (t.Purpose ?? "").Length; i++)
                    mt940.Append("\r\n?2" + i + t.Purpose.Substring(i * 27, Math.Min(27, t.Purpose.Length - i * 27)));
                mt940.Append("\r\n?30" + t.BIC + "\r\n?31" + t.IBAN + "\r\n?32" + t.Name + "\r\n");
            }
            mt940.Append(":62F:" + Mark(closing) + to.ToString("yyMMdd") + currency + Amount(closing) + "\r\n-\r\n");
            return mt940.ToString();
        }

        /// <summary>MT535 statement of holdings of the depot: its general block only, as it holds no securities.</summary>
        private static string Mt535(string depot) =>
            ":16R:GENL\r\n:28E:1/ONLY\r\n:13A::STAT//535\r\n:20C::SEME//NONREF\r\n:23G:NEWM\r\n:98A::STAT//" + DateTime.Today.ToString("yyyyMMdd") +
            "\r\n:97A::SAFE//" + depot + "\r\n:17B::ACTI//N\r\n:16S:GENL\r\n-\r\n";
    }
}
