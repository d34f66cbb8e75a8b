using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlServerCe;
using System.Text.RegularExpressions;

namespace FENROLOR
{
    /// <summary>
    ///  Klasse für das Lesen und Schreiben von Journal-Einträgen
    ///  Klasse in der Datenbank: FiBuJOURNAL
    /// </summary>
    public class FENROLORJournal
    {
        /// <summary>
        ///  SQL-Satz um die Liste mit Suchbegriff im Journal zu suchen
        /// </summary>
        /// <param name="LStr_Suchbegriff">String: Suchbegriff der gesucht werden soll</param>
        /// <param name="LStr_SortierSpalte">String: Spalte nach der sortiert werden soll</param>
        /// <param name="LSQLServer">SQLDatenbank: Art der SQL-Datenbank</param>
        /// <param name="LStr_SortierungRichtung">String: Gibt die Sortierung an </param>
        /// <param name="LInt_MaximaleAnzahl">Integer: Gibt an wie viele Datenspätze maximal zurückgegeben werden. 0= Keine Begrenzung</param>
        public static List<FENROLORJournal> ReadListeSuchbegriff(string LStr_Suchbegriff, string LStr_SortierSpalte, string LStr_Jahr, SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_SortierungRichtung, int LInt_MaximaleAnzahl)
        {
            // The row limit is built into the SQL text because TOP does not take a parameter here.
            // It is safe to concatenate only because the value is an int. A value of 0 or below
            // leaves the result unlimited.
            string LStr_Top = "";
            if (LInt_MaximaleAnzahl > 0)
            {
                LStr_Top = " TOP (" + LInt_MaximaleAnzahl.ToString() + ") ";
            }

            List<FENROLORJournal> Liste = new List<FENROLORJournal>();

            // Without an explicit column list, Auslesen depends on every column it reads by name
            // being present in FiBuJOURNAL.
            string sql = "Select " + LStr_Top + " * from [FiBuJOURNAL] ";
            sql += " where joBUCHUNGSJAHR              =    @Buchungsjahr  ";
            // The same search text goes into the Beleg and the three text columns as a
            // contains-match. For example, "Miete" becomes "%Miete%".
            sql += " and  (joBeleg                     LIKE @Suchbegriff1  ";
            // The amount column is compared against the search text converted to a number, not
            // against the text itself, so a text-only search still sends a numeric value here.
            sql += " or    joBetragEinzelbuchung       LIKE @Suchbegriff5  ";
            sql += " or    joText1                     LIKE @Suchbegriff2  ";
            sql += " or    joText2                     LIKE @Suchbegriff3  ";
            sql += " or    joText3                     LIKE @Suchbegriff4 )";

            // Both the sort column and the direction pass through SortierungBereinigen because
            // they are pasted into the SQL text rather than sent as parameters.
            sql += " order by " + SortierungBereinigen(LStr_SortierSpalte) + " " + SortierungBereinigen(LStr_SortierungRichtung);

            // The conversion runs before the connection is fetched, so a failure here is not
            // logged by the catch below.
            double LDbl_Suchbegriff = Helper.ConvertToDouble(LStr_Suchbegriff);
            try
            {
                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> Parameterliste = new List<DbParameter>();
                Parameterliste.Add(FIMANDatenbank.Parameter("Buchungsjahr", System.Data.DbType.String, LSQLServer, LStr_Jahr));
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff1", System.Data.DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
                // Parameters are matched by name, so their order in this list does not have to
                // follow the order of the placeholders.
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff5", System.Data.DbType.Double, LSQLServer, LDbl_Suchbegriff));
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff2", System.Data.DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff3", System.Data.DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff4", System.Data.DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
                Liste = ReadListe(sql, Parameterliste, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                // The error is logged and then rethrown, so callers still receive the original
                // exception.
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:ReadListeSuchbegriff", ex);
                throw;
            }
            return Liste;
        }

        /// <summary>
        ///  SQL-Satz um die Liste der Journal-Einträge eines Buchungsjahres einzulesen
        /// </summary>
        /// <param name="LStr_SortierSpalte">String: Spalte nach der sortiert werden soll</param>
        /// <param name="LSQLServer">SQLDatenbank: Art der SQL-Datenbank</param>
        /// <param name="LStr_SortierungRichtung">String: Gibt die Sortierung an </param>
        /// <param name="LInt_MaximaleAnzahl">Integer: Gibt an wie viele Datenspätze maximal zurückgegeben werden. 0= Keine Begrenzung</param>
        public static List<FENROLORJournal> ReadListeSuchbegriff(string LStr_SortierSpalte, string LStr_Jahr, SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_SortierungRichtung, int LInt_MaximaleAnzahl)
        {
            // This overload has no search text and returns every booking of the year, up to the
            // limit if one is given.
            string LStr_Top = "";
            if (LInt_MaximaleAnzahl > 0)
            {
                // Same rule as the search overload: only a positive count adds TOP.
                LStr_Top = " TOP (" + LInt_MaximaleAnzahl.ToString() + ") ";
            }

            List<FENROLORJournal> Liste = new List<FENROLORJournal>();

            string sql = "Select " + LStr_Top + " * from [FiBuJOURNAL] ";
            sql += " where joBUCHUNGSJAHR              =    @Buchungsjahr  ";

            // The sort values are cleaned exactly as in the search overload.
            sql += " order by " + SortierungBereinigen(LStr_SortierSpalte) + " " + SortierungBereinigen(LStr_SortierungRichtung);

            try
            {
                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> Parameterliste = new List<DbParameter>();
                Parameterliste.Add(FIMANDatenbank.Parameter("Buchungsjahr", System.Data.DbType.String, LSQLServer, LStr_Jahr));
                Liste = ReadListe(sql, Parameterliste, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:ReadListeSuchbegriff", ex);
                throw;
            }
            return Liste;
        }

        /// <summary>
        ///  SQL-Satz um die Liste mit Suchbegriff im Journal über alle Jahre zu suchen
        /// </summary>
        public static List<FENROLORJournal> ReadListeSuchbegriff(string LStr_Suchbegriff, string LStr_SortierSpalte, SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_SortierungRichtung)
        {
            // This overload searches across all booking years and has no row limit.
            List<FENROLORJournal> Liste = new List<FENROLORJournal>();

            string sql = "Select * from [FiBuJOURNAL] ";
            // The filter is the search-overload filter without the year condition.
            sql += " where (joBeleg                     LIKE @Suchbegriff1  ";
            sql += " or    joBetragEinzelbuchung       LIKE @Suchbegriff5  ";
            sql += " or    joText1                     LIKE @Suchbegriff2  ";
            sql += " or    joText2                     LIKE @Suchbegriff3  ";
            sql += " or    joText3                     LIKE @Suchbegriff4 )";

            sql += " order by " + SortierungBereinigen(LStr_SortierSpalte) + " " + SortierungBereinigen(LStr_SortierungRichtung);

            // The numeric form of the search text is used only for the amount column.
            double LDbl_Suchbegriff = Helper.ConvertToDouble(LStr_Suchbegriff);
            try
            {
                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> Parameterliste = new List<DbParameter>();
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff1", System.Data.DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff5", System.Data.DbType.Double, LSQLServer, LDbl_Suchbegriff));
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff2", System.Data.DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff3", System.Data.DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
                Parameterliste.Add(FIMANDatenbank.Parameter("Suchbegriff4", System.Data.DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
                Liste = ReadListe(sql, Parameterliste, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:ReadListeSuchbegriff", ex);
                throw;
            }
            return Liste;
        }

        /// <summary>
        /// SQL-Satz um die Liste aller Journal-Eintäge einzulesen
        /// </summary>
        public static List<FENROLORJournal> ReadListeTemporary(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FENROLORJournal> Liste = new List<FENROLORJournal>();

            // The staging table has no year filter and is always sorted by Text1 ascending.
            string sql = "Select * from [FiBuJournalTemporary] ";
            sql += " order by joText1 ASC";

            try
            {
                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);
                // The parameter list is empty because the query has no placeholders. ReadListe
                // still expects a list, not null.
                List<DbParameter> Parameterliste = new List<DbParameter>();
                Liste = ReadListe(sql, Parameterliste, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:ReadListeTemporary", ex);
                throw;
            }
            return Liste;
        }

        /// <summary>
        /// SQL-Satz um die Liste der Journal-Eintäge einzulesen
        /// </summary>
        /// <param name="LStr_SortierSpalte">String: Spalte nach der sortiert werden soll</param>
        /// <param name="LSQLServer">SQLDatenbank: Art der SQL-Datenbank</param>
        /// <param name="LStr_SortierungRichtung">String: Gibt die Sortierung an </param>
        public static List<FENROLORJournal> ReadListeAdresse(int Adresse_Schluessel, string LStr_SortierSpalte, string LStr_Jahr, SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_SortierungRichtung)
        {
            List<FENROLORJournal> Liste = new List<FENROLORJournal>();

            // Only bookings of the given year that belong to the given address key are returned.
            string sql = "Select * from [FiBuJOURNAL] ";
            sql += " where joBUCHUNGSJAHR              =    @Buchungsjahr  ";
            sql += " and  (Adresse_Schluessel          =    @Adresse_Schluessel)  ";
            // The sort values are cleaned as in the other list queries.
            sql += " order by " + SortierungBereinigen(LStr_SortierSpalte) + " " + SortierungBereinigen(LStr_SortierungRichtung);

            try
            {
                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> Parameterliste = new List<DbParameter>();
                Parameterliste.Add(FIMANDatenbank.Parameter("Buchungsjahr", System.Data.DbType.String, LSQLServer, LStr_Jahr));
                Parameterliste.Add(FIMANDatenbank.Parameter("Adresse_Schluessel", System.Data.DbType.Int32, LSQLServer, Adresse_Schluessel));
                Liste = ReadListe(sql, Parameterliste, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:ReadListeAdresse", ex);
                throw;
            }
            return Liste;
        }

        /// <summary>
        ///  SQL-Satz um die Liste die letzten 15 Buchungen einzulesen
        /// </summary>
        public static List<FENROLORJournal> ReadListeLast15Buchungen(string LStr_Jahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FENROLORJournal> Liste = new List<FENROLORJournal>();
            try
            {
                // The highest jo_ID values are taken as the most recent bookings, so "last" here
                // means last inserted, not latest by date.
                string sql = "Select TOP 15 * from [FiBuJOURNAL] ";
                sql += " where joBUCHUNGSJAHR              =    @Buchungsjahr  ";
                // A descending sort on the identity column returns the newest booking first.
                sql += " order by jo_ID DESC";

                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> Parameterliste = new List<DbParameter>();
                Parameterliste.Add(FIMANDatenbank.Parameter("Buchungsjahr", System.Data.DbType.String, LSQLServer, LStr_Jahr));
                Liste = ReadListe(sql, Parameterliste, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:ReadListeLast15Buchungen", ex);
                throw;
            }
            return Liste;
        }

        /// <summary>
        /// SQL-Satz um die Liste aller Journal-Eintäge einzulesen
        /// </summary>
        public static List<FENROLORJournal> ReadListeLastBuchungenDatum(string LStr_Jahr, DateTime LDat_Datum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FENROLORJournal> Liste = new List<FENROLORJournal>();
            try
            {
                string sql = "Select * from [FiBuJOURNAL] ";
                sql += " WHERE joBUCHUNGSJAHR              =    @Buchungsjahr  ";
                // This is an exact match on joDatum, so a time part in LDat_Datum must match the
                // stored time part for a row to be found.
                sql += " AND   joDatum                     =    @Datum         ";
                // Within the day, the newest inserted booking comes first.
                sql += " ORDER by jo_ID DESC";

                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> Parameterliste = new List<DbParameter>();
                Parameterliste.Add(FIMANDatenbank.Parameter("Buchungsjahr", System.Data.DbType.String, LSQLServer, LStr_Jahr));
                Parameterliste.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, LDat_Datum));

                Liste = ReadListe(sql, Parameterliste, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:ReadListeLastBuchungenDatum", ex);
                throw;
            }
            return Liste;
        }

        /// <summary>
        /// Entfernt unzulässige Zeichen aus Sortierangaben
        /// </summary>
        private static string SortierungBereinigen(string LStr_Wert)
        {
            // Everything except word characters, whitespace, commas, dots and square brackets is
            // removed. For example, "joDatum DESC;--" becomes "joDatum DESC". A null value becomes
            // an empty string.
            return Regex.Replace(LStr_Wert ?? "", @"[^\w\s,\.\[\]]", "");
        }

        /// <summary>
        /// SQL-Satz um die Liste der Journal-Einträge einzulesen
        /// </summary>
        private static List<FENROLORJournal> ReadListe(string LStrSQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            // booOffen records what conOpen reports. It is handed back to conClose so the close
            // step can match the open step.
            bool booOffen = false;
            List<FENROLORJournal> Liste = new List<FENROLORJournal>();
            var cmd = FIMANDatenbank.Command(LSQLServer);
            // Each parameter is rebuilt on this command instead of adding the caller's object. A
            // DbParameter cannot belong to two parameter collections.
            foreach (System.Data.Common.DbParameter PLocal in ParameterListe)
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter(PLocal.ParameterName, PLocal.DbType, LSQLServer, PLocal.Value));
            }
            cmd.Connection = con;

            try
            {
                // The timeout is set per client before the command runs.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                booOffen = FIMANDatenbank.conOpen(con);
                Liste = Auslesen(cmd);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:ReadListe", ex);
                throw;
            }
            finally
            {
                // conClose runs in finally, so the connection is handled on both success and
                // error.
                FIMANDatenbank.conClose(booOffen, con);
            }
            return Liste;
        }

        /// <summary>
        /// Auslesen
        /// </summary>
        private static List<FENROLORJournal> Auslesen(DbCommand cmd)
        {
            List<FENROLORJournal> LObj_ReturnListe = new List<FENROLORJournal>();
            
            try
            {
                // Auslesen
                var myDataReader = cmd.ExecuteReader();

                // One journal object is created per row.
                while (myDataReader.Read())
                {
                     FENROLORJournal LObj_Daten = new FENROLORJournal();
                    if (LObj_Daten.Auslesen(false, cmd, myDataReader))
                    {
                        // Rows whose jo_ID reads as 0 or less are dropped from the result instead
                        // of being returned.
                        if (LObj_Daten.ID > 0)
                        {
                            LObj_ReturnListe.Add(LObj_Daten);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:Auslesen", ex);
                throw;
            }

            return LObj_ReturnListe;
        }

        /// <summary>
        /// ID
        /// </summary>
        public int ID { get; set; }

        /// <summary>
        /// Das Buchungsjahr in der der Journaleintrag gesetzt wird
        /// </summary>
        public string BUCHUNGSJAHR { get; set; }

        /// <summary>
        /// Der Belegnamen des Journaleintrags
        /// </summary>
        public string Beleg { get; set; }

        /// <summary>
        /// Das Datum des Journaleintrags
        /// </summary>
        public DateTime Datum { get; set; }

        /// <summary>
        /// Zeigt an ob der Journaleintrag geprüft wurde
        /// </summary>
        public bool Kontrolle { get; set; }

        /// <summary>
        /// Sollkonto in Kontennummerndarstellung (Integer) der Einzelbuchung
        /// </summary>
        public int SOLLNR { get; set; }

        /// <summary>
        /// Habenkonto in Kontennummerndarstellung (Integer) der Einzelbuchung
        /// </summary>
        public int HABENNR { get; set; }

        /// <summary>
        /// Gibt an ob es sich um eine Splittbuchung handelt
        /// </summary>
        public bool Splitting { get; set; }

        /// <summary>
        /// Buchart
        /// </summary>
        public int Buchart { get; set; }

        /// <summary>
        /// Buchungsquelle
        /// </summary>
        public int Buchungsquelle { get; set; }

        /// <summary>
        /// Text 1 des Journaleintrags -> 40 Zeichen Länge
        /// </summary>
        public string Text1 { get; set; }

        /// <summary>
        /// Text 2 des Journaleintrags -> 40 Zeichen Länge
        /// </summary>
        public string Text2 { get; set; }

        /// <summary>
        /// Text 3 des Journaleintrags -> 40 Zeichen Länge
        /// </summary>
        public string Text3 { get; set; }

        /// <summary>
        /// Text 4 des Journaleintrags -> 40 Zeichen Länge
        /// </summary>
        public string Text4 { get; set; }

        /// <summary>
        /// Text 5 des Journaleintrags -> 40 Zeichen Länge
        /// </summary>
        public string Text5 { get; set; }

        /// <summary>
        /// Text 6 des Journaleintrags -> 40 Zeichen Länge
        /// </summary>
        public string Text6 { get; set; }

        /// <summary>
        /// SollKontoEinzelbuchung
        /// </summary>
        public string SollKontoEinzelbuchung_Erstellung { get; set; }

        /// <summary>
        /// HabenKontoEinzelbuchung
        /// </summary>
        public string HabenKontoEinzelbuchung_Erstellung { get; set; }

        /// <summary>
        /// SollKontoEinzelbuchung
        /// </summary>
        public string SollKontoEinzelbuchung_Ausgleich { get; set; }

        /// <summary>
        /// HabenKontoEinzelbuchung
        /// </summary>
        public string HabenKontoEinzelbuchung_Ausgleich { get; set; }

        /// <summary>
        /// Betrag der Einzelbuchung
        /// </summary>
        public double BetragEinzelbuchung { get; set; }

        /// <summary>
        /// Indexfelder
        /// </summary>
        public int Index1 { get; set; }
        public int Index2 { get; set; }
        public double Index3 { get; set; }
        public double Index4 { get; set; }

        /// <summary>
        /// Angaben Doppelbuchung Soll
        /// </summary>
        public string SollKonto1Doppelbuchung { get; set; }
        public string SollKonto2Doppelbuchung { get; set; }
        public string SollKonto3Doppelbuchung { get; set; }
        public string SollKonto4Doppelbuchung { get; set; }
        public string SollKonto5Doppelbuchung { get; set; }
        public string SollKonto6Doppelbuchung { get; set; }
        public string SollKonto7Doppelbuchung { get; set; }
        public string SollKonto8Doppelbuchung { get; set; }

        /// <summary>
        /// Angaben Doppelbuchung Haben
        /// </summary>
        public string HabenKonto1Doppelbuchung { get; set; }
        public string HabenKonto2Doppelbuchung { get; set; }
        public string HabenKonto3Doppelbuchung { get; set; }
        public string HabenKonto4Doppelbuchung { get; set; }
        public string HabenKonto5Doppelbuchung { get; set; }
        public string HabenKonto6Doppelbuchung { get; set; }
        public string HabenKonto7Doppelbuchung { get; set; }
        public string HabenKonto8Doppelbuchung { get; set; }

        /// <summary>
        /// Angaben Doppelbuchung Soll -> Betrag
        /// </summary>
        public double BetragSoll1Doppelbuchung { get; set; }
        public double BetragSoll2Doppelbuchung { get; set; }
        public double BetragSoll3Doppelbuchung { get; set; }
        public double BetragSoll4Doppelbuchung { get; set; }
        public double BetragSoll5Doppelbuchung { get; set; }
        public double BetragSoll6Doppelbuchung { get; set; }
        public double BetragSoll7Doppelbuchung { get; set; }
        public double BetragSoll8Doppelbuchung { get; set; }

        /// <summary>
        /// Angaben Doppelbuchung Haben -> Betrag
        /// </summary>
        public double BetragHaben1Doppelbuchung { get; set; }
        public double BetragHaben2Doppelbuchung { get; set; }
        public double BetragHaben3Doppelbuchung { get; set; }
        public double BetragHaben4Doppelbuchung { get; set; }
        public double BetragHaben5Doppelbuchung { get; set; }
        public double BetragHaben6Doppelbuchung { get; set; }
        public double BetragHaben7Doppelbuchung { get; set; }
        public double BetragHaben8Doppelbuchung { get; set; }

        /// <summary>
        /// Waehrung
        /// </summary>
        public string Waehrung { get; set; }

        /// <summary>
        /// Adresse_Schluessel
        /// </summary>
        public int Adresse_Schluessel { get; set; }

        /// <summary>
        /// Steuerrelevant
        /// </summary>
        public bool Steuerrelevanz { get; set;}

        /// <summary>
        /// Steuerrelevanz Kategorie
        /// </summary>
        public string SteuerrelevanzKategorie { get; set; }

        /// <summary>
        /// The constructor leaves all fields at their type defaults. Leer is not called here, so
        /// the strings start out as null rather than "".
        /// </summary>
        public FENROLORJournal()
        {
        }

        /// <summary> 
        /// SQL-Statement um einen Eintrag zu schreiben
        /// </summary>
        public int Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // A value of 0 is returned only if no exception occurs before the identity is read.
            // Failures are rethrown.
            int LInt_ID = 0;
            try
            {
                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);
                // The private overload opens and closes the connection itself.
                LInt_ID = Add(con, LMandant, LSQLServer);
            }
            catch (Exception)
            {
                throw;
            }
            return LInt_ID;
        }

        /// <summary> 
        /// SQL-Statement um einen temporären Eintrag zu schreiben
        /// </summary>
        public int AddTemporary(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int LInt_ID = 0;
            try
            {
                // SQLServerCE Verbindung öffnen
                var con = FIMANDatenbank.GetConnection(LSQLServer);
                // This is the same flow as Add, but it writes to FiBuJournalTemporary.
                LInt_ID = AddTemporary(con, LMandant, LSQLServer);
            }
            catch (Exception)
            {
                throw;
            }
            return LInt_ID;
        }

        /// <summary>
        /// SQL-Statement um einen Eintrag zu schreiben
        /// </summary>
        private int Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            // Pruefen truncates the field values before any parameter is built, so the values
            // written are the shortened ones.
            int LInt_ID = 0;
            // Prüfungen
            Pruefen(LSQLServer);

            // The column list and the placeholder list must stay in the same order. Every
            // placeholder needs a matching parameter added below.
            string sql = "INSERT INTO [FiBuJOURNAL] ( joBUCHUNGSJAHR, joBeleg, joDatum, joKontrolle, joSOLLNR, joHABENNR, joSplitting, joBuchart, joBuchungsquelle, joText1, joText2, joText3, joText4, joText5, joText6, joSollKontoEinzelbuchung, joHabenKontoEinzelbuchung, joSollKontoEinzelbuchung_Ausgleich, joHabenKontoEinzelbuchung_Ausgleich, joBetragEinzelbuchung, Waehrung, Adresse_Schluessel, joIndex1, joIndex2, joIndex3, joIndex4, joSollKonto1Doppelbuchung, joSollKonto2Doppelbuchung, joSollKonto3Doppelbuchung, joSollKonto4Doppelbuchung, joSollKonto5Doppelbuchung, joSollKonto6Doppelbuchung, joSollKonto7Doppelbuchung, joSollKonto8Doppelbuchung, joHabenKonto1Doppelbuchung, joHabenKonto2Doppelbuchung, joHabenKonto3Doppelbuchung, joHabenKonto4Doppelbuchung, joHabenKonto5Doppelbuchung, joHabenKonto6Doppelbuchung, joHabenKonto7Doppelbuchung, joHabenKonto8Doppelbuchung, joBetragSoll1Doppelbuchung, joBetragSoll2Doppelbuchung, joBetragSoll3Doppelbuchung, joBetragSoll4Doppelbuchung, joBetragSoll5Doppelbuchung, joBetragSoll6Doppelbuchung, joBetragSoll7Doppelbuchung, joBetragSoll8Doppelbuchung, joBetragHaben1Doppelbuchung, joBetragHaben2Doppelbuchung, joBetragHaben3Doppelbuchung, joBetragHaben4Doppelbuchung, joBetragHaben5Doppelbuchung, joBetragHaben6Doppelbuchung, joBetragHaben7Doppelbuchung, joBetragHaben8Doppelbuchung, joSteuerrelevanz, joSteuerrelevanzKategorie) Values (@joBUCHUNGSJAHR,@joBeleg,@joDatum,@joKontrolle,@joSOLLNR,@joHABENNR,@joSplitting,@joBuchart,@joBuchungsquelle,@joText1,@joText2,@joText3,@joText4,@joText5,@joText6,@joSollKontoEinzelbuchung,@joHabenKontoEinzelbuchung,@joSollKontoEinzelbuchung_Ausgleich,@joHabenKontoEinzelbuchung_Ausgleich,@joBetragEinzelbuchung,@Waehrung,@Adresse_Schluessel,@joIndex1,@joIndex2,@joIndex3,@joIndex4,@joSollKonto1Doppelbuchung,@joSollKonto2Doppelbuchung,@joSollKonto3Doppelbuchung,@joSollKonto4Doppelbuchung,@joSollKonto5Doppelbuchung,@joSollKonto6Doppelbuchung,@joSollKonto7Doppelbuchung,@joSollKonto8Doppelbuchung,@joHabenKonto1Doppelbuchung,@joHabenKonto2Doppelbuchung,@joHabenKonto3Doppelbuchung,@joHabenKonto4Doppelbuchung,@joHabenKonto5Doppelbuchung,@joHabenKonto6Doppelbuchung,@joHabenKonto7Doppelbuchung,@joHabenKonto8Doppelbuchung,@joBetragSoll1Doppelbuchung,@joBetragSoll2Doppelbuchung,@joBetragSoll3Doppelbuchung,@joBetragSoll4Doppelbuchung,@joBetragSoll5Doppelbuchung,@joBetragSoll6Doppelbuchung,@joBetragSoll7Doppelbuchung,@joBetragSoll8Doppelbuchung,@joBetragHaben1Doppelbuchung,@joBetragHaben2Doppelbuchung,@joBetragHaben3Doppelbuchung,@joBetragHaben4Doppelbuchung,@joBetragHaben5Doppelbuchung,@joBetragHaben6Doppelbuchung,@joBetragHaben7Doppelbuchung,@joBetragHaben8Doppelbuchung,@joSteuerrelevanz,@joSteuerrelevanzKategorie);";

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLExpress:
                    {
                        // On SQL Server the new identity is returned by the same batch.
                        // SCOPE_IDENTITY is used because it ignores identities created by
                        // triggers.
                        sql = sql + " SELECT SCOPE_IDENTITY();";
                        break;
                    }
                case DatenbankFormat.SQLCompact_5:
                    {
                        // SQL Server Compact does not run multi-statement batches, so the identity
                        // is fetched by a separate command further down.
                        break;
                    }
            }

            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = sql;
            cmd.Connection = con;
            bool booOffen = false;
            try
            {
                // Zuweisungen
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBUCHUNGSJAHR", System.Data.DbType.String, LSQLServer, BUCHUNGSJAHR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBeleg", System.Data.DbType.String, LSQLServer, Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joDatum", System.Data.DbType.DateTime, LSQLServer, Datum));
                // The boolean is stored as an int through Help.CInt.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joKontrolle", System.Data.DbType.Int32, LSQLServer, Help.CInt(Kontrolle)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSOLLNR", System.Data.DbType.Int32, LSQLServer, SOLLNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHABENNR", System.Data.DbType.Int32, LSQLServer, HABENNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSplitting", System.Data.DbType.Int32, LSQLServer, Help.CInt(Splitting)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBuchart", System.Data.DbType.Int32, LSQLServer, Buchart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBuchungsquelle", System.Data.DbType.Int32, LSQLServer, Buchungsquelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText1", System.Data.DbType.String, LSQLServer, Text1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText2", System.Data.DbType.String, LSQLServer, Text2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText3", System.Data.DbType.String, LSQLServer, Text3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText4", System.Data.DbType.String, LSQLServer, Text4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText5", System.Data.DbType.String, LSQLServer, Text5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText6", System.Data.DbType.String, LSQLServer, Text6));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKontoEinzelbuchung", System.Data.DbType.String, LSQLServer, SollKontoEinzelbuchung_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKontoEinzelbuchung", System.Data.DbType.String, LSQLServer, HabenKontoEinzelbuchung_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKontoEinzelbuchung_Ausgleich", System.Data.DbType.String, LSQLServer, SollKontoEinzelbuchung_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKontoEinzelbuchung_Ausgleich", System.Data.DbType.String, LSQLServer, HabenKontoEinzelbuchung_Ausgleich));
                // The amount is written as it stands in the property. The read methods divide
                // stored amounts by the currency factor.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragEinzelbuchung", System.Data.DbType.Double, LSQLServer, BetragEinzelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", System.Data.DbType.Int32, LSQLServer, Adresse_Schluessel));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex1", System.Data.DbType.Int32, LSQLServer, Index1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex2", System.Data.DbType.Int32, LSQLServer, Index2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex3", System.Data.DbType.Double, LSQLServer, Index3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex4", System.Data.DbType.Double, LSQLServer, Index4));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto1Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto2Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto3Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto4Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto5Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto6Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto7Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto8Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto1Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto2Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto3Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto4Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto5Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto6Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto7Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto8Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll1Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll2Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll3Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll4Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll5Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll6Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll7Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll8Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben1Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben2Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben3Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben4Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben5Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben6Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben7Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben8Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben8Doppelbuchung));
                // This flag is sent as Boolean. Reading it back goes through an int conversion.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSteuerrelevanz", System.Data.DbType.Boolean, LSQLServer, Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSteuerrelevanzKategorie", System.Data.DbType.String, LSQLServer, SteuerrelevanzKategorie));

                // Timeout
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // SQLServerCE Verbindung öffnen
                booOffen = FIMANDatenbank.conOpen(con);
                // Return holen
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLExpress:
                        {
                            // ExecuteScalar returns the SCOPE_IDENTITY value from the appended
                            // SELECT. The result is stored both in ID and in the return value.
                            ID = Convert.ToInt32(cmd.ExecuteScalar());
                            LInt_ID = ID;
                            break;
                        }
                    case DatenbankFormat.SQLCompact_5:
                        {
                            // The INSERT and the identity query must run on the same connection
                            // while it is still open, because @@IDENTITY is scoped to the
                            // connection.
                            cmd.ExecuteNonQuery();

                            // @@IDENTITY returns the last identity produced on this connection, so
                            // no other insert may run on it between the two commands.
                            string sql1 = " SELECT @@IDENTITY AS ID;";
                            var cmd1 = FIMANDatenbank.Command(LSQLServer);
                            cmd1.CommandText = sql1;
                            cmd1.Connection = con;
                            var newID = cmd1.ExecuteScalar();
                            ID = Convert.ToInt32(newID);
                            LInt_ID = ID;
                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                // The exception is rethrown, so this reset value never reaches the caller.
                LInt_ID = 0;
                throw;
            }
            finally
            {
                // The connection is closed only after both the insert and the identity query have
                // finished.
                FIMANDatenbank.conClose(booOffen, con);
            }
            return LInt_ID;
        }

        /// <summary>
        /// SQL-Statement um einen Eintrag zu schreiben
        /// </summary>
        private int AddTemporary(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            int LInt_ID = 0;
            // Prüfungen
            Pruefen(LSQLServer);

            // The staging table must have the same column names as FiBuJOURNAL, because the
            // statement is the same apart from the table name.
            string sql = "INSERT INTO [FiBuJournalTemporary] ( joBUCHUNGSJAHR, joBeleg, joDatum, joKontrolle, joSOLLNR, joHABENNR, joSplitting, joBuchart, joBuchungsquelle, joText1, joText2, joText3, joText4, joText5, joText6, joSollKontoEinzelbuchung, joHabenKontoEinzelbuchung, joSollKontoEinzelbuchung_Ausgleich, joHabenKontoEinzelbuchung_Ausgleich, joBetragEinzelbuchung, Waehrung, Adresse_Schluessel, joIndex1, joIndex2, joIndex3, joIndex4, joSollKonto1Doppelbuchung, joSollKonto2Doppelbuchung, joSollKonto3Doppelbuchung, joSollKonto4Doppelbuchung, joSollKonto5Doppelbuchung, joSollKonto6Doppelbuchung, joSollKonto7Doppelbuchung, joSollKonto8Doppelbuchung, joHabenKonto1Doppelbuchung, joHabenKonto2Doppelbuchung, joHabenKonto3Doppelbuchung, joHabenKonto4Doppelbuchung, joHabenKonto5Doppelbuchung, joHabenKonto6Doppelbuchung, joHabenKonto7Doppelbuchung, joHabenKonto8Doppelbuchung, joBetragSoll1Doppelbuchung, joBetragSoll2Doppelbuchung, joBetragSoll3Doppelbuchung, joBetragSoll4Doppelbuchung, joBetragSoll5Doppelbuchung, joBetragSoll6Doppelbuchung, joBetragSoll7Doppelbuchung, joBetragSoll8Doppelbuchung, joBetragHaben1Doppelbuchung, joBetragHaben2Doppelbuchung, joBetragHaben3Doppelbuchung, joBetragHaben4Doppelbuchung, joBetragHaben5Doppelbuchung, joBetragHaben6Doppelbuchung, joBetragHaben7Doppelbuchung, joBetragHaben8Doppelbuchung, joSteuerrelevanz, joSteuerrelevanzKategorie) Values (@joBUCHUNGSJAHR,@joBeleg,@joDatum,@joKontrolle,@joSOLLNR,@joHABENNR,@joSplitting,@joBuchart,@joBuchungsquelle,@joText1,@joText2,@joText3,@joText4,@joText5,@joText6,@joSollKontoEinzelbuchung,@joHabenKontoEinzelbuchung,@joSollKontoEinzelbuchung_Ausgleich,@joHabenKontoEinzelbuchung_Ausgleich,@joBetragEinzelbuchung,@Waehrung,@Adresse_Schluessel,@joIndex1,@joIndex2,@joIndex3,@joIndex4,@joSollKonto1Doppelbuchung,@joSollKonto2Doppelbuchung,@joSollKonto3Doppelbuchung,@joSollKonto4Doppelbuchung,@joSollKonto5Doppelbuchung,@joSollKonto6Doppelbuchung,@joSollKonto7Doppelbuchung,@joSollKonto8Doppelbuchung,@joHabenKonto1Doppelbuchung,@joHabenKonto2Doppelbuchung,@joHabenKonto3Doppelbuchung,@joHabenKonto4Doppelbuchung,@joHabenKonto5Doppelbuchung,@joHabenKonto6Doppelbuchung,@joHabenKonto7Doppelbuchung,@joHabenKonto8Doppelbuchung,@joBetragSoll1Doppelbuchung,@joBetragSoll2Doppelbuchung,@joBetragSoll3Doppelbuchung,@joBetragSoll4Doppelbuchung,@joBetragSoll5Doppelbuchung,@joBetragSoll6Doppelbuchung,@joBetragSoll7Doppelbuchung,@joBetragSoll8Doppelbuchung,@joBetragHaben1Doppelbuchung,@joBetragHaben2Doppelbuchung,@joBetragHaben3Doppelbuchung,@joBetragHaben4Doppelbuchung,@joBetragHaben5Doppelbuchung,@joBetragHaben6Doppelbuchung,@joBetragHaben7Doppelbuchung,@joBetragHaben8Doppelbuchung,@joSteuerrelevanz,@joSteuerrelevanzKategorie);";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLExpress:
                    {
                        // Same identity handling as in Add.
                        sql = sql + " SELECT SCOPE_IDENTITY();";
                        break;
                    }
                case DatenbankFormat.SQLCompact_5:
                    {
                        break;
                    }
            }

            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = sql;
            cmd.Connection = con;
            bool booOffen = false;
            try
            {
                // Zuweisungen
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBUCHUNGSJAHR", System.Data.DbType.String, LSQLServer, BUCHUNGSJAHR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBeleg", System.Data.DbType.String, LSQLServer, Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joDatum", System.Data.DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joKontrolle", System.Data.DbType.Int32, LSQLServer, Help.CInt(Kontrolle)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSOLLNR", System.Data.DbType.Int32, LSQLServer, SOLLNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHABENNR", System.Data.DbType.Int32, LSQLServer, HABENNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSplitting", System.Data.DbType.Int32, LSQLServer, Help.CInt(Splitting)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBuchart", System.Data.DbType.Int32, LSQLServer, Buchart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBuchungsquelle", System.Data.DbType.Int32, LSQLServer, Buchungsquelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText1", System.Data.DbType.String, LSQLServer, Text1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText2", System.Data.DbType.String, LSQLServer, Text2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText3", System.Data.DbType.String, LSQLServer, Text3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText4", System.Data.DbType.String, LSQLServer, Text4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText5", System.Data.DbType.String, LSQLServer, Text5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText6", System.Data.DbType.String, LSQLServer, Text6));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKontoEinzelbuchung", System.Data.DbType.String, LSQLServer, SollKontoEinzelbuchung_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKontoEinzelbuchung", System.Data.DbType.String, LSQLServer, HabenKontoEinzelbuchung_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKontoEinzelbuchung_Ausgleich", System.Data.DbType.String, LSQLServer, SollKontoEinzelbuchung_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKontoEinzelbuchung_Ausgleich", System.Data.DbType.String, LSQLServer, HabenKontoEinzelbuchung_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragEinzelbuchung", System.Data.DbType.Double, LSQLServer, BetragEinzelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", System.Data.DbType.Int32, LSQLServer, Adresse_Schluessel));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex1", System.Data.DbType.Int32, LSQLServer, Index1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex2", System.Data.DbType.Int32, LSQLServer, Index2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex3", System.Data.DbType.Double, LSQLServer, Index3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex4", System.Data.DbType.Double, LSQLServer, Index4));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto1Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto2Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto3Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto4Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto5Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto6Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto7Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto8Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto1Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto2Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto3Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto4Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto5Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto6Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto7Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto8Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll1Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll2Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll3Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll4Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll5Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll6Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll7Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll8Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben1Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben2Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben3Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben4Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben5Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben6Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben7Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben8Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben8Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSteuerrelevanz", System.Data.DbType.Boolean, LSQLServer, Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSteuerrelevanzKategorie", System.Data.DbType.String, LSQLServer, SteuerrelevanzKategorie));

                // Timeout
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // SQLServerCE Verbindung öffnen
                booOffen = FIMANDatenbank.conOpen(con);
                // Return holen
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLServer:
                    case DatenbankFormat.SQLExpress:
                        {
                            ID = Convert.ToInt32(cmd.ExecuteScalar());
                            LInt_ID = ID;
                            break;
                        }
                    case DatenbankFormat.SQLCompact_5:
                        {
                            // For SQL Server Compact, the insert and the identity query are two
                            // commands on one open connection.
                            cmd.ExecuteNonQuery();

                            // This must run before the connection is closed in finally.
                            string sql1 = " SELECT @@IDENTITY AS ID;";
                            var cmd1 = FIMANDatenbank.Command(LSQLServer);
                            cmd1.CommandText = sql1;
                            cmd1.Connection = con;
                            var newID = cmd1.ExecuteScalar();
                            ID = Convert.ToInt32(newID);
                            LInt_ID = ID;
                            break;
                        }
                }
            }
            catch (Exception ex)
            {
                LInt_ID = 0;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOffen, con);
            }
            return LInt_ID;
        }

