using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace FIMAN
{
    /// <summary>
    /// Small shared routines of the parts: text lengths, flags stored as numbers, HTML text and
    /// screens. Helper builds on this class, so Helper.LaengePruefung and Help.LaengePruefung are one.
    /// </summary>
    public class Help
    {
        /// <summary>Panel that shows the progress of a long run, and whether it is shown.</summary>
        public struct Verlaufsanzeige
        {
            public Panel PanelName;
            public bool sichtbar;
        }

        /// <summary>The progress bar and the two labels a quote download reports into.</summary>
        public struct Progressbar_OnVista
        {
            public ProgressBar Pb_ProgressBar;
            public Label Lbl_InfoText;
            public Label Lbl_Pfad_Anzeige;
        }

        /// <summary>The page markers after which an OnVista page holds name, WKN, ISIN, ticker and time.</summary>
        public struct Configuration_OnVista
        {
            public string Aktienname;
            public string WKN;
            public string ISIN;
            public string ISIN2;
            public string Ticker;
            public string Uhrzeit;
        }

        /// <summary>Index of the chosen currency in FIMANWaehrung.GStr_Währung_Name (1 = EURO).</summary>
        public static int Waehrung_Nr = 1;
        public static bool GBoo_Anzeige_Fehler404 = true;
        public static bool GBoo_Anzeige_Assistent_Merlin = true;

        /// <summary>Cuts the text to the column length; Nothing becomes "".</summary>
        public static string LaengePruefung(string LStr_Text, int LInt_Laenge)
        {
            return Strings.Left(LStr_Text, LInt_Laenge);
        }

        /// <summary>Visual Basic's CInt of a flag: True is -1, False is 0.</summary>
        public static int CInt(bool LBoo_Wert)
        {
            return LBoo_Wert ? -1 : 0;
        }

        public static string NewLine()
        {
            return Environment.NewLine;
        }

        /// <summary>
        /// "-1" and "1" are True (-1 is Visual Basic's True), "0" is False; other text must read
        /// "True" or "False", else the result is False.
        /// </summary>
        public static bool ConvertToBoolean(string LStr_Text)
        {
            switch ((LStr_Text ?? "").Trim())
            {
                case "-1":
                case "1":
                    return true;
                case "0":
                    return false;
            }
            bool LBoo_Wert;
            return bool.TryParse(LStr_Text, out LBoo_Wert) && LBoo_Wert;
        }

        public static bool ConvertToBoolean(int LInt_Wert)
        {
            return ConvertToBoolean(LInt_Wert.ToString());
        }

        public static bool ConvertToBoolean(object LObj_Wert)
        {
            return ConvertToBoolean(Convert.ToString(LObj_Wert));
        }

        /// <summary>Puts today's date into the placeholders [TT], [MM] and [JJJJ] of a text or file name.</summary>
        public static string Datum_Wandler(string LStr_Text)
        {
            DateTime LDat_Heute = DateTime.Today;
            return (LStr_Text ?? "").Replace("[TT]", LDat_Heute.ToString("dd")).Replace("[MM]", LDat_Heute.ToString("MM"))
                                    .Replace("[JJJJ]", LDat_Heute.ToString("yyyy"));
        }

        /// <summary>Turns broken umlauts and HTML entities into plain characters.</summary>
        public static string HTML_Wandler(string LStr_Text)
        {
            return FENROLORSettings.HTML_Wandler(LStr_Text ?? "");
        }

        /// <summary>The lines of a text file.</summary>
        public static System.Collections.Generic.List<string> Getfile(string LStr_Dateiname)
        {
            return new System.Collections.Generic.List<string>(System.IO.File.ReadAllLines(LStr_Dateiname));
        }

        /// <summary>HTML_Wandler for text with markup: tags are dropped first.</summary>
        public static string HTML_Wandler_schlechteTags(string LStr_Text)
        {
            return HTML_Wandler(System.Text.RegularExpressions.Regex.Replace(LStr_Text ?? "", "<[^>]*>", ""));
        }

        /// <summary>Text from a web page as it is to be shown: entities decoded, ends trimmed.</summary>
        public static string HTML_darstellen(string LStr_Text)
        {
            return System.Net.WebUtility.HtmlDecode(LStr_Text ?? "").Trim();
        }

        /// <summary>Text with markup as it is to be shown: tags dropped, entities decoded, ends trimmed.</summary>
        public static string HTML_darstellen_ohneTags(string LStr_Text)
        {
            return HTML_darstellen(System.Text.RegularExpressions.Regex.Replace(LStr_Text ?? "", "<[^>]*>", ""));
        }

        /// <summary>The page without script and style blocks and without HTML comments.</summary>
        public static string remoteTags(string LStr_Text)
        {
            return System.Text.RegularExpressions.Regex.Replace(LStr_Text ?? "", "<script.*?</script>|<style.*?</style>|<!--.*?-->", "",
                System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline);
        }

        /// <summary>The elements &lt;LStr_Tag ...&gt;...&lt;/LStr_Tag&gt; of the text, outermost first, not nested ones.</summary>
        private static System.Collections.Generic.List<string> HtmlElemente(string LStr_Text, string LStr_Tag)
        {
            var LListe = new System.Collections.Generic.List<string>();
            foreach (System.Text.RegularExpressions.Match LTreffer in System.Text.RegularExpressions.Regex.Matches(LStr_Text ?? "",
                "<" + LStr_Tag + "\\b.*?</" + LStr_Tag + ">", System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline))
                LListe.Add(LTreffer.Value);
            return LListe;
        }

        /// <summary>The tables (&lt;table&gt;...&lt;/table&gt;) of a page.</summary>
        public static System.Collections.Generic.List<string> GetHtmlTabels(string LStr_Text) { return HtmlElemente(LStr_Text, "table"); }

        /// <summary>The table rows (&lt;tr&gt;...&lt;/tr&gt;) of a page or table.</summary>
        public static System.Collections.Generic.List<string> GetHtmlTabelsTR(string LStr_Text) { return HtmlElemente(LStr_Text, "tr"); }

        /// <summary>The cells (&lt;td&gt;...&lt;/td&gt;) of a table row.</summary>
        public static System.Collections.Generic.List<string> GetHtmlTabelsTD(string LStr_Text) { return HtmlElemente(LStr_Text, "td"); }

        /// <summary>The text after the first occurrence of LStr_Wert ("" stays ""; the whole text when it is missing).</summary>
        public static string RemoteTagNachWert(string LStr_Text, string LStr_Wert)
        {
            int LInt_Pos = (LStr_Text ?? "").IndexOf(LStr_Wert, StringComparison.Ordinal);
            return LInt_Pos < 0 ? (LStr_Text ?? "") : LStr_Text.Substring(LInt_Pos + LStr_Wert.Length);
        }

        /// <summary>German weekday name of a date ("Montag" ... "Sonntag"); "" when it is no date.</summary>
        public static string GetWochentag(string LStr_Datum)
        {
            return DateTime.TryParse(LStr_Datum, out DateTime LDat_Datum)
                ? new System.Globalization.CultureInfo("de-DE").DateTimeFormat.GetDayName(LDat_Datum.DayOfWeek) : "";
        }

        /// <summary>
        /// The date of a price on a provider page as dd.MM.yyyy. A bare time (hh:mm) is a price of
        /// today when it is earlier than now, otherwise of yesterday; a date stays as it is.
        /// </summary>
        public static string DatumPruefen_Kursdownload(string LStr_Datum)
        {
            string LStr_Text = (LStr_Datum ?? "").Trim();
            if (TimeSpan.TryParse(LStr_Text, out TimeSpan LZeit) && LStr_Text.Contains(":") && !LStr_Text.Contains("."))
                return (LZeit <= DateTime.Now.TimeOfDay ? DateTime.Today : DateTime.Today.AddDays(-1)).ToString("dd.MM.yyyy");
            return LStr_Text;
        }

        /// <summary>
        /// Runs curl with the link (the arguments curl takes after its name) and writes what it
        /// fetches into LStr_Datei; false when curl cannot be run or fails.
        /// </summary>
        public static bool Download_Curl(string LStr_Datei, string LStr_CurlLink)
        {
            try
            {
                var LStart = new System.Diagnostics.ProcessStartInfo("curl", "-s -o \"" + LStr_Datei + "\" " + LStr_CurlLink) { UseShellExecute = false, CreateNoWindow = true };
                using (var LProzess = System.Diagnostics.Process.Start(LStart))
                {
                    LProzess.WaitForExit();
                    return LProzess.ExitCode == 0;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "Help:Download_Curl", ex);
                return false;
            }
        }

        /// <summary>End date a new standing order or transfer gets when none is entered.</summary>
        public static DateTime GDat_Standard_DauerbuchungsEnde = new DateTime(2099, 12, 31);

        /// <summary>
        /// Factor by which stored amounts of a currency are divided: the Konstanten.EuroFaktor entry
        /// at the place of the currency's name in FIMANWaehrung.GStr_Währung_Name (loaded together).
        /// Any other currency, or before the factors are loaded, has the factor 1.
        /// </summary>
        public static double WaehrungsFaktor(string LStr_Waehrung)
        {
            int LInt_Nr = Array.IndexOf(FIMANWaehrung.GStr_Währung_Name, Strings.Trim(LStr_Waehrung));
            if (LStr_Waehrung == null || LInt_Nr < 0 || LInt_Nr >= Konstanten.EuroFaktor.Count) return 1;
            return Konstanten.EuroFaktor[LInt_Nr];
        }

        /// <summary>
        /// Euro factor of an imported price: that of the price's own currency when it is a known one,
        /// else that of the chosen currency LInt_Waehrung_Nr (1 when the factors are not loaded).
        /// LEnu_Quelle names the import that asks.
        /// </summary>
        public static double EuroFaktor_abhaengig_von_Waehrung(string LStr_Waehrung, int LInt_Waehrung_Nr, WaehrungDB LEnu_Quelle)
        {
            if (Array.IndexOf(FIMANWaehrung.GStr_Währung_Name, Strings.Trim(LStr_Waehrung)) >= 0) return WaehrungsFaktor(LStr_Waehrung);
            if (LInt_Waehrung_Nr < 0 || LInt_Waehrung_Nr >= Konstanten.EuroFaktor.Count) return 1;
            return Konstanten.EuroFaktor[LInt_Waehrung_Nr];
        }

        /// <summary>Text a user typed, made ready for a web form: HTML characters encoded, line breaks as &lt;br/&gt;.</summary>
        public static string HTML_Online_Wandler(string LStr_Text)
        {
            return System.Net.WebUtility.HtmlEncode(LStr_Text ?? "").Replace("\r\n", "<br/>").Replace("\n", "<br/>").Replace("\r", "<br/>");
        }

        /// <summary>Days of the chart periods that Grafik_Zeitraum_auflisten lists, in their order.</summary>
        private static readonly int[] GInt_Zeitraum_Tage = { 7, 30, 60, 90, 100, 180, 270, 365, 730, 1095, 1825, 3650, 5475, 7300 };

        /// <summary>Fills the list of chart periods (7 days to 20 years) and selects entry LInt_Auswahl.</summary>
        public static void Grafik_Zeitraum_auflisten(ComboBox CbZeitraum, int LInt_Auswahl = 0)
        {
            CbZeitraum.Items.Clear();
            foreach (int LInt_Tage in GInt_Zeitraum_Tage)
                CbZeitraum.Items.Add(LInt_Tage < 365 ? LInt_Tage + " Tage" : LInt_Tage == 365 ? "1 Jahr" : (LInt_Tage / 365) + " Jahre");
            CbZeitraum.SelectedIndex = LInt_Auswahl >= 0 && LInt_Auswahl < GInt_Zeitraum_Tage.Length ? LInt_Auswahl : 0;
        }

        /// <summary>Start date of the chart period at that place of the list; today when there is none.</summary>
        public static DateTime Zeit_festlegen(int LInt_Auswahl)
        {
            if (LInt_Auswahl < 0 || LInt_Auswahl >= GInt_Zeitraum_Tage.Length) return DateTime.Now;
            return DateTime.Now.AddDays(-GInt_Zeitraum_Tage[LInt_Auswahl]);
        }

        /// <summary>Zeit_festlegen as an OLE date number.</summary>
        public static double Zeitraum_ermitteln(int LInt_Auswahl)
        {
            return Zeit_festlegen(LInt_Auswahl).ToOADate();
        }

        /// <summary>The key kept in the Tag of the selected row as text, "" when none is selected.</summary>
        public static string Get_TagString(ListView LvListe)
        {
            return LvListe.SelectedItems.Count > 0 ? Convert.ToString(LvListe.SelectedItems[0].Tag) ?? "" : "";
        }

        /// <summary>Stored splitter distance of a window (user settings); LInt_Vorgabe when none or not above 0 is stored.</summary>
        public static int SplittingCheck(int LInt_Vorgabe, string LStr_Fenster, string LStr_Schluessel)
        {
            int LInt_Wert = INI.Read(LStr_Fenster, LStr_Schluessel, LInt_Vorgabe, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, FIMANMandant.GMandant);
            return LInt_Wert > 0 ? LInt_Wert : LInt_Vorgabe;
        }

        /// <summary>Stores the splitter distance of a window for SplittingCheck.</summary>
        public static void SplittingSave(string LStr_Fenster, string LStr_Schluessel, int LInt_Wert)
        {
            INI.Write(LStr_Fenster, LStr_Schluessel, LInt_Wert, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, FIMANMandant.GMandant);
        }

        /// <summary>True when a screen of that device name is attached.</summary>
        public static bool GetScreen_ok(string LStr_DeviceName)
        {
            foreach (Screen LScreen in Screen.AllScreens)
            {
                if (LScreen.DeviceName == LStr_DeviceName) return true;
            }
            return false;
        }

        /// <summary>Device name of the screen that shows most of the form.</summary>
        public static string GetDeviceName(Form LForm)
        {
            return Screen.FromControl(LForm).DeviceName;
        }
    }
}
