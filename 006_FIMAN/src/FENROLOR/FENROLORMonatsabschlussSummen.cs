using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Diagnostics.Contracts;
using FENROLORKonstante;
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
        public bool Add(SQLDatenbank LSQLServer, FENROLORMandant LMandant)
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

            using (System.Data.Common.DbConnection MyConnection = FENROLORDatenbank.GetConnection(LSQLServer))
            {
                DbCommand MyCommand = FENROLORDatenbank.Command(LSQLServer);
                MyCommand.CommandText = LStr_SQL;
                MyCommand.Connection = MyConnection;
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Quartal", DbType.Int32, LSQLServer, Quartal));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@GuV", DbType.Int32, LSQLServer, GuV));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Kontenart", DbType.String, LSQLServer, Kontenart));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, Nummer));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Kurzzeichen", DbType.String, LSQLServer, Kurzzeichen));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@SummeSoll", DbType.Double, LSQLServer, SummeSoll));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@SummeHaben", DbType.Double, LSQLServer, SummeHaben));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@SaldoSoll", DbType.Double, LSQLServer, SaldoSoll));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@SaldoHaben", DbType.Double, LSQLServer, SaldoHaben));
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                // A full DateTime is sent here, unlike in the overall totals table, which stores
                // only the date.
                MyCommand.Parameters.Add(FENROLORDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));

                bool BoolFlag = false;

                try
                {
                    FENROLORDatenbank.GetTimeout(MyCommand, LMandant);
                    // The flag lets conClose close the connection only if this call opened it.
                    BoolFlag = FENROLORDatenbank.conOpen(MyConnection);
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
                    FENROLORDatenbank.conClose(BoolFlag, MyConnection);
                }
            }
            return LBoo_OK;
        }

        /// <summary>
        /// Deletes the rows of one month. Rows for other months in the same quarter are kept.
        /// </summary>
        public static bool DeleteMonat(string Jahr, int Monat, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string MyStr_SQL = "Delete from [FiBuMonatsabschlussSummen] WHERE Buchungsjahr = @Jahr AND Monat = @Monat";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Monat", DbType.Int32, LSQLServer, Monat));
            return Delete(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Deletes every row tagged with the quarter, whatever its month.
        /// </summary>
        public static bool DeleteQuartal(string Jahr, int Quartal, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string MyStr_SQL = "Delete from [FiBuMonatsabschlussSummen] WHERE Buchungsjahr = @Jahr AND Quartal = @Quartal";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Quartal", DbType.Int32, LSQLServer, Quartal));
            return Delete(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Deletes only the rows with GuV = 1 for the year. Rows with any other GuV value are kept.
        /// </summary>
        public static bool DeleteGuV(string Jahr, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string MyStr_SQL = "Delete from [FiBuMonatsabschlussSummen] WHERE Buchungsjahr = @Jahr AND GuV = 1";
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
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
                // The transaction must begin after the connection is open. The command is enrolled
                // in it before it runs.
                transaction = con.BeginTransaction();

                MyCommand.Transaction = transaction;

                MyCommand.CommandText = SQL;
                MyCommand.ExecuteNonQuery();

                transaction.Commit();

                FENROLORDatenbank.conClose(BoolFlag, con);

                LBoo_OK = true;
            }
            catch (Exception)
            {
                transaction.Rollback();

                LBoo_OK = false;
                throw;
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
                this.Buchungsjahr = FENROLORDatenbank.LaengenPrüfung(this.Buchungsjahr, 4);
                this.Kontenart = FENROLORDatenbank.LaengenPrüfung(this.Kontenart, 40);
                this.Nummer = FENROLORDatenbank.LaengenPrüfung(this.Nummer, 15);
                this.Kurzzeichen = FENROLORDatenbank.LaengenPrüfung(this.Kurzzeichen, 15);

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
        private static List<FENROLORMonatsabschlussSummen> ReadListe(string LStr_SQL, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {

            List<FENROLORMonatsabschlussSummen> aStammListe;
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
            catch (Exception)
            {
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
        public static List<FENROLORMonatsabschlussSummen> ReadListeMonat(string Buchungsjahr, int Monat, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string MyStr_SQL;

            MyStr_SQL = "Select * from [FiBuMonatsabschlussSummen]  WHERE Buchungsjahr              =    @Buchungsjahr   AND   Monat                     =    @Monat  ";

            List<DbParameter> ParameterListe = new List<DbParameter>();

            ParameterListe.Add(FENROLORDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Monat", DbType.String, LSQLServer, Monat));

            return ReadListe(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Returns the rows for one fiscal year and quarter, including all months that carry that
        /// quarter number.
        /// </summary>
        public static List<FENROLORMonatsabschlussSummen> ReadListeQuartal(string Buchungsjahr, int Quartal, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string MyStr_SQL;

            MyStr_SQL = "Select * from [FiBuMonatsabschlussSummen]  WHERE Buchungsjahr              =    @Buchungsjahr   AND   Quartal                   =    @Quartal  ";

            List<DbParameter> ParameterListe = new List<DbParameter>();

            ParameterListe.Add(FENROLORDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
            ParameterListe.Add(FENROLORDatenbank.Parameter("@Quartal", DbType.String, LSQLServer, Quartal));

            return ReadListe(MyStr_SQL, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Returns every row of the fiscal year, whatever its GuV value.
        /// </summary>
        public static List<FENROLORMonatsabschlussSummen> ReadListeGuV(string Buchungsjahr, SQLDatenbank LSQLServer, FENROLORMandant LMandant)
        {
            string MyStr_SQL;

            MyStr_SQL = "Select * from [FiBuMonatsabschlussSummen]  WHERE Buchungsjahr              =    @Buchungsjahr  ";

            List<DbParameter> ParameterListe = new List<DbParameter>();

            ParameterListe.Add(FENROLORDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, Buchungsjahr));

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
                    dac.ID = FENROLORDatenbank.IntMyDataReader(dr, "ID");
                    dac.Buchungsjahr = FENROLORDatenbank.StringMyDataReader(dr, "Buchungsjahr");
                    dac.Monat = FENROLORDatenbank.IntMyDataReader(dr, "Monat");
                    dac.Quartal = FENROLORDatenbank.IntMyDataReader(dr, "Quartal");
                    dac.GuV = FENROLORDatenbank.IntMyDataReader(dr, "GuV");
                    dac.Kontenart = FENROLORDatenbank.StringMyDataReader(dr, "Kontenart");
                    dac.Nummer = FENROLORDatenbank.StringMyDataReader(dr, "Nummer");
                    dac.Kurzzeichen = FENROLORDatenbank.StringMyDataReader(dr, "Kurzzeichen");
                    dac.SummeSoll = FENROLORDatenbank.DoubleMyDataReader(dr, "SummeSoll");
                    dac.SummeHaben = FENROLORDatenbank.DoubleMyDataReader(dr, "SummeHaben");
                    dac.SaldoSoll = FENROLORDatenbank.DoubleMyDataReader(dr, "SaldoSoll");
                    dac.SaldoHaben = FENROLORDatenbank.DoubleMyDataReader(dr, "SaldoHaben");
                    dac.Waehrung = FENROLORDatenbank.StringMyDataReader(dr, "Waehrung");
                    dac.Datum = FENROLORDatenbank.DatetimeMyDataReader(dr, "Datum");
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
