using System;
using System.Data;
using System.Data.Common;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// One row of the Sparvertrag table. NR is the key the database assigns. The two amounts are
    /// held divided by the currency factor of Waehrung, as Auslesen loads them.
    /// </summary>
    public class FIMANSparVertrag
    {
        public Int32 NR { get; set; }
        public string VERSICHERUNG_SPARVERTRAG { get; set; }
        public string GESELLSCHAFT { get; set; }
        public string VertragsNR { get; set; }
        public double BETRAG { get; set; }
        public double JA_BEITRAG { get; set; }
        public Int32 RATE_ART { get; set; }
        public DateTime VON { get; set; }
        public DateTime BIS { get; set; }
        public double ZAHL { get; set; }
        public Int32 index1 { get; set; }
        public Int32 index2 { get; set; }
        public Int32 INDEX3 { get; set; }
        public string ZINSSTAFFELUNG { get; set; }
        public string Waehrung { get; set; }
        public string Konto { get; set; }

        /// <summary>
        /// Writes every column of the row whose key is NR. With NR of zero or less, nothing is sent
        /// to the database and the result is false. Pruefen runs first in either case, so the
        /// strings on this object may already be shortened when the method returns.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string mySql;
            bool myResult;

            myResult = false;
            // Shortening has to happen before the parameters are built, or an overlong text would
            // reach the column and the statement would fail.
            Pruefen(LSQLServer);

            // A record that has not been stored or read yet has no key. Updating with it would
            // match no row.
            if (NR > 0)
            {
                mySql = "";
                mySql = mySql + " Update [Sparvertrag] set ";
                mySql = mySql + "VERSICHERUNG_SPARVERTRAG  = @VERSICHERUNG_SPARVERTRAG,";
                mySql = mySql + "GESELLSCHAFT              = @GESELLSCHAFT ,";
                mySql = mySql + "VertragsNR                = @VertragsNR ,";
                mySql = mySql + "BETRAG                    = @BETRAG ,";
                mySql = mySql + "Waehrung                  = @Waehrung ,";
                mySql = mySql + "Konto                     = @Konto ,";
                mySql = mySql + "JA_BEITRAG                = @JA_BEITRAG ,";
                mySql = mySql + "RATE_ART                  = @RATE_ART ,";
                mySql = mySql + "VON                       = @VON ,";
                mySql = mySql + "BIS                       = @BIS ,";
                mySql = mySql + "ZAHL                      = @ZAHL ,";
                mySql = mySql + "index1                    = @index1 ,";
                mySql = mySql + "index2                    = @index2 ,";
                mySql = mySql + "INDEX3                    = @INDEX3 ,";
                mySql = mySql + "ZINSSTAFFELUNG            = @ZINSSTAFFELUNG ";
                // The SQL ends at this WHERE clause. Any new column needs a trailing comma on the
                // line before it.
                mySql = mySql + "WHERE NR                  = @NR ";

                using (DbConnection cnn = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand mySqlCommand = FIMANDatenbank.Command(LSQLServer);
                    mySqlCommand.CommandText = mySql;
                    mySqlCommand.Connection = cnn;
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERSICHERUNG_SPARVERTRAG", DbType.String, LSQLServer, VERSICHERUNG_SPARVERTRAG));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@GESELLSCHAFT", DbType.String, LSQLServer, GESELLSCHAFT));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@VertragsNR", DbType.String, LSQLServer, VertragsNR));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", DbType.Double, LSQLServer, JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", DbType.Int32, LSQLServer, RATE_ART));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@VON", DbType.DateTime, LSQLServer, VON));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@BIS", DbType.DateTime, LSQLServer, BIS));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZAHL", DbType.Double, LSQLServer, ZAHL));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@index1", DbType.Int32, LSQLServer, index1));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@index2", DbType.Int32, LSQLServer, index2));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@INDEX3", DbType.Int32, LSQLServer, INDEX3));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZINSSTAFFELUNG", DbType.String, LSQLServer, ZINSSTAFFELUNG));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                    bool OpenConnection = false;
                    try
                    {
                        // The timeout is set from the client settings before the connection opens,
                        // so it also covers the execution below.
                        FIMANDatenbank.GetTimeout(mySqlCommand, LMandant);
                        OpenConnection = FIMANDatenbank.conOpen(cnn);
                        mySqlCommand.ExecuteNonQuery();
                        myResult = true;

                    }
                    catch (Exception ex)
                    {
                        myResult = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANSparVertrag_change", ex);
                        // The error is logged here and then rethrown. Callers only see false when
                        // NR was not positive, never after a database failure.
                        throw;
                    }
                    finally
                    {
                        // conClose receives the flag returned by conOpen. This way it is left to
                        // conOpen and conClose whether this call has to close the connection.
                        FIMANDatenbank.conClose(OpenConnection, cnn);
                    }
                }
            }
            return myResult;
        }

        /// <summary>
        /// Inserts a new row from this object. NR is not part of the column list, so the database
        /// assigns the key, and this object's NR is not updated afterwards.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string mySql;
            bool myResult;

            myResult = false;
            // The same limits as in Change apply: long texts are shortened on this object before
            // the insert.
            Pruefen(LSQLServer);
            mySql = "";
            mySql = mySql + " INSERT INTO [Sparvertrag] (";
            mySql = mySql + "VERSICHERUNG_SPARVERTRAG,";
            mySql = mySql + "GESELLSCHAFT,";
            mySql = mySql + "VertragsNR,";
            mySql = mySql + "BETRAG,";
            mySql = mySql + "Waehrung,";
            mySql = mySql + "Konto,";
            mySql = mySql + "JA_BEITRAG,";
            mySql = mySql + "RATE_ART,";
            mySql = mySql + "VON,";
            mySql = mySql + "BIS,";
            mySql = mySql + "ZAHL,";
            mySql = mySql + "index1,";
            mySql = mySql + "index2,";
            mySql = mySql + "INDEX3,";
            mySql = mySql + "ZINSSTAFFELUNG)";
            mySql = mySql + "Values (@VERSICHERUNG_SPARVERTRAG";
            mySql = mySql + ",@GESELLSCHAFT";
            mySql = mySql + ",@VertragsNR";
            mySql = mySql + ",@BETRAG";
            mySql = mySql + ",@Waehrung";
            mySql = mySql + ",@Konto";
            mySql = mySql + ",@JA_BEITRAG";
            mySql = mySql + ",@RATE_ART";
            mySql = mySql + ",@VON";
            mySql = mySql + ",@BIS";
            mySql = mySql + ",@ZAHL";
            mySql = mySql + ",@index1";
            mySql = mySql + ",@index2";
            mySql = mySql + ",@INDEX3";
            // The order of the values must match the column list above. The parameters themselves
            // are bound by name.
            mySql = mySql + ",@ZINSSTAFFELUNG)";

            using (DbConnection cnn = FIMANDatenbank.GetConnection(LSQLServer))
            {
                bool OpenConnection = false;
                try
                {
                    DbCommand mySqlCommand = FIMANDatenbank.Command(LSQLServer);
                    mySqlCommand.CommandText = mySql;
                    mySqlCommand.Connection = cnn;
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERSICHERUNG_SPARVERTRAG", DbType.String, LSQLServer, VERSICHERUNG_SPARVERTRAG));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@GESELLSCHAFT", DbType.String, LSQLServer, GESELLSCHAFT));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@VertragsNR", DbType.String, LSQLServer, VertragsNR));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, Konto));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", DbType.Double, LSQLServer, JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", DbType.Int32, LSQLServer, RATE_ART));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@VON", DbType.DateTime, LSQLServer, VON));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@BIS", DbType.DateTime, LSQLServer, BIS));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZAHL", DbType.Double, LSQLServer, ZAHL));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@index1", DbType.Int32, LSQLServer, index1));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@index2", DbType.Int32, LSQLServer, index2));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@INDEX3", DbType.Int32, LSQLServer, INDEX3));
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZINSSTAFFELUNG", DbType.String, LSQLServer, ZINSSTAFFELUNG));
                    FIMANDatenbank.GetTimeout(mySqlCommand, LMandant);
                    OpenConnection = FIMANDatenbank.conOpen(cnn);
                    mySqlCommand.ExecuteNonQuery();
                    myResult = true;

                }
                catch (Exception ex)
                {
                    myResult = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANSparVertrag_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(OpenConnection, cnn);
                }
            }
            return myResult;
        }

        /// <summary>
        /// Loads the row with key SuchID into this object. The result is true only if a row was
        /// found. If nothing matches, the properties keep their previous values.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool myResult;
            string mySql;

            myResult = false;
            // NR selects at most one row, so the ORDER BY has no effect on the result.
            mySql = "Select * from [Sparvertrag] WHERE NR=@nr order by VERSICHERUNG_SPARVERTRAG ASC";

            DbConnection cnn = FIMANDatenbank.GetConnection(LSQLServer);
            bool OpenConnection = false;
            try
            {
                DbCommand mySqlCommand = FIMANDatenbank.Command(LSQLServer);
                mySqlCommand.Connection = cnn;
                FIMANDatenbank.GetTimeout(mySqlCommand, LMandant);
                mySqlCommand.CommandText = mySql;
                mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                OpenConnection = FIMANDatenbank.conOpen(cnn);

                DbDataReader myDataReader = mySqlCommand.ExecuteReader();
                // Each row read overwrites the properties, so with several rows the last one would
                // win.
                while (myDataReader.Read())
                {
                    myResult = Auslesen(myDataReader);
                }

            }
            catch (Exception ex)
            {
                myResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSparVertrag_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(OpenConnection, cnn);
            }
            return myResult;
        }

        /// <summary>
        /// Removes the row whose key is NR inside a transaction. A missing row is not an error: the
        /// delete simply affects nothing and the result is still true.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool myResult;

            myResult = false;
            DbConnection cnn = FIMANDatenbank.GetConnection(LSQLServer);
            DbTransaction Sqltransaktion = null;
            bool OpenConnection = false;
            try
            {
                DbCommand mySqlCommand = FIMANDatenbank.Command(LSQLServer);
                mySqlCommand.Connection = cnn;
                mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                FIMANDatenbank.GetTimeout(mySqlCommand, LMandant);
                OpenConnection = FIMANDatenbank.conOpen(cnn);
                // The transaction is only begun once the connection is open. Until then
                // Sqltransaktion stays null, and the rollback below is skipped.
                Sqltransaktion = cnn.BeginTransaction();
                mySqlCommand.Transaction = Sqltransaktion;
                mySqlCommand.CommandText = "Delete from [Sparvertrag] WHERE NR= @NR";
                mySqlCommand.ExecuteNonQuery();
                Sqltransaktion.Commit();
                myResult = true;
            }

            catch (Exception ex)
            {
                // A failure before BeginTransaction leaves nothing to roll back.
                if (Sqltransaktion != null)
                    Sqltransaktion.Rollback();
                myResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSparVertrag_delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(OpenConnection, cnn);
                cnn.Dispose();
            }
            return myResult;
        }

        /// <summary>
        /// Copies the current reader row into the properties. Every column named here must be in
        /// the result set, since both Read and ReadListe select with *.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool myResult;

            myResult = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                VERSICHERUNG_SPARVERTRAG = FIMANDatenbank.StringMyDataReader(myDataReader, "VERSICHERUNG_SPARVERTRAG");
                // Waehrung has to be read before the amounts, because their divisor depends on it.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                GESELLSCHAFT = FIMANDatenbank.StringMyDataReader(myDataReader, "GESELLSCHAFT");
                VertragsNR = FIMANDatenbank.StringMyDataReader(myDataReader, "VertragsNR");
                // The stored amount is divided by the factor for the row's currency. For example,
                // with a factor of 100 a stored 5000 becomes 50. ZAHL is read without this
                // division.
                BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG") / Helper.WaehrungsFaktor(Waehrung);
                JA_BEITRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "JA_BEITRAG") / Helper.WaehrungsFaktor(Waehrung);
                RATE_ART = FIMANDatenbank.IntMyDataReader(myDataReader, "RATE_ART");
                VON = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "VON");
                BIS = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "BIS");
                ZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZAHL");
                index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "index1");
                index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "index2");
                INDEX3 = FIMANDatenbank.IntMyDataReader(myDataReader, "INDEX3");
                ZINSSTAFFELUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "ZINSSTAFFELUNG");
                myResult = true;

            }
            catch (Exception ex)
            {
                myResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSparVertrag_auslesen", ex);
                throw;
            }
            return myResult;
        }

        /// <summary>
        /// Brings the text fields to the maximum lengths of their columns: 250 for the free texts
        /// and 15 for Konto. Waehrung has its own check. The properties are overwritten with the
        /// checked values.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            VERSICHERUNG_SPARVERTRAG = FIMANDatenbank.LaengenPrüfung(VERSICHERUNG_SPARVERTRAG, 250);
            GESELLSCHAFT = FIMANDatenbank.LaengenPrüfung(GESELLSCHAFT, 250);
            VertragsNR = FIMANDatenbank.LaengenPrüfung(VertragsNR, 250);
            ZINSSTAFFELUNG = FIMANDatenbank.LaengenPrüfung(ZINSSTAFFELUNG, 250);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
            Konto = Helper.LaengePruefung(Konto, 15);
        }

        /// <summary>
        /// Returns every contract, ordered by name. With an empty table the list is empty, not
        /// null.
        /// </summary>
        public static System.Collections.Generic.List<FIMANSparVertrag> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Collections.Generic.List<FIMANSparVertrag> myResult = new System.Collections.Generic.List<FIMANSparVertrag>();
            string mySql;

            mySql = "Select * from [Sparvertrag] order by VERSICHERUNG_SPARVERTRAG ASC";

            DbConnection cnn = FIMANDatenbank.GetConnection(LSQLServer);
            // This query has no parameters, so an empty list is passed on.
            System.Collections.Generic.List<DbParameter> ParameterListe = new System.Collections.Generic.List<DbParameter>();
            myResult = ReadListe(mySql, cnn, ParameterListe, LSQLServer, LMandant);
            return myResult;
        }

        /// <summary>
        /// Runs any select on Sparvertrag and builds one object per row. Each parameter is rebuilt
        /// through FIMANDatenbank.Parameter, so it matches the provider of LSQLServer whatever its
        /// source was.
        /// </summary>
        private static System.Collections.Generic.List<FIMANSparVertrag> ReadListe(string LStrSQL, DbConnection con, System.Collections.Generic.List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Collections.Generic.List<FIMANSparVertrag> myResult = new System.Collections.Generic.List<FIMANSparVertrag>();
            DbCommand mySqlCommand = FIMANDatenbank.Command(LSQLServer);
            mySqlCommand.Connection = con;
            bool OpenConnection = false;

            try
            {
                FIMANDatenbank.GetTimeout(mySqlCommand, LMandant);
                mySqlCommand.CommandText = LStrSQL;
                foreach (DbParameter L_Parameter in ParameterListe)
                {
                    mySqlCommand.Parameters.Add(FIMANDatenbank.Parameter(L_Parameter.ParameterName, L_Parameter.DbType, LSQLServer, L_Parameter.Value));
                }

                OpenConnection = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = mySqlCommand.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANSparVertrag olbspa = new FIMANSparVertrag();
                    // Auslesen throws instead of returning false, so in practice every row that is
                    // read ends up in the list.
                    if (olbspa.Auslesen(myDataReader))
                        myResult.Add(olbspa);
                }
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSparVertrag_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(OpenConnection, con);
            }
            return myResult;
        }
    }
}
