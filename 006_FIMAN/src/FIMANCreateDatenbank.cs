using System;
using System.Reflection.Emit;
using System.Windows.Forms;

using ObteNix;

using FIMANHelper;



namespace FIMAN
{
    public partial class FIMANCreateDatenbank
    {
        /// <summary>
        /// Brings every area of one client's database up to date. Each area is handled only when
        /// its stored version differs from LStr_Version, or when LBoo_Neuanlage is true. This
        /// method returns true only when no step throws. Any exception is logged and rethrown, so
        /// the caller never gets false back from a failure here.
        /// </summary>
        public static bool Datenbank_Check(SQLDatenbank LSQLServer, bool LBoo_Neuanlage, string LStr_Version, string LStr_Mandant_Name, FIMANMandant LMandant, string LStr_BuchungsJahr)
        {
            // This stays false only until the end of the try block. Every failure path rethrows
            // instead of returning it.
            bool functionReturnValue = false;
            try
            {
                // The version read and the new-install flag gate the whole Allgemein area. A
                // database that already carries LStr_Version for this area skips all of these
                // steps. LBoo_Neuanlage forces them even when the versions match.
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.Allgemein, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {

                    //SubVersion
                    if (Datenbank_TabellenCheck_Settings(LSQLServer) == true)
                    {
                        // Each column step runs only inside the if, that is, only when the table
                        // check returned true. The same pattern holds for every table below.
                        DB_DatenbankAnlegen_Testen_Feld_Integer("SETTINGS", "Setting_Cachen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("SETTINGS", "Setting_Datum", LSQLServer, false);
                        // Setting_KeyValue and Setting_KeyID get a length check here but no add
                        // step in this block. Their creation is left to the table check.
                        DB_DatenbankAnlegen_TestFeldLaenge("SETTINGS", "Setting_KeyValue", LSQLServer, 250, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("SETTINGS", "Setting_KeyID", LSQLServer, 250, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_BUCHUNGSJAHR(LSQLServer);

                    if (Datenbank_TabellenCheck_Logging(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("LOGGING", "PC", 250, LSQLServer, false);
                        // Version in LOGGING is capped at 15 characters. A longer version string
                        // written into it would not fit this width.
                        DB_DatenbankAnlegen_Testen_Feld_String("LOGGING", "Version", 15, LSQLServer, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_Termin(LSQLServer);

                    //SubVersion
                    if (Datenbank_TabellenCheck_DRAVENO(LSQLServer) == true)
                    {
                        // 34 and 11 match the maximum lengths of an IBAN and a BIC. The same
                        // widths are used for every IBAN and BIC column in this method.
                        DB_DatenbankAnlegen_Testen_Feld_String("DRAVENO", "IBAN", 34, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DRAVENO", "BIC", 11, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DRAVENO", "WWW", 255, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_DOKUMENTE(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("DOKUMENTE", "Dateiname", 255, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_FtpVerzeichnisse(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FtpVerzeichnisse", "Endung", 10, LSQLServer, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_FtpServer(LSQLServer);

                    //SubVersion
                    Datenbank_TabellenCheck_Wiki(LSQLServer);

                    //SubVersion
                    Datenbank_TabellenCheck_Darlehensentwicklung(LSQLServer);

                    // This call is not gated by a return value, so it runs on every pass through
                    // the area.
                    Datenbank_TabellenCheck_KIAktivitaeten(LSQLServer);

                    // The Allgemein version is written only after all the steps above have
                    // finished. If any step throws, the version stays old and the whole area runs
                    // again on the next start.
                    FIMANDatenbank.VersionsCheckSchreiben(ENUMs.ENU_DBTest.Allgemein, LStr_Version, LStr_Mandant_Name, LBoo_Neuanlage, LStr_BuchungsJahr, LSQLServer, LMandant);
                }


                //SubVersion
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.Aktien, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {
                    // The table check takes LMandant here, unlike most checks. The Aktien area
                    // depends on the client object as well as the connection.
                    if (Datenbank_TabellenCheck_AKTIEN(LSQLServer, LMandant) == true)
                    {
                        // AKTIE is added at 250 here and then checked at 250 below, so this column
                        // keeps its width.
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "AKTIE", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Text("AKTIEN", "LOGO", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "INFO", 200, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "NENNWERT", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "AKTIENART", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "KURSWERT", LSQLServer, false);
                        // KURSDATUM, AUSSCHDATUM, DATUM_MAX, DATUM_MIN, KURSDATUM2 and
                        // KURSPFLEGEDATUM are created with the Double helper, not the Datetime
                        // helper. Code reading these columns has to read a double, not a date.
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "KURSDATUM", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "AUSSCHÜTTUNG", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "AUSSCHDATUM", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "TICKER", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "NAME2", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "MAX52", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "DATUM_MAX", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "MIN52", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "DATUM_MIN", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "KENNNR", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "SEGMENT", 20, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "SEGMENT2", 20, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "SEGMENT3", 20, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "TICKER2", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "SUCHNAME", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "SPLITTINGFAKTOR", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "ISIN", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "AKTIENTYP", 20, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "BRANCHE", 20, LSQLServer, false);
                        // WAEHRUNG holds three characters, the length of an ISO 4217 currency
                        // code. All WAEHRUNG columns below use the same width.
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "DIVIDENDE", 15, LSQLServer, false);
                        // DIVIDENDE_DATUM is the one date column in AKTIEN created with the
                        // Datetime helper.
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("AKTIEN", "DIVIDENDE_DATUM", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "GEWINN", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "CASHFLOW", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "STAMMKAPITAL", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "STREUBESITZ", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "NEUEMISSION", 10, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "HVLAST", 10, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "HVNEXT", 10, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "WKNBASIS", 20, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "AUSGABEAUFSCHLAG", 5, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "INVENTARWERT", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "EMISSIONSJAHR", 10, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "EMISSIONSPREIS", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "EMISSIONSTAG", 10, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "EMISSIONSKAPITAL", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "USKUERZEL", 20, LSQLServer, false);
                        // WWW is added at 255 and then length-checked at 255 below, so the width
                        // stays the same for both new and old tables.
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "WWW", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "BOERSENSTART", 10, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "LETZTERHANDELSTAG", 10, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "NETTOKONZERNUMSATZ", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "BUCHWERT", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "MARKTKAPITALISIERUNG", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "BOERSENWERT", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "ZUSCHL_KAUF", 20, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "ZUSCHL_VERW", 20, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "KURSWERT2", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "KURSDATUM2", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Long("AKTIEN", "KENNUNG", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "SPEKULATION", 30, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "UMSATZTEXT", 100, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN", "KURSPFLEGEDATUM", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("AKTIEN", "LOESCHSCHUTZ", LSQLServer, false);

                        // The length checks run after the add steps above. Because of that order,
                        // each column already exists when its width is tested, whether the table
                        // is new or old.
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIEN", "WWW", LSQLServer, 255, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIEN", "AKTIE", LSQLServer, 250, false);
                        // SUCHNAME is created at 250 above but checked here at 255. An older or
                        // new column therefore ends up at the wider size.
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIEN", "SUCHNAME", LSQLServer, 255, false);
                        // TICKER and TICKER2 are created at 250 and checked at 255, the same
                        // widening as SUCHNAME.
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIEN", "TICKER", LSQLServer, 255, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIEN", "TICKER2", LSQLServer, 255, false);

                        // UID and the two intraday columns come after the length checks. They only
                        // need adding, not widening.
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "UID", 50, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "IntradayConsorsbank", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "IntradayYahoo", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN", "KennungWikipedia", 100, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("AKTIEN", "Favorit", LSQLServer, false);
                    }

                    // The price, import and KGV tables below all gain WAEHRUNG (3) and, where
                    // present, UID (50), matching AKTIEN.
                    if (Datenbank_TabellenCheck_AKTIENKURSE(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENKURSE", "WKN", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENKURSE", "ISIN", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENKURSE", "KUERZEL", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("AKTIENKURSE", "KURSDATUM", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIENKURSE", "EUROFAKTOR", LSQLServer, false);

                        // WKN, ISIN and KUERZEL are created at 250 above and checked at the same
                        // 250. Here the length check keeps an older, narrower column in step with
                        // new ones.
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIENKURSE", "WKN", LSQLServer, 250, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIENKURSE", "ISIN", LSQLServer, 250, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIENKURSE", "KUERZEL", LSQLServer, 250, false);
                        // WAEHRUNG and UID are added after the length checks. Nothing in this
                        // block widens them.
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENKURSE", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENKURSE", "UID", 50, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_AKTIENIMPORT(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENIMPORT", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIENIMPORT", "EUROFAKTOR", LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENIMPORT", "UID", 50, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_AKTIENIMPORTkgv(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENIMPORTkgv", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    // AKTIENINFO and RSS are only checked for the table itself, with no column
                    // steps, whatever the check returns.
                    Datenbank_TabellenCheck_AKTIENINFO(LSQLServer);

                    if (Datenbank_TabellenCheck_AKTIENLINKS(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENLINKS", "UID", 50, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_AKTIENVOTUM(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIENVOTUM", "UID", 50, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_NEWS(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Integer("NEWS", "LOESCHEN", LSQLServer, false);
                        // NEWS columns ISIN and WKN get only a length check in this block, with no
                        // add step before them.
                        DB_DatenbankAnlegen_TestFeldLaenge("NEWS", "ISIN", LSQLServer, 250, false);
                        //Merken : SubVersion: dadurch können Störmeldungen entstehen
                        DB_DatenbankAnlegen_TestFeldLaenge("NEWS", "WKN", LSQLServer, 250, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("NEWS", "Nummer", LSQLServer, 40, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("NEWS", "Titel", LSQLServer, 250, false);
                        // Guid and Category are added at 256. That is one more than the 255 used
                        // elsewhere in this method.
                        DB_DatenbankAnlegen_Testen_Feld_String("NEWS", "Guid", 256, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("NEWS", "Category", 256, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("NEWS", "PubDate", 40, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("NEWS", "Art", LSQLServer, false);
                    }

                    Datenbank_TabellenCheck_RSS(LSQLServer);

                    if (Datenbank_TabellenCheck_AKTIEN_KGV(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN_KGV", "DIVIDENDE", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN_KGV", "UMSATZWACHSTUM", LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_KGV", "INFOS", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_KGV", "WKN", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_KGV", "ISIN", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_KGV", "KUERZEL", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_KGV", "PROVIDER", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_KGV", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_INTRADAY(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("INTRADAY", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("INTRADAY", "Provider", 255, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_AKTIEN_DEPOT(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_DEPOT", "ISIN", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_DEPOT", "KUERZEL", 250, LSQLServer, false);
                        // ISIN and KUERZEL in AKTIEN_DEPOT are added and then checked at the same
                        // 250. AKTIENFIRMA only gets the length check.
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIEN_DEPOT", "ISIN", LSQLServer, 250, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIEN_DEPOT", "KUERZEL", LSQLServer, 250, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("AKTIEN_DEPOT", "AKTIENFIRMA", LSQLServer, 250, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("AKTIEN_DEPOT", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("AKTIEN_DEPOT", "Splittingfaktor", LSQLServer, false);
                    }

                    // This if has no braces, so only the single next statement depends on the
                    // check. Adding a second column step here needs braces.
                    if (Datenbank_TabellenCheck_AKTIEN_KATEGORIEN(LSQLServer) == true)
                        DB_DatenbankAnlegen_Testen_Feld_Integer("AKTIEN_KATEGORIEN", "NRWeb", LSQLServer, false);

                    // This if also has no braces, so only the next statement is conditional.
                    if (Datenbank_TabellenCheck_AKTIEN_MAERKTE(LSQLServer) == true)
                        DB_DatenbankAnlegen_Testen_Feld_Integer("AKTIEN_MAERKTE", "NRWeb", LSQLServer, false);

                    //SubVersion
                    Datenbank_TabellenCheck_AKTIEN_VERBINDUNGEN(LSQLServer);

                    //SubVersion
                    Datenbank_TabellenCheck_AKTIEN_VERKNUEPFUNGEN(LSQLServer);

                    //SubVersion
                    Datenbank_TabellenCheck_KursKategorien(LSQLServer, LMandant);

                    // This if has no braces either. KursCharts uses the spelling "Waehrung",
                    // unlike the upper-case WAEHRUNG elsewhere.
                    if (Datenbank_TabellenCheck_KursCharts(LSQLServer, LMandant) == true)
                        DB_DatenbankAnlegen_Testen_Feld_String("KursCharts", "Waehrung", 3, LSQLServer, false);

                    //SubVersion
                    if (Datenbank_TabellenCheck_AKTIEN_IMPORT_DATUM(LSQLServer) == true) //mass
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Integer("AKTIEN_IMPORT_DATUM", "Art", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("AKTIEN_IMPORT_DATUM", "Datum_Stand", LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_FavoritenWerte(LSQLServer) == true) //mass
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FavoritenWerte", "NR_AKTIE", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FavoritenWerte", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    // Downloadzeit is five characters wide, enough for a time written as HH:mm.
                    if (Datenbank_TabellenCheck_Boersenzeiten(LSQLServer) == true)
                        DB_DatenbankAnlegen_Testen_Feld_String("Boersenzeiten", "Downloadzeit", 5, LSQLServer, false);

                    //SubVersion
                    Datenbank_TabellenCheck_Dividende(LSQLServer);

                    if (Datenbank_TabellenCheck_Downloadliste(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Downloadliste", "CurlFileLink", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("Downloadliste", "MailFehler", LSQLServer, false);
                    }
                    //SubVersion
                    Datenbank_TabellenCheck_AktienKI(LSQLServer);

                    // The Aktien version is written only when every Aktien step above ran without
                    // throwing.
                    FIMANDatenbank.VersionsCheckSchreiben(ENUMs.ENU_DBTest.Aktien, LStr_Version, LStr_Mandant_Name, LBoo_Neuanlage, LStr_BuchungsJahr, LSQLServer, LMandant);
                }
                else
                {
                    // WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG WICHTIG 
                    // Prüfung auf vorhandensein wenn die Datenbank bereits existiert
                    try
                    {
                        // This branch runs only when the Aktien version already matches and
                        // LBoo_Neuanlage is false. The calls pass table and column names only,
                        // with no connection.
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "AKTIE");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "LOGO");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "INFO");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "NENNWERT");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "AKTIENART");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "KURSWERT");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "KURSDATUM");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "AUSSCHÜTTUNG");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "AUSSCHDATUM");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "TICKER");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "NAME2");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "MAX52");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "DATUM_MAX");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "MIN52");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "DATUM_MIN");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "KENNNR");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "SEGMENT");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "SEGMENT2");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "SEGMENT3");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "TICKER2");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "SUCHNAME");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "SPLITTINGFAKTOR");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "ISIN");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "AKTIENTYP");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "BRANCHE");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "WAEHRUNG");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "DIVIDENDE");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "DIVIDENDE_DATUM");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "GEWINN");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "CASHFLOW");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "STAMMKAPITAL");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "STREUBESITZ");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "NEUEMISSION");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "HVLAST");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "HVNEXT");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "WKNBASIS");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "AUSGABEAUFSCHLAG");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "INVENTARWERT");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "EMISSIONSJAHR");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "EMISSIONSPREIS");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "EMISSIONSTAG");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "EMISSIONSKAPITAL");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "USKUERZEL");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "WWW");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "BOERSENSTART");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "LETZTERHANDELSTAG");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "NETTOKONZERNUMSATZ");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "BUCHWERT");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "MARKTKAPITALISIERUNG");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "BOERSENWERT");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "ZUSCHL_KAUF");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "ZUSCHL_VERW");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "KURSWERT2");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "KURSDATUM2");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "KENNUNG");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "SPEKULATION");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "UMSATZTEXT");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "KURSPFLEGEDATUM");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "LOESCHSCHUTZ");
                        // WWW, AKTIE, SUCHNAME, TICKER, TICKER2, LOGO and DIVIDENDE_DATUM are
                        // listed a second time below, as are ISIN and KUERZEL for AKTIEN_DEPOT.
                        // The calls simply run again with the same arguments.
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "WWW");

                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "AKTIE");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "SUCHNAME");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "TICKER");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "TICKER2");

                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "LOGO");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "DIVIDENDE_DATUM");

                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "UID");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "IntradayConsorsbank");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN", "IntradayYahoo");

                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN_DEPOT", "ISIN");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN_DEPOT", "KUERZEL");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN_DEPOT", "ISIN");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN_DEPOT", "KUERZEL");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIEN_DEPOT", "AKTIENFIRMA");

                        DB_DatenbankTest_Feld_Aufnahme("AKTIENKURSE", "WKN");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIENKURSE", "ISIN");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIENKURSE", "KUERZEL");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIENKURSE", "KURSDATUM");
                        DB_DatenbankTest_Feld_Aufnahme("AKTIENKURSE", "EUROFAKTOR");

                        DB_DatenbankTest_Feld_Aufnahme("AKTIENIMPORT", "EUROFAKTOR");

                        DB_DatenbankTest_Feld_Aufnahme("NEWS", "LOESCHEN");
                        DB_DatenbankTest_Feld_Aufnahme("NEWS", "ISIN");
                        DB_DatenbankTest_Feld_Aufnahme("NEWS", "WKN");

                        // This true holds only until the outer flow goes on. The final assignment
                        // below sets it again.
                        functionReturnValue = true;
                    }
                    catch (Exception ex)
                    {
                        // The false set here is never returned, because the throw below leaves the
                        // method. The exception is then logged a second time by the outer catch.
                        functionReturnValue = false;

                        FIMANLogging.WriteErrorLog("ERROR", "Datenbank_Check", ex);
                        throw;
                    }
                }

                // The contracts and income tables are gated by the Wirtschaftsdatenbank version.
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.Wirtschaftsdatenbank, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {
                    //SubVersion
                    if (Datenbank_TabellenCheck_Versicherung(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Versicherung", "Kategorie", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("Versicherung", "GesamtVertragssummeEnde", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("Versicherung", "MonatlicheVertragssummeEnde", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("Versicherung", "DatumLetzterStand", LSQLServer, false);
                        // Vertragsinformationen uses the Text helper, not a fixed-width string.
                        // The same holds for Kredit and Bausparen below.
                        DB_DatenbankAnlegen_Testen_Feld_Text("Versicherung", "Vertragsinformationen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Versicherung", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("Versicherung", "VersicherungAktiv", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Versicherung", "Adresse_Schluessel", LSQLServer, false);
                        // Konto columns are 15 characters wide, the same width as the account
                        // columns in the bookkeeping area.
                        DB_DatenbankAnlegen_Testen_Feld_String("Versicherung", "Konto", 15, LSQLServer, false);
                    }

                    //neue Felder 2023.03
                    if (Datenbank_TabellenCheck_Kredit(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Text("Kredit", "Vertragsinformationen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Kredit", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Kredit", "Adresse_Schluessel", LSQLServer, false);
                    }

                    //neue Felder 2023.03
                    if (Datenbank_TabellenCheck_Bausparen(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Text("Bausparen", "Vertragsinformationen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Bausparen", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Bausparen", "Adresse_Schluessel", LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_EinkommensSpiegel(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("EinkommensSpiegel", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("EinkommensSpiegel", "Konto", 15, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_ImmobilienEINNAHMEN(LSQLServer) == true)
                    {
                        // The ImmobilienEINNAHMEN check and its WAEHRUNG column also run in the
                        // Immobilien area. Either area adds the column, and Immobilien also adds
                        // Adresse_Schluessel.
                        DB_DatenbankAnlegen_Testen_Feld_String("EINNAHMEN", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    //SubVersion
                    //Immo

                    if (Datenbank_TabellenCheck_Freistellung(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Freistellung", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_Gehalt(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Gehalt", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Gehalt", "Konto", 15, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_Investitionen(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Investitionen", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_Ratenzahlung(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Ratenzahlung", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_SonstigeVertraege(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("SonstigeVertraege", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("SonstigeVertraege", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("SonstigeVertraege", "Konto", 15, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_Sparvertrag(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Sparvertrag", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Sparvertrag", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Sparvertrag", "Konto", 15, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_Zeitschrift(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Zeitschrift", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Zeitschrift", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Zeitschrift", "Konto", 15, LSQLServer, false);
                    }
                    //SubVersion
                    Datenbank_TabellenCheck_SCHRIFTVERKEHR(LSQLServer);
                    //SubVersion
                    Datenbank_TabellenCheck_RenteKategorien(LSQLServer);
                    //SubVersion
                    Datenbank_TabellenCheck_RenteVertrag(LSQLServer);
                    //SubVersion
                    Datenbank_TabellenCheck_Rentensimulation(LSQLServer);

                    // The Wirtschaftsdatenbank version is written only after all of the contract
                    // steps above succeed.
                    FIMANDatenbank.VersionsCheckSchreiben(ENUMs.ENU_DBTest.Wirtschaftsdatenbank, LStr_Version, LStr_Mandant_Name, LBoo_Neuanlage, LStr_BuchungsJahr, LSQLServer, LMandant);
                }


                //SubVersion
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.OnlineBanking, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {
                    //SubVersion
                    if (Datenbank_TabellenCheck_ÜBERWEISUNGEN(LSQLServer) == true)
                    {
                        // The table name contains Ü. The helpers receive it unchanged, so it has
                        // to match the stored table name exactly.
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "BIC", 11, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "IBAN", 34, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "ZIELLAND", 20, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("ÜBERWEISUNGEN", "auslandsueberweisung", LSQLServer, false);
                        // AUFTR_BLZ is 8 characters, the length of a German bank sort code.
                        // AUFTR_BANK is 27.
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "AUFTR_BANK", 27, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "AUFTR_BLZ", 8, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "AUFTR_IBAN", 34, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "AUFTR_BIC", 11, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("ÜBERWEISUNGEN", "TERMIN_DATUM_ENDE", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("ÜBERWEISUNGEN", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "Konto_Haben_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("ÜBERWEISUNGEN", "Steuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("ÜBERWEISUNGEN", "SteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_Ueberweisung(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("Ueberweisung", "TERMIN_DATUM_ENDE", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Ueberweisung", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Ueberweisung", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Ueberweisung", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Ueberweisung", "Konto_Haben_Ausgleich", 15, LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Integer("Ueberweisung", "Jo_ID", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Ueberweisung", "Kostenart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Ueberweisung", "Ausgabeart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Ueberweisung", "Objekt", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Ueberweisung", "NurBuchungsjahr", LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Boolean("Ueberweisung", "Steuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Ueberweisung", "SteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_BankingKontoauszug(LSQLServer);

                    //SubVersion
                    if (Datenbank_TabellenCheck_DauerUeberweisung(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("DauerUeberweisung", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DauerUeberweisung", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DauerUeberweisung", "Konto_Haben_Ausgleich", 15, LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Jo_ID", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Kostenart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Ausgabeart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Objekt", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "NurBuchungsjahr", LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Boolean("DauerUeberweisung", "Steuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DauerUeberweisung", "SteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_EigeneBanken(LSQLServer);
                    // HBCIAuszug is only checked for the table itself, with no column steps.
                    Datenbank_TabellenCheck_HBCIAuszug(LSQLServer); //mass

                    // The OnlineBanking version is written after its steps. An exception leaves
                    // the area to run again.
                    FIMANDatenbank.VersionsCheckSchreiben(ENUMs.ENU_DBTest.OnlineBanking, LStr_Version, LStr_Mandant_Name, LBoo_Neuanlage, LStr_BuchungsJahr, LSQLServer, LMandant);
                }


                //SubVersion
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.Immobilien, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {
                    if (Datenbank_TabellenCheck_ImmobilienANSCHAFFUNGEN(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("ANSCHAFFUNGEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("ANSCHAFFUNGEN", "Adresse_Schluessel", LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_ImmobilienAUSGABEN(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("AUSGABEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("AUSGABEN", "Adresse_Schluessel", LSQLServer, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_ImmobilienBERICHTE(LSQLServer, LMandant);

                    // EINNAHMEN was already given WAEHRUNG in the Wirtschaftsdatenbank area. Here
                    // it also gets Adresse_Schluessel.
                    if (Datenbank_TabellenCheck_ImmobilienEINNAHMEN(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("EINNAHMEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("EINNAHMEN", "Adresse_Schluessel", LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_IMMOBILIEN(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("IMMOBILIEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("IMMOBILIEN", "Adresse_Schluessel", LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_String("IMMOBILIEN", "EnergieEndenergieverbrauch", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("IMMOBILIEN", "EnergieEnergieklasse", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("IMMOBILIEN", "EnergieErneuerbareEnergienArt", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("IMMOBILIEN", "EnergieErneuerbareEnergienVerwendung", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("IMMOBILIEN", "EnergiePrimaerenergieverbrauch", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("IMMOBILIEN", "EnergieRegistriernummer", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("IMMOBILIEN", "EnergieWesentlicheEnergietraeger", 255, LSQLServer, false);
                        // EnergieStandDatum is the only date column among the energy fields. The
                        // others are free-text fields of 255 characters.
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("IMMOBILIEN", "EnergieStandDatum", LSQLServer, false);
                    }

                    // This if has no braces, so only the Art column depends on the ZAEHLER check.
                    if (Datenbank_TabellenCheck_Immobilien_ZAEHLER(LSQLServer) == true)
                        DB_DatenbankAnlegen_Testen_Feld_Integer("ZAEHLER", "Art", LSQLServer, false);

                    // Abrechnungen is only checked for the table itself, with no column steps.
                    Datenbank_TabellenCheck_Immobilien_Abrechnungen(LSQLServer, LMandant);
                }

                //SubVersion
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.Fuhrpark, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {

                    //hineingesexxt weil es geaendert wurde, wg Tabellennamen-
                    if (Datenbank_TabellenCheck_Fuhrpark(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Fuhrpark", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_FuhrparkAusgaben(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FuhrparkAusgaben", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FuhrparkAusgaben", "Adresse_Schluessel", LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_FuhrparkZaehler(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FuhrparkZaehler", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_FuhrparkANSCHAFFUNGEN(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FuhrparkANSCHAFFUNGEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FuhrparkANSCHAFFUNGEN", "Adresse_Schluessel", LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_FuhrparkAUSGABEN(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FuhrparkAUSGABEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FuhrparkAUSGABEN", "Adresse_Schluessel", LSQLServer, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_FuhrparkBERICHTE(LSQLServer, LMandant);

                    if (Datenbank_TabellenCheck_FuhrparkEINNAHMEN(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FuhrparkEINNAHMEN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FuhrparkEINNAHMEN", "Adresse_Schluessel", LSQLServer, false);
                    }
                }

                //SubVersion
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.Lager, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {
                    //einpacken
                    Datenbank_TabellenCheck_LagerBestand(LSQLServer, LMandant);

                    //SubVersion
                    if (Datenbank_TabellenCheck_LagerBewegungen(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("LagerBewegungen", "WAEHRUNG", 3, LSQLServer, false);
                    }
                }

                //SubVersion
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.Fibu, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {
                    //SubVersion
                    Datenbank_TabellenCheck_BUCHUNGSJAHR(LSQLServer);

                    if (Datenbank_TabellenCheck_FiBuKONTENPLAN(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTENPLAN", "kp_IBAN", 34, LSQLServer, false);
                        DB_DatenbankAnlegen_TestFeldLaenge("FiBuKONTENPLAN", "kp_IBAN", LSQLServer, 34, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTENPLAN", "kp_BIC", 11, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("FiBuKONTENPLAN", "kp_Sparkonto", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTENPLAN", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("FiBuKONTENPLAN", "kp_Kontosperre", LSQLServer, false);
                        // kp_Bemerkungen is 3000 characters, the widest string column in this
                        // method, together with FiBuAFA.Bemerkung.
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTENPLAN", "kp_Bemerkungen", 3000, LSQLServer, false);
                    } //Ende FiBuKONTENPLAN

                    if (Datenbank_TabellenCheck_FiBuBANKLEITZAHLEN(LSQLServer) == true)
                    {
                        // FiBuBANKLEITZAHLEN and BLZImport get the same eleven columns. Keep the
                        // two lists identical so that an import matches the target table.
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuBANKLEITZAHLEN", "bzBIC", 11, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("FiBuBANKLEITZAHLEN", "bzGUELTIGBIS", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuBANKLEITZAHLEN", "RZ", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuBANKLEITZAHLEN", "Organisation", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuBANKLEITZAHLEN", "HBCIZugangDNS", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuBANKLEITZAHLEN", "HBCIZugangIpAdresse", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuBANKLEITZAHLEN", "HBCIVersion", 50, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuBANKLEITZAHLEN", "PinTanZugangURL", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuBANKLEITZAHLEN", "Version", 50, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("FiBuBANKLEITZAHLEN", "DatumLetzteAenderung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("FiBuBANKLEITZAHLEN", "ImportDatum", LSQLServer, false);
                    } //Ende FiBuBANKLEITZAHLEN


                    //SubVersion
                    if (Datenbank_TabellenCheck_BLZImport(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("BLZImport", "bzBIC", 11, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("BLZImport", "bzGUELTIGBIS", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("BLZImport", "RZ", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("BLZImport", "Organisation", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("BLZImport", "HBCIZugangDNS", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("BLZImport", "HBCIZugangIpAdresse", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("BLZImport", "HBCIVersion", 50, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("BLZImport", "PinTanZugangURL", 255, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("BLZImport", "Version", 50, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("BLZImport", "DatumLetzteAenderung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("BLZImport", "ImportDatum", LSQLServer, false);
                    } //Ende BLZImport

                    // This second DauerUeberweisung block adds TERMIN_DATUM_ENDE, which the
                    // OnlineBanking block does not add.
                    if (Datenbank_TabellenCheck_DauerUeberweisung(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("DauerUeberweisung", "TERMIN_DATUM_ENDE", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Kostenart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Ausgabeart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DauerUeberweisung", "Objekt", LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_FiBuKONTOAUSZUG(LSQLServer) == true)
                    {
                        // Slots 5 to 8 come in sets: Soll and Haben accounts of 15 characters,
                        // plus matching double amounts. FiBuJOURNAL, FiBuJournalTemporary and
                        // DoppelVorbuchen follow the same pattern.
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "koSoll5Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "koSoll6Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "koSoll7Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "koSoll8Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "koHaben5Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "koHaben6Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "koHaben7Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "koHaben8Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuKONTOAUSZUG", "koBetragSoll5Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuKONTOAUSZUG", "koBetragSoll6Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuKONTOAUSZUG", "koBetragSoll7Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuKONTOAUSZUG", "koBetragSoll8Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuKONTOAUSZUG", "koBetragHaben5Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuKONTOAUSZUG", "koBetragHaben6Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuKONTOAUSZUG", "koBetragHaben7Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuKONTOAUSZUG", "koBetragHaben8Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FiBuKONTOAUSZUG", "koBuchungsquelle", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FiBuKONTOAUSZUG", "koBuchungsart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuKONTOAUSZUG", "Konto_Haben_Ausgleich", 15, LSQLServer, false);
                    }

                    // SubVersion
                    if (Datenbank_TabellenCheck_FiBuJOURNAL(LSQLServer) == true)
                    {
                        // FiBuJOURNAL and FiBuJournalTemporary receive identical column lists. A
                        // column added to one needs to be added to the other as well.
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joSollKonto5Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joSollKonto6Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joSollKonto7Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joSollKonto8Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joHabenKonto5Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joHabenKonto6Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joHabenKonto7Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joHabenKonto8Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJOURNAL", "joBetragSoll5Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJOURNAL", "joBetragSoll6Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJOURNAL", "joBetragSoll7Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJOURNAL", "joBetragSoll8Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJOURNAL", "joBetragHaben5Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJOURNAL", "joBetragHaben6Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJOURNAL", "joBetragHaben7Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJOURNAL", "joBetragHaben8Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FiBuJOURNAL", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FiBuJOURNAL", "joBuchungsquelle", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joSollKontoEinzelbuchung_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joHabenKontoEinzelbuchung_Ausgleich", 15, LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Boolean("FiBuJOURNAL", "joSteuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJOURNAL", "joSteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_FiBuJournalTemporary(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joSollKonto5Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joSollKonto6Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joSollKonto7Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joSollKonto8Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joHabenKonto5Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joHabenKonto6Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joHabenKonto7Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joHabenKonto8Doppelbuchung", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJournalTemporary", "joBetragSoll5Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJournalTemporary", "joBetragSoll6Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJournalTemporary", "joBetragSoll7Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJournalTemporary", "joBetragSoll8Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJournalTemporary", "joBetragHaben5Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJournalTemporary", "joBetragHaben6Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJournalTemporary", "joBetragHaben7Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("FiBuJournalTemporary", "joBetragHaben8Doppelbuchung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FiBuJournalTemporary", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FiBuJournalTemporary", "joBuchungsquelle", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joSollKontoEinzelbuchung_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joHabenKontoEinzelbuchung_Ausgleich", 15, LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Boolean("FiBuJournalTemporary", "joSteuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuJournalTemporary", "joSteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    //SubVersion
                    // Users
                    Datenbank_TabellenCheck_FiBuUSER(LSQLServer);

                    if (Datenbank_TabellenCheck_BUDGET(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("BUDGET", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_Vorbuchen(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Vorbuchen", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Vorbuchen", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Vorbuchen", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Vorbuchen", "Konto_Haben_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Vorbuchen", "Kostenart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Vorbuchen", "Ausgabeart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Vorbuchen", "Objekt", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("Vorbuchen", "Steuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Vorbuchen", "SteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_VorbuchenKI(LSQLServer);

                    if (Datenbank_TabellenCheck_DoppelVorbuchen(LSQLServer, LMandant) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Konto_Soll5", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Konto_Soll6", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Konto_Soll7", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Konto_Soll8", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Konto_Haben5", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Konto_Haben6", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Konto_Haben7", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Konto_Haben8", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("DoppelVorbuchen", "Betrag_Soll5", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("DoppelVorbuchen", "Betrag_Soll6", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("DoppelVorbuchen", "Betrag_Soll7", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("DoppelVorbuchen", "Betrag_Soll8", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("DoppelVorbuchen", "Betrag_Haben5", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("DoppelVorbuchen", "Betrag_Haben6", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("DoppelVorbuchen", "Betrag_Haben7", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("DoppelVorbuchen", "Betrag_Haben8", LSQLServer, false);
                        // Text35 to Text38 extend the text fields in step with slots 5 to 8.
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Text35", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Text36", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Text37", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "Text38", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("DoppelVorbuchen", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("DoppelVorbuchen", "Steuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("DoppelVorbuchen", "SteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_Dauerbuchung(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("Dauerbuchung", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Dauerbuchung", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Dauerbuchung", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Dauerbuchung", "Konto_Haben_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Dauerbuchung", "Kostenart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Dauerbuchung", "Ausgabeart", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Dauerbuchung", "Objekt", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("Dauerbuchung", "NurBuchungsjahr", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("Dauerbuchung", "Steuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("Dauerbuchung", "SteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_FiBuAFA(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuAFA", "WAEHRUNG", 3, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuAFA", "Bemerkung", 3000, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("FiBuAFA", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuAFA", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuAFA", "Konto_Haben_Ausgleich", 15, LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Boolean("FiBuAFA", "Steuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuAFA", "SteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_FiBuAFABuchungen(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Boolean("FiBuAFABuchungen", "Steuerrelevanz", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuAFABuchungen", "SteuerrelevanzKategorie", 250, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_FiBuMonatsabschlussSummen(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuMonatsabschlussSummen", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    //SubVersion
                    if (Datenbank_TabellenCheck_FiBuMonatsabschlussGesamtSummen(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_String("FiBuMonatsabschlussGesamtSummen", "WAEHRUNG", 3, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_OpD(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Integer("OpD", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("OpD", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("OpD", "Konto_Haben_Ausgleich", 15, LSQLServer, false);
                    }

                    if (Datenbank_TabellenCheck_OpK(LSQLServer) == true)
                    {
                        DB_DatenbankAnlegen_Testen_Feld_Integer("OpK", "Adresse_Schluessel", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("OpK", "Zahlungen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("OpK", "Konto_Soll_Ausgleich", 15, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("OpK", "Konto_Haben_Ausgleich", 15, LSQLServer, false);
                    }

                    //SubVersion
                    Datenbank_TabellenCheck_Vermoegensspiegel(LSQLServer);
                    //SubVersion
                    Datenbank_TabellenCheck_Kontenvergleich(LSQLServer);
                    //SubVersion
                    Datenbank_TabellenCheck_KontenvergleichZuweisung(LSQLServer);

                    // The Fibu version is written only after all bookkeeping steps finish without
                    // an exception.
                    FIMANDatenbank.VersionsCheckSchreiben(ENUMs.ENU_DBTest.Fibu, LStr_Version, LStr_Mandant_Name, LBoo_Neuanlage, LStr_BuchungsJahr, LSQLServer, LMandant);
                }

                //SubVersion
                if (FIMANDatenbank.VersionsCheckLesen(ENUMs.ENU_DBTest.Steuern, LStr_Mandant_Name, LMandant) != LStr_Version || LBoo_Neuanlage == true)
                {

                    if (Datenbank_TabellenCheck_EStSteuerErklaerung(LSQLServer, LMandant) == true)
                    {
                        // Two Bruttoarbeitslohn columns go through the Loeschen helper before the
                        // other columns are added.
                        DB_DatenbankAnlegen_Testen_Double_Loeschen("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitBruttoarbeitslohn_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Double_Loeschen("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitBruttoarbeitslohn_Gatte", LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_String("EStSteuerErklaerung", "Bezeichnung", 250, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("EStSteuerErklaerung", "Nachname", 100, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("EStSteuerErklaerung", "Vorname", 100, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("EStSteuerErklaerung", "Religion", 100, LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteLandForstWirtschaft_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteLandForstWirtschaft_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteGewerbebetrieb_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteGewerbebetrieb_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSelbstaendigeArbeit_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSelbstaendigeArbeit_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeit_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeit_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteKapitalVermoegen_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteKapitalVermoegen_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteKapitalVermoegenWerbungskosten_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteKapitalVermoegenWerbungskosten_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVermietungVerpachtung_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVermietungVerpachtung_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSonstigeEinnahmen_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSonstigeEinnahmen_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVerlustausgleich_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVerlustausgleich_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Verlustabzug", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Sonderausgaben", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Vorsorgeaufwendungen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "AndereSonderausgaben", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "AussergewoehnlicheBelastungen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "ForderungWohneigentum", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Kinderfreibetrag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "BetreuungsfreibetragKinder", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Haushaltsfreibetrag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("EStSteuerErklaerung", "SteuerJahr", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("EStSteuerErklaerung", "SteuerGrundSpittingtabelle", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Mitgliedsbeitraege", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Baukindergeld", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Kindergeld", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "GezahlteSteuer", LSQLServer, false);
                        // BerechnungsDatum is requested as a Datetime here and as a Double further
                        // down. Whichever step finds the column first decides its type.
                        DB_DatenbankAnlegen_Testen_Feld_Datetime("EStSteuerErklaerung", "BerechnungsDatum", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_String("EStSteuerErklaerung", "WAEHRUNG", 3, LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkommenssteuerFestgesetzt", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkommenssteuerSteuerabzug", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "SolidaritaetszuschlagFestgesetzt", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "SolidaritaetszuschlagSteuerabzug", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KirchensteuerFestgesetzt", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KirchensteuerSteuerabzug", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "BehindertenPauschbetrag", LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_String("EStSteuerErklaerung", "Bundesland", 30, LSQLServer, false);

                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "abSteuerabzugLohn_Einkommenssteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "abSteuerabzugLohn_Solidaritaetszuschlag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "abSteuerabzugLohn_Kirchensteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Kapitalertraege", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "GewinneVeraeusserungAktien", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KapitalertraegeZwischensumme", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KapitalertraegeSparerPauschbetrag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KapitalertraegeEinkuenfte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Handwerkerleistungen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "SteuerVerbleiben", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "SteuerKapitalertraege", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "AltersvorsorgeZuschlaege", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "FestzusetzendeEinkommenssteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "SolidaritaetszuschlagBemessungsgrundlage", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "SolidaritaetszuschlagAufVersteuerndesEinkommen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "SolidaritaetszuschlagKapitalertraege", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "FestzusetzenderSolidaritaetszuschlag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "VerbleibendeSteuerEinkommenssteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "VerbleibendeSteuerSolidaritaetszuschlag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "VerbleibendeSteuerKirchensteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Einkommen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "FestgesetztEinkommenssteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "GesamtbetragEinkuenfte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "ZuVersteuern", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "SummeEinkuenfte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Zwischensumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Zwischensumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "ZuVersteuerndesEinkommen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KirchensteuerZuVersteuendesEinkommen", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KirchensteuerEntfallendeEinkommenssteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KirchensteuerBetrag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Integer("EStSteuerErklaerung", "KirchensteuerMonate", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KirchensteuerBemessungsgrundlageKapitalertragssteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KirchensteuerKapitalertraegeBetrag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KirchensteuerSumme", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "BerechnungsDatum", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteLandForstWirtschaftSumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteLandForstWirtschaftSumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteLandForstWirtschaftWerbungskosten_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteLandForstWirtschaftWerbungskosten_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteGewerbebetriebSumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteGewerbebetriebSumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteGewerbebetriebWerbungskosten_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteGewerbebetriebWerbungskosten_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSelbstaendigeArbeitSumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSelbstaendigeArbeitSumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstaendigeArbeit_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstaendigeArbeit_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstaendigeArbeitSumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstaendigeArbeitSumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteKapitalVermoegenSumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteKapitalVermoegenSumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVermietungVerpachtungSumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVermietungVerpachtungSumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVermietungVerpachtungWerbungskosten_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteVermietungVerpachtungWerbungskosten_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSonstigeEinnahmenSumme_Stpf", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "EinkuenfteSonstigeEinnahmenSumme_Gatte", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "Krankheitskosten", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "KrankheitskostenZumutbareBelastung", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "AbziehbareKrankheitskosten", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "abSteuerabzugKapitalertragssteuer_Einkommenssteuer", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag", LSQLServer, false);
                        DB_DatenbankAnlegen_Testen_Feld_Double("EStSteuerErklaerung", "abSteuerabzugKapitalertragssteuer_Kirchensteuer", LSQLServer, false);
                       
                        // The Steuern version is written inside the table-check if. When the check
                        // returns false, no version is recorded and the area runs again on the
                        // next start.
                        FIMANDatenbank.VersionsCheckSchreiben(ENUMs.ENU_DBTest.Steuern, LStr_Version, LStr_Mandant_Name, LBoo_Neuanlage, LStr_BuchungsJahr, LSQLServer, LMandant);
                    }
                }

                // This is reached only when no area threw, so a true result means every gated area
                // finished.
                functionReturnValue = true;
            }
            catch (Exception ex)
            {
                // Every error ends here, or first in the Aktien inner catch. It is logged and then
                // rethrown, so a caller must handle the exception rather than the return value.
                FIMANLogging.WriteErrorLog("ERROR", "Datenbank_Check", ex);
                throw;
            }

            return functionReturnValue;
        }
    }
}
