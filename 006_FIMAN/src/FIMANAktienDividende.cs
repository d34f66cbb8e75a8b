using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlServerCe;
using System.Linq;

namespace FIMAN
{
    /// <summary>
    /// One dividend payment of a security, with the fields stored in the [Dividende] table. An
    /// instance can add, load, change and delete itself.
    /// </summary>
    public class FIMANAktienDividende
    {
        private string mInfo;

        public long NR { get; set; }

        public long NR_Aktien { get; set; }

        public string Info
        {
            get
            {
                return mInfo;
            }

            // Values longer than 250 characters are cut to the first 250. A 300-character text is
            // stored as its first 250 characters.
            set
            {
                mInfo = value;
                if (mInfo.Length > 250)
                {
                    mInfo = mInfo.Substring(0, 250);
                }
            }
        }

        public string AktienFirma { get; set; }

        public string WKN { get; set; }

        public string ISIN { get; set; }

        public string TICKER { get; set; }

        public string PROVIDER { get; set; }

        public double Dividende { get; set; }

        public int Jahr { get; set; }

        public int Monat { get; set; }

        public DateTime Datum { get; set; }

        public DateTime DatumEintrag { get; set; }

        public string Link { get; set; }

        public string Waehrung { get; set; }

        public string UID { get; set; }

        public SQLDatenbank SQLServer { get; set; }

        public FIMANAktienDividende()
        {

        }

