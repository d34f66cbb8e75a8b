using FIMANHelper;
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;


namespace FIMAN
{
    /// <summary>
    /// One stored web link or news text for a security, keyed by ISIN, WKN or ticker; NR is set by
    /// the database on insert.
    /// </summary>
    public class FIMANAktienLinks
    {
        public long NR { get; set; }
        public string ISIN { get; set; }
        public string WKN { get; set; }
        public string TICKER { get; set; }
        public string QUELLE { get; set; }
        public string LINK { get; set; }
        public DateTime DATUM { get; set; }
        public string INHALT { get; set; }

        /// <summary>
        /// The using block disposes the passed connection, so a connection handed in here cannot be
        /// reused by the caller afterwards.
        /// </summary>
        private bool Add(String LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", System.Data.DbType.String, LSQLServer, this.ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", System.Data.DbType.String, LSQLServer, this.WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TICKER", System.Data.DbType.String, LSQLServer, this.TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", System.Data.DbType.String, LSQLServer, this.QUELLE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LINK", System.Data.DbType.String, LSQLServer, this.LINK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INHALT", System.Data.DbType.String, LSQLServer, this.INHALT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", System.Data.DbType.DateTime, LSQLServer, this.DATUM));
                Boolean openCon = false;
                // Errors are logged and rethrown, so callers see the exception; false is never
                // returned from a failed insert.
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    openCon = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception exc)
                {
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienLinks_Add", exc);
                    throw;
                }
                finally
                {
                    // conClose gets the flag from conOpen so it closes the connection only when
                    // this method opened it.
                    FIMANDatenbank.conClose(openCon, con);
                }
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Pruefen runs before the insert so field lengths and the cleaned text match the column
        /// limits; it changes this object's properties in place.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer , FIMANMandant LMandant)
        {
            String LStr_SQL = " INSERT INTO [AKTIENLINKS] (";
            LStr_SQL += "ISIN,";
            LStr_SQL += "WKN,";
            LStr_SQL += "TICKER,";
            LStr_SQL += "QUELLE,";
            LStr_SQL += "LINK,";
            LStr_SQL += "INHALT,";
            LStr_SQL += "DATUM)";
            LStr_SQL += "Values (@ISIN";
            LStr_SQL += ",@WKN";
            LStr_SQL += ",@TICKER";
            LStr_SQL += ",@QUELLE";
            LStr_SQL += ",@LINK";
            LStr_SQL += ",@INHALT";
            LStr_SQL += ",@DATUM)";
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Trims each field to its column width. INHALT is first stripped of script and image tags,
        /// then converted by HTML_Wandler, and only then cut to the message-field limit for this
        /// server, so the cut applies to the final text.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                ISIN = FIMANDatenbank.LaengenPrüfung(ISIN, 40);
                WKN = FIMANDatenbank.LaengenPrüfung(WKN, 40);
                TICKER = FIMANDatenbank.LaengenPrüfung(TICKER, 120);
                QUELLE = FIMANDatenbank.LaengenPrüfung(QUELLE, 40);
                LINK = FIMANDatenbank.LaengenPrüfung(LINK, 255);
                INHALT = Script_Filtern(INHALT);
                INHALT = Help.HTML_Wandler(INHALT);
                INHALT = FIMANDatenbank.LaengenPrüfung(INHALT, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienLinks_Pruefen", exc);
                throw;
            }
        }

        /// <summary>
        /// Removes opening and closing script and img tags by pattern. The lazy ".*?" stops each
        /// match at the first closing bracket, so one tag is removed per match rather than
        /// everything up to the last bracket.
        /// </summary>
        private string Script_Filtern(string inhalt)
        {
            try
            {
                inhalt = Helper.RemoteTags(inhalt, "<script.*?>");
                inhalt = Helper.RemoteTags(inhalt, "</script>");
                inhalt = Helper.RemoteTags(inhalt, "<img.*?>");
                inhalt = Helper.RemoteTags(inhalt, "</img>");
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienLinks_ScriptFiltern", exc);
                throw;
            }
            return inhalt;
        }

