using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Diagnostics.Contracts;
using FENROLOR;

namespace FENROLOR
{
    /// <summary>
    /// One row per account for each month and quarter of a fiscal year. It holds the debit and
    /// credit totals and balances used by the closing checks. GuV is an integer flag that DeleteGuV
    /// matches against 1.
    /// </summary>
    public class FENROLORMonatsabschlussSummen
    {

        public int ID { get; set; }
        public string Buchungsjahr { get; set; }
        public int Monat { get; set; }
        public int Quartal { get; set; }
        public int GuV { get; set; }
        public string Kontenart { get; set; }
        public string Nummer { get; set; }
        public string Kurzzeichen { get; set; }
        public double SummeSoll { get; set; }
        public double SummeHaben { get; set; }
        public double SaldoSoll { get; set; }
        public double SaldoHaben { get; set; }

        public DateTime Datum { get; set; }
        public string Waehrung { get; set; }

        /// <summary>
        /// Inserts this instance as a new row without checking for duplicates. Callers clear the
        /// month, quarter or GuV rows first if they are rebuilding them. It returns true on success
        /// and rethrows on failure.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "";
            bool LBoo_OK = false;
            // Must run first, because it can change Buchungsjahr, Kontenart, Nummer and
            // Kurzzeichen to fit the column widths of 4, 40, 15 and 15.
            Pruefen(LSQLServer);
            LStr_SQL = "";
            LStr_SQL += "INSERT INTO [FiBuMonatsabschlussSummen] (";
            LStr_SQL += "Buchungsjahr,";
            LStr_SQL += "Monat,";
            LStr_SQL += "Quartal,";
            LStr_SQL += "GuV,";
            LStr_SQL += "Kontenart,";
            LStr_SQL += "Nummer,";
            LStr_SQL += "Kurzzeichen,";
            LStr_SQL += "SummeSoll,";
            LStr_SQL += "SummeHaben,";
            LStr_SQL += "SaldoSoll,";
            LStr_SQL += "SaldoHaben,";
            LStr_SQL += "Waehrung,";
            LStr_SQL += "Datum)";
            LStr_SQL += "Values (@Buchungsjahr,";
            LStr_SQL += "@Monat,";
            LStr_SQL += "@Quartal,";
            LStr_SQL += "@GuV,";
            LStr_SQL += "@Kontenart,";
            LStr_SQL += "@Nummer,";
            LStr_SQL += "@Kurzzeichen,";
            LStr_SQL += "@SummeSoll,";
            LStr_SQL += "@SummeHaben,";
            LStr_SQL += "@SaldoSoll,";
            LStr_SQL += "@SaldoHaben,";
            LStr_SQL += "@Waehrung,";
            LStr_SQL += "@Datum) ";

