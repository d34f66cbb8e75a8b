using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using FENROLORKonstante;
using FENROLOR;


namespace FENROLOR
{
    /// <summary>
    /// One row per fiscal year and month, holding the overall debit and credit totals for the
    /// month-end closing check.
    /// </summary>
    public class FENROLORMonatsabschlussGesamtSummen
    {
        public int ID { get; set; }
        public string Buchungsjahr { get; set; }
        public int Monat { get; set; }
        public double SummeSoll { get; set; }
        public double SummeHaben { get; set; }

        public DateTime Datum { get; set; }
        public string Waehrung { get; set; }

        /// <summary>
        /// Inserts this instance as a new row. It does not check for an existing row for the same
        /// year and month, so callers delete the month first if it must not appear twice. It
        /// returns true on success. On failure it logs and rethrows, so it never returns false.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string LStr_SQL = "";
            bool LBoo_OK = false;
            // Must run before the parameters are built, because it may change Buchungsjahr to fit
            // the column width of 4.
            Pruefen(LSQLServer);
            LStr_SQL = "";
            LStr_SQL += "INSERT INTO [FiBuMonatsabschlussGesamtSummen] (";
            LStr_SQL += "Buchungsjahr,";
            LStr_SQL += "Monat,";
            LStr_SQL += "SummeSoll,";
            LStr_SQL += "SummeHaben,";
            LStr_SQL += "Waehrung,";
            LStr_SQL += "Datum)";
            LStr_SQL += "Values (@Buchungsjahr,";
            LStr_SQL += "@Monat,";
            LStr_SQL += "@SummeSoll,";
            LStr_SQL += "@SummeHaben,";
            LStr_SQL += "@Waehrung,";
            LStr_SQL += "@Datum) ";

            using (System.Data.Common.DbConnection MyConnection = FENROLORDatenbank.GetConnection(LSQLServer))
            {
                DbCommand MyCommand = FENROLORDatenbank.Command(LSQLServer);
                MyCommand.CommandText = LStr_SQL;
                MyCommand.Connection = MyConnection;
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@SummeSoll", DbType.Double, LSQLServer, SummeSoll));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@SummeHaben", DbType.Double, LSQLServer, SummeHaben));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                // Only the date part is sent here. The per-account table sends a full DateTime.
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Datum", DbType.Date, LSQLServer, Datum));

                bool BoolFlag = false;

