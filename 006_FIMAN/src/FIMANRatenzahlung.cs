using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data;
using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// One instalment payment row of table [Ratenzahlung]. NR is the key, and 0 or less means the
    /// row has not been stored. Intervall is kept as a plain integer.
    /// </summary>
    public class FIMANRatenzahlung
    {
        public int NR { get; set; }
        public string Objekt { get; set; }
        public string Haendler { get; set; }
        public string Konto { get; set; }
        public double Betrag { get; set; }
        public DateTime Beginn { get; set; }
        public DateTime Ende { get; set; }
        public int Intervall { get; set; }
        public string Bemerkung { get; set; }
        public string Waehrung { get; set; }

        /// <summary>
        /// Deletes the row whose key equals NR inside its own transaction. It returns true only
        /// after the commit; any error is rolled back, logged and rethrown, so callers never see
        /// false from a failure. If no row matches, the result is still true.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Rueckgabe = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));
            DbTransaction trs = null;
            bool cnopen = false;
            try
            {
                // The connection is opened before BeginTransaction, because a transaction can only
                // start on an open connection. cnopen tells conClose whether this method opened
                // it.
                cnopen = FIMANDatenbank.conOpen(con);
                trs = con.BeginTransaction();
                // The command must be enlisted in the transaction, otherwise ExecuteNonQuery fails
                // on a connection that has a pending transaction.
                cmd.Transaction = trs;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = "Delete from [Ratenzahlung] WHERE NR= @Nr";
                cmd.ExecuteNonQuery();
                trs.Commit();
                LBoo_Rueckgabe = true;
            }
            catch (Exception ex)
            {
                // trs is still null if opening the connection or starting the transaction failed,
                // so there is nothing to roll back.
                if (trs != null)
                {
                    trs.Rollback();
                }
                LBoo_Rueckgabe = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRatenzahlung_delete", ex);
                throw;
            }
            finally
            {
                if (trs != null)
                {
                    trs.Dispose();
                }
                FIMANDatenbank.conClose(cnopen, con);
            }
            return LBoo_Rueckgabe;
        }


        /// <summary>
        /// Runs an UPDATE built by the public Change, with every field of this object bound as a
        /// parameter. The using block disposes the connection passed in, so the caller must not use
        /// it again. On error the failure is logged and rethrown, and the finally block still
        /// closes the connection.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool LBoo_Rueckgabe = false;
            // Unused parameters in the statement do no harm. Every placeholder in LStr_SQL must,
            // however, match one of the names added below.
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@OBJEKT", DbType.String, LSQLServer, this.Objekt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAENDLER", DbType.String, LSQLServer, this.Haendler));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, this.Betrag * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung",  DbType.String, LSQLServer, this.Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO", DbType.String, LSQLServer, this.Konto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BEGINN", DbType.DateTime, LSQLServer, Beginn));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ENDE", DbType.DateTime, LSQLServer, this.Ende));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INTERVALL", DbType.Int32, LSQLServer, Intervall));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BEMERKUNG", DbType.String, LSQLServer, this.Bemerkung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                bool cnopen = false;
                try
                {
                    // The timeout for this client is applied before execution so that it covers
                    // this command.
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    cnopen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBoo_Rueckgabe = true;
                }
                catch (Exception ex)
                {
                    LBoo_Rueckgabe = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANRatenzahlung_change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(cnopen, con);
                }
            }
            return LBoo_Rueckgabe;
        }

        /// <summary>
        /// Overwrites all editable columns of the row with key NR. The fields are normalised first,
        /// so this object is changed even when nothing is written. With NR of 0 or less no
        /// statement runs and the result is false.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string sql = " Update [Ratenzahlung] set ";
            sql = sql + "Objekt                     = @OBJEKT,";
            sql = sql + "Haendler                   = @HAENDLER,";
            sql = sql + "Betrag                     = @BETRAG,";
            sql = sql + "Waehrung                   = @Waehrung,";
            sql = sql + "Konto                      = @KONTO,";
            sql = sql + "Beginn                     = @BEGINN,";
            sql = sql + "Ende                       = @ENDE,";
            sql = sql + "Intervall                  = @INTERVALL,";
            sql = sql + "Bemerkung                  = @BEMERKUNG ";
            sql = sql + "WHERE NR                   = @NR ";
            bool LBoo_Rueckgabe = false;
            // Runs before the NR check, so Objekt, Haendler, Bemerkung, Konto and Waehrung are
            // adjusted even when no update follows.
            Pruefen(LSQLServer);

            if (this.NR > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                LBoo_Rueckgabe = this.Change(sql, con, LMandant, LSQLServer);
            }
            return LBoo_Rueckgabe;
        }

        /// <summary>
        /// Inserts a new row from the current fields after normalising them. NR is not sent and is
        /// not read back, so this object keeps its old NR after the insert. A failure is logged and
        /// rethrown.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string sql = "";
            bool LBoo_Rueckgabe = false;
            Pruefen(LSQLServer);

            sql = "";
            sql = sql + " INSERT INTO [Ratenzahlung] (";
            sql = sql + "Objekt                     ,";
            sql = sql + "Haendler                   ,";
            sql = sql + "Betrag                     ,";
            sql = sql + "Waehrung                   ,";
            sql = sql + "Konto                      ,";
            sql = sql + "Beginn                     ,";
            sql = sql + "Ende                       ,";
            sql = sql + "Intervall                  ,";
            sql = sql + "Bemerkung                  )";
            sql = sql + "Values (@Objekt,";
            sql = sql + "@Haendler,";
            sql = sql + "@Betrag,";
            sql = sql + "@Waehrung,";
            sql = sql + "@Konto,";
            sql = sql + "@Beginn,";
            sql = sql + "@Ende,";
            sql = sql + "@Intervall ,";
            sql = sql + "@Bemerkung)";
            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = sql;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", DbType.String, LSQLServer, this.Objekt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Haendler", DbType.String, LSQLServer, this.Haendler));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", DbType.Double, LSQLServer, this.Betrag * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, this.Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, this.Konto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beginn", DbType.DateTime, LSQLServer, this.Beginn));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ende", DbType.DateTime, LSQLServer, this.Ende));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Intervall", DbType.Int32, LSQLServer, this.Intervall));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", DbType.String, LSQLServer, this.Bemerkung));



                bool cnopen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    cnopen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBoo_Rueckgabe = true;
                }
                catch (Exception ex)
                {
                    LBoo_Rueckgabe = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANRatenzahlung_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(cnopen, con);
                }
            }
            return LBoo_Rueckgabe;
        }

        /// <summary>
        /// Loads the row with key SuchID into this object. It returns false when no row matches,
        /// and in that case the fields keep their earlier values. If several rows came back, the
        /// last one read would win.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Rueckgabe = false;
            string sql = "";
            
            sql = "Select * from [Ratenzahlung] WHERE NR=@nr order by Objekt ASC";
                      
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            
            bool cnopen = false;
            try
            {
                cmd.CommandText = sql;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                cnopen = FIMANDatenbank.conOpen(con);
                // The reader is read to the end before conClose runs in the finally block.
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    LBoo_Rueckgabe = Auslesen(myDataReader);
                }

            }
            catch (Exception ex)
            {
                LBoo_Rueckgabe = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRatenzahlung_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(cnopen, con);
            }
            return LBoo_Rueckgabe;
        }

        /// <summary>
        /// Passes each text field through the length check before it is written. Objekt is checked
        /// against 250, Haendler against 25 and Konto against 15. Bemerkung uses the limit for the
        /// message field of the current database, and Waehrung uses its own currency check.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Objekt = FIMANDatenbank.LaengenPrüfung(Objekt, 250);
            Haendler = FIMANDatenbank.LaengenPrüfung(Haendler, 25);
            Bemerkung = FIMANDatenbank.LaengenPrüfung(Bemerkung, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            Konto = FIMANDatenbank.LaengenPrüfung(Konto, 15);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }

        /// <summary>
        /// Copies the current reader row into this object and returns true. Any read or conversion
        /// error is logged and rethrown instead of returning false.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool LBoo_Rueckgabe = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Objekt = FIMANDatenbank.StringMyDataReader(myDataReader, "Objekt");
                // Waehrung has to be read before Betrag, because the currency factor used in the
                // next step depends on it.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Haendler = FIMANDatenbank.StringMyDataReader(myDataReader, "Haendler");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                // The stored amount is divided by the factor for the currency. For example, with a
                // factor of 100 a stored 2500 gives 25.
                Betrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag")/Helper.WaehrungsFaktor(Waehrung);
                Beginn = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Beginn");
                Ende = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Ende");
                Intervall = FIMANDatenbank.IntMyDataReader(myDataReader, "Intervall");
                Bemerkung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bemerkung");
                LBoo_Rueckgabe = true;

            }
            catch (Exception ex)
            {
                LBoo_Rueckgabe = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRatenzahlung_auslesen", ex);
                throw;
            }
            return LBoo_Rueckgabe;
        }


        /// <summary>
        /// Returns every instalment row sorted by Objekt. A table with no rows gives an empty list,
        /// never null.
        /// </summary>
        public static List<FIMANRatenzahlung> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANRatenzahlung> LRatenListe = new List<FIMANRatenzahlung>();
            string sql = "";
            
                sql = "Select * from [Ratenzahlung] order by Objekt ASC";
           
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            return ReadListe(sql, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Parameters are rebuilt through FIMANDatenbank.Parameter from name, type and value. This
        /// gives each command parameters of the provider type for this database. The connection is
        /// opened here and closed in finally.
        /// </summary>
        private static List<FIMANRatenzahlung> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANRatenzahlung> LRatenListe = new List<FIMANRatenzahlung>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool cnopen = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter sp in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(sp.ParameterName, sp.DbType, LSQLServer, sp.Value));
                }

                cnopen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANRatenzahlung lpm = new FIMANRatenzahlung();
                    // Auslesen either returns true or throws, so every row that is read is added
                    // to the list.
                    if (lpm.Auslesen(myDataReader) == true)
                    {
                        LRatenListe.Add(lpm);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRatenzahlung_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(cnopen, con);
            }
            return LRatenListe;
        }


    }
}
