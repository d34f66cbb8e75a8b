using System;
using System.Net.Mail;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Mail settings are held in static fields shared by the whole process, so Mail_checken
    /// overwrites them for every caller.
    /// </summary>
    public class FIMANMail
    {

        #region eMail Parameter

        /// <summary>1= Outlook 2= WebMail 3= SMTP (Falls E-Mail SMTP verwendet wird) </summary>
        public static int GInt_eMail_Dienst = 0;

        /// <summary>
        /// When true, Mail_checken resets the service to 0 on the first call, so a saved choice
        /// isn't used directly.
        /// </summary>
        public static bool GBoo_eMail_Dienst_abfragen = true;

        /// <summary>E-Mail Absender</summary>
        public static string GStr_eMail_Absender;

        /// <summary>E-Mail Kennwort für Absender Zugriff</summary>
        public static string GStr_eMail_AbsenderKennwort;

        /// <summary>eMail Empfänger</summary>
        public static string GStr_eMail_Empfaenger;

        /// <summary>SMTP Server Adresse</summary>
        public static string GStr_eMail_SMTP;

        /// <summary>eMail Betreff</summary>
        public static string GStr_eMail_Betreff;

        /// <summary>eMail Nachricht</summary>
        public static string GStr_eMail_Nachricht;

        /// <summary>Titel der eMail Nachricht</summary>
        public static string GStr_eMail_Titel;

        /// <summary>SMTP Server Port</summary>
        public static string GStr_eMail_SMTP_Port;

        /// <summary>SSL Verbindung</summary>
        public static bool GBoo_eMail_SMTP_SSL;


        #endregion EMail Parameter

        /// <summary>Speichert die eMail Parameter in der INI Registry </summary>
        public static void Parameter_eMail_speichern(NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LMandant = FIMANMandant.GMandant;

                // All values are written to the per-user local profile under the section "eMail";
                // Parameter_eMail_laden must use the same section and key names.
                FIMANHelper.INI.Write("eMail", "eMail_Dienst", FIMANMail.GInt_eMail_Dienst, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANHelper.INI.Write("eMail", "eMail_Dienst_abfragen", FIMANMail.GBoo_eMail_Dienst_abfragen, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);

                FIMANHelper.INI.Write("eMail", "eMail_Absender", FIMANMail.GStr_eMail_Absender, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                // The sender password is stored under its own key, next to the other mail
                // settings.
                FIMANHelper.INI.Write("eMail", "eMail_AbsenderKennwort", FIMANMail.GStr_eMail_AbsenderKennwort, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANHelper.INI.Write("eMail", "eMail_SMTP", FIMANMail.GStr_eMail_SMTP, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANHelper.INI.Write("eMail", "eMail_SMTP_Port", FIMANMail.GStr_eMail_SMTP_Port, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANHelper.INI.Write("eMail", "eMail_SMTP_SSL", FIMANMail.GBoo_eMail_SMTP_SSL, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);

            }
            catch (Exception ex)
            {
                // Errors are shown through FIMANFehler.Anzeige and not rethrown, so a failed save
                // leaves the caller unaware of it.
                FIMAN.FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANMail:Parameter_eMail_speichern", ex, ex.Message, true, true, false);
            }
        }

        /// <summary>Lädt die eMail Parameter aus der INI Registry </summary>
        public static void Parameter_eMail_laden(NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LMandant = FIMANMandant.GMandant;

                // The defaults apply when a key is missing: service 0, query on, SSL on, empty
                // strings for the rest.
                FIMANMail.GInt_eMail_Dienst = FIMANHelper.INI.Read("eMail", "eMail_Dienst", 0, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANMail.GBoo_eMail_Dienst_abfragen = FIMANHelper.INI.Read("eMail", "eMail_Dienst_abfragen", true, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANMail.GStr_eMail_Absender = FIMANHelper.INI.Read("eMail", "eMail_Absender", "", FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANMail.GStr_eMail_AbsenderKennwort = FIMANHelper.INI.Read("eMail", "eMail_AbsenderKennwort", "", FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANMail.GStr_eMail_SMTP = FIMANHelper.INI.Read("eMail", "eMail_SMTP", "", FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANMail.GStr_eMail_SMTP_Port = FIMANHelper.INI.Read("eMail", "eMail_SMTP_Port", "", FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);
                FIMANMail.GBoo_eMail_SMTP_SSL = FIMANHelper.INI.Read("eMail", "eMail_SMTP_SSL", true, FIMANHelper.INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LMandant);

            }
            catch (Exception ex)
            {
                FIMAN.FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANMail:Parameter_eMail_laden", ex, ex.Message, true, true, false);
            }
        }


        /// <summary>Prüft welche eMail Versandsart erlaubt ist </summary>
        public static void Mail_checken(string LStr_Nachricht_Titel, string LStr_SMTP, string LStr_SMTP_Port, bool LBoo_SMTP_SSL,
                                        string LStr_EMail_Absender, string LStr_AbsenderKennwort,
                                        string LStr_Empfaenger, string LStr_Betreff, string LStr_Nachricht, bool LBoo_Zweitaufruf = false)
        {
            // On a second call the service chosen earlier is kept, so a selection made between
            // calls isn't reset.
            if (!LBoo_Zweitaufruf)
            {
                // Dienst automatisch erkennen
                if (FIMANMail.GBoo_eMail_Dienst_abfragen) FIMANMail.GInt_eMail_Dienst = 0;

                // SMTP can't be used without a server name, so the service falls back to
                // automatic.
                if ((FIMANMail.GInt_eMail_Dienst == 3) && (LStr_SMTP == "")) FIMANMail.GInt_eMail_Dienst = 0;
            }

            FIMANMail.GStr_eMail_Absender = LStr_EMail_Absender;
            FIMANMail.GStr_eMail_AbsenderKennwort = LStr_AbsenderKennwort;
            FIMANMail.GStr_eMail_Empfaenger = LStr_Empfaenger;
            FIMANMail.GStr_eMail_SMTP = LStr_SMTP;
            FIMANMail.GBoo_eMail_SMTP_SSL = LBoo_SMTP_SSL;
            FIMANMail.GStr_eMail_SMTP_Port = LStr_SMTP_Port;
            FIMANMail.GStr_eMail_Betreff = LStr_Betreff;
            FIMANMail.GStr_eMail_Nachricht = LStr_Nachricht;
            FIMANMail.GStr_eMail_Titel = LStr_Nachricht_Titel;


            // Services 0, 1 and 2 send nothing here; only 3 leads to a send.
            switch (FIMANMail.GInt_eMail_Dienst)
            {
                case 0: //autom.
                    break;
                case 1: //outlook
                    break;
                case 2: // webmail
                    break;
                case 3: //smtp
                    Mail_versenden_SMTP(LStr_EMail_Absender, LStr_AbsenderKennwort, LStr_SMTP, LStr_SMTP_Port, LBoo_SMTP_SSL, LStr_Nachricht_Titel, LStr_Empfaenger, LStr_Betreff, LStr_Nachricht);
                    break;
            }
        }

        /// <summary>Versendet eine eMail über den SMTP Server mit .NET</summary>
        public static void Mail_versenden_SMTP(string LStr_EMail_Absender, string LStr_MailKennwort, string LStr_SMTP, string LStr_SMTPPort, bool LBoo_SMTPSSL, string LStr_Nachricht_Titel, string LStr_Empfaenger, string LStr_Betreff, string LStr_Nachricht)
        {
            try
            {
                using (MailMessage email = new MailMessage(LStr_EMail_Absender, LStr_Empfaenger))
                {
                    email.Subject = LStr_Betreff;
                    email.Body = LStr_Nachricht;
                    email.Priority = MailPriority.Normal;

                    // Convert.ToInt32 gives 0 for a null port and throws on text that isn't a number;
                    // either failure lands in the catch below and resets the service.
                    int LInt_SMTP = System.Convert.ToInt32(LStr_SMTPPort);

                    using (SmtpClient MailClient = new SmtpClient(LStr_SMTP, LInt_SMTP))
                    {
                        MailClient.EnableSsl = LBoo_SMTPSSL;
                        // The sender address is also used as the SMTP login name.
                        MailClient.Credentials = new System.Net.NetworkCredential(LStr_EMail_Absender, LStr_MailKennwort);
                        MailClient.Send(email);
                    }
                }
            }
            catch (Exception ex)
            {
                // After a failure the service goes back to automatic, so the next Mail_checken
                // call doesn't send through SMTP again.
                FIMANMail.GInt_eMail_Dienst = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANMail:Mail_versenden_SMTP", ex);
                throw;
            }
        }

    }
}
