using System;
using System.IO;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace FIMAN
{
    /// <summary>
    /// The program's helper routines: conversions, paths, the currency factor, number formats and
    /// the status line. It builds on Help, so LaengePruefung, CInt and ConvertToBoolean are shared.
    /// </summary>
    public class Helper : Help
    {
        /// <summary>A setting: its text and its number.</summary>
        public struct StringInt
        {
            public string Text;
            public int Zahl;

            public StringInt(string LStr_Text, int LInt_Zahl)
            {
                Text = LStr_Text;
                Zahl = LInt_Zahl;
            }
        }

        public static string Trim(string LStr_Text)
        {
            return Strings.Trim(LStr_Text);
        }

        public static string LeftS(string LStr_Text, int LInt_Laenge)
        {
            return Strings.Left(LStr_Text, LInt_Laenge);
        }

        public static string RightS(string LStr_Text, int LInt_Laenge)
        {
            return Strings.Right(LStr_Text, LInt_Laenge);
        }

        /// <summary>Nothing becomes "", so the value can be stored.</summary>
        public static string Wert_auf_Null_pruefen(string LStr_Wert)
        {
            return LStr_Wert ?? "";
        }

        public static string ConvertToString(object LObj_Wert)
        {
            return Convert.ToString(LObj_Wert) ?? "";
        }

        /// <summary>0 for empty or non-numeric text. Parsing follows the current culture.</summary>
        public static double ConvertToDouble(string LStr_Text)
        {
            if (!Information.IsNumeric(LStr_Text)) return 0;
            return Convert.ToDouble(LStr_Text);
        }

        public static double ConvertToDouble(decimal LDec_Wert)
        {
            return (double)LDec_Wert;
        }

        /// <summary>
        /// 0 for non-numeric text. Whole numbers go through TryParse, other numbers through Val,
        /// which stops at the first character it cannot read.
        /// </summary>
        public static int ConvertToInteger(string LStr_Text)
        {
            if (!Information.IsNumeric(LStr_Text)) return 0;
            int LInt_Wert;
            if (int.TryParse(LStr_Text, out LInt_Wert)) return LInt_Wert;
            return (int)Conversion.Val(LStr_Text);
        }

        public static int ConvertToInteger(object LObj_Wert)
        {
            if (LObj_Wert is Enum) return Convert.ToInt32(LObj_Wert);
            if (LObj_Wert is StringInt) return ((StringInt)LObj_Wert).Zahl;
            return ConvertToInteger(Convert.ToString(LObj_Wert));
        }

        /// <summary>Rounds to the nearest integer (ties to even); NaN or out of range gives 0.</summary>
        public static int ConvertToInteger(double LDou_Wert)
        {
            try
            {
                return Convert.ToInt32(LDou_Wert);
            }
            catch (Exception)
            {
                return 0;
            }
        }

        /// <summary>"0", empty and unreadable text give DateTime.MinValue. Current culture.</summary>
        public static DateTime ConvertToDate(string LStr_Text)
        {
            if (Trim(LStr_Text) == "0") return DateTime.MinValue;
            DateTime LDat_Datum;
            return DateTime.TryParse(LStr_Text, out LDat_Datum) ? LDat_Datum : DateTime.MinValue;
        }

        /// <summary>Currency codes are stored with 3 characters.</summary>
        public static string LaengePruefungWaehrung(string LStr_Waehrung)
        {
            return LaengePruefung(LStr_Waehrung, 3);
        }

        /// <summary>
        /// A number as text with LInt_Stellen decimals in the current culture; with
        /// LBoo_Tausender grouped in thousands, with LBoo_Waehrung followed by the standard currency
        /// (never with ohne_Währung, which shows the plain number).
        /// </summary>
        public static string Zahlformat(double LDou_Wert, ZAHLFORMAT_ART LEnu_Art = ZAHLFORMAT_ART.Standard, bool LBoo_Tausender = false, object LObj_Waehrung = null, int LInt_Stellen = 2)
        {
            // The currency is a flag (the standard currency) or, from the booking screens, the currency's own name.
            string LStr_Zahl = LDou_Wert.ToString((LBoo_Tausender ? "N" : "F") + LInt_Stellen);
            if (LEnu_Art == ZAHLFORMAT_ART.ohne_Währung) return LStr_Zahl;
            if (LObj_Waehrung is string LStr_Waehrung)
                return LStr_Waehrung.Length > 0 ? LStr_Zahl + " " + LStr_Waehrung : LStr_Zahl;
            return LObj_Waehrung is bool LBoo_Waehrung && LBoo_Waehrung ? LStr_Zahl + " " + Konstanten.Waehrung_Standard() : LStr_Zahl;
        }

        /// <summary>Limits the date of the last import to the last LInt_Tage days.</summary>
        public static DateTime DatumsPruefung(DateTime LDat_Datum, int LInt_Tage)
        {
            DateTime LDat_Grenze = DateTime.Today.AddDays(-LInt_Tage);
            return LDat_Datum < LDat_Grenze ? LDat_Grenze : LDat_Datum;
        }

        /// <summary>
        /// Reads the date of a price line: format 1 is "yyyyMMdd", 5 is "yyyy-MM-dd", the others "dd.MM.yyyy";
        /// other German date text is read as such, empty or unreadable text gives today.
        /// </summary>
        public static DateTime DatumsPruefung(int LInt_Format, string LStr_Datum)
        {
            string LStr_Format = LInt_Format == 1 ? "yyyyMMdd" : LInt_Format == 5 ? "yyyy-MM-dd" : "dd.MM.yyyy";
            var LCul_Deutsch = new System.Globalization.CultureInfo("de-DE");
            string LStr_Text = Trim(LStr_Datum);
            if (DateTime.TryParseExact(LStr_Text, LStr_Format, LCul_Deutsch, System.Globalization.DateTimeStyles.None, out DateTime LDat_Datum)) return LDat_Datum;
            return DateTime.TryParse(LStr_Text, LCul_Deutsch, System.Globalization.DateTimeStyles.None, out LDat_Datum) ? LDat_Datum : DateTime.Today;
        }

        /// <summary>The folder ends with the platform's separator; "" stays "".</summary>
        public static string QualifyPath(string LStr_Pfad)
        {
            if (string.IsNullOrEmpty(LStr_Pfad)) return "";
            char LChr_Ende = LStr_Pfad[LStr_Pfad.Length - 1];
            if (LChr_Ende == '\\' || LChr_Ende == '/') return LStr_Pfad;
            return LStr_Pfad + Path.DirectorySeparatorChar;
        }

        /// <summary>A part of a web address with '/' separators, no leading '/', and with LBoo_Ende a closing '/'.</summary>
        public static string QualifyWebPath(string LStr_Pfad, bool LBoo_Ende)
        {
            string LStr_Web = Trim(LStr_Pfad).Replace('\\', '/').TrimStart('/');
            if (LBoo_Ende && LStr_Web != "" && !LStr_Web.EndsWith("/")) LStr_Web += "/";
            return LStr_Web;
        }

        /// <summary>Removes every match of the pattern (for example "&lt;script.*?&gt;").</summary>
        public static string RemoteTags(string LStr_Text, string LStr_Muster)
        {
            return Regex.Replace(LStr_Text ?? "", LStr_Muster, "", RegexOptions.IgnoreCase);
        }

        /// <summary>
        /// Text of the element that starts with LStr_AnfangsTag (an opening tag that may carry
        /// attributes) and ends with LStr_EndTag; "" when it is missing.
        /// </summary>
        public static string TagReduzieren(string LStr_Text, string LStr_AnfangsTag, string LStr_EndTag)
        {
            int LInt_Anfang = (LStr_Text ?? "").IndexOf(LStr_AnfangsTag, StringComparison.Ordinal);
            if (LInt_Anfang < 0) return "";
            LInt_Anfang = LStr_Text.IndexOf('>', LInt_Anfang);
            if (LInt_Anfang < 0) return "";
            int LInt_Ende = LStr_Text.IndexOf(LStr_EndTag, LInt_Anfang, StringComparison.Ordinal);
            if (LInt_Ende < 0) return "";
            return LStr_Text.Substring(LInt_Anfang + 1, LInt_Ende - LInt_Anfang - 1);
        }

        /// <summary>
        /// Stores the column widths of a list in the client's settings table, under
        /// "Spaltenbreite_" and the table name, as one text of widths separated by ";".
        /// </summary>
        public static void SpaltenBreite_speichern_Tabelle(string LStr_Tabelle, ListView LvListe)
        {
            int[] LInt_Breiten = new int[LvListe.Columns.Count];
            for (int i = 0; i < LInt_Breiten.Length; i++) LInt_Breiten[i] = LvListe.Columns[i].Width;
            SpaltenBreiten_schreiben(LStr_Tabelle, LInt_Breiten);
        }

        public static void SpaltenBreite_speichern_Tabelle(string LStr_Tabelle, DataGridView DgvListe)
        {
            int[] LInt_Breiten = new int[DgvListe.Columns.Count];
            for (int i = 0; i < LInt_Breiten.Length; i++) LInt_Breiten[i] = DgvListe.Columns[i].Width;
            SpaltenBreiten_schreiben(LStr_Tabelle, LInt_Breiten);
        }

        /// <summary>Sets the stored column widths again; a column without a stored width keeps its own.</summary>
        public static void SpaltenBreite_laden_Tabelle(string LStr_Tabelle, ListView LvListe)
        {
            string[] LStr_Breiten = SpaltenBreiten_lesen(LStr_Tabelle);
            for (int i = 0; i < LvListe.Columns.Count && i < LStr_Breiten.Length; i++)
                if (int.TryParse(LStr_Breiten[i], out int LInt_Breite)) LvListe.Columns[i].Width = LInt_Breite;
        }

        public static void SpaltenBreite_laden_Tabelle(string LStr_Tabelle, DataGridView DgvListe)
        {
            string[] LStr_Breiten = SpaltenBreiten_lesen(LStr_Tabelle);
            for (int i = 0; i < DgvListe.Columns.Count && i < LStr_Breiten.Length; i++)
                if (int.TryParse(LStr_Breiten[i], out int LInt_Breite)) DgvListe.Columns[i].Width = LInt_Breite;
        }

        private static void SpaltenBreiten_schreiben(string LStr_Tabelle, int[] LInt_Breiten)
        {
            FIMANParameter.Set_Parameter_Mandant_DB("Spaltenbreite_" + LStr_Tabelle, "Spaltenbreiten " + LStr_Tabelle,
                string.Join(";", LInt_Breiten), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant);
        }

        private static string[] SpaltenBreiten_lesen(string LStr_Tabelle)
        {
            return FIMANParameter.Get_Parameter_Mandant_DB("Spaltenbreite_" + LStr_Tabelle, "", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant).Split(';');
        }

        /// <summary>True when a web service answered with content at all.</summary>
        public static bool DataInService(string LStr_Inhalt)
        {
            return !string.IsNullOrWhiteSpace(LStr_Inhalt);
        }

        /// <summary>Text of the web page at the address, read as UTF-8.</summary>
        public static string GetHTML(string LStr_Link)
        {
            using (System.Net.WebClient LWeb = new System.Net.WebClient())
            {
                LWeb.Encoding = System.Text.Encoding.UTF8;
                return LWeb.DownloadString(LStr_Link);
            }
        }

        /// <summary>Text of a price list page; the same read as GetHTML.</summary>
        public static string HttpGetNtvDe(string LStr_Link)
        {
            return GetHTML(LStr_Link);
        }

        /// <summary>Index of the selected row, -1 when none is selected.</summary>
        public static int Get_Zeile(ListView LvListe)
        {
            return LvListe.SelectedItems.Count > 0 ? LvListe.SelectedItems[0].Index : -1;
        }

        /// <summary>The record number kept in the Tag of the selected row, 0 when none.</summary>
        public static int Get_Tag(ListView LvListe)
        {
            return LvListe.SelectedItems.Count > 0 ? ConvertToInteger(LvListe.SelectedItems[0].Tag) : 0;
        }

        /// <summary>The record number of the selected ListBoxItem, 0 when none.</summary>
        public static int Get_Tag(ListBox LbListe)
        {
            return LbListe.SelectedItem is ObteNix.ListBoxItem LItem ? (int)LItem.ItemID : 0;
        }

        /// <summary>The record number of the selected ListBoxItem of a combo box, 0 when none.</summary>
        public static int Get_Tag(ComboBox CbListe)
        {
            return CbListe.SelectedItem is ObteNix.ListBoxItem LItem ? (int)LItem.ItemID : 0;
        }

        /// <summary>File chosen in an open dialog that starts in LStr_Pfad; "" when cancelled.</summary>
        public static string Get_Dateinamen(string LStr_Pfad)
        {
            using (OpenFileDialog DateiDialogBox = new OpenFileDialog())
            {
                DateiDialogBox.Title = "Datei auswählen ...";
                DateiDialogBox.InitialDirectory = LStr_Pfad;
                DateiDialogBox.Filter = "Alle Dateien|*.*";
                DateiDialogBox.Multiselect = false;
                return DateiDialogBox.ShowDialog() == DialogResult.OK ? DateiDialogBox.FileName : "";
            }
        }

        /// <summary>Writes the text into the file (replacing it); false when that fails.</summary>
        public static bool SaveText(string LStr_Dateiname, string LStr_Text)
        {
            try
            {
                File.WriteAllText(LStr_Dateiname, LStr_Text);
                return true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "SaveText", ex);
                return false;
            }
        }

        public static bool Pfad_Test(string LStr_Pfad, bool LBoo_Pfadfehler_Meldung, NotifyIcon NotifyIcon1)
        {
            try
            {
                return Directory.Exists(LStr_Pfad);
            }
            catch (Exception ex)
            {
                if (LBoo_Pfadfehler_Meldung)
                    FIMANFehler.Anzeige(NotifyIcon1, Konstanten.Programmname(), "ERROR", "Pfad_Test", ex, ex.Message, true, true);
                return false;
            }
        }

        /// <summary>True when the file is in the folder; else, with LBoo_Meldung, a message says so.</summary>
        public static bool Disk_Test(string LStr_Pfad, string LStr_Datei, bool LBoo_Meldung, NotifyIcon NotifyIcon1)
        {
            if (File.Exists(QualifyPath(LStr_Pfad) + LStr_Datei)) return true;
            if (LBoo_Meldung)
                Agenten_Speak(NotifyIcon1, "Datei", "Die Datei " + QualifyPath(LStr_Pfad) + LStr_Datei + " wurde nicht gefunden.", true, true);
            return false;
        }

        /// <summary>Disk_Test for a full file name: its folder and the file must exist.</summary>
        public static bool Disk_Test2(string LStr_Datei, bool LBoo_Meldung, NotifyIcon NotifyIcon1)
        {
            string LStr_Pfad = Path.GetDirectoryName(LStr_Datei) ?? "";
            return Pfad_Test(LStr_Pfad, LBoo_Meldung, NotifyIcon1) && Disk_Test(LStr_Pfad, Path.GetFileName(LStr_Datei), LBoo_Meldung, NotifyIcon1);
        }

        /// <summary>Makes the folder the path of the current client.</summary>
        public static void Pfade_Setzen(string LStr_Ordner, NotifyIcon NotifyIcon1)
        {
            FIMANMandant.GStr_Pfad = QualifyPath(LStr_Ordner);
            Info_Zeile(null, NotifyIcon1, "INFO", "Pfad " + FIMANMandant.GStr_Pfad + " gesetzt", "", false);
        }

        /// <summary>At start: keeps a client path already set, else takes the FIMAN folder in the user's documents.</summary>
        public static void Pfade_Setzen(NotifyIcon NotifyIcon1)
        {
            Pfade_Setzen(string.IsNullOrEmpty(FIMANMandant.GStr_Pfad) ? FIMANMandant.GMandant.Boot_EigeneDateien : FIMANMandant.GStr_Pfad, NotifyIcon1);
        }

        /// <summary>Disk_Test under the name the screens use: the file must be in the folder.</summary>
        public static bool Datei_Test(string LStr_Pfad, string LStr_Datei, bool LBoo_Meldung, NotifyIcon NotifyIcon1)
        {
            return Disk_Test(LStr_Pfad, LStr_Datei, LBoo_Meldung, NotifyIcon1);
        }

        /// <summary>Lets the user pick a folder, starting at the text box's path; the choice goes into the text box.</summary>
        public static void Pfad_anzeigen_nach_Auswahl(FolderBrowserDialog FolderBrowserDialog1, TextBox TxtVerzeichnis)
        {
            FolderBrowserDialog1.SelectedPath = TxtVerzeichnis.Text;
            if (FolderBrowserDialog1.ShowDialog() == DialogResult.OK)
                TxtVerzeichnis.Text = QualifyPath(FolderBrowserDialog1.SelectedPath);
        }

        /// <summary>Last sorted column and order of each list.</summary>
        private static readonly System.Runtime.CompilerServices.ConditionalWeakTable<ListView, int[]> MSortierung = new System.Runtime.CompilerServices.ConditionalWeakTable<ListView, int[]>();

        /// <summary>
        /// Sorts the list by the clicked column with ColumnSorter ("Datum", "Zahl" or text);
        /// a second click on the same column reverses the order.
        /// </summary>
        public static void ListviewSorter(ListView Lv, object sender, ColumnClickEventArgs e, string LStr_Format)
        {
            SortOrder LOrder = SortOrder.Ascending;
            if (MSortierung.TryGetValue(Lv, out int[] LLetzte) && LLetzte[0] == e.Column && LLetzte[1] == (int)SortOrder.Ascending)
                LOrder = SortOrder.Descending;
            MSortierung.Remove(Lv);
            MSortierung.Add(Lv, new int[] { e.Column, (int)LOrder });
            Lv.ListViewItemSorter = new ColumnSorter(e.Column, LOrder, LStr_Format);
            Lv.Sort();
        }

        /// <summary>Left or top edge of a window of that size centred on the primary screen.</summary>
        public static int ScreenkoordinatenWidth(int LInt_Breite)
        {
            return Math.Max(0, (Screen.PrimaryScreen.WorkingArea.Width - LInt_Breite) / 2);
        }

        public static int ScreenkoordinatenHeight(int LInt_Hoehe)
        {
            return Math.Max(0, (Screen.PrimaryScreen.WorkingArea.Height - LInt_Hoehe) / 2);
        }

        /// <summary>A stored window coordinate or size, raised to LInt_Minimum (-1: no minimum).</summary>
        public static int KoordinatenCheck(Form LForm, int LInt_Wert, int LInt_Minimum = 0)
        {
            return LInt_Minimum >= 0 && LInt_Wert < LInt_Minimum ? LInt_Minimum : LInt_Wert;
        }

        public static void Info_Box(string LStr_Nachricht, string LStr_Titel = "")
        {
            MessageBox.Show(LStr_Nachricht, LStr_Titel, MessageBoxButtons.OK);
        }

        /// <summary>
        /// The balloon of the tray icon appears only when the assistant is on or
        /// LBoo_Assistenten_unbedingt_anzeigen is set; the log gets the text in every case.
        /// </summary>
        public static void Agenten_Speak(NotifyIcon NotifyIcon1, string LStr_Titel, string LStr_Text, bool LBoo_Weiter_Ansicht, bool LBoo_Assistenten_unbedingt_anzeigen = false, AgentenSpeakIcons LEnu_Icon = default(AgentenSpeakIcons))
        {
            try
            {
                string LStr_Fehlerart = LEnu_Icon.ToString().ToUpper();
                if (LStr_Fehlerart != "ERROR" && LStr_Fehlerart != "WARNING") LStr_Fehlerart = "INFO";
                if ((GBoo_Anzeige_Assistent_Merlin || LBoo_Assistenten_unbedingt_anzeigen) && NotifyIcon1 != null)
                {
                    NotifyIcon1.BalloonTipIcon = LStr_Fehlerart == "ERROR" ? ToolTipIcon.Error : LStr_Fehlerart == "WARNING" ? ToolTipIcon.Warning : ToolTipIcon.Info;
                    NotifyIcon1.BalloonTipTitle = LStr_Titel;
                    NotifyIcon1.BalloonTipText = LStr_Text;
                    // The tray icon must be visible, otherwise no balloon appears.
                    NotifyIcon1.Visible = true;
                    NotifyIcon1.ShowBalloonTip(1000);
                }
                if (FIMANParameter.GBoo_Info_Zeile_Log)
                    FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname(), LStr_Fehlerart, LStr_Titel, LStr_Text);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Agenten_Speak", ex);
            }
        }

        /// <summary>
        /// Shows the text in the status line and logs it when the info log is on; empty texts are
        /// not logged. False when the log could not be written (the tray icon got the text then).
        /// </summary>
        public static bool Info_Zeile(ToolStripStatusLabel tssInfo, NotifyIcon NotifyIcon1, string LStr_ErrorStatus, string LStr_Text1, string LStr_Text2 = "", bool LBoo_ZusatzZeile_anzeigen = false)
        {
            if (tssInfo != null) tssInfo.Text = LStr_Text1;
            FIMANParameter.GStr_HinweisTextAlt = LStr_Text1;
            if (FIMANParameter.GBoo_Info_Zeile_Log && LStr_Text1 != "")
            {
                try
                {
                    FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname(), LStr_ErrorStatus, LStr_Text1, LStr_Text2);
                }
                catch (Exception)
                {
                    // If the log cannot be written, the message goes out through the tray icon.
                    Agenten_Speak(NotifyIcon1, LStr_ErrorStatus, LStr_Text1 + " " + LStr_Text2, true);
                    return false;
                }
            }
            return true;
        }

        /// <summary>Tells the mail receiver set in the e-mail settings that a download failed.</summary>
        public static void Download_Fehler_MailVersand(string LStr_Url)
        {
            FIMANMail.Mail_versenden_SMTP(FIMANMail.GStr_eMail_Absender, FIMANMail.GStr_eMail_AbsenderKennwort, FIMANMail.GStr_eMail_SMTP,
                FIMANMail.GStr_eMail_SMTP_Port, FIMANMail.GBoo_eMail_SMTP_SSL, FIMANMail.GStr_eMail_Titel, FIMANMail.GStr_eMail_Empfaenger,
                "Download-Fehler", "Der Download von " + LStr_Url + " ist fehlgeschlagen.");
        }
    }

    /// <summary>
    /// Some parts name these classes under FIMANHelper (FIMANHelper.INI.Read, FIMANHelper.Help.CInt ...):
    /// they are the same classes.
    /// </summary>
    public class FIMANHelper
    {
        public class Help : FIMAN.Help { }
        public class INI : FENROLOR.INI { public INI(string INIPath) : base(INIPath) { } }
        public class Konstante : FENROLOR.Konstante { }
        public class FIMANLogging : FIMAN.FIMANLogging { }
    }
}

namespace FIMANHelper
{
    /// <summary>Drawing helpers that files import with using static; none of them is called.</summary>
    public static class FIMANHelperGDI { }
}
