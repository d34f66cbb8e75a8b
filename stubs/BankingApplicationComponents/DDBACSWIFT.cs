// Stand-in for DDBACSWIFT, the SWIFT library of the outside banking component (COM, not to be had
// here): BACSwiftStatement (MT940 account statement) and BACSwiftStatementOfHoldings (MT535 statement
// of holdings) with their lines/entries, written from the calls of the transfer screens
// (_berweisungen_Formular.5/.6.vb, Ueberweisungen_Officeline.vb, FENROLOR/_berweisungen_Formular.vb).
// The screens hand the bank's answer text over with BACDataObject.WriteToObject; ReadFromString parses it.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;

namespace DDBACSWIFT
{
    /// <summary>The SWIFT objects that take the text of a BACDataObject.</summary>
    public interface IBACSwiftData
    {
        void ReadFromString(string sData);
    }

    /// <summary>Splits SWIFT text into its tagged fields (":61:...", with continuation lines).</summary>
    internal static class SwiftText
    {
        internal static List<KeyValuePair<string, string>> Fields(string sData)
        {
            List<KeyValuePair<string, string>> fields = new List<KeyValuePair<string, string>>();
            foreach (string raw in (sData ?? "").Replace("@@", "\n").Replace("\r", "").Split('\n'))
            {
                string line = raw.TrimEnd();
                if (line == "-" || line.Length == 0) continue;
                int end = line.Length > 1 && line[0] == ':' ? line.IndexOf(':', 1) : -1;
                if (end > 1)
                    fields.Add(new KeyValuePair<string, string>(line.Substring(1, end - 1), line.Substring(end + 1)));
                else if (fields.Count > 0)
                {
                    KeyValuePair<string, string> last = fields[fields.Count - 1];
                    fields[fields.Count - 1] = new KeyValuePair<string, string>(last.Key, last.Value + "\n" + line);
                }
            }
            return fields;
        }

        /// <summary>SWIFT amount "1234,56" (comma as decimal mark).</summary>
        internal static decimal Amount(string s)
        {
            s = (s ?? "").Trim().Replace(",", ".");
            if (s.EndsWith(".")) s = s.Substring(0, s.Length - 1);
            decimal value;
            return decimal.TryParse(s, NumberStyles.Number, CultureInfo.InvariantCulture, out value) ? value : 0m;
        }

        /// <summary>YYMMDD or YYYYMMDD[hhmmss].</summary>
        internal static DateTime Date(string s)
        {
            if (s == null) return default(DateTime);
            if (s.Length >= 8)
                return DateTime.ParseExact(s.Substring(0, 8), "yyyyMMdd", CultureInfo.InvariantCulture);
            int yy = int.Parse(s.Substring(0, 2));
            return new DateTime(yy < 80 ? 2000 + yy : 1900 + yy, int.Parse(s.Substring(2, 2)), int.Parse(s.Substring(4, 2)));
        }
    }

    public class BACSwiftStatementLine
    {
        public DateTime ValidityDate { get; set; }
        public string RealValidityDate { get; set; }
        public DateTime EntryDate { get; set; }
        public decimal Amount { get; set; }
        public string CurrencyCode { get; set; }
        public string OriginalCurrencyCode { get; set; }
        public decimal OriginalAmount { get; set; }
        public string TransactionType { get; set; }
        public string InstitutionReference { get; set; }
        public string BusinessTransactionCode { get; set; }
        public string BusinessTransactionText { get; set; }
        public string PrimaNoteNumber { get; set; }
        public string Purpose { get; set; }
        public string BankCode { get; set; }
        public string AccountNumber { get; set; }
        public string Name { get; set; }
        public string TextKeySupplement { get; set; }

