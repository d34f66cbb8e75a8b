using System;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;
using BankingApplicationComponents;

namespace HBCINet
{
  public class BAC
  {
    private static BACBankingClass m_oBanking = new BACBankingClass();
    private static BACDialog m_oDialog = null;
    private static BACMonitor m_oMonitor = new BACMonitorClass();
    private static BACContact m_oContact = null;
    private static BACAccount m_aAccount = null;
    public static int HBCIVersion = 0;
    public static int LastSelectedContact = -1;
    private static BACSyntax m_Syntax = new BACSyntaxClass();
    public static BACDialogLanguages Language = default(BACDialogLanguages);
    public static bool m_fOnline = false;
    private static bool m_fDialogHasBeenAborted = false;

    public BAC()
    {
    }

    /// <summary>
    /// Empty while no account is selected.
    /// </summary>
    public static string CustomerID
    {
      get
      {
        if (m_aAccount == null)
        {
          return "";
        }
        return ((IBACAccount1)m_aAccount).CustomerID;
      }
    }

    public static BACAccount Account
    {
      get { return m_aAccount; }
    }

    /// <summary>
    /// Replaces the selected account. This uses the contact's account collection index, and an
    /// invalid index throws in the collection.
    /// </summary>
    public static void SelectAccount(BACContact oContact, int iIndex)
    {
      m_aAccount = ((IBACAccounts)((IBACContact3)oContact).Accounts)[iIndex] as BACAccount;
    }

    public static BACBanking Banking
    {
      get { return m_oBanking; }
    }

    public static BACDialog Dialog
    {
      get { return m_oDialog; }
    }

    public static BACMonitor Monitor
    {
      get { return m_oMonitor; }
    }

    public static BACContact Contact
    {
      get { return m_oContact; }
      set { m_oContact = value; }
    }

