using FIMANHelper;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One meter reading row of the ZAEHLER table, linked to a property by NR_IMMOBILIE; NR is the
    /// row key used by Change and Read.
    /// </summary>
    public class FIMANImmobilienZaehler
    {
        #region Eigenschaften
        public int NR { get; set; }
        public int NR_IMMOBILIE { get; set; }
        public string ZAEHLER_BESCHREIBUNG { get; set; }
        public string ANMERKUNGEN { get; set; }
        public string EINHEIT { get; set; }
        public string ZAEHLER_NUMMER { get; set; }
        public double ZAEHLER_STAND_ALT { get; set; }
        public double ZAEHLER_STAND_NEU { get; set; }
        public DateTime DATUM { get; set; }
        public int Art { get; set; }

        #endregion

        #region Public             
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Eingabe prüfen
            string SQL = "INSERT INTO ZAEHLER (";
            SQL += "NR_IMMOBILIE ,";
            SQL += "ZAEHLER_BESCHREIBUNG ,";
            SQL += "Art ,";
            SQL += "ANMERKUNGEN ,";
            SQL += "EINHEIT ,";
            SQL += "ZAEHLER_NUMMER ,";
            SQL += "ZAEHLER_STAND_ALT ,";
            SQL += "ZAEHLER_STAND_NEU ,";
            SQL += "DATUM )";
            SQL += "Values (@NR_IMMOBILIE";
            SQL += ",@ZAEHLER_BESCHREIBUNG";
            SQL += ",@Art";
            SQL += ",@ANMERKUNGEN";
            SQL += ",@EINHEIT";
            SQL += ",@ZAEHLER_NUMMER";
            SQL += ",@ZAEHLER_STAND_ALT";
            SQL += ",@ZAEHLER_STAND_NEU";
            SQL += ",@DATUM)";
            // Truncation runs after the SQL text is built but before parameters are bound, so the
            // stored values are the shortened ones and the properties of this instance are changed
            // as a side effect.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(SQL, con, LMandant, LSQLServer);
        }


        #endregion

        #region Private
        /// <summary>
        /// Cuts the text fields to the fixed maximum lengths 40, 120, 10 and 40 characters; the
        /// LSQLServer argument is not used here.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // Eingaben prüfen
            ZAEHLER_BESCHREIBUNG = Help.LaengePruefung(ZAEHLER_BESCHREIBUNG, 40);
            ANMERKUNGEN = Help.LaengePruefung(ANMERKUNGEN, 120);
            EINHEIT = Help.LaengePruefung(EINHEIT, 10);
            ZAEHLER_NUMMER = Help.LaengePruefung(ZAEHLER_NUMMER, 40);
        }
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool B_ret = false;
            DbCommand com = FIMANDatenbank.Command(LSQLServer);
            com.CommandText = LStr_SQL;
            com.Connection = con;
            bool B_open = false;
            try
            {
                com.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, NR_IMMOBILIE));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_BESCHREIBUNG", System.Data.DbType.String, LSQLServer, ZAEHLER_BESCHREIBUNG));
                com.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, Art));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", System.Data.DbType.String, LSQLServer, ANMERKUNGEN));
                com.Parameters.Add(FIMANDatenbank.Parameter("@EINHEIT", System.Data.DbType.String, LSQLServer, EINHEIT));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_NUMMER", System.Data.DbType.String, LSQLServer, ZAEHLER_NUMMER));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_STAND_ALT", DbType.Double, LSQLServer, ZAEHLER_STAND_ALT));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_STAND_NEU", DbType.Double, LSQLServer, ZAEHLER_STAND_NEU));
                com.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, DATUM));

                FIMANDatenbank.GetTimeout(com, LMandant);
                // The open state is remembered so the finally block closes the connection only
                // when this call opened it; a connection already open stays open for its owner.
                B_open = FIMANDatenbank.conOpen(con);
                // The insert does not read back the generated NR, so NR on this instance stays at
                // its previous value after Add.
                com.ExecuteNonQuery();

                // True is only reached after ExecuteNonQuery returns; any failure is rethrown, so
                // callers never see false from this method.
                B_ret = true;
            }
            catch (Exception)
            {
                B_ret = false;
                // The exception is rethrown without logging, unlike Change and the read methods,
                // so the caller must handle and log insert failures.
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(B_open, con);
            }
            return B_ret;
        }

        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Eingabe prüfen
            string SQL = "Update ZAEHLER set ";
            SQL += "NR_IMMOBILIE = @NR_IMMOBILIE,";
            SQL += "ZAEHLER_BESCHREIBUNG = @ZAEHLER_BESCHREIBUNG,";
            SQL += "Art = @Art,";
            SQL += "ANMERKUNGEN = @ANMERKUNGEN,";
            SQL += "EINHEIT = @EINHEIT,";
            SQL += "ZAEHLER_NUMMER = @ZAEHLER_NUMMER,";
            SQL += "ZAEHLER_STAND_ALT = @ZAEHLER_STAND_ALT,";
            SQL += "ZAEHLER_STAND_NEU = @ZAEHLER_STAND_NEU,";
            // Only the row with this instance's NR is updated, so NR must have been set, for
            // example by Read, before calling Change; an update matching no row still returns
            // true.
            SQL += "DATUM = @DATUM WHERE NR = @Nr";
            // Shortens the text fields on this instance before they are bound, so an update never
            // sends longer strings than the insert allows.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(SQL, con, LMandant, LSQLServer);
        }
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool B_ret = false;
            DbCommand com = FIMANDatenbank.Command(LSQLServer);
            com.CommandText = LStr_SQL;
            com.Connection = con;
            bool B_open = false;
            try
            {
                com.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, NR_IMMOBILIE));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_BESCHREIBUNG", System.Data.DbType.String, LSQLServer, ZAEHLER_BESCHREIBUNG));
                com.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, Art));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", System.Data.DbType.String, LSQLServer, ANMERKUNGEN));
                com.Parameters.Add(FIMANDatenbank.Parameter("@EINHEIT", System.Data.DbType.String, LSQLServer, EINHEIT));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_NUMMER", System.Data.DbType.String, LSQLServer, ZAEHLER_NUMMER));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_STAND_ALT", DbType.Double, LSQLServer, ZAEHLER_STAND_ALT));
                com.Parameters.Add(FIMANDatenbank.Parameter("@ZAEHLER_STAND_NEU", DbType.Double, LSQLServer, ZAEHLER_STAND_NEU));
                com.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, DATUM));
                // The parameter is named @NR while the statement uses @Nr; the name must match the
                // placeholder in the WHERE clause as the provider compares it, otherwise no row or
                // the wrong row is targeted.
                com.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                FIMANDatenbank.GetTimeout(com, LMandant);
                B_open = FIMANDatenbank.conOpen(con);
                com.ExecuteNonQuery();

                B_ret = true;
            }
            catch (Exception EEx)
            {
                B_ret = false;
                // Logs the failure and rethrows; the false set above is never returned to the
                // caller.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienZaehler_change", EEx);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(B_open, con);
            }
            return B_ret;
        }
        public static List<FIMANImmobilienZaehler> ReadListeNrImmobilie(int LInt_Nr_Immobilie, int LInt_Jahr,
            SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            // Overwritten in both branches below before use.
            string LStr_Sql = "Select * from ZAEHLER where NR_IMMOBILIE = @NR_IMMOBILIE order by DATUM DESC";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, LInt_Nr_Immobilie));
            if (LInt_Jahr > 0)
            {
                // Replaces the query assigned above; a year of 0 or below means no date filter and
                // takes the else branch instead.
                LStr_Sql = "Select * from [ZAEHLER] where NR_IMMOBILIE = @NR_IMMOBILIE and Datum >= @DatumVon1 and Datum < @DatumVon2 order by DATUM DESC";
                // The year bounds come from parsing a day.month.year string with the current
                // culture's DateTime.Parse, so they depend on the thread culture accepting that
                // order; the upper bound is midnight at the start of the following year and is
                // excluded, so every reading of 31 December is included.
                DateTime LowerLimit = DateTime.Parse("01.01." + LInt_Jahr.ToString());
                DateTime UpperLimit = LowerLimit.AddYears(1);
                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon1", DbType.DateTime, LSQLServer, LowerLimit));
                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon2", DbType.DateTime, LSQLServer, UpperLimit));
            }
            else
            {
                LStr_Sql = "Select * from [ZAEHLER] where NR_IMMOBILIE = @NR_IMMOBILIE order by DATUM DESC";
            }
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return ReadListe(LStr_Sql, con, ParameterListe, LSQLServer, LMandant);
        }
        public static List<FIMANImmobilienZaehler> ReadListeZahlerNummer(int LInt_Nr_Immobilie, string LStr_Zaehlernummer,
            SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, LInt_Nr_Immobilie));
            // Readings of one meter number are returned oldest first, unlike the other lists,
            // which sort newest first.
            string LStr_Sql = "Select * from [ZAEHLER] where NR_IMMOBILIE = @NR_IMMOBILIE and ZAEHLER_NUMMER = @Zaehlernummer order by DATUM ASC";
            ParameterListe.Add(FIMANDatenbank.Parameter("@Zaehlernummer", DbType.String, LSQLServer, LStr_Zaehlernummer));
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return ReadListe(LStr_Sql, con, ParameterListe, LSQLServer, LMandant);
        }
        /// <summary>
        /// Lesen einer Zählerliste mit Zähler Art
        /// </summary>
        public static List<FIMANImmobilienZaehler> ReadListeNrImmobilie(int LInt_Nr_Immobilie, int LInt_Jahr, int LInt_Art,
            SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            // Overwritten in both branches below before use.
            string LStr_sql = "Select * from ZAEHLER where NR_IMMOBILIE = @NR_IMMOBILIE AND ART = @Art order by DATUM DESC";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, LInt_Nr_Immobilie));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, LInt_Art));

            if (LInt_Jahr > 0)
            {
                // Only a year above 0 adds the date range; the meter type filter is applied in
                // both branches.
                LStr_sql = "Select * from [ZAEHLER] where NR_IMMOBILIE = @NR_IMMOBILIE AND ART = @Art and Datum >= @DatumVon1 and Datum < @DatumVon2 order by DATUM DESC";
                // Same bounds as the overload without a meter type: parsed with the current
                // culture, and the excluded upper limit is 1 January of the following year, so
                // readings with a time of day on 31 December are included.
                DateTime LowerLimit = DateTime.Parse("01.01." + LInt_Jahr.ToString());
                DateTime UpperLimit = LowerLimit.AddYears(1);
                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon1", DbType.DateTime, LSQLServer, LowerLimit));
                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon2", DbType.DateTime, LSQLServer, UpperLimit));
            }
            else
            {
                LStr_sql = "Select * from [ZAEHLER] where NR_IMMOBILIE = @NR_IMMOBILIE AND ART = @Art order by DATUM DESC";
            }

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return ReadListe(LStr_sql, con, ParameterListe, LSQLServer, LMandant);
        }
        private static List<FIMANImmobilienZaehler> ReadListe(string LStrSQL, DbConnection con,
            List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienZaehler> lis = new List<FIMANImmobilienZaehler>();
            DbCommand com = FIMANDatenbank.Command(LSQLServer);
            com.Connection = con;
            bool B_open = false;
            try
            {
                FIMANDatenbank.GetTimeout(com, LMandant);
                com.CommandText = LStrSQL;
                foreach (DbParameter p in ParameterListe)
                {
                    // Each parameter is rebuilt through FIMANDatenbank.Parameter instead of adding
                    // the passed object, so the caller's list can be built before the command
                    // exists and only name, type and value carry over.
                    com.Parameters.Add(FIMANDatenbank.Parameter(p.ParameterName, p.DbType, LSQLServer, p.Value));
                }
                B_open = FIMANDatenbank.conOpen(con);
                // The reader is not closed explicitly; the connection is closed in finally, which
                // ends the reader with it.
                DbDataReader myDataReader = com.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANImmobilienZaehler Immo_D = new FIMANImmobilienZaehler();
                    // Auslesen either returns true or throws, so a row that fails to map aborts
                    // the whole list rather than being skipped.
                    bool B_Ret = Immo_D.Auslesen(myDataReader);
                    if (B_Ret) { lis.Add(Immo_D); }
                }
            }
            catch (Exception E)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienZaehler_readListe", E);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(B_open, con);
            }
            return lis;
        }
        /// <summary>
        /// Maps the current row onto this instance; column values are read by name, so renaming a
        /// column in the table breaks this mapping for every list and single read.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool B_Ret = false;
            try

            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                NR_IMMOBILIE = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_IMMOBILIE");
                ZAEHLER_BESCHREIBUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "ZAEHLER_BESCHREIBUNG");
                Art = FIMANDatenbank.IntMyDataReader(myDataReader, "Art");
                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                EINHEIT = FIMANDatenbank.StringMyDataReader(myDataReader, "EINHEIT");
                ZAEHLER_NUMMER = FIMANDatenbank.StringMyDataReader(myDataReader, "ZAEHLER_NUMMER");
                ZAEHLER_STAND_ALT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZAEHLER_STAND_ALT");
                ZAEHLER_STAND_NEU = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZAEHLER_STAND_NEU");
                DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");

                B_Ret = true;
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienZaehler_auslesen", Ex);
                throw;
            }
            return B_Ret;
        }
        private int Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con,
            SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int I_Nr = 0;
            DbCommand com = FIMANDatenbank.Command(LSQLServer);
            com.Connection = con;
            bool B_open = false;
            try
            {
                com.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(com, LMandant);
                foreach (DbParameter p in ParameterListe)
                {
                    // Parameters are rebuilt for this command by name, type and value, as in
                    // ReadListe.
                    com.Parameters.Add(FIMANDatenbank.Parameter(p.ParameterName, p.DbType, LSQLServer, p.Value));
                }
                B_open = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = com.ExecuteReader();

                // Every matching row is read into this same instance, so with several rows the
                // fields and the returned NR come from the last row read; with no rows the
                // instance stays unchanged and 0 is returned.
                while (myDataReader.Read())
                {
                    bool B_Ret = Auslesen(myDataReader);
                    if (B_Ret) { I_Nr = this.NR; }
                }
            }
            catch (Exception Ex)
            {
                I_Nr = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienZaehler_read", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(B_open, con);
            }
            return I_Nr;
        }
        /// <summary>
        /// Loads the reading with the given NR into this instance and returns its NR, or 0 when no
        /// row matches; callers can test the result for 0 to detect a missing reading.
        /// </summary>
        public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_Sql = "Select * from ZAEHLER where NR = @NR";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, LInt_Nr));
            return Read(LStr_Sql, ParameterListe, con, LSQLServer, LMandant);
        }
        #endregion
    }

}
