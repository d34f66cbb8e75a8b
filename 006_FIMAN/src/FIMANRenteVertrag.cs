using System;
using System.Data;
using FIMANHelper;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One pension contract row of the RenteVertrag table; the amounts are scaled by the currency
    /// factor when read.
    /// </summary>
    public class FIMANRenteVertrag
    {
        public int NR { get; set; }
        public string Bezeichnung { get; set; }
        public string Gesellschaft { get; set; }
        public DateTime Beginn { get; set; }
        public DateTime Ablauf { get; set; }
        public DateTime Stand { get; set; }
        public int Kategorie { get; set; }
        public double Guthaben { get; set; }
        public double mtlBeitrag { get; set; }
        public string Waehrung { get; set; }

        #region change/add/delete
        /// <summary>
        /// Updates the row with this NR; when NR is zero or negative nothing is written and false
        /// is returned, though Pruefen has already trimmed the fields.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_SQL = "";
            bool BooReck = false;
            Pruefen(LSQLServer);

            if (NR > 0)
            {
                Str_SQL = "";
                Str_SQL += " Update [RenteVertrag] set ";
                Str_SQL += "Bezeichnung                = @Bezeichnung,";
                Str_SQL += "Gesellschaft               = @Gesellschaft ,";
                Str_SQL += "Beginn                     = @Beginn ,";
                Str_SQL += "Ablauf                     = @Ablauf ,";
                Str_SQL += "Stand                      = @Stand ,";
                Str_SQL += "Kategorie                  = @Kategorie ,";
                Str_SQL += "Guthaben                   = @Guthaben ,";
                Str_SQL += "Waehrung                   = @Waehrung ,";
                Str_SQL += "mtlBeitrag                 = @mtlBeitrag  ";

                Str_SQL += "WHERE NR                   = @NR ";

                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = Str_SQL;
                    cmd.Connection = con;

                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gesellschaft", DbType.String, LSQLServer, Gesellschaft));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beginn", DbType.DateTime, LSQLServer, Beginn));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ablauf", DbType.DateTime, LSQLServer, Ablauf));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Stand", DbType.DateTime, LSQLServer, Stand));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie", DbType.Int32, LSQLServer, Kategorie));
                    // Guthaben and mtlBeitrag are written multiplied by the currency factor
                    // that auslesen divides out on reading.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Guthaben", DbType.Double, LSQLServer, Guthaben * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@mtlBeitrag", DbType.Double, LSQLServer, mtlBeitrag * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                    bool xBoolOpen = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        xBoolOpen = FIMANDatenbank.conOpen(con);

                        cmd.ExecuteNonQuery();
                        BooReck = true;
                    }
                    catch (Exception ex)
                    {
                        BooReck = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteVertrag_change", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(xBoolOpen, con);
                    }
                }
            }

            return BooReck;
        }
        /// <summary>
        /// Inserts a new contract; NR is not in the column list, so the database assigns it and
        /// this object's NR is left unchanged.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String Str_SQL = "";
            bool BooReck = false;

            Pruefen(LSQLServer);
            Str_SQL = "";

            Str_SQL += " INSERT INTO [RenteVertrag] (";
            Str_SQL += "Bezeichnung,";
            Str_SQL += "Gesellschaft,";
            Str_SQL += "Beginn,";
            Str_SQL += "Ablauf,";
            Str_SQL += "Stand,";

            Str_SQL += "Kategorie,";
            Str_SQL += "Guthaben,";
            Str_SQL += "Waehrung,";
            Str_SQL += "mtlBeitrag)";

            Str_SQL += "Values (@Bezeichnung";
            Str_SQL += ",@Gesellschaft";
            Str_SQL += ",@Beginn";
            Str_SQL += ",@Ablauf";
            Str_SQL += ",@Stand";

            Str_SQL += ",@Kategorie";
            Str_SQL += ",@Guthaben";
            Str_SQL += ",@Waehrung";
            Str_SQL += ",@mtlBeitrag)";
            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = Str_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gesellschaft", DbType.String, LSQLServer, Gesellschaft));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beginn", DbType.DateTime, LSQLServer, Beginn));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ablauf", DbType.DateTime, LSQLServer, Ablauf));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Stand", DbType.DateTime, LSQLServer, Stand));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie", DbType.Int32, LSQLServer, Kategorie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Guthaben", DbType.Double, LSQLServer, Guthaben * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@mtlBeitrag", DbType.Double, LSQLServer, mtlBeitrag * Helper.WaehrungsFaktor(Waehrung)));
                bool xBoolOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    xBoolOpen = FIMANDatenbank.conOpen(con);

                    cmd.ExecuteNonQuery();
                    BooReck = true;
                }
                catch (Exception ex)
                {
                    BooReck = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteVertrag_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(xBoolOpen, con);
                }
            }
            return BooReck;
        }
        /// <summary>
        /// Loads the contract with NR equal to SuchID; returns false when none matches, and the
        /// fields are then left unchanged.
        /// </summary>
        public bool read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool BooReck = false;
            string Str_SQL = "";

            Str_SQL = "Select * from [RenteVertrag] WHERE NR=@nr order by Bezeichnung ASC";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool xBoolOpen = false;

            try
            {
                cmd.CommandText = Str_SQL;
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                // The parameter is named @Nr while the query says @nr; the lookup relies on the
                // provider ignoring case in parameter names.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));

                xBoolOpen = FIMANDatenbank.conOpen(con);
                BooReck = auslesen(BooReck, cmd);
            }
            catch (Exception ex)
            {
                BooReck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteVertrag_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(xBoolOpen, con);
            }
            return BooReck;
        }
        /// <summary>
        /// Deletes this contract in a transaction; the connection is opened before
        /// BeginTransaction, because a transaction needs an open connection.
        /// </summary>
        public bool delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool BooReck = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
            DbTransaction trans = null;
            bool xBoolOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                xBoolOpen = FIMANDatenbank.conOpen(con);
                trans = con.BeginTransaction();
                cmd.Transaction = trans;
                cmd.CommandText = "Delete from [RenteVertrag] WHERE NR= @NR";
                cmd.ExecuteNonQuery();
                trans.Commit();
                // conClose runs in the finally block, on success and after a rollback alike.

                BooReck = true;
            }
            catch (Exception ex)
            {
                if (trans != null)
                {
                    trans.Rollback();
                }
                BooReck = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteVertrag_delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(xBoolOpen, con);
            }
            return BooReck;
        }
        #endregion

        #region private Methode
        /// <summary>
        /// Reads every returned row into this object, so with more than one row the last one wins;
        /// the flag stays as passed in when no row is read.
        /// </summary>
        private bool auslesen(bool booRueckmeldung, DbCommand cmd)
        {
            try
            {
                DbDataReader myDataReader2 = cmd.ExecuteReader();
                while (myDataReader2.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader2, "NR");
                    // Waehrung has to be read before the amounts, because the two divisions below
                    // take their factor from it.
                    Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader2, "Waehrung");
                    Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader2, "Bezeichnung");
                    Gesellschaft = FIMANDatenbank.StringMyDataReader(myDataReader2, "Gesellschaft");
                    Beginn = FIMANDatenbank.DatetimeMyDataReader(myDataReader2, "Beginn");
                    Ablauf = FIMANDatenbank.DatetimeMyDataReader(myDataReader2, "Ablauf");
                    Stand = FIMANDatenbank.DatetimeMyDataReader(myDataReader2, "Stand");
                    Kategorie = FIMANDatenbank.IntMyDataReader(myDataReader2, "Kategorie");
                    // The stored amount is divided by the currency factor; with a stored value of
                    // 1000 and a factor of 2, Guthaben becomes 500.
                    Guthaben = FIMANDatenbank.DoubleMyDataReader(myDataReader2, "Guthaben") / Helper.WaehrungsFaktor(Waehrung);
                    mtlBeitrag = FIMANDatenbank.DoubleMyDataReader(myDataReader2, "mtlBeitrag") / Helper.WaehrungsFaktor(Waehrung);
                    booRueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteVertrag_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }
        /// <summary>
        /// Trims Bezeichnung and Gesellschaft to 250 characters and passes Waehrung through the
        /// helper's currency check.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Bezeichnung = FIMANDatenbank.LaengenPrüfung(Bezeichnung, 250);
            Gesellschaft = FIMANDatenbank.LaengenPrüfung(Gesellschaft, 250);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }
        #endregion
    }
}
