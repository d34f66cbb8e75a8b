using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Text;
using HtmlAgilityPack;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using System.Data.Common;

namespace FIMAN
{
    public class FIMANAktienName
    {
        /// <summary>
        /// This is shared static state for the whole process; this file neither fills nor reads it.
        /// </summary>
        public static List<FIMANAktienName> AktienListeCache = new List<FIMANAktienName>();
        public static bool Kursverwaltung_Schnellanzeige_Chart = false;
        public static bool Kursverwaltung_Schnellanzeige_News = false;
        public static int GInt_HistoryUpdate_Quelle;
        public static int GInt_HistoryUpdate_QuelleYahoo_Kennung;
        public static string GStr_HistoryUpdate_QuelleFinanceYahooCom_Link;
        /// <summary>
        /// The numbers are stored in the AKTIENART column, which is a double, and AktienArt_Text
        /// relies on the same numbering. Do not renumber them.
        /// </summary>
        public enum AktieArt : int
        {
            Aktie = 0,
            Fonds = 1,
            Optionen = 2,
            Anleihen = 3,
            Devisen = 4,
            Metalle = 5,
            Münzen = 6,
            Sonstige = 7,
            Statistik = 8,
            Zertifikat = 9,
            Future = 10

        }
        #region "Properties"
        public int NR { get; set; }
        public string AKTIE { get; set; }
        public string LOGO { get; set; }
        public string INFO { get; set; }
        public double NENNWERT { get; set; }
        /// <summary>
        /// Holds an AktieArt number stored as a double. Compare with whole values like 0 or 8.
        /// </summary>
        public double AKTIENART { get; set; }
        public double KURSWERT { get; set; }
        public double KURSDATUM { get; set; }
        public double AUSSCHÜTTUNG { get; set; }
        public double AUSSCHDATUM { get; set; }
        /// <summary>
        /// ReadListe_Ticker_aus_Datei fills this with a comma-separated group of up to five
        /// tickers.
        /// </summary>
        public string TICKER { get; set; }
        public string NAME2 { get; set; }
        public string WKN { get; set; }
        public double MAX52 { get; set; }
        public double DATUM_MAX { get; set; }
        public double MIN52 { get; set; }
        public double DATUM_MIN { get; set; }
        public string SEGMENT { get; set; }
        public double GEB_K_PAUSCHAL { get; set; }
        public double GEB_K_BANKPROVISION { get; set; }
        public double GEB_K_CLEARING { get; set; }
        public double GEB_K_COURTAGE { get; set; }
        public double GEB_V_PAUSCHAL { get; set; }
        public double GEB_V_BANKPROVISION { get; set; }
        public double GEB_V_CLEARING { get; set; }
        public double GEB_V_COURTAGE { get; set; }
        public string TICKER2 { get; set; }
        public string SUCHNAME { get; set; }
        public double SPLITTINGFAKTOR { get; set; }
        public string ANMERKUNGEN { get; set; }
        public int VIDEOTEXT_UPDATE { get; set; }
        public string VT_SENDER { get; set; }
        public int VT_SEITE { get; set; }
        public int VT_UNTERSEITE { get; set; }
        public int VT_ZEILE { get; set; }
        public int VT_SPALTE { get; set; }
        public int VT_LAENGE { get; set; }
        public string VT_UHRZEIT { get; set; }
        public string VT_UHRZEIT_ENDE { get; set; }
        public string VT_RESERVE1 { get; set; }
        public string VT_KONTROLL_TEXT { get; set; }
        public string VT_UHRZEIT_DB_BEGINN { get; set; }
        public string VT_UHRZEIT_DB_ENDE { get; set; }
        public string ISIN { get; set; }
        public string SEGMENT2 { get; set; }
        public string SEGMENT3 { get; set; }
        public string AKTIENTYP { get; set; }
        public string BRANCHE { get; set; }
        public string WAEHRUNG { get; set; }
        public string DIVIDENDE { get; set; }
        public string GEWINN { get; set; }
        public string CASHFLOW { get; set; }
        public string STAMMKAPITAL { get; set; }
        public string STREUBESITZ { get; set; }
        public string NEUEMISSION { get; set; }
        public string HVLAST { get; set; }
        public string HVNEXT { get; set; }
        public string WKNBASIS { get; set; }
        public string AUSGABEAUFSCHLAG { get; set; }
        public string INVENTARWERT { get; set; }
        public string EMISSIONSJAHR { get; set; }
        public string EMISSIONSPREIS { get; set; }
        public string EMISSIONSTAG { get; set; }
        public string EMISSIONSKAPITAL { get; set; }
        public string USKUERZEL { get; set; }
        public string WWW { get; set; }
        public string BOERSENSTART { get; set; }
        public string LETZTERHANDELSTAG { get; set; }
        public string NETTOKONZERNUMSATZ { get; set; }
        public string BUCHWERT { get; set; }
        public string MARKTKAPITALISIERUNG { get; set; }
        public string BOERSENWERT { get; set; }
        public double KURSWERT2 { get; set; }
        public double KURSDATUM2 { get; set; }
        public string ZUSCHL_KAUF { get; set; }
        public string ZUSCHL_VERW { get; set; }
        public int KENNUNG { get; set; }
        public string SPEKULATION { get; set; }
        public string UMSATZTEXT { get; set; }
        public double KURSPFLEGEDATUM { get; set; }
        /// <summary>
        /// This is stored as an integer and read back as true for any value other than 0.
        /// </summary>
        public Boolean LOESCHSCHUTZ { get; set; }
        public DateTime DIVIDENDE_DATUM { get; set; }
        public string UID { get; set; }
        public string IntradayConsorsbank { get; set; }
        public string IntradayYahoo { get; set; }
        public double KursClose { get; set; }
        public double KURS_ALT { get; set; }
        public double KursOpen { get; set; }
        public double KursHigh { get; set; }
        public double KursLow { get; set; }
        public double Umsatz { get; set; }
        public DateTime DATUM { get; set; }
        public DateTime DATUM_ALT { get; set; }
        public string KennungWikipedia { get; set; }
        public Boolean Favorit { get; set; }
        #endregion
        /// <summary>
        /// Leaves every property at its default: null strings, zero numbers and DateTime.MinValue.
        /// </summary>
        public FIMANAktienName()
        {

        }

        #region "add/change"
        /// <summary>
        /// Inserts this record as a new AKTIEN row. GPruefung runs first so every text field is
        /// passed through its length limit before it is bound. Errors are logged and rethrown, so a
        /// false return is not seen by callers.
        /// </summary>
        public Boolean Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean res = false;
            try
            {
                GPruefung(LSQLServer);
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                res = GAdd(con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:Add", ex);
                throw;
            }
            return res;
        }

        /// <summary>
        /// Nachlogen einer Aktie in die Datenbank
        /// </summary>
        /// <param name="con"></param>
        private Boolean GAdd(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean Add_res = false;
            string sql = SQLadd();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = sql;
            cmd.Connection = con;
            Boolean blnOpen = false;
            try
            {
                CmdSql(cmd, LSQLServer);
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                blnOpen = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                Add_res = true;

            }
            catch (Exception ex)
            {

                Add_res = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }


            return Add_res;
        }

