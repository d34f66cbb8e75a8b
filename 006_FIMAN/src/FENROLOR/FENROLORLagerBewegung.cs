/*
 * Maps rows of the LagerBewegungen table, each a stock movement tied to a stock entry through
 * NR_Bestand, to objects of this class, and writes them back. It can insert, update, read one row,
 * read all rows of a stock entry, and delete by NR or NR_Bestand. Every method gets its command
 * and connection from FIMANDatenbank, applies the client's timeout, opens with conOpen and closes
 * with conClose. Writes multiply the price by Helper.WaehrungsFaktor(Waehrung) and reads divide by
 * it. Errors are rethrown after logging through FIMANLogging; delete rethrows without logging.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Data.Common;

namespace FENROLOR
{
    /// <summary>
    /// One movement; the properties mirror the table's columns, and the read methods fill them from
    /// a row.
    /// </summary>
    public class FENROLORLagerBewegung
    {
        /// <summary>
        /// Set only by the read methods; Add does not supply NR in its INSERT and does not read it
        /// back, so after Add this keeps its previous value.
        /// </summary>
        public int NR { get; set; }
        /// <summary>
        /// Key of the owning stock entry; readListe and deleteNrBestand select rows by this column.
        /// </summary>
        public int NR_Bestand { get; set; }
        /// <summary>
        /// Passed through FIMANDatenbank.LaengenPrüfung with a limit of 250 by Pruefen before every
        /// insert or update.
        /// </summary>
        public String Anmerkungen { get; set; }

        public double BewegungMenge { get; set; }

        /// <summary>
        /// Price as the program uses it; the column holds this times the currency factor. If the
        /// factor for Waehrung were 2, a price of 5 is written as 10 and read back as 10 / 2 = 5.
        /// </summary>
        public double BewegungPreis { get; set; }

        public DateTime BewegungDatum { get; set; }
        /// <summary>
        /// Used only as the database argument of log entries in Change, Add, read and the instance
        /// auslesen methods; the SQL itself always runs against the LSQLServer argument.
        /// </summary>
        public SQLDatenbank SQLServer { get; set; }
        /// <summary>
        /// Selects the currency factor for the price, so it must be set before Change or Add and is
        /// read before the price when loading.
        /// </summary>
        public String Waehrung { get; set; }

        // Daten schreiben 
        /// <summary>
        /// Schreibt den Datensatz in die Datenbank.
        /// </summary>
        public bool Change(int nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String Str_SQL = "";
            Boolean Rueckmeldung = false;
            // Limits Anmerkungen before its value is bound as a parameter.
            Pruefen(LSQLServer);

            // A number of zero or less skips the update entirely and returns false; the row to
            // overwrite comes from the nr argument, not from the NR property.
            if (nr > 0)
            {
                Str_SQL = "";
                Str_SQL += " Update LagerBewegungen set ";
                Str_SQL += "NR_Bestand         =@NR_Bestand ,";
                Str_SQL += "Anmerkungen        =@Anmerkungen ,";
                Str_SQL += "BewegungMenge      =@BewegungMenge ,";
                Str_SQL += "BewegungPreis      =@BewegungPreis ,";
                Str_SQL += "Waehrung           =@Waehrung ,";
                Str_SQL += "BewegungDatum      =@BewegungDatum ";
                Str_SQL += "WHERE NR           =@NR ";

                // The using block disposes the connection after conClose has run in the finally
                // block.
                using (DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = Str_SQL;
                    cmd.Connection = conn;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_Bestand", DbType.Int32, LSQLServer, NR_Bestand));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Anmerkungen", DbType.String, LSQLServer, Anmerkungen));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@BewegungMenge", DbType.Double, LSQLServer, BewegungMenge));
                    // The price is multiplied by the currency factor that the read methods divide
                    // out, so a movement read and then saved again keeps its price.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@BewegungPreis", DbType.Double, LSQLServer, BewegungPreis * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@BewegungDatum", DbType.DateTime, LSQLServer, BewegungDatum));
                    // Binds the WHERE key from the argument, so the same object can overwrite any
                    // row.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, nr));

                    // Carries conOpen's result to conClose; it stays false if GetTimeout or
                    // conOpen throws first.
                    bool conVar = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        conVar = FIMANDatenbank.conOpen(conn);
                        cmd.ExecuteNonQuery();
                        // Set as soon as ExecuteNonQuery returns, without looking at the affected
                        // row count, so updating a number that matches no row still yields true.
                        Rueckmeldung = true;
                    }
                    catch (Exception ex)
                    {
                        Rueckmeldung = false;
                        FIMANLogging.Add("FENROLORLagerBewegung:change", ex.Message, Konstanten.FassadeVersion(), SQLServer, LMandant);
                        // Rethrows the original exception after logging, so the false set above
                        // never reaches the caller.
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(conVar, conn);
                    }
                }

            }
            return Rueckmeldung;
        }

        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Anmerkungen = FIMANDatenbank.LaengenPrüfung(Anmerkungen, 250);
        }
        #region New
        /// <summary>
        /// Erstellt eine neuer Eintrag in LagerBewegungen inklusive der aller benötigter Felder
        /// </summary>
        /// <param name="LMandant"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String Str_SQL = "";
            Boolean Rueckmeldung = false;
            // Limits Anmerkungen before it is bound, the same as in Change.
            Pruefen(LSQLServer);
            Str_SQL = "";
            Str_SQL += " INSERT INTO LagerBewegungen (";
            Str_SQL += "NR_Bestand ,";
            Str_SQL += "Anmerkungen ,";
            Str_SQL += "BewegungMenge ,";
            Str_SQL += "BewegungPreis ,";
            Str_SQL += "Waehrung ,";
            Str_SQL += "BewegungDatum)";
            // The value placeholders follow the column list one to one; reordering one list
            // without the other would put values into the wrong columns.
            Str_SQL += "Values (@NR_Bestand";
            Str_SQL += ",@Anmerkungen";
            Str_SQL += ",@BewegungMenge";
            Str_SQL += ",@BewegungPreis";
            Str_SQL += ",@Waehrung";
            Str_SQL += ",@BewegungDatum)";
            using (DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = Str_SQL;
                cmd.Connection = conn;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_Bestand", DbType.Int32, LSQLServer, NR_Bestand));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Anmerkungen", DbType.String, LSQLServer, Anmerkungen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BewegungMenge", DbType.Double, LSQLServer, BewegungMenge));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BewegungPreis", DbType.Double, LSQLServer, BewegungPreis * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BewegungDatum", DbType.DateTime, LSQLServer, BewegungDatum));

                bool conVar = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    conVar = FIMANDatenbank.conOpen(conn);
                    cmd.ExecuteNonQuery();
                    // True once the INSERT has run without an exception.
                    Rueckmeldung = true;
                }
                catch (Exception ex)
                {
                    Rueckmeldung = false;
                    FIMANLogging.Add("FENROLORLagerBewegung:add", ex.Message, Konstanten.FassadeVersion(), SQLServer, LMandant);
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
        // Datenbankdatensatz auslesen
        /// <summary>
        /// Daten aus der Datenbank auslesen nach nr Bereich
        /// </summary>
        /// <param name="nr"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool read(int nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean Rueckmeldung = false;
            String Str_SQL = "";

            // If several rows matched, the loop in auslesen would keep the last one read, which
            // under NR DESC is the lowest NR.
            Str_SQL = "Select * from [LagerBewegungen] WHERE NR=@NR                order by NR DESC";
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
                // Starts from false, so when no row matches the method returns false and leaves
                // every property unchanged.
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
                // Runs the query; each row read overwrites all properties of this object.
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    NR_Bestand = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_Bestand");
                    // Read before the price so the factor used on the following lines belongs to
                    // this row's currency.
                    Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                    Anmerkungen = FIMANDatenbank.StringMyDataReader(myDataReader, "Anmerkungen");
                    BewegungDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "BewegungDatum");
                    BewegungMenge = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BewegungMenge");
                    BewegungPreis = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BewegungPreis");
                    // Divides out the factor applied by Change and Add.
                    BewegungPreis /= Helper.WaehrungsFaktor(Waehrung);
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
        /// reads the data from the current row of the reader. 
        /// </summary>
        /// <param name="booRueckmeldung"></param>
        /// <param name="cmd"></param>
        /// <param name="myDataReader"></param>
        /// <returns></returns>
        public bool auslesen(Boolean booRueckmeldung, DbCommand cmd, DbDataReader myDataReader, FIMANMandant LMandant)
        {
            // Reads only the reader's current row, so the caller must already have called Read and
            // got true; the static list reader creates one object per row and calls this.
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                // Waehrung is assigned before the price line, which needs it for the factor.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                NR_Bestand = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_Bestand");
                Anmerkungen = FIMANDatenbank.StringMyDataReader(myDataReader, "Anmerkungen");
                BewegungDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "BewegungDatum");
                BewegungMenge = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BewegungMenge");
                // Same division as the single-row reader, so both paths give the same in-memory
                // price.
                BewegungPreis = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BewegungPreis") / Helper.WaehrungsFaktor(Waehrung);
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
        /// Runs one DELETE statement with the given parameters in its own transaction. The
        /// parameters are copied onto a new command through FIMANDatenbank.Parameter.
        /// </summary>
        private static bool delete(String LStr_SQL, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Shared by deleteNr and deleteNrBestand; the statement and parameters come entirely
            // from the caller.
            Boolean rueckmeldung = false;
            DbTransaction tran = null;
            bool conVar = false;
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = conn;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                conVar = FIMANDatenbank.conOpen(conn);
                // The transaction is started on the opened connection and attached to the command
                // before it executes.
                tran = conn.BeginTransaction();
                cmd.Transaction = tran;
                foreach (DbParameter DbP in ParameterListe)
                {
                    // Copies name, type and value into a new parameter for this command; the list
                    // only carries these three values.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(DbP.ParameterName, DbP.DbType, LSQLServer, DbP.Value));
                }
                cmd.CommandText = LStr_SQL;
                cmd.ExecuteNonQuery();
                // Commits before the connection is closed, so the delete becomes permanent only
                // after the statement succeeded.
                tran.Commit();
                FIMANDatenbank.conClose(conVar, conn);
                rueckmeldung = true;
            }
            catch (Exception)
            {
                // If the connection or BeginTransaction fails, tran is still null and there is
                // nothing to roll back.
                tran?.Rollback();
                // Set before the rethrow, so a failed delete reaches the caller only as an
                // exception.
                rueckmeldung = false;
                throw;
            }
            return rueckmeldung;
        }
        public bool deleteNr(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant) 
        {
            List<DbParameter> ParameterListe = new List<DbParameter>();
            // Binds the movement number for the single-row delete.
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, LInt_Nr));
            return delete("Delete from [LagerBewegungen] WHERE NR= @Nr", ParameterListe,LSQLServer,LMandant);
        }
        /// <summary>
        /// Static, so it needs no loaded object; it removes every movement of one stock entry in a
        /// single statement and transaction.
        /// </summary>
        public static bool deleteNrBestand(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_Bestand", DbType.Int32, LSQLServer, LInt_Nr));
            return delete("Delete from [LagerBewegungen] WHERE NR_Bestand= @NR_Bestand", ParameterListe,LSQLServer,LMandant);
        }

        /// <summary>
        /// Reads all movements of the given stock entry.
        /// </summary>
        public static List<FENROLORLagerBewegung> readListe(SQLDatenbank LSQLServer, int LInt_Nr, FIMANMandant LMandant)
        {
            // Returned empty when the stock entry has no movements.
            List<FENROLORLagerBewegung> Lager = new List<FENROLORLagerBewegung>();
            String Str_SQL = "";

            Str_SQL = "Select * from [LagerBewegungen] where NR_Bestand = @NR_Bestand order by NR DESC";
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            // Binding the parameter before the CommandText is set is fine, since both are only
            // used at execution.
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_Bestand", DbType.Int32, LSQLServer, LInt_Nr));
            myCommand.Connection = conn;
            bool conVar = false;
            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = Str_SQL;
                conVar = FIMANDatenbank.conOpen(conn);

                // The static overload builds a new object for each row, newest NR first because of
                // the ORDER BY.
                Lager = auslesen(myCommand, LMandant);
            }
            catch (Exception ex)
            {
                // Logged with the LSQLServer argument, since this static method has no instance
                // and no SQLServer property.
                FIMANLogging.Add("FENROLORLagerBestand:Liste", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conVar, conn);
            }

            return Lager;
        }
        /// <summary>
        /// reads all rows of the command into a list. 
        /// </summary>
        /// <param name="cmd"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        private static List<FENROLORLagerBewegung> auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            // Filled in reader order, so the list keeps the query's NR DESC order.
            List<FENROLORLagerBewegung> Lagers = new List<FENROLORLagerBewegung>();
            try
            {

                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FENROLORLagerBewegung Lager = new FENROLORLagerBewegung();
                    // Each new object reads the current row through the public overload, which
                    // also divides the price by its currency factor.
                    if (Lager.auslesen(false, cmd, myDataReader, LMandant))
                    {
                        // Rows whose NR is not above zero after reading are left out of the list.
                        if (Lager.NR > 0)
                        {
                            Lagers.Add(Lager);
                        }
                    }
                }

            }
            catch (Exception)
            {
                // Rethrows unchanged without logging; readListe logs the failure before passing it
                // on.
                throw;
            }

            return Lagers;
        }
    }
}