    /// <summary>
    /// Opens a dialog for the contact, with the component asking for the PIN, and follows its
    /// state changes in Dialog_OnStateChange. The dialog stays null when none is opened.
    /// </summary>
    public static void NewDialogUI(BACContact oContact)
    {
      try
      {
        m_oDialog = ((IBACContact3)oContact).NewDialogUI();
        if (m_oDialog != null)
        {
          m_oDialog.OnStateChange += Dialog_OnStateChange;
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_NewDialogUI", ex);
        throw;
      }
    }

    public static bool DialogHasBeenAborted
    {
      get { return m_fDialogHasBeenAborted; }
    }

    public static bool Online
    {
      get { return m_fOnline; }
    }

    /// <summary>
    /// Walks the segment versions from 2 upward. For HIKAZ and HIWPD, the booked-turnover and
    /// depot-statement elements get the DataDesign.BACDataObject class, and each segment is
    /// re-added to the syntax. The loop stops at the first version where either segment is not
    /// found. This means HIKAZ can be patched for a version whose HIWPD is missing.
    /// </summary>
    public static void Init()
    {
      try
      {
        for (int version = 2; version < 99; version++)
        {
          BACSyntaxSegment syntaxSegment = ((IBACSyntax2)m_Syntax).FindSegment("HIKAZ", version);
          if (syntaxSegment == null)
          {
            break;
          }
          ((IBACSyntaxElement)((IBACSyntaxElements)((IBACSyntaxSegment)syntaxSegment).SyntaxElements).FindElementByName("UmsaetzeGebucht")).ObjectClass = "DataDesign.BACDataObject";
          ((IBACSyntax2)m_Syntax).Add(syntaxSegment);

          syntaxSegment = ((IBACSyntax2)m_Syntax).FindSegment("HIWPD", version);
          if (syntaxSegment == null)
          {
            break;
          }
          ((IBACSyntaxElement)((IBACSyntaxElements)((IBACSyntaxSegment)syntaxSegment).SyntaxElements).FindElementByName("Depotaufstellung")).ObjectClass = "DataDesign.BACDataObject";
          ((IBACSyntax2)m_Syntax).Add(syntaxSegment);
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_Init", ex);
        throw;
      }
    }

    /// <summary>
    /// Drops only the reference. The COM object is not released, and the flags are not reset.
    /// </summary>
    public static void AbortDialog()
    {
      m_oDialog = null;
    }

    /// <summary>
    /// Releases the contact and then the dialog (COM objects are released, others only dropped).
    /// Both must be non-null, or the release throws and the remaining reset is skipped. After a
    /// release, the state flags are cleared and a new banking object replaces the old one.
    /// </summary>
    public static void ReleaseDialog()
    {
      try
      {
        if (Marshal.IsComObject(m_oContact)) Marshal.ReleaseComObject(m_oContact);
        m_oContact = null;
        if (Marshal.IsComObject(m_oDialog)) Marshal.ReleaseComObject(m_oDialog);
        m_oDialog = null;
        m_fOnline = false;
        m_fDialogHasBeenAborted = false;
        m_oBanking = new BACBankingClass();
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_ReleaseDialog", ex);
        throw;
      }
    }

    public static BACBanking GetBanking()
    {
      try
      {
        m_oBanking = (BACBankingClass)Get_FinTS_Produktregistrierungsnummer();
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_BACBanking", ex);
        throw;
      }
      return m_oBanking;
    }

    /// <summary>
    /// Registers the product number as both the product name and the UI customisation option on a
    /// new banking object. That object is returned; GetBanking keeps it in m_oBanking.
    /// </summary>
    public static BACBanking Get_FinTS_Produktregistrierungsnummer()
    {
      BACBanking banking = new BACBankingClass();
      try
      {
        ((IBACBanking4)banking)["ProductName"] = FENROLOR.Konstanten.FinTS_Produktregistrierungsnummer();
        ((IBACBanking4)banking)["CustomizeUI"] = FENROLOR.Konstanten.FinTS_Produktregistrierungsnummer();
        FIMAN.FIMANLogging.WriteErrorLog("INFO", "DDBAC_Get_FinTS_Produktregistrierungsnummer", "FinTS-Produktregistrierung wurde übertragen");
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_Get_FinTS_Produktregistrierungsnummer", ex);
        throw;
      }
      return banking;
    }

    /// <summary>
    /// DateTime values use the current culture's short date. Anything else uses ToString, so a null
    /// argument throws.
    /// </summary>
    public static string FormatDate(object date)
    {
      try
      {
        if (date is DateTime)
        {
          DateTime dateValue = (DateTime)date;
          return dateValue.ToShortDateString();
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_FormatDate", ex);
        throw;
      }
      return date.ToString();
    }

    /// <summary>
    /// Accepts only a boxed decimal, and any other type throws. The result is formatted with group
    /// separators in the current culture, for example 1234.5 becomes "1,234.50" under en-US.
    /// </summary>
    public static string FormatAmount(object amount)
    {
      decimal amountValue;
      try
      {
        amountValue = (decimal)amount;
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_FormatAmount", ex);
        throw;
      }
      return amountValue.ToString("n", NumberFormatInfo.CurrentInfo);
    }

    /// <summary>
    /// Reads the HISPAS parameter from the contact's bank data. If the bank sends no HISPAS
    /// segment, true is assumed. Requires a non-null contact.
    /// </summary>
    public static bool IsNationaleKontoverbindungErlaubt()
    {
      try
      {
        foreach (BACSegment segment in (IBACSegments)((IBACBankData)((IBACContact3)m_oContact).BankData).Segments)
        {
          if (((IBACSegment2)segment).Type == "HISPAS")
          {
            return (bool)((IBACSegment2)segment)["Parameter1", "NationaleKontoverbindungErlaubt1"];
          }
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_IsNationaleKontoverbindungErlaubt", ex);
        throw;
      }
      return true;
    }

    /// <summary>
    /// For SEPA orders, IBAN and BIC are always set. The national account fields are added only
    /// where the bank allows them.
    /// </summary>
    public static void SetSepaAuftraggeberKontoverbindung(BACSegment oSegment)
    {
      try
      {
        IBACAccount1 account = (IBACAccount1)m_aAccount;
        if (IsNationaleKontoverbindungErlaubt())
        {
          ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "Kontonummer1"] = account.AccountNumber;
          ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "Unterkontomerkmal1"] = account.SubAccountNumber;
          ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "Laenderkennzeichen1"] = account.CountryCode;
          ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "Kreditinstitutcode1"] = account.BankCode;
        }
        ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "IBAN1"] = account.IBAN;
        ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "BIC1"] = account.BIC;
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_SetSepaAuftraggeberKontoverbindung", ex);
        throw;
      }
    }

    /// <summary>
    /// For non-SEPA orders, the national account fields are always set. IBAN and BIC are added only
    /// for SEPA-capable accounts.
    /// </summary>
    public static void SetAuftraggeberKontoverbindung(BACSegment oSegment)
    {
      try
      {
        IBACAccount1 account = (IBACAccount1)m_aAccount;
        ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "Kontonummer1"] = account.AccountNumber;
        ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "Unterkontomerkmal1"] = account.SubAccountNumber;
        ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "Laenderkennzeichen1"] = account.CountryCode;
        ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "Kreditinstitutcode1"] = account.BankCode;
        if (account.IsSepa())
        {
          ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "IBAN1"] = account.IBAN;
          ((IBACSegment2)oSegment)["AuftraggeberKontoverbindung1", "BIC1"] = account.BIC;
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_SetAuftraggeberKontoverbindung", ex);
        throw;
      }
    }

    /// <summary>
    /// Asks the selected account for the best segment version the bank offers, then creates an
    /// empty segment of that type and version. The German exception signals that the bank does not
    /// support the order type. Requires a selected account.
    /// </summary>
    public static BACSegment CreateTransactionSegment(string sSegmentType)
    {
      BACSegment segment = null;
      try
      {
        segment = ((IBACAccount1)m_aAccount).FindOptimalBPDSegment(sSegmentType, 0) as BACSegment;
        if (segment == null)
        {
          throw new Exception("Dieser Geschäftsvorfall wird vom HBCI Banksystem nicht unterstützt.");
        }
        int version = ((IBACSegment2)segment).Version;
        segment = ((IBACBanking4)Banking).NewSegment(sSegmentType, version) as BACSegment;
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_CreateTransactionSegment", ex);
        throw;
      }
      return segment;
    }

    /// <summary>
    /// Builds the user-facing report for a sent message. The status comes only from the codes
    /// parsed out of the acknowledgements, because FormatResultDisplayString resets the code to 0
    /// before it parses. Codes below 9000 yield RueckgabeStatus true. Codes of 9000 and above yield
    /// false, with an extra German hint for some known codes.
    /// </summary>
    public static Helper.Report ReportResult(BACMessage oMsg, BACSegment oSegment)
    {
      string cursor = "";
      Helper.Report report = new Helper.Report();
      try
      {
        int resultCode = ((IBACDialog1)Dialog).HBCIResultCode;
        string resultText = ((IBACDialog1)Dialog).HBCIResult;
        // Overwrites both the dialog's code and its text. When oSegment is given, the code is
        // collapsed to 10, 3060 or 9050.
        resultText = FormatResultDisplayString(oMsg, ref cursor, ref resultCode, oSegment);
        if (resultCode < 3000)
        {
          report.RueckgabeStatus = true;
        }
        else if (resultCode < 9000)
        {
          report.RueckgabeStatus = true;
        }
        else
        {
          if (resultCode == 9910)
          {
            resultText += " Sie haben diesen Auftrag in den letzten 10 Tagen bereits einmal eingericht! ";
          }
          if (resultCode == 9930)
          {
            resultText += " PIN/TAN-Verfahren widerspricht dem Legitimationsvertrag! ";
          }
          if (resultCode == 9931)
          {
            resultText += " Online-Zugang gesperrt, Entsperren nur durch Kreditinstitut! ";
          }
          if (resultCode == 9931)
          {
            resultText += " SB-Zugang gesperrt, Entsperren nur durch Kreditinstitut! ";
          }
          if (resultCode == 9931)
          {
            resultText += " Konto gesperrt, Entsperren nur durch Kreditinstitut! ";
          }
          if (resultCode == 9931)
          {
            resultText += " PIN gesperrt, Entsperren nur durch Kreditinstitut! ";
          }
          if (resultCode == 9941)
          {
            resultText += " TAN ungültig! ";
          }
          if (resultCode == 9942)
          {
            resultText += " PIN ungültig! ";
          }
          if (resultCode == 9942)
          {
            resultText += " neue PIN ungültig! ";
          }
          report.RueckgabeStatus = false;
        }
        // The remaining-signature count is appended only when there is already some text to attach
        // it to. This needs a non-null contact.
        if (resultText.Length > 0)
        {
          string remainingSignatures = ((IBACContact3)m_oContact)["RemainingSignatures"];
          if (remainingSignatures != null && remainingSignatures.Length > 0)
          {
            resultText = string.Concat(resultText, "\r\n\r\nNoch verfügbare Signaturen mit diesem Medium: ", remainingSignatures);
          }
        }
        report.RueckgabeText = resultText;
        report.Aufsetzpunkt = cursor;
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_ReportResult", ex);
        throw;
      }
      return report;
    }

    public static Helper.Report ReportResult(BACMessage oMsg)
    {
      return ReportResult(oMsg, null);
    }

    /// <summary>
    /// When an order segment is given, the first transaction that carries an OrderSegment is
    /// evaluated. If there is none, the result is 9000 with a fixed text. A transaction
    /// acknowledgement is collapsed to one of three codes: any code of 9000 or more gives 9050, any
    /// code of 3000 or more gives 3060, and anything else gives 10. For example, a highest code of
    /// 3010 becomes 3060.
    /// </summary>
    private static string FormatResultDisplayString(BACMessage oMsg, ref string sCursor, ref int iStatusCode, BACSegment oSegment)
    {
      string result;
      try
      {
        sCursor = "";
        iStatusCode = 0;
        if (oSegment == null)
        {
          return ResultTextsFromMessage(oMsg, ref iStatusCode);
        }
        BACTransaction transaction = null;
        foreach (BACTransaction candidate in (IBACTransactions)((IBACMessage2)oMsg).Transactions)
        {
          if (((IBACTransaction)candidate).OrderSegment != null)
          {
            transaction = candidate;
            break;
          }
        }
        if (transaction == null)
        {
          iStatusCode = 9000;
          return "Transaktionssegment nicht vorhanden";
        }
        bool hasResponse = ((IBACSegments)((IBACTransaction)transaction).ResponseSegments).Count > 0;
        if (((IBACTransaction)transaction).Acknowledgement != null)
        {
          // When the bank sent response data, only warnings and errors (threshold 3000) are
          // listed, and the cursor is passed back. Without response data, every code down to 0 is
          // listed, and the cursor is discarded in a local variable.
          if (hasResponse)
          {
            result = ResultTextsFromHIRMX(((IBACTransaction)transaction).Acknowledgement as BACSegment, 3000, ref sCursor, ref iStatusCode);
          }
          else
          {
            string ignoredCursor = "";
            result = ResultTextsFromHIRMX(((IBACTransaction)transaction).Acknowledgement as BACSegment, 0, ref ignoredCursor, ref iStatusCode);
          }
          if (iStatusCode >= 9000)
          {
            iStatusCode = 9050;
          }
          else if (iStatusCode >= 3000)
          {
            iStatusCode = 3060;
          }
          else
          {
            iStatusCode = 10;
          }
        }
        else
        {
          result = ResultTextsFromMessage(oMsg, ref iStatusCode);
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_FormatResultDisplayString", ex);
        throw;
      }
      return result;
    }

    private static string ResultTextsFromMessage(BACMessage oMsg, ref int iStatusCode)
    {
      return ResultTextsFromMessage(oMsg, ref iStatusCode, 9000);
    }

    /// <summary>
    /// Collects texts in a fixed order: the message acknowledgement, then the signature
    /// acknowledgements, then the transaction acknowledgements, then the orphan HIRMG, HIRMS and
    /// HIKIM segments. Only the message acknowledgement sets iStatusCode. The other sources write
    /// into otherStatusCode, so they add text without changing the status.
    /// </summary>
    private static string ResultTextsFromMessage(BACMessage oMsg, ref int iStatusCode, int iThreshold)
    {
      string result;
      try
      {
        string cursor = "";
        int otherStatusCode = 0;
        // A null message yields empty text and leaves iStatusCode untouched.
        if (oMsg == null)
        {
          return "";
        }
        if (((IBACMessage2)oMsg).Acknowledgement != null)
        {
          result = ResultTextsFromHIRMX(((IBACMessage2)oMsg).Acknowledgement as BACSegment, iThreshold, ref cursor, ref iStatusCode);
        }
        else
        {
          result = "Keine Rückmeldung vom Kreditinstitut!";
          // A missing acknowledgement counts as at least 9000, and a higher code that is already
          // set is kept.
          if (iStatusCode < 9000)
          {
            iStatusCode = 9000;
          }
        }
        // A message with no code at or above the threshold still reports 10, never 0.
        if (iStatusCode == 0)
        {
          iStatusCode = 10;
        }
        string text;
        foreach (BACSignature signature in (IBACSignatures)((IBACMessage2)oMsg).Signatures)
        {
          if (((IBACSignature)signature).SignatureHeaderAcknowledgement != null)
          {
            text = ResultTextsFromHIRMX(((IBACSignature)signature).SignatureHeaderAcknowledgement as BACSegment, iThreshold, ref cursor, ref otherStatusCode);
            result = AppendResultText(result, text);
          }
          if (((IBACSignature)signature).SignatureValueAcknowledgement != null)
          {
            text = ResultTextsFromHIRMX(((IBACSignature)signature).SignatureValueAcknowledgement as BACSegment, iThreshold, ref cursor, ref otherStatusCode);
            result = AppendResultText(result, text);
          }
        }
        foreach (BACTransaction transaction in (IBACTransactions)((IBACMessage2)oMsg).Transactions)
        {
          if (((IBACTransaction)transaction).Acknowledgement != null)
          {
            text = ResultTextsFromHIRMX(((IBACTransaction)transaction).Acknowledgement as BACSegment, iThreshold, ref cursor, ref otherStatusCode);
            result = AppendResultText(result, text);
          }
        }
        foreach (BACSegment segment in (IBACSegments)((IBACMessage2)oMsg).OrphanResponseSegments)
        {
          if (((IBACSegment2)segment).Type == "HIRMG")
          {
            text = ResultTextsFromHIRMG(segment, iThreshold, ref cursor, ref otherStatusCode);
            result = AppendResultText(result, text);
          }
          if (((IBACSegment2)segment).Type == "HIRMS")
          {
            text = ResultTextsFromHIRMX(segment, iThreshold, ref cursor, ref otherStatusCode);
            result = AppendResultText(result, text);
          }
          if (((IBACSegment2)segment).Type == "HIKIM")
          {
            text = ResultTextsFromHIKIM(segment);
            result = AppendResultText(result, text);
          }
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_ResultTextsFromMessage", ex);
        throw;
      }
      return result;
    }

    /// <summary>
    /// Extracts the subject and the free-text note from the XML and strips the tags. A line break
    /// follows every comma and every period in the note, so a long note wraps for display.
    /// </summary>
    private static string ResultTextsFromHIKIM(BACSegment oHIKIM)
    {
      string xml = ((IBACSegment2)oHIKIM).GetXML();
      string subject = FIMAN.Helper.TagReduzieren(xml, "<Betreff", "</Betreff>");
      subject = Regex.Replace(subject, "<.*?>", string.Empty);
      string message = FIMAN.Helper.TagReduzieren(xml, "<Freitextmeldung", "</Freitextmeldung>");
      message = Regex.Replace(message, "<.*?>", string.Empty).Replace(",", "," + Environment.NewLine).Replace(".", "." + Environment.NewLine);
      return subject + Environment.NewLine + message;
    }

    private static string ResultTextsFromHIRMG(BACSegment oHIRMG, int iThreshold, ref string sCursor, ref int iStatusCode)
    {
      string result = "";
      try
      {
        string text = "";
        sCursor = "";
        // Return values start at data element 2 and stop at the first missing code. There are at
        // most 98 entries.
        for (int index = 2; index < 100; index++)
        {
          object codeValue = ((IBACSegment2)oHIRMG)[index, 1];
          if (codeValue == null)
          {
            break;
          }
          int code = Convert.ToInt32(codeValue);
          // A code of 3040 on a segment that refers to a request (RefSeqNo other than 0) is taken
          // only for the cursor from element 4. It is not listed as text.
          if (((IBACSegment2)oHIRMG).Type == "HIRMG" && ((IBACSegment2)oHIRMG).RefSeqNo != 0 && code == 3040 && ((IBACSegment2)oHIRMG)[index, 4] != null)
          {
            sCursor = ((IBACSegment2)oHIRMG)[index, 4] as string;
          }
          else if (code >= iThreshold && code != 3060 && code != 9050)
          {
            text = ((IBACSegment2)oHIRMG)[index, 3] as string;
            // Up to 10 parameters from elements 4 to 13 are appended with commas, stopping at the
            // first empty one. For example, "Fehler" with parameters "A" and "B" gives
            // "Fehler,A,B".
            for (int parameter = 0; parameter < 10; parameter++)
            {
              string parameterText = ((IBACSegment2)oHIRMG)[index, 4 + parameter] as string;
              if (parameterText == null || parameterText.Length <= 0)
              {
                break;
              }
              text += ",";
              text += parameterText;
            }
            result = AppendResultText(result, FormatResultText(text, code));
            // iStatusCode keeps the highest code seen, including any value it held on entry.
            if (code > iStatusCode)
            {
              iStatusCode = code;
            }
          }
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_ResultTextsFromHIRMG", ex);
        throw;
      }
      return result;
    }

    /// <summary>
    /// Same parsing as ResultTextsFromHIRMG, except that the cursor rule applies to HIRMS segments.
    /// </summary>
    private static string ResultTextsFromHIRMX(BACSegment oHIRMX, int iThreshold, ref string sCursor, ref int iStatusCode)
    {
      string result = "";
      try
      {
        string text = "";
        sCursor = "";
        for (int index = 2; index < 100; index++)
        {
          object codeValue = ((IBACSegment2)oHIRMX)[index, 1];
          if (codeValue == null)
          {
            break;
          }
          int code = Convert.ToInt32(codeValue);
          if (((IBACSegment2)oHIRMX).Type == "HIRMS" && ((IBACSegment2)oHIRMX).RefSeqNo != 0 && code == 3040 && ((IBACSegment2)oHIRMX)[index, 4] != null)
          {
            sCursor = ((IBACSegment2)oHIRMX)[index, 4] as string;
          }
          else if (code >= iThreshold && code != 3060 && code != 9050)
          {
            text = ((IBACSegment2)oHIRMX)[index, 3] as string;
            for (int parameter = 0; parameter < 10; parameter++)
            {
              string parameterText = ((IBACSegment2)oHIRMX)[index, 4 + parameter] as string;
              if (parameterText == null || parameterText.Length <= 0)
              {
                break;
              }
              text += ",";
              text += parameterText;
            }
            result = AppendResultText(result, FormatResultText(text, code));
            if (code > iStatusCode)
            {
              iStatusCode = code;
            }
          }
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_ResultTextsFromHIRMX", ex);
        throw;
      }
      return result;
    }

    /// <summary>
    /// Joins texts with a line break and skips empty additions. sResultText must not be null.
    /// </summary>
    private static string AppendResultText(string sText, string sResultText)
    {
      try
      {
        if (sResultText.Length > 0)
        {
          if (sText.Length > 0)
          {
            sText = sText + Environment.NewLine + sResultText;
          }
          else
          {
            sText = sResultText;
          }
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_AppendResultText", ex);
        throw;
      }
      return sText;
    }

    private static string FormatResultText(string sResultText, int iResultCode)
    {
      try
      {
        // Pads the code to four digits. For example, ("OK", 10) becomes "OK (0010)".
        return sResultText + " (" + iResultCode.ToString("0000") + ")";
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_FormatResultText", ex);
        throw;
      }
    }

    /// <summary>
    /// Only states 32, 4 and 1 change the flags. State 32 marks the dialog aborted, state 4 sets
    /// Online, and state 1 clears it. Any other state leaves both flags unchanged.
    /// </summary>
    public static void Dialog_OnStateChange(int nNewState)
    {
      try
      {
        if (nNewState == 32)
        {
          m_fDialogHasBeenAborted = true;
        }
        if (nNewState == 4)
        {
          m_fOnline = true;
        }
        if (nNewState == 1)
        {
          m_fOnline = false;
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_Dialog_OnStateChange", ex);
        throw;
      }
    }

    /// <summary>
    /// Returns the first bank-parameter segment of the given type, or null if there is none.
    /// Requires a contact.
    /// </summary>
    public static BACSegment GetBPDSegment(string sType)
    {
      try
      {
        foreach (BACSegment segment in (IBACSegments)((IBACBankData)((IBACContact3)Contact).BankData).Segments)
        {
          if (((IBACSegment2)segment).Type == sType)
          {
            return segment;
          }
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_GetBPDSegment", ex);
        throw;
      }
      return null;
    }

    /// <summary>
    /// Checks a comma-separated list of segment types and returns true as soon as one of them is
    /// offered for the selected account. For example, "A,B" is checked as "A" and then "B". An
    /// empty list, an offline state or no selected account returns false. Empty entries between
    /// commas are looked up as they are.
    /// </summary>
    public static bool IsGVSupported(string sSegments)
    {
      try
      {
        if (!m_fOnline)
        {
          return false;
        }
        if (m_aAccount == null)
        {
          return false;
        }
        while (sSegments.Length > 0)
        {
          int separator = sSegments.IndexOf(",");
          string segmentType;
          if (separator == -1)
          {
            segmentType = sSegments;
            sSegments = "";
          }
          else
          {
            segmentType = sSegments.Substring(0, separator);
            sSegments = sSegments.Substring(separator + 1);
          }
          if (((IBACAccount1)m_aAccount).FindOptimalBPDSegment(segmentType, 0) != null)
          {
            return true;
          }
        }
      }
      catch (Exception ex)
      {
        FIMAN.FIMANLogging.WriteErrorLog("ERROR", "DDBAC_IsGVSupported", ex);
        throw;
      }
      return false;
    }
  }
}