        private void CmdSql(DbCommand cmd, SQLDatenbank LSQLServer)
        {
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIE", DbType.String, LSQLServer, this.AKTIE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LOGO", DbType.String, LSQLServer, this.LOGO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, this.INFO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NENNWERT", DbType.Double, LSQLServer, this.NENNWERT * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENART", DbType.Double, LSQLServer, this.AKTIENART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSWERT", DbType.Double, LSQLServer, this.KURSWERT * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSDATUM", DbType.Double, LSQLServer, this.KURSDATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSSCHÜTTUNG", DbType.Double, LSQLServer, this.AUSSCHÜTTUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSSCHDATUM", DbType.Double, LSQLServer, this.AUSSCHDATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TICKER", DbType.String, LSQLServer, this.TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME2", DbType.String, LSQLServer, this.NAME2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KENNNR", DbType.String, LSQLServer, this.WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MAX52", DbType.Double, LSQLServer, this.MAX52));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_MAX", DbType.Double, LSQLServer, this.DATUM_MAX));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIN52", DbType.Double, LSQLServer, this.MIN52));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_MIN", DbType.Double, LSQLServer, this.DATUM_MIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SEGMENT", DbType.String, LSQLServer, this.SEGMENT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_K_PAUSCHAL", DbType.Double, LSQLServer, this.GEB_K_PAUSCHAL * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_K_BANKPROVISION", DbType.Double, LSQLServer, this.GEB_K_BANKPROVISION * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_K_CLEARING", DbType.Double, LSQLServer, this.GEB_K_CLEARING * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_K_COURTAGE", DbType.Double, LSQLServer, this.GEB_K_COURTAGE * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_V_PAUSCHAL", DbType.Double, LSQLServer, this.GEB_V_PAUSCHAL * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_V_BANKPROVISION", DbType.Double, LSQLServer, this.GEB_V_BANKPROVISION * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_V_CLEARING", DbType.Double, LSQLServer, this.GEB_V_CLEARING * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_V_COURTAGE", DbType.Double, LSQLServer, this.GEB_V_COURTAGE * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TICKER2", DbType.String, LSQLServer, this.TICKER2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUCHNAME", DbType.String, LSQLServer, this.SUCHNAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPLITTINGFAKTOR", DbType.Double, LSQLServer, this.SPLITTINGFAKTOR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, this.ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VIDEOTEXT_UPDATE", DbType.Int32, LSQLServer, this.VIDEOTEXT_UPDATE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_SENDER", DbType.String, LSQLServer, this.VT_SENDER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_SEITE", DbType.Int32, LSQLServer, this.VT_SEITE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UNTERSEITE", DbType.Int32, LSQLServer, this.VT_UNTERSEITE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_ZEILE", DbType.Int32, LSQLServer, this.VT_ZEILE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_SPALTE", DbType.Int32, LSQLServer, this.VT_SPALTE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_LAENGE", DbType.Int32, LSQLServer, this.VT_LAENGE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UHRZEIT", DbType.String, LSQLServer, this.VT_UHRZEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UHRZEIT_ENDE", DbType.String, LSQLServer, this.VT_UHRZEIT_ENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_RESERVE1", DbType.String, LSQLServer, this.VT_RESERVE1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_KONTROLL_TEXT", DbType.String, LSQLServer, this.VT_KONTROLL_TEXT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UHRZEIT_DB_BEGINN", DbType.String, LSQLServer, this.VT_UHRZEIT_DB_BEGINN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UHRZEIT_DB_ENDE", DbType.String, LSQLServer, this.VT_UHRZEIT_DB_ENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, this.ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SEGMENT2", DbType.String, LSQLServer, this.SEGMENT2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SEGMENT3", DbType.String, LSQLServer, this.SEGMENT3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENTYP", DbType.String, LSQLServer, this.AKTIENTYP));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BRANCHE", DbType.String, LSQLServer, this.BRANCHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, this.WAEHRUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DIVIDENDE", DbType.String, LSQLServer, this.DIVIDENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DIVIDENDE_DATUM", DbType.DateTime, LSQLServer, this.DIVIDENDE_DATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEWINN", DbType.String, LSQLServer, this.GEWINN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@CASHFLOW", DbType.String, LSQLServer, this.CASHFLOW));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@STAMMKAPITAL", DbType.String, LSQLServer, this.STAMMKAPITAL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@STREUBESITZ", DbType.String, LSQLServer, this.STREUBESITZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NEUEMISSION", DbType.String, LSQLServer, this.NEUEMISSION));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HVLAST", DbType.String, LSQLServer, this.HVLAST));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HVNEXT", DbType.String, LSQLServer, this.HVNEXT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKNBASIS", DbType.String, LSQLServer, this.WKNBASIS));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABEAUFSCHLAG", DbType.String, LSQLServer, this.AUSGABEAUFSCHLAG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INVENTARWERT", DbType.String, LSQLServer, this.INVENTARWERT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMISSIONSJAHR", DbType.String, LSQLServer, this.EMISSIONSJAHR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMISSIONSPREIS", DbType.String, LSQLServer, this.EMISSIONSPREIS));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMISSIONSTAG", DbType.String, LSQLServer, this.EMISSIONSTAG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMISSIONSKAPITAL", DbType.String, LSQLServer, this.EMISSIONSKAPITAL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@USKUERZEL", DbType.String, LSQLServer, this.USKUERZEL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WWW", DbType.String, LSQLServer, this.WWW));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BOERSENSTART", DbType.String, LSQLServer, this.BOERSENSTART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LETZTERHANDELSTAG", DbType.String, LSQLServer, this.LETZTERHANDELSTAG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NETTOKONZERNUMSATZ", DbType.String, LSQLServer, this.NETTOKONZERNUMSATZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BUCHWERT", DbType.String, LSQLServer, this.BUCHWERT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MARKTKAPITALISIERUNG", DbType.String, LSQLServer, this.MARKTKAPITALISIERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BOERSENWERT", DbType.String, LSQLServer, this.BOERSENWERT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSWERT2", DbType.Double, LSQLServer, this.KURSWERT2 * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSDATUM2", DbType.Double, LSQLServer, this.KURSDATUM2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZUSCHL_KAUF", DbType.String, LSQLServer, this.ZUSCHL_KAUF));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZUSCHL_VERW", DbType.String, LSQLServer, this.ZUSCHL_VERW));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KENNUNG", DbType.Int32, LSQLServer, this.KENNUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPEKULATION", DbType.String, LSQLServer, this.SPEKULATION));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UMSATZTEXT", DbType.String, LSQLServer, this.UMSATZTEXT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSPFLEGEDATUM", DbType.Double, LSQLServer, this.KURSPFLEGEDATUM));
                // Favorit and LOESCHSCHUTZ are passed as Boolean values with DbType.Int32 here,
                // while Change converts them with Help.CInt first.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Favorit", DbType.Int32, LSQLServer, this.Favorit));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LOESCHSCHUTZ", DbType.Int32, LSQLServer, this.LOESCHSCHUTZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, this.UID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IntradayConsorsbank", DbType.String, LSQLServer, this.IntradayConsorsbank));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IntradayYahoo", DbType.String, LSQLServer, this.IntradayYahoo));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KennungWikipedia", DbType.String, LSQLServer, this.KennungWikipedia));




            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:CmdSql", ex);
                throw;
            }

        }

        /// <summary>
        /// Returns the INSERT text. The column list and the VALUES list are kept in the same order,
        /// and NR is left out, so the database assigns the number.
        /// </summary>
        private static string SQLadd()
        {
            string sql = "INSERT INTO [AKTIEN] (";
            try
            {
                sql += "AKTIE,";
                sql += "LOGO,";
                sql += "INFO,";
                sql += "NENNWERT,";
                sql += "AKTIENART,";
                sql += "KURSWERT,";
                sql += "KURSDATUM,";
                sql += "AUSSCHÜTTUNG,";
                sql += "AUSSCHDATUM,";
                sql += "TICKER,";
                sql += "NAME2,";
                sql += "KENNNR,";
                sql += "MAX52,";
                sql += "DATUM_MAX,";
                sql += "MIN52,";
                sql += "DATUM_MIN,";
                sql += "SEGMENT,";
                sql += "GEB_K_PAUSCHAL,";
                sql += "GEB_K_BANKPROVISION,";
                sql += "GEB_K_CLEARING,";
                sql += "GEB_K_COURTAGE,";
                sql += "GEB_V_PAUSCHAL,";
                sql += "GEB_V_BANKPROVISION,";
                sql += "GEB_V_CLEARING,";
                sql += "GEB_V_COURTAGE,";
                sql += "TICKER2,";
                sql += "SUCHNAME,";
                sql += "SPLITTINGFAKTOR,";
                sql += "ANMERKUNGEN,";
                sql += "VIDEOTEXT_UPDATE,";
                sql += "VT_SENDER,";
                sql += "VT_SEITE,";
                sql += "VT_UNTERSEITE,";
                sql += "VT_ZEILE,";
                sql += "VT_SPALTE,";
                sql += "VT_LAENGE,";
                sql += "VT_UHRZEIT,";
                sql += "VT_UHRZEIT_ENDE,";
                sql += "VT_RESERVE1,";
                sql += "VT_KONTROLL_TEXT,";
                sql += "VT_UHRZEIT_DB_BEGINN,";
                sql += "VT_UHRZEIT_DB_ENDE,";
                sql += "ISIN,";
                sql += "SEGMENT2,";
                sql += "SEGMENT3,";
                sql += "AKTIENTYP,";
                sql += "BRANCHE,";
                sql += "WAEHRUNG,";
                sql += "DIVIDENDE,";
                sql += "DIVIDENDE_DATUM,";
                sql += "GEWINN,";
                sql += "CASHFLOW,";
                sql += "STAMMKAPITAL,";
                sql += "STREUBESITZ,";
                sql += "NEUEMISSION,";
                sql += "HVLAST,";
                sql += "HVNEXT,";
                sql += "WKNBASIS,";
                sql += "AUSGABEAUFSCHLAG,";
                sql += "INVENTARWERT,";
                sql += "EMISSIONSJAHR,";
                sql += "EMISSIONSPREIS,";
                sql += "EMISSIONSTAG,";
                sql += "EMISSIONSKAPITAL,";
                sql += "USKUERZEL,";
                sql += "WWW,";
                sql += "BOERSENSTART,";
                sql += "LETZTERHANDELSTAG,";
                sql += "NETTOKONZERNUMSATZ,";
                sql += "BUCHWERT,";
                sql += "MARKTKAPITALISIERUNG,";
                sql += "BOERSENWERT,";
                sql += "KURSWERT2,";
                sql += "KURSDATUM2,";
                sql += "ZUSCHL_KAUF,";
                sql += "ZUSCHL_VERW,";
                sql += "KENNUNG,";
                sql += "SPEKULATION,";
                sql += "UMSATZTEXT,";
                sql += "KURSPFLEGEDATUM,";
                sql += "Favorit,";
                sql += "LOESCHSCHUTZ,";
                sql += "UID,";
                sql += "IntradayConsorsbank,";
                sql += "KennungWikipedia,";
                // The last column closes the list without a trailing comma. A new column added
                // after it must move the comma.
                sql += "IntradayYahoo )";
                sql += "Values (@AKTIE,";
                sql += "@LOGO,";
                sql += "@INFO,";
                sql += "@NENNWERT,";
                sql += "@AKTIENART,";
                sql += "@KURSWERT,";
                sql += "@KURSDATUM,";
                sql += "@AUSSCHÜTTUNG,";
                sql += "@AUSSCHDATUM,";
                sql += "@TICKER,";
                sql += "@NAME2,";
                sql += "@KENNNR,";
                sql += "@MAX52,";
                sql += "@DATUM_MAX,";
                sql += "@MIN52,";
                sql += "@DATUM_MIN,";
                sql += "@SEGMENT,";
                sql += "@GEB_K_PAUSCHAL,";
                sql += "@GEB_K_BANKPROVISION,";
                sql += "@GEB_K_CLEARING,";
                sql += "@GEB_K_COURTAGE,";
                sql += "@GEB_V_PAUSCHAL,";
                sql += "@GEB_V_BANKPROVISION,";
                sql += "@GEB_V_CLEARING,";
                sql += "@GEB_V_COURTAGE,";
                sql += "@TICKER2,";
                sql += "@SUCHNAME,";
                sql += "@SPLITTINGFAKTOR,";
                sql += "@ANMERKUNGEN,";
                sql += "@VIDEOTEXT_UPDATE,";
                sql += "@VT_SENDER,";
                sql += "@VT_SEITE,";
                sql += "@VT_UNTERSEITE,";
                sql += "@VT_ZEILE,";
                sql += "@VT_SPALTE,";
                sql += "@VT_LAENGE,";
                sql += "@VT_UHRZEIT,";
                sql += "@VT_UHRZEIT_ENDE,";
                sql += "@VT_RESERVE1,";
                sql += "@VT_KONTROLL_TEXT,";
                sql += "@VT_UHRZEIT_DB_BEGINN,";
                sql += "@VT_UHRZEIT_DB_ENDE,";
                sql += "@ISIN,";
                sql += "@SEGMENT2,";
                sql += "@SEGMENT3,";
                sql += "@AKTIENTYP,";
                sql += "@BRANCHE,";
                sql += "@WAEHRUNG,";
                sql += "@DIVIDENDE,";
                sql += "@DIVIDENDE_DATUM,";
                sql += "@GEWINN,";
                sql += "@CASHFLOW,";
                sql += "@STAMMKAPITAL,";
                sql += "@STREUBESITZ,";
                sql += "@NEUEMISSION,";
                sql += "@HVLAST,";
                sql += "@HVNEXT,";
                sql += "@WKNBASIS,";
                sql += "@AUSGABEAUFSCHLAG,";
                sql += "@INVENTARWERT,";
                sql += "@EMISSIONSJAHR,";
                sql += "@EMISSIONSPREIS,";
                sql += "@EMISSIONSTAG,";
                sql += "@EMISSIONSKAPITAL,";
                sql += "@USKUERZEL,";
                sql += "@WWW,";
                sql += "@BOERSENSTART,";
                sql += "@LETZTERHANDELSTAG,";
                sql += "@NETTOKONZERNUMSATZ,";
                sql += "@BUCHWERT,";
                sql += "@MARKTKAPITALISIERUNG,";
                sql += "@BOERSENWERT,";
                sql += "@KURSWERT2,";
                sql += "@KURSDATUM2,";
                sql += "@ZUSCHL_KAUF,";
                sql += "@ZUSCHL_VERW,";
                sql += "@KENNUNG,";
                sql += "@SPEKULATION,";
                sql += "@UMSATZTEXT,";
                sql += "@KURSPFLEGEDATUM,";
                sql += "@Favorit,";
                sql += "@LOESCHSCHUTZ,";
                sql += "@UID,";
                sql += "@IntradayConsorsbank,";
                sql += "@KennungWikipedia,";
                sql += "@IntradayYahoo )";

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:SQLadd", ex);
                throw;
            }
            return sql;

        }

        /// <summary>
        /// Updates every column of the row whose NR equals this.NR, so NR must be set, for example
        /// by a preceding Read. If no row has that NR, nothing changes and true is still returned.
        /// DIVIDENDE_DATUM is not part of the update.
        /// </summary>
        private Boolean Change(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {

            Boolean res = false;

            string sql = SQLChange();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = sql;
            cmd.Connection = con;
            Boolean blnOpen = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIE", DbType.String, LSQLServer, this.AKTIE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, this.INFO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LOGO", DbType.String, LSQLServer, this.LOGO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NENNWERT", DbType.Double, LSQLServer, this.NENNWERT * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENART", DbType.Double, LSQLServer, this.AKTIENART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSWERT", DbType.Double, LSQLServer, this.KURSWERT * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSDATUM", DbType.Double, LSQLServer, this.KURSDATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSSCHÜTTUNG", DbType.Double, LSQLServer, this.AUSSCHÜTTUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSSCHDATUM", DbType.Double, LSQLServer, this.AUSSCHDATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TICKER", DbType.String, LSQLServer, this.TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME2", DbType.String, LSQLServer, this.NAME2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KENNNR", DbType.String, LSQLServer, this.WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MAX52", DbType.Double, LSQLServer, this.MAX52));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_MAX", DbType.Double, LSQLServer, this.DATUM_MAX));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIN52", DbType.Double, LSQLServer, this.MIN52));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_MIN", DbType.Double, LSQLServer, this.DATUM_MIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SEGMENT", DbType.String, LSQLServer, this.SEGMENT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_K_PAUSCHAL", DbType.Double, LSQLServer, this.GEB_K_PAUSCHAL * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_K_BANKPROVISION", DbType.Double, LSQLServer, this.GEB_K_BANKPROVISION * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_K_CLEARING", DbType.Double, LSQLServer, this.GEB_K_CLEARING * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_K_COURTAGE", DbType.Double, LSQLServer, this.GEB_K_COURTAGE * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_V_PAUSCHAL", DbType.Double, LSQLServer, this.GEB_V_PAUSCHAL * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_V_BANKPROVISION", DbType.Double, LSQLServer, this.GEB_V_BANKPROVISION * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_V_CLEARING", DbType.Double, LSQLServer, this.GEB_V_CLEARING * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEB_V_COURTAGE", DbType.Double, LSQLServer, this.GEB_V_COURTAGE * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TICKER2", DbType.String, LSQLServer, this.TICKER2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUCHNAME", DbType.String, LSQLServer, this.SUCHNAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPLITTINGFAKTOR", DbType.Double, LSQLServer, this.SPLITTINGFAKTOR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, this.ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VIDEOTEXT_UPDATE", DbType.Int32, LSQLServer, this.VIDEOTEXT_UPDATE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_SENDER", DbType.String, LSQLServer, this.VT_SENDER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_SEITE", DbType.Int32, LSQLServer, this.VT_SEITE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UNTERSEITE", DbType.Int32, LSQLServer, this.VT_UNTERSEITE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_ZEILE", DbType.Int32, LSQLServer, this.VT_ZEILE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_SPALTE", DbType.Int32, LSQLServer, this.VT_SPALTE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_LAENGE", DbType.Int32, LSQLServer, this.VT_LAENGE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UHRZEIT", DbType.String, LSQLServer, this.VT_UHRZEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UHRZEIT_ENDE", DbType.String, LSQLServer, this.VT_UHRZEIT_ENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_RESERVE1", DbType.String, LSQLServer, this.VT_RESERVE1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_KONTROLL_TEXT", DbType.String, LSQLServer, this.VT_KONTROLL_TEXT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UHRZEIT_DB_BEGINN", DbType.String, LSQLServer, this.VT_UHRZEIT_DB_BEGINN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VT_UHRZEIT_DB_ENDE", DbType.String, LSQLServer, this.VT_UHRZEIT_DB_ENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, this.ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SEGMENT2", DbType.String, LSQLServer, this.SEGMENT2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SEGMENT3", DbType.String, LSQLServer, this.SEGMENT3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENTYP", DbType.String, LSQLServer, this.AKTIENTYP));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BRANCHE", DbType.String, LSQLServer, this.BRANCHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, this.WAEHRUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DIVIDENDE", DbType.String, LSQLServer, this.DIVIDENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEWINN", DbType.String, LSQLServer, this.GEWINN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@CASHFLOW", DbType.String, LSQLServer, this.CASHFLOW));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@STAMMKAPITAL", DbType.String, LSQLServer, this.STAMMKAPITAL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@STREUBESITZ", DbType.String, LSQLServer, this.STREUBESITZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NEUEMISSION", DbType.String, LSQLServer, this.NEUEMISSION));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HVLAST", DbType.String, LSQLServer, this.HVLAST));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HVNEXT", DbType.String, LSQLServer, this.HVNEXT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKNBASIS", DbType.String, LSQLServer, this.WKNBASIS));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABEAUFSCHLAG", DbType.String, LSQLServer, this.AUSGABEAUFSCHLAG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INVENTARWERT", DbType.String, LSQLServer, this.INVENTARWERT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMISSIONSJAHR", DbType.String, LSQLServer, this.EMISSIONSJAHR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMISSIONSPREIS", DbType.String, LSQLServer, this.EMISSIONSPREIS));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMISSIONSTAG", DbType.String, LSQLServer, this.EMISSIONSTAG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMISSIONSKAPITAL", DbType.String, LSQLServer, this.EMISSIONSKAPITAL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@USKUERZEL", DbType.String, LSQLServer, this.USKUERZEL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WWW", DbType.String, LSQLServer, this.WWW));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BOERSENSTART", DbType.String, LSQLServer, this.BOERSENSTART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LETZTERHANDELSTAG", DbType.String, LSQLServer, this.LETZTERHANDELSTAG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NETTOKONZERNUMSATZ", DbType.String, LSQLServer, this.NETTOKONZERNUMSATZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BUCHWERT", DbType.String, LSQLServer, this.BUCHWERT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MARKTKAPITALISIERUNG", DbType.String, LSQLServer, this.MARKTKAPITALISIERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BOERSENWERT", DbType.String, LSQLServer, this.BOERSENWERT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSWERT2", DbType.Double, LSQLServer, this.KURSWERT2 * Helper.WaehrungsFaktor(this.WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSDATUM2", DbType.Double, LSQLServer, this.KURSDATUM2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZUSCHL_KAUF", DbType.String, LSQLServer, this.ZUSCHL_KAUF));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZUSCHL_VERW", DbType.String, LSQLServer, this.ZUSCHL_VERW));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KENNUNG", DbType.Int32, LSQLServer, this.KENNUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPEKULATION", DbType.String, LSQLServer, this.SPEKULATION));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UMSATZTEXT", DbType.String, LSQLServer, this.UMSATZTEXT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSPFLEGEDATUM", DbType.Double, LSQLServer, this.KURSPFLEGEDATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IntradayConsorsbank", DbType.String, LSQLServer, this.IntradayConsorsbank));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KennungWikipedia", DbType.String, LSQLServer, this.KennungWikipedia));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IntradayYahoo", DbType.String, LSQLServer, this.IntradayYahoo));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, this.UID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Favorit", DbType.Int32, LSQLServer, Help.CInt(this.Favorit)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LOESCHSCHUTZ", DbType.Int32, LSQLServer, Help.CInt(this.LOESCHSCHUTZ)));
                // @NR is bound last and used only in the WHERE clause of SQLChange.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                blnOpen = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                res = true;

            }
            catch (Exception ex)
            {

                res = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }


            return res;
        }

        /// <summary>
        /// Returns the UPDATE text for Change. Every placeholder here needs a matching parameter in
        /// Change.
        /// </summary>
        private static string SQLChange()
        {
            string sql = "Update AKTIEN set AKTIE = @AKTIE, ";
            try
            {
                sql += "INFO = @INFO, ";
                sql += "LOGO = @LOGO, ";
                sql += "NENNWERT = @NENNWERT, ";
                sql += "AKTIENART = @AKTIENART, ";
                sql += "KURSWERT = @KURSWERT, ";
                sql += "KURSDATUM = @KURSDATUM, ";
                sql += "AUSSCHÜTTUNG = @AUSSCHÜTTUNG, ";
                sql += "AUSSCHDATUM = @AUSSCHDATUM, ";
                sql += "TICKER = @TICKER, ";
                sql += "NAME2 = @NAME2, ";
                sql += "KENNNR = @KENNNR, ";
                sql += "MAX52 = @MAX52, ";
                sql += "DATUM_MAX = @DATUM_MAX, ";
                sql += "MIN52 = @MIN52, ";
                sql += "DATUM_MIN = @DATUM_MIN, ";
                sql += "SEGMENT = @SEGMENT, ";
                sql += "GEB_K_PAUSCHAL = @GEB_K_PAUSCHAL, ";
                sql += "GEB_K_BANKPROVISION = @GEB_K_BANKPROVISION, ";
                sql += "GEB_K_CLEARING = @GEB_K_CLEARING, ";
                sql += "GEB_K_COURTAGE = @GEB_K_COURTAGE, ";
                sql += "GEB_V_PAUSCHAL = @GEB_V_PAUSCHAL, ";
                sql += "GEB_V_BANKPROVISION = @GEB_V_BANKPROVISION, ";
                sql += "GEB_V_CLEARING = @GEB_V_CLEARING, ";
                sql += "GEB_V_COURTAGE = @GEB_V_COURTAGE, ";
                sql += "TICKER2 = @TICKER2, ";
                sql += "SUCHNAME = @SUCHNAME, ";
                sql += "SPLITTINGFAKTOR = @SPLITTINGFAKTOR, ";
                sql += "ANMERKUNGEN = @ANMERKUNGEN, ";
                sql += "VIDEOTEXT_UPDATE = @VIDEOTEXT_UPDATE, ";
                sql += "VT_SENDER = @VT_SENDER, ";
                sql += "VT_SEITE = @VT_SEITE, ";
                sql += "VT_UNTERSEITE = @VT_UNTERSEITE, ";
                sql += "VT_ZEILE = @VT_ZEILE, ";
                sql += "VT_SPALTE = @VT_SPALTE, ";
                sql += "VT_LAENGE = @VT_LAENGE, ";
                sql += "VT_UHRZEIT = @VT_UHRZEIT, ";
                sql += "VT_UHRZEIT_ENDE = @VT_UHRZEIT_ENDE, ";
                sql += "VT_RESERVE1 = @VT_RESERVE1, ";
                sql += "VT_KONTROLL_TEXT = @VT_KONTROLL_TEXT, ";
                sql += "VT_UHRZEIT_DB_BEGINN = @VT_UHRZEIT_DB_BEGINN, ";
                sql += "VT_UHRZEIT_DB_ENDE = @VT_UHRZEIT_DB_ENDE, ";
                sql += "ISIN = @ISIN, ";
                sql += "SEGMENT2 = @SEGMENT2, ";
                sql += "SEGMENT3 = @SEGMENT3, ";
                sql += "AKTIENTYP = @AKTIENTYP, ";
                sql += "BRANCHE = @BRANCHE, ";
                sql += "WAEHRUNG = @WAEHRUNG, ";
                sql += "DIVIDENDE = @DIVIDENDE, ";
                sql += "GEWINN = @GEWINN, ";
                sql += "CASHFLOW = @CASHFLOW, ";
                sql += "STAMMKAPITAL = @STAMMKAPITAL, ";
                sql += "STREUBESITZ = @STREUBESITZ, ";
                sql += "NEUEMISSION = @NEUEMISSION, ";
                sql += "HVLAST = @HVLAST, ";
                sql += "HVNEXT = @HVNEXT, ";
                sql += "WKNBASIS = @WKNBASIS, ";
                sql += "AUSGABEAUFSCHLAG = @AUSGABEAUFSCHLAG, ";
                sql += "INVENTARWERT = @INVENTARWERT, ";
                sql += "EMISSIONSJAHR = @EMISSIONSJAHR, ";
                sql += "EMISSIONSPREIS = @EMISSIONSPREIS, ";
                sql += "EMISSIONSTAG = @EMISSIONSTAG, ";
                sql += "EMISSIONSKAPITAL = @EMISSIONSKAPITAL, ";
                sql += "USKUERZEL = @USKUERZEL, ";
                sql += "WWW = @WWW, ";
                sql += "BOERSENSTART = @BOERSENSTART, ";
                sql += "LETZTERHANDELSTAG = @LETZTERHANDELSTAG, ";
                sql += "NETTOKONZERNUMSATZ = @NETTOKONZERNUMSATZ, ";
                sql += "BUCHWERT = @BUCHWERT, ";
                sql += "MARKTKAPITALISIERUNG = @MARKTKAPITALISIERUNG, ";
                sql += "BOERSENWERT = @BOERSENWERT, ";
                sql += "KURSWERT2 = @KURSWERT2, ";
                sql += "KURSDATUM2 = @KURSDATUM2, ";
                sql += "ZUSCHL_KAUF = @ZUSCHL_KAUF, ";
                sql += "ZUSCHL_VERW = @ZUSCHL_VERW, ";
                sql += "KENNUNG = @KENNUNG, ";
                sql += "SPEKULATION = @SPEKULATION, ";
                sql += "UMSATZTEXT = @UMSATZTEXT, ";
                sql += "KURSPFLEGEDATUM = @KURSPFLEGEDATUM, ";
                sql += "IntradayConsorsbank = @IntradayConsorsbank, ";
                sql += "KennungWikipedia = @KennungWikipedia, ";
                sql += "IntradayYahoo = @IntradayYahoo, ";
                sql += "UID = @UID, ";
                sql += "Favorit = @Favorit, ";
                // The last SET item has no trailing comma, because WHERE follows directly.
                sql += "LOESCHSCHUTZ = @LOESCHSCHUTZ ";
                sql += "WHERE NR = @NR";
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:SQLChange", ex);
                throw;
            }
            return sql;
        }
        #endregion
        /// <summary>
        /// Passes each text property through Help.LaengePruefung with that column's limit. These
        /// numbers mirror SpaltenLaenge_ermitteln, so change both together. LOGO and ANMERKUNGEN
        /// take their limit from Konstante.MaxLaenge_Nachrichtenfeld, which depends on the database
        /// in use.
        /// </summary>
        private void GPruefung(SQLDatenbank LSQLServer)
        {
            try
            {
                this.AKTIE = Help.LaengePruefung(AKTIE, 250);
                this.INFO = Help.LaengePruefung(INFO, 200);
                this.LOGO = Help.LaengePruefung(LOGO, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
                this.TICKER = Help.LaengePruefung(TICKER, 255);
                this.NAME2 = Help.LaengePruefung(NAME2, 20);
                this.WKN = Help.LaengePruefung(WKN, 20);
                this.SEGMENT = Help.LaengePruefung(SEGMENT, 20);
                this.TICKER2 = Help.LaengePruefung(TICKER2, 255);
                this.SUCHNAME = Help.LaengePruefung(SUCHNAME, 255);
                this.ANMERKUNGEN = Help.LaengePruefung(ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
                this.VT_SENDER = Help.LaengePruefung(VT_SENDER, 10);
                this.VT_UHRZEIT = Help.LaengePruefung(VT_UHRZEIT, 5);
                this.VT_UHRZEIT_ENDE = Help.LaengePruefung(VT_UHRZEIT_ENDE, 5);
                this.VT_RESERVE1 = Help.LaengePruefung(VT_RESERVE1, 40);
                this.VT_KONTROLL_TEXT = Help.LaengePruefung(VT_KONTROLL_TEXT, 10);
                this.VT_UHRZEIT_DB_BEGINN = Help.LaengePruefung(VT_UHRZEIT_DB_BEGINN, 5);
                this.VT_UHRZEIT_DB_ENDE = Help.LaengePruefung(VT_UHRZEIT_DB_ENDE, 5);
                this.ISIN = Help.LaengePruefung(ISIN, 30);
                this.SEGMENT2 = Help.LaengePruefung(SEGMENT2, 20);
                this.SEGMENT3 = Help.LaengePruefung(SEGMENT3, 20);
                this.AKTIENTYP = Help.LaengePruefung(AKTIENTYP, 20);
                this.BRANCHE = Help.LaengePruefung(BRANCHE, 20);
                // WAEHRUNG is limited to three characters, which suits codes like EUR.
                this.WAEHRUNG = Help.LaengePruefung(WAEHRUNG, 3);
                this.DIVIDENDE = Help.LaengePruefung(DIVIDENDE, 15);
                this.GEWINN = Help.LaengePruefung(GEWINN, 15);
                this.CASHFLOW = Help.LaengePruefung(CASHFLOW, 15);
                this.STAMMKAPITAL = Help.LaengePruefung(STAMMKAPITAL, 15);
                this.STREUBESITZ = Help.LaengePruefung(STREUBESITZ, 15);
                this.NEUEMISSION = Help.LaengePruefung(NEUEMISSION, 10);
                this.HVLAST = Help.LaengePruefung(HVLAST, 10);
                this.HVNEXT = Help.LaengePruefung(HVNEXT, 10);
                this.WKNBASIS = Help.LaengePruefung(WKNBASIS, 20);
                this.AUSGABEAUFSCHLAG = Help.LaengePruefung(AUSGABEAUFSCHLAG, 5);
                this.INVENTARWERT = Help.LaengePruefung(INVENTARWERT, 15);
                this.EMISSIONSJAHR = Help.LaengePruefung(EMISSIONSJAHR, 10);
                this.EMISSIONSPREIS = Help.LaengePruefung(EMISSIONSPREIS, 15);
                this.EMISSIONSTAG = Help.LaengePruefung(EMISSIONSTAG, 10);
                this.EMISSIONSKAPITAL = Help.LaengePruefung(EMISSIONSKAPITAL, 15);
                this.USKUERZEL = Help.LaengePruefung(USKUERZEL, 20);
                this.WWW = Help.LaengePruefung(WWW, 255);
                this.BOERSENSTART = Help.LaengePruefung(BOERSENSTART, 10);
                this.LETZTERHANDELSTAG = Help.LaengePruefung(LETZTERHANDELSTAG, 10);
                this.NETTOKONZERNUMSATZ = Help.LaengePruefung(NETTOKONZERNUMSATZ, 15);
                this.BUCHWERT = Help.LaengePruefung(BUCHWERT, 15);
                this.MARKTKAPITALISIERUNG = Help.LaengePruefung(MARKTKAPITALISIERUNG, 15);
                this.BOERSENWERT = Help.LaengePruefung(BOERSENWERT, 15);
                this.ZUSCHL_KAUF = Help.LaengePruefung(ZUSCHL_KAUF, 20);
                this.ZUSCHL_VERW = Help.LaengePruefung(ZUSCHL_VERW, 20);
                this.SPEKULATION = Help.LaengePruefung(SPEKULATION, 30);
                this.UMSATZTEXT = Help.LaengePruefung(UMSATZTEXT, 100);
                this.IntradayConsorsbank = Help.LaengePruefung(IntradayConsorsbank, 255);
                this.KennungWikipedia = Help.LaengePruefung(KennungWikipedia, 100);
                this.IntradayYahoo = Help.LaengePruefung(IntradayYahoo, 255);
                this.UID = Help.LaengePruefung(UID, 50);
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:Pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// prüft, ob ein Spaltenname nur aus Buchstaben, Ziffern und Unterstrichen besteht
        /// </summary>
        private static Boolean IstSpaltenname(string LStr_SpaltenName)
        {
            if (string.IsNullOrEmpty(LStr_SpaltenName))
            {
                return false;
            }
            foreach (char Zeichen in LStr_SpaltenName)
            {
                if (!char.IsLetterOrDigit(Zeichen) && Zeichen != '_')
                {
                    return false;
                }
            }
            return true;
        }

        /// <summary>
        /// schreibt nur die aktuellen Spalteninhalte
        /// </summary>
        /// <param name="LStr_SpaltenInhalt"></param>
        /// <param name="con"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        private Boolean GChangeSpaltenname(string LStr_SpaltenName, string LStr_SpaltenInhalt, int LInt_Nr, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean res = false;

            // the complete sql statement to create new changes
            string sql = "Update AKTIEN set " + LStr_SpaltenName + "= @" + LStr_SpaltenName + " WHERE NR = @Nr";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = sql;
            cmd.Connection = con;
            Boolean blnOpen = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@" + LStr_SpaltenName, DbType.String, LSQLServer, LStr_SpaltenInhalt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, LInt_Nr));
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                blnOpen = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                res = true;

            }
            catch (Exception ex)
            {

                res = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_changeSpaltenname", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, con);
            }


            return res;
        }

        /// <summary>
        /// Änderung der Aktie in die Datenbank
        /// </summary>
        public Boolean ChangeSpaltenname(string LStr_SpaltenName, string LStr_SpaltenInhalt, int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean res = false;
            try
            {
                GPruefung(LSQLServer);
                // The name check must stay ahead of building the statement: only letters, digits
                // and underscores may become part of the SQL text.
                if (!IstSpaltenname(LStr_SpaltenName))
                {
                    throw new ArgumentException("Ungültiger Spaltenname", "LStr_SpaltenName");
                }
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                res = GChangeSpaltenname(LStr_SpaltenName, LStr_SpaltenInhalt, LInt_Nr, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ChangeSpaltenname", ex);
                throw;
            }
            return res;
        }
        /// <summary>
        /// Änderung der Aktie in die Datenbank
        /// </summary>
        public Boolean ChangeAktie(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean res = false;
            try
            {
                GPruefung(LSQLServer);
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                res = Change(con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ChangeAktie", ex);
                throw;
            }
            return res;
        }

        #region "Read"


        /// <summary>
        /// Loads the record with the given number, in every database format.
        /// </summary>
        public Boolean ReadNr(long LLon_ID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string STRsql = "Select * from [AKTIEN] WHERE  NR      =@nr ";

            Boolean read_res = false;

            try
            {
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    // The long ID is bound as Int32.
                    ParameterListe.Add(FIMANDatenbank.Parameter("@nr", DbType.Int32, LSQLServer, LLon_ID));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readNr", ex);
                throw;
            }

            return read_res;
        }


        /// <summary>
        /// Looks up by WKN, stored in column KENNNR, in every database format like ReadNr.
        /// </summary>
        public Boolean ReadKENNNR(string LStr_WKN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string STRsql = "Select * from [AKTIEN] WHERE  KENNNR      =@WKN ";

            Boolean read_res = false;

            try
            {
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LStr_WKN));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readKENNNR", ex);
                throw;
            }

            return read_res;
        }

        /// <summary>
        /// Matches on name, WKN or ISIN, whichever hits. With several matches the last row read is
        /// kept, see Read.
        /// </summary>
        public Boolean ReadAktieWknIsin(string LStr_Aktienname, string LStr_WKN, string LStr_ISIN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean read_res = false;

            try
            {
                string STRsql = "Select * from [AKTIEN] WHERE  AKTIE   =@Aktie OR KENNNR = @WKN OR ISIN = @ISIN ";

                // Both branches run the same statement; the format check only chooses between two
                // identical paths.
                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Aktie", DbType.String, LSQLServer, LStr_Aktienname));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LStr_WKN));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, LStr_ISIN));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Aktie", DbType.String, LSQLServer, LStr_Aktienname));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LStr_WKN));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, LStr_ISIN));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readAktieWknIsin", ex);
                throw;
            }

            return read_res;
        }
        public Boolean ReadAktieIsin(string LStr_Aktienname, string LStr_ISIN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean read_res = false;

            try
            {
                string STRsql = "Select * from [AKTIEN] WHERE  ISIN = @ISIN ";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Aktie", DbType.String, LSQLServer, LStr_Aktienname));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, LStr_ISIN));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Aktie", DbType.String, LSQLServer, LStr_Aktienname));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, LStr_ISIN));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readAktieWknIsin", ex);
                throw;
            }

            return read_res;
        }

        public Boolean ReadAktieWKN(string LStr_Aktienname, string LStr_WKN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean read_res = false;

            try
            {
                string STRsql = "Select * from [AKTIEN] WHERE  KENNNR = @WKN";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Aktie", DbType.String, LSQLServer, LStr_Aktienname));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LStr_WKN));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Aktie", DbType.String, LSQLServer, LStr_Aktienname));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LStr_WKN));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readAktieWknIsin", ex);
                throw;
            }

            return read_res;
        }
        public Boolean ReadAktie(string LStr_Aktienname, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean read_res = false;

            try
            {
                string STRsql = "Select * from [AKTIEN] WHERE  AKTIE   =@Aktie";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Aktie", DbType.String, LSQLServer, LStr_Aktienname));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Aktie", DbType.String, LSQLServer, LStr_Aktienname));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readAktie", ex);
                throw;
            }

            return read_res;
        }

        /// <summary>
        /// Loads the first of the records whose given column equals the value, ordered by AKTIE.
        /// Because Read keeps the last row read, the record alphabetically last wins.
        /// </summary>
        public Boolean readQuellDB(string LStr_Quell_DB, string LStr_Quell_DB_Inhalt, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean read_res = false;

            try
            {
                // The column name goes straight into the WHERE clause, so it is checked before the
                // statement is built. An empty or null name, or one with spaces or brackets,
                // throws ArgumentException.
                if (!IstSpaltenname(LStr_Quell_DB))
                {
                    throw new ArgumentException("Ungültiger Spaltenname", "LStr_Quell_DB");
                }

                string STRsql = "select * from AKTIEN where " + LStr_Quell_DB + "= @Quellinhalt order by AKTIE";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@QuellInhalt", DbType.String, LSQLServer, LStr_Quell_DB_Inhalt));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@QuellInhalt", DbType.String, LSQLServer, LStr_Quell_DB_Inhalt));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readQuellDB", ex);
                throw;
            }

            return read_res;
        }

        public Boolean ReadSuchtext(string LStr_Suchtext, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean read_res = false;
            try
            {
                int tmpInt; int.TryParse(LStr_Suchtext, out tmpInt);
                string STRsql = "Select * from [AKTIEN] WHERE  NR      =@nr OR     AKTIE   =@Suchtext1 OR     KENNNR  =@Suchtext2 OR     ISIN    =@Suchtext3 OR     TICKER  =@Suchtext4 ";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@nr", DbType.Int32, LSQLServer, tmpInt));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext1", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 250)));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext2", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 20)));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext3", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 30)));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext4", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 255)));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@nr", DbType.Int32, LSQLServer, tmpInt));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext1", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 250)));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext2", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 20)));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext3", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 30)));
                    ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext4", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 255)));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readSuchtext", ex);
                throw;
            }

            return read_res;
        }

        /// <summary>
        /// Reads by ISIN. The value is limited to 250 characters, not the 30 used for the column.
        /// </summary>
        public Boolean ReadISIN(string LStr_ISIN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean read_res = false;
            try
            {
                string STRsql = "Select * from [AKTIEN] WHERE  ISIN    =@ISIN ";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, Help.LaengePruefung(LStr_ISIN, 250)));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, Help.LaengePruefung(LStr_ISIN, 250)));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readSuchtext", ex);
                throw;
            }

            return read_res;
        }
        /// <summary>
        /// Reads by WKN (column KENNNR). The value is limited to 250 characters.
        /// </summary>
        public Boolean ReadWKN(string LStr_WKN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean read_res = false;
            try
            {
                string STRsql = "Select * from [AKTIEN] WHERE  KENNNR    =@WKN ";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, Help.LaengePruefung(LStr_WKN, 250)));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, Help.LaengePruefung(LStr_WKN, 250)));

                    read_res = this.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readSuchtext", ex);
                throw;
            }

            return read_res;
        }

        /// <summary>
        /// Removes a security together with its dependent rows. AKTIENKURSE and AKTIEN_KGV rows are
        /// matched by either the name or the number text. FIMANAktienInfo is cleared before the
        /// master row in AKTIEN goes last, so no step needs the master row to be gone first. The
        /// first failure stops the sequence and rethrows, so some tables may already be cleared
        /// while the master row still exists.
        /// </summary>
        public static Boolean Delete(string LStr_Aktiename_Kurse, string LStr_AktienNummer, string LStr_Aktiename_Nummer, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean res1 = false;
            try { 
                
                // The names are built into the SQL text as literals, so single quotes are doubled.
                // For example, O'Neil becomes 'O''Neil'. Both names are trimmed first, so
                // surrounding blanks in the stored AKTIENFIRMA would not match.
                FIMANDatenbank.Datenbank_Befehl("Delete from AKTIENKURSE where AKTIENFIRMA='" + LStr_Aktiename_Kurse.Trim().Replace("'", "''") + "' or AKTIENFIRMA='" + LStr_Aktiename_Nummer.Trim().Replace("'", "''") + "'", LSQLServer, LMandant);
            FIMANAktienInfo.Delete(Helper.ConvertToInteger(LStr_Aktiename_Nummer), LStr_Aktiename_Kurse, LSQLServer, LMandant);
            FIMANDatenbank.Datenbank_Befehl("Delete From AKTIEN_KGV WHERE AKTIENFIRMA='" + LStr_Aktiename_Kurse.Trim().Replace("'", "''") + "' or AKTIENFIRMA='" + LStr_Aktiename_Nummer.Trim().Replace("'", "''") + "'", LSQLServer, LMandant);
            // The number is converted to an integer before being appended, so only a numeric value
            // reaches the SQL text.
            FIMANDatenbank.Datenbank_Befehl("Delete From AKTIEN WHERE NR = " + Helper.ConvertToInteger(LStr_AktienNummer), LSQLServer, LMandant);

                res1 = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_delete", ex);
                throw;

            }
            return res1;
        }


        /// <summary>
        /// Runs the given SELECT and copies the row into this object. Every row is read in turn, so
        /// when several rows match, the last one read wins. With no rows the properties keep their
        /// old values and false is returned. The parameters are copied onto a fresh command, so the
        /// caller's list can be reused. The connection is closed in finally only if conOpen
        /// reported that it opened it.
        /// </summary>
        public Boolean Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean res = false;


            {
                Boolean blnOpen = false;

                try
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.Connection = con;
                    cmd.CommandText = LStr_SQL;

                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    foreach (DbParameter Parameter in ParameterListe)
                    {
                        cmd.Parameters.Add(FIMANDatenbank.Parameter(Parameter.ParameterName, Parameter.DbType, LSQLServer, Parameter.Value));
                    }

                    blnOpen = FIMANDatenbank.conOpen(con);
                    DbDataReader myDataReader;
                    myDataReader = cmd.ExecuteReader();
                    // Each matching row overwrites all fields of this instance; result order
                    // decides which record remains.
                    while (myDataReader.Read())
                    {
                        res = Auslesen(myDataReader);
                    }
                }
                catch (Exception ex)
                {


                    res = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_read", ex);
                    throw;
                }
                finally
                {
                    //---------------------------------
                    //close Connection
                    FIMANDatenbank.conClose(blnOpen, con);
                }
            }
            return res;
        }

        /// <summary>
        /// Fills every property from the current reader row and returns true once all columns were
        /// read. A missing column or conversion error is logged and rethrown. WAEHRUNG is read
        /// first because the amount columns below are divided by its currency factor.
        /// </summary>
        private Boolean Auslesen(DbDataReader myDataReader)
        {
            Boolean res = false;
            try
            {
                this.NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                this.WAEHRUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                this.AKTIE = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIE");
                this.LOGO = FIMANDatenbank.StringMyDataReader(myDataReader, "LOGO");
                this.INFO = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                // Amounts are stored scaled by the currency factor and divided back here. For
                // example, with a factor of 100 a stored 2500 reads as 25. AKTIENART and date
                // values are not scaled. Add and ChangeAktie multiply the amounts by the factor
                // again when writing them back.
                this.NENNWERT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "NENNWERT")/Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.AKTIENART = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AKTIENART");
                this.KURSWERT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSWERT")/Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.KURSDATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSDATUM");
                this.AUSSCHÜTTUNG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSSCHÜTTUNG");
                this.AUSSCHDATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSSCHDATUM");
                this.TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "TICKER");
                this.NAME2 = FIMANDatenbank.StringMyDataReader(myDataReader, "NAME2");
                this.WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "KENNNR");
                this.MAX52 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "MAX52");
                this.DATUM_MAX = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM_MAX");
                this.MIN52 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "MIN52");
                this.DATUM_MIN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM_MIN");
                this.SEGMENT = FIMANDatenbank.StringMyDataReader(myDataReader, "SEGMENT");
                this.GEB_K_PAUSCHAL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEB_K_PAUSCHAL") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.GEB_K_BANKPROVISION = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEB_K_BANKPROVISION") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.GEB_K_CLEARING = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEB_K_CLEARING") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.GEB_K_COURTAGE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEB_K_COURTAGE") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.GEB_V_PAUSCHAL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEB_V_PAUSCHAL") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.GEB_V_BANKPROVISION = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEB_V_BANKPROVISION") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.GEB_V_CLEARING = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEB_V_CLEARING") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.GEB_V_COURTAGE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEB_V_COURTAGE") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.TICKER2 = FIMANDatenbank.StringMyDataReader(myDataReader, "TICKER2");
                this.SUCHNAME = FIMANDatenbank.StringMyDataReader(myDataReader, "SUCHNAME");
                this.SPLITTINGFAKTOR = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPLITTINGFAKTOR");
                this.ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                this.VIDEOTEXT_UPDATE = FIMANDatenbank.IntMyDataReader(myDataReader, "VIDEOTEXT_UPDATE");
                this.VT_SENDER = FIMANDatenbank.StringMyDataReader(myDataReader, "VT_SENDER");
                this.VT_SEITE = FIMANDatenbank.IntMyDataReader(myDataReader, "VT_SEITE");
                this.VT_UNTERSEITE = FIMANDatenbank.IntMyDataReader(myDataReader, "VT_UNTERSEITE");
                this.VT_ZEILE = FIMANDatenbank.IntMyDataReader(myDataReader, "VT_ZEILE");
                this.VT_SPALTE = FIMANDatenbank.IntMyDataReader(myDataReader, "VT_SPALTE");
                this.VT_LAENGE = FIMANDatenbank.IntMyDataReader(myDataReader, "VT_LAENGE");
                this.VT_UHRZEIT = FIMANDatenbank.StringMyDataReader(myDataReader, "VT_UHRZEIT");
                this.VT_UHRZEIT_ENDE = FIMANDatenbank.StringMyDataReader(myDataReader, "VT_UHRZEIT_ENDE");
                this.VT_RESERVE1 = FIMANDatenbank.StringMyDataReader(myDataReader, "VT_RESERVE1");
                this.VT_KONTROLL_TEXT = FIMANDatenbank.StringMyDataReader(myDataReader, "VT_KONTROLL_TEXT");
                this.VT_UHRZEIT_DB_BEGINN = FIMANDatenbank.StringMyDataReader(myDataReader, "VT_UHRZEIT_DB_BEGINN");
                this.VT_UHRZEIT_DB_ENDE = FIMANDatenbank.StringMyDataReader(myDataReader, "VT_UHRZEIT_DB_ENDE");
                this.ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                this.SEGMENT2 = FIMANDatenbank.StringMyDataReader(myDataReader, "SEGMENT2");
                this.SEGMENT3 = FIMANDatenbank.StringMyDataReader(myDataReader, "SEGMENT3");
                this.AKTIENTYP = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENTYP");
                this.BRANCHE = FIMANDatenbank.StringMyDataReader(myDataReader, "BRANCHE");
                this.DIVIDENDE = FIMANDatenbank.StringMyDataReader(myDataReader, "DIVIDENDE");
                this.GEWINN = FIMANDatenbank.StringMyDataReader(myDataReader, "GEWINN");
                this.CASHFLOW = FIMANDatenbank.StringMyDataReader(myDataReader, "CASHFLOW");
                this.STAMMKAPITAL = FIMANDatenbank.StringMyDataReader(myDataReader, "STAMMKAPITAL");
                this.STREUBESITZ = FIMANDatenbank.StringMyDataReader(myDataReader, "STREUBESITZ");
                this.NEUEMISSION = FIMANDatenbank.StringMyDataReader(myDataReader, "NEUEMISSION");
                this.HVLAST = FIMANDatenbank.StringMyDataReader(myDataReader, "HVLAST");
                this.HVNEXT = FIMANDatenbank.StringMyDataReader(myDataReader, "HVNEXT");
                this.WKNBASIS = FIMANDatenbank.StringMyDataReader(myDataReader, "WKNBASIS");
                this.AUSGABEAUFSCHLAG = FIMANDatenbank.StringMyDataReader(myDataReader, "AUSGABEAUFSCHLAG");
                this.INVENTARWERT = FIMANDatenbank.StringMyDataReader(myDataReader, "INVENTARWERT");
                this.EMISSIONSJAHR = FIMANDatenbank.StringMyDataReader(myDataReader, "EMISSIONSJAHR");
                this.EMISSIONSPREIS = FIMANDatenbank.StringMyDataReader(myDataReader, "EMISSIONSPREIS");
                this.EMISSIONSTAG = FIMANDatenbank.StringMyDataReader(myDataReader, "EMISSIONSTAG");
                this.EMISSIONSKAPITAL = FIMANDatenbank.StringMyDataReader(myDataReader, "EMISSIONSKAPITAL");
                this.USKUERZEL = FIMANDatenbank.StringMyDataReader(myDataReader, "USKUERZEL");
                this.WWW = FIMANDatenbank.StringMyDataReader(myDataReader, "WWW");
                this.BOERSENSTART = FIMANDatenbank.StringMyDataReader(myDataReader, "BOERSENSTART");
                this.LETZTERHANDELSTAG = FIMANDatenbank.StringMyDataReader(myDataReader, "LETZTERHANDELSTAG");
                this.NETTOKONZERNUMSATZ = FIMANDatenbank.StringMyDataReader(myDataReader, "NETTOKONZERNUMSATZ");
                this.BUCHWERT = FIMANDatenbank.StringMyDataReader(myDataReader, "BUCHWERT");
                this.MARKTKAPITALISIERUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "MARKTKAPITALISIERUNG");
                this.BOERSENWERT = FIMANDatenbank.StringMyDataReader(myDataReader, "BOERSENWERT");
                this.KURSWERT2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSWERT2") / Helper.WaehrungsFaktor(this.WAEHRUNG);
                this.KURSDATUM2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSDATUM2");
                this.ZUSCHL_KAUF = FIMANDatenbank.StringMyDataReader(myDataReader, "ZUSCHL_KAUF");
                this.ZUSCHL_VERW = FIMANDatenbank.StringMyDataReader(myDataReader, "ZUSCHL_VERW");
                this.KENNUNG = FIMANDatenbank.IntMyDataReader(myDataReader, "KENNUNG");
                this.SPEKULATION = FIMANDatenbank.StringMyDataReader(myDataReader, "SPEKULATION");
                this.UMSATZTEXT = FIMANDatenbank.StringMyDataReader(myDataReader, "UMSATZTEXT");
                this.KURSPFLEGEDATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KURSPFLEGEDATUM");
                // Favorit and LOESCHSCHUTZ are stored as integers: 0 reads as false and any other
                // value as true.
                this.Favorit = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "Favorit"));
                this.LOESCHSCHUTZ = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "LOESCHSCHUTZ"));
                // DIVIDENDE_DATUM is read here and written by Add only; ChangeAktie leaves the
                // stored value as it is.
                this.DIVIDENDE_DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DIVIDENDE_DATUM");
                this.UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
                this.IntradayConsorsbank = FIMANDatenbank.StringMyDataReader(myDataReader, "IntradayConsorsbank");
                this.KennungWikipedia = FIMANDatenbank.StringMyDataReader(myDataReader, "KennungWikipedia");
                this.IntradayYahoo = FIMANDatenbank.StringMyDataReader(myDataReader, "IntradayYahoo");
                res = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_auslesen", ex);
                throw;
            }
            return res;

        }

        #endregion


        #region "ReadListe"



        /// <summary>
        /// Returns each distinct WAEHRUNG value once, because of the GROUP BY. A null or empty
        /// currency may show up as its own entry depending on StringMyDataReader.
        /// </summary>
        public static List<string> Waehrungen_ermitteln(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<string> Liste = new List<string>();

            string STRsql = "";
            STRsql = "Select WAEHRUNG from AKTIEN GROUP BY WAEHRUNG ";

            try
            {
                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    // The connection is opened before the command is attached, and closed in the
                    // inner finally only if conOpen opened it.
                    Boolean blnOpen = FIMANDatenbank.conOpen(con);
                    cmd.Connection = con;
                    cmd.CommandText = STRsql;

                    DbDataReader myDataReader;
                    myDataReader = cmd.ExecuteReader();
                    try
                    {
                        while (myDataReader.Read())
                        {
                            string Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                            Liste.Add(Waehrung);
                        }
                        myDataReader.Close();
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(blnOpen, con);
                    }
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    Boolean blnOpen = FIMANDatenbank.conOpen(con);
                    cmd.Connection = con;
                    cmd.CommandText = STRsql;

                    DbDataReader myDataReader;
                    myDataReader = cmd.ExecuteReader();
                    try
                    {
                        while (myDataReader.Read())
                        {
                            string Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                            Liste.Add(Waehrung);
                        }
                        myDataReader.Close();
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(blnOpen, con);
                    }
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_Waehrungen_ermitteln", ex);
                throw;
            }

            return Liste;
        }

        #endregion




        #region " ReadListe "



        /// <summary>
        /// Runs a SELECT and builds one new object per row, in the query's order. An empty result
        /// gives an empty list, not null. A row is added only when Auslesen returns true.
        /// </summary>
        private static List<FIMANAktienName> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANAktienName> AktiennListe = new List<FIMANAktienName>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            Boolean blnOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter Parameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(Parameter.ParameterName, Parameter.DbType, LSQLServer, Parameter.Value));
                }

                blnOpen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader;

                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienName AktienName = new FIMANAktienName();
                    if (AktienName.Auslesen(myDataReader))
                    {
                        AktiennListe.Add(AktienName);
                    }
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_readListe", ex);
                throw;
            }
            finally
            {
                //---------------------------------
                //close Connection
                FIMANDatenbank.conClose(blnOpen, con);
            }

            return AktiennListe;
        }

        /// <summary>
        /// Lists shares and statistics (indices), that is AKTIENART 0 and 8. The enum values are
        /// cast to int and written into the SQL text.
        /// </summary>
        public static List<FIMANAktienName> ReadListe_AktieIndexes(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();
            try
            {
                //liest erstmal alle Werte
                string STRsql = "Select * from [AKTIEN] where aktien.AKTIENART=" + ((int)FIMANAktienName.AktieArt.Aktie) + " or aktien.AKTIENART = " + ((int)FIMANAktienName.AktieArt.Statistik) +" order by AKTIE ASC";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ReadListe_AktieIndexes", ex);
                throw;
            }


            return liste;
        }

        /// <summary>
        /// Lists records whose Favorit column is 1, sorted by name.
        /// </summary>
        public static List<FIMANAktienName> ReadListe_Favoriten(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();
            try
            {
                //liest erstmal alle Werte
                string STRsql = "Select * from [AKTIEN] where Favorit=1 order by AKTIE ASC";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ReadListe_Favoriten", ex);
                throw;
            }

            return liste;
        }

        /// <summary>
        /// Reads a text file line by line with the system ANSI code page. Empty lines and any line
        /// containing "REM:" anywhere are skipped; every other line is kept unchanged as one entry.
        /// </summary>
        public static ArrayList ReadListe_OnvistaDe_aus_Datei(string LStr_Filename)
        {
            ArrayList INHALT = new ArrayList();
            try
            {
                using (StreamReader Tabelle = new StreamReader(LStr_Filename, Encoding.Default))
                {                    
                    StringBuilder SB = new StringBuilder();                    
                    while (!Tabelle.EndOfStream)
                    {
                        string strCsvLine = Tabelle.ReadLine();
                        // A line is dropped when "REM:" occurs anywhere in it, not only at the
                        // start.
                        if (strCsvLine != "" && strCsvLine.IndexOf("REM:") == -1)
                        {
                            INHALT.Add(strCsvLine);
                        }
                    }
                }

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_ReadListe_OnvistaDe_aus_Datei", ex);
                throw;
            }

            return INHALT;
        }


        /// <summary>
        /// Lists records with a non-empty ticker. A NULL ticker does not satisfy != '' in SQL, so
        /// such rows are left out as well.
        /// </summary>
        public static List<FIMANAktienName> ReadListe_Ticker(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();
            try
            {
                //liest erstmal alle Werte
                string STRsql = "Select * from [AKTIEN] where aktien.ticker != '' order by AKTIE ASC";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ReadListe_Ticker", ex);
                throw;
            }

            return liste;
        }

        /// <summary>
        /// Lists records with a non-empty ISIN. NULL ISINs are excluded the same way.
        /// </summary>
        public static List<FIMANAktienName> ReadListe_ISIN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();
            try
            {
                //liest erstmal alle Werte
                string STRsql = "Select * from [AKTIEN] where aktien.isin != '' order by AKTIE ASC";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ReadListe_ISIN", ex);
                throw;
            }

            return liste;
        }


        /// <summary>
        /// Like ReadListe_ISIN but limited to one segment.
        /// </summary>
        public static List<FIMANAktienName> ReadListe_Segment(string LStr_Segment, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();
            try
            {
                //liest erstmal alle Werte
                string STRsql = "Select * from [AKTIEN] where aktien.isin != '' AND Segment = @Segment order by AKTIE ASC";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Segment", DbType.String, LSQLServer, LStr_Segment));
                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Segment", DbType.String, LSQLServer, LStr_Segment));
                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ReadListe_Segment", ex);
                throw;
            }

            return liste;
        }


        /// <summary>
        /// Reads tickers from a file, one per non-empty line, appends LStr_Erweiterung to each, and
        /// joins them into comma-separated groups. Each group is stored in the TICKER of a new
        /// object.
        /// </summary>
        public static List<FIMANAktienName> ReadListe_Ticker_aus_Datei(string LStr_Filename, string LStr_Erweiterung)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();
            ArrayList INHALT = new ArrayList();
            try
            {
                using (StreamReader Tabelle = new StreamReader(LStr_Filename, Encoding.Default))
                {
                    StringBuilder SB = new StringBuilder();
                    while (!Tabelle.EndOfStream)
                    {
                        string strCsvLine = Tabelle.ReadLine();
                        if (strCsvLine != "")
                        {
                            INHALT.Add(strCsvLine);
                        }
                    }
                }
                int int_Anzahl = INHALT.Count;
                int int_Anzahl2 = 0;
                string str_Ticker = "";
                //ist die Datei Kommagetrennt, dann müssen 4 zusammengefaßt werden.
                foreach (string Ticker in INHALT)
                {
                    if (int_Anzahl2 == 0)
                    {
                        str_Ticker = Ticker + LStr_Erweiterung;
                        int_Anzahl2 = int_Anzahl2 + 1;
                    }
                    else
                    {
                        if (int_Anzahl2 < 5)
                        {
                            str_Ticker = str_Ticker + "," + Ticker + LStr_Erweiterung;
                            int_Anzahl2 = int_Anzahl2 + 1;
                        }
                        else
                        {
                            FIMANAktienName AKTIENTICKER = new FIMANAktienName();
                            AKTIENTICKER.TICKER = str_Ticker;
                            liste.Add(AKTIENTICKER);

                            int_Anzahl2 = 0;
                            str_Ticker = Ticker + LStr_Erweiterung;
                            int_Anzahl2 = int_Anzahl2 + 1;
                        }
                    }
                }
                if (int_Anzahl2 > 0)
                {
                    FIMANAktienName AKTIENTICKER = new FIMANAktienName();
                    AKTIENTICKER.TICKER = str_Ticker;
                    liste.Add(AKTIENTICKER);
                }

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_ReadListe_Ticker_aus_Datei", ex);
                throw;
            }



            return liste;
        }
        /// <summary>
        /// Returns a fixed list of two entries without touching the database; the parameters are
        /// not used.
        /// </summary>
        public static List<FIMANAktienName> ReadListe_Ticker_MOD(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();
            try
            {
                //Commerzbank
                FIMANAktienName AKTIENTICKER = new FIMANAktienName();
                AKTIENTICKER.AKTIE = "Commerzbanz AG";
                AKTIENTICKER.TICKER = "CBK";
                AKTIENTICKER.WAEHRUNG = "EUR";
                liste.Add(AKTIENTICKER);

                AKTIENTICKER = new FIMANAktienName();
                AKTIENTICKER.AKTIE = "Deutsche Bank AG";
                AKTIENTICKER.TICKER = "DBK";
                AKTIENTICKER.WAEHRUNG = "EUR";
                liste.Add(AKTIENTICKER);

            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_ReadListe_Ticker_MOD", ex);
                throw;
            }

            return liste;
        }



        /// <summary>
        /// Runs the given SELECT, or lists all records by name when the text is empty. A null text
        /// is not replaced by the default.
        /// </summary>
        public static List<FIMANAktienName> ReadListe(string LStrSQL, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();
            try
            {
                //liest erstmal alle Werte
                if (LStrSQL == "")
                {
                    LStrSQL = "Select * from [AKTIEN] order by AKTIE ASC";
                }
                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(LStrSQL, con, ParameterListe, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(LStrSQL, con, ParameterListe, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ReadListe", ex);
                throw;
            }

            return liste;
        }
        /// <summary>
        /// Lists records of one segment in database order; unlike ReadListe_Segment, the ISIN is
        /// not required.
        /// </summary>
        public static List<FIMANAktienName> ReadListeSegment(string LStr_Segment, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();


            try
            {
                //'liest erstmal alle Werte
                string STRsql = "select * from AKTIEN where SEGMENT=@Segment";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Segment", DbType.String, LSQLServer, LStr_Segment));
                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    ParameterListe.Add(FIMANDatenbank.Parameter("@Segment", DbType.String, LSQLServer, LStr_Segment));
                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }

            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ReadListeSegment", ex);
                throw;
            }

            return liste;
        }

        /// <summary>
        /// Returns the LInt_Anzahl most recently numbered records, highest NR first. The count is
        /// an int, so only digits reach the SQL text.
        /// </summary>
        public static List<FIMANAktienName> ReadListeNeueWerte(int LInt_Anzahl, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienName> liste = new List<FIMANAktienName>();


            try
            {
                //'liest erstmal alle Werte
                string STRsql = "select top " + LInt_Anzahl.ToString() + " * from AKTIEN order by nr DESC";

                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {

                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
                else
                {

                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    List<DbParameter> ParameterListe = new List<DbParameter>();

                    liste = ReadListe(STRsql, con, ParameterListe, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ReadListeNeueWerte", ex);
                throw;
            }

            return liste;
        }
        /// <summary>
        /// Ermitteln der länge einer Datenbankspalte
        /// </summary>
        /// <param name="LStr_SpaltenName"></param>
        /// <returns></returns>

        public static int SpaltenLaenge_ermitteln(string LStr_SpaltenName)
        {
            int res2 = 0;

            try
            {
                switch (LStr_SpaltenName)
                {
                    case "AKTIE":
                        res2 = 250;
                        break;
                    case "LOGO":
                        res2 = 10000;
                        break;
                    case "INFO":
                        res2 = 200;
                        break;
                    case "TICKER":
                        res2 = 255;
                        break;
                    case "NAME2":
                        res2 = 20;
                        break;
                    case "KENNNR":
                        res2 = 20;
                        break;
                    case "SEGMENT":
                        res2 = 20;
                        break;
                    case "SEGMENT2":
                        res2 = 20;
                        break;
                    case "SEGMENT3":
                        res2 = 20;
                        break;
                    case "TICKER2":
                        res2 = 255;
                        break;
                    case "SUCHNAME":
                        res2 = 255;
                        break;
                    case "ANMERKUNGEN":
                        res2 = 10000;
                        break;
                    case "VT_SENDER":
                        res2 = 10;
                        break;
                    case "ISIN":
                        res2 = 30;
                        break;
                    case "AKTIENTYP":
                        res2 = 20;
                        break;
                    case "BRANCHE":
                        res2 = 20;
                        break;
                    case "WAEHRUNG":
                        res2 = 3;
                        break;
                    case "DIVIDENDE":
                        res2 = 15;
                        break;
                    case "GEWINN":
                        res2 = 15;
                        break;
                    case "CASHFLOW":
                        res2 = 15;
                        break;
                    case "STAMMKAPITAL":
                        res2 = 15;
                        break;
                    case "STREUBESITZ":
                        res2 = 15;
                        break;
                    case "NEUEMISSION":
                        res2 = 10;
                        break;
                    case "HVLAST":
                        res2 = 10;
                        break;
                    case "HVNEXT":
                        res2 = 10;
                        break;
                    case "WKNBASIS":
                        res2 = 20;
                        break;
                    case "AUSGABEAUFSCHLAG":
                        res2 = 5;
                        break;
                    case "INVENTARWERT":
                        res2 = 15;
                        break;
                    case "EMISSIONSJAHR":
                        res2 = 10;
                        break;
                    case "EMISSIONSPREIS":
                        res2 = 15;
                        break;
                    case "EMISSIONSTAG":
                        res2 = 10;
                        break;
                    case "USKUERZEL":
                        res2 = 20;
                        break;
                    case "WWW":
                        res2 = 255;
                        break;
                    case "BOERSENSTART":
                        res2 = 10;
                        break;
                    case "BUCHWERT":
                        res2 = 15;
                        break;
                    case "MARKTKAPITALISIERUNG":
                        res2 = 15;
                        break;
                    case "SPEKULATION":
                        res2 = 30;
                        break;
                    case "UMSATZTEXT":
                        res2 = 100;
                        break;
                    case "UID":
                        res2 = 50;
                        break;
                    case "IntradayConsorsbank":
                        res2 = 255;
                        break;
                    case "IntradayYahoo":
                        res2 = 255;
                        break;
                    case "KennungWikipedia":
                        res2 = 100;
                        break;
                    default:
                        res2 = 0;
                        break;
                }

            }
            catch (Exception)
            {
                throw;
            }

            return res2;
        }

        /// <summary>
        /// liest die Aktie mit der angegebenen Nummer in das übergebene Objekt
        /// </summary>
        /// <returns></returns>
        public static FIMANAktienName AktienStamm_Auswahl_Klasse(FIMANAktienName AktienName, long LLon_ID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                AktienName.ReadNr(LLon_ID, LSQLServer, LMandant);
                return AktienName;

            }
            catch (Exception)
            {
                throw;
            }
        }
        /// <summary>
        /// liest die Aktie zu Nummer, Name, WKN, ISIN oder Ticker in das übergebene Objekt
        /// </summary>
        /// <returns></returns>
        public static FIMANAktienName AktienStamm_Auswahl_Klasse(FIMANAktienName AktienName, string LStr_Aktiename_Kurse, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {

                // Non-numeric input leaves tmpInt at 0, so the number condition then only matches
                // NR 0.
                int tmpInt; int.TryParse(LStr_Aktiename_Kurse, out tmpInt);
                string STRsql = "Select * from [AKTIEN] WHERE  NR      =@nr OR     AKTIE   =@Suchtext1 OR     KENNNR  =@Suchtext2 OR     ISIN    =@Suchtext3 OR     TICKER  =@Suchtext4 ";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> ParameterListe = new List<DbParameter>();

                ParameterListe.Add(FIMANDatenbank.Parameter("@nr", DbType.Int32, LSQLServer, tmpInt));
                ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext1", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Aktiename_Kurse, 250)));
                ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext2", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Aktiename_Kurse, 20)));
                ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext3", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Aktiename_Kurse, 30)));
                ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext4", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Aktiename_Kurse, 255)));
                //- liest die Daten zur Bedingung aus der bestehende Datenbanktabelle aus
                AktienName.Read(STRsql, ParameterListe, con, LMandant, LSQLServer);

                return AktienName;

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:AktienStamm_Auswahl_Klasse", ex);
                throw;
            }
        }

        /// <summary>
        /// Looks this record up by its own WKN, search name, ticker 2, ticker or ISIN, and
        /// overwrites its properties with the match.
        /// </summary>
        public Boolean AktienStamm_suchen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean res = false;
            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                res = AktienStamm_suchen(con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:AktienStamm_suchen", ex);
                throw;
            }
            return res;
        }
        /// <summary>
        /// ermittelt die Aktiennummer, eigentlich brauchen wir hier nicht mehr suchen, da ja keine Neuen Namen entstehen können.
        /// </summary>
        /// <returns></returns>
        private Boolean AktienStamm_suchen(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean res = false;

            // Any single identifier is enough to match. With several matches ordered by AKTIE,
            // Read semantics leave the alphabetically last one. A null property still gets a
            // parameter, and NULL never matches with =.
            string sql = "Select * from AKTIEN where (KENNNR=@Kennnr or SUCHNAME=@Suchname or TICKER2=@Ticker2 or TICKER=@Ticker or ISIN=@ISIN ) order by AKTIE";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            Boolean blnOpen = false;

            try
            {
                cmd.CommandText = (sql);
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kennnr", DbType.String, LSQLServer, this.WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Suchname", DbType.String, LSQLServer, this.SUCHNAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ticker2", DbType.String, LSQLServer, this.TICKER2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ticker", DbType.String, LSQLServer, this.TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, this.ISIN));

                blnOpen = FIMANDatenbank.conOpen(con);
                {
                    DbDataReader myDataReader = cmd.ExecuteReader();
                    while (myDataReader.Read())
                    {
                        res = Auslesen(myDataReader);
                    }
                }

            }
            catch (Exception ex)
            {

                res = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_AktienStamm_suchen", ex);
                throw;
            }
            finally
            {
                //close Connection
                FIMANDatenbank.conClose(blnOpen, con);
            }

            return res;
        }



        #endregion


        /// <summary>
        /// erstellt eine Combobox
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="cboGesellschaft"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>

        public static void CreateDataTable_AKTIEN(string LStr_SQL, ComboBox cboGesellschaft, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DataSet ds = new DataSet();
                CreateDataTable_AKTIEN(LStr_SQL, (Control)cboGesellschaft, LSQLServer, LMandant, ds);
                DataView myDataView = ds.Tables["AKTIEN"].DefaultView;
                cboGesellschaft.DataSource = myDataView;
                cboGesellschaft.DisplayMember = "AKTIE";
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:CreateDataTable_AKTIEN", ex);
                throw;
            }
        }
        /// <summary>
        /// erstellt eine Listbox
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="cboGesellschaft"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        public static void CreateDataTable_AKTIEN(string LStr_SQL, ListBox cboGesellschaft, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DataSet ds = new DataSet();
                CreateDataTable_AKTIEN(LStr_SQL, (Control)cboGesellschaft, LSQLServer, LMandant, ds);
                DataView myDataView = ds.Tables["AKTIEN"].DefaultView;
                cboGesellschaft.DataSource = myDataView;
                cboGesellschaft.DisplayMember = "AKTIE";
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:CreateDataTable_AKTIEN", ex);
                throw;
            }
        }
        public static DataView CreateDataTable_AKTIEN(string LStr_SQL, ListBox cboGesellschaft, SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Suchbegriff, int LInt_AlleAuflisten)
        {
            DataSet ds = new DataSet();
            CreateDataTable_AKTIEN(LStr_SQL, (Control)cboGesellschaft, LSQLServer, LMandant, ds, LStr_Suchbegriff, LInt_AlleAuflisten);
            DataView myDataView = ds.Tables["AKTIEN"].DefaultView;
            try
            {
                cboGesellschaft.DataSource = myDataView;
                cboGesellschaft.DisplayMember = "AKTIE";
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:CreateDataTable_AKTIEN", ex);
                throw;
            }
            return myDataView;
        }

        /// <summary>
        /// füllt die Tabelle AKTIEN im DataSet mit Suchbegriff und optional Favoritenfilter
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="cboGesellschaft"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        public static void CreateDataTable_AKTIEN(string LStr_SQL, Control cboGesellschaft, SQLDatenbank LSQLServer, FIMANMandant LMandant, DataSet ds, string LStr_Suchbegriff, int LInt_AlleAuflisten)
        {
            try
            {
                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    DbDataAdapter dataAdapter = FIMANDatenbank.DataAdapter(LSQLServer, LStr_SQL, con);
                    dataAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@Suchbegriff", DbType.String, LSQLServer, LStr_Suchbegriff));
                    // 2 is the only value that adds the favourite filter parameter; any other
                    // value binds just the search term.
                    if (LInt_AlleAuflisten == 2)
                    {
                        dataAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@Favorit", DbType.Int32, LSQLServer, 1));
                    }
                    dataAdapter.Fill(ds, "AKTIEN");
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    DbDataAdapter dataAdapter = FIMANDatenbank.DataAdapter(LSQLServer, LStr_SQL, con);
                    dataAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@Suchbegriff", DbType.String, LSQLServer, LStr_Suchbegriff));
                    if (LInt_AlleAuflisten == 2)
                    {
                        dataAdapter.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@Favorit", DbType.Int32, LSQLServer, 1));
                    }
                    dataAdapter.Fill(ds, "AKTIEN");
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_CreateDataTable_AKTIEN", ex);
                throw;
            }
        }



        /// <summary>
        /// füllt die Tabelle AKTIEN im DataSet
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="cboGesellschaft"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        public static void CreateDataTable_AKTIEN(string LStr_SQL, Control cboGesellschaft, SQLDatenbank LSQLServer, FIMANMandant LMandant, DataSet ds)
        {
            try
            {
                if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.msSQLce)
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    FIMANDatenbank.DataAdapter(LSQLServer, LStr_SQL, con).Fill(ds, "AKTIEN");
                }
                else
                {
                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    FIMANDatenbank.DataAdapter(LSQLServer, LStr_SQL, con).Fill(ds, "AKTIEN");
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_CreateDataTable_AKTIEN", ex);
                throw;
            }
        }


        /// <summary>
        /// erstellt eine Combobox
        /// </summary>
        /// <param name="cboGesellschaft"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>

        public static void CreateDataTable_AKTIEN(ComboBox cboGesellschaft, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DataSet ds = new DataSet();
                CreateDataTable_AKTIEN("Select * from AKTIEN order by AKTIE", (Control)cboGesellschaft, LSQLServer, LMandant, ds);
                DataView myDataView = ds.Tables["AKTIEN"].DefaultView;
                cboGesellschaft.DataSource = myDataView;
                cboGesellschaft.DisplayMember = "AKTIE";
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:CreateDataTable_AKTIEN", ex);
                throw;
            }
        }
        /// <summary>
        /// erstellt eine Listbox
        /// </summary>
        /// <param name="cboGesellschaft"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        public static void CreateDataTable_AKTIEN(ListBox cboGesellschaft, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DataSet ds = new DataSet();
                CreateDataTable_AKTIEN("Select * from AKTIEN order by AKTIE", (Control)cboGesellschaft, LSQLServer, LMandant, ds);
                DataView myDataView = ds.Tables["AKTIEN"].DefaultView;
                cboGesellschaft.DataSource = myDataView;
                cboGesellschaft.DisplayMember = "AKTIE";
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:CreateDataTable_AKTIEN", ex);
                throw;
            }
        }



        /// <summary>
        /// Runs the rename statement with the new and old name, each limited to 250 characters like
        /// column AKTIE. The using block disposes the connection after conClose, so the connection
        /// passed in cannot be reused afterwards.
        /// </summary>
        private Boolean ChangeName(string LStr_SQL, string LStr_Aktienfirma, string LStr_AlterName, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            using (con)
            {
                Boolean res = false;
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Aktienfirma", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Aktienfirma, 250)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Altername", DbType.String, LSQLServer, Help.LaengePruefung(LStr_AlterName, 250)));

                Boolean blnOpen = false;

                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    blnOpen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    res = true;
                }
                catch (Exception ex)
                {

                    res = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_changeName", ex);
                    throw;
                }
                finally
                {
                    //---------------------------------
                    //close Connection
                    FIMANDatenbank.conClose(blnOpen, con);
                }

                return res;
            }
        }
        #region "Spalten ändern"
        /// <summary>
        /// ändert einen Namen einer Aktie in der Datenbank
        /// </summary>
        /// <param name="LStr_NeuerName"></param>
        /// <param name="LStr_AlterName"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public Boolean ChangeName(string LStr_NeuerName, string LStr_AlterName, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean res = false;
            try
            {
                string strSql;
                strSql = "UPDATE AKTIEN SET AKTIE=@Aktienfirma  where AKTIE=@Altername";
                // GPruefung works on this instance's fields, not on the two names passed in; those
                // are limited inside the private ChangeName.
                GPruefung(LSQLServer);
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                res = ChangeName(strSql, LStr_NeuerName, LStr_AlterName, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName:ChangeName", ex);
                throw;
            }
            return res;
        }


        #endregion

        /// <summary>
        /// liefert die Bezeichnung einer Wertpapierart
        /// </summary>
        /// <param name="Aktienart"></param>
        /// <returns></returns>
        public static String AktienArt_Text(double Aktienart)
        {
            String Str_Typ_Name = "";
            if (Aktienart == 0)
            {
                Str_Typ_Name = "Aktie";
            }
            else if (Aktienart == 1)
            {
                Str_Typ_Name = "Fonds";
            }
            else if (Aktienart == 2)
            {
                Str_Typ_Name = "Optionen";
            }
            else if (Aktienart == 3)
            {
                Str_Typ_Name = "Anleihen";
            }
            else if (Aktienart == 4)
            {
                Str_Typ_Name = "Devisen";
            }
            else if (Aktienart == 5)
            {
                Str_Typ_Name = "Metalle";
            }
            else if (Aktienart == 6)
            {
                Str_Typ_Name = "Münzen";
            }
            else if (Aktienart == 7)
            {
                Str_Typ_Name = "Sonstige";
            }
            else if (Aktienart == 8)
            {
                // Only the text for 8 differs from its enum name.
                Str_Typ_Name = "Statistik (DOW J.,DAX,...)";
            }
            else if (Aktienart == 9)
            {
                Str_Typ_Name = "Zertifikat";
            }
            else if (Aktienart == 10)
            {
                Str_Typ_Name = "Future";
            }
            else
            {
                Str_Typ_Name = "";
            }
            return Str_Typ_Name;
        }

    }
}