            using (System.Data.Common.DbConnection MyConnection = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand MyCommand = FIMANDatenbank.Command(LSQLServer);
                MyCommand.CommandText = LStr_SQL;
                MyCommand.Connection = MyConnection;
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Quartal", DbType.Int32, LSQLServer, Quartal));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@GuV", DbType.Int32, LSQLServer, GuV));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart", DbType.String, LSQLServer, Kontenart));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, Nummer));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kurzzeichen", DbType.String, LSQLServer, Kurzzeichen));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@SummeSoll", DbType.Double, LSQLServer, SummeSoll));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@SummeHaben", DbType.Double, LSQLServer, SummeHaben));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@SaldoSoll", DbType.Double, LSQLServer, SaldoSoll));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@SaldoHaben", DbType.Double, LSQLServer, SaldoHaben));
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                // A full DateTime is sent here, unlike in the overall totals table, which stores
                // only the date.
                MyCommand.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));

                bool BoolFlag = false;

                try
                {
                    FIMANDatenbank.GetTimeout(MyCommand, LMandant);
                    // The flag lets conClose close the connection only if this call opened it.
                    BoolFlag = FIMANDatenbank.conOpen(MyConnection);
                    MyCommand.ExecuteNonQuery();
                    LBoo_OK = true;
                }
                catch (Exception)
                {
                    LBoo_OK = false;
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
        /// Deletes the rows of one month. Rows for other months in the same quarter are kept.
        /// </summary>
        public static bool DeleteMonat(string Jahr, int Monat, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string MyStr_SQL = "Delete from [FiBuMonatsabschlussSummen] WHERE Buchungsjahr = @Jahr AND Monat = @Monat";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
            return Delete(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Deletes every row tagged with the quarter, whatever its month.
        /// </summary>
        public static bool DeleteQuartal(string Jahr, int Quartal, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string MyStr_SQL = "Delete from [FiBuMonatsabschlussSummen] WHERE Buchungsjahr = @Jahr AND Quartal = @Quartal";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Quartal", DbType.Int32, LSQLServer, Quartal));
            return Delete(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Deletes only the rows with GuV = 1 for the year. Rows with any other GuV value are kept.
        /// </summary>
        public static bool DeleteGuV(string Jahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string MyStr_SQL = "Delete from [FiBuMonatsabschlussSummen] WHERE Buchungsjahr = @Jahr AND GuV = 1";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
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
                // The transaction must begin after the connection is open. The command is enrolled
                // in it before it runs.
                transaction = con.BeginTransaction();

                MyCommand.Transaction = transaction;

                MyCommand.CommandText = SQL;
                MyCommand.ExecuteNonQuery();

                transaction.Commit();

                LBoo_OK = true;
            }
            catch (Exception)
            {
                if (transaction != null)
                {
                    transaction.Rollback();
                }

                LBoo_OK = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BoolFlag, con);
            }
            return LBoo_OK;
        }



        /// <summary>
        /// Adjusts the string fields to their column widths before the insert. Any exception is
        /// passed on, and the insert is then skipped.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                this.Buchungsjahr = FIMANDatenbank.LaengenPrüfung(this.Buchungsjahr, 4);
                this.Kontenart = FIMANDatenbank.LaengenPrüfung(this.Kontenart, 40);
                this.Nummer = FIMANDatenbank.LaengenPrüfung(this.Nummer, 15);
                this.Kurzzeichen = FIMANDatenbank.LaengenPrüfung(this.Kurzzeichen, 15);

            }
            catch (Exception)
            {
                throw;
            }
        }

        /// <summary>
        /// Shared reader for the month, quarter and GuV queries. The parameters are copied onto a
        /// new command.
        /// </summary>
        private static List<FENROLORMonatsabschlussSummen> ReadListe(string LStr_SQL, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            List<FENROLORMonatsabschlussSummen> aStammListe;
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
            catch (Exception)
            {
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
        public static List<FENROLORMonatsabschlussSummen> ReadListeMonat(string Buchungsjahr, int Monat, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string MyStr_SQL;

            MyStr_SQL = "Select * from [FiBuMonatsabschlussSummen]  WHERE Buchungsjahr              =    @Buchungsjahr   AND   Monat                     =    @Monat  ";

            List<DbParameter> ParameterListe = new List<DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Monat", DbType.String, LSQLServer, Monat));

            return ReadListe(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Returns the rows for one fiscal year and quarter, including all months that carry that
        /// quarter number.
        /// </summary>
        public static List<FENROLORMonatsabschlussSummen> ReadListeQuartal(string Buchungsjahr, int Quartal, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string MyStr_SQL;

            MyStr_SQL = "Select * from [FiBuMonatsabschlussSummen]  WHERE Buchungsjahr              =    @Buchungsjahr   AND   Quartal                   =    @Quartal  ";

            List<DbParameter> ParameterListe = new List<DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Quartal", DbType.String, LSQLServer, Quartal));

            return ReadListe(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Returns every row of the fiscal year, whatever its GuV value.
        /// </summary>
        public static List<FENROLORMonatsabschlussSummen> ReadListeGuV(string Buchungsjahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string MyStr_SQL;

            MyStr_SQL = "Select * from [FiBuMonatsabschlussSummen]  WHERE Buchungsjahr              =    @Buchungsjahr  ";

            List<DbParameter> ParameterListe = new List<DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));

            return ReadListe(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }
        /// <summary>
        /// Maps each result row by column name, so every column read here must exist in the table.
        /// </summary>
        private static List<FENROLORMonatsabschlussSummen> Auslesen(DbCommand cmd)
        {
            List<FENROLORMonatsabschlussSummen> FibumonatsabschlussSummenListe = new List<FENROLORMonatsabschlussSummen>();
            try
            {
                DbDataReader dr = cmd.ExecuteReader();
                while (dr.Read())
                {
                    FENROLORMonatsabschlussSummen dac = new FENROLORMonatsabschlussSummen();
                    dac.ID = FIMANDatenbank.IntMyDataReader(dr, "ID");
                    dac.Buchungsjahr = FIMANDatenbank.StringMyDataReader(dr, "Buchungsjahr");
                    dac.Monat = FIMANDatenbank.IntMyDataReader(dr, "Monat");
                    dac.Quartal = FIMANDatenbank.IntMyDataReader(dr, "Quartal");
                    dac.GuV = FIMANDatenbank.IntMyDataReader(dr, "GuV");
                    dac.Kontenart = FIMANDatenbank.StringMyDataReader(dr, "Kontenart");
                    dac.Nummer = FIMANDatenbank.StringMyDataReader(dr, "Nummer");
                    dac.Kurzzeichen = FIMANDatenbank.StringMyDataReader(dr, "Kurzzeichen");
                    dac.SummeSoll = FIMANDatenbank.DoubleMyDataReader(dr, "SummeSoll");
                    dac.SummeHaben = FIMANDatenbank.DoubleMyDataReader(dr, "SummeHaben");
                    dac.SaldoSoll = FIMANDatenbank.DoubleMyDataReader(dr, "SaldoSoll");
                    dac.SaldoHaben = FIMANDatenbank.DoubleMyDataReader(dr, "SaldoHaben");
                    dac.Waehrung = FIMANDatenbank.StringMyDataReader(dr, "Waehrung");
                    dac.Datum = FIMANDatenbank.DatetimeMyDataReader(dr, "Datum");
                    FibumonatsabschlussSummenListe.Add(dac);
                }

            }
            catch (Exception)
            {
                throw;
            }

            return FibumonatsabschlussSummenListe;
        }

    }
}
