/*
 * Reads and writes rows of the ANSCHAFFUNGEN table, each row held in one instance whose public
 * properties match the columns by name. Add and Change first pass the text fields through Pruefen,
 * then get a connection from FIMANDatenbank for the engine chosen by LSQLServer, and send a
 * parameterized INSERT or UPDATE. Read fills the current instance from the row with a given NR,
 * while the static ReadListeNrImmobilie builds a new instance for each row of one NR_IMMOBILIE
 * value, and both pass every row to Auslesen. The four amounts are multiplied by
 * Helper.WaehrungsFaktor of the row's Waehrung on the way in and divided by it on the way out.
 * Each method that runs a command opens the connection through conOpen, hands the returned flag to
 * conClose in finally, and logs any exception before rethrowing it.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Linq;


namespace FENROLOR
{
    /// <summary>
    /// One instance holds one ANSCHAFFUNGEN row; Read and Auslesen overwrite its properties in
    /// place rather than returning a new object.
    /// </summary>
    public class FENROLORImmobilienAnschaffungen
    {
        public int Nr { get; set; }
        /// <summary>
        /// Sent as NR_IMMOBILIE and used by ReadListeNrImmobilie to pick the rows that share one
        /// value.
        /// </summary>
        public int Nr_Immobilie { get; set; }
        public string QUELLE { get; set; }
        public string ANMERKUNGEN { get; set; }
        /// <summary>
        /// Held here unscaled; the column holds AUSGABE times Helper.WaehrungsFaktor(Waehrung), and
        /// the three VERBINDLICHKEIT amounts below are handled the same way.
        /// </summary>
        public double AUSGABE { get; set; }
        public double VERBINDLICHKEIT { get; set; }
        public double GEZAHLTE_VERBINDLICHKEIT { get; set; }
        public double RÜCKSTAND_VERBINDLICHKEIT { get; set; }
        /// <summary>
        /// Sort key of both reads, newest first.
        /// </summary>
        public DateTime DATUM_FORDERUNG { get; set; }
        public DateTime DATUM_ZAHLUNGSAUSGANG { get; set; }
        public string KONTO_SOLL { get; set; }
        public string KONTO_HABEN { get; set; }
        /// <summary>
        /// Selects the factor for all four amounts; Pruefen shortens it to the limit 3 before Add
        /// or Change look the factor up, so saving and later reading use the same stored code.
        /// </summary>
        public string Waehrung { get; set; }

        public int Adresse_Schluessel { get; set; }

        /// <summary>
        /// Builds the INSERT text, runs Pruefen on this object, and hands over to the DbConnection
        /// overload of Add, which binds the values and executes. The column list and the Values
        /// list each hold twelve entries in the same order, and NR is in neither; every @
        /// placeholder added here needs a parameter of the same name in the private Add.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO ANSCHAFFUNGEN (";
            LStr_SQL += "NR_IMMOBILIE ,";
            LStr_SQL += "QUELLE ,";
            LStr_SQL += "ANMERKUNGEN ,";
            LStr_SQL += "AUSGABE ,";
            LStr_SQL += "Waehrung ,";
            LStr_SQL += "VERBINDLICHKEIT ,";
            LStr_SQL += "GEZAHLTE_VERBINDLICHKEIT ,";
            LStr_SQL += "RÜCKSTAND_VERBINDLICHKEIT ,";
            LStr_SQL += "DATUM_FORDERUNG ,";
            LStr_SQL += "DATUM_ZAHLUNGSAUSGANG ,";
            LStr_SQL += "KONTO_SOLL ,";
            LStr_SQL += "KONTO_HABEN )";
            LStr_SQL += "Values (@NR_IMMOBILIE";
            LStr_SQL += ",@QUELLE";
            LStr_SQL += ",@ANMERKUNGEN";
            LStr_SQL += ",@AUSGABE";
            LStr_SQL += ",@Waehrung";
            LStr_SQL += ",@VERBINDLICHKEIT";
            LStr_SQL += ",@GEZAHLTE_VERBINDLICHKEIT";
            LStr_SQL += ",@RÜCKSTAND_VERBINDLICHKEIT";
            LStr_SQL += ",@DATUM_FORDERUNG";
            LStr_SQL += ",@DATUM_ZAHLUNGSAUSGANG";
            LStr_SQL += ",@KONTO_SOLL";
            LStr_SQL += ",@KONTO_HABEN)";

            // Runs before the parameters are bound, so the values returned by Help.LaengePruefung
            // are the ones sent; it writes them back into this object's properties, so the caller
            // sees the changed values afterwards.
            Pruefen(LSQLServer);

            // The connection is only obtained here; the private overload passes it to conOpen and
            // conClose.
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return Add(LStr_SQL, con, LMandant,LSQLServer);
        }


        /// <summary>
        /// Replaces each text property with the result of Help.LaengePruefung for that column's
        /// limit: 40 for QUELLE, 3 for Waehrung, 15 for each KONTO field. Numbers and dates are
        /// left unchanged.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {

            QUELLE = Help.LaengePruefung(QUELLE, 40);
            // The limit for ANMERKUNGEN comes from Konstante.MaxLaenge_Nachrichtenfeld with
            // LSQLServer, so it can differ between the database engines.
            ANMERKUNGEN = Help.LaengePruefung(ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            Waehrung = Help.LaengePruefung(Waehrung, 3);
            KONTO_SOLL = Help.LaengePruefung(KONTO_SOLL, 15);
            KONTO_HABEN = Help.LaengePruefung(KONTO_HABEN, 15);

        }
        /// <summary>
        /// Binds the twelve values, runs the INSERT and returns true; any exception is logged under
        /// FENROLORImmobilienAnschaffungen_Add and rethrown, so a caller gets either true or an
        /// exception, never false.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool LBol_Return = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            // Starts false so that if binding or GetTimeout throws before conOpen runs, finally
            // passes false to conClose.
            bool LBol_OpenConnection = false;
            try
            {
                // Add and Change multiply the amounts by the currency factor that reading divides
                // out again.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, Nr_Immobilie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", DbType.String, LSQLServer, QUELLE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
                // Example: if the factor for the record's Waehrung were 100, an AUSGABE of 12.5 is
                // sent as 1250, and Auslesen later divides 1250 by the same 100 to give 12.5
                // again.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", DbType.Double, LSQLServer, AUSGABE * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", DbType.Double, LSQLServer, VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", DbType.Double, LSQLServer, GEZAHLTE_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", DbType.Double, LSQLServer, RÜCKSTAND_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSAUSGANG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", DbType.String, LSQLServer, KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", DbType.String, LSQLServer, KONTO_HABEN));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                // The affected row count is discarded; reaching the next line without an exception
                // is what counts as success.
                cmd.ExecuteNonQuery();
                LBol_Return = true;

            }
            catch (Exception e)
            {
                LBol_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Add", e);
                // A bare throw keeps the original stack trace after logging.
                throw;
            }
            finally
            {
                // Runs on both paths, including after the rethrow in catch.
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LBol_Return;
        }
        private bool Add(string LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool LBol_Return = false;
            SqlCeCommand cmd = new SqlCeCommand(LStr_SQL, con);
            bool LBol_OpenConnection = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", Nr_Immobilie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", QUELLE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", AUSGABE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", VERBINDLICHKEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", GEZAHLTE_VERBINDLICHKEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", RÜCKSTAND_VERBINDLICHKEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DATUM_FORDERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DATUM_ZAHLUNGSAUSGANG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", KONTO_HABEN));
                
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                cmd.ExecuteNonQuery();
                LBol_Return = true;

            }
            catch (Exception e)
            {
                LBol_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Add", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LBol_Return;
        }
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool LBol_Return = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            bool LBol_OpenConnection = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, Nr_Immobilie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", DbType.String, LSQLServer, QUELLE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", DbType.Double, LSQLServer, AUSGABE * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", DbType.Double, LSQLServer, VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", DbType.Double, LSQLServer, GEZAHLTE_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", DbType.Double, LSQLServer, RÜCKSTAND_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSAUSGANG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", DbType.String, LSQLServer, KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", DbType.String, LSQLServer, KONTO_HABEN));
                // If no row has this NR, the UPDATE changes nothing and the method still returns
                // true, because the count from ExecuteNonQuery is ignored.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));


                FIMANDatenbank.GetTimeout(cmd, LMandant);

                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                cmd.ExecuteNonQuery();
                LBol_Return = true;

            }
            catch (Exception e)
            {
                LBol_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Change", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LBol_Return;
        }
        private bool Change(string LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool LBol_Return = false;
            SqlCeCommand cmd = new SqlCeCommand(LStr_SQL, con);

            bool LBol_OpenConnection = false;
            try
            {
                
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", Nr_Immobilie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", QUELLE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", AUSGABE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", VERBINDLICHKEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", GEZAHLTE_VERBINDLICHKEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", RÜCKSTAND_VERBINDLICHKEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DATUM_FORDERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DATUM_ZAHLUNGSAUSGANG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", KONTO_HABEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", Nr));


                FIMANDatenbank.GetTimeout(cmd, LMandant);

                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                cmd.ExecuteNonQuery();
                LBol_Return = true;

            }
            catch (Exception e)
            {
                LBol_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Change", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LBol_Return;
        }
        /// <summary>
        /// Builds an UPDATE over the same twelve columns Add inserts, keyed by NR, then runs
        /// Pruefen and passes on to the DbConnection overload. Every column is overwritten, so an
        /// instance should be fully loaded, for example by Read, before it is changed; properties
        /// left at their defaults are written as they are.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Update ANSCHAFFUNGEN set ";
            LStr_SQL += "NR_IMMOBILIE = @NR_IMMOBILIE,";
            LStr_SQL += "QUELLE = @QUELLE,";
            LStr_SQL += "ANMERKUNGEN = @ANMERKUNGEN,";
            LStr_SQL += "AUSGABE = @AUSGABE,";
            LStr_SQL += "Waehrung = @Waehrung,";
            LStr_SQL += "VERBINDLICHKEIT = @VERBINDLICHKEIT,";
            LStr_SQL += "GEZAHLTE_VERBINDLICHKEIT = @GEZAHLTE_VERBINDLICHKEIT,";
            LStr_SQL += "RÜCKSTAND_VERBINDLICHKEIT = @RÜCKSTAND_VERBINDLICHKEIT,";
            LStr_SQL += "DATUM_FORDERUNG = @DATUM_FORDERUNG,";
            LStr_SQL += "DATUM_ZAHLUNGSAUSGANG = @DATUM_ZAHLUNGSAUSGANG,";
            LStr_SQL += "KONTO_SOLL = @KONTO_SOLL,";
            LStr_SQL += "KONTO_HABEN = @KONTO_HABEN WHERE NR = @NR";

            Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return Change(LStr_SQL, con, LMandant, LSQLServer);
        }
        /// <summary>
        /// Returns a new list with one new instance per row whose NR_IMMOBILIE equals the argument,
        /// newest DATUM_FORDERUNG first; with no matching rows the list is empty, not null. The
        /// parameter built here only serves as a template that ReadListe copies onto its own
        /// command.
        /// </summary>
        public static List<FENROLORImmobilienAnschaffungen> ReadListeNrImmobilie(int LInt_Nr_Immobilie, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FENROLORImmobilienAnschaffungen> LList_Return = new List<FENROLORImmobilienAnschaffungen>();

            string LStr_SQL = "Select * from ANSCHAFFUNGEN where NR_IMMOBILIE = @NR_IMMOBILIE order by DATUM_FORDERUNG DESC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, LInt_Nr_Immobilie));

            return ReadListe(LStr_SQL, con, ParameterListe, LMandant, LSQLServer);


        }
        /// <summary>
        /// Loads the row with key LInt_Nr into this instance and returns its Nr, or 0 when no row
        /// matches; in that case the properties keep whatever values they had. If several rows
        /// shared the NR, each would overwrite the previous one, and the last read, the oldest by
        /// DATUM_FORDERUNG, would remain.
        /// </summary>
        public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = string.Format("Select * from ANSCHAFFUNGEN where NR = @NR order by DATUM_FORDERUNG DESC");

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, LInt_Nr));

            return Read(LStr_SQL, ParameterListe, con, LMandant, LSQLServer);
        }
        /// <summary>
        /// The parameters are rebuilt through FIMANDatenbank.Parameter for this engine, instead
        /// of reusing the given objects. A DbParameter can belong to only one command's collection.
        /// </summary>
        private int Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            // Stays 0 when the reader yields no rows, which is the caller's sign that nothing was
            // found.
            int LInt_Return = 0;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool LBol_OpenConnection = false;
            try
            {
                cmd.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                foreach (DbParameter LParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LParameter.ParameterName, LParameter.DbType, LSQLServer, LParameter.Value));

                }


                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                // The reader is closed here, so a connection the caller opened is free again.
                // The connection is closed in finally through conClose, and only when this
                // method opened it.
                using (DbDataReader myDataReader = cmd.ExecuteReader())
                {
                    while (myDataReader.Read())
                    {
                        // Auslesen either returns true or logs and rethrows, so every row read
                        // overwrites this instance and updates LInt_Return.
                        if (Auslesen(myDataReader))
                        {
                            LInt_Return = Nr;
                        }
                    }
                }
            }
            catch (Exception e)
            {
                LInt_Return = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LInt_Return;

        }
        private int Read(string LStr_SQL, List<SqlParameter> ParameterListe, SqlConnection con, FIMANMandant LMandant)
        {
            int LInt_Return = 0;
            SqlCommand cmd = new SqlCommand();
            cmd.Connection = con;
            bool LBol_OpenConnection = false;
            try
            {
                cmd.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                foreach (SqlParameter LParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LParameter.ParameterName, LParameter.SqlDbType, LParameter.Value));

                }


                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                SqlDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    if (Auslesen(myDataReader))
                    {
                        LInt_Return = Nr;
                    }
                }
            }
            catch (Exception e)
            {
                LInt_Return = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LInt_Return;

        }
        private int Read(string LStr_SQL, List<SqlCeParameter> ParameterListe, SqlCeConnection con, FIMANMandant LMandant)
        {
            int LInt_Return = 0;
            SqlCeCommand cmd = new SqlCeCommand();
            cmd.Connection = con;
            bool LBol_OpenConnection = false;
            try
            {
                cmd.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                foreach (SqlCeParameter LParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LParameter.ParameterName, LParameter.Value));

                }


                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                SqlCeDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    if (Auslesen(myDataReader))
                    {
                        LInt_Return = Nr;
                    }
                }
            }
            catch (Exception e)
            {
                LInt_Return = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LInt_Return;

        }
        /// <summary>
        /// Used by ReadListeNrImmobilie: copies the parameters onto a new command, opens the
        /// connection, and turns each row into its own instance through Auslesen. A failure on any
        /// row is logged under FENROLORImmobilienAnschaffungen_ReadListe and rethrown, so the
        /// caller gets an exception rather than a partial list.
        /// </summary>
        private static List<FENROLORImmobilienAnschaffungen> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe,FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FENROLORImmobilienAnschaffungen> LList_Rückgabe = new List<FENROLORImmobilienAnschaffungen>();

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool LBol_OpenConnection = false;
            try
            {

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
               

                foreach (DbParameter LParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LParameter.ParameterName, LParameter.DbType, LSQLServer,LParameter.Value));

                }


                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                // The reader is disposed at the end of the using block, before finally calls
                // conClose.
                using (DbDataReader myDataReader = cmd.ExecuteReader())
                {
                    while (myDataReader.Read())
                    {
                        // A fresh instance per row is needed because Auslesen writes into the
                        // object it is called on; reusing one object would make every list entry
                        // the same object holding the last row.
                        FENROLORImmobilienAnschaffungen IA = new FENROLORImmobilienAnschaffungen();
                        if (IA.Auslesen(myDataReader))
                        {
                            LList_Rückgabe.Add(IA);

                        }
                    }
                }



            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_ReadListe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LList_Rückgabe;
        }
        private static List<FENROLORImmobilienAnschaffungen> ReadListe(string LStrSQL, SqlConnection con, List<SqlParameter> ParameterListe, FIMANMandant LMandant)
        {
            List<FENROLORImmobilienAnschaffungen> LList_Rückgabe = new List<FENROLORImmobilienAnschaffungen>();

            SqlCommand cmd = new SqlCommand();
            cmd.Connection = con;
            bool LBol_OpenConnection = false;
            try
            {

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                

                foreach (SqlParameter LParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LParameter.ParameterName, LParameter.SqlDbType, LParameter.Value));

                }


                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                SqlDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FENROLORImmobilienAnschaffungen IA = new FENROLORImmobilienAnschaffungen();
                    if (IA.Auslesen(myDataReader))
                    {
                        LList_Rückgabe.Add(IA);

                    }
                }



            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_ReadListe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LList_Rückgabe;
        }
        private static List<FENROLORImmobilienAnschaffungen> ReadListe(string LStrSQL, SqlCeConnection con, List<SqlCeParameter> ParameterListe, FIMANMandant LMandant)
        {
            List<FENROLORImmobilienAnschaffungen> LList_Rückgabe = new List<FENROLORImmobilienAnschaffungen>();

            SqlCeCommand cmd = new SqlCeCommand();
            cmd.Connection = con;
            bool LBol_OpenConnection = false;
            try
            {

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                

                foreach (SqlCeParameter LParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LParameter.ParameterName, LParameter.Value));

                }


                LBol_OpenConnection = FIMANDatenbank.conOpen(con);

                SqlCeDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FENROLORImmobilienAnschaffungen IA = new FENROLORImmobilienAnschaffungen();
                    if (IA.Auslesen(myDataReader))
                    {
                        LList_Rückgabe.Add(IA);

                    }
                }



            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen:ReadListe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBol_OpenConnection, con);
            }

            return LList_Rückgabe;
        }
        /// <summary>
        /// Copies one row's columns by name into this instance's properties. It returns true, or
        /// logs under FENROLORImmobilienAnschaffungen_Auslesen and rethrows, so callers that test
        /// the result only ever see true.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool LBol_Rückgabe = false;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Nr_Immobilie = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_IMMOBILIE");
                // Waehrung must be read before the amounts, since each division below uses it;
                // moving it after them would divide by the factor for whatever Waehrung held
                // before this row.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                QUELLE = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                // Each of the four amounts is divided separately by the same factor, so all of
                // them come back in the unscaled form that Add and Change started from.
                AUSGABE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSGABE") / Helper.WaehrungsFaktor(Waehrung);
                VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                GEZAHLTE_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEZAHLTE_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                RÜCKSTAND_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                DATUM_ZAHLUNGSAUSGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSAUSGANG");
                KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");

                LBol_Rückgabe = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Auslesen", e);
                throw;
            }

            return LBol_Rückgabe;
        }
        private bool Auslesen(SqlDataReader myDataReader)
        {
            bool LBol_Rückgabe = false;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                QUELLE = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                AUSGABE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSGABE") / Helper.WaehrungsFaktor(Waehrung);
                VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                GEZAHLTE_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEZAHLTE_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                RÜCKSTAND_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                DATUM_ZAHLUNGSAUSGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSAUSGANG");
                KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");

                LBol_Rückgabe = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Auslesen", e);
                throw;
            }

            return LBol_Rückgabe;
        }
        private bool Auslesen(SqlCeDataReader myDataReader)
        {
            bool LBol_Rückgabe = false;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                QUELLE = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                AUSGABE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSGABE") / Helper.WaehrungsFaktor(Waehrung);
                VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                GEZAHLTE_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEZAHLTE_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                RÜCKSTAND_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                DATUM_ZAHLUNGSAUSGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSAUSGANG");
                KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");

                LBol_Rückgabe = true;
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORImmobilienAnschaffungen_Auslesen", e);
                throw;
            }

            return LBol_Rückgabe;
        }
    }
}
