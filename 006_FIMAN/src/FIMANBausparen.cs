using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Windows.Forms;
using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// Home-savings or insurance contract record mapped one-to-one onto a row of the Bausparen
    /// table, with insert, update, read, delete and list operations against the user's database.
    /// </summary>
    public class FIMANBausparen
    {
        public int NR { get; set; }
        public string Versicherung_Bausparen { get; set; }
        public string Gesellschaft { get; set; }
        public string Vertragsinformationen { get; set;}
        public string Konto { get; set; }
        public string VertragsNr { get; set; }
        public double Betrag { get; set; }
        public double JA_Beitrag { get; set; }
        public int Rate_Art { get; set; }
        public DateTime Von { get; set; }
        public DateTime Bis { get; set; }
        public double Zahl { get; set; }
        public int Index1 { get; set; }
        public int Index2 { get; set; }
        public int Index3 { get; set; }
        public double Bausparsumme { get; set; }
        public double Guthaben_Zins { get; set; }
        public double Darlehens_Zins { get; set; }
        public string Waehrung { get; set; }

        /// <summary>
        /// Updates the existing row identified by NR. The field-length check runs first so
        /// truncated values are what gets written. When NR is zero or negative nothing is sent to
        /// the database and false is returned, so a record that was never read or inserted cannot
        /// be updated.
        /// </summary>
        public Boolean Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var sql = "";
            var erg = false;
            Pruefen(LSQLServer);
            // NR is only set from a read, so a positive value marks a record that already exists
            // in the table.
            if (NR > 0)
            {
                sql = "";
                sql += " Update [Bausparen] set " ;
                sql += "Versicherung_Bausparen = @Versicherung_Bausparen," ;
                sql += "Gesellschaft           = @Gesellschaft," ;
                sql += "Vertragsinformationen  = @Vertragsinformationen," ;
                sql += "Konto                  = @Konto," ;
                sql += "VertragsNr             = @VertragsNr," ;
                sql += "Betrag                 = @Betrag," ;
                sql += "Waehrung               = @Waehrung," ;
                sql += "JA_Beitrag             = @JA_Beitrag," ;
                sql += "Rate_Art               = @Rate_Art," ;
                sql += "Von                    = @Von," ;
                sql += "Bis                    = @Bis," ;
                sql += "Zahl                   = @Zahl," ;
                sql += "Index1                 = @Index1," ;
                sql += "Index2                 = @Index2," ;
                sql += "Index3                 = @Index3," ;
                sql += "Bausparsumme           = @Bausparsumme," ;
                sql += "Guthaben_Zins          = @Guthaben_Zins," ;
                sql += "Darlehens_Zins         = @Darlehens_Zins " ;
                sql += "WHERE NR               = @NR ";
                // The using block disposes the connection even when the update throws.
                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = sql;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Versicherung_Bausparen", DbType.String, LSQLServer, Versicherung_Bausparen));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gesellschaft", DbType.String, LSQLServer, Gesellschaft));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Vertragsinformationen", DbType.String, LSQLServer, Vertragsinformationen));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VertragsNr", DbType.String, LSQLServer, VertragsNr));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", DbType.Double, LSQLServer, Betrag * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@JA_Beitrag", DbType.Double, LSQLServer, JA_Beitrag * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Rate_Art", DbType.Int32, LSQLServer, Rate_Art));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Von", DbType.DateTime, LSQLServer, Von));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bis", DbType.DateTime, LSQLServer, Bis));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zahl", DbType.Double, LSQLServer, Zahl));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Index1", DbType.Int32, LSQLServer, Index1));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Index2", DbType.Int32, LSQLServer, Index2));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Index3", DbType.Int32, LSQLServer, Index3));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bausparsumme", DbType.Double, LSQLServer, Bausparsumme * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Guthaben_Zins", DbType.Double, LSQLServer, Guthaben_Zins));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Darlehens_Zins", DbType.Double, LSQLServer, Darlehens_Zins));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                    // Set only when conOpen reports it opened the connection itself, so conClose
                    // in the finally block knows whether it is responsible for closing it.
                    bool connectionIsHere = false;
                    try
                    {
                        // The timeout is applied before opening so that it already covers the
                        // execute call.
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        connectionIsHere = FIMANDatenbank.conOpen(con);
                        cmd.ExecuteNonQuery();
                        erg = true;
                    }
                    catch (Exception ex)
                    {
                        erg = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANBausparen_change", ex);
                        // The error is logged and then rethrown, so callers see the exception
                        // rather than a false return. The erg assignment just above has no effect
                        // on the result.
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(connectionIsHere, con);
                    }
                }
            }
            return erg;
        }
        /// <summary>
        /// Inserts a new row. NR is not part of the insert; the table assigns it, and this object's
        /// NR stays unchanged, so call Read or ReadListe afterwards to get the new number.
        /// </summary>
        public Boolean Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var sql = "";
            var erg = false;
            // Lengths are checked before the parameters are built, so oversized text is shortened
            // rather than rejected by the database.
            Pruefen(LSQLServer);

            sql += " INSERT INTO [Bausparen] (";
            sql += "Versicherung_Bausparen,";
            sql += "Gesellschaft,";
            sql += "Vertragsinformationen,";
            sql += "Konto,";
            sql += "VertragsNr,";
            sql += "Betrag,";
            sql += "Waehrung,";
            sql += "JA_Beitrag,";
            sql += "Rate_Art,";
            sql += "Von,";
            sql += "Bis,";
            sql += "Zahl,";
            sql += "Index1,";
            sql += "Index2,";
            sql += "Index3,";
            sql += "Bausparsumme,";
            sql += "Guthaben_Zins,";
            sql += "Darlehens_Zins)";
            sql += "Values (@Versicherung_Bausparen";
            sql += ",@Gesellschaft";
            sql += ",@Vertragsinformationen";
            sql += ",@Konto";
            sql += ",@VertragsNr";
            sql += ",@Betrag";
            sql += ",@Waehrung";
            sql += ",@JA_Beitrag";
            sql += ",@Rate_Art";
            sql += ",@Von";
            sql += ",@Bis";
            sql += ",@Zahl";
            sql += ",@Index1";
            sql += ",@Index2";
            sql += ",@Index3";
            sql += ",@Bausparsumme";
            sql += ",@Guthaben_Zins";
            sql += ",@Darlehens_Zins)";

            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = sql;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Versicherung_Bausparen", DbType.String, LSQLServer, Versicherung_Bausparen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gesellschaft", DbType.String, LSQLServer, Gesellschaft));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Vertragsinformationen", DbType.String, LSQLServer, Vertragsinformationen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VertragsNr", DbType.String, LSQLServer, VertragsNr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", DbType.Double, LSQLServer, Betrag * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@JA_Beitrag", DbType.Double, LSQLServer, JA_Beitrag * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Rate_Art", DbType.Int32, LSQLServer, Rate_Art));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Von", DbType.DateTime, LSQLServer, Von));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bis", DbType.DateTime, LSQLServer, Bis));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zahl", DbType.Double, LSQLServer, Zahl));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Index1", DbType.Int32, LSQLServer, Index1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Index2", DbType.Int32, LSQLServer, Index2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Index3", DbType.Int32, LSQLServer, Index3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bausparsumme", DbType.Double, LSQLServer, Bausparsumme * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Guthaben_Zins", DbType.Double, LSQLServer, Guthaben_Zins));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Darlehens_Zins", DbType.Double, LSQLServer, Darlehens_Zins));
                bool connectionIsHere = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    connectionIsHere = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    erg = true;
                }
                catch (Exception ex)
                {
                    erg = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANBausparen_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(connectionIsHere, con);
                }
            }
            return erg;
        }
        /// <summary>
        /// Loads the row whose NR equals SuchID into this object and returns true when one was
        /// found. When no row matches, the properties keep their previous values and false is
        /// returned.
        /// </summary>
        public Boolean Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool erg = false;
            String Str_SQL = "";
            // NR selects at most one row, so the ORDER BY has no effect on the result.
            Str_SQL = "Select * from [Bausparen] WHERE NR=@nr order by Versicherung_Bausparen ASC";
            DbCommand myDBCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);
            myDBCommand.Connection = myConnection;
            bool connectionIsHere = false;
            try
            {
                FIMANDatenbank.GetTimeout(myDBCommand, LMandant);
                myDBCommand.CommandText = Str_SQL;
                // The parameter is named @Nr while the SQL uses @nr. This relies on the provider
                // matching parameter names without regard to case.
                myDBCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                connectionIsHere = FIMANDatenbank.conOpen(myConnection);
                DbDataReader myDataReader = myDBCommand.ExecuteReader();
                // Each row overwrites the properties, so if several rows matched, the last one
                // read wins.
                while (myDataReader.Read())
                {
                    erg = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBausparen_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(connectionIsHere, myConnection);
            }
            return erg;
        }
        /// <summary>
        /// Deletes the row for the current NR inside a transaction, which is rolled back if the
        /// delete fails. A NR that matches no row still commits and returns true.
        /// </summary>
        public Boolean Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool erg = false;
            DbCommand myDBCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);
            myDBCommand.Connection = myConnection;
            myDBCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
            DbTransaction tran = null;
            bool connectionIsHere = false;
            try
            {
                FIMANDatenbank.GetTimeout(myDBCommand, LMandant);
                connectionIsHere = FIMANDatenbank.conOpen(myConnection);
                tran = myConnection.BeginTransaction();
                myDBCommand.Transaction = tran;
                myDBCommand.CommandText = "Delete from [Bausparen] WHERE NR=@NR";
                myDBCommand.ExecuteNonQuery();
                tran.Commit();
                erg = true;
            }
            catch (Exception ex)
            {
                if (tran != null)
                {
                    tran.Rollback();
                }
                erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBausparen_delete", ex);
                throw;
            }
            finally
            {
                if (tran != null)
                {
                    tran.Dispose();
                }
                FIMANDatenbank.conClose(connectionIsHere, myConnection);
            }
            return erg;
        }
        /// <summary>
        /// Copies one reader row into this object. Amounts in the currency Waehrung are divided by
        /// Helper.WaehrungsFaktor. For example, a stored Betrag of 1000 with a factor of 2 becomes
        /// 500. Rates, Zahl and the indices are taken unscaled.
        /// </summary>
        private Boolean Auslesen(DbDataReader myDataReader)
        {
            Boolean erg;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Versicherung_Bausparen = FIMANDatenbank.StringMyDataReader(myDataReader, "Versicherung_Bausparen");
                // Waehrung must be read before the amount columns, because their conversion factor
                // depends on it.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Gesellschaft = FIMANDatenbank.StringMyDataReader(myDataReader, "Gesellschaft");
                Vertragsinformationen = FIMANDatenbank.StringMyDataReader(myDataReader, "Vertragsinformationen");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                VertragsNr = FIMANDatenbank.StringMyDataReader(myDataReader, "VertragsNr");
                // Change and Add multiply Betrag, JA_Beitrag and Bausparsumme by the factor
                // when writing, so a read followed by a save stores the original value.
                Betrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag")/Helper.WaehrungsFaktor(Waehrung);
                JA_Beitrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "JA_Beitrag") / Helper.WaehrungsFaktor(Waehrung);
                Rate_Art = FIMANDatenbank.IntMyDataReader(myDataReader, "Rate_Art");
                Von = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Von");
                Bis = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Bis");
                Zahl = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Zahl");
                Index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "Index1");
                Index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "Index2");
                Index3 = FIMANDatenbank.IntMyDataReader(myDataReader, "Index3");
                Bausparsumme = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Bausparsumme") / Helper.WaehrungsFaktor(Waehrung);
                Guthaben_Zins = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Guthaben_Zins");
                Darlehens_Zins = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Darlehens_Zins");
                erg = true;
            }
            catch (Exception ex)
            {
                erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBausparen_auslesen", ex);
                throw;
            }
            return erg;
        }
        /// <summary>
        /// Trims text fields to their column limits before every write. The limit for
        /// Vertragsinformationen depends on the target database. Konto is limited to 15 characters
        /// and Waehrung to 3.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Versicherung_Bausparen = FIMANDatenbank.LaengenPrüfung(Versicherung_Bausparen, 250);
            Vertragsinformationen = FIMANDatenbank.LaengenPrüfung(Vertragsinformationen, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            Gesellschaft = FIMANDatenbank.LaengenPrüfung(Gesellschaft, 250);
            VertragsNr = FIMANDatenbank.LaengenPrüfung(VertragsNr, 250);
            Konto = FIMANDatenbank.LaengenPrüfung(Konto, 15);
            Waehrung = FIMANDatenbank.LaengenPrüfung(Waehrung, 3);
        }
        /// <summary>
        /// Returns every contract sorted by Versicherung_Bausparen. An empty table gives an empty
        /// list, not null.
        /// </summary>
        public static List<FIMANBausparen> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // This list is never used; the result comes from the private overload.
            List<FIMANBausparen> Bausparen = new List<FIMANBausparen>();
            var Str_SQL = "Select * from [Bausparen] order by Versicherung_Bausparen ASC";
            DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            return ReadListe(Str_SQL,myConnection,ParameterListe,LSQLServer, LMandant);
        }
        /// <summary>
        /// Runs the given SELECT on the given connection and builds one object per row. Parameters
        /// are copied onto a fresh command through FIMANDatenbank.Parameter, so the
        /// provider-specific type is created for LSQLServer.
        /// </summary>
        private static List<FIMANBausparen> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var list = new List<FIMANBausparen>();
            var myDbCommand = FIMANDatenbank.Command(LSQLServer);
            myDbCommand.Connection = con;
            bool connectionIsHere = false;
            try
            {
                FIMANDatenbank.GetTimeout(myDbCommand, LMandant);
                myDbCommand.CommandText = LStrSQL;
                foreach (DbParameter param in ParameterListe)
                {
                    myDbCommand.Parameters.Add(FIMANDatenbank.Parameter(param.ParameterName, param.DbType, LSQLServer, param.Value));
                }
                connectionIsHere = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = myDbCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANBausparen Bausparen = new FIMANBausparen();
                    // Auslesen rethrows on failure instead of returning false, so in practice
                    // every row read is added to the list.
                    if (Bausparen.Auslesen(myDataReader))
                    {
                        list.Add(Bausparen);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBausparen_readListe", ex);
                throw;
            }
            finally {
                FIMANDatenbank.conClose(connectionIsHere, con);
            }
            return list;
        }
    }
}