        /// <summary>
        /// Loads the matching row into this object; true only when at least one row was read.
        /// </summary>
        private bool Read(String LStr_SQL, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            Boolean openCon = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                foreach (DbParameter item in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }
                openCon = FIMANDatenbank.conOpen(con);
                booRueckmeldung = Auslesen(booRueckmeldung, cmd);
            }
            catch (Exception exc)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienLinks_Read", exc);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(openCon, con);
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Rows match when any one of ISIN, WKN or ticker matches, newest first, so a security
        /// known under several codes gets all its links in one list.
        /// </summary>
        public static List<FIMANAktienLinks> ReadListeIsinWknTicker(string LStr_ISIN, string LStr_WKN, string LStr_Kuerzel, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienLinks> Lst = new List<FIMANAktienLinks>();
            String LStr_SQL = "Select * from AKTIENLINKS where ISIN=@ISIN or WKN=@WKN or TICKER = @Kuerzel order by DATUM DESC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", System.Data.DbType.String, LSQLServer, LStr_ISIN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", System.Data.DbType.String, LSQLServer, LStr_WKN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Kuerzel", System.Data.DbType.String, LSQLServer, LStr_Kuerzel));

            Lst = ReadListe(LStr_SQL, con, ParameterListe, LMandant, LSQLServer);

            return Lst;
        }

        /// <summary>
        /// Builds one new object per row and returns an empty list when nothing matches; the
        /// connection is closed in finally whether or not reading succeeds.
        /// </summary>
        private static List<FIMANAktienLinks> ReadListe(String LStrSQL, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANAktienLinks> Rueckmeldungsliste = new List<FIMANAktienLinks>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            Boolean openCon = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter item in ParameterListe)
                {
                    // Parameters are created anew from the given list, so the same list can be
                    // passed to another command.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }
                openCon = FIMANDatenbank.conOpen(con);
                using (DbDataReader myDataReader = cmd.ExecuteReader())
                {
                    while (myDataReader.Read())
                    {
                        FIMANAktienLinks _FIMANAktienLinks = new FIMANAktienLinks();
                        if (_FIMANAktienLinks.Auslesen(myDataReader))
                        {
                            Rueckmeldungsliste.Add(_FIMANAktienLinks);
                        }
                    }
                }
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienLinks_ReadListe", exc);
                throw;
            }
            finally
            {
                cmd.Dispose();
                FIMANDatenbank.conClose(openCon, con);
            }
            return Rueckmeldungsliste;
        }

        /// <summary>
        /// NR is unique, so the order clause has no effect on which row is loaded.
        /// </summary>
        public bool ReadNr(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String LStr_SQL = "Select * from [AKTIENLINKS] WHERE NR=@nr order by DATUM DESC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@nr", System.Data.DbType.Int32, LSQLServer, SuchID));
            return Read(LStr_SQL, con, ParameterListe, LMandant, LSQLServer);
        }

        private bool Auslesen(DbDataReader myDataReader)
        {
            bool booRueckmeldung = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "TICKER");
                QUELLE = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                LINK = FIMANDatenbank.StringMyDataReader(myDataReader, "LINK");
                INHALT = FIMANDatenbank.StringMyDataReader(myDataReader, "INHALT");
                DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                booRueckmeldung = true;
            }
            catch (Exception exc)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienLinks_Auslesen", exc);
                throw;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// With several rows each one overwrites the previous, so the last row read wins; with no
        /// rows the properties stay unchanged and false is returned.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd)
        {
            try
            {
                using (DbDataReader myDataReader = cmd.ExecuteReader())
                {
                    while (myDataReader.Read())
                    {
                        NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                        ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                        WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                        TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "TICKER");
                        QUELLE = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                        LINK = FIMANDatenbank.StringMyDataReader(myDataReader, "LINK");
                        INHALT = FIMANDatenbank.StringMyDataReader(myDataReader, "INHALT");
                        DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                        booRueckmeldung = true;
                    }
                }
            }
            catch (Exception exc)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienLinks_Auslesen", exc);
                throw;
            }
            return booRueckmeldung;
        }
    }
}
