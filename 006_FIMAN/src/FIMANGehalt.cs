using System;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One monthly salary record in the Gehalt table; NR is the key the database assigns, so a new
    /// record has no valid NR until it is read back.
    /// </summary>
    public class FIMANGehalt
    {
        public Int32 NR { get; set; }

        public Int32 Jahr { get; set; }
        public Int32 Monat { get; set; }
        public String Bezeichnung { get; set; }
        public Double Grundgehalt { get; set; }
        public Double Zuschlaege { get; set; }
        public String Arbeitgeber { get; set; }
        public String Konto { get; set; }
        public String Anmerkung { get; set; }
        public String Waehrung { get; set; }


        /// <summary>
        /// Runs the update on the given connection and disposes that connection on exit, so the
        /// caller must not reuse it afterwards.
        /// </summary>
        private bool Change(String LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean lBoo_Return = false;
            using (con)
            {
                DbCommand dbcmd = FIMANDatenbank.Command(LSQLServer);
                dbcmd.CommandText = LStr_SQL;
                dbcmd.Connection = con;

                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Jahr", System.Data.DbType.Int32, LSQLServer, Jahr));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Monat", System.Data.DbType.Int32, LSQLServer, Monat));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", System.Data.DbType.String, LSQLServer, Bezeichnung));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Grundgehalt", System.Data.DbType.Double, LSQLServer, Grundgehalt));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Zuschlaege", System.Data.DbType.Double, LSQLServer, Zuschlaege));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Arbeitgeber", System.Data.DbType.String, LSQLServer, Arbeitgeber));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Anmerkung", System.Data.DbType.String, LSQLServer, Anmerkung));

                // The WHERE clause binds @NR, so this parameter must stay in the list even though
                // NR itself is never written.
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                bool con_war_offen = false;
                try
                {
                    // The timeout is set before opening so it comes from the client profile passed
                    // in rather than the provider default.
                    FIMANDatenbank.GetTimeout(dbcmd, LMandant);

                    // conOpen reports whether the connection was already open, and conClose gets
                    // that flag so it only closes a connection this method opened.
                    con_war_offen = FIMANDatenbank.conOpen(con);
                    dbcmd.ExecuteNonQuery();
                    lBoo_Return = true;
                }
                catch (Exception ex)
                {
                    lBoo_Return = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANGehalt_change", ex);
                    // The error is logged and then rethrown, so callers see the exception and the
                    // false return value is never reached on failure.
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(con_war_offen, con);
                }
            }
            return lBoo_Return;
        }
        /// <summary>
        /// Updates the row whose NR matches; if NR is zero or negative nothing runs and false is
        /// returned, though Pruefen has still trimmed the fields.
        /// </summary>
        public Boolean Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String lStr_SQL = " Update [Gehalt] set ";
            lStr_SQL += "Jahr                       = @Jahr,";
            lStr_SQL += "Monat                      = @Monat ,";
            lStr_SQL += "Bezeichnung                = @Bezeichnung ,";
            lStr_SQL += "Grundgehalt                = @Grundgehalt ,";
            lStr_SQL += "Waehrung                   = @Waehrung ,";
            lStr_SQL += "Zuschlaege                 = @Zuschlaege ,";
            lStr_SQL += "Arbeitgeber                = @Arbeitgeber ,";
            lStr_SQL += "Konto                      = @Konto ,";
            lStr_SQL += "Anmerkung                  = @Anmerkung ";

            lStr_SQL += "WHERE NR                   = @NR ";

            Boolean lBoo_return = false;
            // Fields are length-limited before binding so the values fit the column sizes.
            Pruefen(LSQLServer);
            if (NR > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                lBoo_return = Change(lStr_SQL, con, LMandant, LSQLServer);
            }
            return lBoo_return;
        }

        /// <summary>
        /// Inserts a new row; NR is not written, so the database assigns it and this object's NR
        /// stays unchanged.
        /// </summary>
        public Boolean Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String lStr_SQL = "";
            Boolean lBoo_return = false;
            Pruefen(LSQLServer);

            lStr_SQL = "";
            lStr_SQL += " INSERT INTO [Gehalt] (";
            lStr_SQL += "Jahr,";
            lStr_SQL += "Monat,";
            lStr_SQL += "Bezeichnung,";
            lStr_SQL += "Grundgehalt,";
            lStr_SQL += "Waehrung,";
            lStr_SQL += "Zuschlaege,";
            lStr_SQL += "Arbeitgeber,";
            lStr_SQL += "Konto,";
            lStr_SQL += "Anmerkung)";

            lStr_SQL += "Values (@Jahr";
            lStr_SQL += ",@Monat";
            lStr_SQL += ",@Bezeichnung";
            lStr_SQL += ",@Grundgehalt";
            lStr_SQL += ",@Waehrung";
            lStr_SQL += ",@Zuschlaege";
            lStr_SQL += ",@Arbeitgeber";
            lStr_SQL += ",@Konto";
            lStr_SQL += ",@Anmerkung)";

            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand dbcmd = FIMANDatenbank.Command(LSQLServer);
                dbcmd.CommandText = lStr_SQL;
                dbcmd.Connection = con;

                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Jahr", System.Data.DbType.Int32, LSQLServer, Jahr));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Monat", System.Data.DbType.Int32, LSQLServer, Monat));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", System.Data.DbType.String, LSQLServer, Bezeichnung));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Grundgehalt", System.Data.DbType.Double, LSQLServer, Grundgehalt));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Zuschlaege", System.Data.DbType.Double, LSQLServer, Zuschlaege));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Arbeitgeber", System.Data.DbType.String, LSQLServer, Arbeitgeber));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                dbcmd.Parameters.Add(FIMANDatenbank.Parameter("@Anmerkung", System.Data.DbType.String, LSQLServer, Anmerkung));

                bool con_war_offen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(dbcmd, LMandant);

                    con_war_offen = FIMANDatenbank.conOpen(con);
                    dbcmd.ExecuteNonQuery();
                    lBoo_return = true;
                }
                catch (Exception ex)
                {
                    lBoo_return = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANGehalt_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(con_war_offen, con);
                }
            }
            return lBoo_return;
        }
        /// <summary>
        /// Loads the record with key SuchID into this object; it returns false and leaves the
        /// fields untouched when no row matches.
        /// </summary>
        public Boolean Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean lBoo_return = false;
            String lStr_SQL = "";

            // NR is unique, so the ORDER BY has no effect on the single row returned.
            lStr_SQL = "Select * from [Gehalt] WHERE NR=@nr order by Jahr,Monat DESC";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            Boolean con_was_open = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = lStr_SQL;
                // The SQL uses @nr and the parameter is named @Nr; this relies on the provider
                // matching parameter names without regard to case.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));

                con_was_open = FIMANDatenbank.conOpen(con);
                DbDataReader lDb_reader = cmd.ExecuteReader();
                while (lDb_reader.Read())
                {
                    // If several rows came back, the last one read would win, because each row
                    // overwrites the fields.
                    lBoo_return = Auslesen(lDb_reader);
                }
            }
            catch (Exception ex)
            {
                lBoo_return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANGehalt_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(con_was_open, con);
            }
            return lBoo_return;
        }
        /// <summary>
        /// Deletes the row with this object's NR inside its own transaction; an NR that matches no
        /// row still counts as success.
        /// </summary>
        public Boolean Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean lBoo_return = false;
            DbCommand lDbcmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            lDbcmd.Connection = con;
            lDbcmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

            System.Data.Common.DbTransaction transaktion = null;
            Boolean con_war_offen = false;
            try
            {
                FIMANDatenbank.GetTimeout(lDbcmd, LMandant);

                con_war_offen = FIMANDatenbank.conOpen(con);
                transaktion = con.BeginTransaction();
                lDbcmd.Transaction = transaktion;

                lDbcmd.CommandText = "Delete from [Gehalt] WHERE NR= @NR";
                lDbcmd.ExecuteNonQuery();

                transaktion.Commit();

                lBoo_return = true;
            }
            catch (Exception ex)
            {
                // The transaction is null if the failure happened before BeginTransaction, so the
                // rollback is skipped there.
                if (transaktion != null)
                {
                    transaktion.Rollback();
                }
                lBoo_return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANGehalt_delete", ex);
                throw;
            }
            finally
            {
                // The connection is closed whether the delete succeeded or failed.
                FIMANDatenbank.conClose(con_war_offen, con);
            }
            return lBoo_return;
        }
        /// <summary>
        /// Copies one reader row into this object; Waehrung must be read before the amounts because
        /// it selects the divisor.
        /// </summary>
        private Boolean Auslesen(DbDataReader myDataReader)
        {
            Boolean lBoo_return = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Jahr = FIMANDatenbank.IntMyDataReader(myDataReader, "Jahr");
                Monat = FIMANDatenbank.IntMyDataReader(myDataReader, "Monat");
                Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                // Stored amounts are divided by the currency factor; for example a stored 3000
                // with a factor of 2 gives 1500.
                Grundgehalt = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Grundgehalt") / Helper.WaehrungsFaktor(Waehrung);
                Zuschlaege = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Zuschlaege") / Helper.WaehrungsFaktor(Waehrung);
                Arbeitgeber = FIMANDatenbank.StringMyDataReader(myDataReader, "Arbeitgeber");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                Anmerkung = FIMANDatenbank.StringMyDataReader(myDataReader, "Anmerkung");
                lBoo_return = true;
            }
            catch (Exception ex)
            {
                lBoo_return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANGehalt_auslesen", ex);
                throw;
            }
            return lBoo_return;
        }
        /// <summary>
        /// Fits text fields to their limits: 250 characters for descriptions, employer and note,
        /// and 15 for the account.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Bezeichnung = FIMANDatenbank.LaengenPrüfung(Bezeichnung, 250);
            Arbeitgeber = FIMANDatenbank.LaengenPrüfung(Arbeitgeber, 250);
            Anmerkung = FIMANDatenbank.LaengenPrüfung(Anmerkung, 250);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
            Konto = FIMANDatenbank.LaengenPrüfung(Konto, 15);
        }
        /// <summary>
        /// Returns all salary records, newest year and month first; the result is empty when the
        /// table has no rows.
        /// </summary>
        public static System.Collections.Generic.List<FIMANGehalt> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Collections.Generic.List<FIMANGehalt> Liste = new System.Collections.Generic.List<FIMANGehalt>();

            String lStrSQL = "Select * from [Gehalt] order by Jahr DESC,Monat DESC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            System.Collections.Generic.List<DbParameter> ParameterListe = new System.Collections.Generic.List<DbParameter>();
            return ReadListe(lStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }
        private static System.Collections.Generic.List<FIMANGehalt> ReadListe(String LStrSQL, DbConnection con, System.Collections.Generic.List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Collections.Generic.List<FIMANGehalt> Liste = new System.Collections.Generic.List<FIMANGehalt>();
            DbCommand dbcmd = FIMANDatenbank.Command(LSQLServer);
            dbcmd.Connection = con;

            bool war_offen = false;
            try
            {
                FIMANDatenbank.GetTimeout(dbcmd, LMandant);

                dbcmd.CommandText = LStrSQL;

                // Parameters are rebuilt for this command, because a DbParameter cannot belong to
                // two commands at once.
                foreach (DbParameter dbp in ParameterListe)
                {
                    dbcmd.Parameters.Add(FIMANDatenbank.Parameter(dbp.ParameterName, dbp.DbType, LSQLServer, dbp.Value));
                }

                war_offen = FIMANDatenbank.conOpen(con);

                DbDataReader lDb_reader = dbcmd.ExecuteReader();

                while (lDb_reader.Read())
                {
                    FIMANGehalt lAnlBestandteil = new FIMANGehalt();
                    if (lAnlBestandteil.Auslesen(lDb_reader))
                    {
                        Liste.Add(lAnlBestandteil);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANGehalt_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(war_offen, con);
            }
            return Liste;
        }
    }
}
