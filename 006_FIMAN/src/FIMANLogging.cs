using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Net;
using System.Text.RegularExpressions;
using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// One row of the Logging table, plus static helpers that write, count, search and purge those
    /// rows and append to the local error and info text files.
    /// </summary>
    public class FIMANLogging
    {
        /// <summary>
        /// Maximum lengths applied by Inhalt_pruefen before an insert, so each column value is cut
        /// to these sizes through LaengenPrüfung.
        /// </summary>
        public const Int32 Laenge_Modul = 250;
        public const Int32 Laenge_Text = 2000;
        public const Int32 Laenge_PC = 250;
        public const Int32 Laenge_Version = 15;


        public Int64 NR { get; set; }

        public string Modul { get; set; }

        public string Text { get; set; }

        public DateTime Datum { get; set; }

        public string PC { get; set; }

        public string Version { get; set; }

        /// <summary>Speichert die Logging Daten in die SQL-Datenbank</summary>
        /// <param name="log">Systeminformationen</param>
        /// <param name="con">Datenbankverbindung</param>
        /// <param name="LMandant">Parameter des Mandanten</param>
        private static bool Add(FIMANLogging log, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool toReturn = false;

            string strSQL = " INSERT INTO [Logging] (";
            strSQL += "Modul,";
            strSQL += "Text,";
            strSQL += "PC,";
            strSQL += "Version,";
            strSQL += "Datum)";
            strSQL += "Values (@Modul";
            strSQL += ",@Text";
            strSQL += ",@PC";
            strSQL += ",@Version";
            strSQL += ",@Datum)";
            try
            {
                // The using block disposes the connection passed in, so a connection handed to
                // this method can't be used again by the caller afterwards.
                using (con)
                {
                    System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = strSQL;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Modul", System.Data.DbType.String, LSQLServer, log.Modul));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Text", System.Data.DbType.String, LSQLServer, log.Text));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@PC", System.Data.DbType.String, LSQLServer, log.PC));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Version", System.Data.DbType.String, LSQLServer, log.Version));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, log.Datum));

                    FIMANDatenbank.GetTimeout(cmd, LMandant);

                    Boolean Boo_Status = false;
                    try
                    {
                        // conOpen reports whether it opened the connection here; conClose gets
                        // that flag so it only closes what this call opened.
                        Boo_Status = FIMANDatenbank.conOpen(con);
                        cmd.ExecuteNonQuery();
                        toReturn = true;
                    }
                    catch (Exception ex)
                    {
                        toReturn = false;
                        // The failure is written to the error file first and then rethrown, so the
                        // caller still sees the exception.
                        WriteErrorLog("ERROR", "FIMANLogging:add", ex.Message);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(Boo_Status, con);
                    }
                }
                return toReturn;
            }
            catch (Exception)
            {
                throw;
            }
        }

        /// <summary>Speichert die Logging Daten in die SQL-Datenbank</summary>
        /// <param name="LStr_Modul">Tabelle in dem der Fehler entstanden ist</param>
        /// <param name="LStr_Text">Infos über den Fehler bzw. der Meldung</param>
        /// <param name="LStr_Version">Versionsnummer des Programm</param>
        /// <param name="LMandant">Parameter des Mandanten</param>
        public static bool Add(string LStr_Modul, string LStr_Text, string LStr_Version, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool toReturn = false;
            try
            {
                // The host name of this machine is stored as PC with every entry.
                string pcName = Dns.GetHostName();
                FIMANLogging log = new FIMANLogging
                {
                    Modul = LStr_Modul,
                    Text = LStr_Text,
                    PC = pcName,
                    Version = LStr_Version,
                    Datum = DateTime.Now
                };

                // Truncation has to happen before the insert, or values longer than the Laenge_
                // constants would reach the table at full length.
                Inhalt_pruefen(log);

                // Nothing is written to the database when no server is given or its format is 0;
                // the method then returns false without throwing.
                if (LSQLServer != null && LSQLServer.SQLDatenbankFormat != 0)
                {
                    System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    toReturn = Add(log, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANLogging:add", ex.Message);
                throw;
            }
            return toReturn;

        }

        /// <summary>
        /// Cuts Modul, Text, PC and Version in place to Laenge_Modul, Laenge_Text, Laenge_PC and
        /// Laenge_Version.
        /// </summary>
        private static void Inhalt_pruefen(FIMANLogging log)
        {
            log.Modul = FIMANDatenbank.LaengenPrüfung(log.Modul, FIMANLogging.Laenge_Modul);
            log.Text = FIMANDatenbank.LaengenPrüfung(log.Text, FIMANLogging.Laenge_Text);
            log.PC = FIMANDatenbank.LaengenPrüfung(log.PC, FIMANLogging.Laenge_PC);
            log.Version = FIMANDatenbank.LaengenPrüfung(log.Version, FIMANLogging.Laenge_Version);
        }

        /// <summary>Löscht die Logging Daten aus der SQL-Datenbank</summary>
        /// <param name="LDat_Datum_bis"> Datum bis wann gelöscht</param>
        /// <param name="LMandant">Parameter des Mandanten</param>
        public static bool Delete(DateTime LDat_Datum_bis, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool toReturn = false;
            try
            {
                List<System.Data.Common.DbParameter> paraListe = new List<System.Data.Common.DbParameter>();
                paraListe.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, LDat_Datum_bis));

                // The comparison is strictly less than, so entries stamped exactly at
                // LDat_Datum_bis stay in the table.
                toReturn = FIMANDatenbank.Datenbank_Befehl("Delete From Logging WHERE Datum < @Datum", paraListe, LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                WriteErrorLog("ERROR", "FIMANLogging:delete", ex.Message);
                throw;
            }
            return toReturn;
        }

        /// <summary>Liest ein Log anhand der Nr ein</summary>
        /// <param name="LInt_Nr">Nummer des Logs</param>
        /// <param name="LMandant">Parameter des Mandanten</param>
        public bool ReadNR(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Fills this instance from the row with the given NR and returns false when no row
            // matches.
            string strSQL = "Select * from [Logging] where NR= @NR";
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<System.Data.Common.DbParameter> paraListe = new List<System.Data.Common.DbParameter>();
            paraListe.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));

            return Read(strSQL, con, paraListe, LSQLServer, LMandant);
        }

        public static int ReadCount(string LStr_Spalte, DateTime LDat_Datum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // The column name is put straight into the SQL text, so it goes through Spalte_pruefen
            // first; anything not accepted there becomes count(*).
            string strSQL = "Select count(" + Spalte_pruefen(LStr_Spalte) + ") from [Logging] where Datum < @Datum";
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<System.Data.Common.DbParameter> paraListe = new List<System.Data.Common.DbParameter>();
            paraListe.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, LDat_Datum));

            return ReadCount(strSQL, con, paraListe, LSQLServer, LMandant);
        }

        /// <summary>Lässt nur einen einfachen Spaltennamen oder * zu</summary>
        private static string Spalte_pruefen(string LStr_Spalte)
        {
            // Accepts one identifier, optionally in square brackets, such as "NR" or "[Text]";
            // null, spaces, dots and commas all fall back to "*".
            if (LStr_Spalte != null && Regex.IsMatch(LStr_Spalte, @"^\[?[A-Za-z_][A-Za-z0-9_]*\]?$"))
            {
                return LStr_Spalte;
            }
            return "*";
        }

        /// <summary>Zählt eine Spalte der Sql Tabelle Logging</summary>
        /// <param name="LStrSQL">SQL Abfrage</param>
        /// <param name="con">Datenbankverbindung</param>
        /// <param name="LMandant">Parameter des Mandanten</param>
        /// <param name="ParameterListe">Parameter der Abfrage</param>
        private static int ReadCount(string LStrSQL, System.Data.Common.DbConnection con, List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int toReturn = 0;
            System.Data.Common.DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            Boolean Boo_Status = false;
            try
            {

                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                myCommand.CommandText = LStrSQL;
                foreach (System.Data.Common.DbParameter para in ParameterListe)
                {
                    // The parameters are built again through FIMANDatenbank.Parameter rather than
                    // reusing the ones in the list, so a given list can serve more than one
                    // command.
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(para.ParameterName, para.DbType, LSQLServer, para.Value));
                }
                Boo_Status = FIMANDatenbank.conOpen(con);
                // The cast assumes the scalar comes back as Int32; a count returned as some other
                // numeric type makes this cast throw.
                toReturn = (int)myCommand.ExecuteScalar();
            }
            catch (Exception ex)
            {
                toReturn = 0;
                WriteErrorLog("ERROR", "FIMANLogging_ReadCount", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Boo_Status, con);
            }
            return toReturn;
        }


        /// <summary>Liest eine Logging ein</summary>
        /// <param name="LStrSQL">SQL Abfrage</param>
        /// <param name="con">Datenbankverbindung</param>
        /// <param name="LMandant">Parameter des Mandanten</param>
        /// <param name="ParameterListe">Parameter der Abfrage</param>
        private bool Read(string LStrSQL, System.Data.Common.DbConnection con, List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Boo_Status = false;
            System.Data.Common.DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            bool Boo_Geoeffnet = false;

            try
            {

                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                myCommand.CommandText = LStrSQL;
                foreach (System.Data.Common.DbParameter para in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(para.ParameterName, para.DbType, LSQLServer, para.Value));
                }
                Boo_Geoeffnet = FIMANDatenbank.conOpen(con);
                // If several rows match, each one overwrites the fields, so the instance ends up
                // holding the last row read.
                Boo_Status = Auslesen(myCommand);
            }
            catch (Exception ex)
            {
                Boo_Status = false;
                WriteErrorLog("ERROR", "FIMANLogging_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Boo_Geoeffnet, con);
            }
            return Boo_Status;
        }


        /// <summary>Extrahiert die Daten aus dem Parameter myDataReader</summary>
        /// <param name="cmd">Command</param>
        private bool Auslesen(System.Data.Common.DbCommand cmd)
        {
            bool Boo_Status = false;
            try
            {
                System.Data.Common.DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    this.NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    this.Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                    this.Text = FIMANDatenbank.StringMyDataReader(myDataReader, "Text");
                    this.Modul = FIMANDatenbank.StringMyDataReader(myDataReader, "Modul");
                    this.PC = FIMANDatenbank.StringMyDataReader(myDataReader, "PC");
                    this.Version = FIMANDatenbank.StringMyDataReader(myDataReader, "Version");
                    Boo_Status = true;
                }
                return Boo_Status;
            }
            catch (Exception ex)
            {
                Boo_Status = false;
                WriteErrorLog("ERROR", "FIMANDokumente_auslesen", ex);
                throw;
            }
        }

        /// <summary>Liest die Loggingeinträge eines Tages, die den Suchtext enthalten.</summary>
        /// <param name="datDatum">Tag der Einträge</param>
        /// <param name="LStr_Suchtext">Suchtext für Text, Modul und PC</param>
        /// <param name="LMandant">Parameter des Mandanten</param>
        public static List<FIMANLogging> ReadListe(DateTime datDatum, string LStr_Suchtext, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // The search text is wrapped in % for LIKE, so "abc" becomes "%abc%". An empty search
            // text gives "%%", which matches every non-null value.
            LStr_Suchtext = "%" + LStr_Suchtext + "%";

            List<FIMANLogging> toReturn = new List<FIMANLogging>();
            // The same pattern is tested against Text, Modul and PC, and a hit in any one of them
            // selects the row.
            string strSQL = "Select * from [Logging] WHERE DATUM >= @Datum1 And DATUM <=@Datum2 And (TEXT Like @Suchtext Or Modul Like @Modul Or PC Like @PC) ORDER BY DATUM DESC";
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<System.Data.Common.DbParameter> paraListe = new List<System.Data.Common.DbParameter>();
            paraListe.Add(FIMANDatenbank.Parameter("@Datum1", System.Data.DbType.DateTime, LSQLServer, datDatum));
            // The range runs from datDatum up to and including datDatum plus one day. With a
            // midnight date such as 01.03 00:00, rows at 02.03 00:00 are included too; if datDatum
            // has a time part, the window is shifted by that time.
            paraListe.Add(FIMANDatenbank.Parameter("@Datum2", System.Data.DbType.DateTime, LSQLServer, datDatum.AddDays(1)));
            paraListe.Add(FIMANDatenbank.Parameter("@Suchtext", System.Data.DbType.String, LSQLServer, LStr_Suchtext));
            paraListe.Add(FIMANDatenbank.Parameter("@Modul", System.Data.DbType.String, LSQLServer, LStr_Suchtext));
            paraListe.Add(FIMANDatenbank.Parameter("@PC", System.Data.DbType.String, LSQLServer, LStr_Suchtext));

            return ReadListe(strSQL, con, paraListe, LSQLServer, LMandant);
        }

        /// <summary>Liest eine Liste von Loggingeinträgen aus einer Datenbank.</summary>
        /// <param name="LStrSQL">SQL Abfrage</param>
        /// <param name="con">Datenbankverbindung</param>
        /// <param name="LMandant">Parameter des Mandanten</param>
        /// <param name="ParameterListe">Parameter der Abfrage</param>
        private static List<FIMANLogging> ReadListe(string LStrSQL, System.Data.Common.DbConnection con, List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANLogging> toReturn = new List<FIMANLogging>();
            System.Data.Common.DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            Boolean Boo_Status = false;

            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                myCommand.CommandText = LStrSQL;
                foreach (System.Data.Common.DbParameter para in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(para.ParameterName, para.DbType, LSQLServer, para.Value));
                }
                Boo_Status = FIMANDatenbank.conOpen(con);
                System.Data.Common.DbDataReader myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANLogging tmp = new FIMANLogging();
                    // Reads the current row only and doesn't advance the reader; the while loop
                    // above does the advancing.
                    if (tmp.Auslesen(myDataReader))
                    {
                        toReturn.Add(tmp);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANLogging:readListe", ex.Message);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Boo_Status, con);
            }
            return toReturn;
        }

        /// <summary>Extrahiert die Daten aus dem Parameter myDataReader</summary>
        /// <param name="myDataReader">SQL ResultSet</param>
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader)
        {
            bool toReturn = false;
            try
            {
                this.NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                this.Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                this.Text = FIMANDatenbank.StringMyDataReader(myDataReader, "Text");
                this.Modul = FIMANDatenbank.StringMyDataReader(myDataReader, "Modul");
                this.PC = FIMANDatenbank.StringMyDataReader(myDataReader, "PC");
                this.Version = FIMANDatenbank.StringMyDataReader(myDataReader, "Version");
                toReturn = true;
            }
            catch (Exception ex)
            {
                toReturn = false;
                WriteErrorLog("ERROR", "FIMANLogging:auslesen", ex.Message);
                throw;
            }
            return toReturn;
        }

        /// <summary>
        /// erzeugt einen FehlerLogEintrag
        /// </summary>
        /// <param name="LStr_Titel">Titel der Meldung</param>
        /// <param name="LStr_ProcedurName">Welche Procedure erzeugt den Fehler</param>
        /// <param name="LStr_Text">Fehlertext</param>
        public static void WriteErrorLog(string LStr_Titel, string LStr_ProcedurName, string LStr_Text)
        {
            string TrenZ = ";";

            // Datum
            string strDateTime = DateTime.Now.ToShortDateString() + TrenZ + DateTime.Now.ToShortTimeString();

            //Fehlertext
            string Fehlertext = LStr_Titel + ";" + LStr_Text + TrenZ + LStr_ProcedurName + Help.NewLine();

            // The folder comes from Konstante.Boot_EigeneDateien here, whereas the info writers
            // take it from FIMANMandant.GMandant.
            string Datei = Helper.QualifyPath(FIMANHelper.Konstante.Boot_EigeneDateien()) + Konstanten.Fehler_Log();
            FIMANLogging.WriteLog(Datei, Fehlertext, strDateTime);
        }


        /// <summary>Schreibt Infos in die Log Dateien</summary>
        /// <param name="LStr_Titel">Titel der Meldung</param>
        /// <param name="LStr_ProcedurName">Welche Procedure erzeugt den Fehler</param>
        /// <param name="ex">Aufgetretene Ausnahme</param>
        public static void WriteErrorLog(string LStr_Titel, string LStr_ProcedurName, Exception ex)
        {
            string TrenZ = ";";

            // Datum
            string strDateTime = DateTime.Now.ToShortDateString() + TrenZ + DateTime.Now.ToShortTimeString();

            // Fehlertext
            string Fehlertext = LStr_Titel + ";" + LStr_ProcedurName + Help.NewLine();
            // Message, source and stack trace each go on their own line, so a single entry takes
            // several lines in the file.
            Fehlertext += "Me:" + ex.Message + Help.NewLine();
            Fehlertext += "So:" + ex.Source + Help.NewLine();
            Fehlertext += "ST" + ex.StackTrace + Help.NewLine();


            string Datei = Helper.QualifyPath(FIMANHelper.Konstante.Boot_EigeneDateien()) + Konstanten.Fehler_Log();
            FIMANLogging.WriteLog(Datei, Fehlertext, strDateTime);
        }

        /// <summary>Schreibt Infos in die Log Dateien</summary>
        /// <param name="LStr_Titel">Titel der Meldung</param>
        /// <param name="LStr_ProcedurName">Welche Procedure erzeugt den Fehler</param>
        /// <param name="ex">Aufgetretene Ausnahme</param>
        public static void WriteErrorLog(string LStr_Titel, string LStr_ProcedurName, Exception ex, string StackTrace)
        {
            string TrenZ = ";";

            // Datum
            string strDateTime = DateTime.Now.ToShortDateString() + TrenZ + DateTime.Now.ToShortTimeString();

            // Fehlertext
            string Fehlertext = LStr_Titel + ";" + LStr_ProcedurName + Help.NewLine();
            Fehlertext += "Me:" + ex.Message + Help.NewLine();
            Fehlertext += "So:" + ex.Source + Help.NewLine();
            Fehlertext += "ST:" + StackTrace + Help.NewLine();


            string Datei = Helper.QualifyPath(FIMANHelper.Konstante.Boot_EigeneDateien()) + Konstanten.Fehler_Log();
            FIMANLogging.WriteLog(Datei, Fehlertext, strDateTime);
        }


        public static void WriteInfoZeile_FIMAN(string LStr_Tool, string LStr_ErrorStatus, string LStr_Text1, string LStr_Text2)
        {
            // https://docs.microsoft.com/en-us/dotnet/standard/base-types/standard-date-and-time-format-strings

            string strDateTime = $"{DateTime.Now:dd.MM.yyyy HH:mm}"; // TT.MM.JJJJ HH:mm

            // Dateinamen
            string TrenZ = ";";
            // Info lines go to INFO_ZEILE.LOG in the client's Boot_EigeneDateien folder, so
            // GMandant has to be set before this is called.
            string Datei = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) + "INFO_ZEILE.LOG";

            string Fehlertext = LStr_Tool + TrenZ + LStr_ErrorStatus + TrenZ + LStr_Text1 + Environment.NewLine;
            FIMANLogging.WriteLog(Datei, Fehlertext, strDateTime);

            // When LStr_Text2 is non-empty a second line is written, with Text2 put in front of
            // Text1 again. A null Text2 also counts as non-empty here.
            if (LStr_Text2 != "")
            {
                FIMANLogging.WriteLog(Datei, LStr_Text2 + LStr_Text1 + Environment.NewLine, $"{DateTime.Now:dd.MM.yyyy HH:mm}");
            }
        }


        /// <summary>Schreibt Infos in die Log Datei</summary>
        /// <param name="LStr_Tool">Welches Tool erzeugt diesen Eintrag</param>
        /// <param name="LStr_ErrorStatus">Status der Meldung</param>
        /// <param name="LStr_Text1">Text der Meldung</param>
        public static void WriteInfoZeile_FTP(string LStr_Tool, string LStr_ErrorStatus, string LStr_Text1, string LStr_Text2)
        {
            // https://docs.microsoft.com/en-us/dotnet/standard/base-types/standard-date-and-time-format-strings

            string strDateTime = $"{DateTime.Now:dd.MM.yyyy HH:mm}"; // TT.MM.JJJJ HH:mm

            // Dateinamen
            string TrenZ = ";";
            // The same layout as WriteInfoZeile_FIMAN, but written to INFO_ZEILE_FTP.LOG.
            string Datei = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) + "INFO_ZEILE_FTP.LOG";

            string Fehlertext = LStr_Tool + TrenZ + LStr_ErrorStatus + TrenZ + LStr_Text1 + Environment.NewLine;
            FIMANLogging.WriteLog(Datei, Fehlertext, strDateTime);

            if (LStr_Text2 != "")
            {
                FIMANLogging.WriteLog(Datei, LStr_Text2 + LStr_Text1 + Environment.NewLine, $"{DateTime.Now:dd.MM.yyyy HH:mm}");
            }
        }

        /// <summary>Schreibt die Fehler in eine Log Datei</summary>
        /// <param name="LStr_Tool">Welche Programm erzeugt den Fehler</param>
        /// <param name="LStr_Titel">Fehlertitel</param>
        /// <param name="LStr_Text">Fehlertext</param>
        public static void WriteFehlerLog(string LStr_Tool, string LStr_Titel, string LStr_Text, string LStr_ProcedurName)
        {
            string strDateTime = $"{DateTime.Now:dd.MM.yyyy HH:mm}"; //TT.MM.JJJJ HH:mm

            // Fehlertext
            string TrenZ = ";";
            String Datei = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) + Konstanten.Fehler_Log();

            string Fehlertext = LStr_Titel + TrenZ + LStr_Text + TrenZ + LStr_ProcedurName + Environment.NewLine;

            FIMANLogging.WriteLog(Datei, Fehlertext, strDateTime);
        }

        /// <summary>Schreibt die Logging in den Dateien</summary>
        /// <param name="LStr_Filename">Pfad der Datei</param>
        /// <param name="LStr_Fehlertext">Logging Text</param>
        public static void WriteLog(string LStr_Filename, string LStr_Fehlertext, string LStr_Datum)
        {
            // Every line gets the current client name and booking year, so entries can be told
            // apart when several clients share a file.
            string Mandant = FIMANMandant.GStr_Mandant_Name;
            string Jahr = FIMANParameter.GStr_BuchungsJahr;
            string TrenZ = ";";

            // The final layout is date;client;year;text, where the date field may itself contain a
            // ";" between date and time.
            LStr_Fehlertext = LStr_Datum + TrenZ + Mandant + TrenZ + Jahr + TrenZ + LStr_Fehlertext;

            // AppendAllText creates the file if it doesn't exist yet; an I/O failure here is
            // thrown to the caller.
            System.IO.File.AppendAllText(LStr_Filename, LStr_Fehlertext);
        }
    }
}