        /// <summary>
        /// Normalises the fields, then inserts only if no entry exists yet for the same identifiers
        /// at the same Datum. Returns true only when a row was inserted.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRück = false;
            try
            {
                // Normalisation has to run before the search text is built. An empty Info has
                // already become "manuell" by then, so the duplicate check and the insert see the
                // same values.
                Pruefen(LSQLServer);

                // The search text is ISIN, WKN and TICKER joined in that order with no
                // separator. The duplicate query compares it with the stored ISIN, WKN and Ticker
                // joined the same way, with NULL read as empty. For example, ISIN "DE0001", WKN ""
                // and Ticker "ABC" give "DE0001ABC".
                var LStr_SuchText = ISIN + WKN + TICKER;
                // The insert happens only when no stored row matches the search text at exactly
                // this Datum, time of day included. A found duplicate returns false without
                // throwing.
                if (Pruefen(LStr_SuchText, Datum, LSQLServer, LMandant) == false)
                {
                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQLCompact_5:
                            SqlCeConnection ceCon = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                            booRück = Add(ceCon, LMandant, LSQLServer);
                            break;
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:
                            System.Data.SqlClient.SqlConnection sqlcon = FIMANDatenbank.GetConnectionSql(LSQLServer);
                            booRück = Add(sqlcon, LMandant, LSQLServer);
                            break;
                        // With no database configured, nothing is written and the method returns
                        // false.
                        case DatenbankFormat.keineDatenbank_0:
                            break;
                    }
                }
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKurs_add", Ex);
                throw;
            }
            return booRück;
        }

        private bool Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRück = false;
            String strSQL = SqlAdd();

            // The using block disposes the connection passed in, so a caller cannot reuse it after
            // Add.
            using (con)
            {
                bool boolOpen = false;
                try
                {
                    DbCommand AktienUpdateBefehl = FIMANDatenbank.Command(LSQLServer);
                    AktienUpdateBefehl.CommandText = strSQL;
                    AktienUpdateBefehl.Connection = con;

                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@AktienFirma", DbType.String, LSQLServer, AktienFirma));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Ticker", DbType.String, LSQLServer, TICKER));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@PROVIDER", DbType.String, LSQLServer, PROVIDER));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Link", DbType.String, LSQLServer, Link));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, Info));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Dividende", DbType.Double, LSQLServer, Dividende));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Jahr", DbType.Int32, LSQLServer, Jahr));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, Datum));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@DatumEintrag", DbType.DateTime, LSQLServer, DatumEintrag));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, UID));
                    AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, Waehrung));
                    FIMANDatenbank.GetTimeout(AktienUpdateBefehl, LMandant);

                    // Opening comes after all parameters are set. The flag tells conClose in
                    // finally whether this call opened the connection.
                    boolOpen = FIMANDatenbank.conOpen(con);
                    AktienUpdateBefehl.ExecuteNonQuery();

                    // True is only reached after ExecuteNonQuery returns. Any failure is logged
                    // and rethrown instead of returning false.
                    booRück = true;
                }
                catch (System.Exception Ex)
                {
                    booRück = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_add", Ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(boolOpen, con);
                }
            }
            return booRück;
        }

        private static string SqlAdd()
        {
            return ""
                    + " INSERT INTO [Dividende] ("
                    + "AktienFirma ,  "
                    + "WKN ,          "
                    + "ISIN ,         "
                    + "Ticker ,       "
                    + "PROVIDER ,     "
                    + "Link ,         "
                    + "INFO ,         "
                    + "Dividende ,    "
                    + "Jahr ,         "
                    + "Monat ,        "
                    + "DATUM ,        "
                    + "DatumEintrag,  "
                    + "UID ,          "
                    + "WAEHRUNG)"
                    + "Values ("
                    + "@AktienFirma,  "
                    + "@WKN,          "
                    + "@ISIN,         "
                    + "@Ticker,       "
                    + "@PROVIDER,     "
                    + "@Link,         "
                    + "@INFO,         "
                    + "@Dividende,    "
                    + "@Jahr,         "
                    + "@Monat,        "
                    + "@DATUM,        "
                    + "@DatumEintrag, "
                    + "@UID,          "
                    + "@WAEHRUNG)";
        }

        /// <summary>
        /// Normalises the fields in place before they are written. Both Add and ChangeDividende
        /// call it, so the stored values follow the same rules.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                // Trimming comes before the length limit, so surrounding blanks do not use up any
                // of the 250 characters.
                Info = (Info ?? "").Trim();
                Info = FIMANDatenbank.LaengenPrüfung(Info, 250);

                // Only an empty string is replaced by "manuell". Any other value, null included,
                // passes on to the length check unchanged.
                if (PROVIDER == "")
                {
                    PROVIDER = "manuell";
                }

                PROVIDER = FIMANDatenbank.LaengenPrüfung(PROVIDER, 40);
                // An Info that is empty after trimming is stored as "manuell".
                if (Info == "" || Info == null)
                {
                    Info = "manuell";
                }
                UID = FIMANDatenbank.LaengenPrüfung(UID, 50);
                // Long currency names are mapped to their three-letter codes before the currency
                // length check runs. "Euro" becomes "EUR" and "Dollar" becomes "USD". Other
                // spellings pass through unchanged.
                if (Waehrung == "Euro")
                {
                    Waehrung = "EUR";
                }
                if (Waehrung == "Dollar")
                {
                    Waehrung = "USD";
                }


                // A null currency becomes empty before it reaches the currency check.
                if (Waehrung == null)
                {
                    Waehrung = "";
                }
                Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_Pruefen", Ex);
                throw;
            }
        }

        /// <summary>
        /// Returns true when a dividend with this search text already exists at exactly this date.
        /// With no database configured it returns false.
        /// </summary>
        public bool Pruefen(string LStr_SuchText, DateTime LDat_SuchDatum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRück = false;

            try
            {
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_5:
                        SqlCeConnection ceCon = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                        booRück = Pruefen(LStr_SuchText, LDat_SuchDatum, ceCon, LMandant, LSQLServer);
                        break;
                    case DatenbankFormat.SQL2005Express_1:
                    case DatenbankFormat.SQL2005Server_2:
                        System.Data.SqlClient.SqlConnection sqlcon = FIMANDatenbank.GetConnectionSql(LSQLServer);
                        booRück = Pruefen(LStr_SuchText, LDat_SuchDatum, sqlcon, LMandant, LSQLServer);
                        break;
                    case DatenbankFormat.keineDatenbank_0:
                        break;
                    default:
                        break;
                }
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_pruefen", Ex);
                throw;
            }
            return booRück;
        }

        /// <summary>
        /// The compact database uses COALESCE here, and the SQL Server overload uses IsNULL for the
        /// same purpose. Both treat missing identifiers as empty text.
        /// </summary>
        private bool Pruefen(string LStr_SuchText, DateTime LDat_SuchDatum, SqlCeConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool boolFund = false;
            bool boolOpen = false;
            try
            {
                String sqlQuery = "SELECT COALESCE(ISIN, '') + COALESCE(WKN, '') + COALESCE(Ticker, '') from [DIVIDENDE] where COALESCE(isin, '')+COALESCE(wkn, '')+COALESCE(Ticker, '') = @SuchText and DATUM = @SuchDatum";

                SqlCeCommand cmd1 = new SqlCeCommand();
                cmd1.Connection = con;
                FIMANDatenbank.GetTimeout(cmd1, LMandant);
                cmd1.CommandText = sqlQuery;
                cmd1.Parameters.Add(FIMANDatenbank.Parameter("@SuchText", LStr_SuchText));
                cmd1.Parameters.Add(FIMANDatenbank.Parameter("@SuchDatum", LDat_SuchDatum));
                boolOpen = FIMANDatenbank.conOpen(con);
                SqlCeDataReader myDataReader;
                try
                {
                    myDataReader = cmd1.ExecuteReader();
                }
                catch (Exception Ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_pruefen", Ex);
                    throw;
                }
                // Any returned row counts as a match. The rows' contents are not used.
                while (myDataReader.Read())
                {
                    boolFund = true;
                }
            }
            catch (Exception Ex)
            {
                boolFund = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_pruefen", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(boolOpen, con);
            }
            return boolFund;
        }

        private bool Pruefen(string LStr_SuchText, DateTime LDat_SuchDatum, System.Data.SqlClient.SqlConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool boolFund = false;
            bool boolOpen = false;
            try
            {
                String sqlQuery = "SELECT IsNULL(ISIN, '') + IsNULL(WKN, '') + IsNULL(Ticker, '') from [DIVIDENDE] where IsNULL(isin, '')+IsNULL(wkn, '')+IsNULL(Ticker, '') = @SuchText and DATUM = @SuchDatum";

                System.Data.SqlClient.SqlCommand cmd1 = new System.Data.SqlClient.SqlCommand();
                cmd1.Connection = con;
                FIMANDatenbank.GetTimeout(cmd1, LMandant);
                cmd1.CommandText = sqlQuery;
                cmd1.Parameters.Add(FIMANDatenbank.Parameter("@SuchText", System.Data.SqlDbType.VarChar, LStr_SuchText));
                cmd1.Parameters.Add(FIMANDatenbank.Parameter("@SuchDatum", System.Data.SqlDbType.DateTime, LDat_SuchDatum));
                boolOpen = FIMANDatenbank.conOpen(con);

                System.Data.SqlClient.SqlDataReader myDataReader = cmd1.ExecuteReader();
                // Any returned row counts as a match. The rows' contents are not used.
                while (myDataReader.Read())
                {
                    boolFund = true;
                }
            }
            catch (Exception Ex)
            {
                boolFund = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKurs_pruefen", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(boolOpen, con);
            }
            return boolFund;
        }

        /// <summary>
        /// Lists all dividends of one security, matched by WKN or ISIN, with at most one entry per
        /// date.
        /// </summary>
        public static List<FIMANAktienDividende> ReadListe(SQLDatenbank LSQLServer, FIMANAktienName AktienName, bool LBoo_StandardSortierung, FIMANMandant LMandant)
        {
            List<FIMANAktienDividende> LAkt = new List<FIMANAktienDividende>();
            try
            {
                string sql = "";
                // True lists the newest dividend first. False lists the oldest first.
                if (LBoo_StandardSortierung)
                {
                    sql = "DESC";
                }
                else
                {
                    sql = "ASC";
                }

                string tmp = "";
                string tmp1 = "";
                string Sqlwkn = "";
                string Sqlisin = "";

                // Both WKN and ISIN must be non-null and at least one must be non-blank. Otherwise
                // no query runs and the empty list is returned.
                if (AktienName.WKN != null && AktienName.ISIN != null && (AktienName.WKN.Trim() != "" || AktienName.ISIN.Trim() != ""))
                {
                    // Only a non-blank WKN adds its condition, and its parameter is added under
                    // the same rule in the connection overload. Clause and parameters stay in
                    // step.
                    if (AktienName.WKN != null && AktienName.WKN.Trim() != "")
                    {
                        Sqlwkn = " (WKN = @WKN and WKN != '')";
                    }

                    if (AktienName.ISIN != null && AktienName.ISIN.Trim() != "")
                    {
                        // With both values present the conditions are joined by OR, so a row
                        // matching either the WKN or the ISIN is listed.
                        if (Sqlwkn != "")
                        {
                            Sqlisin = " OR ";
                        }
                        Sqlisin += " (ISIN = @ISIN and ISIN != '')";
                    }

                    // Only the sort keyword is put into the statement text. WKN and ISIN go in as
                    // parameters.
                    tmp = "Select * from [Dividende] where  (" + Sqlwkn + Sqlisin + tmp1 + ") order by DATUM " + sql;

                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQLCompact_5:
                            LAkt = ReadListe(FIMANDatenbank.GetConnection(LSQLServer), tmp, AktienName, LBoo_StandardSortierung, LSQLServer, LMandant);
                            break;
                        case DatenbankFormat.SQL2005Express_1:
                        case DatenbankFormat.SQL2005Server_2:
                            LAkt = ReadListe(FIMANDatenbank.GetConnectionSql(LSQLServer), tmp, AktienName, LBoo_StandardSortierung, LSQLServer, LMandant);
                            break;
                        case DatenbankFormat.keineDatenbank_0:
                            break;
                        default:
                            break;
                    }
                }
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKurs_ReadListe", Ex);
                throw;
            }
            return LAkt;
        }

        static List<FIMANAktienDividende> ReadListe(DbConnection con, string str_SQL, FIMANAktienName AktienName, bool LBoo_StandardSortierung, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienDividende> LAkt = new List<FIMANAktienDividende>();
            bool boolOpen = false;
            try
            {
                DbCommand cmd1 = FIMANDatenbank.Command(LSQLServer);
                cmd1.Connection = con;
                if (AktienName.WKN != null && AktienName.WKN.Trim() != "")
                {
                    // The parameter value is trimmed and cut to 250 characters, the same limit as
                    // the declared parameter size.
                    cmd1.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, Help.LaengePruefung(AktienName.WKN.Trim(), 250), 250));
                }

                if (AktienName.ISIN != null && AktienName.ISIN.Trim() != "")
                {
                    cmd1.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, Help.LaengePruefung(AktienName.ISIN.Trim(), 250), 250));
                }

                FIMANDatenbank.GetTimeout(cmd1, LMandant);
                cmd1.CommandText = str_SQL;
                boolOpen = FIMANDatenbank.conOpen(con);
                LAkt = ReadListe(cmd1, AktienName, LMandant);
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_readListe", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(boolOpen, con);
            }
            return LAkt;
        }
        static List<FIMANAktienDividende> ReadListe(DbCommand cmd, FIMANAktienName AktienName, FIMANMandant LMandant)
        {
            List<FIMANAktienDividende> LAkt = new List<FIMANAktienDividende>();
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienDividende NeuAktie = new FIMANAktienDividende();
                    // Auslesen either returns true or throws, so every row read reaches this date
                    // check.
                    if (NeuAktie.Auslesen(false, myDataReader, AktienName, LMandant))
                    {
                        //Routine prüft ob schon mal dieses Datum mit einem anderen Dividendenpreis eingelsen wurde.
                        if (LAkt.Count > 0)
                        {
                            if (NeuAktie.Datum != LAkt[LAkt.Count - 1].Datum)
                            {
                                LAkt.Add(NeuAktie);
                            }
                        }
                        else
                        {
                            LAkt.Add(NeuAktie);
                        }
                    }
                }
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_readListe", Ex);
                throw;
            }
            return LAkt;
        }

        private bool Auslesen(bool booRueckmeldung, DbDataReader myDataReader, FIMANAktienName AktienName, FIMANMandant LMandant)
        {
            try
            {
                // Leer resets every field first, so a column that comes back empty or missing
                // cannot keep a value from an earlier row.
                Leer();
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                AktienFirma = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "Ticker");
                PROVIDER = FIMANDatenbank.StringMyDataReader(myDataReader, "PROVIDER");
                Link = FIMANDatenbank.StringMyDataReader(myDataReader, "Link");
                Info = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                Dividende = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Dividende");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                DatumEintrag = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumEintrag");
                Monat = FIMANDatenbank.IntMyDataReader(myDataReader, "Monat");
                Jahr = FIMANDatenbank.IntMyDataReader(myDataReader, "Jahr");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
                booRueckmeldung = true;
            }
            catch (Exception Ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_auslesen", Ex);
                throw;
            }
            return booRueckmeldung;
        }
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd)
        {
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                // Every returned row overwrites the fields, so the last row wins. With no rows the
                // fields keep their earlier values and the result stays false.
                while (myDataReader.Read())
                {
                    Leer();
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    AktienFirma = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                    WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                    ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                    TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "Ticker");
                    PROVIDER = FIMANDatenbank.StringMyDataReader(myDataReader, "PROVIDER");
                    Link = FIMANDatenbank.StringMyDataReader(myDataReader, "Link");
                    Info = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                    Dividende = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Dividende");
                    Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                    DatumEintrag = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumEintrag");
                    Monat = FIMANDatenbank.IntMyDataReader(myDataReader, "Monat");
                    Jahr = FIMANDatenbank.IntMyDataReader(myDataReader, "Jahr");
                    Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                    UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");

                    booRueckmeldung = true;
                }
            }
            catch (Exception Ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKurs_auslesen", Ex);
                throw;
            }
            return booRueckmeldung;
        }
        /// <summary>
        /// Unlike the other Auslesen overloads, this one does not call Leer first.
        /// </summary>
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader)
        {
            bool booRueckmeldung = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                AktienFirma = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                TICKER = FIMANDatenbank.StringMyDataReader(myDataReader, "Ticker");
                PROVIDER = FIMANDatenbank.StringMyDataReader(myDataReader, "PROVIDER");
                Link = FIMANDatenbank.StringMyDataReader(myDataReader, "Link");
                Info = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                Dividende = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Dividende");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                DatumEintrag = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumEintrag");
                Monat = FIMANDatenbank.IntMyDataReader(myDataReader, "Monat");
                Jahr = FIMANDatenbank.IntMyDataReader(myDataReader, "Jahr");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
                booRueckmeldung = true;
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienName_auslesen", Ex);
                throw;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Resets to empty values. Datum and DatumEintrag are set to the current time rather than
        /// to a minimum date.
        /// </summary>
        public void Leer()
        {
            NR = 0;
            AktienFirma = "";
            WKN = "";
            ISIN = "";
            TICKER = "";
            PROVIDER = "";
            Link = "";
            Info = "";
            Dividende = 0;
            Datum = DateTime.Now;
            DatumEintrag = DateTime.Now;
            Jahr = 0;
            Monat = 0;
            Waehrung = "";
            UID = "";
        }

        /// <summary>
        /// Loads the entry with this NR into the current instance. Returns false when no row
        /// exists.
        /// </summary>
        public bool ReadNr(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueck = false;

            string str_SQL = "";
            try
            {
                str_SQL = "Select * from [Dividende] where nr= @Nr ";
                List<System.Data.Common.DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, LInt_Nr));

                // The search date is the current time, so the Year > 1 guard in Read always lets
                // the query run for ReadNr.
                DateTime datDatumsuche = DateTime.Now;
                datDatumsuche = DateTime.Now;

                System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                booRueck = Read(datDatumsuche, str_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_readNr", Ex);
                throw;
            }
            return booRueck;
        }

        bool Read(DateTime datDatumsuche, String LStr_SQL, List<System.Data.Common.DbParameter> ParameterListe, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRück = false;
            bool boolOpen = false;
            try
            {
                DbCommand AktienAblesenBefehl = FIMANDatenbank.Command(LSQLServer);
                AktienAblesenBefehl.Connection = con;

                FIMANDatenbank.GetTimeout(AktienAblesenBefehl, LMandant);
                AktienAblesenBefehl.CommandText = LStr_SQL;
                foreach (System.Data.Common.DbParameter DBpara in ParameterListe)
                {
                    AktienAblesenBefehl.Parameters.Add(FIMANDatenbank.Parameter(DBpara.ParameterName, DBpara.DbType, LSQLServer, DBpara.Value));
                }
                // The query only runs for a search date after year 1. Otherwise the connection is
                // never opened and the method returns false.
                if (datDatumsuche.Year > 1)
                {
                    boolOpen = FIMANDatenbank.conOpen(con);
                    booRück = Auslesen(booRück, AktienAblesenBefehl);
                }
            }
            catch (Exception Ex)
            {
                booRück = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_read", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(boolOpen, con);
            }
            return booRück;
        }

        public bool ReadUID(string LStr_Suchtext, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRück = false;
            try
            {
                int LInt_ID;
                int.TryParse(LStr_Suchtext, out LInt_ID);

                // Looks up one entry by its unique id. The id is cut to 50 characters, the same
                // limit Pruefen applies before saving.
                string LStr_SQL = "Select * from [Dividende] WHERE  UID             =@UID ";
                System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();

                ParameterListe.Add(FIMANDatenbank.Parameter("@UID", System.Data.DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 50)));

                booRück = Read(LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_readSuchtext", Ex);
                throw;
            }
            return booRück;
        }

        bool Read(string LStr_SQL, List<System.Data.Common.DbParameter> ParameterListe, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRück = false;
            bool boolOpen = false;
            try
            {
                DbCommand ArtikelAblesenBefehl = FIMANDatenbank.Command(LSQLServer);
                ArtikelAblesenBefehl.Connection = con;
                ArtikelAblesenBefehl.CommandText = LStr_SQL;

                FIMANDatenbank.GetTimeout(ArtikelAblesenBefehl, LMandant);
                foreach (DbParameter DBpara in ParameterListe)
                {
                    ArtikelAblesenBefehl.Parameters.Add(FIMANDatenbank.Parameter(DBpara.ParameterName, DBpara.DbType, LSQLServer, DBpara.Value));
                }

                boolOpen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = ArtikelAblesenBefehl.ExecuteReader();

                // If several rows share the UID, the last one read stays in the fields. With no
                // rows the result is false.
                while (myDataReader.Read())
                {
                    booRück = Auslesen(myDataReader);
                }
            }
            catch (Exception Ex)
            {
                booRück = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_read", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(boolOpen, con);
            }
            return booRück;
        }

        /// <summary>
        /// Normalises the fields first, so a changed entry follows the same rules as a new one.
        /// </summary>
        public bool ChangeDividende(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Pruefen(LSQLServer);
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(con, LMandant, LSQLServer);
        }

        bool Change(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRück = false;
            String sqlQuery = SQLChange();

            DbCommand AktienUpdateBefehl = FIMANDatenbank.Command(LSQLServer);
            AktienUpdateBefehl.CommandText = sqlQuery;
            AktienUpdateBefehl.Connection = con;

            bool boolOpen = false;
            try
            {
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@AktienFirma", DbType.String, LSQLServer, AktienFirma));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Info", DbType.String, LSQLServer, Info));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Dividende", DbType.Double, LSQLServer, Dividende));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@DatumEintrag", DbType.DateTime, LSQLServer, DatumEintrag));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Jahr", DbType.Int32, LSQLServer, Jahr));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@PROVIDER", DbType.String, LSQLServer, PROVIDER));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@Link", DbType.String, LSQLServer, Link));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@TICKER", DbType.String, LSQLServer, TICKER));
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, UID));
                // NR selects the row to update. WKN and ISIN are not part of the update, so an
                // entry keeps its security identifiers.
                AktienUpdateBefehl.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                FIMANDatenbank.GetTimeout(AktienUpdateBefehl, LMandant);
                boolOpen = FIMANDatenbank.conOpen(con);
                AktienUpdateBefehl.ExecuteNonQuery();

                booRück = true;
            }
            catch (Exception Ex)
            {
                booRück = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_change", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(boolOpen, con);
            }
            return booRück;
        }

        static String SQLChange()
        {
            return ""
                    + "Update [Dividende] set AktienFirma = @AktienFirma, "
                    + "INFO           = @INFO,        "
                    + "Dividende      = @Dividende,   "
                    + "Waehrung       = @Waehrung,   "
                    + "Datum          = @Datum,       "
                    + "DatumEintrag   = @DatumEintrag,"
                    + "Monat          = @Monat,       "
                    + "Jahr           = @Jahr,       "
                    + "Provider       = @Provider,       "
                    + "Link           = @Link,       "
                    + "TICKER         = @TICKER,       "
                    + "UID            = @UID          "
                    + "WHERE NR       = @NR";
        }

        public static bool Delete(int LInt_AktienDividende_Nummer, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRück = false;
            try
            {
                // The number is put into the statement as integer text, so it can only hold digits
                // and a sign. The method returns true unless the command throws, even when no row
                // had this NR.
                FIMANDatenbank.Datenbank_Befehl("Delete from [Dividende]  where NR='" + LInt_AktienDividende_Nummer + "'", LSQLServer, LMandant);

                booRück = true;
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_delete", Ex);
                throw;
            }
            return booRück;
        }
    }
}