                try
                {
                    // Applies the client's command timeout before the connection is opened and the
                    // command runs.
                    FENROLORDatenbank.GetTimeout(MyCommand, LMandant);
                    // The flag returned here tells conClose whether this method opened the
                    // connection, so only that case gets closed.
                    BoolFlag = FENROLORDatenbank.conOpen(MyConnection);
                    MyCommand.ExecuteNonQuery();
                    LBoo_OK = true;
                }
                catch (Exception ex)
                {
                    LBoo_OK = false;
                    FENROLORLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_add", ex);
                    throw;
                }
                finally
                {
                    FENROLORDatenbank.conClose(BoolFlag, MyConnection);
                }
            }
            return LBoo_OK;
        }

        /// <summary>
        /// Removes every total row for one fiscal year and month. Nothing to delete is not an
        /// error, and it still returns true.
        /// </summary>
        public static bool DeleteMonat(string Jahr, int Monat, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string MyStr_SQL = "Delete from [FiBuMonatsabschlussGesamtSummen] WHERE Buchungsjahr = @Jahr AND Monat = @Monat";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
            return Delete(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Diese Methode löscht Datensätze
        /// </summary>
        private static bool Delete(string SQL, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            bool LBoo_OK = false;

            DbCommand MyCommand = FENROLORDatenbank.Command(LSQLServer);
            System.Data.Common.DbConnection con = FENROLORDatenbank.GetConnection(LSQLServer);
            MyCommand.Connection = con;

            foreach (DbParameter LParameter in ParameterListe)
            {
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter(LParameter.ParameterName, LParameter.DbType, LSQLServer, LParameter.Value));
            }

            DbTransaction transaction = null;

            bool BoolFlag = false;
            try
            {
                FENROLORDatenbank.GetTimeout(MyCommand, LMandant);

                BoolFlag = FENROLORDatenbank.conOpen(con);
                // The transaction is started only after the connection is open. The command must
                // be enrolled in it before it runs.
                transaction = con.BeginTransaction();

                MyCommand.Transaction = transaction;

                MyCommand.CommandText = SQL;
                MyCommand.ExecuteNonQuery();

                transaction.Commit();

                // The connection is closed only on the success path here. The error path rolls
                // back and rethrows.
                FENROLORDatenbank.conClose(BoolFlag, con);

                LBoo_OK = true;
            }
            catch (Exception ex)
            {
                transaction.Rollback();

                LBoo_OK = false;

                FENROLORLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_delete", ex);
                throw;
            }
            return LBoo_OK;
        }

        /// <summary>
        /// Trims or checks field lengths against the column sizes before writing. Errors are logged
        /// and rethrown, so the insert is not attempted.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                this.Buchungsjahr = FENROLORDatenbank.LaengenPrüfung(this.Buchungsjahr, 4);
            }
            catch (Exception ex)
            {
                FENROLORLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_Stamm_pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Shared reader for all queries. The parameters are copied onto a new command for the same
        /// reason as in Delete.
        /// </summary>
        private static List<FENROLORMonatsabschlussGesamtSummen> ReadListe(string LStr_SQL, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            List<FENROLORMonatsabschlussGesamtSummen> aStammListe;
            DbCommand cmd = FENROLORDatenbank.Command(LSQLServer);

            foreach (DbParameter LParameter in ParameterListe)
            {
                cmd.Parameters.Add(FENROLORDatenbank.Parameter(LParameter.ParameterName, LParameter.DbType, LSQLServer, LParameter.Value));
            }

            DbConnection MyConnection = FENROLORDatenbank.GetConnection(LSQLServer);
            cmd.Connection = MyConnection;
            bool BoolFlag = false;

            try
            {
                FENROLORDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                BoolFlag = FENROLORDatenbank.conOpen(MyConnection);
                aStammListe = Auslesen(cmd);
            }
            catch (Exception ex)
            {
                FENROLORLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_readListe", ex);
                throw;
            }
            finally
            {
                FENROLORDatenbank.conClose(BoolFlag, MyConnection);
            }

            return aStammListe;
        }

        /// <summary>
        /// Diese Methode liest eine Ergebnisstabelle aus
        /// </summary>
        public static List<FENROLORMonatsabschlussGesamtSummen> ReadListe(string Buchungsjahr, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string MyStr_SQL;

            MyStr_SQL = "Select * from [FiBuMonatsabschlussGesamtSummen]  WHERE Buchungsjahr              =    @Buchungsjahr  ";

            List<DbParameter> ParameterListe = new List<DbParameter>();

            ParameterListe.Add(FENROLORDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));

            return ReadListe(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Maps each result row to a new instance by column name, so the SELECT must return all of
        /// these columns.
        /// </summary>
        private static List<FENROLORMonatsabschlussGesamtSummen> Auslesen(DbCommand cmd)
        {
            List<FENROLORMonatsabschlussGesamtSummen> FibumonatsabschlussGesamtSummenListe = new List<FENROLORMonatsabschlussGesamtSummen>();
            try
            {
                DbDataReader dr = cmd.ExecuteReader();
                while (dr.Read())
                {
                    FENROLORMonatsabschlussGesamtSummen dac = new FENROLORMonatsabschlussGesamtSummen();
                    dac.ID = FENROLORDatenbank.IntMyDataReader(dr, "ID");
                    dac.Buchungsjahr = FENROLORDatenbank.StringMyDataReader(dr, "Buchungsjahr");
                    dac.Monat = FENROLORDatenbank.IntMyDataReader(dr, "Monat");
                    dac.SummeSoll = FENROLORDatenbank.DoubleMyDataReader(dr, "SummeSoll");
                    dac.SummeHaben = FENROLORDatenbank.DoubleMyDataReader(dr, "SummeHaben");
                    dac.Datum = FENROLORDatenbank.DatetimeMyDataReader(dr, "Datum");
                    dac.Waehrung = FENROLORDatenbank.StringMyDataReader(dr, "Waehrung");
                    FibumonatsabschlussGesamtSummenListe.Add(dac);
                }

            }
            catch (Exception ex)
            {
                FENROLORLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_auslesen", ex);
                throw;
            }

            return FibumonatsabschlussGesamtSummenListe;
        }
    }
}