        /// <summary>Field :61: "YYMMDD[MMDD](C|D|RC|RD)[funds]amount Nxxx ref[//bankref][\nsupplement]".</summary>
        internal void ReadField61(string value, string currency)
        {
            CurrencyCode = currency;
            RealValidityDate = value.Substring(0, 6);
            ValidityDate = SwiftText.Date(RealValidityDate);
            int pos = 6;
            EntryDate = ValidityDate;
            if (value.Length >= pos + 4 && char.IsDigit(value[pos]))
            {
                DateTime entry = new DateTime(ValidityDate.Year, int.Parse(value.Substring(pos, 2)), int.Parse(value.Substring(pos + 2, 2)));
                // Booked at the turn of the year: the entry date lies in the other year.
                if ((entry - ValidityDate).TotalDays > 180) entry = entry.AddYears(-1);
                else if ((ValidityDate - entry).TotalDays > 180) entry = entry.AddYears(1);
                EntryDate = entry;
                pos += 4;
            }
            bool reversal = value[pos] == 'R';
            if (reversal) pos++;
            bool debit = value[pos] == 'D';
            pos++;
            if (pos < value.Length && char.IsLetter(value[pos])) pos++;
            int start = pos;
            while (pos < value.Length && (char.IsDigit(value[pos]) || value[pos] == ',')) pos++;
            decimal amount = SwiftText.Amount(value.Substring(start, pos - start));
            Amount = debit != reversal ? -amount : amount;
            if (pos + 4 <= value.Length) TransactionType = value.Substring(pos, 4);
            string rest = pos + 4 <= value.Length ? value.Substring(pos + 4) : "";
            string supplement = null;
            int nl = rest.IndexOf('\n');
            if (nl >= 0) { supplement = rest.Substring(nl + 1); rest = rest.Substring(0, nl); }
            int slashes = rest.IndexOf("//", StringComparison.Ordinal);
            if (slashes >= 0) InstitutionReference = rest.Substring(slashes + 2);
            int ocmt = supplement == null ? -1 : supplement.IndexOf("/OCMT/", StringComparison.Ordinal);
            if (ocmt >= 0)
            {
                string original = supplement.Substring(ocmt + 6).Split('/')[0];
                OriginalCurrencyCode = original.Substring(0, 3);
                OriginalAmount = SwiftText.Amount(original.Substring(3));
            }
        }

        /// <summary>Field :86: in the German layout "GVC?00text?10primanota?20..?29 purpose?30 BLZ?31 account?32/33 name?34 text key?60..63 purpose".</summary>
        internal void ReadField86(string value)
        {
            value = value.Replace("\n", "");
            string[] parts = value.Split('?');
            if (parts.Length == 1) { Purpose = value; return; }
            BusinessTransactionCode = parts[0];
            List<string> purpose = new List<string>();
            for (int i = 1; i < parts.Length; i++)
            {
                if (parts[i].Length < 2) continue;
                string text = parts[i].Substring(2);
                int code;
                if (!int.TryParse(parts[i].Substring(0, 2), out code)) continue;
                if (code == 0) BusinessTransactionText = text;
                else if (code == 10) PrimaNoteNumber = text;
                else if ((code >= 20 && code <= 29) || (code >= 60 && code <= 63)) purpose.Add(text);
                else if (code == 30) BankCode = text;
                else if (code == 31) AccountNumber = text;
                else if (code == 32 || code == 33) Name = (Name ?? "") + text;
                else if (code == 34) TextKeySupplement = text;
            }
            if (purpose.Count > 0) Purpose = string.Join("\r\n", purpose);
        }
    }

    public class BACSwiftStatement : IBACSwiftData
    {
        public string StatementNumber { get; set; }
        public string AccountIdentificationCode { get; set; }
        public DateTime OpeningBalanceDate { get; set; }
        public string OpeningBalanceCurrencyCode { get; set; }
        public decimal OpeningBalanceAmount { get; set; }
        public DateTime ClosingBalanceDate { get; set; }
        public string ClosingBalanceCurrencyCode { get; set; }
        public decimal ClosingBalanceAmount { get; set; }
        public List<BACSwiftStatementLine> StatementLines { get; } = new List<BACSwiftStatementLine>();

        /// <summary>Reads one or more MT940 statements; the lines are joined, the opening balance is the first, the closing balance the last.</summary>
        public void ReadFromString(string sData)
        {
            bool opened = false;
            BACSwiftStatementLine line = null;
            string currency = null;
            foreach (KeyValuePair<string, string> field in SwiftText.Fields(sData))
            {
                string v = field.Value;
                switch (field.Key)
                {
                    case "25": if (AccountIdentificationCode == null) AccountIdentificationCode = v; break;
                    case "28C": case "28": if (StatementNumber == null) StatementNumber = v.Split('/')[0]; break;
                    case "60F": case "60M":
                        currency = v.Substring(7, 3);
                        if (opened) break;
                        opened = true;
                        OpeningBalanceDate = SwiftText.Date(v.Substring(1, 6));
                        OpeningBalanceCurrencyCode = currency;
                        OpeningBalanceAmount = Balance(v);
                        break;
                    case "61":
                        line = new BACSwiftStatementLine();
                        line.ReadField61(v, currency);
                        StatementLines.Add(line);
                        break;
                    case "86": if (line != null) line.ReadField86(v); break;
                    case "62F": case "62M":
                        ClosingBalanceDate = SwiftText.Date(v.Substring(1, 6));
                        ClosingBalanceCurrencyCode = v.Substring(7, 3);
                        ClosingBalanceAmount = Balance(v);
                        line = null;
                        break;
                }
            }
        }

