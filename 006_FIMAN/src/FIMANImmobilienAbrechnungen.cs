using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;
namespace FIMAN
{
    /// <summary>
    /// One billing record from the [Abrechnungen] table. Add, Change, Read and Delete all work on a
    /// single row keyed by Nr; the static ReadListe methods return one new instance per row.
    /// </summary>
    public class FIMANImmobilienAbrechnungen
    {
        public int Nr { get; set; }
        public int Nr_Immobilie { get; set; }
        public string Lieferant { get; set; }
        /// <summary>
        /// Column limit that Pruefen applies to Lieferant before every Add or Change.
        /// Laenge_Anmerkungen and Laenge_Einheit play the same role for their fields.
        /// </summary>
        public const int Laenge_Lieferant = 250;
        public string Anmerkungen { get; set; }
        public const int Laenge_Anmerkungen = 250;
        public string Einheit { get; set; }
        public const int Laenge_Einheit = 10;

        public DateTime DatumVon { get; set; }
        public DateTime DatumBis { get; set; }

        public int Art { get; set; }
        public double Verbrauch { get; set; }
        public double KostenEinheit { get; set; }
        public double KostenGesamt { get; set; }

        /// <summary>
        /// Inserts this record. NR is not in the column list, so Nr is neither written nor updated
        /// by the insert. Returns true or throws; a false result never reaches the caller.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;
            DbConnection con;

            LStr_SQL = "INSERT INTO [Abrechnungen] (";
            LStr_SQL += "NR_IMMOBILIE ,";
            LStr_SQL += "Lieferant ,";
            LStr_SQL += "Anmerkungen ,";
            LStr_SQL += "Einheit ,";
            LStr_SQL += "DatumVon ,";
            LStr_SQL += "DatumBis ,";
            LStr_SQL += "Art ,";
            LStr_SQL += "Verbrauch ,";
            LStr_SQL += "KostenEinheit ,";
            LStr_SQL += "KostenGesamt )";


            LStr_SQL += "Values (@NR_IMMOBILIE";
            LStr_SQL += ",@Lieferant";
            LStr_SQL += ",@Anmerkungen";
            LStr_SQL += ",@Einheit";
            LStr_SQL += ",@DatumVon";
            LStr_SQL += ",@DatumBis";
            LStr_SQL += ",@Art";
            LStr_SQL += ",@Verbrauch";
            LStr_SQL += ",@KostenEinheit";
            LStr_SQL += ",@KostenGesamt)";

            // Pruefen overwrites the text properties with their length-checked values, so the
            // object itself changes before the row is written.
            Pruefen(LSQLServer);

