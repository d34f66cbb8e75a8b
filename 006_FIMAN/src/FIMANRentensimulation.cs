using System;
using System.Data;
using System.Collections.Generic;
using FIMANHelper;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One stored pension simulation row of the Rentensimulation table; NR is the key that Delete,
    /// Change and Read work on.
    /// </summary>
    public class FIMANRentensimulation
    {
        public int NR { get; set; }
        public string Bezeichnung { get; set; }
        public double Entgeltpunkte { get; set; }
        public string Jahr { get; set; }
        public DateTime Datum { get; set; }
        public int Rentenfaktor { get; set; }
        public int Zugangsfaktor { get; set; }
        public int Rentenwert { get; set; }
        public bool Rentenuebersicht { get; set; }

        /// <summary>
        /// Inserts the current values as a new row and returns true once the command has run; on
        /// failure it logs and rethrows, so false is never returned to the caller.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String Str_SQL = "";
            bool BooReck = false;

            // Trims Bezeichnung and Jahr before the parameters take their values; if this moved
            // below the parameter block, untrimmed text would reach the database.
            Pruefen(LSQLServer);
            Str_SQL = "";

            // NR is left out of the column list, so the new row's number comes from the database,
            // and this object's NR keeps whatever it held before.
            Str_SQL += " INSERT INTO [Rentensimulation] (";
            Str_SQL += "Bezeichnung                    ,";
            Str_SQL += "Entgeltpunkte                  ,";
            Str_SQL += "Jahr                           ,";
            Str_SQL += "Datum                          ,";
            Str_SQL += "Rentenfaktor                   ,";
            Str_SQL += "Zugangsfaktor                  ,";
            Str_SQL += "Rentenwert                     ,";
            Str_SQL += "Rentenuebersicht               )";

            Str_SQL += "Values (@Bezeichnung,";
            Str_SQL += "@Entgeltpunkte,";
            Str_SQL += "@Jahr,";
            Str_SQL += "@Datum,";

            Str_SQL += "@Rentenfaktor,";
            Str_SQL += "@Zugangsfaktor,";
            Str_SQL += "@Rentenwert,";
            Str_SQL += "@Rentenuebersicht)";
            // The connection is disposed on leaving this block, after the finally has already
            // closed it through conClose.
            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = Str_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Entgeltpunkte", DbType.Double, LSQLServer, Entgeltpunkte));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Rentenfaktor", DbType.Int32, LSQLServer, Rentenfaktor));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zugangsfaktor", DbType.Int32, LSQLServer, Zugangsfaktor));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Rentenwert", DbType.Int32, LSQLServer, Rentenwert));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Rentenuebersicht", DbType.Boolean, LSQLServer, Rentenuebersicht));

                bool BooOpen = false;
                try
                {
                    // The timeout is set on the command before the connection opens, so it also
                    // covers this ExecuteNonQuery.
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    // BooOpen records what conOpen reports, and conClose in the finally receives
                    // that same flag.
                    BooOpen = FIMANDatenbank.conOpen(con);

                    cmd.ExecuteNonQuery();
                    BooReck = true;
                }
                catch (Exception ex)
                {
                    BooReck = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANRentensimulation_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(BooOpen, con);
                }
            }

            return BooReck;
        }
        /// <summary>
        /// Trims the text fields to their column widths: Bezeichnung to 250 characters, Jahr to 4,
        /// so a value like "20301" is cut down before saving.
        /// </summary>
        void Pruefen(SQLDatenbank LSQLServer)
        {
            Bezeichnung = FIMANDatenbank.LaengenPrüfung(Bezeichnung, 250);
            Jahr = FIMANDatenbank.LaengenPrüfung(Jahr, 4);

        }
        /// <summary>
        /// Deletes the row whose NR matches this object inside its own transaction; if no row
        /// matches, the command still succeeds and true is returned.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool BooReck = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            // The parameter is named @NR while the statement uses @Nr; the statement depends on
            // the provider matching these names without regard to case.
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
            DbTransaction trans = null;
            bool BooOpen = false;
            try
            {
                BooOpen = FIMANDatenbank.conOpen(con);
                // The transaction can only begin once the connection is open, so it follows
                // conOpen.
                trans = con.BeginTransaction();
                cmd.Transaction = trans;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = "Delete from [Rentensimulation] WHERE NR= @Nr";
                cmd.ExecuteNonQuery();
                trans.Commit();
                // The connection is closed and disposed in the finally, after any rollback in the
                // catch path.

                BooReck = true;
            }
            catch (Exception ex)
            {
                // trans stays null when opening the connection or beginning the transaction fails,
                // so nothing is rolled back in that case.
                if (trans != null)
                {
                    trans.Rollback();
                }
                BooReck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRentensimulation_delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BooOpen, con);
                con.Dispose();
            }
            return BooReck;
        }
        /// <summary>
        /// Updates the row with this object's NR; when NR is zero or negative no command runs and
        /// false is returned.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string Str_SQL = " Update [Rentensimulation] set ";

            Str_SQL += "Bezeichnung                = @Bezeichnung,";
            Str_SQL += "Entgeltpunkte              = @Entgeltpunkte,";
            Str_SQL += "Jahr                       = @Jahr,";
            Str_SQL += "Datum                      = @Datum,";

            Str_SQL += "Rentenfaktor               = @Rentenfaktor,";
            Str_SQL += "Zugangsfaktor              = @Zugangsfaktor,";
            Str_SQL += "Rentenwert                 = @Rentenwert,";
            Str_SQL += "Rentenuebersicht           = @Rentenuebersicht ";

            Str_SQL += "WHERE NR                   = @NR ";

            bool BooRück = false;
            // Trimming runs even when NR is not positive, so the text fields of this object can
            // change although nothing is saved.
            Pruefen(LSQLServer);
            if (NR > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                BooRück = Change(Str_SQL, con, LMandant, LSQLServer);
            }

            return BooRück;
        }
        /// <summary>
        /// Takes ownership of the connection passed in: the using block disposes it, so a caller
        /// must not reuse it afterwards.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {

            bool BooReck = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Entgeltpunkte", DbType.Double, LSQLServer, Entgeltpunkte));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Jahr", DbType.String, LSQLServer, Jahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Rentenfaktor", DbType.Int32, LSQLServer, Rentenfaktor));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zugangsfaktor", DbType.Int32, LSQLServer, Zugangsfaktor));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Rentenwert", DbType.Int32, LSQLServer, Rentenwert));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Rentenuebersicht", DbType.Boolean, LSQLServer, Rentenuebersicht));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                bool BooOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    BooOpen = FIMANDatenbank.conOpen(con);

                    cmd.ExecuteNonQuery();
                    BooReck = true;
                }
                catch (Exception ex)
                {
                    BooReck = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANRatenzahlung_change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(BooOpen, con);
                }
            }

            return BooReck;
        }
        /// <summary>
        /// Returns every simulation sorted by Bezeichnung; an empty table gives an empty list, not
        /// null.
        /// </summary>
        public static List<FIMANRentensimulation> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANRentensimulation> LListeSQLServer = new List<FIMANRentensimulation>();
            string Str_SQL = "Select * from [Rentensimulation] order by Bezeichnung ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            return ReadListe(Str_SQL, LSQLServer, cmd, LMandant);
        }

        /// <summary>
        /// The command comes from the caller and gets its connection and text here; the timeout is
        /// set before CommandText, and both are in place before it runs.
        /// </summary>
        private static List<FIMANRentensimulation> ReadListe(string LStrSQL, SQLDatenbank LSQLServer, DbCommand cmd, FIMANMandant LMandant)
        {

            List<FIMANRentensimulation> LListeSQLServer = new List<FIMANRentensimulation>();
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool BooOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;

                BooOpen = FIMANDatenbank.conOpen(con);
                LListeSQLServer = Auslesen(cmd);
            }
            catch (Exception ex)
            {
                // A failure is written both to the application log and to the error log, then
                // rethrown.
                FIMANLogging.Add("FIMANRentensimulation_ReadListe:ReadListe", ex.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRentensimulation_ReadListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BooOpen, con);
            }

            return LListeSQLServer;
        }
        /// <summary>
        /// Adds only those rows that the row reader reports as read; since that reader rethrows on
        /// error, a single bad row aborts the whole list.
        /// </summary>
        private static List<FIMANRentensimulation> Auslesen(DbCommand cmd)
        {
            List<FIMANRentensimulation> _list = new List<FIMANRentensimulation>();

            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANRentensimulation ffO = new FIMANRentensimulation();
                    if (ffO.Auslesen(false, myDataReader))
                    {
                        _list.Add(ffO);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRentensimulation_auslesen", ex);
                throw;
            }
            return _list;
        }
        /// <summary>
        /// Fills this object from the current reader row; the incoming flag is overwritten, so the
        /// value passed in has no effect.
        /// </summary>
        private bool Auslesen(bool BooRueckmeldung, DbDataReader myDataReader)
        {
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                Entgeltpunkte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Entgeltpunkte");
                Jahr = FIMANDatenbank.StringMyDataReader(myDataReader, "Jahr");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                Rentenfaktor = FIMANDatenbank.IntMyDataReader(myDataReader, "Rentenfaktor");
                Zugangsfaktor = FIMANDatenbank.IntMyDataReader(myDataReader, "Zugangsfaktor");
                Zugangsfaktor = FIMANDatenbank.IntMyDataReader(myDataReader, "Zugangsfaktor");
                Rentenwert = FIMANDatenbank.IntMyDataReader(myDataReader, "Rentenwert");
                // Rentenuebersicht is read as an integer and converted, so any nonzero value gives
                // true and 0 gives false.
                Rentenuebersicht = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "Rentenuebersicht"));
                BooRueckmeldung = true;
            }
            catch (Exception ex)
            {
                BooRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_auslesen", ex);
                throw;
            }
            return BooRueckmeldung;
        }
        /// <summary>
        /// Loads the row whose NR equals SuchID into this object; returns false when no row
        /// matches, and the fields then keep their previous values.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool BooReck = false;
            string Str_SQL = "";

            Str_SQL = "Select * from [Rentensimulation] WHERE NR=@NR ";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            bool BooOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = Str_SQL;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, SuchID));
                BooOpen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();

                // NR should match at most one row; if several matched, the last one read would
                // win.
                while (myDataReader.Read())
                {
                    BooReck = Auslesen(false, myDataReader);
                }
            }
            catch (Exception ex)
            {
                BooReck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRentensimulation_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BooOpen, con);
            }

            return BooReck;
        }

    }
}
