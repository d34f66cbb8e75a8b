using FIMANHelper;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    public class FIMANVersicherung
    {
        #region Felder

        public int NR { get; set; }


        public string VERSICHERUNG { get; set; }        

        public string GESELLSCHAFT { get; set; }        

        public string Vertragsinformationen { get; set; }        

        public string VertragsNR { get; set; }        

        public double BETRAG { get; set; }        

        public double JA_BEITRAG { get; set; }        

        public int RATE_ART { get; set; }        

        public DateTime VON { get; set; }        

        public DateTime BIS { get; set; }        

        public DateTime DatumLetzterStand { get; set; }        

        public double ZAHL { get; set; }        

        public bool VersicherungAktiv { get; set; }        

        public int index1 { get; set; }        

        public int index2 { get; set; }        

        public int INDEX3 { get; set; }        

        public string SCHUTZ_ART1 { get; set; }        

        public double SCHUTZ_SUMME1 { get; set; }        

        public string SCHUTZ_ART2 { get; set; }        

        public double SCHUTZ_SUMME2 { get; set; }        

        public string SCHUTZ_ART3 { get; set; }        

        public double SCHUTZ_SUMME3 { get; set; }        

        public string SCHUTZ_ART4 { get; set; }        

        public double SCHUTZ_SUMME4 { get; set; }        

        public string SCHUTZ_ART5 { get; set; }        

        public double SCHUTZ_SUMME5 { get; set; }        

        public int Kategorie { get; set; }        

        public double GesamtVertragssummeEnde { get; set; }        

        public double MonatlicheVertragssummeEnde { get; set; }        

        public string Waehrung { get; set; }        

        public int Adresse_Schluessel { get; set; }        

        public string Konto { get; set; }       

        #endregion

        #region Routinen 

        /// <summary>
        /// Writes every property back to the row identified by NR. Returns true when the statement
        /// ran, even if no row matched, because ExecuteNonQuery's row count is not checked.
        /// Database errors are logged and rethrown.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string strSQL = "";
            bool Result = false;

            // Pruefen runs before the SQL is built, so the parameters carry the truncated values
            // and not the ones the caller set.
            Pruefen(LSQLServer);

            // With NR zero or negative the update is skipped entirely and false is returned.
            // Pruefen has already run at this point, so the string properties are trimmed even
            // when nothing is written.
            if (NR > 0)
            {
                strSQL = "";
                strSQL += " Update [Versicherung] set ";
                strSQL += "VERSICHERUNG               = @VERSICHERUNG,";
                strSQL += "GESELLSCHAFT               = @GESELLSCHAFT ,";
                strSQL += "Vertragsinformationen      = @Vertragsinformationen ,";
                strSQL += "VertragsNR                 = @VertragsNR ,";
                strSQL += "BETRAG                     = @BETRAG ,";
                strSQL += "Waehrung                   = @Waehrung ,";
                strSQL += "JA_BEITRAG                 = @JA_BEITRAG ,";
                strSQL += "RATE_ART                   = @RATE_ART ,";
                strSQL += "VON                        = @VON ,";
                strSQL += "BIS                        = @BIS ,";
                strSQL += "DatumLetzterStand          = @DatumLetzterStand ,";
                strSQL += "ZAHL                       = @ZAHL ,";
                strSQL += "VersicherungAktiv          = @VersicherungAktiv ,";
                strSQL += "index1                     = @index1 ,";
                strSQL += "index2                     = @index2 ,";
                strSQL += "INDEX3                     = @INDEX3 ,";
                strSQL += "Kategorie                  = @Kategorie ,";
                strSQL += "GesamtVertragssummeEnde    = @GesamtVertragssummeEnde,";
                strSQL += "MonatlicheVertragssummeEnde= @MonatlicheVertragssummeEnde,";
                strSQL += "SCHUTZ_ART1                = @SCHUTZ_ART1 ,";
                strSQL += "SCHUTZ_SUMME1              = @SCHUTZ_SUMME1 ,";
                strSQL += "SCHUTZ_ART2                = @SCHUTZ_ART2 ,";
                strSQL += "SCHUTZ_SUMME2              = @SCHUTZ_SUMME2 ,";
                strSQL += "SCHUTZ_ART3                = @SCHUTZ_ART3 ,";
                strSQL += "SCHUTZ_SUMME3              = @SCHUTZ_SUMME3 ,";
                strSQL += "SCHUTZ_ART4                = @SCHUTZ_ART4 ,";
                strSQL += "SCHUTZ_SUMME4              = @SCHUTZ_SUMME4,";
                strSQL += "SCHUTZ_ART5                = @SCHUTZ_ART5 ,";
                // Konto sits between SCHUTZ_ART5 and SCHUTZ_SUMME5 here and in the parameter list.
                // The last assignment carries no trailing comma, so the separator has to stay in
                // step if columns are added or reordered.
                strSQL += "Konto                      = @Konto ,";
                strSQL += "SCHUTZ_SUMME5              = @SCHUTZ_SUMME5 ";
                strSQL += "WHERE NR                   = @NR ";

                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand dbCommand = FIMANDatenbank.Command(LSQLServer);
                    dbCommand.CommandText = strSQL;
                    dbCommand.Connection = con;

                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERSICHERUNG", DbType.String, LSQLServer, VERSICHERUNG));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@GESELLSCHAFT", DbType.String, LSQLServer, GESELLSCHAFT));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Vertragsinformationen", DbType.String, LSQLServer, Vertragsinformationen));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@VertragsNR", DbType.String, LSQLServer, VertragsNR));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", DbType.Double, LSQLServer, JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", DbType.Int32, LSQLServer, RATE_ART));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@VON", DbType.DateTime, LSQLServer, VON));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@BIS", DbType.DateTime, LSQLServer, BIS));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@DatumLetzterStand", DbType.DateTime, LSQLServer, DatumLetzterStand));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZAHL", DbType.Double, LSQLServer, ZAHL * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@VersicherungAktiv", DbType.Int32, LSQLServer, Help.CInt(VersicherungAktiv)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@index1", DbType.Int32, LSQLServer, index1));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@index2", DbType.Int32, LSQLServer, index2));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@INDEX3", DbType.Int32, LSQLServer, INDEX3));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie", DbType.Int32, LSQLServer, Kategorie));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@GesamtVertragssummeEnde", DbType.Double, LSQLServer, GesamtVertragssummeEnde * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@MonatlicheVertragssummeEnde", DbType.Double, LSQLServer, MonatlicheVertragssummeEnde * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART1", DbType.String, LSQLServer, SCHUTZ_ART1));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME1", DbType.Double, LSQLServer, SCHUTZ_SUMME1 * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART2", DbType.String, LSQLServer, SCHUTZ_ART2));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME2", DbType.Double, LSQLServer, SCHUTZ_SUMME2 * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART3", DbType.String, LSQLServer, SCHUTZ_ART3));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME3", DbType.Double, LSQLServer, SCHUTZ_SUMME3 * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART4", DbType.String, LSQLServer, SCHUTZ_ART4));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME4", DbType.Double, LSQLServer, SCHUTZ_SUMME4 * Helper.WaehrungsFaktor(Waehrung)));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART5", DbType.String, LSQLServer, SCHUTZ_ART5));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME5", DbType.Double, LSQLServer, SCHUTZ_SUMME5 * Helper.WaehrungsFaktor(Waehrung)));

                    // @NR is added last, after the SET values. Providers that bind parameters by
                    // position and not by name rely on this order matching the statement text.
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                    bool DatabaseOpen = false;
                    try
                    {
                        // The timeout is applied before the connection opens, so it comes from the
                        // mandant's settings on every call.
                        FIMANDatenbank.GetTimeout(dbCommand, LMandant);
                        DatabaseOpen = FIMANDatenbank.conOpen(con);
                        dbCommand.ExecuteNonQuery();
                        Result = true;
                    }
                    catch (Exception ex)
                    {
                        Result = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANVersicherung_change", ex);
                        throw;
                    }
                    finally
                    {
                        // conClose receives the flag set by conOpen, so a connection that never
                        // opened is not closed again.
                        FIMANDatenbank.conClose(DatabaseOpen, con);
                    }
                }
            }

            return Result;
        }

        /// <summary>
        /// Inserts a new row from the current properties. NR is not part of the column list and is
        /// not read back afterwards, so this instance keeps its previous NR after a successful
        /// insert.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string strSQL = "";
            bool Result = false;
            Pruefen(LSQLServer);

            strSQL = "";
            strSQL += " INSERT INTO [Versicherung] (";
            strSQL += "VERSICHERUNG,";
            strSQL += "GESELLSCHAFT,";
            strSQL += "Vertragsinformationen,";
            strSQL += "VertragsNR,";
            strSQL += "BETRAG,";
            strSQL += "Waehrung,";
            strSQL += "JA_BEITRAG,";
            strSQL += "RATE_ART,";
            strSQL += "VON,";
            strSQL += "BIS,";
            strSQL += "DatumLetzterStand,";
            strSQL += "ZAHL,";
            strSQL += "VersicherungAktiv,";
            strSQL += "index1,";
            strSQL += "index2,";
            strSQL += "INDEX3,";
            strSQL += "Kategorie,";
            strSQL += "GesamtVertragssummeEnde,";
            strSQL += "MonatlicheVertragssummeEnde,";
            strSQL += "SCHUTZ_ART1,";
            strSQL += "SCHUTZ_SUMME1,";
            strSQL += "SCHUTZ_ART2,";
            strSQL += "SCHUTZ_SUMME2,";
            strSQL += "SCHUTZ_ART3,";
            strSQL += "SCHUTZ_SUMME3,";
            strSQL += "SCHUTZ_ART4,";
            strSQL += "SCHUTZ_SUMME4,";
            strSQL += "SCHUTZ_ART5,";
            strSQL += "Konto,";
            strSQL += "SCHUTZ_SUMME5)";
            // The VALUES list has to follow the column list above one for one, including Konto
            // before SCHUTZ_SUMME5. A shift stores values in the wrong columns without any error
            // when the types happen to convert.
            strSQL += "Values (@VERSICHERUNG";
            strSQL += ",@GESELLSCHAFT";
            strSQL += ",@Vertragsinformationen";
            strSQL += ",@VertragsNR";
            strSQL += ",@BETRAG";
            strSQL += ",@Waehrung";
            strSQL += ",@JA_BEITRAG";
            strSQL += ",@RATE_ART";
            strSQL += ",@VON";
            strSQL += ",@BIS";
            strSQL += ",@DatumLetzterStand";
            strSQL += ",@ZAHL";
            strSQL += ",@VersicherungAktiv";
            strSQL += ",@index1";
            strSQL += ",@index2";
            strSQL += ",@INDEX3";
            strSQL += ",@Kategorie";
            strSQL += ",@GesamtVertragssummeEnde";
            strSQL += ",@MonatlicheVertragssummeEnde";
            strSQL += ",@SCHUTZ_ART1";
            strSQL += ",@SCHUTZ_SUMME1";
            strSQL += ",@SCHUTZ_ART2";
            strSQL += ",@SCHUTZ_SUMME2";
            strSQL += ",@SCHUTZ_ART3";
            strSQL += ",@SCHUTZ_SUMME3";
            strSQL += ",@SCHUTZ_ART4";
            strSQL += ",@SCHUTZ_SUMME4";
            strSQL += ",@SCHUTZ_ART5";
            strSQL += ",@Konto";
            strSQL += ",@SCHUTZ_SUMME5)";

            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand dbCommand = FIMANDatenbank.Command(LSQLServer);
                dbCommand.CommandText = strSQL;
                dbCommand.Connection = con;

                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERSICHERUNG", DbType.String, LSQLServer, VERSICHERUNG));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@GESELLSCHAFT", DbType.String, LSQLServer, GESELLSCHAFT));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Vertragsinformationen", DbType.String, LSQLServer, Vertragsinformationen));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@VertragsNR", DbType.String, LSQLServer, VertragsNR));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", DbType.Double, LSQLServer, JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", DbType.Int32, LSQLServer, RATE_ART));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@VON", DbType.DateTime, LSQLServer, VON));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@BIS", DbType.DateTime, LSQLServer, BIS));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@DatumLetzterStand", DbType.DateTime, LSQLServer, DatumLetzterStand));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZAHL", DbType.Double, LSQLServer, ZAHL * Helper.WaehrungsFaktor(Waehrung)));
                // The bool is stored as an integer column. Read turns it back with
                // Convert.ToBoolean, so any nonzero value comes back as true.
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@VersicherungAktiv", DbType.Int32, LSQLServer, Help.CInt(VersicherungAktiv)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@index1", DbType.Int32, LSQLServer, index1));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@index2", DbType.Int32, LSQLServer, index2));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@INDEX3", DbType.Int32, LSQLServer, INDEX3));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie", DbType.Int32, LSQLServer, Kategorie));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@GesamtVertragssummeEnde", DbType.Double, LSQLServer, GesamtVertragssummeEnde * Helper.WaehrungsFaktor(Waehrung)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@MonatlicheVertragssummeEnde", DbType.Double, LSQLServer, MonatlicheVertragssummeEnde * Helper.WaehrungsFaktor(Waehrung)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART1", DbType.String, LSQLServer, SCHUTZ_ART1));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME1", DbType.Double, LSQLServer, SCHUTZ_SUMME1 * Helper.WaehrungsFaktor(Waehrung)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART2", DbType.String, LSQLServer, SCHUTZ_ART2));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME2", DbType.Double, LSQLServer, SCHUTZ_SUMME2 * Helper.WaehrungsFaktor(Waehrung)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART3", DbType.String, LSQLServer, SCHUTZ_ART3));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME3", DbType.Double, LSQLServer, SCHUTZ_SUMME3 * Helper.WaehrungsFaktor(Waehrung)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART4", DbType.String, LSQLServer, SCHUTZ_ART4));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME4", DbType.Double, LSQLServer, SCHUTZ_SUMME4 * Helper.WaehrungsFaktor(Waehrung)));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_ART5", DbType.String, LSQLServer, SCHUTZ_ART5));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@SCHUTZ_SUMME5", DbType.Double, LSQLServer, SCHUTZ_SUMME5 * Helper.WaehrungsFaktor(Waehrung)));

                bool DatabaseOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(dbCommand, LMandant);
                    DatabaseOpen = FIMANDatenbank.conOpen(con);
                    dbCommand.ExecuteNonQuery();
                    Result = true;
                }
                catch (Exception ex)
                {
                    Result = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANVersicherung_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(DatabaseOpen, con);
                }
            }

            return Result;
        }

        /// <summary>
        /// Loads the record whose NR equals SuchID into this instance. It returns false when no row
        /// is found and throws on a database error. The reader is not disposed here, so it stays
        /// open until conClose runs.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Result = false;
            string strSQL = "";

            // The ORDER BY has no effect when NR matches a single row. The parameter is added as
            // @Nr while the text uses @nr, so the provider must match parameter names without
            // regard to case.
            strSQL = "Select * from [Versicherung] WHERE NR=@nr order by VERSICHERUNG ASC";

            DbCommand dbCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            dbCommand.Connection = con;
            bool DatabaseOpen = false;
            try
            {
                dbCommand.CommandText = strSQL;
                FIMANDatenbank.GetTimeout(dbCommand, LMandant);
                dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                DatabaseOpen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = dbCommand.ExecuteReader();
                // The query filters on NR, so at most one row is expected. If several rows ever
                // match, the last one read wins. If none match, Result stays false and the
                // properties keep their earlier values.
                while (myDataReader.Read())
                {
                    Result = auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                Result = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVersicherung_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(DatabaseOpen, con);
            }

            return Result;
        }

        /// <summary>
        /// Deletes the row with this instance's NR inside a transaction. Success does not mean a
        /// row existed, because the affected count is not checked. There is no finally block, so
        /// the connection is closed after the commit and again in the catch block on failure.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Result = false;

            DbCommand dbCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            dbCommand.Connection = con;
            dbCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
            DbTransaction tran = null;
            bool DatabaseOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbCommand, LMandant);
                DatabaseOpen = FIMANDatenbank.conOpen(con);
                // The transaction is started only after the connection opens. If opening fails,
                // tran is still null and the catch block skips the rollback.
                tran = con.BeginTransaction();
                dbCommand.Transaction = tran;
                dbCommand.CommandText = "Delete from [Versicherung] WHERE NR= @NR";
                dbCommand.ExecuteNonQuery();
                tran.Commit();
                // The connection is closed after the commit, so a failure while closing still
                // reaches the catch block, where Rollback is then called on a transaction that was
                // already committed.
                FIMANDatenbank.conClose(DatabaseOpen, con);
                Result = true;
            }
            catch (Exception ex)
            {
                if (tran != null)
                {
                    tran.Rollback();
                }
                FIMANDatenbank.conClose(DatabaseOpen, con);
                Result = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVersicherung_delete", ex);
                throw;
            }
            return Result;
        }

        /// <summary>
        /// Fills this object from the current row of an open reader and returns true when every
        /// column was read. On any exception the error is logged and rethrown, so a false result
        /// never reaches a caller. The reader must already be positioned on a row.
        /// </summary>
        public bool auslesen(DbDataReader myDataReader)
        {
            bool result = false;
            try
            {
                // Each column is read by name, so the order of these assignments does not have to
                // match the SELECT column order. Only the Waehrung line has to come first among
                // the amounts.
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");

                VERSICHERUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "VERSICHERUNG");
                GESELLSCHAFT = FIMANDatenbank.StringMyDataReader(myDataReader, "GESELLSCHAFT");
                // Waehrung must be read before any amount, because every later division looks up
                // the factor from this value. Moving this line below the amounts would divide them
                // by the factor for the previous record's currency, or for an unset one.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Vertragsinformationen = FIMANDatenbank.StringMyDataReader(myDataReader, "Vertragsinformationen");
                VertragsNR = FIMANDatenbank.StringMyDataReader(myDataReader, "VertragsNR");
                // Amounts are divided by the currency factor on every read, and Add and Change
                // multiply them by it again. With a factor of 2, a stored 100 reads as 50 and is
                // written back as 100.
                BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG") / Helper.WaehrungsFaktor(Waehrung);
                JA_BEITRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "JA_BEITRAG") / Helper.WaehrungsFaktor(Waehrung);
                RATE_ART = FIMANDatenbank.IntMyDataReader(myDataReader, "RATE_ART");
                VON = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "VON");
                BIS = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "BIS");
                DatumLetzterStand = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumLetzterStand");
                ZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZAHL") / Helper.WaehrungsFaktor(Waehrung);
                // Convert.ToBoolean on an int gives true for any value other than zero, so a
                // stored 2 or -1 also reads as active. Only 0 reads as inactive.
                VersicherungAktiv = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "VersicherungAktiv"));
                index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "index1");
                index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "index2");
                INDEX3 = FIMANDatenbank.IntMyDataReader(myDataReader, "INDEX3");
                Kategorie = FIMANDatenbank.IntMyDataReader(myDataReader, "Kategorie");
                GesamtVertragssummeEnde = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GesamtVertragssummeEnde") / Helper.WaehrungsFaktor(Waehrung);
                MonatlicheVertragssummeEnde = FIMANDatenbank.DoubleMyDataReader(myDataReader, "MonatlicheVertragssummeEnde") / Helper.WaehrungsFaktor(Waehrung);
                SCHUTZ_ART1 = FIMANDatenbank.StringMyDataReader(myDataReader, "SCHUTZ_ART1");
                SCHUTZ_SUMME1 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SCHUTZ_SUMME1") / Helper.WaehrungsFaktor(Waehrung);
                SCHUTZ_ART2 = FIMANDatenbank.StringMyDataReader(myDataReader, "SCHUTZ_ART2");
                SCHUTZ_SUMME2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SCHUTZ_SUMME2") / Helper.WaehrungsFaktor(Waehrung);
                SCHUTZ_ART3 = FIMANDatenbank.StringMyDataReader(myDataReader, "SCHUTZ_ART3");
                SCHUTZ_SUMME3 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SCHUTZ_SUMME3") / Helper.WaehrungsFaktor(Waehrung);
                SCHUTZ_ART4 = FIMANDatenbank.StringMyDataReader(myDataReader, "SCHUTZ_ART4");
                SCHUTZ_SUMME4 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SCHUTZ_SUMME4") / Helper.WaehrungsFaktor(Waehrung);
                SCHUTZ_ART5 = FIMANDatenbank.StringMyDataReader(myDataReader, "SCHUTZ_ART5");
                SCHUTZ_SUMME5 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SCHUTZ_SUMME5") / Helper.WaehrungsFaktor(Waehrung);
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");

                result = true;
            }
            catch (Exception ex)
            {
                result = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVersicherung_auslesen", ex);
                throw;
            }
            return result;
        }

        /// <summary>
        /// Cuts the free-text fields to the column sizes before they are written. Most fields allow
        /// 250 characters and Konto allows 15. The limit for Vertragsinformationen depends on the
        /// database kind, so local and server stores can accept different lengths.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            VERSICHERUNG = FIMANDatenbank.LaengenPrüfung(VERSICHERUNG, 250);
            Vertragsinformationen = FIMANDatenbank.LaengenPrüfung(Vertragsinformationen, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));

            GESELLSCHAFT = FIMANDatenbank.LaengenPrüfung(GESELLSCHAFT, 250);
            VertragsNR = FIMANDatenbank.LaengenPrüfung(VertragsNR, 250);
            SCHUTZ_ART1 = FIMANDatenbank.LaengenPrüfung(SCHUTZ_ART1, 250);
            SCHUTZ_ART2 = FIMANDatenbank.LaengenPrüfung(SCHUTZ_ART2, 250);
            SCHUTZ_ART3 = FIMANDatenbank.LaengenPrüfung(SCHUTZ_ART3, 250);
            SCHUTZ_ART4 = FIMANDatenbank.LaengenPrüfung(SCHUTZ_ART4, 250);
            SCHUTZ_ART5 = FIMANDatenbank.LaengenPrüfung(SCHUTZ_ART5, 250);
            Konto = FIMANDatenbank.LaengenPrüfung(Konto, 15);
            // The currency code goes through its own check rather than a fixed length, and the
            // result is what the read side later uses to look up the conversion factor.
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }

        #endregion

        #region Statische Routinen

        /// <summary>
        /// Returns all records sorted by VERSICHERUNG. An empty table gives an empty list, not
        /// null. The connection is created here and handed to the overload, which closes it.
        /// </summary>
        public static List<FIMANVersicherung> readListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string strSQL = "Select * from [Versicherung] order by Versicherung ASC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> Parameterliste = new List<DbParameter>();
            return readListe(strSQL, con, Parameterliste, LSQLServer, LMandant);
        }

        private static List<FIMANVersicherung> readListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANVersicherung> VCreditReportListe = new List<FIMANVersicherung>();
            DbCommand dbCommand = FIMANDatenbank.Command(LSQLServer);
            dbCommand.Connection = con;
            bool DatabaseOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbCommand, LMandant);
                dbCommand.CommandText = LStrSQL;
                foreach (DbParameter p in ParameterListe)
                {
                    // Each parameter is rebuilt through FIMANDatenbank.Parameter for the current
                    // database kind, so callers can pass provider-neutral DbParameter objects.
                    // Only the name, type and value are carried over.
                    dbCommand.Parameters.Add(FIMANDatenbank.Parameter(p.ParameterName, p.DbType, LSQLServer, p.Value));
                }
                DatabaseOpen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = dbCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANVersicherung FFirma = new FIMANVersicherung();
                    // auslesen either returns true or throws, so in practice every row is added.
                    // Any failing row aborts the whole list with an exception rather than being
                    // skipped.
                    if (FFirma.auslesen(myDataReader))
                    {
                        VCreditReportListe.Add(FFirma);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVersicherung_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(DatabaseOpen, con);
            }
            return VCreditReportListe;
        }

        #endregion
    }
}
