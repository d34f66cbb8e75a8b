using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data;
using Newtonsoft.Json;

using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// Wiki
    /// </summary>
    public class FIMANWiki
    {
        /// <summary>
        /// Mirrors one row of the [Wiki] table. NR is the row key used by both update paths and by
        /// ReadNr; Add does not set it from the database, so it stays at its previous value after
        /// an insert.
        /// </summary>
        public int NR { get; set; }
        public string Bezeichnung { get; set; }
        public string Quelle { get; set; }
        public string Info { get; set; }
        public string Kategorie { get; set; }
        public DateTime Datum { get; set; }
        public string UID { get; set; }
        public SQLDatenbank SQLServer { get; set; }
        /// <summary>
        /// Inserts every field except NR. Callers go through the public Add, which runs Pruefen
        /// first so text fits the column limits. The connection is disposed by the using block, so
        /// a connection passed in here cannot be reused afterwards.
        /// </summary>
        private bool Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rueck = false;

            string LStr_SQL;
            LStr_SQL = " INSERT INTO [WIKI] (";
            LStr_SQL += "Bezeichnung ,";
            LStr_SQL += "Quelle ,";
            LStr_SQL += "Info ,";
            LStr_SQL += "Kategorie ,";
            LStr_SQL += "UID ,";
            LStr_SQL += "Datum  )";
            LStr_SQL += "Values (@Bezeichnung";
            LStr_SQL += ",@Quelle";
            LStr_SQL += ",@Info";
            LStr_SQL += ",@Kategorie";
            LStr_SQL += ",@UID";
            LStr_SQL += ",@Datum )";

            // Disposing con here ends its lifetime with this call; the public Add creates a fresh
            // connection each time for that reason.
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Quelle", DbType.String, LSQLServer, Quelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Info", DbType.String, LSQLServer, Info));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie", DbType.String, LSQLServer, Kategorie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer,UID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));

                // Records whether conOpen actually opened the connection, so conClose in finally
                // only closes what this method opened.
                bool booVerbindung = false;

                try
                {
                    booVerbindung = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    rueck = true;
                }
                catch (Exception ex)
                {
                    rueck = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANWiki_add", ex);
                    // The error is logged and then rethrown, so a failed insert never returns
                    // false; false is only the initial value.
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(booVerbindung, con);
                }
            }

            return rueck;
        }
        /// <summary>
        /// Truncates the text fields before building the connection, then inserts a new row.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Pruefen(LSQLServer);

            DbConnection LCon_Connection = FIMANDatenbank.GetConnection(LSQLServer);

            return Add(LCon_Connection,  LMandant, LSQLServer);
        }

        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rueck = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool booVerbindung = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Quelle", DbType.String, LSQLServer, Quelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Info", DbType.String, LSQLServer, Info));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie", DbType.String, LSQLServer, Kategorie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, UID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));
                // NR selects the row; an NR that matches nothing updates zero rows and still
                // returns true, because the affected-row count is not checked.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                booVerbindung = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                rueck = true;
            }
            catch (Exception ex)
            {
                rueck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWiki_change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booVerbindung, con);
            }

            return rueck;
        }
        /// <summary>
        /// Updates the row whose key is NR with all current field values. Pruefen runs before the
        /// connection is created, so over-long text is shortened rather than rejected by the
        /// database.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;

            LStr_SQL = "Update [Wiki] set ";
            LStr_SQL += "Bezeichnung = @Bezeichnung,";
            LStr_SQL += "Quelle = @Quelle,";
            LStr_SQL += "Info = @Info,";
            LStr_SQL += "Kategorie = @Kategorie,";
            LStr_SQL += "UID = @UID,";
            LStr_SQL += "Datum = @Datum WHERE NR = @NR";

            Pruefen(LSQLServer);

            DbConnection LCon_Connection = FIMANDatenbank.GetConnection(LSQLServer);

            return Change(LStr_SQL, LCon_Connection,  LMandant, LSQLServer);
        }

        /// <summary>
        /// Shortens fields to the column sizes: 255 for Bezeichnung and Quelle, 40 for Kategorie,
        /// 50 for UID. The Info limit depends on the database format, via
        /// Konstante.MaxLaenge_Nachrichtenfeld.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Bezeichnung = FIMANDatenbank.LaengenPrüfung(Bezeichnung, 255);
                Quelle = FIMANDatenbank.LaengenPrüfung(Quelle, 255);
                Kategorie = FIMANDatenbank.LaengenPrüfung(Kategorie, 40);
                UID = FIMANDatenbank.LaengenPrüfung(UID, 50);
                Info = FIMANDatenbank.LaengenPrüfung(Info, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWiki_pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Fills this instance from the query result. If several rows match, each one overwrites
        /// the fields, so the last row wins. Returns false when no row matched, and the fields then
        /// keep whatever they held before.
        /// </summary>
        private bool Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rueck = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool booVerbindung = false;

            try
            {
                cmd.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                foreach (var l in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(l.ParameterName, l.DbType, LSQLServer, l.Value));
                }

                booVerbindung = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    // The column is read as "Nr" here and as "NR" in Auslesen; SQL Server is
                    // case-insensitive by default for such names.
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                    Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                    Quelle = FIMANDatenbank.StringMyDataReader(myDataReader, "Quelle");
                    Info = FIMANDatenbank.StringMyDataReader(myDataReader, "Info");
                    Kategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "Kategorie");
                    UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
                    Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                    rueck = true;
                }
            }
            catch (Exception ex)
            {
                rueck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWiki_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booVerbindung, con);
            }

            return rueck;
        }
        /// <summary>
        /// Loads one entry by its number. Fields are reset first, so a miss leaves an empty entry
        /// and returns false.
        /// </summary>
        public bool ReadNr(int LInt_Nummer, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool rueck = false;
            string LStr_SQL;

            LStr_SQL = "select * from [Wiki] where NR= @Nr";
            try
            {
                // Resetting first keeps a miss from leaving data from an earlier read in this
                // instance.
                Wiki_leer();
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, LInt_Nummer));

                rueck = Read(LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWiki_readNr", ex);
                throw;
            }
            return rueck;
        }

        /// <summary>
        /// Blank state used before a read: empty strings instead of null, and NR 0. Datum becomes
        /// the current time, not a fixed value.
        /// </summary>
        private void Wiki_leer()
        {
            NR = 0;
            Bezeichnung = "";
            Quelle = "";
            Info = "";
            Kategorie = "";
            UID = "";
            Datum = DateTime.Now;
        }
        /// <summary>
        /// Case of Bezeichnung matching follows the database collation. The search term is wrapped
        /// as %term%; for example "Aktie" matches "Vorzugsaktie". A null category is sent as "", so
        /// it matches only rows whose category is empty, not all categories.
        /// </summary>
        public static List<FIMANWiki> ReadListeSuchbegriff(string LStr_Suchbegriff, string LStr_Kategorie,
                                                                 SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Select * from [Wiki] where Bezeichnung like @Suchbegriff and Kategorie = @Kategorie order by Bezeichnung ASC";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            // Any % or _ inside the search term keeps its LIKE wildcard meaning, because it is not
            // escaped.
            ParameterListe.Add(FIMANDatenbank.Parameter("@Suchbegriff", DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Kategorie", DbType.String, LSQLServer, LStr_Kategorie ?? ""));
            return ReadListe(FIMANDatenbank.GetConnection(LSQLServer), LMandant, LStr_SQL, LSQLServer, ParameterListe);
        }
        /// <summary>
        /// Runs raw SQL text against the connection type that matches the database format.
        /// keineDatenbank_0 and unknown formats return an empty list, not an error.
        /// </summary>
        public static List<FIMANWiki> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_SQL)
        {
            List<FIMANWiki> bal = new List<FIMANWiki>();
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    bal = ReadListe(FIMANDatenbank.GetConnectionSql(LSQLServer), LMandant, LStr_SQL, LSQLServer);
                    break;
                case DatenbankFormat.SQLCompact_5:
                    bal = ReadListe(FIMANDatenbank.GetConnectionSqlCe(LSQLServer), LMandant, LStr_SQL, LSQLServer);
                    break;
                case DatenbankFormat.keineDatenbank_0:
                    break;
                default:
                    break;
            }
            return bal;
        }
        /// <summary>
        /// Opens the connection, binds optional parameters by copying their name, type and value,
        /// and reads all rows into new instances.
        /// </summary>
        private static List<FIMANWiki> ReadListe(DbConnection con, FIMANMandant LMandant, string LStr_SQL
                                                       , SQLDatenbank LSQLServer, List<DbParameter> ParameterListe = null)
        {
            List<FIMANWiki> bal = new List<FIMANWiki>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool booVerbindung = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                if (ParameterListe != null)
                {
                    foreach (var l in ParameterListe)
                    {
                        cmd.Parameters.Add(FIMANDatenbank.Parameter(l.ParameterName, l.DbType, LSQLServer, l.Value));
                    }
                }

                booVerbindung = FIMANDatenbank.conOpen(con);
                // The reader is consumed fully before finally closes the connection.
                bal = ReadListe(cmd, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booVerbindung, con);
            }

            return bal;
        }
        /// <summary>
        /// The command must already be open and ready. Every row becomes a separate entry. Rows are
        /// only skipped if Auslesen returns false, and it either returns true or throws.
        /// </summary>
        private static List<FIMANWiki> ReadListe(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANWiki> bal = new List<FIMANWiki>();
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANWiki b = new FIMANWiki();
                    if (b.Auslesen(false, cmd, myDataReader, LMandant))
                    {
                        bal.Add(b);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWiki_readListe", ex);
                throw;
            }

            return bal;
        }
        /// <summary>
        /// Copies the current reader row into this instance. The flag passed in is overwritten, so
        /// its incoming value has no effect.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd, DbDataReader myDataReader, FIMANMandant LMandant)
        {
            try
            {
                Leer();

                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                Quelle = FIMANDatenbank.StringMyDataReader(myDataReader, "Quelle");
                Info = FIMANDatenbank.StringMyDataReader(myDataReader, "Info");
                Kategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "Kategorie");
                UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWiki:auslesen0", ex.Message);
                throw;
            }
            return booRueckmeldung;
        }
        private void Leer()
        {
            NR = 0;
            Bezeichnung = "";
            Quelle = "";
            Info = "";
            Kategorie = "";
            UID = "";
            Datum = DateTime.Now;
        }
        /// <summary>
        /// Deletes by number. The number is put into the SQL text rather than bound as a parameter.
        /// Replacing a comma with a period makes no difference for an int, whose ToString output
        /// has no separator.
        /// </summary>
        public static bool Delete(int Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo = false;
            boo = FIMANDatenbank.Datenbank_Befehl("Delete from [Wiki] " +
                                    "where Nr = " + Nr.ToString().Replace(",", "."), LSQLServer, LMandant);
            return boo;
        }
        /// <summary>
        /// Lists each distinct category once, in whatever order the database returns after GROUP
        /// BY. No parameters are needed, so an empty list is passed.
        /// </summary>
        public static List<string> ReadListeKategorien(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;


            LStr_SQL = "select Kategorie from [Wiki] GROUP BY Kategorie ";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();

            return ReadListe(LStr_SQL, con, ParameterListe, LMandant, LSQLServer);
        }
        /// <summary>
        /// Reads only the Kategorie column into strings. A NULL category appears as whatever
        /// StringMyDataReader returns for NULL.
        /// </summary>
        private static List<string> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<string> rueck = new List<string>();

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool booVerbindung = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (var l in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(l.ParameterName, l.DbType, LSQLServer, l.Value));
                }
                booVerbindung = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANWiki b = new FIMANWiki();
                    if (b.Auslesen(myDataReader))
                    {
                        rueck.Add(b.Kategorie);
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
                FIMANDatenbank.conClose(booVerbindung, con);
            }

            return rueck;
        }
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool rueck = false;

            try
            {
                Kategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "Kategorie");
                rueck = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWiki_auslesen", ex);
                throw;
            }
            return rueck;
        }
        /// <summary>
        /// Loads the entry with the given UID. The search text is cut to 50 characters to match the
        /// column length used in Pruefen. The fields are not reset first, so on a miss they keep
        /// their old values.
        /// </summary>
        public bool ReadUID(string LStr_Suchtext, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool rueck = false;
            try
            {
                string LStr_SQL;
                LStr_SQL = "Select * from [Wiki] WHERE  UID             =@UID ";

                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Suchtext, 50)));

                rueck = Read(LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_readSuchtext", ex);
                throw;
            }

            return rueck;
        }

        /// <summary>
        /// A second update path with the same effect as Change, using SQL built by SQLChange.
        /// </summary>
        public bool ChangeWiki(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(con, LMandant, LSQLServer);
        }

        private bool Change(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rueck = false;

            string LStr_SQL = SQLChange();

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool booVerbindung = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                // Parameters are bound by name, so the order here differs from SQLChange without
                // any effect. The @INFO and @Info spellings rely on SQL Server treating parameter
                // names case-insensitively.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Info", DbType.String, LSQLServer, Info));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Quelle", DbType.String, LSQLServer, Quelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie", DbType.String, LSQLServer, Kategorie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, UID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                booVerbindung = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                rueck = true;
            }
            catch (Exception ex)
            {
                rueck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDividende_change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booVerbindung, con);
            }

            return rueck;
        }
        /// <summary>
        /// Builds the UPDATE text. The padding spaces only serve readability and do not change the
        /// statement.
        /// </summary>
        private static string SQLChange()
        {
            return "Update [Wiki] set Bezeichnung = @Bezeichnung, " +
                   "INFO           = @INFO,        " +
                   "Quelle         = @Quelle,   " +
                   "Kategorie      = @Kategorie,   " +
                   "Datum          = @Datum,       " +
                   "UID            = @UID          " +
                   "WHERE NR       = @NR";
        }
    }
}
