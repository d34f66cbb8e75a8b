using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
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
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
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

            using (System.Data.Common.DbConnection MyConnection = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand MyCommand = FIMANDatenbank.Command(LSQLServer);
                MyCommand.CommandText = LStr_SQL;
                MyCommand.Connection = MyConnection;
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@SummeSoll", DbType.Double, LSQLServer, SummeSoll));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@SummeHaben", DbType.Double, LSQLServer, SummeHaben));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                // Only the date part is sent here. The per-account table sends a full DateTime.
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.Date, LSQLServer, Datum));

                bool BoolFlag = false;

                try
                {
                    // Applies the client's command timeout before the connection is opened and the
                    // command runs.
                    FIMANDatenbank.GetTimeout(MyCommand, LMandant);
                    // The flag returned here tells conClose whether this method opened the
                    // connection, so only that case gets closed.
                    BoolFlag = FIMANDatenbank.conOpen(MyConnection);
                    MyCommand.ExecuteNonQuery();
                    LBoo_OK = true;
                }
                catch (Exception ex)
                {
                    LBoo_OK = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(BoolFlag, MyConnection);
                }
            }
            return LBoo_OK;
        }

        /// <summary>
        /// Removes every total row for one fiscal year and month. Nothing to delete is not an
        /// error, and it still returns true.
        /// </summary>
        public static bool DeleteMonat(string Jahr, int Monat, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string MyStr_SQL = "Delete from [FiBuMonatsabschlussGesamtSummen] WHERE Buchungsjahr = @Jahr AND Monat = @Monat";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
            return Delete(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Diese Methode löscht Datensätze
        /// </summary>
        private static bool Delete(string SQL, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_OK = false;

            DbCommand MyCommand = FIMANDatenbank.Command(LSQLServer);
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            MyCommand.Connection = con;

            foreach (DbParameter LParameter in ParameterListe)
            {
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter(LParameter.ParameterName, LParameter.DbType, LSQLServer, LParameter.Value));
            }

            DbTransaction transaction = null;

            bool BoolFlag = false;
            try
            {
                FIMANDatenbank.GetTimeout(MyCommand, LMandant);

                BoolFlag = FIMANDatenbank.conOpen(con);
                // The transaction is started only after the connection is open. The command must
                // be enrolled in it before it runs.
                transaction = con.BeginTransaction();

                MyCommand.Transaction = transaction;

                MyCommand.CommandText = SQL;
                MyCommand.ExecuteNonQuery();

                transaction.Commit();

                LBoo_OK = true;
            }
            catch (Exception ex)
            {
                if (transaction != null)
                {
                    transaction.Rollback();
                }

                LBoo_OK = false;

                FIMANLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BoolFlag, con);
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
                this.Buchungsjahr = FIMANDatenbank.LaengenPrüfung(this.Buchungsjahr, 4);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_Stamm_pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Shared reader for all queries. The parameters are copied onto a new command for the same
        /// reason as in Delete.
        /// </summary>
        private static List<FENROLORMonatsabschlussGesamtSummen> ReadListe(string LStr_SQL, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FENROLORMonatsabschlussGesamtSummen> aStammListe;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            foreach (DbParameter LParameter in ParameterListe)
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter(LParameter.ParameterName, LParameter.DbType, LSQLServer, LParameter.Value));
            }

            DbConnection MyConnection = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = MyConnection;
            bool BoolFlag = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                BoolFlag = FIMANDatenbank.conOpen(MyConnection);
                aStammListe = Auslesen(cmd);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BoolFlag, MyConnection);
            }

            return aStammListe;
        }

        /// <summary>
        /// Diese Methode liest eine Ergebnisstabelle aus
        /// </summary>
        public static List<FENROLORMonatsabschlussGesamtSummen> ReadListe(string Buchungsjahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string MyStr_SQL;

            MyStr_SQL = "Select * from [FiBuMonatsabschlussGesamtSummen]  WHERE Buchungsjahr              =    @Buchungsjahr  ";

            List<DbParameter> ParameterListe = new List<DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));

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
                    dac.ID = FIMANDatenbank.IntMyDataReader(dr, "ID");
                    dac.Buchungsjahr = FIMANDatenbank.StringMyDataReader(dr, "Buchungsjahr");
                    dac.Monat = FIMANDatenbank.IntMyDataReader(dr, "Monat");
                    dac.SummeSoll = FIMANDatenbank.DoubleMyDataReader(dr, "SummeSoll");
                    dac.SummeHaben = FIMANDatenbank.DoubleMyDataReader(dr, "SummeHaben");
                    dac.Datum = FIMANDatenbank.DatetimeMyDataReader(dr, "Datum");
                    dac.Waehrung = FIMANDatenbank.StringMyDataReader(dr, "Waehrung");
                    FibumonatsabschlussGesamtSummenListe.Add(dac);
                }

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORMonatsabschlussGesamtSummen_auslesen", ex);
                throw;
            }

            return FibumonatsabschlussGesamtSummenListe;
        }
    }
}