        /// <summary>
        /// SQL-Statement um die ID zu löschen
        /// </summary>
        public bool Delete(DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Only the row whose jo_ID equals the current ID property is deleted. An ID of 0
            // matches no row.
            bool booErfolgreich = false;
            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            cmd.Parameters.Add(FIMANDatenbank.Parameter("@jo_ID", System.Data.DbType.Int32, LSQLServer, ID));

            DbTransaction LTransaction = null;
            bool booOffen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // SQLServerCE Verbindung öffnen
                booOffen = FIMANDatenbank.conOpen(con);
                // The transaction must be started after the connection is open and assigned to the
                // command before it executes.
                LTransaction = con.BeginTransaction();
                cmd.Transaction = LTransaction;
                cmd.CommandText = "Delete from [FiBuJOURNAL] WHERE jo_ID= @jo_ID";
                cmd.ExecuteNonQuery();
                // The method reports true even when no row matched the ID.
                LTransaction.Commit();

                booErfolgreich = true;
            }
            catch (Exception ex)
            {
                // The rollback undoes the delete before the exception is rethrown.
                LTransaction.Rollback();
                booErfolgreich = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOffen, con);
            }
            return booErfolgreich;
        }

        /// <summary>
        /// SQL-Statement um die ID zu löschen
        /// </summary>
        public bool DeleteTemporary(int LInt_ID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // This method deletes by the ID passed in, not by the ID property, and works on the
            // staging table.
            bool booErfolgreich = false;
            var cmd = FIMANDatenbank.Command(LSQLServer);
            // This method fetches its own connection, unlike Delete, which takes one from the
            // caller.
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            cmd.Parameters.Add(FIMANDatenbank.Parameter("@jo_ID", System.Data.DbType.Int32, LSQLServer, LInt_ID));

            DbTransaction LTransaction = null;
            bool booOffen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // SQLServerCE Verbindung öffnen
                booOffen = FIMANDatenbank.conOpen(con);
                LTransaction = con.BeginTransaction();
                cmd.Transaction = LTransaction;
                cmd.CommandText = "Delete from [FiBuJournalTemporary] WHERE jo_ID= @jo_ID";
                cmd.ExecuteNonQuery();
                LTransaction.Commit();

                booErfolgreich = true;
            }
            catch (Exception ex)
            {
                LTransaction.Rollback();
                booErfolgreich = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOffen, con);
            }
            return booErfolgreich;
        }

        /// <summary>
        /// SQL-Statement um einen Eintrag zu ändern
        /// </summary>
        public bool Change(int journalID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Only true or an exception can come back. A false result is never returned without a
            // throw.
            bool booErfolgreich = false;
            // Prüfungen
            Pruefen(LSQLServer);

            // The placeholders named _Erstellung feed the columns without that suffix. The
            // parameter names below must keep the _Erstellung suffix.
            string sql = "Update [FiBuJOURNAL] set " +
                " joBUCHUNGSJAHR =                              @joBUCHUNGSJAHR" +
                ", joBeleg =                                     @joBeleg" +
                ", joDatum =                                     @joDatum" +
                ", joKontrolle =                                 @joKontrolle" +
                ", joSOLLNR =                                    @joSOLLNR" +
                ", joHABENNR =                                   @joHABENNR" +
                ", joSplitting =                                 @joSplitting" +
                ", joBuchart =                                   @joBuchart" +
                ", joBuchungsquelle =                            @joBuchungsquelle" +
                ", joText1 =                                     @joText1" +
                ", joText2 =                                     @joText2" +
                ", joText3 =                                     @joText3" +
                ", joText4 =                                     @joText4" +
                ", joText5 =                                     @joText5" +
                ", joText6 =                                     @joText6" +
                ", joSollKontoEinzelbuchung =                    @joSollKontoEinzelbuchung_Erstellung" +
                ", joHabenKontoEinzelbuchung =                   @joHabenKontoEinzelbuchung_Erstellung" +
                ", joSollKontoEinzelbuchung_Ausgleich =          @joSollKontoEinzelbuchung_Ausgleich" +
                ", joHabenKontoEinzelbuchung_Ausgleich =         @joHabenKontoEinzelbuchung_Ausgleich" +
                ", joBetragEinzelbuchung =                       @joBetragEinzelbuchung" +
                ", Waehrung =                                    @Waehrung" +
                ", Adresse_Schluessel =                          @Adresse_Schluessel" +
                ", joIndex1 =                                    @joIndex1" +
                ", joIndex2 =                                    @joIndex2" +
                ", joIndex3 =                                    @joIndex3" +
                ", joIndex4 =                                    @joIndex4" +
                ", joSollKonto1Doppelbuchung =                   @joSollKonto1Doppelbuchung" +
                ", joSollKonto2Doppelbuchung =                   @joSollKonto2Doppelbuchung" +
                ", joSollKonto3Doppelbuchung =                   @joSollKonto3Doppelbuchung" +
                ", joSollKonto4Doppelbuchung =                   @joSollKonto4Doppelbuchung" +
                ", joSollKonto5Doppelbuchung =                   @joSollKonto5Doppelbuchung" +
                ", joSollKonto6Doppelbuchung =                   @joSollKonto6Doppelbuchung" +
                ", joSollKonto7Doppelbuchung =                   @joSollKonto7Doppelbuchung" +
                ", joSollKonto8Doppelbuchung =                   @joSollKonto8Doppelbuchung" +
                ", joHabenKonto1Doppelbuchung =                  @joHabenKonto1Doppelbuchung" +
                ", joHabenKonto2Doppelbuchung =                  @joHabenKonto2Doppelbuchung" +
                ", joHabenKonto3Doppelbuchung =                  @joHabenKonto3Doppelbuchung" +
                ", joHabenKonto4Doppelbuchung =                  @joHabenKonto4Doppelbuchung" +
                ", joHabenKonto5Doppelbuchung =                  @joHabenKonto5Doppelbuchung" +
                ", joHabenKonto6Doppelbuchung =                  @joHabenKonto6Doppelbuchung" +
                ", joHabenKonto7Doppelbuchung =                  @joHabenKonto7Doppelbuchung" +
                ", joHabenKonto8Doppelbuchung =                  @joHabenKonto8Doppelbuchung" +
                ", joBetragSoll1Doppelbuchung =                  @joBetragSoll1Doppelbuchung" +
                ", joBetragSoll2Doppelbuchung =                  @joBetragSoll2Doppelbuchung" +
                ", joBetragSoll3Doppelbuchung =                  @joBetragSoll3Doppelbuchung" +
                ", joBetragSoll4Doppelbuchung =                  @joBetragSoll4Doppelbuchung" +
                ", joBetragSoll5Doppelbuchung =                  @joBetragSoll5Doppelbuchung" +
                ", joBetragSoll6Doppelbuchung =                  @joBetragSoll6Doppelbuchung" +
                ", joBetragSoll7Doppelbuchung =                  @joBetragSoll7Doppelbuchung" +
                ", joBetragSoll8Doppelbuchung =                  @joBetragSoll8Doppelbuchung" +
                ", joBetragHaben1Doppelbuchung =                 @joBetragHaben1Doppelbuchung" +
                ", joBetragHaben2Doppelbuchung =                 @joBetragHaben2Doppelbuchung" +
                ", joBetragHaben3Doppelbuchung =                 @joBetragHaben3Doppelbuchung" +
                ", joBetragHaben4Doppelbuchung =                 @joBetragHaben4Doppelbuchung" +
                ", joBetragHaben5Doppelbuchung =                 @joBetragHaben5Doppelbuchung" +
                ", joBetragHaben6Doppelbuchung =                 @joBetragHaben6Doppelbuchung" +
                ", joBetragHaben7Doppelbuchung =                 @joBetragHaben7Doppelbuchung" +
                ", joBetragHaben8Doppelbuchung =                 @joBetragHaben8Doppelbuchung" +
                ",  joSteuerrelevanz =                            @joSteuerrelevanz" +
                ",  joSteuerrelevanzKategorie =                   @joSteuerrelevanzKategorie " +
                " WHERE jo_ID = @jo_ID";

            // This overload fetches its own connection. The overload below uses the caller's
            // connection.
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = sql;
            cmd.Connection = con;

            bool booOffen = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBUCHUNGSJAHR", System.Data.DbType.String, LSQLServer, BUCHUNGSJAHR));
                // The row is chosen by journalID, not by the ID property, so a record can be
                // written over another row's key.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@jo_ID", System.Data.DbType.Int32, LSQLServer, journalID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBeleg", System.Data.DbType.String, LSQLServer, Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joDatum", System.Data.DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joKontrolle", System.Data.DbType.Int32, LSQLServer, Help.CInt(Kontrolle)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSOLLNR", System.Data.DbType.Int32, LSQLServer, SOLLNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHABENNR", System.Data.DbType.Int32, LSQLServer, HABENNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSplitting", System.Data.DbType.Int32, LSQLServer, Help.CInt(Splitting)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBuchart", System.Data.DbType.Int32, LSQLServer, Buchart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBuchungsquelle", System.Data.DbType.Int32, LSQLServer, Buchungsquelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText1", System.Data.DbType.String, LSQLServer, Text1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText2", System.Data.DbType.String, LSQLServer, Text2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText3", System.Data.DbType.String, LSQLServer, Text3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText4", System.Data.DbType.String, LSQLServer, Text4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText5", System.Data.DbType.String, LSQLServer, Text5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText6", System.Data.DbType.String, LSQLServer, Text6));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKontoEinzelbuchung_Erstellung", System.Data.DbType.String, LSQLServer, SollKontoEinzelbuchung_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKontoEinzelbuchung_Erstellung", System.Data.DbType.String, LSQLServer, HabenKontoEinzelbuchung_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKontoEinzelbuchung_Ausgleich", System.Data.DbType.String, LSQLServer, SollKontoEinzelbuchung_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKontoEinzelbuchung_Ausgleich", System.Data.DbType.String, LSQLServer, HabenKontoEinzelbuchung_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragEinzelbuchung", System.Data.DbType.Double, LSQLServer, BetragEinzelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", System.Data.DbType.Int32, LSQLServer, Adresse_Schluessel));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex1", System.Data.DbType.Int32, LSQLServer, Index1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex2", System.Data.DbType.Int32, LSQLServer, Index2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex3", System.Data.DbType.Double, LSQLServer, Index3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex4", System.Data.DbType.Double, LSQLServer, Index4));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto1Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto2Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto3Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto4Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto5Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto6Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto7Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto8Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto1Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto2Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto3Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto4Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto5Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto6Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto7Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto8Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll1Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll2Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll3Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll4Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll5Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll6Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll7Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll8Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben1Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben2Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben3Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben4Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben5Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben6Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben7Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben8Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben8Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSteuerrelevanz", System.Data.DbType.Boolean, LSQLServer, Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSteuerrelevanzKategorie", System.Data.DbType.String, LSQLServer, SteuerrelevanzKategorie));

                // Timeout
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // SQLServerCE Verbindung öffnen
                booOffen = FIMANDatenbank.conOpen(con);
                // Ausführen
                cmd.ExecuteNonQuery();

                booErfolgreich = true;
            }
            catch (Exception ex)
            {
                booErfolgreich = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOffen, con);
            }
            return booErfolgreich;
        }

        /// <summary>
        /// SQL-Statement um einen Eintrag zu ändern
        /// </summary>
        public bool Change(int journalID, System.Data.Common.DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // This overload matches the one above, except that the connection comes from the
            // caller.
            bool booErfolgreich = false;
            // Prüfungen
            Pruefen(LSQLServer);

            string sql = "Update [FiBuJOURNAL] set " +
                " joBUCHUNGSJAHR =                  @joBUCHUNGSJAHR" +
                ", joBeleg =                         @joBeleg" +
                ", joDatum =                         @joDatum" +
                ", joKontrolle =                     @joKontrolle" +
                ", joSOLLNR =                        @joSOLLNR" +
                ", joHABENNR =                       @joHABENNR" +
                ", joSplitting =                     @joSplitting" +
                ", joBuchart =                       @joBuchart" +
                ", joBuchungsquelle =                @joBuchungsquelle" +
                ", joText1 =                         @joText1" +
                ", joText2 =                         @joText2" +
                ", joText3 =                         @joText3" +
                ", joText4 =                         @joText4" +
                ", joText5 =                         @joText5" +
                ", joText6 =                         @joText6" +
                ", joSollKontoEinzelbuchung =        @joSollKontoEinzelbuchung_Erstellung" +
                ", joHabenKontoEinzelbuchung =       @joHabenKontoEinzelbuchung_Erstellung" +
                ", joSollKontoEinzelbuchung_Ausgleich =  @joSollKontoEinzelbuchung_Ausgleich" +
                ", joHabenKontoEinzelbuchung_Ausgleich = @joHabenKontoEinzelbuchung_Ausgleich" +
                ", joBetragEinzelbuchung =               @joBetragEinzelbuchung" +
                ", Waehrung =                            @Waehrung" +
                ", Adresse_Schluessel =                  @Adresse_Schluessel" +
                ", joIndex1 =                            @joIndex1" +
                ", joIndex2 =                            @joIndex2" +
                ", joIndex3 =                            @joIndex3" +
                ", joIndex4 =                            @joIndex4" +
                ", joSollKonto1Doppelbuchung =           @joSollKonto1Doppelbuchung" +
                ", joSollKonto2Doppelbuchung =           @joSollKonto2Doppelbuchung" +
                ", joSollKonto3Doppelbuchung =           @joSollKonto3Doppelbuchung" +
                ", joSollKonto4Doppelbuchung =           @joSollKonto4Doppelbuchung" +
                ", joSollKonto5Doppelbuchung =       @joSollKonto5Doppelbuchung" +
                ", joSollKonto6Doppelbuchung =       @joSollKonto6Doppelbuchung" +
                ", joSollKonto7Doppelbuchung =       @joSollKonto7Doppelbuchung" +
                ", joSollKonto8Doppelbuchung =       @joSollKonto8Doppelbuchung" +
                ", joHabenKonto1Doppelbuchung =      @joHabenKonto1Doppelbuchung" +
                ", joHabenKonto2Doppelbuchung =      @joHabenKonto2Doppelbuchung" +
                ", joHabenKonto3Doppelbuchung =      @joHabenKonto3Doppelbuchung" +
                ", joHabenKonto4Doppelbuchung =      @joHabenKonto4Doppelbuchung" +
                ", joHabenKonto5Doppelbuchung =      @joHabenKonto5Doppelbuchung" +
                ", joHabenKonto6Doppelbuchung =      @joHabenKonto6Doppelbuchung" +
                ", joHabenKonto7Doppelbuchung =      @joHabenKonto7Doppelbuchung" +
                ", joHabenKonto8Doppelbuchung =      @joHabenKonto8Doppelbuchung" +
                ", joBetragSoll1Doppelbuchung =      @joBetragSoll1Doppelbuchung" +
                ", joBetragSoll2Doppelbuchung =      @joBetragSoll2Doppelbuchung" +
                ", joBetragSoll3Doppelbuchung =      @joBetragSoll3Doppelbuchung" +
                ", joBetragSoll4Doppelbuchung =      @joBetragSoll4Doppelbuchung" +
                ", joBetragSoll5Doppelbuchung =      @joBetragSoll5Doppelbuchung" +
                ", joBetragSoll6Doppelbuchung =      @joBetragSoll6Doppelbuchung" +
                ", joBetragSoll7Doppelbuchung =      @joBetragSoll7Doppelbuchung" +
                ", joBetragSoll8Doppelbuchung =      @joBetragSoll8Doppelbuchung" +
                ", joBetragHaben1Doppelbuchung =     @joBetragHaben1Doppelbuchung" +
                ", joBetragHaben2Doppelbuchung =     @joBetragHaben2Doppelbuchung" +
                ", joBetragHaben3Doppelbuchung =     @joBetragHaben3Doppelbuchung" +
                ", joBetragHaben4Doppelbuchung =     @joBetragHaben4Doppelbuchung" +
                ", joBetragHaben5Doppelbuchung =     @joBetragHaben5Doppelbuchung" +
                ", joBetragHaben6Doppelbuchung =     @joBetragHaben6Doppelbuchung" +
                ", joBetragHaben7Doppelbuchung =     @joBetragHaben7Doppelbuchung" +
                ", joBetragHaben8Doppelbuchung =     @joBetragHaben8Doppelbuchung" +
                ",  joSteuerrelevanz =                @joSteuerrelevanz" +
                ",  joSteuerrelevanzKategorie =       @joSteuerrelevanzKategorie " +
                " WHERE jo_ID = @jo_ID";

            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = sql;
            // The caller's connection is used. booOffen lets conClose follow what conOpen reported
            // for this call.
            cmd.Connection = con;

            bool booOffen = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBUCHUNGSJAHR", System.Data.DbType.String, LSQLServer, BUCHUNGSJAHR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@jo_ID", System.Data.DbType.Int32, LSQLServer, journalID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBeleg", System.Data.DbType.String, LSQLServer, Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joDatum", System.Data.DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joKontrolle", System.Data.DbType.Int32, LSQLServer, Help.CInt(Kontrolle)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSOLLNR", System.Data.DbType.Int32, LSQLServer, SOLLNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHABENNR", System.Data.DbType.Int32, LSQLServer, HABENNR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSplitting", System.Data.DbType.Int32, LSQLServer, Help.CInt(Splitting)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBuchart", System.Data.DbType.Int32, LSQLServer, Buchart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBuchungsquelle", System.Data.DbType.Int32, LSQLServer, Buchungsquelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText1", System.Data.DbType.String, LSQLServer, Text1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText2", System.Data.DbType.String, LSQLServer, Text2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText3", System.Data.DbType.String, LSQLServer, Text3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText4", System.Data.DbType.String, LSQLServer, Text4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText5", System.Data.DbType.String, LSQLServer, Text5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joText6", System.Data.DbType.String, LSQLServer, Text6));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKontoEinzelbuchung_Erstellung", System.Data.DbType.String, LSQLServer, SollKontoEinzelbuchung_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKontoEinzelbuchung_Erstellung", System.Data.DbType.String, LSQLServer, HabenKontoEinzelbuchung_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKontoEinzelbuchung_Ausgleich", System.Data.DbType.String, LSQLServer, SollKontoEinzelbuchung_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKontoEinzelbuchung_Ausgleich", System.Data.DbType.String, LSQLServer, HabenKontoEinzelbuchung_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragEinzelbuchung", System.Data.DbType.Double, LSQLServer, BetragEinzelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", System.Data.DbType.Int32, LSQLServer, Adresse_Schluessel));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex1", System.Data.DbType.Int32, LSQLServer, Index1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex2", System.Data.DbType.Int32, LSQLServer, Index2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex3", System.Data.DbType.Double, LSQLServer, Index3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joIndex4", System.Data.DbType.Double, LSQLServer, Index4));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto1Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto2Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto3Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto4Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto5Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto6Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto7Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSollKonto8Doppelbuchung", System.Data.DbType.String, LSQLServer, SollKonto8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto1Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto2Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto3Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto4Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto5Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto6Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto7Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joHabenKonto8Doppelbuchung", System.Data.DbType.String, LSQLServer, HabenKonto8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll1Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll2Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll3Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll4Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll5Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll6Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll7Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragSoll8Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragSoll8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben1Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben2Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben3Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben4Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben5Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben6Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben7Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joBetragHaben8Doppelbuchung", System.Data.DbType.Double, LSQLServer, BetragHaben8Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSteuerrelevanz", System.Data.DbType.Boolean, LSQLServer, Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@joSteuerrelevanzKategorie", System.Data.DbType.String, LSQLServer, SteuerrelevanzKategorie));

                // Timeout
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // SQLServerCE Verbindung öffnen
                booOffen = FIMANDatenbank.conOpen(con);
                // Ausführen
                cmd.ExecuteNonQuery();

                booErfolgreich = true;
            }
            catch (Exception ex)
            {
                booErfolgreich = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOffen, con);
            }
            return booErfolgreich;
        }

        /// <summary>
        /// This loads the row with the given jo_ID into this object. It returns false and resets
        /// all fields when no row matches.
        /// </summary>
        public bool Read(int JournalID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            string LStr_SQL = "select * from [FiBuJOURNAL] WHERE jo_ID=@jo_ID";
            List<DbParameter> Parameterliste = new List<DbParameter>();
            Parameterliste.Add(FIMANDatenbank.Parameter("@jo_ID", System.Data.DbType.Int32, LSQLServer, JournalID));
            return Read(con, LSQLServer, LMandant, Parameterliste, LStr_SQL);
        }

        /// <summary>
        /// This works like Read but reads from the staging table.
        /// </summary>
        public bool ReadTemporary(int JournalID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            string LStr_SQL = "select * from [FiBuJournalTemporary] WHERE jo_ID=@jo_ID";
            List<DbParameter> Parameterliste = new List<DbParameter>();
            Parameterliste.Add(FIMANDatenbank.Parameter("@jo_ID", System.Data.DbType.Int32, LSQLServer, JournalID));
            return Read(con, LSQLServer, LMandant, Parameterliste, LStr_SQL);
        }

        /// <summary>
        /// Werte leeren
        /// </summary>
        private void Leer()
        {
            // Leer sets strings to "" rather than null, and sets amounts and flags to zero or
            // false.
            ID = 0;
            BUCHUNGSJAHR= "";
            Beleg= "";
            // After a failed read, the date is set to the current time, not to a minimum date.
            Datum= System.DateTime.Now;
            Kontrolle= false;
            SOLLNR= 0;
            HABENNR= 0;
            Splitting= false;
            Buchart =0;
            Buchungsquelle=0;
            Text1= "";
            Text2= "";
            Text3= "";
            Text4= "";
            Text5= "";
            Text6= "";
            SollKontoEinzelbuchung_Erstellung = "";
            HabenKontoEinzelbuchung_Erstellung = "";
            SollKontoEinzelbuchung_Ausgleich = "";
            HabenKontoEinzelbuchung_Ausgleich = "";
            BetragEinzelbuchung = 0;
            // The currency falls back to the standard currency, so the amount factor stays
            // defined.
            Waehrung = Konstanten.Waehrung_Standard();

            Index1 = 0;
            Index2 = 0;
            Index3 = 0;
            Index4 = 0;
            SollKonto1Doppelbuchung = "";
            SollKonto2Doppelbuchung = "";
            SollKonto3Doppelbuchung = "";
            SollKonto4Doppelbuchung = "";
            SollKonto5Doppelbuchung = "";
            SollKonto6Doppelbuchung = "";
            SollKonto7Doppelbuchung = "";
            SollKonto8Doppelbuchung = "";
            HabenKonto1Doppelbuchung = "";
            HabenKonto2Doppelbuchung = "";
            HabenKonto3Doppelbuchung = "";
            HabenKonto4Doppelbuchung = "";
            HabenKonto5Doppelbuchung = "";
            HabenKonto6Doppelbuchung = "";
            HabenKonto7Doppelbuchung = "";
            HabenKonto8Doppelbuchung = "";
            BetragSoll1Doppelbuchung = 0;
            BetragSoll2Doppelbuchung = 0;
            BetragSoll3Doppelbuchung = 0;
            BetragSoll4Doppelbuchung = 0;
            BetragSoll5Doppelbuchung = 0;
            BetragSoll6Doppelbuchung = 0;
            BetragSoll7Doppelbuchung = 0;
            BetragSoll8Doppelbuchung = 0;
            BetragHaben1Doppelbuchung = 0;
            BetragHaben2Doppelbuchung = 0;
            BetragHaben3Doppelbuchung = 0;
            BetragHaben4Doppelbuchung = 0;
            BetragHaben5Doppelbuchung = 0;
            BetragHaben6Doppelbuchung = 0;
            BetragHaben7Doppelbuchung = 0;
            BetragHaben8Doppelbuchung = 0;
            Steuerrelevanz = false;
            SteuerrelevanzKategorie = "";
        }
        /// <summary>
        /// Liest den letzten Eintrag
        /// </summary>
        public bool ReadLastBuchung(SQLDatenbank LSQLServer, FIMANMandant LMandant, String LStr_Buchungsjahr)
        {
            String sql = "";

            // The newest booking is the one with the highest jo_ID in the given year.
            sql = "Select TOP 1 * from [FiBuJOURNAL] ";
            sql += " where joBUCHUNGSJAHR              =    @Buchungsjahr  ";
            sql += " order by jo_ID DESC";

            // SQLServerCE Verbindung öffnen
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> Parameterliste = new List<DbParameter>();
            Parameterliste.Add(FIMANDatenbank.Parameter("@Buchungsjahr", System.Data.DbType.String, LSQLServer, LStr_Buchungsjahr));
            // When the year has no booking, Read returns false and this object is reset by Leer.
            return Read(con, LSQLServer, LMandant, Parameterliste, sql);
        }

        /// <summary>
        /// Lesen in die Klassen
        /// </summary>
        private bool Read(DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant, List<DbParameter> ParameterListe, string LStr_SQL)
        {
            bool booR = false;
            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            cmd.CommandText = LStr_SQL;
            // The parameters are rebuilt on this command, as in ReadListe.
            foreach (System.Data.Common.DbParameter PLocal in ParameterListe)
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter(PLocal.ParameterName, PLocal.DbType, LSQLServer, PLocal.Value));
            }

            bool booOffen = false;
            DbDataReader myDataReader = null;
            // SQLServerCE Verbindung öffnen
            FIMANDatenbank.GetTimeout(cmd, LMandant);
            try
            {
                booOffen = FIMANDatenbank.conOpen(con);
                myDataReader = cmd.ExecuteReader();
                // If several rows match, the fields of the last row win.
                while (myDataReader.Read())
                {
                    ID= FIMANDatenbank.IntMyDataReader(myDataReader, "jo_ID");
                    BUCHUNGSJAHR= FIMANDatenbank.StringMyDataReader(myDataReader, "joBUCHUNGSJAHR");
                    // Waehrung is read before any amount, because every amount below is divided by
                    // that currency's factor.
                    Waehrung= FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                    Adresse_Schluessel= FIMANDatenbank.IntMyDataReader(myDataReader, "Adresse_Schluessel");
                    Beleg= FIMANDatenbank.StringMyDataReader(myDataReader, "joBeleg");
                    Datum= FIMANDatenbank.DatetimeMyDataReader(myDataReader, "joDatum");
                    Kontrolle= FIMANDatenbank.BooleanMyDataReader(myDataReader, "joKontrolle");
                    SOLLNR= FIMANDatenbank.IntMyDataReader(myDataReader, "joSOLLNR");
                    HABENNR= FIMANDatenbank.IntMyDataReader(myDataReader, "joHABENNR");
                    Splitting= FIMANDatenbank.BooleanMyDataReader(myDataReader, "joSplitting");
                    Buchart= FIMANDatenbank.IntMyDataReader(myDataReader, "joBuchart");
                    Buchungsquelle= FIMANDatenbank.IntMyDataReader(myDataReader, "joBuchungsquelle");
                    Text1= FIMANDatenbank.StringMyDataReader(myDataReader, "joText1");
                    Text2= FIMANDatenbank.StringMyDataReader(myDataReader, "joText2");
                    Text3= FIMANDatenbank.StringMyDataReader(myDataReader, "joText3");
                    Text4= FIMANDatenbank.StringMyDataReader(myDataReader, "joText4");
                    Text5= FIMANDatenbank.StringMyDataReader(myDataReader, "joText5");
                    Text6= FIMANDatenbank.StringMyDataReader(myDataReader, "joText6");
                    SollKontoEinzelbuchung_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKontoEinzelbuchung");
                    HabenKontoEinzelbuchung_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKontoEinzelbuchung");
                    SollKontoEinzelbuchung_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKontoEinzelbuchung_Ausgleich");
                    HabenKontoEinzelbuchung_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKontoEinzelbuchung_Ausgleich");
                    // The stored value is divided by the currency factor. For example, with a
                    // factor of 100, a stored 12345 becomes 123.45.
                    BetragEinzelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragEinzelbuchung") / Helper.WaehrungsFaktor(Waehrung);

                    Index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "joIndex1");
                    Index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "joIndex2");
                    Index3 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joIndex3");
                    Index4 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joIndex4");
                    SollKonto1Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto1Doppelbuchung");
                    SollKonto2Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto2Doppelbuchung");
                    SollKonto3Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto3Doppelbuchung");
                    SollKonto4Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto4Doppelbuchung");
                    SollKonto5Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto5Doppelbuchung");
                    SollKonto6Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto6Doppelbuchung");
                    SollKonto7Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto7Doppelbuchung");
                    SollKonto8Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto8Doppelbuchung");
                    HabenKonto1Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto1Doppelbuchung");
                    HabenKonto2Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto2Doppelbuchung");
                    HabenKonto3Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto3Doppelbuchung");
                    HabenKonto4Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto4Doppelbuchung");
                    HabenKonto5Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto5Doppelbuchung");
                    HabenKonto6Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto6Doppelbuchung");
                    HabenKonto7Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto7Doppelbuchung");
                    HabenKonto8Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto8Doppelbuchung");
                    // All sixteen split amounts use the same currency factor as the single-booking
                    // amount.
                    BetragSoll1Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll1Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll2Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll2Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll3Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll3Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll4Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll4Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll5Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll5Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll6Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll6Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll7Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll7Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll8Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll8Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben1Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben1Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben2Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben2Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben3Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben3Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben4Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben4Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben5Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben5Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben6Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben6Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben7Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben7Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben8Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben8Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);

                    // The flag is read as an int and then converted, so any non-zero value becomes
                    // true.
                    Steuerrelevanz = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "joSteuerrelevanz"));
                    SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "joSteuerrelevanzKategorie");

                    booR = true;
                }
            }
            catch (Exception ex)
            {
                booR = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:Read", ex);
                throw;
            }
            finally
            {
                if (myDataReader != null) { myDataReader.Close(); }
                FIMANDatenbank.conClose(booOffen, con);
            }

            // A read that finds no row leaves no stale values behind, because all fields are
            // reset.
            if (!booR) {Leer();   }
            return booR;
        }

        /// <summary>
        /// Lesen in die Klassen
        /// </summary>
        public bool Read(int JournalID, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // This overload reads from FiBuJOURNAL on a connection supplied by the caller.
            string LStr_SQL = "select * from [FiBuJOURNAL] WHERE jo_ID=@jo_ID";
            List<DbParameter> Parameterliste = new List<DbParameter>();
            Parameterliste.Add(FIMANDatenbank.Parameter("@jo_ID", System.Data.DbType.Int32, LSQLServer, JournalID));
            return Read(con, LSQLServer, LMandant, Parameterliste, LStr_SQL);
        }

        /// <summary>
        /// Auslesen
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd, DbDataReader myDataReader)
        {
            // The parameter booRueckmeldung is only used as a local result. The value passed in is
            // ignored.
            try
            {
                // Auslesen
                ID= FIMANDatenbank.IntMyDataReader(myDataReader, "jo_ID");
                // The currency is read before any amount, because the amounts below depend on its
                // factor.
                Waehrung= FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Adresse_Schluessel= FIMANDatenbank.IntMyDataReader(myDataReader, "Adresse_Schluessel");
                BUCHUNGSJAHR= FIMANDatenbank.StringMyDataReader(myDataReader, "joBUCHUNGSJAHR");
                Beleg= FIMANDatenbank.StringMyDataReader(myDataReader, "joBeleg");
                Datum= FIMANDatenbank.DatetimeMyDataReader(myDataReader, "joDatum");
                Kontrolle= FIMANDatenbank.BooleanMyDataReader(myDataReader, "joKontrolle");
                SOLLNR= FIMANDatenbank.IntMyDataReader(myDataReader, "joSOLLNR");
                HABENNR= FIMANDatenbank.IntMyDataReader(myDataReader, "joHABENNR");
                Splitting= FIMANDatenbank.BooleanMyDataReader(myDataReader, "joSplitting");
                Buchart= FIMANDatenbank.IntMyDataReader(myDataReader, "joBuchart");
                Buchungsquelle= FIMANDatenbank.IntMyDataReader(myDataReader, "joBuchungsquelle");
                Text1= FIMANDatenbank.StringMyDataReader(myDataReader, "joText1");
                Text2= FIMANDatenbank.StringMyDataReader(myDataReader, "joText2");
                Text3= FIMANDatenbank.StringMyDataReader(myDataReader, "joText3");
                Text4= FIMANDatenbank.StringMyDataReader(myDataReader, "joText4");
                Text5= FIMANDatenbank.StringMyDataReader(myDataReader, "joText5");
                Text6= FIMANDatenbank.StringMyDataReader(myDataReader, "joText6");
                SollKontoEinzelbuchung_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKontoEinzelbuchung");
                HabenKontoEinzelbuchung_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKontoEinzelbuchung");
                SollKontoEinzelbuchung_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKontoEinzelbuchung_Ausgleich");
                HabenKontoEinzelbuchung_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKontoEinzelbuchung_Ausgleich");
                // The same scaling as in Read applies: the stored value is divided by the currency
                // factor.
                BetragEinzelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragEinzelbuchung") / Helper.WaehrungsFaktor(Waehrung);

                Index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "joIndex1");
                Index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "joIndex2");
                Index3 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joIndex3");
                Index4 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joIndex4");
                SollKonto1Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto1Doppelbuchung");
                SollKonto2Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto2Doppelbuchung");
                SollKonto3Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto3Doppelbuchung");
                SollKonto4Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto4Doppelbuchung");
                SollKonto5Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto5Doppelbuchung");
                SollKonto6Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto6Doppelbuchung");
                SollKonto7Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto7Doppelbuchung");
                SollKonto8Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joSollKonto8Doppelbuchung");
                HabenKonto1Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto1Doppelbuchung");
                HabenKonto2Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto2Doppelbuchung");
                HabenKonto3Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto3Doppelbuchung");
                HabenKonto4Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto4Doppelbuchung");
                HabenKonto5Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto5Doppelbuchung");
                HabenKonto6Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto6Doppelbuchung");
                HabenKonto7Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto7Doppelbuchung");
                HabenKonto8Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "joHabenKonto8Doppelbuchung");
                BetragSoll1Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll1Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll2Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll2Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll3Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll3Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll4Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll4Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll5Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll5Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll6Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll6Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll7Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll7Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll8Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragSoll8Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben1Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben1Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben2Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben2Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben3Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben3Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben4Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben4Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben5Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben5Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben6Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben6Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben7Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben7Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben8Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "joBetragHaben8Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);

                // Any non-zero stored value becomes true.
                Steuerrelevanz = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "joSteuerrelevanz"));
                SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "joSteuerrelevanzKategorie");

                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORJournal:Auslesen", ex);
                throw;
            }

            // This reset runs only when no exception was thrown, so in practice it is reached only
            // if the assignments finish with a false result.
            if (!booRueckmeldung) { Leer(); }
            return booRueckmeldung;
        }
        /// <summary>
        /// Prüfungen
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // The six text fields are cut to 40 characters before they are written.
            Text1 = Help.LaengePruefung(Text1, 40);
            Text2 = Help.LaengePruefung(Text2, 40);
            Text3 = Help.LaengePruefung(Text3, 40);
            Text4 = Help.LaengePruefung(Text4, 40);
            Text5 = Help.LaengePruefung(Text5, 40);
            Text6 = Help.LaengePruefung(Text6, 40);
            // The booking year is cut to 4 characters, the length of a year such as "2024".
            BUCHUNGSJAHR = Help.LaengePruefung(BUCHUNGSJAHR, 4); 
            // The Beleg is cut to 9 characters.
            Beleg = Help.LaengePruefung(Beleg, 9); 
            // All account fields are cut to 15 characters.
            SollKontoEinzelbuchung_Erstellung = Help.LaengePruefung(SollKontoEinzelbuchung_Erstellung, 15);
            HabenKontoEinzelbuchung_Erstellung = Help.LaengePruefung(HabenKontoEinzelbuchung_Erstellung, 15);
            SollKontoEinzelbuchung_Ausgleich = Help.LaengePruefung(SollKontoEinzelbuchung_Ausgleich, 15);
            HabenKontoEinzelbuchung_Ausgleich = Help.LaengePruefung(HabenKontoEinzelbuchung_Ausgleich, 15);
            SollKonto1Doppelbuchung = Help.LaengePruefung(SollKonto1Doppelbuchung, 15); 
            SollKonto2Doppelbuchung = Help.LaengePruefung(SollKonto2Doppelbuchung, 15);
            SollKonto3Doppelbuchung = Help.LaengePruefung(SollKonto3Doppelbuchung, 15);
            SollKonto4Doppelbuchung = Help.LaengePruefung(SollKonto4Doppelbuchung, 15);
            SollKonto5Doppelbuchung = Help.LaengePruefung(SollKonto5Doppelbuchung, 15); 
            SollKonto6Doppelbuchung = Help.LaengePruefung(SollKonto6Doppelbuchung, 15);
            SollKonto7Doppelbuchung = Help.LaengePruefung(SollKonto7Doppelbuchung, 15);
            SollKonto8Doppelbuchung = Help.LaengePruefung(SollKonto8Doppelbuchung, 15); 
            HabenKonto1Doppelbuchung = Help.LaengePruefung(HabenKonto1Doppelbuchung, 15); 
            HabenKonto2Doppelbuchung = Help.LaengePruefung(HabenKonto2Doppelbuchung, 15);
            HabenKonto3Doppelbuchung = Help.LaengePruefung(HabenKonto3Doppelbuchung, 15);
            HabenKonto4Doppelbuchung = Help.LaengePruefung(HabenKonto4Doppelbuchung, 15); 
            HabenKonto5Doppelbuchung = Help.LaengePruefung(HabenKonto5Doppelbuchung, 15); 
            HabenKonto6Doppelbuchung = Help.LaengePruefung(HabenKonto6Doppelbuchung, 15); 
            HabenKonto7Doppelbuchung = Help.LaengePruefung(HabenKonto7Doppelbuchung, 15); 
            HabenKonto8Doppelbuchung = Help.LaengePruefung(HabenKonto8Doppelbuchung, 15); 
            SteuerrelevanzKategorie = Help.LaengePruefung(SteuerrelevanzKategorie, 250); 
            // The currency uses its own length rule.
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
            SteuerrelevanzKategorie = FIMANDatenbank.LaengenPrüfung(SteuerrelevanzKategorie, 250);
        }
    }
}
