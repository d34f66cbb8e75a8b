using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace FENROLOR
{
    /// <summary>
    /// One row of the LagerBestand table; NR is the key, and its movements in LagerBewegungen point
    /// to it through NR_Bestand.
    /// </summary>
    public class FENROLORLagerBestand
    {
        public int NR { get; set; }
        public String Bezeichnung { get; set; }
        public String ArtikelNummer { get; set; }
        public String ANMERKUNGEN { get; set; }
        public DateTime DATUM_ANLAGE { get; set; }
        public String KONTO_SOLL { get; set; }
        public String KONTO_HABEN { get; set; }
        public SQLDatenbank SQLServer { get; set; }
        public FENROLORLagerBestand()
        {
        }
        /// <summary>
        /// Writes the current property values over the row with key nr, and does nothing and
        /// returns false when nr is zero or negative. The caller's nr is used as the key, not the
        /// NR property.
        /// </summary>
        public bool change(int nr, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            String Str_SQL = "";
            Boolean Rueckmeldung = false;
            // The text fields are cut to their column lengths before the command is built, so the
            // object itself is changed even when nr is not positive.
            Bestand_pruefen(LSQLServer);

            if (nr > 0)
            {
                Str_SQL = "";
                Str_SQL += " Update LagerBestand set ";
                Str_SQL += "Bezeichnung           =@Bezeichnung ,";
                Str_SQL += "ArtikelNummer         =@ArtikelNummer ,";
                Str_SQL += "ANMERKUNGEN           =@ANMERKUNGEN ,";
                Str_SQL += "DATUM_ANLAGE          =@DATUM_ANLAGE ,";
                Str_SQL += "KONTO_SOLL            =@KONTO_SOLL ,";
                Str_SQL += "KONTO_HABEN           =@KONTO_HABEN ";
                Str_SQL += "WHERE NR              =@NR ";

                using (DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = Str_SQL;
                    cmd.Connection = conn;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ArtikelNummer", DbType.String, LSQLServer, ArtikelNummer));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ANLAGE", DbType.DateTime, LSQLServer, DATUM_ANLAGE));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", DbType.String, LSQLServer, KONTO_SOLL));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", DbType.String, LSQLServer, KONTO_HABEN));
                    // NR is bound last here, but binding is by name, so the order of the Add calls
                    // does not matter for the SET list.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, nr));

                    bool conVar = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        conVar = FIMANDatenbank.conOpen(conn);
                        cmd.ExecuteNonQuery();
                        // This is true once the statement runs without an exception, even when no
                        // row with that NR exists and nothing is updated.
                        Rueckmeldung = true;
                    }
                    catch (Exception ex)
                    {
                        Rueckmeldung = false;
                        FIMANLogging.Add("FENROLORLagerBestand:change", ex.Message, Konstanten.FassadeVersion(), SQLServer, LMandant);
                        // The error is logged and then rethrown, so callers see the exception and
                        // never a false return from a failed statement.
                        throw;
                    }
                    finally
                    {
                        // This runs on success and on failure; conVar holds what conOpen returned,
                        // so conClose gets back the state it needs.
                        FIMANDatenbank.conClose(conVar, conn);
                    }
                }

            }
            return Rueckmeldung;
        }
        #region New
        /// <summary>
        /// Erstellt eine neuer Eintrag im LagerBestand inklusive der aller benötigter Felder
        /// </summary>
        /// <param name="LMandant"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool add(FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            String Str_SQL = "";
            Boolean Rueckmeldung = false;
            // This has the same side effect as in change: over-long text properties are shortened
            // on this object.
            Bestand_pruefen(LSQLServer);
            Str_SQL = "";
            Str_SQL += " INSERT INTO LagerBestand (";
            Str_SQL += "Bezeichnung ,";
            Str_SQL += "ArtikelNummer ,";
            Str_SQL += "ANMERKUNGEN ,";
            Str_SQL += "DATUM_ANLAGE ,";
            Str_SQL += "KONTO_SOLL ,";
            Str_SQL += "KONTO_HABEN  )";
            Str_SQL += "Values (@Bezeichnung";
            Str_SQL += ",@ArtikelNummer";
            Str_SQL += ",@ANMERKUNGEN";
            Str_SQL += ",@DATUM_ANLAGE";
            Str_SQL += ",@KONTO_SOLL";
            Str_SQL += ",@KONTO_HABEN)";
            using (DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = Str_SQL;
                cmd.Connection = conn;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ArtikelNummer", DbType.String, LSQLServer, ArtikelNummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ANLAGE", DbType.DateTime, LSQLServer, DATUM_ANLAGE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", DbType.String, LSQLServer, KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", DbType.String, LSQLServer, KONTO_HABEN));

                bool conVar = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    conVar = FIMANDatenbank.conOpen(conn);
                    cmd.ExecuteNonQuery();
                    Rueckmeldung = true;
                }
                catch (Exception ex)
                {
                    Rueckmeldung = false;
                    FIMANLogging.Add("FENROLORLagerBestand:add", ex.Message, Konstanten.FassadeVersion(), SQLServer, LMandant);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(conVar, conn);
                }
            }
            return Rueckmeldung;
        }
        #endregion
        /// <summary>
        /// Sucht die NR in der Datenbank, wenn schon vorhanden true
        /// </summary>
        /// <param name="LStr_SuchText"></param>
        /// <param name="LStr_Institut"></param>
        /// <param name="intDB_ID"></param>
        /// <param name="LStr_UID"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool pruefen( string LStr_SuchText, string LStr_Institut, long intDB_ID, string LStr_UID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            Boolean rueckmeldung = false;
            String Str_SQL = "";
            
            // For a non-empty UID all columns are read. For an empty UID only NR is read; any row
            // found still makes the result true.
            if (LStr_UID != "")
            {
                Str_SQL = "SELECT * from [LagerBestand] where NR = @NR";
            }
            else
            {
                Str_SQL = "SELECT IsNULL(NR,'') from [LagerBestand] where NR = @NR";
            }

            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = conn;
            bool conVar = false;
            try
            {
                cmd.CommandText = Str_SQL;
                // The key is sent as a string parameter, so the database has to convert it to
                // compare with NR.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.String, LSQLServer, LStr_UID));

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                conVar = FIMANDatenbank.conOpen(conn);
                DbDataReader myDataReader = cmd.ExecuteReader();
                // Reading all rows only sets the flag, so the number of matches does not change
                // the result.
                while (myDataReader.Read())
                {
                    rueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                rueckmeldung = false;
                FIMANLogging.Add("FENROLORLagerBestand:pruefen", ex.Message, Konstanten.FassadeVersion(), SQLServer, LMandant);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conVar, conn);
            }
            return rueckmeldung;
        }
        // Datenbankdatensatz auslesen
        /// <summary>
        /// Daten aus der Datenbank auslesen nach nr Bereich
        /// </summary>
        /// <param name="nr"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool read(int nr, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean Rueckmeldung = false;
            String Str_SQL = "";

            // NR selects a single row, so the ORDER BY does not change the result.
            Str_SQL = "Select * from [LagerBestand] WHERE NR=@NR                order by Bezeichnung DESC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = conn;
            bool conVar = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = Str_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, nr));
                conVar = FIMANDatenbank.conOpen(conn);
                Rueckmeldung = auslesen(Rueckmeldung, cmd, LMandant);

            }
            catch (Exception ex)
            {
                Rueckmeldung = false;
                FIMANLogging.Add("FENROLORLagerBestand:read", ex.Message, Konstanten.FassadeVersion(), SQLServer, LMandant);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conVar, conn);
            }

            return Rueckmeldung;

        }
        /// <summary>
        /// Reads the stock entries whose Bezeichnung matches the given pattern.
        /// </summary>
        public static List<FENROLORLagerBestand> readListe(SQLDatenbank LSQLServer, string LStr_Bezeichnung, FIMANMandant LMandant)
        {
            List<FENROLORLagerBestand> Organisations = new List<FENROLORLagerBestand>();
            String Str_SQL = "";

            Str_SQL = "Select * from [LagerBestand] where Bezeichnung LIKE @Bezeichnung order by Bezeichnung DESC";
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, LStr_Bezeichnung));
            myCommand.Connection = conn;
            bool conVar = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = Str_SQL;
                conVar = FIMANDatenbank.conOpen(conn);

                Organisations = auslesen(myCommand, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.Add("FENROLORLagerBestand:Liste", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conVar, conn);
            }

            return Organisations;
        }

        /// <summary>
        /// reads all rows of the command into a list. 
        /// </summary>
        /// <param name="cmd"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        private static List<FENROLORLagerBestand> auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FENROLORLagerBestand> Organisations = new List<FENROLORLagerBestand>();
            try
            {

                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FENROLORLagerBestand Organisation = new FENROLORLagerBestand() ;
                    if (Organisation.auslesen(false, cmd, myDataReader, LMandant))
                    {
                        if (Organisation.NR > 0)
                        {
                            Organisations.Add(Organisation);
                        }
                    }
                }

            }
            catch (Exception)
            {
                // A bare rethrow keeps the original stack trace. The catch adds nothing else.
                throw;
            }

            return Organisations;
        }
        /// <summary>
        /// Reads all value from the Row. "auslesen" is a german word and translate like "for Reading"
        /// </summary>
        /// <param name="booRueckmeldung"></param>
        /// <param name="cmd"></param>
        /// <param name="myDataReader"></param>
        /// <returns></returns>
        public Boolean auslesen(Boolean booRueckmeldung, DbCommand cmd, DbDataReader myDataReader, FIMANMandant LMandant)
        {

            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                ArtikelNummer = FIMANDatenbank.StringMyDataReader(myDataReader, "ArtikelNummer");
                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                DATUM_ANLAGE = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ANLAGE");
                KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");
                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.Add("FENROLORLagerBestand:auslesen", ex.Message, Konstanten.FassadeVersion(), SQLServer, LMandant);
                throw;
            }

            return booRueckmeldung;
        }
        /// <summary>
        /// reads the data from the Row. 
        /// </summary>
        /// <param name="booRueckmeldung"></param>
        /// <param name="cmd"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        private Boolean auslesen(Boolean booRueckmeldung, DbCommand cmd, FIMANMandant LMandant)
        {
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                    ArtikelNummer = FIMANDatenbank.StringMyDataReader(myDataReader, "ArtikelNummer");
                    ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                    DATUM_ANLAGE = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ANLAGE");
                    KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                    KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");
                    booRueckmeldung = true;
                }

            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.Add("FENROLORLagerBestand:auslesen", ex.Message, Konstanten.FassadeVersion(), SQLServer, LMandant);
                throw;
            }

            return booRueckmeldung;
        }
        /// <summary>
        /// Shortens text to the column sizes: 250 for name and article number, 40 for the two
        /// account fields, and a length taken from the server settings for the remarks.
        /// </summary>
        private void Bestand_pruefen(SQLDatenbank LSQLServer)
        {
            Bezeichnung = FIMANDatenbank.LaengenPrüfung(Bezeichnung, 250);
            ArtikelNummer = FIMANDatenbank.LaengenPrüfung(ArtikelNummer, 250);
            ANMERKUNGEN = FIMANDatenbank.LaengenPrüfung(ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            KONTO_SOLL = FIMANDatenbank.LaengenPrüfung(KONTO_SOLL, 40);
            KONTO_HABEN = FIMANDatenbank.LaengenPrüfung(KONTO_HABEN, 40);
        }

        /// <summary>
        /// Movements are deleted first and the item only if that worked. Each step commits its own
        /// transaction, so a failure in the second step leaves the movements already deleted.
        /// </summary>
        public static Boolean delete(int nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean rueckmeldung = false;

            if (deleteBewegung(nr, LSQLServer, LMandant))
            {
                rueckmeldung = deleteBestand(nr, LSQLServer, LMandant);
            }

            return rueckmeldung;
        }

        private static bool deleteBestand(int nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean rueckmeldung = false;
            DbCommand cmd;
            DbTransaction tran = null;
            DbConnection conn;

            cmd = FIMANDatenbank.Command(LSQLServer);
            conn = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = conn;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, nr));
            bool conVar = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                conVar = FIMANDatenbank.conOpen(conn);
                // The transaction covers this single DELETE only. No other statement runs inside
                // it.
                tran = conn.BeginTransaction();
                cmd.Transaction = tran;

                cmd.CommandText = "Delete from [LagerBestand] WHERE NR= @NR";
                cmd.ExecuteNonQuery();

                tran.Commit();
                // Here the connection is closed only on success; there is no finally block.
                FIMANDatenbank.conClose(conVar, conn);

                rueckmeldung = true;
            }
            catch (Exception)
            {
                // If the exception comes before BeginTransaction, tran is still null, and this
                // line throws a NullReferenceException that replaces the first error.
                tran.Rollback();
                rueckmeldung = false;
                throw;
            }
            return rueckmeldung;
        }
        private static bool deleteBewegung(int nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean rueckmeldung = false;
            DbCommand cmd;
            DbTransaction tran = null;
            DbConnection conn;

            cmd = FIMANDatenbank.Command(LSQLServer);
            conn = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = conn;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, nr));
            bool conVar = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                conVar = FIMANDatenbank.conOpen(conn);
                tran = conn.BeginTransaction();
                cmd.Transaction = tran;

                // Deleting zero movements still counts as success, so an item with no movements
                // can still be deleted.
                cmd.CommandText = "Delete from [LagerBewegungen] WHERE NR_Bestand= @Nr";
                cmd.ExecuteNonQuery();

                tran.Commit();
                FIMANDatenbank.conClose(conVar, conn);

                rueckmeldung = true;
            }
            catch (Exception)
            {
                tran.Rollback();
                rueckmeldung = false;
                throw;
            }
            return rueckmeldung;
        }
    }
}