        /// <summary>"C110422EUR1234,56": mark, date, currency, amount.</summary>
        private static decimal Balance(string v)
        {
            decimal amount = SwiftText.Amount(v.Substring(10));
            return v[0] == 'D' ? -amount : amount;
        }
    }

    public class BACSwiftStatementOfHoldingsEntry
    {
        public string ISIN { get; set; }
        public string WKN { get; set; }
        public string IdentificationOfSecurities { get; set; }
        public string SecuritiesType { get; set; }
        public decimal SecuritiesQuantity { get; set; }
        public string PricePerUnitCurrencyCode { get; set; }
        public decimal PricePerUnitAmount { get; set; }
        public DateTime DateOfPrice { get; set; }
        public string ValueCurrencyCode { get; set; }
        public decimal ValueAmount { get; set; }
    }

    public class BACSwiftStatementOfHoldings : IBACSwiftData
    {
        public string PageNumber { get; set; }
        public string SafekeepingAccount { get; set; }
        public string FinalValueCurrencyCode { get; set; }
        public decimal FinalValueAmount { get; set; }
        public List<BACSwiftStatementOfHoldingsEntry> StatementOfHoldingsEntries { get; } = new List<BACSwiftStatementOfHoldingsEntry>();

        /// <summary>Reads an MT535: GENL block (page, safekeeping account), one FIN block per security, HOLP total value.</summary>
        public void ReadFromString(string sData)
        {
            BACSwiftStatementOfHoldingsEntry entry = null;
            int fia = 0;
            foreach (KeyValuePair<string, string> field in SwiftText.Fields(sData))
            {
                string v = field.Value;
                switch (field.Key)
                {
                    case "16R":
                        if (v == "FIN") { entry = new BACSwiftStatementOfHoldingsEntry(); StatementOfHoldingsEntries.Add(entry); }
                        else if (v == "FIA") fia++;
                        break;
                    case "16S":
                        if (v == "FIN") entry = null;
                        else if (v == "FIA") fia--;
                        break;
                    case "28E": if (PageNumber == null) PageNumber = v.Split('/')[0]; break;
                    case "97A": if (v.StartsWith(":SAFE//")) SafekeepingAccount = v.Substring(7); break;
                    case "35B":
                        if (entry == null) break;
                        string[] lines = v.Split('\n');
                        string first = lines[0];
                        int rest = 1;
                        if (first.StartsWith("ISIN "))
                        {
                            string[] ids = first.Substring(5).Split('/');
                            entry.ISIN = ids[0].Trim();
                            if (ids.Length > 2 && ids[2].Length > 0) entry.WKN = ids[2];
                        }
                        else if (first.StartsWith("/DE/")) entry.WKN = first.Substring(4);
                        else rest = 0;
                        entry.IdentificationOfSecurities = string.Join("\r\n", lines, rest, lines.Length - rest);
                        break;
                    case "90A": case "90B":
                        if (entry == null || fia > 0) break;
                        string[] price = v.Split(new[] { "//" }, StringSplitOptions.None)[1].Split('/');
                        string p = price[price.Length - 1];
                        if (price[0] == "PRCT") { entry.PricePerUnitCurrencyCode = "%"; entry.PricePerUnitAmount = SwiftText.Amount(p); }
                        else { entry.PricePerUnitCurrencyCode = p.Substring(0, 3); entry.PricePerUnitAmount = SwiftText.Amount(p.Substring(3)); }
                        break;
                    case "98A": case "98C":
                        if (entry != null && fia == 0 && v.StartsWith(":PRIC//")) entry.DateOfPrice = SwiftText.Date(v.Substring(7));
                        break;
                    case "93B":
                        if (entry == null || fia > 0 || !v.StartsWith(":AGGR//")) break;
                        string[] qty = v.Substring(7).Split('/');
                        entry.SecuritiesType = qty[0];
                        entry.SecuritiesQuantity = SwiftText.Amount(qty[qty.Length - 1].TrimStart('N'));
                        break;
                    case "19A":
                        string[] val = v.Split(new[] { "//" }, StringSplitOptions.None);
                        string amount = val[1].TrimStart('N');
                        if (val[0] == ":HOLD" && entry != null) { entry.ValueCurrencyCode = amount.Substring(0, 3); entry.ValueAmount = SwiftText.Amount(amount.Substring(3)); }
                        else if (val[0] == ":HOLP" && entry == null) { FinalValueCurrencyCode = amount.Substring(0, 3); FinalValueAmount = SwiftText.Amount(amount.Substring(3)); }
                        break;
                }
            }
        }
    }
}