            con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }
        /// <summary>
        /// Passes each text field through Help.LaengePruefung with its column limit. Add and Change
        /// both call it before building the command. LSQLServer is not used here.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Lieferant = Help.LaengePruefung(Lieferant, Laenge_Lieferant);
            Anmerkungen = Help.LaengePruefung(Anmerkungen, Laenge_Anmerkungen);
            Einheit = Help.LaengePruefung(Einheit, Laenge_Einheit);
        }

        /// <summary>
        /// Parameter names must match the placeholders in LStr_SQL. A new placeholder in
        /// Add(SQLDatenbank, FIMANMandant) needs a matching parameter here.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rB = false;
            DbCommand myCmd = FIMANDatenbank.Command(LSQLServer);
            myCmd.CommandText = LStr_SQL;
            myCmd.Connection = con;
            bool blnOpened = false;

            try
            {
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, Nr_Immobilie));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Lieferant", DbType.String, LSQLServer, Lieferant));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Anmerkungen", DbType.String, LSQLServer, Anmerkungen));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Einheit", DbType.String, LSQLServer, Einheit));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumVon", DbType.DateTime, LSQLServer, DatumVon));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumBis", DbType.DateTime, LSQLServer, DatumBis));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, Art));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Verbrauch", DbType.Double, LSQLServer, Verbrauch));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@KostenEinheit", DbType.Double, LSQLServer, KostenEinheit));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@KostenGesamt", DbType.Double, LSQLServer, KostenGesamt));

                FIMANDatenbank.GetTimeout(myCmd, LMandant);

                // The result of conOpen is kept for conClose in the finally block, so the close
                // step runs even when ExecuteNonQuery throws.
                blnOpened = FIMANDatenbank.conOpen(con);

                myCmd.ExecuteNonQuery();

                rB = true;
            }
            catch (Exception ex)
            {
                // The error is logged and then rethrown, so the false value set here is never
                // returned.
                rB = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAbrechnungen_Add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpened, con);
            }
            return rB;
        }

        /// <summary>
        /// Updates every column of the row whose NR equals this object's Nr, including
        /// NR_IMMOBILIE. Returns true or throws, even when no row matches Nr.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;
            DbConnection con;

            //[Abrechnungen]
            LStr_SQL = "Update [Abrechnungen] set ";
            LStr_SQL += "NR_IMMOBILIE   = @NR_IMMOBILIE,";
            LStr_SQL += "Lieferant      = @Lieferant,";
            LStr_SQL += "Anmerkungen    = @Anmerkungen,";
            LStr_SQL += "Einheit        = @Einheit,";
            LStr_SQL += "DatumVon       = @DatumVon,";
            LStr_SQL += "DatumBis       = @DatumBis,";
            LStr_SQL += "Art            = @Art,";
            LStr_SQL += "Verbrauch      = @Verbrauch,";
            LStr_SQL += "KostenEinheit  = @KostenEinheit,";
            LStr_SQL += "KostenGesamt   = @KostenGesamt ";

            LStr_SQL += "WHERE NR = @Nr";

            Pruefen(LSQLServer);

            con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(LStr_SQL, con, LMandant, LSQLServer);
        }

        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rB = false;
            DbCommand myCmd = FIMANDatenbank.Command(LSQLServer);

            myCmd.CommandText = LStr_SQL;
            myCmd.Connection = con;
            bool blnOpened = false;

            try
            {
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, Nr_Immobilie));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Lieferant", DbType.String, LSQLServer, Lieferant));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Anmerkungen", DbType.String, LSQLServer, Anmerkungen));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Einheit", DbType.String, LSQLServer, Einheit));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumVon", DbType.DateTime, LSQLServer, DatumVon));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumBis", DbType.DateTime, LSQLServer, DatumBis));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, Art));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@Verbrauch", DbType.Double, LSQLServer, Verbrauch));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@KostenEinheit", DbType.Double, LSQLServer, KostenEinheit));
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@KostenGesamt", DbType.Double, LSQLServer, KostenGesamt));




                // Fills the WHERE NR placeholder. Without it, the UPDATE cannot select a row.
                myCmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));

                FIMANDatenbank.GetTimeout(myCmd, LMandant);

                blnOpened = FIMANDatenbank.conOpen(con);

                myCmd.ExecuteNonQuery();

                rB = true;
            }
            catch (Exception ex)
            {
                rB = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAbrechnungen_change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpened, con);
            }
            return rB;
        }
        /// <summary>
        /// All records of one property, newest DatumVon first. An unknown property gives an empty
        /// list, not null.
        /// </summary>
        public static List<FIMANImmobilienAbrechnungen> ReadListeNrImmobilie(int LInt_Nr_Immobilie, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienAbrechnungen> rListe = new List<FIMANImmobilienAbrechnungen>();

            string LStr_SQL;

            LStr_SQL = "Select * from [Abrechnungen] where NR_IMMOBILIE = @NR_IMMOBILIE order by DatumVon DESC";

            DbConnection con;

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, LInt_Nr_Immobilie));

            con = FIMANDatenbank.GetConnection(LSQLServer);
            return ReadListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Copies the current reader row into this object, including NR_IMMOBILIE. Returns true or
        /// throws, never false.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool rB = false;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Nr_Immobilie = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_IMMOBILIE");

                Lieferant = FIMANDatenbank.StringMyDataReader(myDataReader, "Lieferant");
                Anmerkungen = FIMANDatenbank.StringMyDataReader(myDataReader, "Anmerkungen");
                Einheit = FIMANDatenbank.StringMyDataReader(myDataReader, "Einheit");
                DatumVon = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumVon");
                DatumBis = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumBis");
                Art = FIMANDatenbank.IntMyDataReader(myDataReader, "Art");
                Verbrauch = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Verbrauch");
                KostenEinheit = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KostenEinheit");
                KostenGesamt = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KostenGesamt");

                rB = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAbrechnungen_auslesen", ex);
                throw;
            }
            return rB;
        }


        /// <summary>
        /// Runs the query and loads each row into this object in turn. The returned value is the Nr
        /// of the last row read, or 0 when there is none. With the NR filter in Read(int, ...) that
        /// means at most one row.
        /// </summary>
        private int Read(string LStr_SQL,
                                    List<DbParameter> ParameterListe, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int rI = 0;
            DbCommand myCmd = FIMANDatenbank.Command(LSQLServer);
            myCmd.Connection = con;
            bool blnOpened = false;

            try
            {
                myCmd.CommandText = LStr_SQL;

                FIMANDatenbank.GetTimeout(myCmd, LMandant);

                // Each parameter is recreated for this command, because a DbParameter object is
                // meant to belong to only one command's parameter collection.
                foreach (DbParameter P in ParameterListe)
                {
                    myCmd.Parameters.Add(FIMANDatenbank.Parameter(P.ParameterName, P.DbType, LSQLServer, P.Value));
                }

                blnOpened = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = myCmd.ExecuteReader();

                // With no matching row, Auslesen is never called and the properties keep their
                // earlier values; only the 0 return shows that nothing was found.
                while (myDataReader.Read())
                {
                    if (Auslesen(myDataReader))
                    {
                        rI = Nr;
                    }
                }
            }
            catch (Exception ex)
            {
                rI = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAbrechnungen_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpened, con);
            }
            return rI;
        }
        /// <summary>
        /// Loads the record with NR = LInt_Nr into this instance. Returns LInt_Nr on success and 0
        /// when no such row exists.
        /// </summary>
        public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;

            LStr_SQL = "Select * from [Abrechnungen] where NR = @NR";

            DbConnection con;

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, LInt_Nr));

            con = FIMANDatenbank.GetConnection(LSQLServer);
            return Read(LStr_SQL, ParameterListe, con, LSQLServer, LMandant);
        }


        /// <summary>
        /// LInt_Nr is an int, so the concatenated text can only be digits with an optional minus
        /// sign. The result of Datenbank_Befehl is passed straight to the caller.
        /// </summary>
        public bool Delete(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool rB = false;
            try
            {
                rB = FIMANDatenbank.Datenbank_Befehl("Delete From [Abrechnungen] WHERE NR = " + LInt_Nr.ToString(), LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAbrechnungen_delete", ex);
                throw;
            }
            return rB;
        }


        /// <summary>
        /// All records of a property. When LInt_Jahr is above zero, only records whose DatumVon
        /// lies in that calendar year are included; zero or a negative value means no year filter.
        /// </summary>
        public static List<FIMANImmobilienAbrechnungen> ReadListe(int LInt_Nr_Immobilie, int LInt_Jahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;

            // This text is replaced in both branches below. The value set here is only a default.
            LStr_SQL = "Select * from [Abrechnungen] where NR_IMMOBILIE = @NR_IMMOBILIE order by DatumVon DESC";


            List<FIMANImmobilienAbrechnungen> rListe = new List<FIMANImmobilienAbrechnungen>();

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, LInt_Nr_Immobilie));

            if (LInt_Jahr > 0)
            {
                LStr_SQL = "Select * from [Abrechnungen] where NR_IMMOBILIE = @NR_IMMOBILIE and DatumVon >= @DatumVon1 and DatumVon <= @DatumVon2 order by DatumVon DESC";

                // DateTime.Parse uses the current culture, which must read "dd.MM.yyyy". For 2023
                // this gives 01.01.2023 00:00 to 31.12.2023 00:00, so a DatumVon with a time of
                // day later on 31 December falls outside the range.
                DateTime D1 = DateTime.Parse("01.01." + LInt_Jahr.ToString());
                DateTime D2 = DateTime.Parse("31.12." + LInt_Jahr.ToString());

                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon1", DbType.DateTime, LSQLServer, D1));
                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon2", DbType.DateTime, LSQLServer, D2));
            }
            else
            {
                LStr_SQL = "Select * from [Abrechnungen] where NR_IMMOBILIE = @NR_IMMOBILIE order by DatumVon DESC";
            }

            DbConnection con;
            con = FIMANDatenbank.GetConnection(LSQLServer);
            return ReadListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant);
        }
        /// <summary>
        /// Same as the year-filtered ReadListe, but also limited to one billing type (Art =
        /// LInt_Art). The type filter always applies, including 0.
        /// </summary>
        public static List<FIMANImmobilienAbrechnungen> ReadListe(int LInt_Nr_Immobilie, int LInt_Jahr, int LInt_Art, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;

            LStr_SQL = "Select * from [Abrechnungen] where NR_IMMOBILIE = @NR_IMMOBILIE AND ART = @Art order by DatumVon DESC";


            List<FIMANImmobilienAbrechnungen> rListe = new List<FIMANImmobilienAbrechnungen>();

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", DbType.Int32, LSQLServer, LInt_Nr_Immobilie));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, LInt_Art));

            if (LInt_Jahr > 0)
            {
                // Both placeholders for the year bounds must be in the SQL text whenever the two
                // parameters below are added.
                LStr_SQL = "Select * from [Abrechnungen] where NR_IMMOBILIE = @NR_IMMOBILIE and DatumVon >= @DatumVon1 and DatumVon <= @DatumVon2  AND ART = @Art order by DatumVon DESC";
                DateTime D1 = DateTime.Parse("01.01." + LInt_Jahr.ToString());
                DateTime D2 = DateTime.Parse("31.12." + LInt_Jahr.ToString());

                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon1", DbType.DateTime, LSQLServer, D1));
                ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon2", DbType.DateTime, LSQLServer, D2));
            }
            else
            {
                LStr_SQL = "Select * from [Abrechnungen] where NR_IMMOBILIE = @NR_IMMOBILIE  AND ART = @Art order by DatumVon DESC";
            }

            DbConnection con;
            con = FIMANDatenbank.GetConnection(LSQLServer);
            return ReadListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant);
        }
        /// <summary>
        /// Shared reader for all list queries. Each row becomes a new instance, and rows keep the
        /// ORDER BY of LStrSQL.
        /// </summary>
        private static List<FIMANImmobilienAbrechnungen> ReadListe(string LStrSQL,
                                                                          DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienAbrechnungen> rListe = new List<FIMANImmobilienAbrechnungen>();
            DbCommand myCmd = FIMANDatenbank.Command(LSQLServer);
            myCmd.Connection = con;

            bool blnOpened = false;

            try
            {
                FIMANDatenbank.GetTimeout(myCmd, LMandant);

                myCmd.CommandText = LStrSQL;

                foreach (DbParameter P in ParameterListe)
                {
                    myCmd.Parameters.Add(FIMANDatenbank.Parameter(P.ParameterName, P.DbType, LSQLServer, P.Value));
                }

                // The connection is opened only after the timeout, command text and parameters are
                // set. conClose in the finally block undoes it even when reading throws.
                blnOpened = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = myCmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANImmobilienAbrechnungen T = new FIMANImmobilienAbrechnungen();

                    if (T.Auslesen(myDataReader))
                    {
                        rListe.Add(T);
                    }
                }
            }
            catch (Exception ex)
            {
                // The error is logged and rethrown, so callers never receive a partial list.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDokumente_Readliste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpened, con);
            }
            return rListe;
        }
    }
}
